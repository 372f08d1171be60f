Partial Class frmDateTimeFormat
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		mbSkipChangeCode = False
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
	Public WithEvents grpTimeFormat As System.Windows.Forms.GroupBox
	Public WithEvents grpDateFormat As System.Windows.Forms.GroupBox
	Public WithEvents grpPlacement As System.Windows.Forms.GroupBox
	Public WithEvents rbTimeFormat1 As System.Windows.Forms.RadioButton
	Public WithEvents rbTimeFormat2 As System.Windows.Forms.RadioButton
	Public WithEvents rbTimeFormat3 As System.Windows.Forms.RadioButton
	Public WithEvents rbTimeFormat4 As System.Windows.Forms.RadioButton
	Public WithEvents rbTimeFormat5 As System.Windows.Forms.RadioButton
	Public WithEvents rbTimeFormat6 As System.Windows.Forms.RadioButton
	Public WithEvents rbTimeFormat7 As System.Windows.Forms.RadioButton
	Public WithEvents rbTimeFormat8 As System.Windows.Forms.RadioButton
	Public WithEvents rbTimeFormat9 As System.Windows.Forms.RadioButton
	Public WithEvents rbTimeFormat10 As System.Windows.Forms.RadioButton
	Public WithEvents rbDateFormat1 As System.Windows.Forms.RadioButton
	Public WithEvents rbDateFormat2 As System.Windows.Forms.RadioButton
	Public WithEvents rbDateFormat3 As System.Windows.Forms.RadioButton
	Public WithEvents rbDateFormat4 As System.Windows.Forms.RadioButton
	Public WithEvents rbDateFormat5 As System.Windows.Forms.RadioButton
	Public WithEvents rbDateFormat6 As System.Windows.Forms.RadioButton
	Public WithEvents rbDTP_SameLine_DateFirst As System.Windows.Forms.RadioButton
	Public WithEvents rbDTP_sameLine_TimeFirst As System.Windows.Forms.RadioButton
	Public WithEvents rbDTP_NotOnSameLine As System.Windows.Forms.RadioButton
	Public WithEvents lblIgnoreTime As System.Windows.Forms.Label
	Public WithEvents tbDTF_IgnoreTimeCharacters As System.Windows.Forms.TextBox
	Public WithEvents lblIgnoreDate As System.Windows.Forms.Label
	Public WithEvents tbDTF_IgnoreDateCharacters As System.Windows.Forms.TextBox
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.grpTimeFormat = New System.Windows.Forms.GroupBox
		Me.grpDateFormat = New System.Windows.Forms.GroupBox
		Me.grpPlacement = New System.Windows.Forms.GroupBox
		Me.rbTimeFormat1 = New System.Windows.Forms.RadioButton
		Me.rbTimeFormat2 = New System.Windows.Forms.RadioButton
		Me.rbTimeFormat3 = New System.Windows.Forms.RadioButton
		Me.rbTimeFormat4 = New System.Windows.Forms.RadioButton
		Me.rbTimeFormat5 = New System.Windows.Forms.RadioButton
		Me.rbTimeFormat6 = New System.Windows.Forms.RadioButton
		Me.rbTimeFormat7 = New System.Windows.Forms.RadioButton
		Me.rbTimeFormat8 = New System.Windows.Forms.RadioButton
		Me.rbTimeFormat9 = New System.Windows.Forms.RadioButton
		Me.rbTimeFormat10 = New System.Windows.Forms.RadioButton
		Me.rbDateFormat1 = New System.Windows.Forms.RadioButton
		Me.rbDateFormat2 = New System.Windows.Forms.RadioButton
		Me.rbDateFormat3 = New System.Windows.Forms.RadioButton
		Me.rbDateFormat4 = New System.Windows.Forms.RadioButton
		Me.rbDateFormat5 = New System.Windows.Forms.RadioButton
		Me.rbDateFormat6 = New System.Windows.Forms.RadioButton
		Me.rbDTP_SameLine_DateFirst = New System.Windows.Forms.RadioButton
		Me.rbDTP_sameLine_TimeFirst = New System.Windows.Forms.RadioButton
		Me.rbDTP_NotOnSameLine = New System.Windows.Forms.RadioButton
		Me.lblIgnoreTime = New System.Windows.Forms.Label
		Me.tbDTF_IgnoreTimeCharacters = New System.Windows.Forms.TextBox
		Me.lblIgnoreDate = New System.Windows.Forms.Label
		Me.tbDTF_IgnoreDateCharacters = New System.Windows.Forms.TextBox
		Me.SuspendLayout()
		'
		'grpTimeFormat
		'
		Me.grpTimeFormat.Controls.Add(Me.rbTimeFormat1)
		Me.grpTimeFormat.Controls.Add(Me.rbTimeFormat2)
		Me.grpTimeFormat.Controls.Add(Me.rbTimeFormat3)
		Me.grpTimeFormat.Controls.Add(Me.rbTimeFormat4)
		Me.grpTimeFormat.Controls.Add(Me.rbTimeFormat5)
		Me.grpTimeFormat.Controls.Add(Me.rbTimeFormat6)
		Me.grpTimeFormat.Controls.Add(Me.rbTimeFormat7)
		Me.grpTimeFormat.Controls.Add(Me.rbTimeFormat8)
		Me.grpTimeFormat.Controls.Add(Me.rbTimeFormat9)
		Me.grpTimeFormat.Controls.Add(Me.rbTimeFormat10)
		Me.grpTimeFormat.Location = New System.Drawing.Point(10, 10)
		Me.grpTimeFormat.Name = "grpTimeFormat"
		Me.grpTimeFormat.Size = New System.Drawing.Size(250, 230)
		Me.grpTimeFormat.Text = "Time Format"
		'
		'grpDateFormat
		'
		Me.grpDateFormat.Controls.Add(Me.rbDateFormat1)
		Me.grpDateFormat.Controls.Add(Me.rbDateFormat2)
		Me.grpDateFormat.Controls.Add(Me.rbDateFormat3)
		Me.grpDateFormat.Controls.Add(Me.rbDateFormat4)
		Me.grpDateFormat.Controls.Add(Me.rbDateFormat5)
		Me.grpDateFormat.Controls.Add(Me.rbDateFormat6)
		Me.grpDateFormat.Location = New System.Drawing.Point(270, 10)
		Me.grpDateFormat.Name = "grpDateFormat"
		Me.grpDateFormat.Size = New System.Drawing.Size(250, 150)
		Me.grpDateFormat.Text = "Date Format"
		'
		'grpPlacement
		'
		Me.grpPlacement.Controls.Add(Me.rbDTP_SameLine_DateFirst)
		Me.grpPlacement.Controls.Add(Me.rbDTP_sameLine_TimeFirst)
		Me.grpPlacement.Controls.Add(Me.rbDTP_NotOnSameLine)
		Me.grpPlacement.Location = New System.Drawing.Point(270, 165)
		Me.grpPlacement.Name = "grpPlacement"
		Me.grpPlacement.Size = New System.Drawing.Size(250, 95)
		Me.grpPlacement.Text = "Placement"
		'
		'rbTimeFormat1
		'
		Me.rbTimeFormat1.Location = New System.Drawing.Point(10, 20)
		Me.rbTimeFormat1.Name = "rbTimeFormat1"
		Me.rbTimeFormat1.Size = New System.Drawing.Size(230, 20)
		Me.rbTimeFormat1.TabIndex = 0
		Me.rbTimeFormat1.Text = "h:mm:ssAM   (1:21:05PM)"
		Me.rbTimeFormat1.Checked = True
		'
		'rbTimeFormat2
		'
		Me.rbTimeFormat2.Location = New System.Drawing.Point(10, 40)
		Me.rbTimeFormat2.Name = "rbTimeFormat2"
		Me.rbTimeFormat2.Size = New System.Drawing.Size(230, 20)
		Me.rbTimeFormat2.TabIndex = 1
		Me.rbTimeFormat2.Text = "h:mm:ss AM  (1:21:05 PM)"
		'
		'rbTimeFormat3
		'
		Me.rbTimeFormat3.Location = New System.Drawing.Point(10, 60)
		Me.rbTimeFormat3.Name = "rbTimeFormat3"
		Me.rbTimeFormat3.Size = New System.Drawing.Size(230, 20)
		Me.rbTimeFormat3.TabIndex = 2
		Me.rbTimeFormat3.Text = "H:mm  (13:21)"
		'
		'rbTimeFormat4
		'
		Me.rbTimeFormat4.Location = New System.Drawing.Point(10, 80)
		Me.rbTimeFormat4.Name = "rbTimeFormat4"
		Me.rbTimeFormat4.Size = New System.Drawing.Size(230, 20)
		Me.rbTimeFormat4.TabIndex = 3
		Me.rbTimeFormat4.Text = "h:mmAM  (1:21PM)"
		'
		'rbTimeFormat5
		'
		Me.rbTimeFormat5.Location = New System.Drawing.Point(10, 100)
		Me.rbTimeFormat5.Name = "rbTimeFormat5"
		Me.rbTimeFormat5.Size = New System.Drawing.Size(230, 20)
		Me.rbTimeFormat5.TabIndex = 4
		Me.rbTimeFormat5.Text = "h:mmam  (1:21pm)"
		'
		'rbTimeFormat6
		'
		Me.rbTimeFormat6.Location = New System.Drawing.Point(10, 120)
		Me.rbTimeFormat6.Name = "rbTimeFormat6"
		Me.rbTimeFormat6.Size = New System.Drawing.Size(230, 20)
		Me.rbTimeFormat6.TabIndex = 5
		Me.rbTimeFormat6.Text = "TIME:H:mm:ss  (TIME:13:21:05)"
		'
		'rbTimeFormat7
		'
		Me.rbTimeFormat7.Location = New System.Drawing.Point(10, 140)
		Me.rbTimeFormat7.Name = "rbTimeFormat7"
		Me.rbTimeFormat7.Size = New System.Drawing.Size(230, 20)
		Me.rbTimeFormat7.TabIndex = 6
		Me.rbTimeFormat7.Text = "TIME:H:mm  (TIME:13:21)"
		'
		'rbTimeFormat8
		'
		Me.rbTimeFormat8.Location = New System.Drawing.Point(10, 160)
		Me.rbTimeFormat8.Name = "rbTimeFormat8"
		Me.rbTimeFormat8.Size = New System.Drawing.Size(230, 20)
		Me.rbTimeFormat8.TabIndex = 7
		Me.rbTimeFormat8.Text = "TIMEH:mm  (TIME13:21)"
		'
		'rbTimeFormat9
		'
		Me.rbTimeFormat9.Location = New System.Drawing.Point(10, 180)
		Me.rbTimeFormat9.Name = "rbTimeFormat9"
		Me.rbTimeFormat9.Size = New System.Drawing.Size(230, 20)
		Me.rbTimeFormat9.TabIndex = 8
		Me.rbTimeFormat9.Text = "Hmm  (1321)"
		'
		'rbTimeFormat10
		'
		Me.rbTimeFormat10.Location = New System.Drawing.Point(10, 200)
		Me.rbTimeFormat10.Name = "rbTimeFormat10"
		Me.rbTimeFormat10.Size = New System.Drawing.Size(230, 20)
		Me.rbTimeFormat10.TabIndex = 9
		Me.rbTimeFormat10.Text = "- Hmm  (- 1321)"
		'
		'rbDateFormat1
		'
		Me.rbDateFormat1.Location = New System.Drawing.Point(10, 20)
		Me.rbDateFormat1.Name = "rbDateFormat1"
		Me.rbDateFormat1.Size = New System.Drawing.Size(230, 20)
		Me.rbDateFormat1.TabIndex = 0
		Me.rbDateFormat1.Text = "MM/DD/YY  (12/15/26)"
		Me.rbDateFormat1.Checked = True
		'
		'rbDateFormat2
		'
		Me.rbDateFormat2.Location = New System.Drawing.Point(10, 40)
		Me.rbDateFormat2.Name = "rbDateFormat2"
		Me.rbDateFormat2.Size = New System.Drawing.Size(230, 20)
		Me.rbDateFormat2.TabIndex = 1
		Me.rbDateFormat2.Text = "M/D/YY  (1/5/26)"
		'
		'rbDateFormat3
		'
		Me.rbDateFormat3.Location = New System.Drawing.Point(10, 60)
		Me.rbDateFormat3.Name = "rbDateFormat3"
		Me.rbDateFormat3.Size = New System.Drawing.Size(230, 20)
		Me.rbDateFormat3.TabIndex = 2
		Me.rbDateFormat3.Text = "Date:MM/DD/YY  (Date:12/15/26)"
		'
		'rbDateFormat4
		'
		Me.rbDateFormat4.Location = New System.Drawing.Point(10, 80)
		Me.rbDateFormat4.Name = "rbDateFormat4"
		Me.rbDateFormat4.Size = New System.Drawing.Size(230, 20)
		Me.rbDateFormat4.TabIndex = 3
		Me.rbDateFormat4.Text = "MMMDD,YY  (DEC15,26)"
		'
		'rbDateFormat5
		'
		Me.rbDateFormat5.Location = New System.Drawing.Point(10, 100)
		Me.rbDateFormat5.Name = "rbDateFormat5"
		Me.rbDateFormat5.Size = New System.Drawing.Size(230, 20)
		Me.rbDateFormat5.TabIndex = 4
		Me.rbDateFormat5.Text = "MMMDD,YYYY  (DEC15,2026)"
		'
		'rbDateFormat6
		'
		Me.rbDateFormat6.Location = New System.Drawing.Point(10, 120)
		Me.rbDateFormat6.Name = "rbDateFormat6"
		Me.rbDateFormat6.Size = New System.Drawing.Size(230, 20)
		Me.rbDateFormat6.TabIndex = 5
		Me.rbDateFormat6.Text = "MMDDYYYY  (12152026)"
		'
		'rbDTP_SameLine_DateFirst
		'
		Me.rbDTP_SameLine_DateFirst.Location = New System.Drawing.Point(10, 20)
		Me.rbDTP_SameLine_DateFirst.Name = "rbDTP_SameLine_DateFirst"
		Me.rbDTP_SameLine_DateFirst.Size = New System.Drawing.Size(235, 20)
		Me.rbDTP_SameLine_DateFirst.TabIndex = 0
		Me.rbDTP_SameLine_DateFirst.Text = "Date and time on one line, date first"
		Me.rbDTP_SameLine_DateFirst.Checked = True
		'
		'rbDTP_sameLine_TimeFirst
		'
		Me.rbDTP_sameLine_TimeFirst.Location = New System.Drawing.Point(10, 42)
		Me.rbDTP_sameLine_TimeFirst.Name = "rbDTP_sameLine_TimeFirst"
		Me.rbDTP_sameLine_TimeFirst.Size = New System.Drawing.Size(235, 20)
		Me.rbDTP_sameLine_TimeFirst.TabIndex = 1
		Me.rbDTP_sameLine_TimeFirst.Text = "Date and time on one line, time first"
		'
		'rbDTP_NotOnSameLine
		'
		Me.rbDTP_NotOnSameLine.Location = New System.Drawing.Point(10, 64)
		Me.rbDTP_NotOnSameLine.Name = "rbDTP_NotOnSameLine"
		Me.rbDTP_NotOnSameLine.Size = New System.Drawing.Size(235, 20)
		Me.rbDTP_NotOnSameLine.TabIndex = 2
		Me.rbDTP_NotOnSameLine.Text = "Date and time on separate lines"
		'
		'lblIgnoreTime
		'
		Me.lblIgnoreTime.Location = New System.Drawing.Point(10, 253)
		Me.lblIgnoreTime.Name = "lblIgnoreTime"
		Me.lblIgnoreTime.Size = New System.Drawing.Size(230, 20)
		Me.lblIgnoreTime.Text = "Characters to ignore before the time"
		'
		'tbDTF_IgnoreTimeCharacters
		'
		Me.tbDTF_IgnoreTimeCharacters.Location = New System.Drawing.Point(250, 250)
		Me.tbDTF_IgnoreTimeCharacters.Name = "tbDTF_IgnoreTimeCharacters"
		Me.tbDTF_IgnoreTimeCharacters.Size = New System.Drawing.Size(40, 22)
		Me.tbDTF_IgnoreTimeCharacters.Text = "0"
		'
		'lblIgnoreDate
		'
		Me.lblIgnoreDate.Location = New System.Drawing.Point(10, 281)
		Me.lblIgnoreDate.Name = "lblIgnoreDate"
		Me.lblIgnoreDate.Size = New System.Drawing.Size(230, 20)
		Me.lblIgnoreDate.Text = "Characters to ignore before the date"
		'
		'tbDTF_IgnoreDateCharacters
		'
		Me.tbDTF_IgnoreDateCharacters.Location = New System.Drawing.Point(250, 278)
		Me.tbDTF_IgnoreDateCharacters.Name = "tbDTF_IgnoreDateCharacters"
		Me.tbDTF_IgnoreDateCharacters.Size = New System.Drawing.Size(40, 22)
		Me.tbDTF_IgnoreDateCharacters.Text = "0"
		'
		'frmDateTimeFormat
		'
		Me.ClientSize = New System.Drawing.Size(530, 310)
		Me.Controls.Add(Me.grpTimeFormat)
		Me.Controls.Add(Me.grpDateFormat)
		Me.Controls.Add(Me.grpPlacement)
		Me.Controls.Add(Me.lblIgnoreTime)
		Me.Controls.Add(Me.tbDTF_IgnoreTimeCharacters)
		Me.Controls.Add(Me.lblIgnoreDate)
		Me.Controls.Add(Me.tbDTF_IgnoreDateCharacters)
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmDateTimeFormat"
		Me.Text = "Date/Time Format"
		Me.ResumeLayout(False)
	End Sub
#End Region
End Class
