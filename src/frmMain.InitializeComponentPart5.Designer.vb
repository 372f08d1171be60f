Partial Class frmMain
	Inherits System.Windows.Forms.Form

	Friend WithEvents calendarFCG3 As System.Windows.Forms.MonthCalendar
	Friend WithEvents calendarFCG2 As System.Windows.Forms.MonthCalendar
	Friend WithEvents calendarFCG1 As System.Windows.Forms.MonthCalendar
	Friend WithEvents btnFCGDateTimeFmt As System.Windows.Forms.Button
	Public WithEvents rbFCGTimeDate_time As System.Windows.Forms.RadioButton
	Public WithEvents rbFCGTimeDate_everyOther As System.Windows.Forms.RadioButton
	Public WithEvents rbFCGTimeDate_StartEnd As System.Windows.Forms.RadioButton
	Public WithEvents rbFCGTime_PM As System.Windows.Forms.RadioButton
	Public WithEvents rbFCGTime_AM As System.Windows.Forms.RadioButton
	Public WithEvents LabelRCG As System.Windows.Forms.Label
	Friend WithEvents chkbxDollarSignPresent As System.Windows.Forms.CheckBox
	Public WithEvents rbRCGTot_GreaterThan As System.Windows.Forms.RadioButton
	Public WithEvents rbRCGTot_LessThan As System.Windows.Forms.RadioButton
	Friend WithEvents comboTotalFormat As System.Windows.Forms.ComboBox
	Friend WithEvents calendarRCG3 As System.Windows.Forms.MonthCalendar
	Friend WithEvents calendarRCG2 As System.Windows.Forms.MonthCalendar
	Friend WithEvents calendarRCG1 As System.Windows.Forms.MonthCalendar
	Public WithEvents rbRCGTimeDate_time As System.Windows.Forms.RadioButton
	Public WithEvents rbRCGTimeDate_everyOther As System.Windows.Forms.RadioButton
	Public WithEvents rbRCGTimeDate_StartEnd As System.Windows.Forms.RadioButton
	Friend WithEvents btnRCGDateTimeFmt As System.Windows.Forms.Button
	Public WithEvents rbRCGTime_PM As System.Windows.Forms.RadioButton
	Public WithEvents rbRCGTime_AM As System.Windows.Forms.RadioButton

	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponentPart5()
		Me.tbFCGFile.Location = New System.Drawing.Point(87, 15)
		Me.tbFCGFile.MaxLength = 255
		Me.tbFCGFile.Name = "tbFCGFile"
		Me.tbFCGFile.ReadOnly = True
		Me.tbFCGFile.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tbFCGFile.Size = New System.Drawing.Size(244, 22)
		Me.tbFCGFile.TabIndex = 233
		Me.tbFCGFile.Text = ""
		'
		'tbFCGIndex
		'
		Me.tbFCGIndex.AcceptsReturn = True
		Me.tbFCGIndex.AutoSize = False
		Me.tbFCGIndex.BackColor = System.Drawing.SystemColors.Control
		Me.tbFCGIndex.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.tbFCGIndex.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.tbFCGIndex.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.tbFCGIndex.ForeColor = System.Drawing.SystemColors.WindowText
		Me.tbFCGIndex.Location = New System.Drawing.Point(12, 13)
		Me.tbFCGIndex.MaxLength = 3
		Me.tbFCGIndex.Name = "tbFCGIndex"
		Me.tbFCGIndex.ReadOnly = True
		Me.tbFCGIndex.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tbFCGIndex.Size = New System.Drawing.Size(34, 24)
		Me.tbFCGIndex.TabIndex = 235
		Me.tbFCGIndex.Text = "1"
		Me.tbFCGIndex.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'cmdNextFCGTrig
		'
		Me.cmdNextFCGTrig.BackColor = System.Drawing.SystemColors.Control
		Me.cmdNextFCGTrig.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdNextFCGTrig.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdNextFCGTrig.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdNextFCGTrig.Location = New System.Drawing.Point(68, 13)
		Me.cmdNextFCGTrig.Name = "cmdNextFCGTrig"
		Me.cmdNextFCGTrig.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdNextFCGTrig.Size = New System.Drawing.Size(18, 24)
		Me.cmdNextFCGTrig.TabIndex = 236
		Me.cmdNextFCGTrig.Text = ">"
		'
		'cmdPrevFCGTrig
		'
		Me.cmdPrevFCGTrig.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPrevFCGTrig.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdPrevFCGTrig.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPrevFCGTrig.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPrevFCGTrig.Location = New System.Drawing.Point(52, 13)
		Me.cmdPrevFCGTrig.Name = "cmdPrevFCGTrig"
		Me.cmdPrevFCGTrig.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdPrevFCGTrig.Size = New System.Drawing.Size(17, 24)
		Me.cmdPrevFCGTrig.TabIndex = 237
		Me.cmdPrevFCGTrig.Text = "<"
		'
		'chkFCGEnableGrp_Total
		'
		Me.chkFCGEnableGrp_Total.BackColor = System.Drawing.SystemColors.Control
		Me.chkFCGEnableGrp_Total.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkFCGEnableGrp_Total.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkFCGEnableGrp_Total.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkFCGEnableGrp_Total.Location = New System.Drawing.Point(23, 46)
		Me.chkFCGEnableGrp_Total.Name = "chkFCGEnableGrp_Total"
		Me.chkFCGEnableGrp_Total.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkFCGEnableGrp_Total.Size = New System.Drawing.Size(136, 23)
		Me.chkFCGEnableGrp_Total.TabIndex = 16
		Me.chkFCGEnableGrp_Total.Text = "Enable Account Type"
		'
		'calendarFCG3
		'
		Me.calendarFCG3.Location = New System.Drawing.Point(309, 254)
		Me.calendarFCG3.Name = "calendarFCG3"
		Me.calendarFCG3.TabIndex = 243
		Me.calendarFCG3.Visible = False
		'
		'calendarFCG2
		'
		Me.calendarFCG2.Location = New System.Drawing.Point(309, 254)
		Me.calendarFCG2.Name = "calendarFCG2"
		Me.calendarFCG2.TabIndex = 242
		Me.calendarFCG2.Visible = False
		'
		'calendarFCG1
		'
		Me.calendarFCG1.Location = New System.Drawing.Point(309, 254)
		Me.calendarFCG1.Name = "calendarFCG1"
		Me.calendarFCG1.TabIndex = 241
		Me.calendarFCG1.Visible = False
		'
		'grpFCGTimeDate
		'
		Me.grpFCGTimeDate.BackColor = System.Drawing.SystemColors.Control
		Me.grpFCGTimeDate.Controls.Add(Me.btnFCGDateTimeFmt)
		Me.grpFCGTimeDate.Controls.Add(Me.cmdGetFCGStartDate)
		Me.grpFCGTimeDate.Controls.Add(Me.cmdGetFCGEndDate)
		Me.grpFCGTimeDate.Controls.Add(Me.tbFCGEndDate)
		Me.grpFCGTimeDate.Controls.Add(Me.Label28)
		Me.grpFCGTimeDate.Controls.Add(Me.tbFCGStartDate)
		Me.grpFCGTimeDate.Controls.Add(Me.rbFCGTimeDate_time)
		Me.grpFCGTimeDate.Controls.Add(Me.rbFCGTimeDate_everyOther)
		Me.grpFCGTimeDate.Controls.Add(Me.rbFCGTimeDate_StartEnd)
		Me.grpFCGTimeDate.Controls.Add(Me.tbFCGEveryOtherDay)
		Me.grpFCGTimeDate.Controls.Add(Me.cmdGetFCGEveryOtherDay)
		Me.grpFCGTimeDate.Controls.Add(Me.grpFCGTimeAmPm)
		Me.grpFCGTimeDate.Enabled = False
		Me.grpFCGTimeDate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.grpFCGTimeDate.ForeColor = System.Drawing.SystemColors.ControlText
		Me.grpFCGTimeDate.Location = New System.Drawing.Point(12, 267)
		Me.grpFCGTimeDate.Name = "grpFCGTimeDate"
		Me.grpFCGTimeDate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.grpFCGTimeDate.Size = New System.Drawing.Size(485, 139)
		Me.grpFCGTimeDate.TabIndex = 234
		Me.grpFCGTimeDate.TabStop = False
		'
		'btnFCGDateTimeFmt
		'
		Me.btnFCGDateTimeFmt.Location = New System.Drawing.Point(390, 18)
		Me.btnFCGDateTimeFmt.Name = "btnFCGDateTimeFmt"
		Me.btnFCGDateTimeFmt.Size = New System.Drawing.Size(87, 30)
		Me.btnFCGDateTimeFmt.TabIndex = 241
		Me.btnFCGDateTimeFmt.Text = "Set Date/Time Format"
		'
		'tbFCGEndDate
		'
		Me.tbFCGEndDate.AcceptsReturn = True
		Me.tbFCGEndDate.AutoSize = False
		Me.tbFCGEndDate.BackColor = System.Drawing.SystemColors.Window
		Me.tbFCGEndDate.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.tbFCGEndDate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.tbFCGEndDate.ForeColor = System.Drawing.SystemColors.WindowText
		Me.tbFCGEndDate.Location = New System.Drawing.Point(139, 107)
		Me.tbFCGEndDate.MaxLength = 255
		Me.tbFCGEndDate.Multiline = True
		Me.tbFCGEndDate.Name = "tbFCGEndDate"
		Me.tbFCGEndDate.ReadOnly = True
		Me.tbFCGEndDate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tbFCGEndDate.Size = New System.Drawing.Size(80, 21)
		Me.tbFCGEndDate.TabIndex = 223
		Me.tbFCGEndDate.Text = ""
		'
		'Label28
		'
		Me.Label28.BackColor = System.Drawing.SystemColors.Control
		Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label28.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label28.Location = New System.Drawing.Point(35, 107)
		Me.Label28.Name = "Label28"
		Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label28.Size = New System.Drawing.Size(63, 20)
		Me.Label28.TabIndex = 222
		Me.Label28.Text = "End Date"
		'
		'tbFCGStartDate
		'
		Me.tbFCGStartDate.AcceptsReturn = True
		Me.tbFCGStartDate.AutoSize = False
		Me.tbFCGStartDate.BackColor = System.Drawing.SystemColors.Window
		Me.tbFCGStartDate.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.tbFCGStartDate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.tbFCGStartDate.ForeColor = System.Drawing.SystemColors.WindowText
		Me.tbFCGStartDate.Location = New System.Drawing.Point(139, 81)
		Me.tbFCGStartDate.MaxLength = 255
		Me.tbFCGStartDate.Multiline = True
		Me.tbFCGStartDate.Name = "tbFCGStartDate"
		Me.tbFCGStartDate.ReadOnly = True
		Me.tbFCGStartDate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tbFCGStartDate.Size = New System.Drawing.Size(80, 21)
		Me.tbFCGStartDate.TabIndex = 221
		Me.tbFCGStartDate.Text = ""
		'
		'rbFCGTimeDate_time
		'
		Me.rbFCGTimeDate_time.BackColor = System.Drawing.SystemColors.Control
		Me.rbFCGTimeDate_time.Checked = True
		Me.rbFCGTimeDate_time.Cursor = System.Windows.Forms.Cursors.Default
		Me.rbFCGTimeDate_time.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.rbFCGTimeDate_time.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbFCGTimeDate_time.Location = New System.Drawing.Point(21, 16)
		Me.rbFCGTimeDate_time.Name = "rbFCGTimeDate_time"
		Me.rbFCGTimeDate_time.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbFCGTimeDate_time.Size = New System.Drawing.Size(76, 19)
		Me.rbFCGTimeDate_time.TabIndex = 181
		Me.rbFCGTimeDate_time.TabStop = True
		Me.rbFCGTimeDate_time.Text = "Time"
		'
		'rbFCGTimeDate_everyOther
		'
		Me.rbFCGTimeDate_everyOther.BackColor = System.Drawing.SystemColors.Control
		Me.rbFCGTimeDate_everyOther.Cursor = System.Windows.Forms.Cursors.Default
		Me.rbFCGTimeDate_everyOther.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.rbFCGTimeDate_everyOther.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbFCGTimeDate_everyOther.Location = New System.Drawing.Point(21, 52)
		Me.rbFCGTimeDate_everyOther.Name = "rbFCGTimeDate_everyOther"
		Me.rbFCGTimeDate_everyOther.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbFCGTimeDate_everyOther.Size = New System.Drawing.Size(100, 18)
		Me.rbFCGTimeDate_everyOther.TabIndex = 180
		Me.rbFCGTimeDate_everyOther.TabStop = True
		Me.rbFCGTimeDate_everyOther.Text = "Every other day"
		'
		'rbFCGTimeDate_StartEnd
		'
		Me.rbFCGTimeDate_StartEnd.BackColor = System.Drawing.SystemColors.Control
		Me.rbFCGTimeDate_StartEnd.Cursor = System.Windows.Forms.Cursors.Default
		Me.rbFCGTimeDate_StartEnd.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.rbFCGTimeDate_StartEnd.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbFCGTimeDate_StartEnd.Location = New System.Drawing.Point(21, 84)
		Me.rbFCGTimeDate_StartEnd.Name = "rbFCGTimeDate_StartEnd"
		Me.rbFCGTimeDate_StartEnd.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbFCGTimeDate_StartEnd.Size = New System.Drawing.Size(76, 18)
		Me.rbFCGTimeDate_StartEnd.TabIndex = 179
		Me.rbFCGTimeDate_StartEnd.TabStop = True
		Me.rbFCGTimeDate_StartEnd.Text = "Start Date"
		'
		'tbFCGEveryOtherDay
		'
		Me.tbFCGEveryOtherDay.AcceptsReturn = True
		Me.tbFCGEveryOtherDay.AutoSize = False
		Me.tbFCGEveryOtherDay.BackColor = System.Drawing.SystemColors.Window
		Me.tbFCGEveryOtherDay.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.tbFCGEveryOtherDay.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.tbFCGEveryOtherDay.ForeColor = System.Drawing.SystemColors.WindowText
		Me.tbFCGEveryOtherDay.Location = New System.Drawing.Point(139, 49)
		Me.tbFCGEveryOtherDay.MaxLength = 255
		Me.tbFCGEveryOtherDay.Multiline = True
		Me.tbFCGEveryOtherDay.Name = "tbFCGEveryOtherDay"
		Me.tbFCGEveryOtherDay.ReadOnly = True
		Me.tbFCGEveryOtherDay.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tbFCGEveryOtherDay.Size = New System.Drawing.Size(83, 20)
		Me.tbFCGEveryOtherDay.TabIndex = 210
		Me.tbFCGEveryOtherDay.Text = ""
		'
		'grpFCGTimeAmPm
		'
		Me.grpFCGTimeAmPm.BackColor = System.Drawing.SystemColors.Control
		Me.grpFCGTimeAmPm.Controls.Add(Me.rbFCGTime_PM)
		Me.grpFCGTimeAmPm.Controls.Add(Me.rbFCGTime_AM)
		Me.grpFCGTimeAmPm.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.grpFCGTimeAmPm.ForeColor = System.Drawing.SystemColors.ControlText
		Me.grpFCGTimeAmPm.Location = New System.Drawing.Point(141, 11)
		Me.grpFCGTimeAmPm.Name = "grpFCGTimeAmPm"
		Me.grpFCGTimeAmPm.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.grpFCGTimeAmPm.Size = New System.Drawing.Size(102, 36)
		Me.grpFCGTimeAmPm.TabIndex = 240
		Me.grpFCGTimeAmPm.TabStop = False
		'
		'rbFCGTime_PM
		'
		Me.rbFCGTime_PM.BackColor = System.Drawing.SystemColors.Control
		Me.rbFCGTime_PM.Cursor = System.Windows.Forms.Cursors.Default
		Me.rbFCGTime_PM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.rbFCGTime_PM.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbFCGTime_PM.Location = New System.Drawing.Point(60, 13)
		Me.rbFCGTime_PM.Name = "rbFCGTime_PM"
		Me.rbFCGTime_PM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbFCGTime_PM.Size = New System.Drawing.Size(40, 19)
		Me.rbFCGTime_PM.TabIndex = 224
		Me.rbFCGTime_PM.TabStop = True
		Me.rbFCGTime_PM.Text = "PM"
		'
		'rbFCGTime_AM
		'
		Me.rbFCGTime_AM.BackColor = System.Drawing.SystemColors.Control
		Me.rbFCGTime_AM.Checked = True
		Me.rbFCGTime_AM.Cursor = System.Windows.Forms.Cursors.Default
		Me.rbFCGTime_AM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.rbFCGTime_AM.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbFCGTime_AM.Location = New System.Drawing.Point(7, 13)
		Me.rbFCGTime_AM.Name = "rbFCGTime_AM"
		Me.rbFCGTime_AM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbFCGTime_AM.Size = New System.Drawing.Size(46, 20)
		Me.rbFCGTime_AM.TabIndex = 225
		Me.rbFCGTime_AM.TabStop = True
		Me.rbFCGTime_AM.Text = "AM"
		'
		'_SSTab1_TabPage10
		'
		Me._SSTab1_TabPage10.Controls.Add(Me.imRCG)
		Me._SSTab1_TabPage10.Controls.Add(Me.LabelRCG)
		Me._SSTab1_TabPage10.Controls.Add(Me.grpRCGTotal)
		Me._SSTab1_TabPage10.Controls.Add(Me.cmdGetRCGFile)
		Me._SSTab1_TabPage10.Controls.Add(Me.tbRCGFile)
		Me._SSTab1_TabPage10.Controls.Add(Me.grpRCGDateTime)
		Me._SSTab1_TabPage10.Controls.Add(Me.tbRCGIndex)
		Me._SSTab1_TabPage10.Controls.Add(Me.cmdNextRCGTrig)
		Me._SSTab1_TabPage10.Controls.Add(Me.cmdPrevRCGTrig)
		Me._SSTab1_TabPage10.Controls.Add(Me.chkRCGEnableTimeDate)
		Me._SSTab1_TabPage10.Controls.Add(Me.chkRCGEnableTotal)
		Me._SSTab1_TabPage10.Location = New System.Drawing.Point(4, 106)
		Me._SSTab1_TabPage10.Name = "_SSTab1_TabPage10"
		Me._SSTab1_TabPage10.Size = New System.Drawing.Size(510, 397)
		Me._SSTab1_TabPage10.TabIndex = 10
		Me._SSTab1_TabPage10.Text = "4. Retail Conditional Graphics"
		'
		'imRCG
		'
		Me.imRCG.Cursor = System.Windows.Forms.Cursors.Default
		Me.imRCG.Location = New System.Drawing.Point(333, 17)
		Me.imRCG.Name = "imRCG"
		Me.imRCG.Size = New System.Drawing.Size(144, 69)
		Me.imRCG.TabIndex = 206
		Me.imRCG.TabStop = False
		'
		'LabelRCG
		'
		Me.LabelRCG.BackColor = System.Drawing.SystemColors.Control
		Me.LabelRCG.Cursor = System.Windows.Forms.Cursors.Default
		Me.LabelRCG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LabelRCG.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LabelRCG.Location = New System.Drawing.Point(15, 53)
		Me.LabelRCG.Name = "LabelRCG"
		Me.LabelRCG.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LabelRCG.Size = New System.Drawing.Size(70, 19)
		Me.LabelRCG.TabIndex = 221
		Me.LabelRCG.Text = "Graphic File"
		'
		'grpRCGTotal
		'
		Me.grpRCGTotal.BackColor = System.Drawing.SystemColors.Control
		Me.grpRCGTotal.Controls.Add(Me.chkbxDollarSignPresent)
		Me.grpRCGTotal.Controls.Add(Me.grpRCGTotalGTLT)
		Me.grpRCGTotal.Controls.Add(Me.Label15)
		Me.grpRCGTotal.Controls.Add(Me.tbRCGTotalAmt)
		Me.grpRCGTotal.Controls.Add(Me.tbTFCharactersToIgnore)
		Me.grpRCGTotal.Controls.Add(Me.Label14)
		Me.grpRCGTotal.Controls.Add(Me.comboTotalFormat)
		Me.grpRCGTotal.Enabled = False
		Me.grpRCGTotal.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.grpRCGTotal.ForeColor = System.Drawing.SystemColors.ControlText
		Me.grpRCGTotal.Location = New System.Drawing.Point(15, 126)
		Me.grpRCGTotal.Name = "grpRCGTotal"
		Me.grpRCGTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.grpRCGTotal.Size = New System.Drawing.Size(486, 91)
		Me.grpRCGTotal.TabIndex = 207
		Me.grpRCGTotal.TabStop = False
		'
		'chkbxDollarSignPresent
		'
		Me.chkbxDollarSignPresent.Location = New System.Drawing.Point(13, 61)
		Me.chkbxDollarSignPresent.Name = "chkbxDollarSignPresent"
		Me.chkbxDollarSignPresent.Size = New System.Drawing.Size(86, 15)
		Me.chkbxDollarSignPresent.TabIndex = 264
		Me.chkbxDollarSignPresent.Text = " $  present"
		'
		'grpRCGTotalGTLT
		'
		Me.grpRCGTotalGTLT.BackColor = System.Drawing.SystemColors.Control
		Me.grpRCGTotalGTLT.Controls.Add(Me.rbRCGTot_GreaterThan)
		Me.grpRCGTotalGTLT.Controls.Add(Me.rbRCGTot_LessThan)
		Me.grpRCGTotalGTLT.Enabled = False
		Me.grpRCGTotalGTLT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.grpRCGTotalGTLT.ForeColor = System.Drawing.SystemColors.ControlText
		Me.grpRCGTotalGTLT.Location = New System.Drawing.Point(297, 46)
		Me.grpRCGTotalGTLT.Name = "grpRCGTotalGTLT"
		Me.grpRCGTotalGTLT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.grpRCGTotalGTLT.Size = New System.Drawing.Size(182, 38)
		Me.grpRCGTotalGTLT.TabIndex = 263
		Me.grpRCGTotalGTLT.TabStop = False
		'
		'rbRCGTot_GreaterThan
		'
		Me.rbRCGTot_GreaterThan.BackColor = System.Drawing.SystemColors.Control
		Me.rbRCGTot_GreaterThan.Checked = True
		Me.rbRCGTot_GreaterThan.Cursor = System.Windows.Forms.Cursors.Default
		Me.rbRCGTot_GreaterThan.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.rbRCGTot_GreaterThan.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbRCGTot_GreaterThan.Location = New System.Drawing.Point(7, 13)
		Me.rbRCGTot_GreaterThan.Name = "rbRCGTot_GreaterThan"
		Me.rbRCGTot_GreaterThan.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbRCGTot_GreaterThan.Size = New System.Drawing.Size(86, 20)
		Me.rbRCGTot_GreaterThan.TabIndex = 235
		Me.rbRCGTot_GreaterThan.TabStop = True
		Me.rbRCGTot_GreaterThan.Text = "Greater than"
		'
		'rbRCGTot_LessThan
		'
		Me.rbRCGTot_LessThan.BackColor = System.Drawing.SystemColors.Control
		Me.rbRCGTot_LessThan.Cursor = System.Windows.Forms.Cursors.Default
		Me.rbRCGTot_LessThan.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.rbRCGTot_LessThan.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbRCGTot_LessThan.Location = New System.Drawing.Point(107, 13)
		Me.rbRCGTot_LessThan.Name = "rbRCGTot_LessThan"
		Me.rbRCGTot_LessThan.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbRCGTot_LessThan.Size = New System.Drawing.Size(73, 19)
		Me.rbRCGTot_LessThan.TabIndex = 234
		Me.rbRCGTot_LessThan.TabStop = True
		Me.rbRCGTot_LessThan.Text = "Less than"
		'
		'Label15
		'
		Me.Label15.BackColor = System.Drawing.SystemColors.Control
		Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label15.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label15.Location = New System.Drawing.Point(180, 63)
		Me.Label15.Name = "Label15"
		Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label15.Size = New System.Drawing.Size(53, 13)
		Me.Label15.TabIndex = 262
		Me.Label15.Text = "Amount"
		'
		'tbRCGTotalAmt
		'
		Me.tbRCGTotalAmt.AcceptsReturn = True
		Me.tbRCGTotalAmt.AutoSize = False
		Me.tbRCGTotalAmt.BackColor = System.Drawing.SystemColors.Window
		Me.tbRCGTotalAmt.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.tbRCGTotalAmt.Enabled = False
		Me.tbRCGTotalAmt.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.tbRCGTotalAmt.ForeColor = System.Drawing.SystemColors.WindowText
		Me.tbRCGTotalAmt.Location = New System.Drawing.Point(238, 59)
		Me.tbRCGTotalAmt.MaxLength = 255
		Me.tbRCGTotalAmt.Name = "tbRCGTotalAmt"
		Me.tbRCGTotalAmt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tbRCGTotalAmt.Size = New System.Drawing.Size(51, 20)
		Me.tbRCGTotalAmt.TabIndex = 261
		Me.tbRCGTotalAmt.Text = "0.00"
		Me.tbRCGTotalAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.tbRCGTotalAmt.WordWrap = False
		'
		'tbTFCharactersToIgnore
		'
		Me.tbTFCharactersToIgnore.AcceptsReturn = True
		Me.tbTFCharactersToIgnore.AutoSize = False
		Me.tbTFCharactersToIgnore.BackColor = System.Drawing.SystemColors.Window
		Me.tbTFCharactersToIgnore.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.tbTFCharactersToIgnore.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.tbTFCharactersToIgnore.ForeColor = System.Drawing.SystemColors.WindowText
		Me.tbTFCharactersToIgnore.Location = New System.Drawing.Point(454, 22)
		Me.tbTFCharactersToIgnore.MaxLength = 2
		Me.tbTFCharactersToIgnore.Name = "tbTFCharactersToIgnore"
		Me.tbTFCharactersToIgnore.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tbTFCharactersToIgnore.Size = New System.Drawing.Size(27, 20)
		Me.tbTFCharactersToIgnore.TabIndex = 259
		Me.tbTFCharactersToIgnore.Text = "0"
		Me.tbTFCharactersToIgnore.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'Label14
		'
		Me.Label14.BackColor = System.Drawing.SystemColors.Control
		Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label14.Location = New System.Drawing.Point(232, 17)
		Me.Label14.Name = "Label14"
		Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label14.Size = New System.Drawing.Size(224, 29)
		Me.Label14.TabIndex = 260
		Me.Label14.Text = "Number of preceeding characters to ignore"
		Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'comboTotalFormat
		'
		Me.comboTotalFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.comboTotalFormat.ItemHeight = 14
		Me.comboTotalFormat.Location = New System.Drawing.Point(13, 20)
		Me.comboTotalFormat.Name = "comboTotalFormat"
		Me.comboTotalFormat.Size = New System.Drawing.Size(210, 22)
		Me.comboTotalFormat.TabIndex = 258
		'
		'tbRCGFile
		'
		Me.tbRCGFile.AcceptsReturn = True
		Me.tbRCGFile.AutoSize = False
		Me.tbRCGFile.BackColor = System.Drawing.SystemColors.Window
		Me.tbRCGFile.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.tbRCGFile.Enabled = False
		Me.tbRCGFile.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.tbRCGFile.ForeColor = System.Drawing.SystemColors.WindowText
		Me.tbRCGFile.Location = New System.Drawing.Point(88, 46)
		Me.tbRCGFile.MaxLength = 255
		Me.tbRCGFile.Name = "tbRCGFile"
		Me.tbRCGFile.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tbRCGFile.Size = New System.Drawing.Size(201, 21)
		Me.tbRCGFile.TabIndex = 212
		Me.tbRCGFile.Text = ""
		'
		'grpRCGDateTime
		'
		Me.grpRCGDateTime.BackColor = System.Drawing.SystemColors.Control
		Me.grpRCGDateTime.Controls.Add(Me.grpRCGAmPm)
		Me.grpRCGDateTime.Controls.Add(Me.calendarRCG3)
		Me.grpRCGDateTime.Controls.Add(Me.calendarRCG2)
		Me.grpRCGDateTime.Controls.Add(Me.calendarRCG1)
		Me.grpRCGDateTime.Controls.Add(Me.cmdGetRCGEndDate)
		Me.grpRCGDateTime.Controls.Add(Me.cmdGetRCGStartDate)
		Me.grpRCGDateTime.Controls.Add(Me.tbRCGEndDate)
		Me.grpRCGDateTime.Controls.Add(Me.Label26)
		Me.grpRCGDateTime.Controls.Add(Me.tbRCGStartDate)
		Me.grpRCGDateTime.Controls.Add(Me.rbRCGTimeDate_time)
		Me.grpRCGDateTime.Controls.Add(Me.rbRCGTimeDate_everyOther)
		Me.grpRCGDateTime.Controls.Add(Me.rbRCGTimeDate_StartEnd)
		Me.grpRCGDateTime.Controls.Add(Me.tbRCGEveryOtherDay)
		Me.grpRCGDateTime.Controls.Add(Me.cmdGetRCGEveryOtherDay)
		Me.grpRCGDateTime.Controls.Add(Me.btnRCGDateTimeFmt)
		Me.grpRCGDateTime.Enabled = False
		Me.grpRCGDateTime.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.grpRCGDateTime.ForeColor = System.Drawing.SystemColors.ControlText
		Me.grpRCGDateTime.Location = New System.Drawing.Point(15, 243)
		Me.grpRCGDateTime.Name = "grpRCGDateTime"
		Me.grpRCGDateTime.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.grpRCGDateTime.Size = New System.Drawing.Size(486, 150)
		Me.grpRCGDateTime.TabIndex = 215
		Me.grpRCGDateTime.TabStop = False
		'
		'grpRCGAmPm
		'
		Me.grpRCGAmPm.BackColor = System.Drawing.SystemColors.Control
		Me.grpRCGAmPm.Controls.Add(Me.rbRCGTime_PM)
		Me.grpRCGAmPm.Controls.Add(Me.rbRCGTime_AM)
		Me.grpRCGAmPm.Enabled = False
		Me.grpRCGAmPm.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.grpRCGAmPm.ForeColor = System.Drawing.SystemColors.ControlText
		Me.grpRCGAmPm.Location = New System.Drawing.Point(126, 11)
		Me.grpRCGAmPm.Name = "grpRCGAmPm"
		Me.grpRCGAmPm.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.grpRCGAmPm.Size = New System.Drawing.Size(111, 36)
		Me.grpRCGAmPm.TabIndex = 222
		Me.grpRCGAmPm.TabStop = False
		'
		'rbRCGTime_PM
		'
		Me.rbRCGTime_PM.BackColor = System.Drawing.SystemColors.Control
		Me.rbRCGTime_PM.Cursor = System.Windows.Forms.Cursors.Default
		Me.rbRCGTime_PM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.rbRCGTime_PM.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbRCGTime_PM.Location = New System.Drawing.Point(60, 13)
		Me.rbRCGTime_PM.Name = "rbRCGTime_PM"
		Me.rbRCGTime_PM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbRCGTime_PM.Size = New System.Drawing.Size(40, 19)
		Me.rbRCGTime_PM.TabIndex = 224
		Me.rbRCGTime_PM.TabStop = True
		Me.rbRCGTime_PM.Text = "PM"
		'
		'rbRCGTime_AM
		'
		Me.rbRCGTime_AM.BackColor = System.Drawing.SystemColors.Control
		Me.rbRCGTime_AM.Checked = True
		Me.rbRCGTime_AM.Cursor = System.Windows.Forms.Cursors.Default
		Me.rbRCGTime_AM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.rbRCGTime_AM.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbRCGTime_AM.Location = New System.Drawing.Point(13, 13)
		Me.rbRCGTime_AM.Name = "rbRCGTime_AM"
		Me.rbRCGTime_AM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbRCGTime_AM.Size = New System.Drawing.Size(47, 20)
		Me.rbRCGTime_AM.TabIndex = 225
		Me.rbRCGTime_AM.TabStop = True
		Me.rbRCGTime_AM.Text = "AM"
		'
		'calendarRCG3
		'
		Me.calendarRCG3.Location = New System.Drawing.Point(290, -8)
		Me.calendarRCG3.Name = "calendarRCG3"
		Me.calendarRCG3.TabIndex = 230
		Me.calendarRCG3.Visible = False
		'
		'calendarRCG2
		'
		Me.calendarRCG2.Location = New System.Drawing.Point(290, -8)
		Me.calendarRCG2.Name = "calendarRCG2"
		Me.calendarRCG2.TabIndex = 229
		Me.calendarRCG2.Visible = False
		'
		'calendarRCG1
		'
		Me.calendarRCG1.Location = New System.Drawing.Point(290, -8)
		Me.calendarRCG1.Name = "calendarRCG1"
		Me.calendarRCG1.TabIndex = 228
		Me.calendarRCG1.Visible = False
		'
		'tbRCGEndDate
		'
		Me.tbRCGEndDate.AcceptsReturn = True
		Me.tbRCGEndDate.AutoSize = False
		Me.tbRCGEndDate.BackColor = System.Drawing.SystemColors.Window
		Me.tbRCGEndDate.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.tbRCGEndDate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.tbRCGEndDate.ForeColor = System.Drawing.SystemColors.WindowText
		Me.tbRCGEndDate.Location = New System.Drawing.Point(126, 115)
		Me.tbRCGEndDate.MaxLength = 255
		Me.tbRCGEndDate.Multiline = True
		Me.tbRCGEndDate.Name = "tbRCGEndDate"
		Me.tbRCGEndDate.ReadOnly = True
		Me.tbRCGEndDate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tbRCGEndDate.Size = New System.Drawing.Size(80, 20)
		Me.tbRCGEndDate.TabIndex = 223
		Me.tbRCGEndDate.Text = ""
		Me.tbRCGEndDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'Label26
		'
		Me.Label26.BackColor = System.Drawing.SystemColors.Control
		Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label26.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label26.Location = New System.Drawing.Point(26, 115)
		Me.Label26.Name = "Label26"
		Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label26.Size = New System.Drawing.Size(66, 19)
		Me.Label26.TabIndex = 222
		Me.Label26.Text = "End Date"
		'
		'tbRCGStartDate
		'
		Me.tbRCGStartDate.AcceptsReturn = True
		Me.tbRCGStartDate.AutoSize = False
		Me.tbRCGStartDate.BackColor = System.Drawing.SystemColors.Window
		Me.tbRCGStartDate.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.tbRCGStartDate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.tbRCGStartDate.ForeColor = System.Drawing.SystemColors.WindowText
		Me.tbRCGStartDate.Location = New System.Drawing.Point(126, 89)
		Me.tbRCGStartDate.MaxLength = 255
		Me.tbRCGStartDate.Multiline = True
		Me.tbRCGStartDate.Name = "tbRCGStartDate"
		Me.tbRCGStartDate.ReadOnly = True
		Me.tbRCGStartDate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tbRCGStartDate.Size = New System.Drawing.Size(80, 20)
		Me.tbRCGStartDate.TabIndex = 221
		Me.tbRCGStartDate.Text = ""
		Me.tbRCGStartDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'rbRCGTimeDate_time
		'
		Me.rbRCGTimeDate_time.BackColor = System.Drawing.SystemColors.Control
		Me.rbRCGTimeDate_time.Checked = True
		Me.rbRCGTimeDate_time.Cursor = System.Windows.Forms.Cursors.Default
		Me.rbRCGTimeDate_time.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.rbRCGTimeDate_time.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbRCGTimeDate_time.Location = New System.Drawing.Point(12, 17)
		Me.rbRCGTimeDate_time.Name = "rbRCGTimeDate_time"
		Me.rbRCGTimeDate_time.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbRCGTimeDate_time.Size = New System.Drawing.Size(76, 19)
		Me.rbRCGTimeDate_time.TabIndex = 181
		Me.rbRCGTimeDate_time.TabStop = True
		Me.rbRCGTimeDate_time.Text = "Time"
		'
		'rbRCGTimeDate_everyOther
		'
		Me.rbRCGTimeDate_everyOther.BackColor = System.Drawing.SystemColors.Control
		Me.rbRCGTimeDate_everyOther.Cursor = System.Windows.Forms.Cursors.Default
		Me.rbRCGTimeDate_everyOther.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.rbRCGTimeDate_everyOther.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbRCGTimeDate_everyOther.Location = New System.Drawing.Point(12, 56)
		Me.rbRCGTimeDate_everyOther.Name = "rbRCGTimeDate_everyOther"
		Me.rbRCGTimeDate_everyOther.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbRCGTimeDate_everyOther.Size = New System.Drawing.Size(100, 18)
		Me.rbRCGTimeDate_everyOther.TabIndex = 180
		Me.rbRCGTimeDate_everyOther.TabStop = True
		Me.rbRCGTimeDate_everyOther.Text = "Every other day"
		'
		'rbRCGTimeDate_StartEnd
		'
		Me.rbRCGTimeDate_StartEnd.BackColor = System.Drawing.SystemColors.Control
		Me.rbRCGTimeDate_StartEnd.Cursor = System.Windows.Forms.Cursors.Default
		Me.rbRCGTimeDate_StartEnd.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.rbRCGTimeDate_StartEnd.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbRCGTimeDate_StartEnd.Location = New System.Drawing.Point(14, 90)
		Me.rbRCGTimeDate_StartEnd.Name = "rbRCGTimeDate_StartEnd"
		Me.rbRCGTimeDate_StartEnd.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbRCGTimeDate_StartEnd.Size = New System.Drawing.Size(76, 18)
		Me.rbRCGTimeDate_StartEnd.TabIndex = 179
		Me.rbRCGTimeDate_StartEnd.TabStop = True
		Me.rbRCGTimeDate_StartEnd.Text = "Start Date"
		'
		'tbRCGEveryOtherDay
		'
		Me.tbRCGEveryOtherDay.AcceptsReturn = True
		Me.tbRCGEveryOtherDay.AutoSize = False
		Me.tbRCGEveryOtherDay.BackColor = System.Drawing.SystemColors.Window
		Me.tbRCGEveryOtherDay.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.tbRCGEveryOtherDay.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.tbRCGEveryOtherDay.ForeColor = System.Drawing.SystemColors.WindowText
		Me.tbRCGEveryOtherDay.Location = New System.Drawing.Point(126, 56)
		Me.tbRCGEveryOtherDay.MaxLength = 255
		Me.tbRCGEveryOtherDay.Multiline = True
		Me.tbRCGEveryOtherDay.Name = "tbRCGEveryOtherDay"
		Me.tbRCGEveryOtherDay.ReadOnly = True
		Me.tbRCGEveryOtherDay.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tbRCGEveryOtherDay.Size = New System.Drawing.Size(80, 20)
		Me.tbRCGEveryOtherDay.TabIndex = 210
		Me.tbRCGEveryOtherDay.Text = ""
		Me.tbRCGEveryOtherDay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'btnRCGDateTimeFmt
		'
		Me.btnRCGDateTimeFmt.Location = New System.Drawing.Point(387, 19)
		Me.btnRCGDateTimeFmt.Name = "btnRCGDateTimeFmt"
		Me.btnRCGDateTimeFmt.Size = New System.Drawing.Size(88, 30)
		Me.btnRCGDateTimeFmt.TabIndex = 231
		Me.btnRCGDateTimeFmt.Text = "Set Date/Time Format"
	End Sub

End Class
