Option Strict Off
Option Explicit On
Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form
	
	
	'''' <summary>
	'''' Required method for Designer support - do not modify
	'''' the contents of this method with the code editor.
	'''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
        _chkDblHigh_0.Location = New System.Drawing.Point(76, 76)
        Me._chkDblHigh_0.Name = "_chkDblHigh_0"
        Me._chkDblHigh_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkDblHigh_0.Size = New System.Drawing.Size(92, 18)
        Me._chkDblHigh_0.TabIndex = 75
        Me._chkDblHigh_0.Text = "Double High"
        '
        '_chkDblWide_0
        '
        Me._chkDblWide_0.BackColor = System.Drawing.SystemColors.Control
        Me._chkDblWide_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkDblWide_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkDblWide_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDblWide.SetIndex(Me._chkDblWide_0, CType(0, Short))
        Me._chkDblWide_0.Location = New System.Drawing.Point(184, 41)
        Me._chkDblWide_0.Name = "_chkDblWide_0"
        Me._chkDblWide_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkDblWide_0.Size = New System.Drawing.Size(93, 18)
        Me._chkDblWide_0.TabIndex = 76
        Me._chkDblWide_0.Text = "Double Wide"
        '
        '_chkCompressed_0
        '
        Me._chkCompressed_0.BackColor = System.Drawing.SystemColors.Control
        Me._chkCompressed_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkCompressed_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkCompressed_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCompressed.SetIndex(Me._chkCompressed_0, CType(0, Short))
        Me._chkCompressed_0.Location = New System.Drawing.Point(76, 59)
        Me._chkCompressed_0.Name = "_chkCompressed_0"
        Me._chkCompressed_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkCompressed_0.Size = New System.Drawing.Size(101, 17)
        Me._chkCompressed_0.TabIndex = 77
        Me._chkCompressed_0.Text = "Compressed"
        '
        '_chkBoldSub_0
        '
        Me._chkBoldSub_0.BackColor = System.Drawing.SystemColors.Control
        Me._chkBoldSub_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkBoldSub_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkBoldSub_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBoldSub.SetIndex(Me._chkBoldSub_0, CType(0, Short))
        Me._chkBoldSub_0.Location = New System.Drawing.Point(17, 137)
        Me._chkBoldSub_0.Name = "_chkBoldSub_0"
        Me._chkBoldSub_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkBoldSub_0.Size = New System.Drawing.Size(51, 17)
        Me._chkBoldSub_0.TabIndex = 78
        Me._chkBoldSub_0.Text = "Bold"
        '
        '_chkItalicSub_0
        '
        Me._chkItalicSub_0.BackColor = System.Drawing.SystemColors.Control
        Me._chkItalicSub_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkItalicSub_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkItalicSub_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkItalicSub.SetIndex(Me._chkItalicSub_0, CType(0, Short))
        Me._chkItalicSub_0.Location = New System.Drawing.Point(17, 154)
        Me._chkItalicSub_0.Name = "_chkItalicSub_0"
        Me._chkItalicSub_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkItalicSub_0.Size = New System.Drawing.Size(51, 18)
        Me._chkItalicSub_0.TabIndex = 79
        Me._chkItalicSub_0.Text = "Italic"
        '
        '_chkUnderlineSub_0
        '
        Me._chkUnderlineSub_0.BackColor = System.Drawing.SystemColors.Control
        Me._chkUnderlineSub_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkUnderlineSub_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkUnderlineSub_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUnderlineSub.SetIndex(Me._chkUnderlineSub_0, CType(0, Short))
        Me._chkUnderlineSub_0.Location = New System.Drawing.Point(76, 119)
        Me._chkUnderlineSub_0.Name = "_chkUnderlineSub_0"
        Me._chkUnderlineSub_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkUnderlineSub_0.Size = New System.Drawing.Size(101, 18)
        Me._chkUnderlineSub_0.TabIndex = 80
        Me._chkUnderlineSub_0.Text = "Underline"
        '
        '_chkDblHighSub_0
        '
        Me._chkDblHighSub_0.BackColor = System.Drawing.SystemColors.Control
        Me._chkDblHighSub_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkDblHighSub_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkDblHighSub_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDblHighSub.SetIndex(Me._chkDblHighSub_0, CType(0, Short))
        Me._chkDblHighSub_0.Location = New System.Drawing.Point(76, 154)
        Me._chkDblHighSub_0.Name = "_chkDblHighSub_0"
        Me._chkDblHighSub_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkDblHighSub_0.Size = New System.Drawing.Size(101, 18)
        Me._chkDblHighSub_0.TabIndex = 81
        Me._chkDblHighSub_0.Text = "Double High"
        '
        '_chkCompressedSub_0
        '
        Me._chkCompressedSub_0.BackColor = System.Drawing.SystemColors.Control
        Me._chkCompressedSub_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkCompressedSub_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkCompressedSub_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCompressedSub.SetIndex(Me._chkCompressedSub_0, CType(0, Short))
        Me._chkCompressedSub_0.Location = New System.Drawing.Point(76, 137)
        Me._chkCompressedSub_0.Name = "_chkCompressedSub_0"
        Me._chkCompressedSub_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkCompressedSub_0.Size = New System.Drawing.Size(101, 17)
        Me._chkCompressedSub_0.TabIndex = 82
        Me._chkCompressedSub_0.Text = "Compressed"
        '
        '_chkColorSub_0
        '
        Me._chkColorSub_0.BackColor = System.Drawing.SystemColors.Control
        Me._chkColorSub_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkColorSub_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkColorSub_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkColorSub.SetIndex(Me._chkColorSub_0, CType(0, Short))
        Me._chkColorSub_0.Location = New System.Drawing.Point(17, 119)
        Me._chkColorSub_0.Name = "_chkColorSub_0"
        Me._chkColorSub_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkColorSub_0.Size = New System.Drawing.Size(51, 18)
        Me._chkColorSub_0.TabIndex = 83
        Me._chkColorSub_0.Text = "Color"
        '
        '_chkColor_0
        '
        Me._chkColor_0.BackColor = System.Drawing.SystemColors.Control
        Me._chkColor_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkColor_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkColor_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkColor.SetIndex(Me._chkColor_0, CType(0, Short))
        Me._chkColor_0.Location = New System.Drawing.Point(17, 41)
        Me._chkColor_0.Name = "_chkColor_0"
        Me._chkColor_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkColor_0.Size = New System.Drawing.Size(60, 18)
        Me._chkColor_0.TabIndex = 84
        Me._chkColor_0.Text = "Color"
        '
        '_chkColor_1
        '
        Me._chkColor_1.BackColor = System.Drawing.SystemColors.Control
        Me._chkColor_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkColor_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkColor_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkColor.SetIndex(Me._chkColor_1, CType(1, Short))
        Me._chkColor_1.Location = New System.Drawing.Point(17, 228)
        Me._chkColor_1.Name = "_chkColor_1"
        Me._chkColor_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkColor_1.Size = New System.Drawing.Size(59, 18)
        Me._chkColor_1.TabIndex = 85
        Me._chkColor_1.Text = "Color"
        '
        '_chkColorReverse_0
        '
        Me._chkColorReverse_0.BackColor = System.Drawing.SystemColors.Control
        Me._chkColorReverse_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkColorReverse_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkColorReverse_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkColorReverse.SetIndex(Me._chkColorReverse_0, CType(0, Short))
        Me._chkColorReverse_0.Location = New System.Drawing.Point(184, 76)
        Me._chkColorReverse_0.Name = "_chkColorReverse_0"
        Me._chkColorReverse_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkColorReverse_0.Size = New System.Drawing.Size(101, 18)
        Me._chkColorReverse_0.TabIndex = 86
        Me._chkColorReverse_0.Text = "Color Reverse"
        '
        '_chkColorReverse_1
        '
        Me._chkColorReverse_1.BackColor = System.Drawing.SystemColors.Control
        Me._chkColorReverse_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkColorReverse_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkColorReverse_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkColorReverse.SetIndex(Me._chkColorReverse_1, CType(1, Short))
        Me._chkColorReverse_1.Location = New System.Drawing.Point(183, 262)
        Me._chkColorReverse_1.Name = "_chkColorReverse_1"
        Me._chkColorReverse_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkColorReverse_1.Size = New System.Drawing.Size(101, 19)
        Me._chkColorReverse_1.TabIndex = 87
        Me._chkColorReverse_1.Text = "Color Reverse"
		'
		'_SSTab1_TabPage6
		'
        Me._SSTab1_TabPage6.Controls.Add(Me.Frame11)
        Me._SSTab1_TabPage6.Controls.Add(Me.tbTHeight)
        Me._SSTab1_TabPage6.Controls.Add(Me.tbTStart)
        Me._SSTab1_TabPage6.Controls.Add(Me.tbTWidth)
        Me._SSTab1_TabPage6.Controls.Add(Me.tbGHeight)
        Me._SSTab1_TabPage6.Controls.Add(Me.tbGWidth)
        Me._SSTab1_TabPage6.Controls.Add(Me.tbGStart)
        Me._SSTab1_TabPage6.Controls.Add(Me.Frame13)
        Me._SSTab1_TabPage6.Controls.Add(Me.Frame12)
        Me._SSTab1_TabPage6.Controls.Add(Me.Frame10)
        Me._SSTab1_TabPage6.Controls.Add(Me.tbCSGTrigger)
        Me._SSTab1_TabPage6.Controls.Add(Me.Frame6)
        Me._SSTab1_TabPage6.Controls.Add(Me.Frame5)
        Me._SSTab1_TabPage6.Controls.Add(Me.tbCSGIndex)
        Me._SSTab1_TabPage6.Controls.Add(Me.cmdNextCSGTrig)
        Me._SSTab1_TabPage6.Controls.Add(Me.cmdPrevCSGTrig)
        Me._SSTab1_TabPage6.Controls.Add(Me.tbCSGAuxTrigger)
        Me._SSTab1_TabPage6.Controls.Add(Me.fraTrigThree)
        Me._SSTab1_TabPage6.Controls.Add(Me.Label22)
        Me._SSTab1_TabPage6.Controls.Add(Me.Label16)
        Me._SSTab1_TabPage6.Controls.Add(Me.lblTrigString)
        Me._SSTab1_TabPage6.Controls.Add(Me.Label3)
        Me._SSTab1_TabPage6.Controls.Add(Me.lblSGCommon1)
        Me._SSTab1_TabPage6.Controls.Add(Me.lblSGSurround)
        Me._SSTab1_TabPage6.Controls.Add(Me.lblCSGAuxTrigger)
        Me._SSTab1_TabPage6.Location = New System.Drawing.Point(4, 106)
        Me._SSTab1_TabPage6.Name = "_SSTab1_TabPage6"
        Me._SSTab1_TabPage6.Size = New System.Drawing.Size(510, 397)
        Me._SSTab1_TabPage6.TabIndex = 6
        Me._SSTab1_TabPage6.Text = "3. Conditional Surround Graphics"
		'
		'Frame11
		'
        Me.Frame11.BackColor = System.Drawing.SystemColors.Control
        Me.Frame11.Controls.Add(Me.rbCSGMonochrome)
        Me.Frame11.Controls.Add(Me.rbCSGColor)
        Me.Frame11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame11.Location = New System.Drawing.Point(427, 137)
		Me.Frame11.Name = "Frame11"
		Me.Frame11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame11.Size = New System.Drawing.Size(67, 61)
		Me.Frame11.TabIndex = 165
		Me.Frame11.TabStop = False
		Me.Frame11.Text = "Color"
		'
		'rbCSGMonochrome
		'
        Me.rbCSGMonochrome.BackColor = System.Drawing.SystemColors.Control
        Me.rbCSGMonochrome.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbCSGMonochrome.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbCSGMonochrome.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbCSGMonochrome.Location = New System.Drawing.Point(8, 35)
		Me.rbCSGMonochrome.Name = "rbCSGMonochrome"
		Me.rbCSGMonochrome.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbCSGMonochrome.Size = New System.Drawing.Size(51, 18)
		Me.rbCSGMonochrome.TabIndex = 167
		Me.rbCSGMonochrome.TabStop = True
		Me.rbCSGMonochrome.Text = "Black"
		'
		'rbCSGColor
		'
        Me.rbCSGColor.BackColor = System.Drawing.SystemColors.Control
        Me.rbCSGColor.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbCSGColor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbCSGColor.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbCSGColor.Location = New System.Drawing.Point(8, 17)
		Me.rbCSGColor.Name = "rbCSGColor"
		Me.rbCSGColor.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbCSGColor.Size = New System.Drawing.Size(51, 19)
		Me.rbCSGColor.TabIndex = 166
		Me.rbCSGColor.TabStop = True
		Me.rbCSGColor.Text = "Color"
		'
		'tbTHeight
		'
        Me.tbTHeight.AcceptsReturn = True
        Me.tbTHeight.AutoSize = False
        Me.tbTHeight.BackColor = System.Drawing.SystemColors.Window
        Me.tbTHeight.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tbTHeight.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTHeight.ForeColor = System.Drawing.SystemColors.WindowText
		Me.tbTHeight.Location = New System.Drawing.Point(460, 78)
		Me.tbTHeight.MaxLength = 2
		Me.tbTHeight.Name = "tbTHeight"
		Me.tbTHeight.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tbTHeight.Size = New System.Drawing.Size(34, 20)
		Me.tbTHeight.TabIndex = 164
		Me.tbTHeight.Text = ""
		'
		'tbTStart
		'
        Me.tbTStart.AcceptsReturn = True
        Me.tbTStart.AutoSize = False
        Me.tbTStart.BackColor = System.Drawing.SystemColors.Window
        Me.tbTStart.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tbTStart.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTStart.ForeColor = System.Drawing.SystemColors.WindowText
		Me.tbTStart.Location = New System.Drawing.Point(360, 78)
		Me.tbTStart.MaxLength = 2
		Me.tbTStart.Name = "tbTStart"
		Me.tbTStart.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tbTStart.Size = New System.Drawing.Size(34, 20)
		Me.tbTStart.TabIndex = 163
		Me.tbTStart.Text = "0"
		'
		'tbTWidth
		'
        Me.tbTWidth.AcceptsReturn = True
        Me.tbTWidth.AutoSize = False
        Me.tbTWidth.BackColor = System.Drawing.SystemColors.Window
        Me.tbTWidth.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tbTWidth.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTWidth.ForeColor = System.Drawing.SystemColors.WindowText
		Me.tbTWidth.Location = New System.Drawing.Point(407, 78)
		Me.tbTWidth.MaxLength = 2
		Me.tbTWidth.Name = "tbTWidth"
		Me.tbTWidth.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tbTWidth.Size = New System.Drawing.Size(34, 20)
		Me.tbTWidth.TabIndex = 162
		Me.tbTWidth.Text = "44"
		'
		'tbGHeight
		'
        Me.tbGHeight.AcceptsReturn = True
        Me.tbGHeight.AutoSize = False
        Me.tbGHeight.BackColor = System.Drawing.SystemColors.Window
        Me.tbGHeight.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tbGHeight.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbGHeight.ForeColor = System.Drawing.SystemColors.WindowText
		Me.tbGHeight.Location = New System.Drawing.Point(460, 52)
		Me.tbGHeight.MaxLength = 2
		Me.tbGHeight.Name = "tbGHeight"
		Me.tbGHeight.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tbGHeight.Size = New System.Drawing.Size(34, 20)
		Me.tbGHeight.TabIndex = 161
		Me.tbGHeight.Text = ""
		'
		'tbGWidth
		'
        Me.tbGWidth.AcceptsReturn = True
        Me.tbGWidth.AutoSize = False
        Me.tbGWidth.BackColor = System.Drawing.SystemColors.Window
        Me.tbGWidth.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tbGWidth.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbGWidth.ForeColor = System.Drawing.SystemColors.WindowText
		Me.tbGWidth.Location = New System.Drawing.Point(407, 52)
		Me.tbGWidth.MaxLength = 2
		Me.tbGWidth.Name = "tbGWidth"
		Me.tbGWidth.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tbGWidth.Size = New System.Drawing.Size(34, 20)
		Me.tbGWidth.TabIndex = 160
		Me.tbGWidth.Text = "15"
		'
		'tbGStart
		'
        Me.tbGStart.AcceptsReturn = True
        Me.tbGStart.AutoSize = False
        Me.tbGStart.BackColor = System.Drawing.SystemColors.Window
        Me.tbGStart.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tbGStart.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbGStart.ForeColor = System.Drawing.SystemColors.WindowText
		Me.tbGStart.Location = New System.Drawing.Point(360, 52)
		Me.tbGStart.MaxLength = 2
		Me.tbGStart.Name = "tbGStart"
		Me.tbGStart.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tbGStart.Size = New System.Drawing.Size(34, 20)
		Me.tbGStart.TabIndex = 159
		Me.tbGStart.Text = "15"
		'
		'Frame13
		'
        Me.Frame13.BackColor = System.Drawing.SystemColors.Control
        Me.Frame13.Controls.Add(Me.rbCSGTextColor)
        Me.Frame13.Controls.Add(Me.rbCSGTextMonochrome)
        Me.Frame13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame13.Location = New System.Drawing.Point(280, 208)
		Me.Frame13.Name = "Frame13"
		Me.Frame13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame13.Size = New System.Drawing.Size(209, 61)
		Me.Frame13.TabIndex = 156
		Me.Frame13.TabStop = False
		Me.Frame13.Text = "Surrounded Text C&olor"
		'
		'rbCSGTextColor
		'
        Me.rbCSGTextColor.BackColor = System.Drawing.SystemColors.Control
        Me.rbCSGTextColor.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbCSGTextColor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbCSGTextColor.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbCSGTextColor.Location = New System.Drawing.Point(8, 17)
		Me.rbCSGTextColor.Name = "rbCSGTextColor"
		Me.rbCSGTextColor.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbCSGTextColor.Size = New System.Drawing.Size(168, 19)
		Me.rbCSGTextColor.TabIndex = 158
		Me.rbCSGTextColor.TabStop = True
		Me.rbCSGTextColor.Text = "Color"
		'
		'rbCSGTextMonochrome
		'
        Me.rbCSGTextMonochrome.BackColor = System.Drawing.SystemColors.Control
        Me.rbCSGTextMonochrome.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbCSGTextMonochrome.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbCSGTextMonochrome.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbCSGTextMonochrome.Location = New System.Drawing.Point(8, 35)
		Me.rbCSGTextMonochrome.Name = "rbCSGTextMonochrome"
		Me.rbCSGTextMonochrome.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbCSGTextMonochrome.Size = New System.Drawing.Size(168, 18)
		Me.rbCSGTextMonochrome.TabIndex = 157
		Me.rbCSGTextMonochrome.TabStop = True
		Me.rbCSGTextMonochrome.Text = "Black"
		'
		'Frame12
		'
        Me.Frame12.BackColor = System.Drawing.SystemColors.Control
        Me.Frame12.Controls.Add(Me.rbCSGOval)
        Me.Frame12.Controls.Add(Me.rbCSGRectangle)
        Me.Frame12.Controls.Add(Me.rbCSGFreeEllipse)
        Me.Frame12.Controls.Add(Me.rbCSGEllipse)
        Me.Frame12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame12.Location = New System.Drawing.Point(280, 104)
		Me.Frame12.Name = "Frame12"
		Me.Frame12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame12.Size = New System.Drawing.Size(141, 96)
		Me.Frame12.TabIndex = 151
		Me.Frame12.TabStop = False
		Me.Frame12.Text = "Surround Graphic Type"
		'
		'rbCSGOval
		'
        Me.rbCSGOval.BackColor = System.Drawing.SystemColors.Control
        Me.rbCSGOval.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbCSGOval.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbCSGOval.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbCSGOval.Location = New System.Drawing.Point(8, 35)
		Me.rbCSGOval.Name = "rbCSGOval"
		Me.rbCSGOval.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbCSGOval.Size = New System.Drawing.Size(118, 18)
		Me.rbCSGOval.TabIndex = 155
		Me.rbCSGOval.TabStop = True
		Me.rbCSGOval.Text = "Oval"
		'
		'rbCSGRectangle
		'
        Me.rbCSGRectangle.BackColor = System.Drawing.SystemColors.Control
        Me.rbCSGRectangle.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbCSGRectangle.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbCSGRectangle.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbCSGRectangle.Location = New System.Drawing.Point(8, 17)
		Me.rbCSGRectangle.Name = "rbCSGRectangle"
		Me.rbCSGRectangle.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbCSGRectangle.Size = New System.Drawing.Size(118, 19)
		Me.rbCSGRectangle.TabIndex = 154
		Me.rbCSGRectangle.TabStop = True
		Me.rbCSGRectangle.Text = "Rectangle"
		'
		'rbCSGFreeEllipse
		'
        Me.rbCSGFreeEllipse.BackColor = System.Drawing.SystemColors.Control
        Me.rbCSGFreeEllipse.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbCSGFreeEllipse.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbCSGFreeEllipse.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbCSGFreeEllipse.Location = New System.Drawing.Point(8, 69)
		Me.rbCSGFreeEllipse.Name = "rbCSGFreeEllipse"
		Me.rbCSGFreeEllipse.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbCSGFreeEllipse.Size = New System.Drawing.Size(118, 19)
		Me.rbCSGFreeEllipse.TabIndex = 153
		Me.rbCSGFreeEllipse.TabStop = True
		Me.rbCSGFreeEllipse.Text = "Freehand Ellipse"
		'
		'rbCSGEllipse
		'
        Me.rbCSGEllipse.BackColor = System.Drawing.SystemColors.Control
        Me.rbCSGEllipse.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbCSGEllipse.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbCSGEllipse.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbCSGEllipse.Location = New System.Drawing.Point(8, 52)
		Me.rbCSGEllipse.Name = "rbCSGEllipse"
		Me.rbCSGEllipse.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbCSGEllipse.Size = New System.Drawing.Size(118, 18)
		Me.rbCSGEllipse.TabIndex = 152
		Me.rbCSGEllipse.TabStop = True
		Me.rbCSGEllipse.Text = "Ellipse"
		'
		'Frame10
		'
        Me.Frame10.BackColor = System.Drawing.SystemColors.Control
        Me.Frame10.Controls.Add(Me.rbCSGNonReplace)
        Me.Frame10.Controls.Add(Me.rbCSGReplace)
        Me.Frame10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame10.Location = New System.Drawing.Point(7, 208)
		Me.Frame10.Name = "Frame10"
		Me.Frame10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame10.Size = New System.Drawing.Size(267, 61)
		Me.Frame10.TabIndex = 148
		Me.Frame10.TabStop = False
		Me.Frame10.Text = "Behavior"
		'
		'rbCSGNonReplace
		'
        Me.rbCSGNonReplace.BackColor = System.Drawing.SystemColors.Control
        Me.rbCSGNonReplace.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbCSGNonReplace.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbCSGNonReplace.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbCSGNonReplace.Location = New System.Drawing.Point(8, 35)
		Me.rbCSGNonReplace.Name = "rbCSGNonReplace"
		Me.rbCSGNonReplace.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbCSGNonReplace.Size = New System.Drawing.Size(251, 18)
		Me.rbCSGNonReplace.TabIndex = 150
		Me.rbCSGNonReplace.TabStop = True
		Me.rbCSGNonReplace.Text = "Graphic does not replace trigger line"
		'
		'rbCSGReplace
		'
        Me.rbCSGReplace.BackColor = System.Drawing.SystemColors.Control
        Me.rbCSGReplace.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbCSGReplace.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbCSGReplace.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbCSGReplace.Location = New System.Drawing.Point(8, 17)
		Me.rbCSGReplace.Name = "rbCSGReplace"
		Me.rbCSGReplace.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbCSGReplace.Size = New System.Drawing.Size(251, 19)
		Me.rbCSGReplace.TabIndex = 149
		Me.rbCSGReplace.TabStop = True
		Me.rbCSGReplace.Text = "Graphic replaces trigger line"
		'
		'tbCSGTrigger
		'
        Me.tbCSGTrigger.AcceptsReturn = True
        Me.tbCSGTrigger.AutoSize = False
        Me.tbCSGTrigger.BackColor = System.Drawing.SystemColors.Window
        Me.tbCSGTrigger.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tbCSGTrigger.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCSGTrigger.ForeColor = System.Drawing.SystemColors.WindowText
		Me.tbCSGTrigger.Location = New System.Drawing.Point(100, 52)
		Me.tbCSGTrigger.MaxLength = 255
		Me.tbCSGTrigger.Name = "tbCSGTrigger"
		Me.tbCSGTrigger.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tbCSGTrigger.Size = New System.Drawing.Size(160, 20)
		Me.tbCSGTrigger.TabIndex = 147
		Me.tbCSGTrigger.Text = ""
		'
		'Frame6
		'
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me.rbCSGMode1)
        Me.Frame6.Controls.Add(Me.rbCSGMode2)
        Me.Frame6.Controls.Add(Me.rbCSGMode3)
        Me.Frame6.Controls.Add(Me.rbCSGMode4)
        Me.Frame6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame6.Location = New System.Drawing.Point(7, 273)
		Me.Frame6.Name = "Frame6"
		Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame6.Size = New System.Drawing.Size(267, 96)
		Me.Frame6.TabIndex = 142
		Me.Frame6.TabStop = False
		Me.Frame6.Text = "Mode (Printed receipt format or appearance)"
		'
		'rbCSGMode1
		'
        Me.rbCSGMode1.BackColor = System.Drawing.SystemColors.Control
        Me.rbCSGMode1.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbCSGMode1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbCSGMode1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbCSGMode1.Location = New System.Drawing.Point(8, 17)
		Me.rbCSGMode1.Name = "rbCSGMode1"
		Me.rbCSGMode1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbCSGMode1.Size = New System.Drawing.Size(235, 19)
		Me.rbCSGMode1.TabIndex = 146
		Me.rbCSGMode1.TabStop = True
		Me.rbCSGMode1.Text = "1. Pre-surround line, surround line(s)"
		'
		'rbCSGMode2
		'
        Me.rbCSGMode2.BackColor = System.Drawing.SystemColors.Control
        Me.rbCSGMode2.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbCSGMode2.Enabled = False
        Me.rbCSGMode2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbCSGMode2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbCSGMode2.Location = New System.Drawing.Point(8, 35)
		Me.rbCSGMode2.Name = "rbCSGMode2"
		Me.rbCSGMode2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbCSGMode2.Size = New System.Drawing.Size(251, 18)
		Me.rbCSGMode2.TabIndex = 145
		Me.rbCSGMode2.TabStop = True
		Me.rbCSGMode2.Text = "2. Pre-surround line, surr line(s), post-surr line"
		'
		'rbCSGMode3
		'
        Me.rbCSGMode3.BackColor = System.Drawing.SystemColors.Control
        Me.rbCSGMode3.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbCSGMode3.Enabled = False
        Me.rbCSGMode3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbCSGMode3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbCSGMode3.Location = New System.Drawing.Point(8, 52)
		Me.rbCSGMode3.Name = "rbCSGMode3"
		Me.rbCSGMode3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbCSGMode3.Size = New System.Drawing.Size(251, 18)
		Me.rbCSGMode3.TabIndex = 144
		Me.rbCSGMode3.TabStop = True
		Me.rbCSGMode3.Text = "3. Surround line(s), Post-surround line"
		'
		'rbCSGMode4
		'
        Me.rbCSGMode4.BackColor = System.Drawing.SystemColors.Control
        Me.rbCSGMode4.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbCSGMode4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbCSGMode4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbCSGMode4.Location = New System.Drawing.Point(8, 69)
		Me.rbCSGMode4.Name = "rbCSGMode4"
		Me.rbCSGMode4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbCSGMode4.Size = New System.Drawing.Size(160, 19)
		Me.rbCSGMode4.TabIndex = 143
		Me.rbCSGMode4.TabStop = True
		Me.rbCSGMode4.Text = "4. Surround line(s)"
		'
		'Frame5
		'
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.rbCSGTrig4)
        Me.Frame5.Controls.Add(Me.rbCSGTrig3)
        Me.Frame5.Controls.Add(Me.rbCSGTrig2)
        Me.Frame5.Controls.Add(Me.rbCSGTrig1)
        Me.Frame5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame5.Location = New System.Drawing.Point(7, 104)
		Me.Frame5.Name = "Frame5"
		Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame5.Size = New System.Drawing.Size(267, 96)
		Me.Frame5.TabIndex = 137
		Me.Frame5.TabStop = False
		Me.Frame5.Text = "Trigger Type"
		'
		'rbCSGTrig4
		'
        Me.rbCSGTrig4.BackColor = System.Drawing.SystemColors.Control
        Me.rbCSGTrig4.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbCSGTrig4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbCSGTrig4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbCSGTrig4.Location = New System.Drawing.Point(8, 69)
		Me.rbCSGTrig4.Name = "rbCSGTrig4"
		Me.rbCSGTrig4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbCSGTrig4.Size = New System.Drawing.Size(251, 19)
		Me.rbCSGTrig4.TabIndex = 141
		Me.rbCSGTrig4.TabStop = True
		Me.rbCSGTrig4.Text = "4. Trigger types 1 and 2 combined(Aux Trigger)"
		'
		'rbCSGTrig3
		'
        Me.rbCSGTrig3.BackColor = System.Drawing.SystemColors.Control
        Me.rbCSGTrig3.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbCSGTrig3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbCSGTrig3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbCSGTrig3.Location = New System.Drawing.Point(8, 52)
		Me.rbCSGTrig3.Name = "rbCSGTrig3"
		Me.rbCSGTrig3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbCSGTrig3.Size = New System.Drawing.Size(251, 18)
		Me.rbCSGTrig3.TabIndex = 140
		Me.rbCSGTrig3.TabStop = True
		Me.rbCSGTrig3.Text = "3. Trigger is char. attribute for Surrounded text"
		'
		'rbCSGTrig2
		'
        Me.rbCSGTrig2.BackColor = System.Drawing.SystemColors.Control
        Me.rbCSGTrig2.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbCSGTrig2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbCSGTrig2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbCSGTrig2.Location = New System.Drawing.Point(8, 35)
		Me.rbCSGTrig2.Name = "rbCSGTrig2"
		Me.rbCSGTrig2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbCSGTrig2.Size = New System.Drawing.Size(251, 18)
		Me.rbCSGTrig2.TabIndex = 139
		Me.rbCSGTrig2.TabStop = True
		Me.rbCSGTrig2.Text = "2. Trigger is on first line to surround"
		'
		'rbCSGTrig1
		'
        Me.rbCSGTrig1.BackColor = System.Drawing.SystemColors.Control
        Me.rbCSGTrig1.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbCSGTrig1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbCSGTrig1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbCSGTrig1.Location = New System.Drawing.Point(8, 17)
		Me.rbCSGTrig1.Name = "rbCSGTrig1"
		Me.rbCSGTrig1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbCSGTrig1.Size = New System.Drawing.Size(251, 19)
		Me.rbCSGTrig1.TabIndex = 138
		Me.rbCSGTrig1.TabStop = True
		Me.rbCSGTrig1.Text = "1. Trigger is on line above line(s) to Surround"
		'
		'tbCSGIndex
		'
        Me.tbCSGIndex.AcceptsReturn = True
        Me.tbCSGIndex.AutoSize = False
        Me.tbCSGIndex.BackColor = System.Drawing.SystemColors.Control
        Me.tbCSGIndex.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCSGIndex.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tbCSGIndex.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCSGIndex.ForeColor = System.Drawing.SystemColors.WindowText
		Me.tbCSGIndex.Location = New System.Drawing.Point(100, 13)
		Me.tbCSGIndex.MaxLength = 3
		Me.tbCSGIndex.Name = "tbCSGIndex"
        Me.tbCSGIndex.ReadOnly = True
		Me.tbCSGIndex.RightToLeft = System.Windows.Forms.RightToLeft.No
    End Sub
End Class
