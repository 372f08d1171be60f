Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()

        '
        'chkBL8
        '
        Me.chkBL8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBL8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBL8.Location = New System.Drawing.Point(12, 206)
        Me.chkBL8.Name = "chkBL8"
        Me.chkBL8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkBL8.Size = New System.Drawing.Size(264, 18)
        Me.chkBL8.TabIndex = 230
        Me.chkBL8.Text = "Check here to enable automatic bottom logo 9"
        '
        'cmdGetBLFile8
        '
        Me.cmdGetBLFile8.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGetBLFile8.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdGetBLFile8.Enabled = False
        Me.cmdGetBLFile8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGetBLFile8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGetBLFile8.Location = New System.Drawing.Point(293, 233)
        Me.cmdGetBLFile8.Name = "cmdGetBLFile8"
        Me.cmdGetBLFile8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdGetBLFile8.Size = New System.Drawing.Size(52, 19)
        Me.cmdGetBLFile8.TabIndex = 231
        Me.cmdGetBLFile8.Text = "Browse"
        '
        'tbBLFile8
        '
        Me.tbBLFile8.AcceptsReturn = True
        Me.tbBLFile8.AutoSize = False
        Me.tbBLFile8.BackColor = System.Drawing.SystemColors.Window
        Me.tbBLFile8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tbBLFile8.Enabled = False
        Me.tbBLFile8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbBLFile8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbBLFile8.Location = New System.Drawing.Point(12, 232)
        Me.tbBLFile8.MaxLength = 0
        Me.tbBLFile8.Name = "tbBLFile8"
        Me.tbBLFile8.ReadOnly = True
        Me.tbBLFile8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbBLFile8.Size = New System.Drawing.Size(271, 22)
        Me.tbBLFile8.TabIndex = 232
        Me.tbBLFile8.Text = ""
        '
        'imBL7
        '
        Me.imBL7.Cursor = System.Windows.Forms.Cursors.Default
        Me.imBL7.Enabled = False
        Me.imBL7.Location = New System.Drawing.Point(362, 146)
        Me.imBL7.Name = "imBL7"
        Me.imBL7.Size = New System.Drawing.Size(130, 48)
        Me.imBL7.TabIndex = 225
        Me.imBL7.TabStop = False
        '
        'chkBL7
        '
        Me.chkBL7.BackColor = System.Drawing.SystemColors.Control
        Me.chkBL7.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkBL7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBL7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBL7.Location = New System.Drawing.Point(12, 143)
        Me.chkBL7.Name = "chkBL7"
        Me.chkBL7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkBL7.Size = New System.Drawing.Size(264, 19)
        Me.chkBL7.TabIndex = 226
        Me.chkBL7.Text = "Check here to enable automatic bottom logo 8"
        '
        'cmdGetBLFile7
        '
        Me.cmdGetBLFile7.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGetBLFile7.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdGetBLFile7.Enabled = False
        Me.cmdGetBLFile7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGetBLFile7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGetBLFile7.Location = New System.Drawing.Point(293, 171)
        Me.cmdGetBLFile7.Name = "cmdGetBLFile7"
        Me.cmdGetBLFile7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdGetBLFile7.Size = New System.Drawing.Size(52, 18)
        Me.cmdGetBLFile7.TabIndex = 227
        Me.cmdGetBLFile7.Text = "Browse"
        '
        'tbBLFile7
        '
        Me.tbBLFile7.AcceptsReturn = True
        Me.tbBLFile7.AutoSize = False
        Me.tbBLFile7.BackColor = System.Drawing.SystemColors.Window
        Me.tbBLFile7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tbBLFile7.Enabled = False
        Me.tbBLFile7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbBLFile7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbBLFile7.Location = New System.Drawing.Point(12, 170)
        Me.tbBLFile7.MaxLength = 0
        Me.tbBLFile7.Name = "tbBLFile7"
        Me.tbBLFile7.ReadOnly = True
        Me.tbBLFile7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbBLFile7.Size = New System.Drawing.Size(271, 21)
        Me.tbBLFile7.TabIndex = 228
        Me.tbBLFile7.Text = ""
        '
        'imBL6
        '
        Me.imBL6.Cursor = System.Windows.Forms.Cursors.Default
        Me.imBL6.Enabled = False
        Me.imBL6.Location = New System.Drawing.Point(362, 83)
        Me.imBL6.Name = "imBL6"
        Me.imBL6.Size = New System.Drawing.Size(130, 48)
        Me.imBL6.TabIndex = 221
        Me.imBL6.TabStop = False
        '
        'chkBL6
        '
        Me.chkBL6.BackColor = System.Drawing.SystemColors.Control
        Me.chkBL6.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkBL6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBL6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBL6.Location = New System.Drawing.Point(12, 80)
        Me.chkBL6.Name = "chkBL6"
        Me.chkBL6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkBL6.Size = New System.Drawing.Size(264, 18)
        Me.chkBL6.TabIndex = 222
        Me.chkBL6.Text = "Check here to enable automatic bottom logo 7"
        '
        'cmdGetBLFile6
        '
        Me.cmdGetBLFile6.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGetBLFile6.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdGetBLFile6.Enabled = False
        Me.cmdGetBLFile6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGetBLFile6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGetBLFile6.Location = New System.Drawing.Point(293, 107)
        Me.cmdGetBLFile6.Name = "cmdGetBLFile6"
        Me.cmdGetBLFile6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdGetBLFile6.Size = New System.Drawing.Size(52, 19)
        Me.cmdGetBLFile6.TabIndex = 223
        Me.cmdGetBLFile6.Text = "Browse"
        '
        'tbBLFile6
        '
        Me.tbBLFile6.AcceptsReturn = True
        Me.tbBLFile6.AutoSize = False
        Me.tbBLFile6.BackColor = System.Drawing.SystemColors.Window
        Me.tbBLFile6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tbBLFile6.Enabled = False
        Me.tbBLFile6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbBLFile6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbBLFile6.Location = New System.Drawing.Point(12, 106)
        Me.tbBLFile6.MaxLength = 0
        Me.tbBLFile6.Name = "tbBLFile6"
        Me.tbBLFile6.ReadOnly = True
        Me.tbBLFile6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbBLFile6.Size = New System.Drawing.Size(271, 22)
        Me.tbBLFile6.TabIndex = 224
        Me.tbBLFile6.Text = ""
        '
        'imBL5
        '
        Me.imBL5.Cursor = System.Windows.Forms.Cursors.Default
        Me.imBL5.Enabled = False
        Me.imBL5.Location = New System.Drawing.Point(363, 20)
        Me.imBL5.Name = "imBL5"
        Me.imBL5.Size = New System.Drawing.Size(130, 47)
        Me.imBL5.TabIndex = 215
        Me.imBL5.TabStop = False
        '
        'chkBL5
        '
        Me.chkBL5.BackColor = System.Drawing.SystemColors.Control
        Me.chkBL5.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkBL5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBL5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBL5.Location = New System.Drawing.Point(13, 16)
        Me.chkBL5.Name = "chkBL5"
        Me.chkBL5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkBL5.Size = New System.Drawing.Size(264, 19)
        Me.chkBL5.TabIndex = 218
        Me.chkBL5.Text = "Check here to enable automatic bottom logo 6"
        '
        'cmdGetBLFile5
        '
        Me.cmdGetBLFile5.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGetBLFile5.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdGetBLFile5.Enabled = False
        Me.cmdGetBLFile5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGetBLFile5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGetBLFile5.Location = New System.Drawing.Point(294, 44)
        Me.cmdGetBLFile5.Name = "cmdGetBLFile5"
        Me.cmdGetBLFile5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdGetBLFile5.Size = New System.Drawing.Size(52, 19)
        Me.cmdGetBLFile5.TabIndex = 219
        Me.cmdGetBLFile5.Text = "Browse"
        '
        'tbBLFile5
        '
        Me.tbBLFile5.AcceptsReturn = True
        Me.tbBLFile5.AutoSize = False
        Me.tbBLFile5.BackColor = System.Drawing.SystemColors.Window
        Me.tbBLFile5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tbBLFile5.Enabled = False
        Me.tbBLFile5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbBLFile5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbBLFile5.Location = New System.Drawing.Point(13, 43)
        Me.tbBLFile5.MaxLength = 0
        Me.tbBLFile5.Name = "tbBLFile5"
        Me.tbBLFile5.ReadOnly = True
        Me.tbBLFile5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbBLFile5.Size = New System.Drawing.Size(271, 21)
        Me.tbBLFile5.TabIndex = 220
        Me.tbBLFile5.Text = ""
        '
        '_SSTab1_TabPage5
        '
        Me._SSTab1_TabPage5.Controls.Add(Me.Line1)
        Me._SSTab1_TabPage5.Controls.Add(Me._imTo_1)
        Me._SSTab1_TabPage5.Controls.Add(Me._imFrom_1)
        Me._SSTab1_TabPage5.Controls.Add(Me.Label8)
        Me._SSTab1_TabPage5.Controls.Add(Me.Label7)
        Me._SSTab1_TabPage5.Controls.Add(Me._imTo_0)
        Me._SSTab1_TabPage5.Controls.Add(Me._imFrom_0)
        Me._SSTab1_TabPage5.Controls.Add(Me.Label6)
        Me._SSTab1_TabPage5.Controls.Add(Me.Label5)
        Me._SSTab1_TabPage5.Controls.Add(Me._chkReverseSub_0)
        Me._SSTab1_TabPage5.Controls.Add(Me._chkDblWideSub_0)
        Me._SSTab1_TabPage5.Controls.Add(Me._chkColorReverseSub_0)
        Me._SSTab1_TabPage5.Controls.Add(Me._chkColorReverseSub_1)
        Me._SSTab1_TabPage5.Controls.Add(Me._chkColorSub_1)
        Me._SSTab1_TabPage5.Controls.Add(Me._chkCompressedSub_1)
        Me._SSTab1_TabPage5.Controls.Add(Me._chkDblWideSub_1)
        Me._SSTab1_TabPage5.Controls.Add(Me._chkDblHighSub_1)
        Me._SSTab1_TabPage5.Controls.Add(Me._chkUnderlineSub_1)
        Me._SSTab1_TabPage5.Controls.Add(Me._chkReverseSub_1)
        Me._SSTab1_TabPage5.Controls.Add(Me._chkItalicSub_1)
        Me._SSTab1_TabPage5.Controls.Add(Me._chkBoldSub_1)
        Me._SSTab1_TabPage5.Controls.Add(Me._chkCompressed_1)
        Me._SSTab1_TabPage5.Controls.Add(Me._chkDblWide_1)
        Me._SSTab1_TabPage5.Controls.Add(Me._chkDblHigh_1)
        Me._SSTab1_TabPage5.Controls.Add(Me._chkUnderline_1)
        Me._SSTab1_TabPage5.Controls.Add(Me._chkReverse_1)
        Me._SSTab1_TabPage5.Controls.Add(Me._chkItalic_1)
        Me._SSTab1_TabPage5.Controls.Add(Me._chkBold_1)
        Me._SSTab1_TabPage5.Controls.Add(Me._chkBold_0)
        Me._SSTab1_TabPage5.Controls.Add(Me._chkItalic_0)
        Me._SSTab1_TabPage5.Controls.Add(Me._chkReverse_0)
        Me._SSTab1_TabPage5.Controls.Add(Me._chkUnderline_0)
        Me._SSTab1_TabPage5.Controls.Add(Me._chkDblHigh_0)
        Me._SSTab1_TabPage5.Controls.Add(Me._chkDblWide_0)
        Me._SSTab1_TabPage5.Controls.Add(Me._chkCompressed_0)
        Me._SSTab1_TabPage5.Controls.Add(Me._chkBoldSub_0)
        Me._SSTab1_TabPage5.Controls.Add(Me._chkItalicSub_0)
        Me._SSTab1_TabPage5.Controls.Add(Me._chkUnderlineSub_0)
        Me._SSTab1_TabPage5.Controls.Add(Me._chkDblHighSub_0)
        Me._SSTab1_TabPage5.Controls.Add(Me._chkCompressedSub_0)
        Me._SSTab1_TabPage5.Controls.Add(Me._chkColorSub_0)
        Me._SSTab1_TabPage5.Controls.Add(Me._chkColor_0)
        Me._SSTab1_TabPage5.Controls.Add(Me._chkColor_1)
        Me._SSTab1_TabPage5.Controls.Add(Me._chkColorReverse_0)
        Me._SSTab1_TabPage5.Controls.Add(Me._chkColorReverse_1)
        Me._SSTab1_TabPage5.Location = New System.Drawing.Point(4, 106)
        Me._SSTab1_TabPage5.Name = "_SSTab1_TabPage5"
        Me._SSTab1_TabPage5.Size = New System.Drawing.Size(510, 397)
        Me._SSTab1_TabPage5.TabIndex = 5
        Me._SSTab1_TabPage5.Text = "2. Text Attribute Substitution"
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line1.Location = New System.Drawing.Point(-78000, 3900)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(7525, 1)
        Me.Line1.TabIndex = 0
        '
        '_imTo_1
        '
        Me._imTo_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.imTo.SetIndex(Me._imTo_1, CType(1, Short))
        Me._imTo_1.Location = New System.Drawing.Point(307, 325)
        Me._imTo_1.Name = "_imTo_1"
        Me._imTo_1.Size = New System.Drawing.Size(102, 19)
        Me._imTo_1.TabIndex = 1
        Me._imTo_1.TabStop = False
        '
        '_imFrom_1
        '
        Me._imFrom_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.imFrom.SetIndex(Me._imFrom_1, CType(1, Short))
        Me._imFrom_1.Location = New System.Drawing.Point(307, 247)
        Me._imFrom_1.Name = "_imFrom_1"
        Me._imFrom_1.Size = New System.Drawing.Size(102, 19)
        Me._imFrom_1.TabIndex = 2
        Me._imFrom_1.TabStop = False
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 13.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(17, 280)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(93, 28)
        Me.Label8.TabIndex = 192
        Me.Label8.Text = "To..."
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 13.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(17, 202)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(93, 28)
        Me.Label7.TabIndex = 193
        Me.Label7.Text = "From..."
        '
        '_imTo_0
        '
        Me._imTo_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.imTo.SetIndex(Me._imTo_0, CType(0, Short))
        Me._imTo_0.Location = New System.Drawing.Point(308, 138)
        Me._imTo_0.Name = "_imTo_0"
        Me._imTo_0.Size = New System.Drawing.Size(102, 19)
        Me._imTo_0.TabIndex = 194
        Me._imTo_0.TabStop = False
        '
        '_imFrom_0
        '
        Me._imFrom_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.imFrom.SetIndex(Me._imFrom_0, CType(0, Short))
        Me._imFrom_0.Location = New System.Drawing.Point(308, 60)
        Me._imFrom_0.Name = "_imFrom_0"
        Me._imFrom_0.Size = New System.Drawing.Size(102, 19)
        Me._imFrom_0.TabIndex = 195
        Me._imFrom_0.TabStop = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 13.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(17, 15)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(94, 28)
        Me.Label6.TabIndex = 194
        Me.Label6.Text = "From..."
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 13.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(17, 93)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(94, 28)
        Me.Label5.TabIndex = 195
        Me.Label5.Text = "To..."
        '
        '_chkReverseSub_0
        '
        Me._chkReverseSub_0.BackColor = System.Drawing.SystemColors.Control
        Me._chkReverseSub_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkReverseSub_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkReverseSub_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkReverseSub.SetIndex(Me._chkReverseSub_0, CType(0, Short))
        Me._chkReverseSub_0.Location = New System.Drawing.Point(184, 137)
        Me._chkReverseSub_0.Name = "_chkReverseSub_0"
        Me._chkReverseSub_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkReverseSub_0.Size = New System.Drawing.Size(101, 17)
        Me._chkReverseSub_0.TabIndex = 52
        Me._chkReverseSub_0.Text = "Reverse Video"
        '
        '_chkDblWideSub_0
        '
        Me._chkDblWideSub_0.BackColor = System.Drawing.SystemColors.Control
        Me._chkDblWideSub_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkDblWideSub_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkDblWideSub_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDblWideSub.SetIndex(Me._chkDblWideSub_0, CType(0, Short))
        Me._chkDblWideSub_0.Location = New System.Drawing.Point(184, 119)
        Me._chkDblWideSub_0.Name = "_chkDblWideSub_0"
        Me._chkDblWideSub_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkDblWideSub_0.Size = New System.Drawing.Size(93, 18)
        Me._chkDblWideSub_0.TabIndex = 53
        Me._chkDblWideSub_0.Text = "Double Wide"
        '
        '_chkColorReverseSub_0
        '
        Me._chkColorReverseSub_0.BackColor = System.Drawing.SystemColors.Control
        Me._chkColorReverseSub_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkColorReverseSub_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkColorReverseSub_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkColorReverseSub.SetIndex(Me._chkColorReverseSub_0, CType(0, Short))
        Me._chkColorReverseSub_0.Location = New System.Drawing.Point(184, 154)
        Me._chkColorReverseSub_0.Name = "_chkColorReverseSub_0"
        Me._chkColorReverseSub_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkColorReverseSub_0.Size = New System.Drawing.Size(93, 18)
        Me._chkColorReverseSub_0.TabIndex = 54
        Me._chkColorReverseSub_0.Text = "Color Reverse"
        '
        '_chkColorReverseSub_1
        '
        Me._chkColorReverseSub_1.BackColor = System.Drawing.SystemColors.Control
        Me._chkColorReverseSub_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkColorReverseSub_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkColorReverseSub_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkColorReverseSub.SetIndex(Me._chkColorReverseSub_1, CType(1, Short))
        Me._chkColorReverseSub_1.Location = New System.Drawing.Point(183, 340)
        Me._chkColorReverseSub_1.Name = "_chkColorReverseSub_1"
        Me._chkColorReverseSub_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkColorReverseSub_1.Size = New System.Drawing.Size(93, 19)
        Me._chkColorReverseSub_1.TabIndex = 55
        Me._chkColorReverseSub_1.Text = "Color Reverse"
        '
        '_chkColorSub_1
        '
        Me._chkColorSub_1.BackColor = System.Drawing.SystemColors.Control
        Me._chkColorSub_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkColorSub_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkColorSub_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkColorSub.SetIndex(Me._chkColorSub_1, CType(1, Short))
        Me._chkColorSub_1.Location = New System.Drawing.Point(17, 306)
        Me._chkColorSub_1.Name = "_chkColorSub_1"
        Me._chkColorSub_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkColorSub_1.Size = New System.Drawing.Size(50, 18)
        Me._chkColorSub_1.TabIndex = 56
        Me._chkColorSub_1.Text = "Color"
        '
        '_chkCompressedSub_1
        '
        Me._chkCompressedSub_1.BackColor = System.Drawing.SystemColors.Control
        Me._chkCompressedSub_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkCompressedSub_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkCompressedSub_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCompressedSub.SetIndex(Me._chkCompressedSub_1, CType(1, Short))
        Me._chkCompressedSub_1.Location = New System.Drawing.Point(75, 323)
        Me._chkCompressedSub_1.Name = "_chkCompressedSub_1"
        Me._chkCompressedSub_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkCompressedSub_1.Size = New System.Drawing.Size(101, 18)
        Me._chkCompressedSub_1.TabIndex = 57
        Me._chkCompressedSub_1.Text = "Compressed"
        '
        '_chkDblWideSub_1
        '
        Me._chkDblWideSub_1.BackColor = System.Drawing.SystemColors.Control
        Me._chkDblWideSub_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkDblWideSub_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkDblWideSub_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDblWideSub.SetIndex(Me._chkDblWideSub_1, CType(1, Short))
        Me._chkDblWideSub_1.Location = New System.Drawing.Point(183, 306)
        Me._chkDblWideSub_1.Name = "_chkDblWideSub_1"
        Me._chkDblWideSub_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkDblWideSub_1.Size = New System.Drawing.Size(93, 18)
        Me._chkDblWideSub_1.TabIndex = 58
        Me._chkDblWideSub_1.Text = "Double Wide"
        '
        '_chkDblHighSub_1
        '
        Me._chkDblHighSub_1.BackColor = System.Drawing.SystemColors.Control
        Me._chkDblHighSub_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkDblHighSub_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkDblHighSub_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDblHighSub.SetIndex(Me._chkDblHighSub_1, CType(1, Short))
        Me._chkDblHighSub_1.Location = New System.Drawing.Point(75, 340)
        Me._chkDblHighSub_1.Name = "_chkDblHighSub_1"
        Me._chkDblHighSub_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkDblHighSub_1.Size = New System.Drawing.Size(101, 19)
        Me._chkDblHighSub_1.TabIndex = 59
        Me._chkDblHighSub_1.Text = "Double High"
        '
        '_chkUnderlineSub_1
        '
        Me._chkUnderlineSub_1.BackColor = System.Drawing.SystemColors.Control
        Me._chkUnderlineSub_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkUnderlineSub_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkUnderlineSub_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUnderlineSub.SetIndex(Me._chkUnderlineSub_1, CType(1, Short))
        Me._chkUnderlineSub_1.Location = New System.Drawing.Point(75, 306)
        Me._chkUnderlineSub_1.Name = "_chkUnderlineSub_1"
        Me._chkUnderlineSub_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkUnderlineSub_1.Size = New System.Drawing.Size(101, 18)
        Me._chkUnderlineSub_1.TabIndex = 60
        Me._chkUnderlineSub_1.Text = "Underline"
        '
        '_chkReverseSub_1
        '
        Me._chkReverseSub_1.BackColor = System.Drawing.SystemColors.Control
        Me._chkReverseSub_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkReverseSub_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkReverseSub_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkReverseSub.SetIndex(Me._chkReverseSub_1, CType(1, Short))
        Me._chkReverseSub_1.Location = New System.Drawing.Point(183, 323)
        Me._chkReverseSub_1.Name = "_chkReverseSub_1"
        Me._chkReverseSub_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkReverseSub_1.Size = New System.Drawing.Size(101, 18)
        Me._chkReverseSub_1.TabIndex = 61
        Me._chkReverseSub_1.Text = "Reverse Video"
        '
        '_chkItalicSub_1
        '
        Me._chkItalicSub_1.BackColor = System.Drawing.SystemColors.Control
        Me._chkItalicSub_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkItalicSub_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkItalicSub_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkItalicSub.SetIndex(Me._chkItalicSub_1, CType(1, Short))
        Me._chkItalicSub_1.Location = New System.Drawing.Point(17, 340)
        Me._chkItalicSub_1.Name = "_chkItalicSub_1"
        Me._chkItalicSub_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkItalicSub_1.Size = New System.Drawing.Size(50, 19)
        Me._chkItalicSub_1.TabIndex = 62
        Me._chkItalicSub_1.Text = "Italic"
        '
        '_chkBoldSub_1
        '
        Me._chkBoldSub_1.BackColor = System.Drawing.SystemColors.Control
        Me._chkBoldSub_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkBoldSub_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkBoldSub_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBoldSub.SetIndex(Me._chkBoldSub_1, CType(1, Short))
        Me._chkBoldSub_1.Location = New System.Drawing.Point(17, 323)
        Me._chkBoldSub_1.Name = "_chkBoldSub_1"
        Me._chkBoldSub_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkBoldSub_1.Size = New System.Drawing.Size(50, 18)
        Me._chkBoldSub_1.TabIndex = 63
        Me._chkBoldSub_1.Text = "Bold"
        '
        '_chkCompressed_1
        '
        Me._chkCompressed_1.BackColor = System.Drawing.SystemColors.Control
        Me._chkCompressed_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkCompressed_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkCompressed_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCompressed.SetIndex(Me._chkCompressed_1, CType(1, Short))
        Me._chkCompressed_1.Location = New System.Drawing.Point(75, 245)
        Me._chkCompressed_1.Name = "_chkCompressed_1"
        Me._chkCompressed_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkCompressed_1.Size = New System.Drawing.Size(101, 18)
        Me._chkCompressed_1.TabIndex = 64
        Me._chkCompressed_1.Text = "Compressed"
        '
        '_chkDblWide_1
        '
        Me._chkDblWide_1.BackColor = System.Drawing.SystemColors.Control
        Me._chkDblWide_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkDblWide_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkDblWide_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDblWide.SetIndex(Me._chkDblWide_1, CType(1, Short))
        Me._chkDblWide_1.Location = New System.Drawing.Point(183, 228)
        Me._chkDblWide_1.Name = "_chkDblWide_1"
        Me._chkDblWide_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkDblWide_1.Size = New System.Drawing.Size(93, 18)
        Me._chkDblWide_1.TabIndex = 65
        Me._chkDblWide_1.Text = "Double Wide"
        '
        '_chkDblHigh_1
        '
        Me._chkDblHigh_1.BackColor = System.Drawing.SystemColors.Control
        Me._chkDblHigh_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkDblHigh_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkDblHigh_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDblHigh.SetIndex(Me._chkDblHigh_1, CType(1, Short))
        Me._chkDblHigh_1.Location = New System.Drawing.Point(75, 262)
        Me._chkDblHigh_1.Name = "_chkDblHigh_1"
        Me._chkDblHigh_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkDblHigh_1.Size = New System.Drawing.Size(92, 19)
        Me._chkDblHigh_1.TabIndex = 66
        Me._chkDblHigh_1.Text = "Double High"
        '
        '_chkUnderline_1
        '
        Me._chkUnderline_1.BackColor = System.Drawing.SystemColors.Control
        Me._chkUnderline_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkUnderline_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkUnderline_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUnderline.SetIndex(Me._chkUnderline_1, CType(1, Short))
        Me._chkUnderline_1.Location = New System.Drawing.Point(75, 228)
        Me._chkUnderline_1.Name = "_chkUnderline_1"
        Me._chkUnderline_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkUnderline_1.Size = New System.Drawing.Size(101, 18)
        Me._chkUnderline_1.TabIndex = 67
        Me._chkUnderline_1.Text = "Underline"
        '
        '_chkReverse_1
        '
        Me._chkReverse_1.BackColor = System.Drawing.SystemColors.Control
        Me._chkReverse_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkReverse_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkReverse_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkReverse.SetIndex(Me._chkReverse_1, CType(1, Short))
        Me._chkReverse_1.Location = New System.Drawing.Point(183, 245)
        Me._chkReverse_1.Name = "_chkReverse_1"
        Me._chkReverse_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkReverse_1.Size = New System.Drawing.Size(101, 18)
        Me._chkReverse_1.TabIndex = 68
        Me._chkReverse_1.Text = "Reverse Video"
        '
        '_chkItalic_1
        '
        Me._chkItalic_1.BackColor = System.Drawing.SystemColors.Control
        Me._chkItalic_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkItalic_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkItalic_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkItalic.SetIndex(Me._chkItalic_1, CType(1, Short))
        Me._chkItalic_1.Location = New System.Drawing.Point(17, 262)
        Me._chkItalic_1.Name = "_chkItalic_1"
        Me._chkItalic_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkItalic_1.Size = New System.Drawing.Size(50, 19)
        Me._chkItalic_1.TabIndex = 69
        Me._chkItalic_1.Text = "Italic"
        '
        '_chkBold_1
        '
        Me._chkBold_1.BackColor = System.Drawing.SystemColors.Control
        Me._chkBold_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkBold_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkBold_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBold.SetIndex(Me._chkBold_1, CType(1, Short))
        Me._chkBold_1.Location = New System.Drawing.Point(17, 245)
        Me._chkBold_1.Name = "_chkBold_1"
        Me._chkBold_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkBold_1.Size = New System.Drawing.Size(50, 18)
        Me._chkBold_1.TabIndex = 70
        Me._chkBold_1.Text = "Bold"
        '
        '_chkBold_0
        '
        Me._chkBold_0.BackColor = System.Drawing.SystemColors.Control
        Me._chkBold_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkBold_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkBold_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBold.SetIndex(Me._chkBold_0, CType(0, Short))
        Me._chkBold_0.Location = New System.Drawing.Point(17, 59)
        Me._chkBold_0.Name = "_chkBold_0"
        Me._chkBold_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkBold_0.Size = New System.Drawing.Size(51, 17)
        Me._chkBold_0.TabIndex = 71
        Me._chkBold_0.Text = "Bold"
        '
        '_chkItalic_0
        '
        Me._chkItalic_0.BackColor = System.Drawing.SystemColors.Control
        Me._chkItalic_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkItalic_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkItalic_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkItalic.SetIndex(Me._chkItalic_0, CType(0, Short))
        Me._chkItalic_0.Location = New System.Drawing.Point(17, 76)
        Me._chkItalic_0.Name = "_chkItalic_0"
        Me._chkItalic_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkItalic_0.Size = New System.Drawing.Size(51, 18)
        Me._chkItalic_0.TabIndex = 72
        Me._chkItalic_0.Text = "Italic"
        '
        '_chkReverse_0
        '
        Me._chkReverse_0.BackColor = System.Drawing.SystemColors.Control
        Me._chkReverse_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkReverse_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkReverse_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkReverse.SetIndex(Me._chkReverse_0, CType(0, Short))
        Me._chkReverse_0.Location = New System.Drawing.Point(184, 59)
        Me._chkReverse_0.Name = "_chkReverse_0"
        Me._chkReverse_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkReverse_0.Size = New System.Drawing.Size(101, 17)
        Me._chkReverse_0.TabIndex = 73
        Me._chkReverse_0.Text = "Reverse Video"
        '
        '_chkUnderline_0
        '
        Me._chkUnderline_0.BackColor = System.Drawing.SystemColors.Control
        Me._chkUnderline_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkUnderline_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkUnderline_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUnderline.SetIndex(Me._chkUnderline_0, CType(0, Short))
        Me._chkUnderline_0.Location = New System.Drawing.Point(76, 41)
        Me._chkUnderline_0.Name = "_chkUnderline_0"
        Me._chkUnderline_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkUnderline_0.Size = New System.Drawing.Size(101, 18)
        Me._chkUnderline_0.TabIndex = 74
        Me._chkUnderline_0.Text = "Underline"
        '
        '_chkDblHigh_0
        '
        Me._chkDblHigh_0.BackColor = System.Drawing.SystemColors.Control
        Me._chkDblHigh_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkDblHigh_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkDblHigh_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDblHigh.SetIndex(Me._chkDblHigh_0, CType(0, Short))
    End Sub
End Class
