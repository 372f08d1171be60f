Partial Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart9()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.btnILBCU.Size = New System.Drawing.Size(132, 45)
        Me.btnILBCU.TabIndex = 28
        Me.btnILBCU.Text = "Bitmap Conversion     Tool"
        Me.cmdCGAdvanced.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCGAdvanced.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCGAdvanced.Font = New System.Drawing.Font("Arial", 8, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCGAdvanced.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCGAdvanced.Location = New System.Drawing.Point(456, 440)
        Me.cmdCGAdvanced.Name = "cmdCGAdvanced"
        Me.cmdCGAdvanced.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCGAdvanced.Size = New System.Drawing.Size(132, 45)
        Me.cmdCGAdvanced.TabIndex = 168
        Me.cmdCGAdvanced.Text = "Advanced..."
        Me.tbCGTrigger.AcceptsReturn = True
        Me.tbCGTrigger.AutoSize = False
        Me.tbCGTrigger.BackColor = System.Drawing.SystemColors.Window
        Me.tbCGTrigger.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tbCGTrigger.Font = New System.Drawing.Font("Arial", 8, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCGTrigger.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbCGTrigger.Location = New System.Drawing.Point(304, 112)
        Me.tbCGTrigger.MaxLength = 255
        Me.tbCGTrigger.Multiline = True
        Me.tbCGTrigger.Name = "tbCGTrigger"
        Me.tbCGTrigger.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbCGTrigger.Size = New System.Drawing.Size(241, 25)
        Me.tbCGTrigger.TabIndex = 169
        Me.tbCGTrigger.Text = ""
        Me.tbCGFile.AcceptsReturn = True
        Me.tbCGFile.AutoSize = False
        Me.tbCGFile.BackColor = System.Drawing.SystemColors.Window
        Me.tbCGFile.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tbCGFile.Font = New System.Drawing.Font("Arial", 8, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCGFile.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbCGFile.Location = New System.Drawing.Point(304, 168)
        Me.tbCGFile.MaxLength = 255
        Me.tbCGFile.Name = "tbCGFile"
        Me.tbCGFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbCGFile.Size = New System.Drawing.Size(241, 26)
        Me.tbCGFile.TabIndex = 171
        Me.tbCGFile.Text = ""
        Me.Frame9.BackColor = System.Drawing.SystemColors.Control
        Me.Frame9.Controls.Add(Me.rbCGI)
        Me.Frame9.Controls.Add(Me.rbCGO)
        Me.Frame9.Font = New System.Drawing.Font("Arial", 8, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame9.Location = New System.Drawing.Point(16, 104)
        Me.Frame9.Name = "Frame9"
        Me.Frame9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame9.Size = New System.Drawing.Size(282, 76)
        Me.Frame9.TabIndex = 172
        Me.Frame9.TabStop = False
        Me.Frame9.Text = "Mode"
        Me.rbCGI.BackColor = System.Drawing.SystemColors.Control
        Me.rbCGI.Checked = True
        Me.rbCGI.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbCGI.Font = New System.Drawing.Font("Arial", 8, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbCGI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbCGI.Location = New System.Drawing.Point(10, 21)
        Me.rbCGI.Name = "rbCGI"
        Me.rbCGI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbCGI.Size = New System.Drawing.Size(252, 23)
        Me.rbCGI.TabIndex = 174
        Me.rbCGI.TabStop = True
        Me.rbCGI.Text = "Insert graphic (see Location below)"
        Me.rbCGO.BackColor = System.Drawing.SystemColors.Control
        Me.rbCGO.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbCGO.Font = New System.Drawing.Font("Arial", 8, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbCGO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbCGO.Location = New System.Drawing.Point(10, 43)
        Me.rbCGO.Name = "rbCGO"
        Me.rbCGO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbCGO.Size = New System.Drawing.Size(221, 22)
        Me.rbCGO.TabIndex = 173
        Me.rbCGO.TabStop = True
        Me.rbCGO.Text = "Overlay graphic after trigger line"
        Me.Frame8.BackColor = System.Drawing.SystemColors.Control
        Me.Frame8.Controls.Add(Me.rbCGReplace)
        Me.Frame8.Controls.Add(Me.rbCGNonReplace)
        Me.Frame8.Font = New System.Drawing.Font("Arial", 8, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame8.Location = New System.Drawing.Point(16, 304)
        Me.Frame8.Name = "Frame8"
        Me.Frame8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame8.Size = New System.Drawing.Size(282, 75)
        Me.Frame8.TabIndex = 175
        Me.Frame8.TabStop = False
        Me.Frame8.Text = "Behavior"
        Me.rbCGReplace.BackColor = System.Drawing.SystemColors.Control
        Me.rbCGReplace.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbCGReplace.Font = New System.Drawing.Font("Arial", 8, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbCGReplace.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbCGReplace.Location = New System.Drawing.Point(10, 21)
        Me.rbCGReplace.Name = "rbCGReplace"
        Me.rbCGReplace.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbCGReplace.Size = New System.Drawing.Size(251, 23)
        Me.rbCGReplace.TabIndex = 177
        Me.rbCGReplace.TabStop = True
        Me.rbCGReplace.Text = "Graphic replaces trigger string"
        Me.rbCGNonReplace.BackColor = System.Drawing.SystemColors.Control
        Me.rbCGNonReplace.Checked = True
        Me.rbCGNonReplace.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbCGNonReplace.Font = New System.Drawing.Font("Arial", 8, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbCGNonReplace.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbCGNonReplace.Location = New System.Drawing.Point(10, 43)
        Me.rbCGNonReplace.Name = "rbCGNonReplace"
        Me.rbCGNonReplace.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbCGNonReplace.Size = New System.Drawing.Size(251, 22)
        Me.rbCGNonReplace.TabIndex = 176
        Me.rbCGNonReplace.TabStop = True
        Me.rbCGNonReplace.Text = "Graphic does not replace trigger string"
        Me.Frame7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame7.Controls.Add(Me.rbCGJustifyLeft)
        Me.Frame7.Controls.Add(Me.rbCGJustifyCenter)
        Me.Frame7.Controls.Add(Me.rbCGJustifyRight)
        Me.Frame7.Font = New System.Drawing.Font("Arial", 8, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Location = New System.Drawing.Point(16, 392)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame7.Size = New System.Drawing.Size(282, 97)
        Me.Frame7.TabIndex = 178
        Me.Frame7.TabStop = False
        Me.Frame7.Text = "Justification"
        Me.rbCGJustifyLeft.BackColor = System.Drawing.SystemColors.Control
        Me.rbCGJustifyLeft.Checked = True
        Me.rbCGJustifyLeft.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbCGJustifyLeft.Font = New System.Drawing.Font("Arial", 8, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbCGJustifyLeft.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbCGJustifyLeft.Location = New System.Drawing.Point(10, 21)
        Me.rbCGJustifyLeft.Name = "rbCGJustifyLeft"
        Me.rbCGJustifyLeft.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbCGJustifyLeft.Size = New System.Drawing.Size(91, 23)
        Me.rbCGJustifyLeft.TabIndex = 181
        Me.rbCGJustifyLeft.TabStop = True
        Me.rbCGJustifyLeft.Text = "Left"
        Me.rbCGJustifyCenter.BackColor = System.Drawing.SystemColors.Control
        Me.rbCGJustifyCenter.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbCGJustifyCenter.Font = New System.Drawing.Font("Arial", 8, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbCGJustifyCenter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbCGJustifyCenter.Location = New System.Drawing.Point(10, 43)
        Me.rbCGJustifyCenter.Name = "rbCGJustifyCenter"
        Me.rbCGJustifyCenter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbCGJustifyCenter.Size = New System.Drawing.Size(91, 22)
        Me.rbCGJustifyCenter.TabIndex = 180
        Me.rbCGJustifyCenter.TabStop = True
        Me.rbCGJustifyCenter.Text = "Center"
        Me.rbCGJustifyRight.BackColor = System.Drawing.SystemColors.Control
        Me.rbCGJustifyRight.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbCGJustifyRight.Font = New System.Drawing.Font("Arial", 8, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbCGJustifyRight.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbCGJustifyRight.Location = New System.Drawing.Point(10, 64)
        Me.rbCGJustifyRight.Name = "rbCGJustifyRight"
        Me.rbCGJustifyRight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbCGJustifyRight.Size = New System.Drawing.Size(91, 22)
        Me.rbCGJustifyRight.TabIndex = 179
        Me.rbCGJustifyRight.TabStop = True
        Me.rbCGJustifyRight.Text = "Right"
        Me.tbCGIndex.AcceptsReturn = True
        Me.tbCGIndex.AutoSize = False
        Me.tbCGIndex.BackColor = System.Drawing.SystemColors.Control
        Me.tbCGIndex.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbCGIndex.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tbCGIndex.Font = New System.Drawing.Font("Arial", 8, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCGIndex.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbCGIndex.Location = New System.Drawing.Point(16, 48)
        Me.tbCGIndex.MaxLength = 3
        Me.tbCGIndex.Name = "tbCGIndex"
        Me.tbCGIndex.ReadOnly = True
        Me.tbCGIndex.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbCGIndex.Size = New System.Drawing.Size(41, 30)
        Me.tbCGIndex.TabIndex = 182
        Me.tbCGIndex.Text = "1"
        Me.tbCGIndex.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.cmdNextCGTrig.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNextCGTrig.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNextCGTrig.Font = New System.Drawing.Font("Arial", 8, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNextCGTrig.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNextCGTrig.Location = New System.Drawing.Point(88, 48)
        Me.cmdNextCGTrig.Name = "cmdNextCGTrig"
        Me.cmdNextCGTrig.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNextCGTrig.Size = New System.Drawing.Size(21, 30)
        Me.cmdNextCGTrig.TabIndex = 183
        Me.cmdNextCGTrig.Text = ">"
        Me.cmdPrevCGTrig.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPrevCGTrig.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPrevCGTrig.Font = New System.Drawing.Font("Arial", 8, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrevCGTrig.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPrevCGTrig.Location = New System.Drawing.Point(64, 48)
        Me.cmdPrevCGTrig.Name = "cmdPrevCGTrig"
        Me.cmdPrevCGTrig.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPrevCGTrig.Size = New System.Drawing.Size(21, 30)
        Me.cmdPrevCGTrig.TabIndex = 184
        Me.cmdPrevCGTrig.Text = "<"
        Me.Timer1.Interval = 1000
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mnuTools, Me.mnuHelp})
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuFileNew, Me.mnuFileOpen, Me.mnuFileSeparator, Me.mnuFileSave, Me.mnuFileSaveAs, Me.mnuFileSeparator2, Me.mnuFilePrint, Me.mnuFileSeparator3, Me.mnuFileExit})
        Me.mnuFile.Text = "File"
        Me.MnuFileNew.Index = 0
        Me.MnuFileNew.Text = "New"
        Me.mnuFileOpen.Index = 1
        Me.mnuFileOpen.Text = "Open"
        Me.mnuFileSeparator.Index = 2
        Me.mnuFileSeparator.Text = "-"
        Me.mnuFileSave.Index = 3
        Me.mnuFileSave.Text = "Save"
        Me.mnuFileSaveAs.Index = 4
        Me.mnuFileSaveAs.Text = "Save As..."
        Me.mnuFileSeparator2.Index = 5
        Me.mnuFileSeparator2.Text = "-"
        Me.mnuFileSeparator2.Visible = False
        Me.mnuFilePrint.Index = 6
        Me.mnuFilePrint.Text = "Print"
        Me.mnuFilePrint.Visible = False
        Me.mnuFileSeparator3.Index = 7
        Me.mnuFileSeparator3.Text = "-"
        Me.mnuFileExit.Index = 8
        Me.mnuFileExit.Text = "Exit"
        Me.mnuTools.Index = 1
        Me.mnuTools.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuToolsLogoEZ, Me.mnuToolsDownLoad, Me.cmdToolsDiagnostics, Me.mnuToolsPDAX, Me.mnuToolsSeparator2, Me.mnuToolsCommSettings, Me.mnuPaperType, Me.mnuMaxRate, Me.mnuToolsSeparator, Me.mnuToolsAssociate})
        Me.mnuTools.Text = "Tools"
        Me.mnuToolsLogoEZ.Index = 0
        Me.mnuToolsLogoEZ.Text = "Bitmap Conversion Tool"
        Me.mnuToolsDownLoad.Index = 1
        Me.mnuToolsDownLoad.Text = "DownLoad Utility"
        Me.cmdToolsDiagnostics.Index = 2
        Me.cmdToolsDiagnostics.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuToolsDiagnosticsTriggerData, Me.mnuToolsDiagnosticsLegacySettings, Me.mnuToolsDiagnosticsAvailableLogoInformaiton, Me.mnuToolsDiagnosticsCOnfigurationPage})
        Me.cmdToolsDiagnostics.Text = "Diagnostics"
        Me.mnuToolsDiagnosticsTriggerData.Index = 0
        Me.mnuToolsDiagnosticsTriggerData.Text = "Trigger Data"
        Me.mnuToolsDiagnosticsLegacySettings.Index = 1
        Me.mnuToolsDiagnosticsLegacySettings.Text = "Legacy Settings"
        Me.mnuToolsDiagnosticsAvailableLogoInformaiton.Index = 2
        Me.mnuToolsDiagnosticsAvailableLogoInformaiton.Text = "Available Logo Information"
        Me.mnuToolsDiagnosticsCOnfigurationPage.Index = 3
        Me.mnuToolsDiagnosticsCOnfigurationPage.Text = "Configuration Page"
        Me.mnuToolsPDAX.Index = 3
        Me.mnuToolsPDAX.Text = "PDA-Output"
        Me.mnuToolsPDAX.Visible = False
        Me.mnuToolsSeparator2.Index = 4
        Me.mnuToolsSeparator2.Text = "-"
        Me.mnuToolsCommSettings.Index = 5
        Me.mnuToolsCommSettings.Text = "Comm. Settings"
        Me.mnuPaperType.Index = 6
        Me.mnuPaperType.Text = "Paper Type Settings"
        Me.mnuMaxRate.Index = 7
        Me.mnuMaxRate.Text = "Download at Max Speed"
        Me.mnuToolsSeparator.Index = 8
        Me.mnuToolsSeparator.Text = "-"
        Me.mnuToolsSeparator.Visible = False
        Me.mnuToolsAssociate.Index = 9
        Me.mnuToolsAssociate.Text = "Associate..."
        Me.mnuToolsAssociate.Visible = False
        Me.mnuHelp.Index = 2
        Me.mnuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHelpContents, Me.mnuHelpSeparator, Me.mnuHelpAbout})
        Me.mnuHelp.Text = "Help"
        Me.mnuHelpContents.Index = 0
        Me.mnuHelpContents.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.mnuHelpContents.Text = "Help Contents"
        Me.mnuHelpSeparator.Index = 1
        Me.mnuHelpSeparator.Text = "-"
        Me.mnuHelpAbout.Index = 2
        Me.mnuHelpAbout.Text = "About..."
        Me.TabControl1.Controls.Add(Me._SSTab1_TabPage4)
        Me.TabControl1.Controls.Add(Me._SSTab1_TabPage8)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(518, 507)
        Me.TabControl1.TabIndex = 2
        Me.TabControl2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TabControl2.Controls.Add(Me.TabPage1)
        Me.TabControl2.Controls.Add(Me.TabPage2)
        Me.TabControl2.Location = New System.Drawing.Point(0, 0)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(517, 533)
        Me.TabControl2.TabIndex = 3
        Me.TabPage1.Controls.Add(Me.TabControl1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(509, 506)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Basic"
        Me.TabPage2.Controls.Add(Me.SSTab1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(509, 506)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Advanced"
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(519, 555)
        Me.Controls.Add(Me.TabControl2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.MinimumSize = New System.Drawing.Size(525, 580)
        Me.Name = "frmMain"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ReceiptWare"
        Me.SSTab1.ResumeLayout(False)
        Me._SSTab1_TabPage9.ResumeLayout(False)
        Me._SSTab1_TabPage5.ResumeLayout(False)
        Me._SSTab1_TabPage6.ResumeLayout(False)
        Me.Frame11.ResumeLayout(False)
        Me.Frame13.ResumeLayout(False)
        Me.Frame12.ResumeLayout(False)
        Me.Frame10.ResumeLayout(False)
        Me.Frame6.ResumeLayout(False)
        Me.Frame5.ResumeLayout(False)
        Me.fraTrigThree.ResumeLayout(False)
        Me._SSTab1_TabPage11.ResumeLayout(False)
        Me.grpFCGDepBal.ResumeLayout(False)
        Me.grpFCGTotalGTLT.ResumeLayout(False)
        Me.grpFCGBalanceGTLT.ResumeLayout(False)
        Me.grpFCGTotal.ResumeLayout(False)
        Me.grpFCGTimeDate.ResumeLayout(False)
        Me.grpFCGTimeAmPm.ResumeLayout(False)
        Me._SSTab1_TabPage10.ResumeLayout(False)
        Me.grpRCGTotal.ResumeLayout(False)
        Me.grpRCGTotalGTLT.ResumeLayout(False)
        Me.grpRCGDateTime.ResumeLayout(False)
        Me.grpRCGAmPm.ResumeLayout(False)
        Me._SSTab1_TabPage0.ResumeLayout(False)
        Me.Picture3.ResumeLayout(False)
        Me.Picture4.ResumeLayout(False)
        Me.frNTFeatureMask.ResumeLayout(False)
        Me.frNTBehavior.ResumeLayout(False)
        Me._SSTab1_TabPage1.ResumeLayout(False)
        Me._SSTab1_TabPage2.ResumeLayout(False)
        Me.fraPrintSample.ResumeLayout(False)
        Me._SSTab1_TabPage3.ResumeLayout(False)
        Me.frPC.ResumeLayout(False)
        Me.frPDA.ResumeLayout(False)
        Me._SSTab1_TabPage4.ResumeLayout(False)
        CType(Me.trackbarWMShadeVal, System.ComponentModel.ISupportInitialize).EndInit()
        Me._SSTab1_TabPage8.ResumeLayout(False)
        Me._SSTab1_TabPage7.ResumeLayout(False)
        Me.fraCGPrtLocation.ResumeLayout(False)
        Me.Frame9.ResumeLayout(False)
        Me.Frame8.ResumeLayout(False)
        Me.Frame7.ResumeLayout(False)
        CType(Me.chkBold, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBoldSub, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkColorReverse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkColorReverseSub, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkColorSub, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCompressed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCompressedSub, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDblHigh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDblHighSub, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDblWide, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDblWideSub, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkItalic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkItalicSub, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkReverse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkReverseSub, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUnderline, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUnderlineSub, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imTo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region

End Class
