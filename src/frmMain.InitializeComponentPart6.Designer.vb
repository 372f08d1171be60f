Option Strict Off
Option Explicit On

Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart6()
		'
		'tbRCGIndex
		'
		Me.tbRCGIndex.AcceptsReturn = True
		Me.tbRCGIndex.AutoSize = False
		Me.tbRCGIndex.BackColor = System.Drawing.SystemColors.Control
		Me.tbRCGIndex.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.tbRCGIndex.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.tbRCGIndex.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.tbRCGIndex.ForeColor = System.Drawing.SystemColors.WindowText
		Me.tbRCGIndex.Location = New System.Drawing.Point(12, 14)
		Me.tbRCGIndex.MaxLength = 3
		Me.tbRCGIndex.Name = "tbRCGIndex"
		Me.tbRCGIndex.ReadOnly = True
		Me.tbRCGIndex.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tbRCGIndex.Size = New System.Drawing.Size(34, 24)
		Me.tbRCGIndex.TabIndex = 216
		Me.tbRCGIndex.Text = "1"
		Me.tbRCGIndex.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'cmdNextRCGTrig
		'
		Me.cmdNextRCGTrig.BackColor = System.Drawing.SystemColors.Control
		Me.cmdNextRCGTrig.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdNextRCGTrig.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdNextRCGTrig.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdNextRCGTrig.Location = New System.Drawing.Point(68, 14)
		Me.cmdNextRCGTrig.Name = "cmdNextRCGTrig"
		Me.cmdNextRCGTrig.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdNextRCGTrig.Size = New System.Drawing.Size(18, 24)
		Me.cmdNextRCGTrig.TabIndex = 217
		Me.cmdNextRCGTrig.Text = ">"
		'
		'cmdPrevRCGTrig
		'
		Me.cmdPrevRCGTrig.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPrevRCGTrig.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdPrevRCGTrig.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPrevRCGTrig.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPrevRCGTrig.Location = New System.Drawing.Point(52, 14)
		Me.cmdPrevRCGTrig.Name = "cmdPrevRCGTrig"
		Me.cmdPrevRCGTrig.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdPrevRCGTrig.Size = New System.Drawing.Size(17, 24)
		Me.cmdPrevRCGTrig.TabIndex = 218
		Me.cmdPrevRCGTrig.Text = "<"
		'
		'chkRCGEnableTimeDate
		'
		Me.chkRCGEnableTimeDate.BackColor = System.Drawing.SystemColors.Control
		Me.chkRCGEnableTimeDate.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkRCGEnableTimeDate.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkRCGEnableTimeDate.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkRCGEnableTimeDate.Location = New System.Drawing.Point(17, 225)
		Me.chkRCGEnableTimeDate.Name = "chkRCGEnableTimeDate"
		Me.chkRCGEnableTimeDate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkRCGEnableTimeDate.Size = New System.Drawing.Size(114, 19)
		Me.chkRCGEnableTimeDate.TabIndex = 220
		Me.chkRCGEnableTimeDate.Text = "Enable Time/Date"
		'
		'chkRCGEnableTotal
		'
		Me.chkRCGEnableTotal.BackColor = System.Drawing.SystemColors.Control
		Me.chkRCGEnableTotal.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkRCGEnableTotal.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkRCGEnableTotal.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkRCGEnableTotal.Location = New System.Drawing.Point(19, 108)
		Me.chkRCGEnableTotal.Name = "chkRCGEnableTotal"
		Me.chkRCGEnableTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkRCGEnableTotal.Size = New System.Drawing.Size(93, 19)
		Me.chkRCGEnableTotal.TabIndex = 16
		Me.chkRCGEnableTotal.Text = "Enable Total"
		'
		'_SSTab1_TabPage0
		'
		Me._SSTab1_TabPage0.Controls.Add(Me.Label9)
		Me._SSTab1_TabPage0.Controls.Add(Me.Label2)
		Me._SSTab1_TabPage0.Controls.Add(Me.lbFileRef)
		Me._SSTab1_TabPage0.Controls.Add(Me.Picture3)
		Me._SSTab1_TabPage0.Controls.Add(Me.Picture4)
		Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 106)
		Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
		Me._SSTab1_TabPage0.Size = New System.Drawing.Size(510, 397)
		Me._SSTab1_TabPage0.TabIndex = 4
		Me._SSTab1_TabPage0.Text = "5. OtherTriggers"
		'
		'Label9
		'
		Me.Label9.BackColor = System.Drawing.SystemColors.Control
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New System.Drawing.Point(267, 338)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.Size = New System.Drawing.Size(234, 19)
		Me.Label9.TabIndex = 196
		Me.Label9.Text = "(Click on any *.LGO file to see the image)"
		Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.Label9.Visible = False
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(267, 150)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(234, 17)
		Me.Label2.TabIndex = 197
		Me.Label2.Text = "Files in the Current Receipt"
		'
		'lbFileRef
		'
		Me.lbFileRef.BackColor = System.Drawing.SystemColors.Window
		Me.lbFileRef.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbFileRef.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbFileRef.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbFileRef.ItemHeight = 14
		Me.lbFileRef.Location = New System.Drawing.Point(267, 169)
		Me.lbFileRef.Name = "lbFileRef"
		Me.lbFileRef.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbFileRef.Size = New System.Drawing.Size(234, 158)
		Me.lbFileRef.TabIndex = 104
		'
		'Picture3
		'
		Me.Picture3.BackColor = System.Drawing.SystemColors.Control
		Me.Picture3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Picture3.Controls.Add(Me.cmdPrevLCTrig)
		Me.Picture3.Controls.Add(Me.cmdNextLCTrig)
		Me.Picture3.Controls.Add(Me.tbLCIndex)
		Me.Picture3.Controls.Add(Me.tbLCTrigger)
		Me.Picture3.Controls.Add(Me.lblLCTHeader)
		Me.Picture3.Controls.Add(Me.lblLCTIndexLabel)
		Me.Picture3.Controls.Add(Me.lblLCTString)
		Me.Picture3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Picture3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Picture3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Picture3.Location = New System.Drawing.Point(267, 20)
		Me.Picture3.Name = "Picture3"
		Me.Picture3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Picture3.Size = New System.Drawing.Size(234, 121)
		Me.Picture3.TabIndex = 105
		Me.Picture3.TabStop = True
		'
		'cmdPrevLCTrig
		'
		Me.cmdPrevLCTrig.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPrevLCTrig.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdPrevLCTrig.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPrevLCTrig.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPrevLCTrig.Location = New System.Drawing.Point(50, 35)
		Me.cmdPrevLCTrig.Name = "cmdPrevLCTrig"
		Me.cmdPrevLCTrig.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdPrevLCTrig.Size = New System.Drawing.Size(17, 24)
		Me.cmdPrevLCTrig.TabIndex = 109
		Me.cmdPrevLCTrig.Text = "<"
		'
		'cmdNextLCTrig
		'
		Me.cmdNextLCTrig.BackColor = System.Drawing.SystemColors.Control
		Me.cmdNextLCTrig.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdNextLCTrig.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdNextLCTrig.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdNextLCTrig.Location = New System.Drawing.Point(67, 35)
		Me.cmdNextLCTrig.Name = "cmdNextLCTrig"
		Me.cmdNextLCTrig.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdNextLCTrig.Size = New System.Drawing.Size(17, 24)
		Me.cmdNextLCTrig.TabIndex = 108
		Me.cmdNextLCTrig.Text = ">"
		'
		'tbLCIndex
		'
		Me.tbLCIndex.AcceptsReturn = True
		Me.tbLCIndex.AutoSize = False
		Me.tbLCIndex.BackColor = System.Drawing.SystemColors.Control
		Me.tbLCIndex.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.tbLCIndex.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.tbLCIndex.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.tbLCIndex.ForeColor = System.Drawing.SystemColors.WindowText
		Me.tbLCIndex.Location = New System.Drawing.Point(8, 35)
		Me.tbLCIndex.MaxLength = 3
		Me.tbLCIndex.Name = "tbLCIndex"
		Me.tbLCIndex.ReadOnly = True
		Me.tbLCIndex.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tbLCIndex.Size = New System.Drawing.Size(34, 24)
		Me.tbLCIndex.TabIndex = 107
		Me.tbLCIndex.Text = "1"
		Me.tbLCIndex.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'tbLCTrigger
		'
		Me.tbLCTrigger.AcceptsReturn = True
		Me.tbLCTrigger.AutoSize = False
		Me.tbLCTrigger.BackColor = System.Drawing.SystemColors.Window
		Me.tbLCTrigger.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.tbLCTrigger.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.tbLCTrigger.ForeColor = System.Drawing.SystemColors.WindowText
		Me.tbLCTrigger.Location = New System.Drawing.Point(8, 87)
		Me.tbLCTrigger.MaxLength = 255
		Me.tbLCTrigger.Multiline = True
		Me.tbLCTrigger.Name = "tbLCTrigger"
		Me.tbLCTrigger.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tbLCTrigger.Size = New System.Drawing.Size(218, 20)
		Me.tbLCTrigger.TabIndex = 106
		Me.tbLCTrigger.Text = ""
		'
		'lblLCTHeader
		'
		Me.lblLCTHeader.BackColor = System.Drawing.SystemColors.Control
		Me.lblLCTHeader.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblLCTHeader.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLCTHeader.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLCTHeader.Location = New System.Drawing.Point(8, 0)
		Me.lblLCTHeader.Name = "lblLCTHeader"
		Me.lblLCTHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblLCTHeader.Size = New System.Drawing.Size(234, 18)
		Me.lblLCTHeader.TabIndex = 112
		Me.lblLCTHeader.Text = "Legacy Color Triggers"
		Me.lblLCTHeader.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblLCTIndexLabel
		'
		Me.lblLCTIndexLabel.BackColor = System.Drawing.SystemColors.Control
		Me.lblLCTIndexLabel.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblLCTIndexLabel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLCTIndexLabel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLCTIndexLabel.Location = New System.Drawing.Point(8, 17)
		Me.lblLCTIndexLabel.Name = "lblLCTIndexLabel"
		Me.lblLCTIndexLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblLCTIndexLabel.Size = New System.Drawing.Size(93, 19)
		Me.lblLCTIndexLabel.TabIndex = 111
		Me.lblLCTIndexLabel.Text = "Current Trigger"
		'
		'lblLCTString
		'
		Me.lblLCTString.BackColor = System.Drawing.SystemColors.Control
		Me.lblLCTString.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblLCTString.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLCTString.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLCTString.Location = New System.Drawing.Point(8, 69)
		Me.lblLCTString.Name = "lblLCTString"
		Me.lblLCTString.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblLCTString.Size = New System.Drawing.Size(201, 19)
		Me.lblLCTString.TabIndex = 110
		Me.lblLCTString.Text = "Enter trigger string"
		'
		'Picture4
		'
		Me.Picture4.BackColor = System.Drawing.SystemColors.Control
		Me.Picture4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Picture4.Controls.Add(Me.frNTFeatureMask)
		Me.Picture4.Controls.Add(Me.tbNTSuspendCount)
		Me.Picture4.Controls.Add(Me.frNTBehavior)
		Me.Picture4.Controls.Add(Me.tbNTTrigger)
		Me.Picture4.Controls.Add(Me.cmdPrevNTrig)
		Me.Picture4.Controls.Add(Me.cmdNextNTrig)
		Me.Picture4.Controls.Add(Me.chkNTDelay)
		Me.Picture4.Controls.Add(Me.tbNTIndex)
		Me.Picture4.Controls.Add(Me.lblNTSuspendCount)
		Me.Picture4.Controls.Add(Me.lblNTString)
		Me.Picture4.Controls.Add(Me.lblNTIndexLabel)
		Me.Picture4.Controls.Add(Me.lblNTHeader)
		Me.Picture4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Picture4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Picture4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Picture4.Location = New System.Drawing.Point(7, 20)
		Me.Picture4.Name = "Picture4"
		Me.Picture4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Picture4.Size = New System.Drawing.Size(234, 355)
		Me.Picture4.TabIndex = 113
		Me.Picture4.TabStop = True
		'
		'frNTFeatureMask
		'
		Me.frNTFeatureMask.BackColor = System.Drawing.SystemColors.Control
		Me.frNTFeatureMask.Controls.Add(Me.chkNTSuspendMM)
		Me.frNTFeatureMask.Controls.Add(Me.chkNTSuspendWM)
		Me.frNTFeatureMask.Controls.Add(Me.chkNTSuspendTL)
		Me.frNTFeatureMask.Controls.Add(Me.chkNTSuspendBL)
		Me.frNTFeatureMask.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frNTFeatureMask.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frNTFeatureMask.Location = New System.Drawing.Point(8, 182)
		Me.frNTFeatureMask.Name = "frNTFeatureMask"
		Me.frNTFeatureMask.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frNTFeatureMask.Size = New System.Drawing.Size(218, 62)
		Me.frNTFeatureMask.TabIndex = 123
		Me.frNTFeatureMask.TabStop = False
		Me.frNTFeatureMask.Text = "Items to &suspend"
		'
		'chkNTSuspendMM
		'
		Me.chkNTSuspendMM.BackColor = System.Drawing.SystemColors.Control
		Me.chkNTSuspendMM.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkNTSuspendMM.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkNTSuspendMM.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkNTSuspendMM.Location = New System.Drawing.Point(100, 17)
		Me.chkNTSuspendMM.Name = "chkNTSuspendMM"
		Me.chkNTSuspendMM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkNTSuspendMM.Size = New System.Drawing.Size(109, 19)
		Me.chkNTSuspendMM.TabIndex = 127
		Me.chkNTSuspendMM.Text = "Margin message"
		'
		'chkNTSuspendWM
		'
		Me.chkNTSuspendWM.BackColor = System.Drawing.SystemColors.Control
		Me.chkNTSuspendWM.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkNTSuspendWM.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkNTSuspendWM.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkNTSuspendWM.Location = New System.Drawing.Point(100, 35)
		Me.chkNTSuspendWM.Name = "chkNTSuspendWM"
		Me.chkNTSuspendWM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkNTSuspendWM.Size = New System.Drawing.Size(109, 18)
		Me.chkNTSuspendWM.TabIndex = 126
		Me.chkNTSuspendWM.Text = "Watermark"
		'
		'chkNTSuspendTL
		'
		Me.chkNTSuspendTL.BackColor = System.Drawing.SystemColors.Control
		Me.chkNTSuspendTL.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkNTSuspendTL.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkNTSuspendTL.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkNTSuspendTL.Location = New System.Drawing.Point(8, 17)
		Me.chkNTSuspendTL.Name = "chkNTSuspendTL"
		Me.chkNTSuspendTL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkNTSuspendTL.Size = New System.Drawing.Size(93, 19)
		Me.chkNTSuspendTL.TabIndex = 125
		Me.chkNTSuspendTL.Text = "Top logo"
		'
		'chkNTSuspendBL
		'
		Me.chkNTSuspendBL.BackColor = System.Drawing.SystemColors.Control
		Me.chkNTSuspendBL.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkNTSuspendBL.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkNTSuspendBL.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkNTSuspendBL.Location = New System.Drawing.Point(8, 35)
		Me.chkNTSuspendBL.Name = "chkNTSuspendBL"
		Me.chkNTSuspendBL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkNTSuspendBL.Size = New System.Drawing.Size(93, 18)
		Me.chkNTSuspendBL.TabIndex = 124
		Me.chkNTSuspendBL.Text = "Bottom logos"
		'
		'tbNTSuspendCount
		'
		Me.tbNTSuspendCount.AcceptsReturn = True
		Me.tbNTSuspendCount.AutoSize = False
		Me.tbNTSuspendCount.BackColor = System.Drawing.SystemColors.Window
		Me.tbNTSuspendCount.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.tbNTSuspendCount.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.tbNTSuspendCount.ForeColor = System.Drawing.SystemColors.WindowText
		Me.tbNTSuspendCount.Location = New System.Drawing.Point(183, 277)
		Me.tbNTSuspendCount.MaxLength = 2
		Me.tbNTSuspendCount.Name = "tbNTSuspendCount"
		Me.tbNTSuspendCount.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tbNTSuspendCount.Size = New System.Drawing.Size(43, 21)
		Me.tbNTSuspendCount.TabIndex = 122
		Me.tbNTSuspendCount.Text = "1"
		'
		'frNTBehavior
		'
		Me.frNTBehavior.BackColor = System.Drawing.SystemColors.Control
		Me.frNTBehavior.Controls.Add(Me.rbNTNoReplace)
		Me.frNTBehavior.Controls.Add(Me.rbNTReplace)
		Me.frNTBehavior.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frNTBehavior.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frNTBehavior.Location = New System.Drawing.Point(8, 113)
		Me.frNTBehavior.Name = "frNTBehavior"
		Me.frNTBehavior.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frNTBehavior.Size = New System.Drawing.Size(218, 61)
		Me.frNTBehavior.TabIndex = 119
		Me.frNTBehavior.TabStop = False
		Me.frNTBehavior.Text = "Behavior"
		'
		'rbNTNoReplace
		'
		Me.rbNTNoReplace.BackColor = System.Drawing.SystemColors.Control
		Me.rbNTNoReplace.Checked = True
		Me.rbNTNoReplace.Cursor = System.Windows.Forms.Cursors.Default
		Me.rbNTNoReplace.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.rbNTNoReplace.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbNTNoReplace.Location = New System.Drawing.Point(8, 17)
		Me.rbNTNoReplace.Name = "rbNTNoReplace"
		Me.rbNTNoReplace.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbNTNoReplace.Size = New System.Drawing.Size(143, 19)
		Me.rbNTNoReplace.TabIndex = 121
		Me.rbNTNoReplace.TabStop = True
		Me.rbNTNoReplace.Text = "Print trigger string"
		'
		'rbNTReplace
		'
		Me.rbNTReplace.BackColor = System.Drawing.SystemColors.Control
		Me.rbNTReplace.Cursor = System.Windows.Forms.Cursors.Default
		Me.rbNTReplace.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.rbNTReplace.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbNTReplace.Location = New System.Drawing.Point(8, 35)
		Me.rbNTReplace.Name = "rbNTReplace"
		Me.rbNTReplace.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbNTReplace.Size = New System.Drawing.Size(143, 18)
		Me.rbNTReplace.TabIndex = 120
		Me.rbNTReplace.TabStop = True
		Me.rbNTReplace.Text = "Do not print trigger string"
		'
		'tbNTTrigger
		'
		Me.tbNTTrigger.AcceptsReturn = True
		Me.tbNTTrigger.AutoSize = False
		Me.tbNTTrigger.BackColor = System.Drawing.SystemColors.Window
		Me.tbNTTrigger.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.tbNTTrigger.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.tbNTTrigger.ForeColor = System.Drawing.SystemColors.WindowText
		Me.tbNTTrigger.Location = New System.Drawing.Point(8, 87)
		Me.tbNTTrigger.MaxLength = 255
		Me.tbNTTrigger.Name = "tbNTTrigger"
		Me.tbNTTrigger.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tbNTTrigger.Size = New System.Drawing.Size(218, 20)
		Me.tbNTTrigger.TabIndex = 118
		Me.tbNTTrigger.Text = ""
		'
		'cmdPrevNTrig
		'
		Me.cmdPrevNTrig.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPrevNTrig.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdPrevNTrig.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPrevNTrig.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPrevNTrig.Location = New System.Drawing.Point(50, 35)
		Me.cmdPrevNTrig.Name = "cmdPrevNTrig"
		Me.cmdPrevNTrig.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdPrevNTrig.Size = New System.Drawing.Size(17, 24)
		Me.cmdPrevNTrig.TabIndex = 117
		Me.cmdPrevNTrig.Text = "<"
		'
		'cmdNextNTrig
		'
		Me.cmdNextNTrig.BackColor = System.Drawing.SystemColors.Control
		Me.cmdNextNTrig.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdNextNTrig.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdNextNTrig.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdNextNTrig.Location = New System.Drawing.Point(67, 35)
		Me.cmdNextNTrig.Name = "cmdNextNTrig"
		Me.cmdNextNTrig.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdNextNTrig.Size = New System.Drawing.Size(17, 24)
		Me.cmdNextNTrig.TabIndex = 116
		Me.cmdNextNTrig.Text = ">"
		'
		'chkNTDelay
		'
		Me.chkNTDelay.BackColor = System.Drawing.SystemColors.Control
		Me.chkNTDelay.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkNTDelay.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkNTDelay.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkNTDelay.Location = New System.Drawing.Point(8, 251)
		Me.chkNTDelay.Name = "chkNTDelay"
		Me.chkNTDelay.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkNTDelay.Size = New System.Drawing.Size(218, 19)
		Me.chkNTDelay.TabIndex = 115
		Me.chkNTDelay.Text = "Do not suspend until after next knife cut"
		'
		'tbNTIndex
		'
		Me.tbNTIndex.AcceptsReturn = True
		Me.tbNTIndex.AutoSize = False
		Me.tbNTIndex.BackColor = System.Drawing.SystemColors.Control
		Me.tbNTIndex.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.tbNTIndex.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.tbNTIndex.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.tbNTIndex.ForeColor = System.Drawing.SystemColors.WindowText
		Me.tbNTIndex.Location = New System.Drawing.Point(8, 35)
		Me.tbNTIndex.MaxLength = 3
		Me.tbNTIndex.Name = "tbNTIndex"
		Me.tbNTIndex.ReadOnly = True
		Me.tbNTIndex.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tbNTIndex.Size = New System.Drawing.Size(34, 24)
		Me.tbNTIndex.TabIndex = 114
		Me.tbNTIndex.Text = "1"
		Me.tbNTIndex.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'lblNTSuspendCount
		'
		Me.lblNTSuspendCount.BackColor = System.Drawing.SystemColors.Control
		Me.lblNTSuspendCount.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblNTSuspendCount.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblNTSuspendCount.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblNTSuspendCount.Location = New System.Drawing.Point(8, 277)
		Me.lblNTSuspendCount.Name = "lblNTSuspendCount"
		Me.lblNTSuspendCount.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblNTSuspendCount.Size = New System.Drawing.Size(193, 45)
		Me.lblNTSuspendCount.TabIndex = 131
		Me.lblNTSuspendCount.Text = "Enter the number of knife cuts to suspend the selected items for.  Allowed range i" & _
		"s 1 to 64."
		'
		'lblNTString
		'
		Me.lblNTString.BackColor = System.Drawing.SystemColors.Control
		Me.lblNTString.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblNTString.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblNTString.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblNTString.Location = New System.Drawing.Point(8, 69)
		Me.lblNTString.Name = "lblNTString"
		Me.lblNTString.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblNTString.Size = New System.Drawing.Size(201, 19)
		Me.lblNTString.TabIndex = 130
		Me.lblNTString.Text = "Enter trigger string"
		'
		'lblNTIndexLabel
		'
		Me.lblNTIndexLabel.BackColor = System.Drawing.SystemColors.Control
		Me.lblNTIndexLabel.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblNTIndexLabel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblNTIndexLabel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblNTIndexLabel.Location = New System.Drawing.Point(8, 17)
		Me.lblNTIndexLabel.Name = "lblNTIndexLabel"
		Me.lblNTIndexLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblNTIndexLabel.Size = New System.Drawing.Size(93, 19)
		Me.lblNTIndexLabel.TabIndex = 129
		Me.lblNTIndexLabel.Text = "Current Trigger"
		'
		'lblNTHeader
		'
		Me.lblNTHeader.BackColor = System.Drawing.SystemColors.Control
		Me.lblNTHeader.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblNTHeader.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblNTHeader.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblNTHeader.Location = New System.Drawing.Point(0, 0)
		Me.lblNTHeader.Name = "lblNTHeader"
		Me.lblNTHeader.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblNTHeader.Size = New System.Drawing.Size(242, 18)
		Me.lblNTHeader.TabIndex = 128
		Me.lblNTHeader.Text = "Logo Suspension Triggers"
		Me.lblNTHeader.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'_SSTab1_TabPage1
		'
		Me._SSTab1_TabPage1.Controls.Add(Me.cmdClearUser)
		Me._SSTab1_TabPage1.Controls.Add(Me.tbUserCmds)
		Me._SSTab1_TabPage1.Controls.Add(Me.Label4)
		Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 106)
		Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
		Me._SSTab1_TabPage1.Size = New System.Drawing.Size(510, 397)
		Me._SSTab1_TabPage1.TabIndex = 1
		Me._SSTab1_TabPage1.Text = "6. User Additions"
		'
		'cmdClearUser
		'
		Me.cmdClearUser.BackColor = System.Drawing.SystemColors.Control
		Me.cmdClearUser.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdClearUser.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdClearUser.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdClearUser.Location = New System.Drawing.Point(15, 353)
		Me.cmdClearUser.Name = "cmdClearUser"
		Me.cmdClearUser.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdClearUser.Size = New System.Drawing.Size(92, 26)
		Me.cmdClearUser.TabIndex = 132
		Me.cmdClearUser.Text = "Clear"
		'
		'tbUserCmds
		'
		Me.tbUserCmds.AcceptsReturn = True
		Me.tbUserCmds.AutoSize = False
		Me.tbUserCmds.BackColor = System.Drawing.SystemColors.Window
		Me.tbUserCmds.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.tbUserCmds.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.tbUserCmds.ForeColor = System.Drawing.SystemColors.WindowText
		Me.tbUserCmds.Location = New System.Drawing.Point(14, 39)
		Me.tbUserCmds.MaxLength = 0
		Me.tbUserCmds.Multiline = True
		Me.tbUserCmds.Name = "tbUserCmds"
		Me.tbUserCmds.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tbUserCmds.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.tbUserCmds.Size = New System.Drawing.Size(476, 305)
		Me.tbUserCmds.TabIndex = 133
		Me.tbUserCmds.Text = ""
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(22, 20)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(260, 19)
		Me.Label4.TabIndex = 198
		Me.Label4.Text = "User Additions to the Receipt Format File"
		'
		'_SSTab1_TabPage2
		'
		Me._SSTab1_TabPage2.Controls.Add(Me.fraPrintSample)
		Me._SSTab1_TabPage2.Controls.Add(Me.lblMaxSpeed)
		Me._SSTab1_TabPage2.Location = New System.Drawing.Point(4, 106)
		Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
		Me._SSTab1_TabPage2.Size = New System.Drawing.Size(510, 397)
		Me._SSTab1_TabPage2.TabIndex = 2
		Me._SSTab1_TabPage2.Text = "7. Print Sample"
		'
		'fraPrintSample
		'
		Me.fraPrintSample.BackColor = System.Drawing.SystemColors.Control
		Me.fraPrintSample.Controls.Add(Me.PictureBox2)
		Me.fraPrintSample.Controls.Add(Me.PictureBox1)
		Me.fraPrintSample.Controls.Add(Me.cmdSamplePrint)
		Me.fraPrintSample.Controls.Add(Me.cmdTryDownload)
		Me.fraPrintSample.Controls.Add(Me.btnPSSaveAXIFile)
		Me.fraPrintSample.Controls.Add(Me.Label35)
		Me.fraPrintSample.Controls.Add(Me.lblPSStep3)
		Me.fraPrintSample.Controls.Add(Me.Label23)
		Me.fraPrintSample.Controls.Add(Me.lblPSStep2)
		Me.fraPrintSample.Controls.Add(Me.lblPSStep1)
		Me.fraPrintSample.Controls.Add(Me.Label31)
		Me.fraPrintSample.Controls.Add(Me.Label32)
		Me.fraPrintSample.Controls.Add(Me.Line4)
		Me.fraPrintSample.Controls.Add(Me.Line2)
		Me.fraPrintSample.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraPrintSample.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraPrintSample.Location = New System.Drawing.Point(7, 32)
		Me.fraPrintSample.Name = "fraPrintSample"
		Me.fraPrintSample.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraPrintSample.Size = New System.Drawing.Size(493, 270)
		Me.fraPrintSample.TabIndex = 40
		Me.fraPrintSample.TabStop = False
		Me.fraPrintSample.Text = "Local Printer"
		'
		'PictureBox2
		'
		Me.PictureBox2.BackColor = System.Drawing.Color.Red
		Me.PictureBox2.Location = New System.Drawing.Point(13, 189)
		Me.PictureBox2.Name = "PictureBox2"
		Me.PictureBox2.Size = New System.Drawing.Size(465, 1)
		Me.PictureBox2.TabIndex = 54
		Me.PictureBox2.TabStop = False
		'
		'PictureBox1
		'
		Me.PictureBox1.BackColor = System.Drawing.Color.Red
		Me.PictureBox1.Location = New System.Drawing.Point(13, 106)
		Me.PictureBox1.Name = "PictureBox1"
		Me.PictureBox1.Size = New System.Drawing.Size(465, 1)
		Me.PictureBox1.TabIndex = 53
		Me.PictureBox1.TabStop = False
		'
		'cmdSamplePrint
		'
		Me.cmdSamplePrint.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSamplePrint.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSamplePrint.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSamplePrint.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSamplePrint.Location = New System.Drawing.Point(283, 208)
		Me.cmdSamplePrint.Name = "cmdSamplePrint"
		Me.cmdSamplePrint.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSamplePrint.Size = New System.Drawing.Size(193, 27)
		Me.cmdSamplePrint.TabIndex = 43
		Me.cmdSamplePrint.Text = "Print Sample Receipt"
		'
		'cmdTryDownload
		'
		Me.cmdTryDownload.BackColor = System.Drawing.SystemColors.Control
		Me.cmdTryDownload.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdTryDownload.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdTryDownload.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdTryDownload.Location = New System.Drawing.Point(283, 130)
		Me.cmdTryDownload.Name = "cmdTryDownload"
		Me.cmdTryDownload.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdTryDownload.Size = New System.Drawing.Size(193, 27)
		Me.cmdTryDownload.TabIndex = 42
		Me.cmdTryDownload.Text = "Download to Local Printer"
		'
		'btnPSSaveAXIFile
		'
		Me.btnPSSaveAXIFile.BackColor = System.Drawing.SystemColors.Control
		Me.btnPSSaveAXIFile.Cursor = System.Windows.Forms.Cursors.Default
		Me.btnPSSaveAXIFile.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnPSSaveAXIFile.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnPSSaveAXIFile.Location = New System.Drawing.Point(283, 52)
		Me.btnPSSaveAXIFile.Name = "btnPSSaveAXIFile"
		Me.btnPSSaveAXIFile.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.btnPSSaveAXIFile.Size = New System.Drawing.Size(194, 28)
		Me.btnPSSaveAXIFile.TabIndex = 41
		Me.btnPSSaveAXIFile.Text = "Save AXI File"
	End Sub
End Class
