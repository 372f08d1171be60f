Option Strict Off
Option Explicit On

Partial Class frmMain
	Inherits System.Windows.Forms.Form
	Public WithEvents chkColorSub As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	Public WithEvents chkCompressed As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	Public WithEvents chkCompressedSub As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	Public WithEvents chkDblHigh As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	Public WithEvents chkDblHighSub As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	Public WithEvents chkDblWide As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	Public WithEvents chkDblWideSub As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	Public WithEvents chkItalic As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	Public WithEvents chkItalicSub As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	Public WithEvents chkReverse As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	Public WithEvents chkReverseSub As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	Public WithEvents chkUnderline As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	Public WithEvents chkUnderlineSub As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	Public WithEvents imFrom As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
	Public WithEvents imTo As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
	Public WithEvents MnuFileNew As System.Windows.Forms.MenuItem
	Public WithEvents mnuFileOpen As System.Windows.Forms.MenuItem
	Public WithEvents mnuFileSeparator As System.Windows.Forms.MenuItem
	Public WithEvents mnuFileSave As System.Windows.Forms.MenuItem
	Public WithEvents mnuFileSaveAs As System.Windows.Forms.MenuItem
	Public WithEvents mnuFileSeparator2 As System.Windows.Forms.MenuItem
	Public WithEvents mnuFilePrint As System.Windows.Forms.MenuItem
	Public WithEvents mnuFileSeparator3 As System.Windows.Forms.MenuItem
	Public WithEvents mnuFileExit As System.Windows.Forms.MenuItem
	Public WithEvents mnuFile As System.Windows.Forms.MenuItem
	Public WithEvents mnuToolsLogoEZ As System.Windows.Forms.MenuItem
	Public WithEvents mnuToolsDownLoad As System.Windows.Forms.MenuItem
	Public WithEvents mnuToolsDiagnosticsTriggerData As System.Windows.Forms.MenuItem
	Public WithEvents mnuToolsDiagnosticsLegacySettings As System.Windows.Forms.MenuItem
	Public WithEvents mnuToolsDiagnosticsAvailableLogoInformaiton As System.Windows.Forms.MenuItem
	Public WithEvents mnuToolsDiagnosticsCOnfigurationPage As System.Windows.Forms.MenuItem
	Public WithEvents cmdToolsDiagnostics As System.Windows.Forms.MenuItem
	Public WithEvents mnuToolsPDAX As System.Windows.Forms.MenuItem
	Public WithEvents mnuToolsSeparator2 As System.Windows.Forms.MenuItem
	Public WithEvents mnuToolsCommSettings As System.Windows.Forms.MenuItem
	Public WithEvents mnuPaperType As System.Windows.Forms.MenuItem
	Public WithEvents mnuMaxRate As System.Windows.Forms.MenuItem
	Public WithEvents mnuToolsSeparator As System.Windows.Forms.MenuItem
	Public WithEvents mnuToolsAssociate As System.Windows.Forms.MenuItem
	Public WithEvents mnuTools As System.Windows.Forms.MenuItem
	Public WithEvents mnuHelpContents As System.Windows.Forms.MenuItem
	Public WithEvents mnuHelpSeparator As System.Windows.Forms.MenuItem
	Public WithEvents mnuHelpAbout As System.Windows.Forms.MenuItem
	Public WithEvents mnuHelp As System.Windows.Forms.MenuItem
	Friend WithEvents _SSTab1_TabPage10 As System.Windows.Forms.TabPage
	Public WithEvents Label26 As System.Windows.Forms.Label
	Public WithEvents Label28 As System.Windows.Forms.Label
	Public WithEvents imBL As System.Windows.Forms.PictureBox
	Public WithEvents cmdGetBLFile As System.Windows.Forms.Button
	Public WithEvents tbBLFile As System.Windows.Forms.TextBox
End Class
