Partial Class frmPaperType
#Region "Windows Form Designer generated code "
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents btnPTSave As System.Windows.Forms.Button
    Public WithEvents btnPTCancel As System.Windows.Forms.Button
    Public WithEvents optPTNoC As System.Windows.Forms.RadioButton
    Public WithEvents optPTType5 As System.Windows.Forms.RadioButton
    Public WithEvents optPTType4 As System.Windows.Forms.RadioButton
    Public WithEvents optPTType1 As System.Windows.Forms.RadioButton
    Public WithEvents optPTMono As System.Windows.Forms.RadioButton
    Public WithEvents frmPaperType_Renamed As System.Windows.Forms.GroupBox

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPaperType))
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.ToolTip1.Active = True
        Me.btnPTSave = New System.Windows.Forms.Button()
        Me.btnPTCancel = New System.Windows.Forms.Button()
        Me.frmPaperType_Renamed = New System.Windows.Forms.GroupBox()
        Me.optPTNoC = New System.Windows.Forms.RadioButton()
        Me.optPTType5 = New System.Windows.Forms.RadioButton()
        Me.optPTType4 = New System.Windows.Forms.RadioButton()
        Me.optPTType1 = New System.Windows.Forms.RadioButton()
        Me.optPTMono = New System.Windows.Forms.RadioButton()
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Paper Type"
        Me.ClientSize = New System.Drawing.Size(267, 238)
        Me.Location = New System.Drawing.Point(5, 38)
        Me.ControlBox = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        Me.Enabled = True
        Me.KeyPreview = False
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = True
        Me.HelpButton = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Name = "frmPaperType"
        Me.btnPTSave.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnPTSave.Text = "Save"
        Me.btnPTSave.Size = New System.Drawing.Size(92, 32)
        Me.btnPTSave.Location = New System.Drawing.Point(10, 190)
        Me.btnPTSave.TabIndex = 6
        Me.btnPTSave.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPTSave.BackColor = System.Drawing.SystemColors.Control
        Me.btnPTSave.CausesValidation = True
        Me.btnPTSave.Enabled = True
        Me.btnPTSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPTSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnPTSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnPTSave.TabStop = True
        Me.btnPTSave.Name = "btnPTSave"
        Me.btnPTCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnPTCancel.Text = "Cancel"
        Me.btnPTCancel.Size = New System.Drawing.Size(102, 32)
        Me.btnPTCancel.Location = New System.Drawing.Point(150, 190)
        Me.btnPTCancel.TabIndex = 5
        Me.btnPTCancel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPTCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnPTCancel.CausesValidation = True
        Me.btnPTCancel.Enabled = True
        Me.btnPTCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPTCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnPTCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnPTCancel.TabStop = True
        Me.btnPTCancel.Name = "btnPTCancel"
        Me.frmPaperType_Renamed.Text = "Paper Type Selection"
        Me.frmPaperType_Renamed.Size = New System.Drawing.Size(242, 162)
        Me.frmPaperType_Renamed.Location = New System.Drawing.Point(10, 10)
        Me.frmPaperType_Renamed.TabIndex = 0
        Me.frmPaperType_Renamed.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmPaperType_Renamed.BackColor = System.Drawing.SystemColors.Control
        Me.frmPaperType_Renamed.Enabled = True
        Me.frmPaperType_Renamed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmPaperType_Renamed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmPaperType_Renamed.Visible = True
        Me.frmPaperType_Renamed.Name = "frmPaperType_Renamed"
        Me.optPTNoC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.optPTNoC.Text = "No Change"
        Me.optPTNoC.Size = New System.Drawing.Size(162, 17)
        Me.optPTNoC.Location = New System.Drawing.Point(20, 120)
        Me.optPTNoC.TabIndex = 7
        Me.optPTNoC.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPTNoC.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.optPTNoC.BackColor = System.Drawing.SystemColors.Control
        Me.optPTNoC.CausesValidation = True
        Me.optPTNoC.Enabled = True
        Me.optPTNoC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPTNoC.Cursor = System.Windows.Forms.Cursors.Default
        Me.optPTNoC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optPTNoC.Appearance = System.Windows.Forms.Appearance.Normal
        Me.optPTNoC.TabStop = True
        Me.optPTNoC.Checked = False
        Me.optPTNoC.Visible = True
        Me.optPTNoC.Name = "optPTNoC"
        Me.optPTType5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.optPTType5.Text = "Type 5.  P320RB, M770B"
        Me.optPTType5.Size = New System.Drawing.Size(197, 22)
        Me.optPTType5.Location = New System.Drawing.Point(20, 98)
        Me.optPTType5.TabIndex = 4
        Me.optPTType5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPTType5.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.optPTType5.BackColor = System.Drawing.SystemColors.Control
        Me.optPTType5.CausesValidation = True
        Me.optPTType5.Enabled = True
        Me.optPTType5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPTType5.Cursor = System.Windows.Forms.Cursors.Default
        Me.optPTType5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optPTType5.Appearance = System.Windows.Forms.Appearance.Normal
        Me.optPTType5.TabStop = True
        Me.optPTType5.Checked = False
        Me.optPTType5.Visible = True
        Me.optPTType5.Name = "optPTType5"
        Me.optPTType4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.optPTType4.Text = "Type 4.  P320BB"
        Me.optPTType4.Size = New System.Drawing.Size(162, 22)
        Me.optPTType4.Location = New System.Drawing.Point(20, 75)
        Me.optPTType4.TabIndex = 3
        Me.optPTType4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPTType4.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.optPTType4.BackColor = System.Drawing.SystemColors.Control
        Me.optPTType4.CausesValidation = True
        Me.optPTType4.Enabled = True
        Me.optPTType4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPTType4.Cursor = System.Windows.Forms.Cursors.Default
        Me.optPTType4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optPTType4.Appearance = System.Windows.Forms.Appearance.Normal
        Me.optPTType4.TabStop = True
        Me.optPTType4.Checked = False
        Me.optPTType4.Visible = True
        Me.optPTType4.Name = "optPTType4"
        Me.optPTType1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.optPTType1.Text = "Type 1.  P310RB"
        Me.optPTType1.Size = New System.Drawing.Size(162, 22)
        Me.optPTType1.Location = New System.Drawing.Point(20, 53)
        Me.optPTType1.TabIndex = 2
        Me.optPTType1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPTType1.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.optPTType1.BackColor = System.Drawing.SystemColors.Control
        Me.optPTType1.CausesValidation = True
        Me.optPTType1.Enabled = True
        Me.optPTType1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPTType1.Cursor = System.Windows.Forms.Cursors.Default
        Me.optPTType1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optPTType1.Appearance = System.Windows.Forms.Appearance.Normal
        Me.optPTType1.TabStop = True
        Me.optPTType1.Checked = False
        Me.optPTType1.Visible = True
        Me.optPTType1.Name = "optPTType1"
        Me.optPTMono.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.optPTMono.Text = "Type 0.  P310.  Monochrome"
        Me.optPTMono.Size = New System.Drawing.Size(212, 22)
        Me.optPTMono.Location = New System.Drawing.Point(20, 30)
        Me.optPTMono.TabIndex = 1
        Me.optPTMono.Checked = True
        Me.optPTMono.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPTMono.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.optPTMono.BackColor = System.Drawing.SystemColors.Control
        Me.optPTMono.CausesValidation = True
        Me.optPTMono.Enabled = True
        Me.optPTMono.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPTMono.Cursor = System.Windows.Forms.Cursors.Default
        Me.optPTMono.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optPTMono.Appearance = System.Windows.Forms.Appearance.Normal
        Me.optPTMono.TabStop = True
        Me.optPTMono.Visible = True
        Me.optPTMono.Name = "optPTMono"
        Me.Controls.Add(btnPTSave)
        Me.Controls.Add(btnPTCancel)
        Me.Controls.Add(frmPaperType_Renamed)
        Me.frmPaperType_Renamed.Controls.Add(optPTNoC)
        Me.frmPaperType_Renamed.Controls.Add(optPTType5)
        Me.frmPaperType_Renamed.Controls.Add(optPTType4)
        Me.frmPaperType_Renamed.Controls.Add(optPTType1)
        Me.frmPaperType_Renamed.Controls.Add(optPTMono)
    End Sub
#End Region 
End Class
