Partial Friend Class frmCSG
    Inherits System.Windows.Forms.Form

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
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents cmdPrintRcpt As System.Windows.Forms.Button
    Public WithEvents cmdSnapshot As System.Windows.Forms.Button
    Public WithEvents cd1 As AxMSComDlg.AxCommonDialog
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents chkCompressed As System.Windows.Forms.CheckBox
    Public WithEvents tbRcpt As System.Windows.Forms.TextBox
    Public WithEvents lblPrint As System.Windows.Forms.Label
    Public WithEvents lblAfter As System.Windows.Forms.Label
    Public WithEvents lblBefore As System.Windows.Forms.Label
    Public MainMenu1 As System.Windows.Forms.MainMenu
    Public WithEvents mnuFileNew As System.Windows.Forms.MenuItem
    Public WithEvents mnuFileOpen As System.Windows.Forms.MenuItem
    Public WithEvents mnuFileSeparator As System.Windows.Forms.MenuItem
    Public WithEvents mnuFileSave As System.Windows.Forms.MenuItem
    Public WithEvents mnuFileSaveAs As System.Windows.Forms.MenuItem
    Public WithEvents mnuFileSeparator2 As System.Windows.Forms.MenuItem
    Public WithEvents mnuFileExit As System.Windows.Forms.MenuItem
    Public WithEvents mnuFile As System.Windows.Forms.MenuItem
    Public WithEvents mnuToolsEraseFlash As System.Windows.Forms.MenuItem
    Public WithEvents mnuToolsEraseTriggers As System.Windows.Forms.MenuItem
    Public WithEvents mnuToolsResetPrinter As System.Windows.Forms.MenuItem
    Public WithEvents mnuToolsDefineCSG As System.Windows.Forms.MenuItem
    Public WithEvents mnuToolsPrintBeforeBox As System.Windows.Forms.MenuItem
    Public WithEvents mnuToolsSeparator As System.Windows.Forms.MenuItem
    Public WithEvents mnuToolsPrintCSG As System.Windows.Forms.MenuItem
    Public WithEvents mnuTools As System.Windows.Forms.MenuItem

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmCSG))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.cmdPrintRcpt = New System.Windows.Forms.Button
        Me.cmdSnapshot = New System.Windows.Forms.Button
        Me.cd1 = New AxMSComDlg.AxCommonDialog
        Me.Timer1 = New System.Windows.Forms.Timer(components)
        Me.chkCompressed = New System.Windows.Forms.CheckBox
        Me.tbRcpt = New System.Windows.Forms.TextBox
        Me.lblPrint = New System.Windows.Forms.Label
        Me.lblAfter = New System.Windows.Forms.Label
        Me.lblBefore = New System.Windows.Forms.Label
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.mnuFile = New System.Windows.Forms.MenuItem
        Me.mnuFileNew = New System.Windows.Forms.MenuItem
        Me.mnuFileOpen = New System.Windows.Forms.MenuItem
        Me.mnuFileSeparator = New System.Windows.Forms.MenuItem
        Me.mnuFileSave = New System.Windows.Forms.MenuItem
        Me.mnuFileSaveAs = New System.Windows.Forms.MenuItem
        Me.mnuFileSeparator2 = New System.Windows.Forms.MenuItem
        Me.mnuFileExit = New System.Windows.Forms.MenuItem
        Me.mnuTools = New System.Windows.Forms.MenuItem
        Me.mnuToolsEraseFlash = New System.Windows.Forms.MenuItem
        Me.mnuToolsEraseTriggers = New System.Windows.Forms.MenuItem
        Me.mnuToolsResetPrinter = New System.Windows.Forms.MenuItem
        Me.mnuToolsDefineCSG = New System.Windows.Forms.MenuItem
        Me.mnuToolsPrintBeforeBox = New System.Windows.Forms.MenuItem
        Me.mnuToolsSeparator = New System.Windows.Forms.MenuItem
        Me.mnuToolsPrintCSG = New System.Windows.Forms.MenuItem
        CType(Me.cd1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdPrintRcpt
        '
        Me.cmdPrintRcpt.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPrintRcpt.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPrintRcpt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrintRcpt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPrintRcpt.Location = New System.Drawing.Point(10, 452)
        Me.cmdPrintRcpt.Name = "cmdPrintRcpt"
        Me.cmdPrintRcpt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPrintRcpt.Size = New System.Drawing.Size(101, 29)
        Me.cmdPrintRcpt.TabIndex = 3
        Me.cmdPrintRcpt.Text = "Print"
        Me.ToolTip1.SetToolTip(Me.cmdPrintRcpt, "Print Receipt")
        '
        'cmdSnapshot
        '
        Me.cmdSnapshot.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSnapshot.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSnapshot.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSnapshot.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSnapshot.Location = New System.Drawing.Point(510, 452)
        Me.cmdSnapshot.Name = "cmdSnapshot"
        Me.cmdSnapshot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSnapshot.Size = New System.Drawing.Size(31, 29)
        Me.cmdSnapshot.TabIndex = 5
        Me.cmdSnapshot.Text = "S"
        Me.ToolTip1.SetToolTip(Me.cmdSnapshot, "Save the image to a file")
        Me.cmdSnapshot.Visible = False
        '
        'cd1
        '
        Me.cd1.Enabled = True
        Me.cd1.Location = New System.Drawing.Point(410, 452)
        Me.cd1.Name = "cd1"
        Me.cd1.OcxState = CType(resources.GetObject("cd1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.cd1.Size = New System.Drawing.Size(33, 33)
        Me.cd1.TabIndex = 0
        '
        'Timer1
        '
        Me.Timer1.Interval = 20000
        '
        'chkCompressed
        '
        Me.chkCompressed.BackColor = System.Drawing.SystemColors.Control
        Me.chkCompressed.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkCompressed.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCompressed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCompressed.Location = New System.Drawing.Point(10, 433)
        Me.chkCompressed.Name = "chkCompressed"
        Me.chkCompressed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkCompressed.Size = New System.Drawing.Size(261, 20)
        Me.chkCompressed.TabIndex = 2
        Me.chkCompressed.Text = "&Compressed Pitch Font (56 chars/line)"
        Me.chkCompressed.Visible = False
        '
        'tbRcpt
        '
        Me.tbRcpt.AcceptsReturn = True
        Me.tbRcpt.AutoSize = False
        Me.tbRcpt.BackColor = System.Drawing.SystemColors.Window
        Me.tbRcpt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbRcpt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tbRcpt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbRcpt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbRcpt.Location = New System.Drawing.Point(0, 19)
        Me.tbRcpt.MaxLength = 0
        Me.tbRcpt.Multiline = True
        Me.tbRcpt.Name = "tbRcpt"
        Me.tbRcpt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbRcpt.Size = New System.Drawing.Size(551, 133)
        Me.tbRcpt.TabIndex = 0
        Me.tbRcpt.Text = ""
        '
        'lblPrint
        '
        Me.lblPrint.BackColor = System.Drawing.SystemColors.Control
        Me.lblPrint.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPrint.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPrint.Location = New System.Drawing.Point(120, 452)
        Me.lblPrint.Name = "lblPrint"
        Me.lblPrint.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPrint.Size = New System.Drawing.Size(252, 20)
        Me.lblPrint.TabIndex = 6
        Me.lblPrint.Text = "(Download AXI file before printing)"
        '
        'lblAfter
        '
        Me.lblAfter.BackColor = System.Drawing.SystemColors.Control
        Me.lblAfter.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAfter.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAfter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAfter.Location = New System.Drawing.Point(0, 160)
        Me.lblAfter.Name = "lblAfter"
        Me.lblAfter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAfter.Size = New System.Drawing.Size(551, 20)
        Me.lblAfter.TabIndex = 4
        Me.lblAfter.Text = "After"
        Me.lblAfter.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblBefore
        '
        Me.lblBefore.BackColor = System.Drawing.SystemColors.Control
        Me.lblBefore.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBefore.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBefore.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBefore.Location = New System.Drawing.Point(0, 0)
        Me.lblBefore.Name = "lblBefore"
        Me.lblBefore.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBefore.Size = New System.Drawing.Size(551, 20)
        Me.lblBefore.TabIndex = 1
        Me.lblBefore.Text = "Before"
        Me.lblBefore.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mnuTools})
        '
        'mnuFile
        '
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFileNew, Me.mnuFileOpen, Me.mnuFileSeparator, Me.mnuFileSave, Me.mnuFileSaveAs, Me.mnuFileSeparator2, Me.mnuFileExit})
        Me.mnuFile.Text = "File"
        '
        'mnuFileNew
        '
        Me.mnuFileNew.Index = 0
        Me.mnuFileNew.Text = "New"
        '
        'mnuFileOpen
        '
        Me.mnuFileOpen.Index = 1
        Me.mnuFileOpen.Text = "Open"
        '
        'mnuFileSeparator
        '
        Me.mnuFileSeparator.Index = 2
        Me.mnuFileSeparator.Text = "-"
        '
        'mnuFileSave
        '
        Me.mnuFileSave.Index = 3
        Me.mnuFileSave.Text = "Save"
        '
        'mnuFileSaveAs
        '
        Me.mnuFileSaveAs.Index = 4
        Me.mnuFileSaveAs.Text = "Save As..."
        '
        'mnuFileSeparator2
        '
        Me.mnuFileSeparator2.Index = 5
        Me.mnuFileSeparator2.Text = "-"
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Index = 6
        Me.mnuFileExit.Text = "Exit"
        '
        'mnuTools
        '
        Me.mnuTools.Index = 1
        Me.mnuTools.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuToolsEraseFlash, Me.mnuToolsEraseTriggers, Me.mnuToolsResetPrinter, Me.mnuToolsDefineCSG, Me.mnuToolsPrintBeforeBox, Me.mnuToolsSeparator, Me.mnuToolsPrintCSG})
        Me.mnuTools.Text = "Tools"
        '
        'mnuToolsEraseFlash
        '
        Me.mnuToolsEraseFlash.Index = 0
        Me.mnuToolsEraseFlash.Text = "Erase Flash"
        '
        'mnuToolsEraseTriggers
        '
        Me.mnuToolsEraseTriggers.Index = 1
        Me.mnuToolsEraseTriggers.Text = "Erase Triggers"
        '
        'mnuToolsResetPrinter
        '
        Me.mnuToolsResetPrinter.Index = 2
        Me.mnuToolsResetPrinter.Text = "&Reset Printer"
        '
        'mnuToolsDefineCSG
        '
        Me.mnuToolsDefineCSG.Index = 3
        Me.mnuToolsDefineCSG.Text = "&Define Conditional Surround Graphic"
        '
        'mnuToolsPrintBeforeBox
        '
        Me.mnuToolsPrintBeforeBox.Index = 4
        Me.mnuToolsPrintBeforeBox.Text = "&Print Contents of Before Box"
        '
        'mnuToolsSeparator
        '
        Me.mnuToolsSeparator.Index = 5
        Me.mnuToolsSeparator.Text = "-"
        '
        'mnuToolsPrintCSG
        '
        Me.mnuToolsPrintCSG.Index = 6
        Me.mnuToolsPrintCSG.Text = "Print &Conditional Surround Graphic"
        '
        'frmCSG
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 16)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(558, 491)
        Me.Controls.Add(Me.cd1)
        Me.Controls.Add(Me.cmdPrintRcpt)
        Me.Controls.Add(Me.chkCompressed)
        Me.Controls.Add(Me.tbRcpt)
        Me.Controls.Add(Me.cmdSnapshot)
        Me.Controls.Add(Me.lblPrint)
        Me.Controls.Add(Me.lblAfter)
        Me.Controls.Add(Me.lblBefore)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(623, 83)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.Name = "frmCSG"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Conditional Surround Graphics Sample"
        CType(Me.cd1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
