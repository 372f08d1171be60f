Option Strict Off
Option Explicit On

Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart7()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
		Me.Label35.BackColor = System.Drawing.Color.Transparent
		Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label35.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label35.ForeColor = System.Drawing.Color.Red
		Me.Label35.Location = New System.Drawing.Point(8, 208)
		Me.Label35.Name = "Label35"
		Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label35.Size = New System.Drawing.Size(185, 45)
		Me.Label35.TabIndex = 50
		Me.Label35.Text = "Step 3:  Print a sample receipt to a locally-connected printer. "
		Me.lblPSStep3.BackColor = System.Drawing.SystemColors.Control
		Me.lblPSStep3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPSStep3.Font = New System.Drawing.Font("Arial", 13.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPSStep3.ForeColor = System.Drawing.Color.Red
		Me.lblPSStep3.Location = New System.Drawing.Point(208, 208)
		Me.lblPSStep3.Name = "lblPSStep3"
		Me.lblPSStep3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPSStep3.Size = New System.Drawing.Size(67, 28)
		Me.lblPSStep3.TabIndex = 49
		Me.lblPSStep3.Text = "Step 3"
		Me.Label23.BackColor = System.Drawing.Color.Transparent
		Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label23.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label23.ForeColor = System.Drawing.Color.Red
		Me.Label23.Location = New System.Drawing.Point(8, 130)
		Me.Label23.Name = "Label23"
		Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label23.Size = New System.Drawing.Size(185, 45)
		Me.Label23.TabIndex = 48
		Me.Label23.Text = "Step 2:  Download the receipt format files to a locally-connected printer. "
		Me.lblPSStep2.BackColor = System.Drawing.SystemColors.Control
		Me.lblPSStep2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPSStep2.Font = New System.Drawing.Font("Arial", 13.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPSStep2.ForeColor = System.Drawing.Color.Red
		Me.lblPSStep2.Location = New System.Drawing.Point(208, 130)
		Me.lblPSStep2.Name = "lblPSStep2"
		Me.lblPSStep2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPSStep2.Size = New System.Drawing.Size(67, 28)
		Me.lblPSStep2.TabIndex = 47
		Me.lblPSStep2.Text = "Step 2"
		Me.lblPSStep1.BackColor = System.Drawing.SystemColors.Control
		Me.lblPSStep1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPSStep1.Font = New System.Drawing.Font("Arial", 13.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPSStep1.ForeColor = System.Drawing.Color.Red
		Me.lblPSStep1.Location = New System.Drawing.Point(208, 52)
		Me.lblPSStep1.Name = "lblPSStep1"
		Me.lblPSStep1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPSStep1.Size = New System.Drawing.Size(69, 28)
		Me.lblPSStep1.TabIndex = 46
		Me.lblPSStep1.Text = "Step 1"
		Me.Label31.BackColor = System.Drawing.SystemColors.Control
		Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label31.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label31.ForeColor = System.Drawing.Color.Red
		Me.Label31.Location = New System.Drawing.Point(8, 52)
		Me.Label31.Name = "Label31"
		Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label31.Size = New System.Drawing.Size(185, 45)
		Me.Label31.TabIndex = 45
		Me.Label31.Text = "Step 1:  It is necessary to save the file before downloading  it to the printer."
		Me.Label32.BackColor = System.Drawing.SystemColors.Control
		Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label32.Font = New System.Drawing.Font("Arial", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label32.ForeColor = System.Drawing.Color.Red
		Me.Label32.Location = New System.Drawing.Point(133, 17)
		Me.Label32.Name = "Label32"
		Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label32.Size = New System.Drawing.Size(227, 28)
		Me.Label32.TabIndex = 44
		Me.Label32.Text = "Optional but Recommended."
		Me.Line4.BackColor = System.Drawing.Color.Red
		Me.Line4.Location = New System.Drawing.Point(125, 2730)
		Me.Line4.Name = "Line4"
		Me.Line4.Size = New System.Drawing.Size(7125, 1)
		Me.Line4.TabIndex = 51
		Me.Line2.BackColor = System.Drawing.Color.Red
		Me.Line2.Location = New System.Drawing.Point(125, 1560)
		Me.Line2.Name = "Line2"
		Me.Line2.Size = New System.Drawing.Size(7125, 1)
		Me.Line2.TabIndex = 52
		Me.lblMaxSpeed.BackColor = System.Drawing.SystemColors.Control
		Me.lblMaxSpeed.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMaxSpeed.Font = New System.Drawing.Font("Arial", 9.6!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMaxSpeed.ForeColor = System.Drawing.Color.Red
		Me.lblMaxSpeed.Location = New System.Drawing.Point(65, 318)
		Me.lblMaxSpeed.Name = "lblMaxSpeed"
		Me.lblMaxSpeed.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMaxSpeed.Size = New System.Drawing.Size(402, 27)
		Me.lblMaxSpeed.TabIndex = 188
		Me.lblMaxSpeed.Text = "The Loader will download the file to the printer at 115,200 Baud"
		Me.lblMaxSpeed.Visible = False
		Me._SSTab1_TabPage3.Controls.Add(frPC)
		Me._SSTab1_TabPage3.Controls.Add(frPDA)
		Me._SSTab1_TabPage3.Location = New System.Drawing.Point(4, 106)
		Me._SSTab1_TabPage3.Name = "_SSTab1_TabPage3"
		Me._SSTab1_TabPage3.Size = New System.Drawing.Size(510, 397)
		Me._SSTab1_TabPage3.TabIndex = 3
		Me._SSTab1_TabPage3.Text = "8. Make Download Package"
		frPC.BackColor = System.Drawing.SystemColors.Control
		frPC.Controls.Add(PictureBox7)
		frPC.Controls.Add(PictureBox6)
		frPC.Controls.Add(tbRecFileDir)
		frPC.Controls.Add(cmdPrepareDL)
		frPC.Controls.Add(btnDPSaveAXIFile)
		frPC.Controls.Add(btnDPSelectDLDirectory)
		frPC.Controls.Add(Label18)
		frPC.Controls.Add(lblStep3x)
		frPC.Controls.Add(Label17)
		frPC.Controls.Add(lblStep4x)
		frPC.Controls.Add(lblDPSaveAXIFile)
		frPC.Controls.Add(Label33)
		frPC.Controls.Add(Line5)
		frPC.Controls.Add(Line6)
		frPC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		frPC.ForeColor = System.Drawing.SystemColors.ControlText
		frPC.Location = New System.Drawing.Point(7, 36)
		frPC.Name = "frPC"
		frPC.RightToLeft = System.Windows.Forms.RightToLeft.No
		frPC.Size = New System.Drawing.Size(494, 244)
		frPC.TabIndex = 29
		frPC.TabStop = False
		frPC.Text = "&PC Target"
		frPC.Visible = False
		PictureBox7.BackColor = System.Drawing.Color.Red
		PictureBox7.Location = New System.Drawing.Point(17, 164)
		PictureBox7.Name = "PictureBox7"
		PictureBox7.Size = New System.Drawing.Size(459, 3)
		PictureBox7.TabIndex = 109
		PictureBox7.TabStop = False
		PictureBox6.BackColor = System.Drawing.Color.Red
		PictureBox6.Location = New System.Drawing.Point(17, 76)
		PictureBox6.Name = "PictureBox6"
		PictureBox6.Size = New System.Drawing.Size(458, 2)
		PictureBox6.TabIndex = 108
		PictureBox6.TabStop = False
		tbRecFileDir.AcceptsReturn = True
		tbRecFileDir.AutoSize = False
		tbRecFileDir.BackColor = System.Drawing.SystemColors.Menu
		tbRecFileDir.Cursor = System.Windows.Forms.Cursors.IBeam
		tbRecFileDir.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		tbRecFileDir.ForeColor = System.Drawing.SystemColors.WindowText
		tbRecFileDir.Location = New System.Drawing.Point(283, 95)
		tbRecFileDir.MaxLength = 255
		tbRecFileDir.Name = "tbRecFileDir"
		tbRecFileDir.ReadOnly = True
		tbRecFileDir.RightToLeft = System.Windows.Forms.RightToLeft.No
		tbRecFileDir.Size = New System.Drawing.Size(193, 21)
		tbRecFileDir.TabIndex = 33
		tbRecFileDir.Text = ""
		cmdPrepareDL.BackColor = System.Drawing.SystemColors.Control
		cmdPrepareDL.Cursor = System.Windows.Forms.Cursors.Default
		cmdPrepareDL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		cmdPrepareDL.ForeColor = System.Drawing.SystemColors.ControlText
		cmdPrepareDL.Location = New System.Drawing.Point(283, 182)
		cmdPrepareDL.Name = "cmdPrepareDL"
		cmdPrepareDL.RightToLeft = System.Windows.Forms.RightToLeft.No
		cmdPrepareDL.Size = New System.Drawing.Size(193, 27)
		cmdPrepareDL.TabIndex = 32
		cmdPrepareDL.Text = "Generate Output Files"
		btnDPSaveAXIFile.BackColor = System.Drawing.SystemColors.Control
		btnDPSaveAXIFile.Cursor = System.Windows.Forms.Cursors.Default
		btnDPSaveAXIFile.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		btnDPSaveAXIFile.ForeColor = System.Drawing.SystemColors.ControlText
		btnDPSaveAXIFile.Location = New System.Drawing.Point(283, 26)
		btnDPSaveAXIFile.Name = "btnDPSaveAXIFile"
		btnDPSaveAXIFile.RightToLeft = System.Windows.Forms.RightToLeft.No
		btnDPSaveAXIFile.Size = New System.Drawing.Size(194, 28)
		btnDPSaveAXIFile.TabIndex = 31
		btnDPSaveAXIFile.Text = "Save AXI File"
		btnDPSelectDLDirectory.BackColor = System.Drawing.SystemColors.Control
		btnDPSelectDLDirectory.Cursor = System.Windows.Forms.Cursors.Default
		btnDPSelectDLDirectory.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		btnDPSelectDLDirectory.ForeColor = System.Drawing.SystemColors.ControlText
		btnDPSelectDLDirectory.Location = New System.Drawing.Point(283, 121)
		btnDPSelectDLDirectory.Name = "btnDPSelectDLDirectory"
		btnDPSelectDLDirectory.RightToLeft = System.Windows.Forms.RightToLeft.No
		btnDPSelectDLDirectory.Size = New System.Drawing.Size(194, 28)
		btnDPSelectDLDirectory.TabIndex = 30
		btnDPSelectDLDirectory.Text = "Select DownLoad Directory"
		Label18.BackColor = System.Drawing.Color.Transparent
		Label18.Cursor = System.Windows.Forms.Cursors.Default
		Label18.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label18.ForeColor = System.Drawing.Color.Red
		Label18.Location = New System.Drawing.Point(8, 182)
		Label18.Name = "Label18"
		Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Label18.Size = New System.Drawing.Size(185, 54)
		Label18.TabIndex = 39
		Label18.Text = "Step 3:  Move all receipt format files to the download folder for transfer to ano"& _
		"ther computer."
		lblStep3x.BackColor = System.Drawing.SystemColors.Control
		lblStep3x.Cursor = System.Windows.Forms.Cursors.Default
		lblStep3x.Font = New System.Drawing.Font("Arial", 13.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblStep3x.ForeColor = System.Drawing.Color.Red
		lblStep3x.Location = New System.Drawing.Point(208, 104)
		lblStep3x.Name = "lblStep3x"
		lblStep3x.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblStep3x.Size = New System.Drawing.Size(64, 28)
		lblStep3x.TabIndex = 38
		lblStep3x.Text = "Step 2"
		Label17.BackColor = System.Drawing.Color.Transparent
		Label17.Cursor = System.Windows.Forms.Cursors.Default
		Label17.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label17.ForeColor = System.Drawing.Color.Red
		Label17.Location = New System.Drawing.Point(8, 104)
		Label17.Name = "Label17"
		Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Label17.Size = New System.Drawing.Size(194, 54)
		Label17.TabIndex = 37
		Label17.Text = "Step 2:  Select a directory to receive the receipt format file directory  for transfer to an" & _
		"other computer."
		lblStep4x.BackColor = System.Drawing.SystemColors.Control
		lblStep4x.Cursor = System.Windows.Forms.Cursors.Default
		lblStep4x.Font = New System.Drawing.Font("Arial", 13.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblStep4x.ForeColor = System.Drawing.Color.Red
		lblStep4x.Location = New System.Drawing.Point(208, 182)
		lblStep4x.Name = "lblStep4x"
		lblStep4x.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblStep4x.Size = New System.Drawing.Size(67, 41)
		lblStep4x.TabIndex = 36
		lblStep4x.Text = "Step 3"
		lblDPSaveAXIFile.BackColor = System.Drawing.SystemColors.Control
		lblDPSaveAXIFile.Cursor = System.Windows.Forms.Cursors.Default
		lblDPSaveAXIFile.Font = New System.Drawing.Font("Arial", 13.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblDPSaveAXIFile.ForeColor = System.Drawing.Color.Red
		lblDPSaveAXIFile.Location = New System.Drawing.Point(209, 27)
		lblDPSaveAXIFile.Name = "lblDPSaveAXIFile"
		lblDPSaveAXIFile.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblDPSaveAXIFile.Size = New System.Drawing.Size(63, 27)
		lblDPSaveAXIFile.TabIndex = 35
		lblDPSaveAXIFile.Text = "Step 1"
		Label33.BackColor = System.Drawing.SystemColors.Control
		Label33.Cursor = System.Windows.Forms.Cursors.Default
		Label33.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label33.ForeColor = System.Drawing.Color.Red
		Label33.Location = New System.Drawing.Point(8, 26)
		Label33.Name = "Label33"
		Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
		Label33.Size = New System.Drawing.Size(177, 45)
		Label33.TabIndex = 34
		Label33.Text = "Step 1:  It is necessary to save the file before making the download package."
		Line5.BackColor = System.Drawing.Color.Red
		Line5.Location = New System.Drawing.Point(250, 1170)
		Line5.Name = "Line5"
		Line5.Size = New System.Drawing.Size(7125, 1)
		Line5.TabIndex = 40
		Line6.BackColor = System.Drawing.Color.Red
		Line6.Location = New System.Drawing.Point(125, 2470)
		Line6.Name = "Line6"
		Line6.Size = New System.Drawing.Size(7125, 1)
		Line6.TabIndex = 41
		frPDA.BackColor = System.Drawing.SystemColors.Control
		frPDA.Controls.Add(PictureBox3)
		frPDA.Controls.Add(PictureBox5)
		frPDA.Controls.Add(PictureBox4)
		frPDA.Controls.Add(tbBEFile)
		frPDA.Controls.Add(cmdPrepareBE)
		frPDA.Controls.Add(cmdGetBEFile)
		frPDA.Controls.Add(cmdCfgConduit)
		frPDA.Controls.Add(btnPDASaveFile)
		frPDA.Controls.Add(Label1)
		frPDA.Controls.Add(lblStep1)
		frPDA.Controls.Add(lblStep2)
		frPDA.Controls.Add(Label13)
		frPDA.Controls.Add(Label25)
		frPDA.Controls.Add(Label19)
		frPDA.Controls.Add(Label20)
		frPDA.Controls.Add(Label21)
		frPDA.Controls.Add(Line7)
		frPDA.Controls.Add(Line8)
		frPDA.Controls.Add(Label24)
		frPDA.Controls.Add(Line9)
		frPDA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		frPDA.ForeColor = System.Drawing.SystemColors.ControlText
		frPDA.Location = New System.Drawing.Point(7, 19)
		frPDA.Name = "frPDA"
		frPDA.RightToLeft = System.Windows.Forms.RightToLeft.No
		frPDA.Size = New System.Drawing.Size(493, 321)
		frPDA.TabIndex = 89
		frPDA.TabStop = False
		frPDA.Text = "P&DA Target"
		frPDA.Visible = False
		PictureBox3.BackColor = System.Drawing.Color.Red
		PictureBox3.Location = New System.Drawing.Point(20, 72)
		PictureBox3.Name = "PictureBox3"
		PictureBox3.Size = New System.Drawing.Size(458, 2)
		PictureBox3.TabIndex = 107
		PictureBox3.TabStop = False
		PictureBox5.BackColor = System.Drawing.Color.Red
		PictureBox5.Location = New System.Drawing.Point(20, 228)
		PictureBox5.Name = "PictureBox5"
		PictureBox5.Size = New System.Drawing.Size(458, 2)
		PictureBox5.TabIndex = 109
		PictureBox5.TabStop = False
		PictureBox4.BackColor = System.Drawing.Color.Red
		PictureBox4.Location = New System.Drawing.Point(20, 163)
		PictureBox4.Name = "PictureBox4"
		PictureBox4.Size = New System.Drawing.Size(458, 2)
		PictureBox4.TabIndex = 108
		PictureBox4.TabStop = False
		tbBEFile.AcceptsReturn = True
		tbBEFile.AutoSize = False
		tbBEFile.BackColor = System.Drawing.SystemColors.Menu
		tbBEFile.Cursor = System.Windows.Forms.Cursors.IBeam
		tbBEFile.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		tbBEFile.ForeColor = System.Drawing.SystemColors.WindowText
		tbBEFile.Location = New System.Drawing.Point(283, 95)
		tbBEFile.MaxLength = 255
		tbBEFile.Name = "tbBEFile"
		tbBEFile.ReadOnly = True
		tbBEFile.RightToLeft = System.Windows.Forms.RightToLeft.No
		tbBEFile.Size = New System.Drawing.Size(194, 21)
		tbBEFile.TabIndex = 94
		tbBEFile.Text = ""
		cmdPrepareBE.BackColor = System.Drawing.SystemColors.Control
		cmdPrepareBE.Cursor = System.Windows.Forms.Cursors.Default
		cmdPrepareBE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		cmdPrepareBE.ForeColor = System.Drawing.SystemColors.ControlText
		cmdPrepareBE.Location = New System.Drawing.Point(283, 182)
		cmdPrepareBE.Name = "cmdPrepareBE"
		cmdPrepareBE.RightToLeft = System.Windows.Forms.RightToLeft.No
		cmdPrepareBE.Size = New System.Drawing.Size(194, 28)
		cmdPrepareBE.TabIndex = 93
		cmdPrepareBE.Text = "Generate Output File"
		cmdCfgConduit.BackColor = System.Drawing.SystemColors.Control
		cmdCfgConduit.Cursor = System.Windows.Forms.Cursors.Default
		cmdCfgConduit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		cmdCfgConduit.ForeColor = System.Drawing.SystemColors.ControlText
		cmdCfgConduit.Image = CType(resources.GetObject("cmdCfgConduit.Image"), System.Drawing.Image)
		cmdCfgConduit.Location = New System.Drawing.Point(283, 243)
		cmdCfgConduit.Name = "cmdCfgConduit"
		cmdCfgConduit.RightToLeft = System.Windows.Forms.RightToLeft.No
		cmdCfgConduit.Size = New System.Drawing.Size(194, 62)
		cmdCfgConduit.TabIndex = 91
		cmdCfgConduit.Text = "Enable Hot Sync to PDA "
		cmdCfgConduit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		btnPDASaveFile.BackColor = System.Drawing.SystemColors.Control
		btnPDASaveFile.Cursor = System.Windows.Forms.Cursors.Default
		btnPDASaveFile.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		btnPDASaveFile.ForeColor = System.Drawing.SystemColors.ControlText
		btnPDASaveFile.Location = New System.Drawing.Point(283, 26)
		btnPDASaveFile.Name = "btnPDASaveFile"
		btnPDASaveFile.RightToLeft = System.Windows.Forms.RightToLeft.No
		btnPDASaveFile.Size = New System.Drawing.Size(194, 28)
		btnPDASaveFile.TabIndex = 90
		btnPDASaveFile.Text = "Save AXI File"
		Label1.BackColor = System.Drawing.SystemColors.Control
		Label1.Cursor = System.Windows.Forms.Cursors.Default
		Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Label1.Location = New System.Drawing.Point(283, 78)
		Label1.Name = "Label1"
		Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Label1.Size = New System.Drawing.Size(127, 19)
		Label1.TabIndex = 103
		Label1.Text = "PDA Output File"
		lblStep1.BackColor = System.Drawing.SystemColors.Control
		lblStep1.Cursor = System.Windows.Forms.Cursors.Default
		lblStep1.Font = New System.Drawing.Font("Arial", 13.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblStep1.ForeColor = System.Drawing.Color.Red
		lblStep1.Location = New System.Drawing.Point(208, 26)
		lblStep1.Name = "lblStep1"
		lblStep1.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblStep1.Size = New System.Drawing.Size(64, 28)
		lblStep1.TabIndex = 102
		lblStep1.Text = "Step 1"
		lblStep2.BackColor = System.Drawing.SystemColors.Control
		lblStep2.Cursor = System.Windows.Forms.Cursors.Default
		lblStep2.Font = New System.Drawing.Font("Arial", 13.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblStep2.ForeColor = System.Drawing.Color.Red
		lblStep2.Location = New System.Drawing.Point(208, 104)
		lblStep2.Name = "lblStep2"
		lblStep2.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblStep2.Size = New System.Drawing.Size(64, 28)
		lblStep2.TabIndex = 101
		lblStep2.Text = "Step 2"
		Label13.BackColor = System.Drawing.SystemColors.Control
		Label13.Cursor = System.Windows.Forms.Cursors.Default
		Label13.Font = New System.Drawing.Font("Arial", 13.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label13.ForeColor = System.Drawing.Color.Red
		Label13.Location = New System.Drawing.Point(208, 182)
		Label13.Name = "Label13"
		Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Label13.Size = New System.Drawing.Size(67, 28)
		Label13.TabIndex = 100
		Label13.Text = "Step 3"
		Label25.BackColor = System.Drawing.SystemColors.Control
		Label25.Cursor = System.Windows.Forms.Cursors.Default
		Label25.Font = New System.Drawing.Font("Arial", 13.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label25.ForeColor = System.Drawing.Color.Red
		Label25.Location = New System.Drawing.Point(208, 251)
		Label25.Name = "Label25"
		Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Label25.Size = New System.Drawing.Size(63, 37)
		Label25.TabIndex = 95
		Label25.Text = "Step4"
		Label19.BackColor = System.Drawing.SystemColors.Control
		Label19.Cursor = System.Windows.Forms.Cursors.Default
		Label19.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label19.ForeColor = System.Drawing.Color.Red
		Label19.Location = New System.Drawing.Point(17, 104)
		Label19.Name = "Label19"
		Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Label19.Size = New System.Drawing.Size(160, 28)
		Label19.TabIndex = 99
		Label19.Text = "Step 2:  Select or enter the name of the PDA-ready output file."
		Label20.BackColor = System.Drawing.SystemColors.Control
		Label20.Cursor = System.Windows.Forms.Cursors.Default
		Label20.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label20.ForeColor = System.Drawing.Color.Red
		Label20.Location = New System.Drawing.Point(17, 182)
		Label20.Name = "Label20"
		Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Label20.Size = New System.Drawing.Size(176, 28)
		Label20.TabIndex = 98
		Label20.Text = "Step 3:  Create the PDA-ready output file."
		Label21.BackColor = System.Drawing.SystemColors.Control
		Label21.Cursor = System.Windows.Forms.Cursors.Default
		Label21.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label21.ForeColor = System.Drawing.Color.Red
		Label21.Location = New System.Drawing.Point(8, 243)
		Label21.Name = "Label21"
		Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Label21.Size = New System.Drawing.Size(185, 62)
		Label21.TabIndex = 97
		Label21.Text = "Step 4:  Configure the PDA HotSync Manager to send the current PDA-ready output f" & _
		"ile at the next synchronization."
		Line7.BackColor = System.Drawing.Color.Red
		Line7.Location = New System.Drawing.Point(125, 2470)
		Line7.Name = "Line7"
		Line7.Size = New System.Drawing.Size(7125, 1)
		Line7.TabIndex = 104
		Line8.BackColor = System.Drawing.Color.Red
		Line8.Location = New System.Drawing.Point(125, 3380)
		Line8.Name = "Line8"
		Line8.Size = New System.Drawing.Size(7125, 1)
		Line8.TabIndex = 105
		Label24.BackColor = System.Drawing.SystemColors.Control
		Label24.Cursor = System.Windows.Forms.Cursors.Default
		Label24.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label24.ForeColor = System.Drawing.Color.Red
		Label24.Location = New System.Drawing.Point(17, 26)
		Label24.Name = "Label24"
		Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Label24.Size = New System.Drawing.Size(176, 37)
		Label24.TabIndex = 96
		Label24.Text = "Step 1.  It is necessary to save the AXI file before making the PDA file."
		Line9.BackColor = System.Drawing.Color.Red
		Line9.Location = New System.Drawing.Point(125, 1040)
		Line9.Name = "Line9"
		Line9.Size = New System.Drawing.Size(7125, 1)
		Line9.TabIndex = 106
		_SSTab1_TabPage4.Controls.Add(trackbarWMShadeVal)
		_SSTab1_TabPage4.Controls.Add(lbShadeVal)
		_SSTab1_TabPage4.Controls.Add(imBL)
		_SSTab1_TabPage4.Controls.Add(cmdGetBLFile)
		_SSTab1_TabPage4.Controls.Add(tbBLFile)
		_SSTab1_TabPage4.Controls.Add(chkBL)
		_SSTab1_TabPage4.Controls.Add(lblSliderLight)
		_SSTab1_TabPage4.Controls.Add(lblSliderDark)
		_SSTab1_TabPage4.Controls.Add(lblSlider)
		_SSTab1_TabPage4.Controls.Add(imWM)
		_SSTab1_TabPage4.Controls.Add(imRL)
		_SSTab1_TabPage4.Controls.Add(imTL)
		_SSTab1_TabPage4.Controls.Add(chkDebug)
		_SSTab1_TabPage4.Controls.Add(cmdGetWMFile)
		_SSTab1_TabPage4.Controls.Add(tbWMFile)
		_SSTab1_TabPage4.Controls.Add(chkWM)
		_SSTab1_TabPage4.Controls.Add(cmdGetRLFile)
		_SSTab1_TabPage4.Controls.Add(tbRLFile)
		_SSTab1_TabPage4.Controls.Add(chkMM)
		_SSTab1_TabPage4.Controls.Add(cmdGetTLFile)
		_SSTab1_TabPage4.Controls.Add(tbTLFile)
		_SSTab1_TabPage4.Controls.Add(chkTL)
		_SSTab1_TabPage4.Controls.Add(btnConvertLogo)
		_SSTab1_TabPage4.Controls.Add(cmdLegacyAdvanced)
		_SSTab1_TabPage4.Location = New System.Drawing.Point(4, 23)
		_SSTab1_TabPage4.Name = "_SSTab1_TabPage4"
		_SSTab1_TabPage4.Size = New System.Drawing.Size(510, 480)
		_SSTab1_TabPage4.TabIndex = 0
		_SSTab1_TabPage4.Text = "1. Legacy Graphics"
		trackbarWMShadeVal.Enabled = False
		trackbarWMShadeVal.Location = New System.Drawing.Point(62, 318)
		trackbarWMShadeVal.Maximum = 100
		trackbarWMShadeVal.Name = "trackbarWMShadeVal"
		trackbarWMShadeVal.Size = New System.Drawing.Size(155, 42)
		trackbarWMShadeVal.TabIndex = 197
		trackbarWMShadeVal.TickFrequency = 10
		lbShadeVal.Location = New System.Drawing.Point(160, 297)
		lbShadeVal.Name = "lbShadeVal"
		lbShadeVal.Size = New System.Drawing.Size(31, 18)
		lbShadeVal.TabIndex = 196
		lbShadeVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		imBL.Cursor = System.Windows.Forms.Cursors.Default
		imBL.Enabled = False
		imBL.Location = New System.Drawing.Point(340, 234)
		imBL.Name = "imBL"
		imBL.Size = New System.Drawing.Size(143, 51)
		imBL.TabIndex = 195
		imBL.TabStop = False
		imBL.Visible = False
		cmdGetBLFile.BackColor = System.Drawing.SystemColors.Control
		cmdGetBLFile.Cursor = System.Windows.Forms.Cursors.Default
		cmdGetBLFile.Enabled = False
		cmdGetBLFile.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		cmdGetBLFile.ForeColor = System.Drawing.SystemColors.ControlText
		cmdGetBLFile.Location = New System.Drawing.Point(273, 233)
		cmdGetBLFile.Name = "cmdGetBLFile"
		cmdGetBLFile.RightToLeft = System.Windows.Forms.RightToLeft.No
		cmdGetBLFile.Size = New System.Drawing.Size(52, 19)
		cmdGetBLFile.TabIndex = 192
		cmdGetBLFile.Text = "Browse"
		cmdGetBLFile.Visible = False
		tbBLFile.AcceptsReturn = True
		tbBLFile.AutoSize = False
		tbBLFile.BackColor = System.Drawing.SystemColors.Window
		tbBLFile.Cursor = System.Windows.Forms.Cursors.IBeam
		tbBLFile.Enabled = False
		tbBLFile.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		tbBLFile.ForeColor = System.Drawing.SystemColors.WindowText
		tbBLFile.Location = New System.Drawing.Point(32, 257)
		tbBLFile.MaxLength = 0
		tbBLFile.Name = "tbBLFile"
		tbBLFile.RightToLeft = System.Windows.Forms.RightToLeft.No
		tbBLFile.Size = New System.Drawing.Size(293, 20)
		tbBLFile.TabIndex = 193
		tbBLFile.Text = ""
		tbBLFile.Visible = False
		chkBL.BackColor = System.Drawing.SystemColors.Control
		chkBL.Cursor = System.Windows.Forms.Cursors.Default
		chkBL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		chkBL.ForeColor = System.Drawing.SystemColors.ControlText
		chkBL.Location = New System.Drawing.Point(15, 233)
		chkBL.Name = "chkBL"
		chkBL.RightToLeft = System.Windows.Forms.RightToLeft.No
		chkBL.Size = New System.Drawing.Size(235, 19)
		chkBL.TabIndex = 194
		chkBL.Text = "Check to enable automatic bottom logo"
		chkBL.Visible = False
		lblSliderLight.BackColor = System.Drawing.SystemColors.Control
		lblSliderLight.Cursor = System.Windows.Forms.Cursors.Default
		lblSliderLight.Enabled = False
		lblSliderLight.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblSliderLight.ForeColor = System.Drawing.SystemColors.ControlText
		lblSliderLight.Location = New System.Drawing.Point(219, 321)
		lblSliderLight.Name = "lblSliderLight"
		lblSliderLight.RightToLeft = System.Windows.Forms.RightToLeft.No
	End Sub
#End Region
End Class
