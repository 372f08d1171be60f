Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility

Imports System.IO

Imports System.Drawing.Printing
Imports System.ComponentModel
Imports System.Security.Permissions

Imports System.Drawing.Design
Imports System.Windows.Forms.Design
Imports System.Data.SqlClient

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    '**************************************************************************
    'DESC: Initialize component part 8 and all it's controls.
    '**************************************************************************
    <System.Diagnostics.DebuggerStepThrough()> Private  Sub InitializeComponentPart8()

        Me.lblSliderLight.Size = New System.Drawing.Size(35, 19)
        Me.lblSliderLight.TabIndex = 185
        Me.lblSliderLight.Text = "Light"
        Me.lblSliderDark.BackColor = System.Drawing.SystemColors.Control
        Me.lblSliderDark.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSliderDark.Enabled = False
        Me.lblSliderDark.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSliderDark.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSliderDark.Location = New System.Drawing.Point(27, 321)
        Me.lblSliderDark.Name = "lblSliderDark"
        Me.lblSliderDark.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSliderDark.Size = New System.Drawing.Size(35, 19)
        Me.lblSliderDark.TabIndex = 186
        Me.lblSliderDark.Text = "Dark"
        Me.lblSlider.BackColor = System.Drawing.SystemColors.Control
        Me.lblSlider.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSlider.Enabled = False
        Me.lblSlider.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSlider.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSlider.Location = New System.Drawing.Point(80, 299)
        Me.lblSlider.Name = "lblSlider"
        Me.lblSlider.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSlider.Size = New System.Drawing.Size(88, 19)
        Me.lblSlider.TabIndex = 187
        Me.lblSlider.Text = "Shading Value"
        Me.imWM.Cursor = System.Windows.Forms.Cursors.Default
        Me.imWM.Enabled = False
        Me.imWM.Location = New System.Drawing.Point(334, 158)
        Me.imWM.Name = "imWM"
        Me.imWM.Size = New System.Drawing.Size(151, 52)
        Me.imWM.TabIndex = 188
        Me.imWM.TabStop = False
        Me.imRL.Cursor = System.Windows.Forms.Cursors.Default
        Me.imRL.Enabled = False
        Me.imRL.Location = New System.Drawing.Point(340, 85)
        Me.imRL.Name = "imRL"
        Me.imRL.Size = New System.Drawing.Size(143, 51)
        Me.imRL.TabIndex = 190
        Me.imRL.TabStop = False
        Me.imTL.Cursor = System.Windows.Forms.Cursors.Default
        Me.imTL.Enabled = False
        Me.imTL.Location = New System.Drawing.Point(340, 20)
        Me.imTL.Name = "imTL"
        Me.imTL.Size = New System.Drawing.Size(143, 51)
        Me.imTL.TabIndex = 191
        Me.imTL.TabStop = False
        Me.chkDebug.BackColor = System.Drawing.SystemColors.Control
        Me.chkDebug.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDebug.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDebug.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDebug.Location = New System.Drawing.Point(21, 367)
        Me.chkDebug.Name = "chkDebug"
        Me.chkDebug.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkDebug.Size = New System.Drawing.Size(76, 19)
        Me.chkDebug.TabIndex = 1
        Me.chkDebug.Text = "Debug"
        Me.chkDebug.Visible = False
        Me.cmdGetWMFile.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGetWMFile.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdGetWMFile.Enabled = False
        Me.cmdGetWMFile.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGetWMFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGetWMFile.Location = New System.Drawing.Point(273, 155)
        Me.cmdGetWMFile.Name = "cmdGetWMFile"
        Me.cmdGetWMFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdGetWMFile.Size = New System.Drawing.Size(52, 18)
        Me.cmdGetWMFile.TabIndex = 3
        Me.cmdGetWMFile.Text = "Browse"
        Me.tbWMFile.AcceptsReturn = True
        Me.tbWMFile.AutoSize = False
        Me.tbWMFile.BackColor = System.Drawing.SystemColors.Window
        Me.tbWMFile.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tbWMFile.Enabled = False
        Me.tbWMFile.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbWMFile.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbWMFile.Location = New System.Drawing.Point(32, 182)
        Me.tbWMFile.MaxLength = 0
        Me.tbWMFile.Name = "tbWMFile"
        Me.tbWMFile.ReadOnly = True
        Me.tbWMFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbWMFile.Size = New System.Drawing.Size(293, 20)
        Me.tbWMFile.TabIndex = 4
        Me.tbWMFile.Text = ""
        Me.chkWM.BackColor = System.Drawing.SystemColors.Control
        Me.chkWM.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkWM.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkWM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkWM.Location = New System.Drawing.Point(13, 155)
        Me.chkWM.Name = "chkWM"
        Me.chkWM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkWM.Size = New System.Drawing.Size(244, 19)
        Me.chkWM.TabIndex = 5
        Me.chkWM.Text = "Check here to enable automatic Watermark"
        Me.cmdGetRLFile.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGetRLFile.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdGetRLFile.Enabled = False
        Me.cmdGetRLFile.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGetRLFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGetRLFile.Location = New System.Drawing.Point(273, 85)
        Me.cmdGetRLFile.Name = "cmdGetRLFile"
        Me.cmdGetRLFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdGetRLFile.Size = New System.Drawing.Size(52, 18)
        Me.cmdGetRLFile.TabIndex = 9
        Me.cmdGetRLFile.Text = "Browse"
        Me.tbRLFile.AcceptsReturn = True
        Me.tbRLFile.AutoSize = False
        Me.tbRLFile.BackColor = System.Drawing.SystemColors.Window
        Me.tbRLFile.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tbRLFile.Enabled = False
        Me.tbRLFile.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbRLFile.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbRLFile.Location = New System.Drawing.Point(33, 111)
        Me.tbRLFile.MaxLength = 0
        Me.tbRLFile.Name = "tbRLFile"
        Me.tbRLFile.ReadOnly = True
        Me.tbRLFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbRLFile.Size = New System.Drawing.Size(294, 21)
        Me.tbRLFile.TabIndex = 10
        Me.tbRLFile.Text = ""
        Me.chkMM.BackColor = System.Drawing.SystemColors.Control
        Me.chkMM.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMM.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMM.Location = New System.Drawing.Point(13, 85)
        Me.chkMM.Name = "chkMM"
        Me.chkMM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMM.Size = New System.Drawing.Size(244, 19)
        Me.chkMM.TabIndex = 11
        Me.chkMM.Text = "Check to enable automatic margin message"
        Me.cmdGetTLFile.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGetTLFile.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdGetTLFile.Enabled = False
        Me.cmdGetTLFile.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGetTLFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGetTLFile.Location = New System.Drawing.Point(273, 20)
        Me.cmdGetTLFile.Name = "cmdGetTLFile"
        Me.cmdGetTLFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdGetTLFile.Size = New System.Drawing.Size(52, 18)
        Me.cmdGetTLFile.TabIndex = 12
        Me.cmdGetTLFile.Text = "Browse"
        Me.tbTLFile.AcceptsReturn = True
        Me.tbTLFile.AutoSize = False
        Me.tbTLFile.BackColor = System.Drawing.SystemColors.Window
        Me.tbTLFile.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tbTLFile.Enabled = False
        Me.tbTLFile.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbTLFile.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbTLFile.Location = New System.Drawing.Point(33, 39)
        Me.tbTLFile.MaxLength = 0
        Me.tbTLFile.Name = "tbTLFile"
        Me.tbTLFile.ReadOnly = True
        Me.tbTLFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbTLFile.Size = New System.Drawing.Size(294, 20)
        Me.tbTLFile.TabIndex = 13
        Me.tbTLFile.Text = ""
        Me.chkTL.BackColor = System.Drawing.SystemColors.Control
        Me.chkTL.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkTL.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTL.Location = New System.Drawing.Point(13, 20)
        Me.chkTL.Name = "chkTL"
        Me.chkTL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkTL.Size = New System.Drawing.Size(235, 18)
        Me.chkTL.TabIndex = 14
        Me.chkTL.Text = "Check to enable automatic top logo"
        Me.btnConvertLogo.BackColor = System.Drawing.SystemColors.Control
        Me.btnConvertLogo.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnConvertLogo.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConvertLogo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnConvertLogo.Location = New System.Drawing.Point(262, 358)
        Me.btnConvertLogo.Name = "btnConvertLogo"
        Me.btnConvertLogo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnConvertLogo.Size = New System.Drawing.Size(110, 37)
        Me.btnConvertLogo.TabIndex = 51
        Me.btnConvertLogo.Text = "Bitmap Conversion     Tool"
        Me.cmdLegacyAdvanced.BackColor = System.Drawing.SystemColors.Control
        Me.cmdLegacyAdvanced.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdLegacyAdvanced.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLegacyAdvanced.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLegacyAdvanced.Location = New System.Drawing.Point(379, 358)
        Me.cmdLegacyAdvanced.Name = "cmdLegacyAdvanced"
        Me.cmdLegacyAdvanced.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdLegacyAdvanced.Size = New System.Drawing.Size(110, 37)
        Me.cmdLegacyAdvanced.TabIndex = 88
        Me.cmdLegacyAdvanced.Text = "Advanced..."
        Me._SSTab1_TabPage8.Controls.Add(Me.btnConvertLogoTab2)
        Me._SSTab1_TabPage8.Controls.Add(Me.cmdLegacyAdvancedTab2)
        Me._SSTab1_TabPage8.Controls.Add(Me.imBL4)
        Me._SSTab1_TabPage8.Controls.Add(Me.chkBL4)
        Me._SSTab1_TabPage8.Controls.Add(Me.cmdGetBLFile4)
        Me._SSTab1_TabPage8.Controls.Add(Me.tbBLFile4)
        Me._SSTab1_TabPage8.Controls.Add(Me.imBL3)
        Me._SSTab1_TabPage8.Controls.Add(Me.chkBL3)
        Me._SSTab1_TabPage8.Controls.Add(Me.cmdGetBLFile3)
        Me._SSTab1_TabPage8.Controls.Add(Me.tbBLFile3)
        Me._SSTab1_TabPage8.Controls.Add(Me.imBL2)
        Me._SSTab1_TabPage8.Controls.Add(Me.chkBL2)
        Me._SSTab1_TabPage8.Controls.Add(Me.cmdGetBLFile2)
        Me._SSTab1_TabPage8.Controls.Add(Me.tbBLFile2)
        Me._SSTab1_TabPage8.Controls.Add(Me.imBL1)
        Me._SSTab1_TabPage8.Controls.Add(Me.chkBL1)
        Me._SSTab1_TabPage8.Controls.Add(Me.cmdGetBLFile1)
        Me._SSTab1_TabPage8.Controls.Add(Me.tbBLFile1)
        Me._SSTab1_TabPage8.Controls.Add(Me.imBL0)
        Me._SSTab1_TabPage8.Controls.Add(Me.chkBL0)
        Me._SSTab1_TabPage8.Controls.Add(Me.cmdGetBLFile0)
        Me._SSTab1_TabPage8.Controls.Add(Me.tbBLFile0)
        Me._SSTab1_TabPage8.Location = New System.Drawing.Point(4, 23)
        Me._SSTab1_TabPage8.Name = "_SSTab1_TabPage8"
        Me._SSTab1_TabPage8.Size = New System.Drawing.Size(510, 480)
        Me._SSTab1_TabPage8.TabIndex = 8
        Me._SSTab1_TabPage8.Text = "2. Bottom Logos 1-5"
        Me.btnConvertLogoTab2.BackColor = System.Drawing.SystemColors.Control
        Me.btnConvertLogoTab2.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnConvertLogoTab2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConvertLogoTab2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnConvertLogoTab2.Location = New System.Drawing.Point(271, 355)
        Me.btnConvertLogoTab2.Name = "btnConvertLogoTab2"
        Me.btnConvertLogoTab2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnConvertLogoTab2.Size = New System.Drawing.Size(110, 37)
        Me.btnConvertLogoTab2.TabIndex = 259
        Me.btnConvertLogoTab2.Text = "Bitmap Conversion     Tool"
        Me.cmdLegacyAdvancedTab2.BackColor = System.Drawing.SystemColors.Control
        Me.cmdLegacyAdvancedTab2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdLegacyAdvancedTab2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLegacyAdvancedTab2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLegacyAdvancedTab2.Location = New System.Drawing.Point(384, 355)
        Me.cmdLegacyAdvancedTab2.Name = "cmdLegacyAdvancedTab2"
        Me.cmdLegacyAdvancedTab2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdLegacyAdvancedTab2.Size = New System.Drawing.Size(110, 37)
        Me.cmdLegacyAdvancedTab2.TabIndex = 260
        Me.cmdLegacyAdvancedTab2.Text = "Advanced..."
        Me.imBL4.Cursor = System.Windows.Forms.Cursors.Default
        Me.imBL4.Enabled = False
        Me.imBL4.Location = New System.Drawing.Point(361, 271)
        Me.imBL4.Name = "imBL4"
        Me.imBL4.Size = New System.Drawing.Size(130, 48)
        Me.imBL4.TabIndex = 255
        Me.imBL4.TabStop = False
        Me.chkBL4.BackColor = System.Drawing.SystemColors.Control
        Me.chkBL4.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkBL4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBL4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBL4.Location = New System.Drawing.Point(11, 267)
        Me.chkBL4.Name = "chkBL4"
        Me.chkBL4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkBL4.Size = New System.Drawing.Size(263, 19)
        Me.chkBL4.TabIndex = 256
        Me.chkBL4.Text = "Check here to enable automatic bottom logo 5"
        Me.cmdGetBLFile4.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGetBLFile4.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdGetBLFile4.Enabled = False
        Me.cmdGetBLFile4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGetBLFile4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGetBLFile4.Location = New System.Drawing.Point(292, 295)
        Me.cmdGetBLFile4.Name = "cmdGetBLFile4"
        Me.cmdGetBLFile4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdGetBLFile4.Size = New System.Drawing.Size(51, 19)
        Me.cmdGetBLFile4.TabIndex = 257
        Me.cmdGetBLFile4.Text = "Browse"
        Me.tbBLFile4.AcceptsReturn = True
        Me.tbBLFile4.AutoSize = False
        Me.tbBLFile4.BackColor = System.Drawing.SystemColors.Window
        Me.tbBLFile4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tbBLFile4.Enabled = False
        Me.tbBLFile4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbBLFile4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbBLFile4.Location = New System.Drawing.Point(11, 294)
        Me.tbBLFile4.MaxLength = 0
        Me.tbBLFile4.Name = "tbBLFile4"
        Me.tbBLFile4.ReadOnly = True
        Me.tbBLFile4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbBLFile4.Size = New System.Drawing.Size(271, 21)
        Me.tbBLFile4.TabIndex = 258
        Me.tbBLFile4.Text = ""
        Me.imBL3.Cursor = System.Windows.Forms.Cursors.Default
        Me.imBL3.Enabled = False
        Me.imBL3.Location = New System.Drawing.Point(362, 208)
        Me.imBL3.Name = "imBL3"
        Me.imBL3.Size = New System.Drawing.Size(130, 48)
        Me.imBL3.TabIndex = 251
        Me.imBL3.TabStop = False
        Me.chkBL3.BackColor = System.Drawing.SystemColors.Control
        Me.chkBL3.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkBL3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBL3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBL3.Location = New System.Drawing.Point(12, 205)
        Me.chkBL3.Name = "chkBL3"
        Me.chkBL3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkBL3.Size = New System.Drawing.Size(264, 18)
        Me.chkBL3.TabIndex = 252
        Me.chkBL3.Text = "Check here to enable automatic bottom logo 4"
        Me.cmdGetBLFile3.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGetBLFile3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdGetBLFile3.Enabled = False
        Me.cmdGetBLFile3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGetBLFile3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGetBLFile3.Location = New System.Drawing.Point(293, 232)
        Me.cmdGetBLFile3.Name = "cmdGetBLFile3"
        Me.cmdGetBLFile3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdGetBLFile3.Size = New System.Drawing.Size(52, 19)
        Me.cmdGetBLFile3.TabIndex = 253
        Me.cmdGetBLFile3.Text = "Browse"
        Me.tbBLFile3.AcceptsReturn = True
        Me.tbBLFile3.AutoSize = False
        Me.tbBLFile3.BackColor = System.Drawing.SystemColors.Window
        Me.tbBLFile3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tbBLFile3.Enabled = False
        Me.tbBLFile3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbBLFile3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbBLFile3.Location = New System.Drawing.Point(12, 232)
        Me.tbBLFile3.MaxLength = 0
        Me.tbBLFile3.Name = "tbBLFile3"
        Me.tbBLFile3.ReadOnly = True
        Me.tbBLFile3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbBLFile3.Size = New System.Drawing.Size(271, 21)
        Me.tbBLFile3.TabIndex = 254
        Me.tbBLFile3.Text = ""
        Me.imBL2.Cursor = System.Windows.Forms.Cursors.Default
        Me.imBL2.Enabled = False
        Me.imBL2.Location = New System.Drawing.Point(362, 145)
        Me.imBL2.Name = "imBL2"
        Me.imBL2.Size = New System.Drawing.Size(130, 48)
        Me.imBL2.TabIndex = 247
        Me.imBL2.TabStop = False
        Me.chkBL2.BackColor = System.Drawing.SystemColors.Control
        Me.chkBL2.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkBL2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBL2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBL2.Location = New System.Drawing.Point(12, 142)
        Me.chkBL2.Name = "chkBL2"
        Me.chkBL2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkBL2.Size = New System.Drawing.Size(264, 19)
        Me.chkBL2.TabIndex = 248
        Me.chkBL2.Text = "Check here to enable automatic bottom logo 3"
        Me.cmdGetBLFile2.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGetBLFile2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdGetBLFile2.Enabled = False
        Me.cmdGetBLFile2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGetBLFile2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGetBLFile2.Location = New System.Drawing.Point(293, 170)
        Me.cmdGetBLFile2.Name = "cmdGetBLFile2"
        Me.cmdGetBLFile2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdGetBLFile2.Size = New System.Drawing.Size(52, 19)
        Me.cmdGetBLFile2.TabIndex = 249
        Me.cmdGetBLFile2.Text = "Browse"
        Me.tbBLFile2.AcceptsReturn = True
        Me.tbBLFile2.AutoSize = False
        Me.tbBLFile2.BackColor = System.Drawing.SystemColors.Window
        Me.tbBLFile2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tbBLFile2.Enabled = False
        Me.tbBLFile2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbBLFile2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbBLFile2.Location = New System.Drawing.Point(12, 169)
        Me.tbBLFile2.MaxLength = 0
        Me.tbBLFile2.Name = "tbBLFile2"
        Me.tbBLFile2.ReadOnly = True
        Me.tbBLFile2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbBLFile2.Size = New System.Drawing.Size(271, 21)
        Me.tbBLFile2.TabIndex = 250
        Me.tbBLFile2.Text = ""
        Me.imBL1.Cursor = System.Windows.Forms.Cursors.Default
        Me.imBL1.Enabled = False
        Me.imBL1.Location = New System.Drawing.Point(362, 82)
        Me.imBL1.Name = "imBL1"
        Me.imBL1.Size = New System.Drawing.Size(130, 48)
        Me.imBL1.TabIndex = 243
        Me.imBL1.TabStop = False
        Me.chkBL1.BackColor = System.Drawing.SystemColors.Control
        Me.chkBL1.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkBL1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBL1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBL1.Location = New System.Drawing.Point(12, 79)
        Me.chkBL1.Name = "chkBL1"
        Me.chkBL1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkBL1.Size = New System.Drawing.Size(264, 19)
        Me.chkBL1.TabIndex = 244
        Me.chkBL1.Text = "Check here to enable automatic bottom logo 2"
        Me.cmdGetBLFile1.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGetBLFile1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdGetBLFile1.Enabled = False
        Me.cmdGetBLFile1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGetBLFile1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGetBLFile1.Location = New System.Drawing.Point(293, 106)
        Me.cmdGetBLFile1.Name = "cmdGetBLFile1"
        Me.cmdGetBLFile1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdGetBLFile1.Size = New System.Drawing.Size(52, 19)
        Me.cmdGetBLFile1.TabIndex = 245
        Me.cmdGetBLFile1.Text = "Browse"
        Me.tbBLFile1.AcceptsReturn = True
        Me.tbBLFile1.AutoSize = False
        Me.tbBLFile1.BackColor = System.Drawing.SystemColors.Window
        Me.tbBLFile1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tbBLFile1.Enabled = False
        Me.tbBLFile1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbBLFile1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbBLFile1.Location = New System.Drawing.Point(12, 106)
        Me.tbBLFile1.MaxLength = 0
        Me.tbBLFile1.Name = "tbBLFile1"
        Me.tbBLFile1.ReadOnly = True
        Me.tbBLFile1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbBLFile1.Size = New System.Drawing.Size(271, 21)
        Me.tbBLFile1.TabIndex = 246
        Me.tbBLFile1.Text = ""
        Me.imBL0.Cursor = System.Windows.Forms.Cursors.Default
        Me.imBL0.Enabled = False
        Me.imBL0.Location = New System.Drawing.Point(363, 19)
        Me.imBL0.Name = "imBL0"
        Me.imBL0.Size = New System.Drawing.Size(130, 48)
        Me.imBL0.TabIndex = 239
        Me.imBL0.TabStop = False
        Me.chkBL0.BackColor = System.Drawing.SystemColors.Control
        Me.chkBL0.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkBL0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBL0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBL0.Location = New System.Drawing.Point(13, 15)
        Me.chkBL0.Name = "chkBL0"
        Me.chkBL0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkBL0.Size = New System.Drawing.Size(264, 19)
        Me.chkBL0.TabIndex = 240
        Me.chkBL0.Text = "Check here to enable automatic bottom logo 1"
        Me.cmdGetBLFile0.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGetBLFile0.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdGetBLFile0.Enabled = False
        Me.cmdGetBLFile0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGetBLFile0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGetBLFile0.Location = New System.Drawing.Point(294, 43)
        Me.cmdGetBLFile0.Name = "cmdGetBLFile0"
        Me.cmdGetBLFile0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdGetBLFile0.Size = New System.Drawing.Size(52, 19)
        Me.cmdGetBLFile0.TabIndex = 241
        Me.cmdGetBLFile0.Text = "Browse"
        Me.tbBLFile0.AcceptsReturn = True
        Me.tbBLFile0.AutoSize = False
        Me.tbBLFile0.BackColor = System.Drawing.SystemColors.Window
        Me.tbBLFile0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tbBLFile0.Enabled = False
        Me.tbBLFile0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbBLFile0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbBLFile0.Location = New System.Drawing.Point(13, 42)
        Me.tbBLFile0.MaxLength = 0
        Me.tbBLFile0.Name = "tbBLFile0"
        Me.tbBLFile0.ReadOnly = True
        Me.tbBLFile0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbBLFile0.Size = New System.Drawing.Size(271, 21)
        Me.tbBLFile0.TabIndex = 242
        Me.tbBLFile0.Text = ""
        Me._SSTab1_TabPage7.Controls.Add(Me.imCG)
        Me._SSTab1_TabPage7.Controls.Add(Me.Label12)
        Me._SSTab1_TabPage7.Controls.Add(Me.Label11)
        Me._SSTab1_TabPage7.Controls.Add(Me.Label10)
        Me._SSTab1_TabPage7.Controls.Add(Me.fraCGPrtLocation)
        Me._SSTab1_TabPage7.Controls.Add(Me.btnILBCU)
        Me._SSTab1_TabPage7.Controls.Add(Me.cmdCGAdvanced)
        Me._SSTab1_TabPage7.Controls.Add(Me.tbCGTrigger)
        Me._SSTab1_TabPage7.Controls.Add(Me.cmdGetCGFile)
        Me._SSTab1_TabPage7.Controls.Add(Me.tbCGFile)
        Me._SSTab1_TabPage7.Controls.Add(Me.Frame9)
        Me._SSTab1_TabPage7.Controls.Add(Me.Frame8)
        Me._SSTab1_TabPage7.Controls.Add(Me.Frame7)
        Me._SSTab1_TabPage7.Controls.Add(Me.tbCGIndex)
        Me._SSTab1_TabPage7.Controls.Add(Me.cmdNextCGTrig)
        Me._SSTab1_TabPage7.Controls.Add(Me.cmdPrevCGTrig)
        Me._SSTab1_TabPage7.Location = New System.Drawing.Point(4, 38)
        Me._SSTab1_TabPage7.Name = "_SSTab1_TabPage7"
        Me._SSTab1_TabPage7.Size = New System.Drawing.Size(614, 515)
        Me._SSTab1_TabPage7.TabIndex = 7
        Me._SSTab1_TabPage7.Text = "Conditional Graphics"
        Me.imCG.Cursor = System.Windows.Forms.Cursors.Default
        Me.imCG.Location = New System.Drawing.Point(304, 208)
        Me.imCG.Name = "imCG"
        Me.imCG.Size = New System.Drawing.Size(282, 172)
        Me.imCG.TabIndex = 0
        Me.imCG.TabStop = False
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(304, 88)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(222, 24)
        Me.Label12.TabIndex = 203
        Me.Label12.Text = "Enter trigger string"
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(304, 144)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(242, 23)
        Me.Label11.TabIndex = 204
        Me.Label11.Text = "Enter a conditional graphic logo file"
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(16, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(112, 24)
        Me.Label10.TabIndex = 205
        Me.Label10.Text = "Current Trigger"
        Me.fraCGPrtLocation.BackColor = System.Drawing.SystemColors.Control
        Me.fraCGPrtLocation.Controls.Add(Me.optGrPrtTrigger)
        Me.fraCGPrtLocation.Controls.Add(Me.optGrPrtBottom)
        Me.fraCGPrtLocation.Controls.Add(Me.chkGRDuplicates)
        Me.fraCGPrtLocation.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraCGPrtLocation.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraCGPrtLocation.Location = New System.Drawing.Point(16, 184)
        Me.fraCGPrtLocation.Name = "fraCGPrtLocation"
        Me.fraCGPrtLocation.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraCGPrtLocation.Size = New System.Drawing.Size(282, 109)
        Me.fraCGPrtLocation.TabIndex = 15
        Me.fraCGPrtLocation.TabStop = False
        Me.fraCGPrtLocation.Text = "Location"
        Me.optGrPrtTrigger.BackColor = System.Drawing.SystemColors.Control
        Me.optGrPrtTrigger.Checked = True
        Me.optGrPrtTrigger.Cursor = System.Windows.Forms.Cursors.Default
        Me.optGrPrtTrigger.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optGrPrtTrigger.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optGrPrtTrigger.Location = New System.Drawing.Point(10, 21)
        Me.optGrPrtTrigger.Name = "optGrPrtTrigger"
        Me.optGrPrtTrigger.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optGrPrtTrigger.Size = New System.Drawing.Size(222, 24)
        Me.optGrPrtTrigger.TabIndex = 18
        Me.optGrPrtTrigger.TabStop = True
        Me.optGrPrtTrigger.Text = "Insert graphic after trigger line"
        Me.optGrPrtBottom.BackColor = System.Drawing.SystemColors.Control
        Me.optGrPrtBottom.Cursor = System.Windows.Forms.Cursors.Default
        Me.optGrPrtBottom.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optGrPrtBottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optGrPrtBottom.Location = New System.Drawing.Point(10, 43)
        Me.optGrPrtBottom.Name = "optGrPrtBottom"
        Me.optGrPrtBottom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optGrPrtBottom.Size = New System.Drawing.Size(242, 23)
        Me.optGrPrtBottom.TabIndex = 17
        Me.optGrPrtBottom.TabStop = True
        Me.optGrPrtBottom.Text = "Insert graphic at bottom of receipt"
        Me.chkGRDuplicates.BackColor = System.Drawing.SystemColors.Control
        Me.chkGRDuplicates.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkGRDuplicates.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkGRDuplicates.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkGRDuplicates.Location = New System.Drawing.Point(30, 75)
        Me.chkGRDuplicates.Name = "chkGRDuplicates"
        Me.chkGRDuplicates.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkGRDuplicates.Size = New System.Drawing.Size(112, 23)
        Me.chkGRDuplicates.TabIndex = 16
        Me.chkGRDuplicates.Text = "Allow multiples "
        Me.btnILBCU.BackColor = System.Drawing.SystemColors.Control
        Me.btnILBCU.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnILBCU.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnILBCU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnILBCU.Location = New System.Drawing.Point(320, 440)
        Me.btnILBCU.Name = "btnILBCU"
        Me.btnILBCU.RightToLeft = System.Windows.Forms.RightToLeft.No
    End Sub 'InitializeComponentPart8

End Class 'frmMain
