Option Strict Off
Option Explicit On
Friend Partial Class frmLgoView
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Public WithEvents pbox As System.Windows.Forms.PictureBox
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmLgoView))
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip1.Active = True
        Me.pbox = New System.Windows.Forms.PictureBox()
        Me.Text = "LGO Viewer"
        Me.ClientSize = New System.Drawing.Size(313, 214)
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Icon = CType(resources.GetObject("frmLgoView.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultLocation
        Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        Me.ControlBox = True
        Me.Enabled = True
        Me.KeyPreview = False
        Me.MinimizeBox = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = True
        Me.HelpButton = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Name = "frmLgoView"
        Me.pbox.Size = New System.Drawing.Size(311, 211)
        Me.pbox.Location = New System.Drawing.Point(0, 0)
        Me.pbox.TabIndex = 0
        Me.pbox.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pbox.Dock = System.Windows.Forms.DockStyle.None
        Me.pbox.BackColor = System.Drawing.SystemColors.Control
        Me.pbox.CausesValidation = True
        Me.pbox.Enabled = True
        Me.pbox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pbox.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pbox.TabStop = True
        Me.pbox.Visible = True
        Me.pbox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pbox.Name = "pbox"
        Me.Controls.Add(pbox)
    End Sub
#End Region 
End Class
