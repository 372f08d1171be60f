Partial Class frmNewSplash
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
					'For the start-up form, the first instance created is the default instance.
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmdOk As System.Windows.Forms.Button
	Public WithEvents Timer1 As System.Windows.Forms.Timer
	Public WithEvents lblSerialNumber As System.Windows.Forms.Label
	Public WithEvents lblVersion As System.Windows.Forms.Label
	Public WithEvents PictureBox1 As System.Windows.Forms.Panel
	Friend WithEvents picboxFinDemo As System.Windows.Forms.PictureBox
	Friend WithEvents picboxFin As System.Windows.Forms.PictureBox
	Friend WithEvents picboxRet As System.Windows.Forms.PictureBox
	Friend WithEvents picboxRetDemo As System.Windows.Forms.PictureBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmNewSplash))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdOk = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.Panel
        Me.lblSerialNumber = New System.Windows.Forms.Label
        Me.lblVersion = New System.Windows.Forms.Label
        Me.picboxFinDemo = New System.Windows.Forms.PictureBox
        Me.picboxFin = New System.Windows.Forms.PictureBox
        Me.picboxRet = New System.Windows.Forms.PictureBox
        Me.picboxRetDemo = New System.Windows.Forms.PictureBox
        Me.PictureBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdOk
        '
        Me.cmdOk.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOk.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOk.Location = New System.Drawing.Point(0, 69)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOk.Size = New System.Drawing.Size(101, 27)
        Me.cmdOk.TabIndex = 0
        Me.cmdOk.Text = "OK"
        Me.cmdOk.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.Control
        Me.PictureBox1.Controls.Add(Me.lblSerialNumber)
        Me.PictureBox1.Controls.Add(Me.lblVersion)
        Me.PictureBox1.Controls.Add(Me.picboxFinDemo)
        Me.PictureBox1.Controls.Add(Me.picboxFin)
        Me.PictureBox1.Controls.Add(Me.picboxRet)
        Me.PictureBox1.Controls.Add(Me.picboxRetDemo)
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PictureBox1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PictureBox1.Size = New System.Drawing.Size(454, 371)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = True
        '
        'lblSerialNumber
        '
        Me.lblSerialNumber.AutoSize = True
        Me.lblSerialNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblSerialNumber.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSerialNumber.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSerialNumber.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSerialNumber.Location = New System.Drawing.Point(280, 273)
        Me.lblSerialNumber.Name = "lblSerialNumber"
        Me.lblSerialNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSerialNumber.Size = New System.Drawing.Size(111, 22)
        Me.lblSerialNumber.TabIndex = 3
        Me.lblSerialNumber.Text = "Serial Number"
        Me.lblSerialNumber.Visible = False
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblVersion.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVersion.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVersion.Location = New System.Drawing.Point(298, 20)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVersion.Size = New System.Drawing.Size(62, 22)
        Me.lblVersion.TabIndex = 2
        Me.lblVersion.Text = "Version"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'picboxFinDemo
        '
        Me.picboxFinDemo.Enabled = False
        Me.picboxFinDemo.Image = CType(resources.GetObject("picboxFinDemo.Image"), System.Drawing.Image)
        Me.picboxFinDemo.Location = New System.Drawing.Point(0, 0)
        Me.picboxFinDemo.Name = "picboxFinDemo"
        Me.picboxFinDemo.Size = New System.Drawing.Size(460, 384)
        Me.picboxFinDemo.TabIndex = 7
        Me.picboxFinDemo.TabStop = False
        Me.picboxFinDemo.Visible = False
        '
        'picboxFin
        '
        Me.picboxFin.Enabled = False
        Me.picboxFin.Image = CType(resources.GetObject("picboxFin.Image"), System.Drawing.Image)
        Me.picboxFin.Location = New System.Drawing.Point(0, 0)
        Me.picboxFin.Name = "picboxFin"
        Me.picboxFin.Size = New System.Drawing.Size(460, 384)
        Me.picboxFin.TabIndex = 6
        Me.picboxFin.TabStop = False
        Me.picboxFin.Visible = False
        '
        'picboxRet
        '
        Me.picboxRet.Enabled = False
        Me.picboxRet.Image = CType(resources.GetObject("picboxRet.Image"), System.Drawing.Image)
        Me.picboxRet.Location = New System.Drawing.Point(0, 0)
        Me.picboxRet.Name = "picboxRet"
        Me.picboxRet.Size = New System.Drawing.Size(460, 384)
        Me.picboxRet.TabIndex = 4
        Me.picboxRet.TabStop = False
        Me.picboxRet.Visible = False
        '
        'picboxRetDemo
        '
        Me.picboxRetDemo.Enabled = False
        Me.picboxRetDemo.Image = CType(resources.GetObject("picboxRetDemo.Image"), System.Drawing.Image)
        Me.picboxRetDemo.Location = New System.Drawing.Point(0, 0)
        Me.picboxRetDemo.Name = "picboxRetDemo"
        Me.picboxRetDemo.Size = New System.Drawing.Size(460, 384)
        Me.picboxRetDemo.TabIndex = 5
        Me.picboxRetDemo.TabStop = False
        Me.picboxRetDemo.Visible = False
        '
        'frmNewSplash
        '
        Me.AcceptButton = Me.cmdOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(445, 351)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.PictureBox1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(18, 115)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNewSplash"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.PictureBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
