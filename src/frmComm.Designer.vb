Partial Class frmComm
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
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cboPort As System.Windows.Forms.ComboBox
	Public WithEvents cboBaud As System.Windows.Forms.ComboBox
	Public WithEvents cboProtocol As System.Windows.Forms.ComboBox
	Public WithEvents lblPort As System.Windows.Forms.Label
	Public WithEvents lblBaud As System.Windows.Forms.Label
	Public WithEvents lblProtocol As System.Windows.Forms.Label
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.cmdOK = New System.Windows.Forms.Button
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.cboPort = New System.Windows.Forms.ComboBox
		Me.cboBaud = New System.Windows.Forms.ComboBox
		Me.cboProtocol = New System.Windows.Forms.ComboBox
		Me.lblPort = New System.Windows.Forms.Label
		Me.lblBaud = New System.Windows.Forms.Label
		Me.lblProtocol = New System.Windows.Forms.Label
		Me.SuspendLayout()
		'
		'lblPort
		'
		Me.lblPort.Location = New System.Drawing.Point(12, 18)
		Me.lblPort.Name = "lblPort"
		Me.lblPort.Size = New System.Drawing.Size(90, 20)
		Me.lblPort.Text = "Port"
		'
		'cboPort
		'
		Me.cboPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboPort.Items.AddRange(New Object() {"COM1", "COM2", "COM3", "COM4", "COM5", "COM6", "COM7", "COM8"})
		Me.cboPort.Location = New System.Drawing.Point(110, 15)
		Me.cboPort.Name = "cboPort"
		Me.cboPort.Size = New System.Drawing.Size(120, 24)
		Me.cboPort.TabIndex = 0
		'
		'lblBaud
		'
		Me.lblBaud.Location = New System.Drawing.Point(12, 53)
		Me.lblBaud.Name = "lblBaud"
		Me.lblBaud.Size = New System.Drawing.Size(90, 20)
		Me.lblBaud.Text = "Baud Rate"
		'
		'cboBaud
		'
		Me.cboBaud.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboBaud.Items.AddRange(New Object() {"115200", "57600", "38400", "19200", "9600"})
		Me.cboBaud.Location = New System.Drawing.Point(110, 50)
		Me.cboBaud.Name = "cboBaud"
		Me.cboBaud.Size = New System.Drawing.Size(120, 24)
		Me.cboBaud.TabIndex = 1
		'
		'lblProtocol
		'
		Me.lblProtocol.Location = New System.Drawing.Point(12, 88)
		Me.lblProtocol.Name = "lblProtocol"
		Me.lblProtocol.Size = New System.Drawing.Size(90, 20)
		Me.lblProtocol.Text = "Protocol"
		'
		'cboProtocol
		'
		Me.cboProtocol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboProtocol.Items.AddRange(New Object() {"DTR", "XON/XOFF"})
		Me.cboProtocol.Location = New System.Drawing.Point(110, 85)
		Me.cboProtocol.Name = "cboProtocol"
		Me.cboProtocol.Size = New System.Drawing.Size(120, 24)
		Me.cboProtocol.TabIndex = 2
		'
		'cmdOK
		'
		Me.cmdOK.Location = New System.Drawing.Point(20, 128)
		Me.cmdOK.Name = "cmdOK"
		Me.cmdOK.Size = New System.Drawing.Size(92, 33)
		Me.cmdOK.TabIndex = 3
		Me.cmdOK.Text = "OK"
		'
		'cmdCancel
		'
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.Location = New System.Drawing.Point(138, 128)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.Size = New System.Drawing.Size(92, 33)
		Me.cmdCancel.TabIndex = 4
		Me.cmdCancel.Text = "Cancel"
		'
		'frmComm
		'
		Me.AcceptButton = Me.cmdOK
		Me.CancelButton = Me.cmdCancel
		Me.ClientSize = New System.Drawing.Size(250, 176)
		Me.Controls.Add(Me.lblPort)
		Me.Controls.Add(Me.cboPort)
		Me.Controls.Add(Me.lblBaud)
		Me.Controls.Add(Me.cboBaud)
		Me.Controls.Add(Me.lblProtocol)
		Me.Controls.Add(Me.cboProtocol)
		Me.Controls.Add(Me.cmdOK)
		Me.Controls.Add(Me.cmdCancel)
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmComm"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Comm. Settings"
		Me.ResumeLayout(False)
	End Sub
#End Region
End Class
