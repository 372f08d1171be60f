Option Strict Off
Option Explicit On 
Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form
	
	
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
		tbCSGIndex.Size = New System.Drawing.Size(34, 24)
		tbCSGIndex.TabIndex = 136
		tbCSGIndex.Text = "1"
		tbCSGIndex.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		cmdNextCSGTrig.BackColor = System.Drawing.SystemColors.Control
		cmdNextCSGTrig.Cursor = System.Windows.Forms.Cursors.Default
		cmdNextCSGTrig.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		cmdNextCSGTrig.ForeColor = System.Drawing.SystemColors.ControlText
		cmdNextCSGTrig.Location = New System.Drawing.Point(160, 13)
		cmdNextCSGTrig.Name = "cmdNextCSGTrig"
		cmdNextCSGTrig.RightToLeft = System.Windows.Forms.RightToLeft.No
		cmdNextCSGTrig.Size = New System.Drawing.Size(17, 24)
		cmdNextCSGTrig.TabIndex = 135
		cmdNextCSGTrig.Text = ">"
		cmdPrevCSGTrig.BackColor = System.Drawing.SystemColors.Control
		cmdPrevCSGTrig.Cursor = System.Windows.Forms.Cursors.Default
		cmdPrevCSGTrig.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		cmdPrevCSGTrig.ForeColor = System.Drawing.SystemColors.ControlText
		cmdPrevCSGTrig.Location = New System.Drawing.Point(140, 13)
		cmdPrevCSGTrig.Name = "cmdPrevCSGTrig"
		cmdPrevCSGTrig.RightToLeft = System.Windows.Forms.RightToLeft.No
		cmdPrevCSGTrig.Size = New System.Drawing.Size(17, 24)
		cmdPrevCSGTrig.TabIndex = 134
		cmdPrevCSGTrig.Text = "<"
		tbCSGAuxTrigger.AcceptsReturn = True
		tbCSGAuxTrigger.AutoSize = False
		tbCSGAuxTrigger.BackColor = System.Drawing.SystemColors.Window
		tbCSGAuxTrigger.Cursor = System.Windows.Forms.Cursors.IBeam
		tbCSGAuxTrigger.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		tbCSGAuxTrigger.ForeColor = System.Drawing.SystemColors.WindowText
		tbCSGAuxTrigger.Location = New System.Drawing.Point(100, 78)
		tbCSGAuxTrigger.MaxLength = 0
		tbCSGAuxTrigger.Name = "tbCSGAuxTrigger"
		tbCSGAuxTrigger.RightToLeft = System.Windows.Forms.RightToLeft.No
		tbCSGAuxTrigger.Size = New System.Drawing.Size(160, 20)
		tbCSGAuxTrigger.TabIndex = 27
		tbCSGAuxTrigger.Text = ""
		fraTrigThree.BackColor = System.Drawing.SystemColors.Control
		fraTrigThree.Controls.Add(chkCSGBold)
		fraTrigThree.Controls.Add(chkCSGUnderline)
		fraTrigThree.Controls.Add(chkCSGItalic)
		fraTrigThree.Controls.Add(chkCSGCompressed)
		fraTrigThree.Controls.Add(chkCSG2xHigh)
		fraTrigThree.Controls.Add(chkCSG2xWide)
		fraTrigThree.Controls.Add(chkCSGReverse)
		fraTrigThree.Enabled = False
		fraTrigThree.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		fraTrigThree.ForeColor = System.Drawing.SystemColors.ControlText
		fraTrigThree.Location = New System.Drawing.Point(280, 273)
		fraTrigThree.Name = "fraTrigThree"
		fraTrigThree.RightToLeft = System.Windows.Forms.RightToLeft.No
		fraTrigThree.Size = New System.Drawing.Size(210, 97)
		fraTrigThree.TabIndex = 19
		fraTrigThree.TabStop = False
		fraTrigThree.Text = "Trigger Type 3 Character Attributes"
		chkCSGBold.BackColor = System.Drawing.SystemColors.Control
		chkCSGBold.Cursor = System.Windows.Forms.Cursors.Default
		chkCSGBold.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		chkCSGBold.ForeColor = System.Drawing.SystemColors.ControlText
		chkCSGBold.Location = New System.Drawing.Point(8, 17)
		chkCSGBold.Name = "chkCSGBold"
		chkCSGBold.RightToLeft = System.Windows.Forms.RightToLeft.No
		chkCSGBold.Size = New System.Drawing.Size(60, 19)
		chkCSGBold.TabIndex = 26
		chkCSGBold.Text = "Bold"
		chkCSGUnderline.BackColor = System.Drawing.SystemColors.Control
		chkCSGUnderline.Cursor = System.Windows.Forms.Cursors.Default
		chkCSGUnderline.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		chkCSGUnderline.ForeColor = System.Drawing.SystemColors.ControlText
		chkCSGUnderline.Location = New System.Drawing.Point(8, 35)
		chkCSGUnderline.Name = "chkCSGUnderline"
		chkCSGUnderline.RightToLeft = System.Windows.Forms.RightToLeft.No
		chkCSGUnderline.Size = New System.Drawing.Size(77, 18)
		chkCSGUnderline.TabIndex = 25
		chkCSGUnderline.Text = "Underline"
		chkCSGItalic.BackColor = System.Drawing.SystemColors.Control
		chkCSGItalic.Cursor = System.Windows.Forms.Cursors.Default
		chkCSGItalic.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		chkCSGItalic.ForeColor = System.Drawing.SystemColors.ControlText
		chkCSGItalic.Location = New System.Drawing.Point(8, 52)
		chkCSGItalic.Name = "chkCSGItalic"
		chkCSGItalic.RightToLeft = System.Windows.Forms.RightToLeft.No
		chkCSGItalic.Size = New System.Drawing.Size(69, 18)
		chkCSGItalic.TabIndex = 24
		chkCSGItalic.Text = "Italic"
		chkCSGCompressed.BackColor = System.Drawing.SystemColors.Control
		chkCSGCompressed.Cursor = System.Windows.Forms.Cursors.Default
		chkCSGCompressed.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		chkCSGCompressed.ForeColor = System.Drawing.SystemColors.ControlText
		chkCSGCompressed.Location = New System.Drawing.Point(8, 69)
		chkCSGCompressed.Name = "chkCSGCompressed"
		chkCSGCompressed.RightToLeft = System.Windows.Forms.RightToLeft.No
		chkCSGCompressed.Size = New System.Drawing.Size(85, 19)
		chkCSGCompressed.TabIndex = 23
		chkCSGCompressed.Text = "Compressed"
		chkCSG2xHigh.BackColor = System.Drawing.SystemColors.Control
		chkCSG2xHigh.Cursor = System.Windows.Forms.Cursors.Default
		chkCSG2xHigh.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		chkCSG2xHigh.ForeColor = System.Drawing.SystemColors.ControlText
		chkCSG2xHigh.Location = New System.Drawing.Point(117, 17)
		chkCSG2xHigh.Name = "chkCSG2xHigh"
		chkCSG2xHigh.RightToLeft = System.Windows.Forms.RightToLeft.No
		chkCSG2xHigh.Size = New System.Drawing.Size(68, 19)
		chkCSG2xHigh.TabIndex = 22
		chkCSG2xHigh.Text = "2x High"
		chkCSG2xWide.BackColor = System.Drawing.SystemColors.Control
		chkCSG2xWide.Cursor = System.Windows.Forms.Cursors.Default
		chkCSG2xWide.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		chkCSG2xWide.ForeColor = System.Drawing.SystemColors.ControlText
		chkCSG2xWide.Location = New System.Drawing.Point(117, 35)
		chkCSG2xWide.Name = "chkCSG2xWide"
		chkCSG2xWide.RightToLeft = System.Windows.Forms.RightToLeft.No
		chkCSG2xWide.Size = New System.Drawing.Size(76, 18)
		chkCSG2xWide.TabIndex = 21
		chkCSG2xWide.Text = "2x Wide"
		chkCSGReverse.BackColor = System.Drawing.SystemColors.Control
		chkCSGReverse.Cursor = System.Windows.Forms.Cursors.Default
		chkCSGReverse.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		chkCSGReverse.ForeColor = System.Drawing.SystemColors.ControlText
		chkCSGReverse.Location = New System.Drawing.Point(117, 52)
		chkCSGReverse.Name = "chkCSGReverse"
		chkCSGReverse.RightToLeft = System.Windows.Forms.RightToLeft.No
		chkCSGReverse.Size = New System.Drawing.Size(76, 18)
		chkCSGReverse.TabIndex = 20
		chkCSGReverse.Text = "Reverse"
		Label22.BackColor = System.Drawing.SystemColors.Control
		Label22.Cursor = System.Windows.Forms.Cursors.Default
		Label22.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label22.ForeColor = System.Drawing.SystemColors.ControlText
		Label22.Location = New System.Drawing.Point(293, 78)
		Label22.Name = "Label22"
		Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Label22.Size = New System.Drawing.Size(60, 19)
		Label22.TabIndex = 202
		Label22.Text = "Data  Area"
		Label22.TextAlign = System.Drawing.ContentAlignment.TopRight
		Label16.BackColor = System.Drawing.SystemColors.Control
		Label16.Cursor = System.Windows.Forms.Cursors.Default
		Label16.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label16.ForeColor = System.Drawing.SystemColors.ControlText
		Label16.Location = New System.Drawing.Point(262, 52)
		Label16.Name = "Label16"
		Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Label16.Size = New System.Drawing.Size(96, 18)
		Label16.TabIndex = 201
		Label16.Text = "Surround Graphic"
		Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
		lblTrigString.BackColor = System.Drawing.SystemColors.Control
		lblTrigString.Cursor = System.Windows.Forms.Cursors.Default
		lblTrigString.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblTrigString.ForeColor = System.Drawing.SystemColors.ControlText
		lblTrigString.Location = New System.Drawing.Point(27, 52)
		lblTrigString.Name = "lblTrigString"
		lblTrigString.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblTrigString.Size = New System.Drawing.Size(76, 19)
		lblTrigString.TabIndex = 200
		lblTrigString.Text = " Trigger String"
		Label3.BackColor = System.Drawing.SystemColors.Control
		Label3.Cursor = System.Windows.Forms.Cursors.Default
		Label3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Label3.Location = New System.Drawing.Point(13, 13)
		Label3.Name = "Label3"
		Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Label3.Size = New System.Drawing.Size(85, 19)
		Label3.TabIndex = 199
		Label3.Text = " Current Trigger"
		lblSGCommon1.BackColor = System.Drawing.SystemColors.Control
		lblSGCommon1.Cursor = System.Windows.Forms.Cursors.Default
		lblSGCommon1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblSGCommon1.ForeColor = System.Drawing.SystemColors.ControlText
		lblSGCommon1.Location = New System.Drawing.Point(360, 13)
		lblSGCommon1.Name = "lblSGCommon1"
		lblSGCommon1.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblSGCommon1.Size = New System.Drawing.Size(143, 37)
		lblSGCommon1.TabIndex = 191
		lblSGCommon1.Text = " Start        Width      Height     char       in chars    in chars" & "     "
		lblSGSurround.BackColor = System.Drawing.SystemColors.Control
		lblSGSurround.Cursor = System.Windows.Forms.Cursors.Default
		lblSGSurround.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblSGSurround.ForeColor = System.Drawing.SystemColors.ControlText
		lblSGSurround.Location = New System.Drawing.Point(433, 104)
		lblSGSurround.Name = "lblSGSurround"
		lblSGSurround.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblSGSurround.Size = New System.Drawing.Size(52, 36)
		lblSGSurround.TabIndex = 190
		lblSGSurround.Text = "Surround    Graphic"
		lblCSGAuxTrigger.BackColor = System.Drawing.SystemColors.Control
		lblCSGAuxTrigger.Cursor = System.Windows.Forms.Cursors.Default
		lblCSGAuxTrigger.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblCSGAuxTrigger.ForeColor = System.Drawing.SystemColors.ControlText
		lblCSGAuxTrigger.Location = New System.Drawing.Point(7, 78)
		lblCSGAuxTrigger.Name = "lblCSGAuxTrigger"
		lblCSGAuxTrigger.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblCSGAuxTrigger.Size = New System.Drawing.Size(102, 19)
		lblCSGAuxTrigger.TabIndex = 189
		lblCSGAuxTrigger.Text = "Aux Trigger String"
		_SSTab1_TabPage11.Controls.Add(chkFinDollarSignPresent)
		_SSTab1_TabPage11.Controls.Add(chkFCGEnableGrp_DepBal)
		_SSTab1_TabPage11.Controls.Add(grpFCGDepBal)
		_SSTab1_TabPage11.Controls.Add(imFCG)
		_SSTab1_TabPage11.Controls.Add(chkFCGEnableGrp_TimeDate)
		_SSTab1_TabPage11.Controls.Add(grpFCGTotal)
		_SSTab1_TabPage11.Controls.Add(cmdGetFCGFile)
		_SSTab1_TabPage11.Controls.Add(tbFCGFile)
		_SSTab1_TabPage11.Controls.Add(tbFCGIndex)
		_SSTab1_TabPage11.Controls.Add(cmdNextFCGTrig)
		_SSTab1_TabPage11.Controls.Add(cmdPrevFCGTrig)
		_SSTab1_TabPage11.Controls.Add(chkFCGEnableGrp_Total)
		_SSTab1_TabPage11.Controls.Add(calendarFCG3)
		_SSTab1_TabPage11.Controls.Add(calendarFCG2)
		_SSTab1_TabPage11.Controls.Add(calendarFCG1)
		_SSTab1_TabPage11.Controls.Add(grpFCGTimeDate)
		_SSTab1_TabPage11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_SSTab1_TabPage11.Location = New System.Drawing.Point(4, 106)
		_SSTab1_TabPage11.Name = "_SSTab1_TabPage11"
		_SSTab1_TabPage11.Size = New System.Drawing.Size(510, 397)
		_SSTab1_TabPage11.TabIndex = 11
		_SSTab1_TabPage11.Text = "4. Financial Conditional Graphics"
		chkFinDollarSignPresent.Enabled = False
		chkFinDollarSignPresent.Location = New System.Drawing.Point(417, 157)
		chkFinDollarSignPresent.Name = "chkFinDollarSignPresent"
		chkFinDollarSignPresent.Size = New System.Drawing.Size(78, 15)
		chkFinDollarSignPresent.TabIndex = 265
		chkFinDollarSignPresent.Text = " $  present"
		chkFCGEnableGrp_DepBal.BackColor = System.Drawing.SystemColors.Control
		chkFCGEnableGrp_DepBal.Cursor = System.Windows.Forms.Cursors.Default
		chkFCGEnableGrp_DepBal.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		chkFCGEnableGrp_DepBal.ForeColor = System.Drawing.SystemColors.ControlText
		chkFCGEnableGrp_DepBal.Location = New System.Drawing.Point(23, 154)
		chkFCGEnableGrp_DepBal.Name = "chkFCGEnableGrp_DepBal"
		chkFCGEnableGrp_DepBal.RightToLeft = System.Windows.Forms.RightToLeft.No
		chkFCGEnableGrp_DepBal.Size = New System.Drawing.Size(152, 18)
		chkFCGEnableGrp_DepBal.TabIndex = 246
		chkFCGEnableGrp_DepBal.Text = "Enable Deposit/Balance"
		grpFCGDepBal.BackColor = System.Drawing.SystemColors.Control
		grpFCGDepBal.Controls.Add(grpFCGTotalGTLT)
		grpFCGDepBal.Controls.Add(rbFCGTotal_Balance)
		grpFCGDepBal.Controls.Add(rbFCGTotal_Deposit)
		grpFCGDepBal.Controls.Add(grpFCGBalanceGTLT)
		grpFCGDepBal.Controls.Add(tbFCGBalAmt)
		grpFCGDepBal.Controls.Add(labelFCGBalAmt)
		grpFCGDepBal.Controls.Add(labelFCGDepAmt)
		grpFCGDepBal.Controls.Add(tbFCGDepAmt)
		grpFCGDepBal.Enabled = False
		grpFCGDepBal.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		grpFCGDepBal.ForeColor = System.Drawing.SystemColors.ControlText
		grpFCGDepBal.Location = New System.Drawing.Point(12, 167)
		grpFCGDepBal.Name = "grpFCGDepBal"
		grpFCGDepBal.RightToLeft = System.Windows.Forms.RightToLeft.No
		grpFCGDepBal.Size = New System.Drawing.Size(490, 82)
		grpFCGDepBal.TabIndex = 245
		grpFCGDepBal.TabStop = False
		grpFCGTotalGTLT.BackColor = System.Drawing.SystemColors.Control
		grpFCGTotalGTLT.Controls.Add(rbFCGDep_GreaterThan)
		grpFCGTotalGTLT.Controls.Add(rbFCGDep_LessThan)
		grpFCGTotalGTLT.Enabled = False
		grpFCGTotalGTLT.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		grpFCGTotalGTLT.ForeColor = System.Drawing.SystemColors.ControlText
		grpFCGTotalGTLT.Location = New System.Drawing.Point(267, 7)
		grpFCGTotalGTLT.Name = "grpFCGTotalGTLT"
		grpFCGTotalGTLT.RightToLeft = System.Windows.Forms.RightToLeft.No
		grpFCGTotalGTLT.Size = New System.Drawing.Size(183, 35)
		grpFCGTotalGTLT.TabIndex = 247
		grpFCGTotalGTLT.TabStop = False
		rbFCGDep_GreaterThan.BackColor = System.Drawing.SystemColors.Control
		rbFCGDep_GreaterThan.Checked = True
		rbFCGDep_GreaterThan.Cursor = System.Windows.Forms.Cursors.Default
		rbFCGDep_GreaterThan.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		rbFCGDep_GreaterThan.ForeColor = System.Drawing.SystemColors.ControlText
		rbFCGDep_GreaterThan.Location = New System.Drawing.Point(7, 13)
		rbFCGDep_GreaterThan.Name = "rbFCGDep_GreaterThan"
		rbFCGDep_GreaterThan.RightToLeft = System.Windows.Forms.RightToLeft.No
		rbFCGDep_GreaterThan.Size = New System.Drawing.Size(93, 20)
		rbFCGDep_GreaterThan.TabIndex = 235
		rbFCGDep_GreaterThan.TabStop = True
		rbFCGDep_GreaterThan.Text = "Greater than"
		rbFCGDep_LessThan.BackColor = System.Drawing.SystemColors.Control
		rbFCGDep_LessThan.Cursor = System.Windows.Forms.Cursors.Default
		rbFCGDep_LessThan.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		rbFCGDep_LessThan.ForeColor = System.Drawing.SystemColors.ControlText
		rbFCGDep_LessThan.Location = New System.Drawing.Point(100, 13)
		rbFCGDep_LessThan.Name = "rbFCGDep_LessThan"
		rbFCGDep_LessThan.RightToLeft = System.Windows.Forms.RightToLeft.No
		rbFCGDep_LessThan.Size = New System.Drawing.Size(73, 19)
		rbFCGDep_LessThan.TabIndex = 234
		rbFCGDep_LessThan.Text = "Less than"
		rbFCGTotal_Balance.BackColor = System.Drawing.SystemColors.Control
		rbFCGTotal_Balance.Cursor = System.Windows.Forms.Cursors.Default
		rbFCGTotal_Balance.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		rbFCGTotal_Balance.ForeColor = System.Drawing.SystemColors.ControlText
		rbFCGTotal_Balance.Location = New System.Drawing.Point(21, 52)
		rbFCGTotal_Balance.Name = "rbFCGTotal_Balance"
		rbFCGTotal_Balance.RightToLeft = System.Windows.Forms.RightToLeft.No
		rbFCGTotal_Balance.Size = New System.Drawing.Size(93, 20)
		rbFCGTotal_Balance.TabIndex = 241
		rbFCGTotal_Balance.Text = "Balance"
		rbFCGTotal_Deposit.BackColor = System.Drawing.SystemColors.Control
		rbFCGTotal_Deposit.Cursor = System.Windows.Forms.Cursors.Default
		rbFCGTotal_Deposit.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		rbFCGTotal_Deposit.ForeColor = System.Drawing.SystemColors.ControlText
		rbFCGTotal_Deposit.Location = New System.Drawing.Point(21, 20)
		rbFCGTotal_Deposit.Name = "rbFCGTotal_Deposit"
		rbFCGTotal_Deposit.RightToLeft = System.Windows.Forms.RightToLeft.No
		rbFCGTotal_Deposit.Size = New System.Drawing.Size(93, 19)
		rbFCGTotal_Deposit.TabIndex = 240
		rbFCGTotal_Deposit.Text = "Deposit"
		grpFCGBalanceGTLT.BackColor = System.Drawing.SystemColors.Control
		grpFCGBalanceGTLT.Controls.Add(rbFCGBal_GreaterThan)
		grpFCGBalanceGTLT.Controls.Add(rbFCGBal_LessThan)
		grpFCGBalanceGTLT.Enabled = False
		grpFCGBalanceGTLT.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		grpFCGBalanceGTLT.ForeColor = System.Drawing.SystemColors.ControlText
		grpFCGBalanceGTLT.Location = New System.Drawing.Point(267, 39)
		grpFCGBalanceGTLT.Name = "grpFCGBalanceGTLT"
		grpFCGBalanceGTLT.RightToLeft = System.Windows.Forms.RightToLeft.No
		grpFCGBalanceGTLT.Size = New System.Drawing.Size(183, 37)
		grpFCGBalanceGTLT.TabIndex = 246
		grpFCGBalanceGTLT.TabStop = False
		rbFCGBal_GreaterThan.BackColor = System.Drawing.SystemColors.Control
		rbFCGBal_GreaterThan.Checked = True
		rbFCGBal_GreaterThan.Cursor = System.Windows.Forms.Cursors.Default
		rbFCGBal_GreaterThan.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		rbFCGBal_GreaterThan.ForeColor = System.Drawing.SystemColors.ControlText
		rbFCGBal_GreaterThan.Location = New System.Drawing.Point(7, 13)
		rbFCGBal_GreaterThan.Name = "rbFCGBal_GreaterThan"
		rbFCGBal_GreaterThan.RightToLeft = System.Windows.Forms.RightToLeft.No
		rbFCGBal_GreaterThan.Size = New System.Drawing.Size(93, 20)
		rbFCGBal_GreaterThan.TabIndex = 237
		rbFCGBal_GreaterThan.TabStop = True
		rbFCGBal_GreaterThan.Text = "Greater than"
		rbFCGBal_LessThan.BackColor = System.Drawing.SystemColors.Control
		rbFCGBal_LessThan.Cursor = System.Windows.Forms.Cursors.Default
		rbFCGBal_LessThan.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		rbFCGBal_LessThan.ForeColor = System.Drawing.SystemColors.ControlText
		rbFCGBal_LessThan.Location = New System.Drawing.Point(100, 13)
		rbFCGBal_LessThan.Name = "rbFCGBal_LessThan"
		rbFCGBal_LessThan.RightToLeft = System.Windows.Forms.RightToLeft.No
		rbFCGBal_LessThan.Size = New System.Drawing.Size(73, 19)
		rbFCGBal_LessThan.TabIndex = 236
		rbFCGBal_LessThan.Text = "Less than"
		tbFCGBalAmt.AcceptsReturn = True
		tbFCGBalAmt.AutoSize = False
		tbFCGBalAmt.BackColor = System.Drawing.SystemColors.Window
		tbFCGBalAmt.Cursor = System.Windows.Forms.Cursors.IBeam
		tbFCGBalAmt.Enabled = False
		tbFCGBalAmt.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		tbFCGBalAmt.ForeColor = System.Drawing.SystemColors.WindowText
		tbFCGBalAmt.Location = New System.Drawing.Point(193, 52)
		tbFCGBalAmt.MaxLength = 255
		tbFCGBalAmt.Name = "tbFCGBalAmt"
		tbFCGBalAmt.RightToLeft = System.Windows.Forms.RightToLeft.No
		tbFCGBalAmt.Size = New System.Drawing.Size(51, 21)
		tbFCGBalAmt.TabIndex = 245
		tbFCGBalAmt.Text = ""
		tbFCGBalAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		labelFCGBalAmt.BackColor = System.Drawing.SystemColors.Control
		labelFCGBalAmt.Cursor = System.Windows.Forms.Cursors.Default
		labelFCGBalAmt.Enabled = False
		labelFCGBalAmt.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		labelFCGBalAmt.ForeColor = System.Drawing.SystemColors.ControlText
		labelFCGBalAmt.Location = New System.Drawing.Point(140, 55)
		labelFCGBalAmt.Name = "labelFCGBalAmt"
		labelFCGBalAmt.RightToLeft = System.Windows.Forms.RightToLeft.No
		labelFCGBalAmt.Size = New System.Drawing.Size(47, 13)
		labelFCGBalAmt.TabIndex = 244
		labelFCGBalAmt.Text = "Amount"
		labelFCGDepAmt.BackColor = System.Drawing.SystemColors.Control
		labelFCGDepAmt.Cursor = System.Windows.Forms.Cursors.Default
		labelFCGDepAmt.Enabled = False
		labelFCGDepAmt.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		labelFCGDepAmt.ForeColor = System.Drawing.SystemColors.ControlText
		labelFCGDepAmt.Location = New System.Drawing.Point(140, 24)
		labelFCGDepAmt.Name = "labelFCGDepAmt"
		labelFCGDepAmt.RightToLeft = System.Windows.Forms.RightToLeft.No
		labelFCGDepAmt.Size = New System.Drawing.Size(53, 13)
		labelFCGDepAmt.TabIndex = 242
		labelFCGDepAmt.Text = "Amount"
		tbFCGDepAmt.AcceptsReturn = True
		tbFCGDepAmt.AutoSize = False
		tbFCGDepAmt.BackColor = System.Drawing.SystemColors.Window
		tbFCGDepAmt.Cursor = System.Windows.Forms.Cursors.IBeam
		tbFCGDepAmt.Enabled = False
		tbFCGDepAmt.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		tbFCGDepAmt.ForeColor = System.Drawing.SystemColors.WindowText
		tbFCGDepAmt.Location = New System.Drawing.Point(193, 20)
		tbFCGDepAmt.MaxLength = 255
		tbFCGDepAmt.Name = "tbFCGDepAmt"
		tbFCGDepAmt.RightToLeft = System.Windows.Forms.RightToLeft.No
		tbFCGDepAmt.Size = New System.Drawing.Size(51, 19)
		tbFCGDepAmt.TabIndex = 243
		tbFCGDepAmt.Text = ""
		tbFCGDepAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		imFCG.Cursor = System.Windows.Forms.Cursors.Default
		imFCG.Enabled = False
		imFCG.Location = New System.Drawing.Point(369, 12)
		imFCG.Name = "imFCG"
		imFCG.Size = New System.Drawing.Size(130, 48)
		imFCG.TabIndex = 244
		imFCG.TabStop = False
		chkFCGEnableGrp_TimeDate.BackColor = System.Drawing.SystemColors.Control
		chkFCGEnableGrp_TimeDate.Cursor = System.Windows.Forms.Cursors.Default
		chkFCGEnableGrp_TimeDate.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		chkFCGEnableGrp_TimeDate.ForeColor = System.Drawing.SystemColors.ControlText
		chkFCGEnableGrp_TimeDate.Location = New System.Drawing.Point(23, 252)
		chkFCGEnableGrp_TimeDate.Name = "chkFCGEnableGrp_TimeDate"
		chkFCGEnableGrp_TimeDate.RightToLeft = System.Windows.Forms.RightToLeft.No
		chkFCGEnableGrp_TimeDate.Size = New System.Drawing.Size(114, 19)
		chkFCGEnableGrp_TimeDate.TabIndex = 220
		chkFCGEnableGrp_TimeDate.Text = "Enable Time/Date"
		grpFCGTotal.BackColor = System.Drawing.SystemColors.Control
		grpFCGTotal.Controls.Add(rbFCGTotal_Annuities)
		grpFCGTotal.Controls.Add(rbFCGTotal_Saving)
		grpFCGTotal.Controls.Add(rbFCGTotal_Mortgage)
		grpFCGTotal.Controls.Add(rbFCGTotal_IRA)
		grpFCGTotal.Controls.Add(rbFCGTotal_MoneyMarket)
		grpFCGTotal.Controls.Add(rbFCGTotal_CC)
		grpFCGTotal.Controls.Add(rbFCGTotal_NewAccts)
		grpFCGTotal.Controls.Add(rbFCGTotal_Checking)
		grpFCGTotal.Enabled = False
		grpFCGTotal.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		grpFCGTotal.ForeColor = System.Drawing.SystemColors.ControlText
		grpFCGTotal.Location = New System.Drawing.Point(12, 64)
		grpFCGTotal.Name = "grpFCGTotal"
		grpFCGTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
		grpFCGTotal.Size = New System.Drawing.Size(489, 89)
		grpFCGTotal.TabIndex = 231
		grpFCGTotal.TabStop = False
		rbFCGTotal_Annuities.BackColor = System.Drawing.SystemColors.Control
		rbFCGTotal_Annuities.Cursor = System.Windows.Forms.Cursors.Default
		rbFCGTotal_Annuities.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		rbFCGTotal_Annuities.ForeColor = System.Drawing.SystemColors.ControlText
		rbFCGTotal_Annuities.Location = New System.Drawing.Point(360, 38)
		rbFCGTotal_Annuities.Name = "rbFCGTotal_Annuities"
		rbFCGTotal_Annuities.RightToLeft = System.Windows.Forms.RightToLeft.No
		rbFCGTotal_Annuities.Size = New System.Drawing.Size(82, 19)
		rbFCGTotal_Annuities.TabIndex = 25
		rbFCGTotal_Annuities.Text = "Annuities"
		rbFCGTotal_Saving.BackColor = System.Drawing.SystemColors.Control
		rbFCGTotal_Saving.Cursor = System.Windows.Forms.Cursors.Default
		rbFCGTotal_Saving.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		rbFCGTotal_Saving.ForeColor = System.Drawing.SystemColors.ControlText
		rbFCGTotal_Saving.Location = New System.Drawing.Point(21, 63)
		rbFCGTotal_Saving.Name = "rbFCGTotal_Saving"
		rbFCGTotal_Saving.RightToLeft = System.Windows.Forms.RightToLeft.No
		rbFCGTotal_Saving.Size = New System.Drawing.Size(93, 19)
		rbFCGTotal_Saving.TabIndex = 24
		rbFCGTotal_Saving.Text = "Saving"
		rbFCGTotal_Mortgage.BackColor = System.Drawing.SystemColors.Control
		rbFCGTotal_Mortgage.Cursor = System.Windows.Forms.Cursors.Default
		rbFCGTotal_Mortgage.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		rbFCGTotal_Mortgage.ForeColor = System.Drawing.SystemColors.ControlText
		rbFCGTotal_Mortgage.Location = New System.Drawing.Point(177, 63)
		rbFCGTotal_Mortgage.Name = "rbFCGTotal_Mortgage"
		rbFCGTotal_Mortgage.RightToLeft = System.Windows.Forms.RightToLeft.No
		rbFCGTotal_Mortgage.Size = New System.Drawing.Size(132, 18)
		rbFCGTotal_Mortgage.TabIndex = 23
		rbFCGTotal_Mortgage.Text = "Mortgage Payment"
		rbFCGTotal_IRA.BackColor = System.Drawing.SystemColors.Control
		rbFCGTotal_IRA.Cursor = System.Windows.Forms.Cursors.Default
		rbFCGTotal_IRA.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		rbFCGTotal_IRA.ForeColor = System.Drawing.SystemColors.ControlText
		rbFCGTotal_IRA.Location = New System.Drawing.Point(360, 14)
		rbFCGTotal_IRA.Name = "rbFCGTotal_IRA"
		rbFCGTotal_IRA.RightToLeft = System.Windows.Forms.RightToLeft.No
		rbFCGTotal_IRA.Size = New System.Drawing.Size(82, 19)
		rbFCGTotal_IRA.TabIndex = 22
		rbFCGTotal_IRA.Text = "IRA"
		rbFCGTotal_MoneyMarket.BackColor = System.Drawing.SystemColors.Control
		rbFCGTotal_MoneyMarket.Cursor = System.Windows.Forms.Cursors.Default
		rbFCGTotal_MoneyMarket.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		rbFCGTotal_MoneyMarket.ForeColor = System.Drawing.SystemColors.ControlText
		rbFCGTotal_MoneyMarket.Location = New System.Drawing.Point(21, 38)
		rbFCGTotal_MoneyMarket.Name = "rbFCGTotal_MoneyMarket"
		rbFCGTotal_MoneyMarket.RightToLeft = System.Windows.Forms.RightToLeft.No
		rbFCGTotal_MoneyMarket.Size = New System.Drawing.Size(93, 20)
		rbFCGTotal_MoneyMarket.TabIndex = 21
		rbFCGTotal_MoneyMarket.Text = "Money Market"
		rbFCGTotal_CC.BackColor = System.Drawing.SystemColors.Control
		rbFCGTotal_CC.Cursor = System.Windows.Forms.Cursors.Default
		rbFCGTotal_CC.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		rbFCGTotal_CC.ForeColor = System.Drawing.SystemColors.ControlText
		rbFCGTotal_CC.Location = New System.Drawing.Point(176, 38)
		rbFCGTotal_CC.Name = "rbFCGTotal_CC"
		rbFCGTotal_CC.RightToLeft = System.Windows.Forms.RightToLeft.No
		rbFCGTotal_CC.Size = New System.Drawing.Size(131, 19)
		rbFCGTotal_CC.TabIndex = 20
		rbFCGTotal_CC.Text = "Credit Card Payment"
		rbFCGTotal_NewAccts.BackColor = System.Drawing.SystemColors.Control
		rbFCGTotal_NewAccts.Checked = True
		rbFCGTotal_NewAccts.Cursor = System.Windows.Forms.Cursors.Default
		rbFCGTotal_NewAccts.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		rbFCGTotal_NewAccts.ForeColor = System.Drawing.SystemColors.ControlText
		rbFCGTotal_NewAccts.Location = New System.Drawing.Point(21, 14)
		rbFCGTotal_NewAccts.Name = "rbFCGTotal_NewAccts"
		rbFCGTotal_NewAccts.RightToLeft = System.Windows.Forms.RightToLeft.No
		rbFCGTotal_NewAccts.Size = New System.Drawing.Size(93, 19)
		rbFCGTotal_NewAccts.TabIndex = 18
		rbFCGTotal_NewAccts.TabStop = True
		rbFCGTotal_NewAccts.Text = "New Accounts"
		rbFCGTotal_Checking.BackColor = System.Drawing.SystemColors.Control
		rbFCGTotal_Checking.Cursor = System.Windows.Forms.Cursors.Default
		rbFCGTotal_Checking.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		rbFCGTotal_Checking.ForeColor = System.Drawing.SystemColors.ControlText
		rbFCGTotal_Checking.Location = New System.Drawing.Point(176, 14)
		rbFCGTotal_Checking.Name = "rbFCGTotal_Checking"
		rbFCGTotal_Checking.RightToLeft = System.Windows.Forms.RightToLeft.No
		rbFCGTotal_Checking.Size = New System.Drawing.Size(131, 19)
		rbFCGTotal_Checking.TabIndex = 17
		rbFCGTotal_Checking.Text = "Checking"
		tbFCGFile.AcceptsReturn = True
		tbFCGFile.AutoSize = False
		tbFCGFile.BackColor = System.Drawing.SystemColors.Window
		tbFCGFile.Cursor = System.Windows.Forms.Cursors.IBeam
		tbFCGFile.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		tbFCGFile.ForeColor = System.Drawing.SystemColors.WindowText
	End Sub
End Class
