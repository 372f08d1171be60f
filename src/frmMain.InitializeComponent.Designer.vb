Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdGetBEFile = New System.Windows.Forms.Button
		Me.cmdGetCGFile = New System.Windows.Forms.Button
		Me.cmdGetRCGFile = New System.Windows.Forms.Button
		Me.cmdGetRCGEveryOtherDay = New System.Windows.Forms.Button
		Me.cmdGetRCGEndDate = New System.Windows.Forms.Button
		Me.cmdGetRCGStartDate = New System.Windows.Forms.Button
		Me.cmdGetFCGFile = New System.Windows.Forms.Button
		Me.cmdGetFCGStartDate = New System.Windows.Forms.Button
		Me.cmdGetFCGEndDate = New System.Windows.Forms.Button
		Me.cmdGetFCGEveryOtherDay = New System.Windows.Forms.Button
		Me.SSTab1 = New System.Windows.Forms.TabControl
		Me._SSTab1_TabPage9 = New System.Windows.Forms.TabPage
		Me.btnConvertLogoTab3 = New System.Windows.Forms.Button
		Me.cmdLegacyAdvancedTab3 = New System.Windows.Forms.Button
		Me.imBL9 = New System.Windows.Forms.PictureBox
		Me.chkBL9 = New System.Windows.Forms.CheckBox
		Me.cmdGetBLFile9 = New System.Windows.Forms.Button
		Me.tbBLFile9 = New System.Windows.Forms.TextBox
		Me.imBL8 = New System.Windows.Forms.PictureBox
		Me.chkBL8 = New System.Windows.Forms.CheckBox
		Me.cmdGetBLFile8 = New System.Windows.Forms.Button
		Me.tbBLFile8 = New System.Windows.Forms.TextBox
		Me.imBL7 = New System.Windows.Forms.PictureBox
		Me.chkBL7 = New System.Windows.Forms.CheckBox
		Me.cmdGetBLFile7 = New System.Windows.Forms.Button
		Me.tbBLFile7 = New System.Windows.Forms.TextBox
		Me.imBL6 = New System.Windows.Forms.PictureBox
		Me.chkBL6 = New System.Windows.Forms.CheckBox
		Me.cmdGetBLFile6 = New System.Windows.Forms.Button
		Me.tbBLFile6 = New System.Windows.Forms.TextBox
		Me.imBL5 = New System.Windows.Forms.PictureBox
		Me.chkBL5 = New System.Windows.Forms.CheckBox
		Me.cmdGetBLFile5 = New System.Windows.Forms.Button
		Me.tbBLFile5 = New System.Windows.Forms.TextBox
		Me._SSTab1_TabPage5 = New System.Windows.Forms.TabPage
		Me.Line1 = New System.Windows.Forms.Label
		Me._imTo_1 = New System.Windows.Forms.PictureBox
		Me._imFrom_1 = New System.Windows.Forms.PictureBox
		Me.Label8 = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me._imTo_0 = New System.Windows.Forms.PictureBox
		Me._imFrom_0 = New System.Windows.Forms.PictureBox
		Me.Label6 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me._chkReverseSub_0 = New System.Windows.Forms.CheckBox
		Me._chkDblWideSub_0 = New System.Windows.Forms.CheckBox
		Me._chkColorReverseSub_0 = New System.Windows.Forms.CheckBox
		Me._chkColorReverseSub_1 = New System.Windows.Forms.CheckBox
		Me._chkColorSub_1 = New System.Windows.Forms.CheckBox
		Me._chkCompressedSub_1 = New System.Windows.Forms.CheckBox
		Me._chkDblWideSub_1 = New System.Windows.Forms.CheckBox
		Me._chkDblHighSub_1 = New System.Windows.Forms.CheckBox
		Me._chkUnderlineSub_1 = New System.Windows.Forms.CheckBox
		Me._chkReverseSub_1 = New System.Windows.Forms.CheckBox
		Me._chkItalicSub_1 = New System.Windows.Forms.CheckBox
		Me._chkBoldSub_1 = New System.Windows.Forms.CheckBox
		Me._chkCompressed_1 = New System.Windows.Forms.CheckBox
		Me._chkDblWide_1 = New System.Windows.Forms.CheckBox
		Me._chkDblHigh_1 = New System.Windows.Forms.CheckBox
		Me._chkUnderline_1 = New System.Windows.Forms.CheckBox
		Me._chkReverse_1 = New System.Windows.Forms.CheckBox
		Me._chkItalic_1 = New System.Windows.Forms.CheckBox
		Me._chkBold_1 = New System.Windows.Forms.CheckBox
		Me._chkBold_0 = New System.Windows.Forms.CheckBox
		Me._chkItalic_0 = New System.Windows.Forms.CheckBox
		Me._chkReverse_0 = New System.Windows.Forms.CheckBox
		Me._chkUnderline_0 = New System.Windows.Forms.CheckBox
		Me._chkDblHigh_0 = New System.Windows.Forms.CheckBox
		Me._chkDblWide_0 = New System.Windows.Forms.CheckBox
		Me._chkCompressed_0 = New System.Windows.Forms.CheckBox
		Me._chkBoldSub_0 = New System.Windows.Forms.CheckBox
		Me._chkItalicSub_0 = New System.Windows.Forms.CheckBox
		Me._chkUnderlineSub_0 = New System.Windows.Forms.CheckBox
		Me._chkDblHighSub_0 = New System.Windows.Forms.CheckBox
		Me._chkCompressedSub_0 = New System.Windows.Forms.CheckBox
		Me._chkColorSub_0 = New System.Windows.Forms.CheckBox
		Me._chkColor_0 = New System.Windows.Forms.CheckBox
		Me._chkColor_1 = New System.Windows.Forms.CheckBox
		Me._chkColorReverse_0 = New System.Windows.Forms.CheckBox
		Me._chkColorReverse_1 = New System.Windows.Forms.CheckBox
		Me._SSTab1_TabPage6 = New System.Windows.Forms.TabPage
		Me.Frame11 = New System.Windows.Forms.GroupBox
		Me.rbCSGMonochrome = New System.Windows.Forms.RadioButton
		Me.rbCSGColor = New System.Windows.Forms.RadioButton
		Me.tbTHeight = New System.Windows.Forms.TextBox
		Me.tbTStart = New System.Windows.Forms.TextBox
		Me.tbTWidth = New System.Windows.Forms.TextBox
		Me.tbGHeight = New System.Windows.Forms.TextBox
		Me.tbGWidth = New System.Windows.Forms.TextBox
		Me.tbGStart = New System.Windows.Forms.TextBox
		Me.Frame13 = New System.Windows.Forms.GroupBox
		Me.rbCSGTextColor = New System.Windows.Forms.RadioButton
		Me.rbCSGTextMonochrome = New System.Windows.Forms.RadioButton
		Me.Frame12 = New System.Windows.Forms.GroupBox
		Me.rbCSGOval = New System.Windows.Forms.RadioButton
		Me.rbCSGRectangle = New System.Windows.Forms.RadioButton
		Me.rbCSGFreeEllipse = New System.Windows.Forms.RadioButton
		Me.rbCSGEllipse = New System.Windows.Forms.RadioButton
		Me.Frame10 = New System.Windows.Forms.GroupBox
		Me.rbCSGNonReplace = New System.Windows.Forms.RadioButton
		Me.rbCSGReplace = New System.Windows.Forms.RadioButton
		Me.tbCSGTrigger = New System.Windows.Forms.TextBox
		Me.Frame6 = New System.Windows.Forms.GroupBox
		Me.rbCSGMode1 = New System.Windows.Forms.RadioButton
		Me.rbCSGMode2 = New System.Windows.Forms.RadioButton
		Me.rbCSGMode3 = New System.Windows.Forms.RadioButton
		Me.rbCSGMode4 = New System.Windows.Forms.RadioButton
		Me.Frame5 = New System.Windows.Forms.GroupBox
		Me.rbCSGTrig4 = New System.Windows.Forms.RadioButton
		Me.rbCSGTrig3 = New System.Windows.Forms.RadioButton
		Me.rbCSGTrig2 = New System.Windows.Forms.RadioButton
		Me.rbCSGTrig1 = New System.Windows.Forms.RadioButton
		Me.tbCSGIndex = New System.Windows.Forms.TextBox
		Me.cmdNextCSGTrig = New System.Windows.Forms.Button
		Me.cmdPrevCSGTrig = New System.Windows.Forms.Button
		Me.tbCSGAuxTrigger = New System.Windows.Forms.TextBox
		Me.fraTrigThree = New System.Windows.Forms.GroupBox
		Me.chkCSGBold = New System.Windows.Forms.CheckBox
		Me.chkCSGUnderline = New System.Windows.Forms.CheckBox
		Me.chkCSGItalic = New System.Windows.Forms.CheckBox
		Me.chkCSGCompressed = New System.Windows.Forms.CheckBox
		Me.chkCSG2xHigh = New System.Windows.Forms.CheckBox
		Me.chkCSG2xWide = New System.Windows.Forms.CheckBox
		Me.chkCSGReverse = New System.Windows.Forms.CheckBox
		Me.Label22 = New System.Windows.Forms.Label
		Me.Label16 = New System.Windows.Forms.Label
		Me.lblTrigString = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.lblSGCommon1 = New System.Windows.Forms.Label
		Me.lblSGSurround = New System.Windows.Forms.Label
		Me.lblCSGAuxTrigger = New System.Windows.Forms.Label
		Me._SSTab1_TabPage11 = New System.Windows.Forms.TabPage
		Me.chkFinDollarSignPresent = New System.Windows.Forms.CheckBox
		Me.chkFCGEnableGrp_DepBal = New System.Windows.Forms.CheckBox
		Me.grpFCGDepBal = New System.Windows.Forms.GroupBox
		Me.grpFCGTotalGTLT = New System.Windows.Forms.GroupBox
		Me.rbFCGDep_GreaterThan = New System.Windows.Forms.RadioButton
		Me.rbFCGDep_LessThan = New System.Windows.Forms.RadioButton
		Me.rbFCGTotal_Balance = New System.Windows.Forms.RadioButton
		Me.rbFCGTotal_Deposit = New System.Windows.Forms.RadioButton
		Me.grpFCGBalanceGTLT = New System.Windows.Forms.GroupBox
		Me.rbFCGBal_GreaterThan = New System.Windows.Forms.RadioButton
		Me.rbFCGBal_LessThan = New System.Windows.Forms.RadioButton
		Me.tbFCGBalAmt = New System.Windows.Forms.TextBox
		Me.labelFCGBalAmt = New System.Windows.Forms.Label
		Me.labelFCGDepAmt = New System.Windows.Forms.Label
		Me.tbFCGDepAmt = New System.Windows.Forms.TextBox
		Me.imFCG = New System.Windows.Forms.PictureBox
		Me.chkFCGEnableGrp_TimeDate = New System.Windows.Forms.CheckBox
		Me.grpFCGTotal = New System.Windows.Forms.GroupBox
		Me.rbFCGTotal_Annuities = New System.Windows.Forms.RadioButton
		Me.rbFCGTotal_Saving = New System.Windows.Forms.RadioButton
		Me.rbFCGTotal_Mortgage = New System.Windows.Forms.RadioButton
		Me.rbFCGTotal_IRA = New System.Windows.Forms.RadioButton
		Me.rbFCGTotal_MoneyMarket = New System.Windows.Forms.RadioButton
		Me.rbFCGTotal_CC = New System.Windows.Forms.RadioButton
		Me.rbFCGTotal_NewAccts = New System.Windows.Forms.RadioButton
		Me.rbFCGTotal_Checking = New System.Windows.Forms.RadioButton
		Me.tbFCGFile = New System.Windows.Forms.TextBox
		Me.tbFCGIndex = New System.Windows.Forms.TextBox
		Me.cmdNextFCGTrig = New System.Windows.Forms.Button
		Me.cmdPrevFCGTrig = New System.Windows.Forms.Button
		Me.chkFCGEnableGrp_Total = New System.Windows.Forms.CheckBox
		Me.calendarFCG3 = New System.Windows.Forms.MonthCalendar
		Me.calendarFCG2 = New System.Windows.Forms.MonthCalendar
		Me.calendarFCG1 = New System.Windows.Forms.MonthCalendar
		Me.grpFCGTimeDate = New System.Windows.Forms.GroupBox
		Me.btnFCGDateTimeFmt = New System.Windows.Forms.Button
		Me.tbFCGEndDate = New System.Windows.Forms.TextBox
		Me.Label28 = New System.Windows.Forms.Label
		Me.tbFCGStartDate = New System.Windows.Forms.TextBox
		Me.rbFCGTimeDate_time = New System.Windows.Forms.RadioButton
		Me.rbFCGTimeDate_everyOther = New System.Windows.Forms.RadioButton
		Me.rbFCGTimeDate_StartEnd = New System.Windows.Forms.RadioButton
		Me.tbFCGEveryOtherDay = New System.Windows.Forms.TextBox
		Me.grpFCGTimeAmPm = New System.Windows.Forms.GroupBox
		Me.rbFCGTime_PM = New System.Windows.Forms.RadioButton
		Me.rbFCGTime_AM = New System.Windows.Forms.RadioButton
		Me._SSTab1_TabPage10 = New System.Windows.Forms.TabPage
		Me.imRCG = New System.Windows.Forms.PictureBox
		Me.LabelRCG = New System.Windows.Forms.Label
		Me.grpRCGTotal = New System.Windows.Forms.GroupBox
		Me.chkbxDollarSignPresent = New System.Windows.Forms.CheckBox
		Me.grpRCGTotalGTLT = New System.Windows.Forms.GroupBox
		Me.rbRCGTot_GreaterThan = New System.Windows.Forms.RadioButton
		Me.rbRCGTot_LessThan = New System.Windows.Forms.RadioButton
		Me.Label15 = New System.Windows.Forms.Label
		Me.tbRCGTotalAmt = New System.Windows.Forms.TextBox
		Me.tbTFCharactersToIgnore = New System.Windows.Forms.TextBox
		Me.Label14 = New System.Windows.Forms.Label
		Me.comboTotalFormat = New System.Windows.Forms.ComboBox
		Me.tbRCGFile = New System.Windows.Forms.TextBox
		Me.grpRCGDateTime = New System.Windows.Forms.GroupBox
		Me.grpRCGAmPm = New System.Windows.Forms.GroupBox
		Me.rbRCGTime_PM = New System.Windows.Forms.RadioButton
		Me.rbRCGTime_AM = New System.Windows.Forms.RadioButton
		Me.calendarRCG3 = New System.Windows.Forms.MonthCalendar
		Me.calendarRCG2 = New System.Windows.Forms.MonthCalendar
		Me.calendarRCG1 = New System.Windows.Forms.MonthCalendar
		Me.tbRCGEndDate = New System.Windows.Forms.TextBox
		Me.Label26 = New System.Windows.Forms.Label
		Me.tbRCGStartDate = New System.Windows.Forms.TextBox
		Me.rbRCGTimeDate_time = New System.Windows.Forms.RadioButton
		Me.rbRCGTimeDate_everyOther = New System.Windows.Forms.RadioButton
		Me.rbRCGTimeDate_StartEnd = New System.Windows.Forms.RadioButton
		Me.tbRCGEveryOtherDay = New System.Windows.Forms.TextBox
		Me.btnRCGDateTimeFmt = New System.Windows.Forms.Button
		Me.tbRCGIndex = New System.Windows.Forms.TextBox
		Me.cmdNextRCGTrig = New System.Windows.Forms.Button
		Me.cmdPrevRCGTrig = New System.Windows.Forms.Button
		Me.chkRCGEnableTimeDate = New System.Windows.Forms.CheckBox
		Me.chkRCGEnableTotal = New System.Windows.Forms.CheckBox
		Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage
		Me.Label9 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.lbFileRef = New System.Windows.Forms.ListBox
		Me.Picture3 = New System.Windows.Forms.Panel
		Me.cmdPrevLCTrig = New System.Windows.Forms.Button
		Me.cmdNextLCTrig = New System.Windows.Forms.Button
		Me.tbLCIndex = New System.Windows.Forms.TextBox
		Me.tbLCTrigger = New System.Windows.Forms.TextBox
		Me.lblLCTHeader = New System.Windows.Forms.Label
		Me.lblLCTIndexLabel = New System.Windows.Forms.Label
		Me.lblLCTString = New System.Windows.Forms.Label
		Me.Picture4 = New System.Windows.Forms.Panel
		Me.frNTFeatureMask = New System.Windows.Forms.GroupBox
		Me.chkNTSuspendMM = New System.Windows.Forms.CheckBox
		Me.chkNTSuspendWM = New System.Windows.Forms.CheckBox
		Me.chkNTSuspendTL = New System.Windows.Forms.CheckBox
		Me.chkNTSuspendBL = New System.Windows.Forms.CheckBox
		Me.tbNTSuspendCount = New System.Windows.Forms.TextBox
		Me.frNTBehavior = New System.Windows.Forms.GroupBox
		Me.rbNTNoReplace = New System.Windows.Forms.RadioButton
		Me.rbNTReplace = New System.Windows.Forms.RadioButton
		Me.tbNTTrigger = New System.Windows.Forms.TextBox
		Me.cmdPrevNTrig = New System.Windows.Forms.Button
		Me.cmdNextNTrig = New System.Windows.Forms.Button
		Me.chkNTDelay = New System.Windows.Forms.CheckBox
		Me.tbNTIndex = New System.Windows.Forms.TextBox
		Me.lblNTSuspendCount = New System.Windows.Forms.Label
		Me.lblNTString = New System.Windows.Forms.Label
		Me.lblNTIndexLabel = New System.Windows.Forms.Label
		Me.lblNTHeader = New System.Windows.Forms.Label
		Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage
		Me.cmdClearUser = New System.Windows.Forms.Button
		Me.tbUserCmds = New System.Windows.Forms.TextBox
		Me.Label4 = New System.Windows.Forms.Label
		Me._SSTab1_TabPage2 = New System.Windows.Forms.TabPage
		Me.fraPrintSample = New System.Windows.Forms.GroupBox
		Me.PictureBox2 = New System.Windows.Forms.PictureBox
		Me.PictureBox1 = New System.Windows.Forms.PictureBox
		Me.cmdSamplePrint = New System.Windows.Forms.Button
		Me.cmdTryDownload = New System.Windows.Forms.Button
		Me.btnPSSaveAXIFile = New System.Windows.Forms.Button
		Me.Label35 = New System.Windows.Forms.Label
		Me.lblPSStep3 = New System.Windows.Forms.Label
		Me.Label23 = New System.Windows.Forms.Label
		Me.lblPSStep2 = New System.Windows.Forms.Label
		Me.lblPSStep1 = New System.Windows.Forms.Label
		Me.Label31 = New System.Windows.Forms.Label
		Me.Label32 = New System.Windows.Forms.Label
		Me.Line4 = New System.Windows.Forms.Label
		Me.Line2 = New System.Windows.Forms.Label
		Me.lblMaxSpeed = New System.Windows.Forms.Label
		Me._SSTab1_TabPage3 = New System.Windows.Forms.TabPage
		Me.frPC = New System.Windows.Forms.GroupBox
		Me.PictureBox7 = New System.Windows.Forms.PictureBox
		Me.PictureBox6 = New System.Windows.Forms.PictureBox
		Me.tbRecFileDir = New System.Windows.Forms.TextBox
		Me.cmdPrepareDL = New System.Windows.Forms.Button
		Me.btnDPSaveAXIFile = New System.Windows.Forms.Button
		Me.btnDPSelectDLDirectory = New System.Windows.Forms.Button
		Me.Label18 = New System.Windows.Forms.Label
		Me.lblStep3x = New System.Windows.Forms.Label
		Me.Label17 = New System.Windows.Forms.Label
		Me.lblStep4x = New System.Windows.Forms.Label
		Me.lblDPSaveAXIFile = New System.Windows.Forms.Label
		Me.Label33 = New System.Windows.Forms.Label
		Me.Line5 = New System.Windows.Forms.Label
		Me.Line6 = New System.Windows.Forms.Label
		Me.frPDA = New System.Windows.Forms.GroupBox
		Me.PictureBox3 = New System.Windows.Forms.PictureBox
		Me.PictureBox5 = New System.Windows.Forms.PictureBox
		Me.PictureBox4 = New System.Windows.Forms.PictureBox
		Me.tbBEFile = New System.Windows.Forms.TextBox
		Me.cmdPrepareBE = New System.Windows.Forms.Button
		Me.cmdCfgConduit = New System.Windows.Forms.Button
		Me.btnPDASaveFile = New System.Windows.Forms.Button
		Me.Label1 = New System.Windows.Forms.Label
		Me.lblStep1 = New System.Windows.Forms.Label
		Me.lblStep2 = New System.Windows.Forms.Label
		Me.Label13 = New System.Windows.Forms.Label
		Me.Label25 = New System.Windows.Forms.Label
		Me.Label19 = New System.Windows.Forms.Label
		Me.Label20 = New System.Windows.Forms.Label
		Me.Label21 = New System.Windows.Forms.Label
		Me.Line7 = New System.Windows.Forms.Label
		Me.Line8 = New System.Windows.Forms.Label
		Me.Label24 = New System.Windows.Forms.Label
		Me.Line9 = New System.Windows.Forms.Label
		Me._SSTab1_TabPage4 = New System.Windows.Forms.TabPage
		Me.trackbarWMShadeVal = New System.Windows.Forms.TrackBar
		Me.lbShadeVal = New System.Windows.Forms.Label
		Me.imBL = New System.Windows.Forms.PictureBox
		Me.cmdGetBLFile = New System.Windows.Forms.Button
		Me.tbBLFile = New System.Windows.Forms.TextBox
		Me.chkBL = New System.Windows.Forms.CheckBox
		Me.lblSliderLight = New System.Windows.Forms.Label
		Me.lblSliderDark = New System.Windows.Forms.Label
		Me.lblSlider = New System.Windows.Forms.Label
		Me.imWM = New System.Windows.Forms.PictureBox
		Me.imRL = New System.Windows.Forms.PictureBox
		Me.imTL = New System.Windows.Forms.PictureBox
		Me.chkDebug = New System.Windows.Forms.CheckBox
		Me.cmdGetWMFile = New System.Windows.Forms.Button
		Me.tbWMFile = New System.Windows.Forms.TextBox
		Me.chkWM = New System.Windows.Forms.CheckBox
		Me.cmdGetRLFile = New System.Windows.Forms.Button
		Me.tbRLFile = New System.Windows.Forms.TextBox
		Me.chkMM = New System.Windows.Forms.CheckBox
		Me.cmdGetTLFile = New System.Windows.Forms.Button
		Me.tbTLFile = New System.Windows.Forms.TextBox
		Me.chkTL = New System.Windows.Forms.CheckBox
		Me.btnConvertLogo = New System.Windows.Forms.Button
		Me.cmdLegacyAdvanced = New System.Windows.Forms.Button
		Me._SSTab1_TabPage8 = New System.Windows.Forms.TabPage
		Me.btnConvertLogoTab2 = New System.Windows.Forms.Button
		Me.cmdLegacyAdvancedTab2 = New System.Windows.Forms.Button
		Me.imBL4 = New System.Windows.Forms.PictureBox
		Me.chkBL4 = New System.Windows.Forms.CheckBox
		Me.cmdGetBLFile4 = New System.Windows.Forms.Button
		Me.tbBLFile4 = New System.Windows.Forms.TextBox
		Me.imBL3 = New System.Windows.Forms.PictureBox
		Me.chkBL3 = New System.Windows.Forms.CheckBox
		Me.cmdGetBLFile3 = New System.Windows.Forms.Button
		Me.tbBLFile3 = New System.Windows.Forms.TextBox
		Me.imBL2 = New System.Windows.Forms.PictureBox
		Me.chkBL2 = New System.Windows.Forms.CheckBox
		Me.cmdGetBLFile2 = New System.Windows.Forms.Button
		Me.tbBLFile2 = New System.Windows.Forms.TextBox
		Me.imBL1 = New System.Windows.Forms.PictureBox
		Me.chkBL1 = New System.Windows.Forms.CheckBox
		Me.cmdGetBLFile1 = New System.Windows.Forms.Button
		Me.tbBLFile1 = New System.Windows.Forms.TextBox
		Me.imBL0 = New System.Windows.Forms.PictureBox
		Me.chkBL0 = New System.Windows.Forms.CheckBox
		Me.cmdGetBLFile0 = New System.Windows.Forms.Button
		Me.tbBLFile0 = New System.Windows.Forms.TextBox
		Me._SSTab1_TabPage7 = New System.Windows.Forms.TabPage
		Me.imCG = New System.Windows.Forms.PictureBox
		Me.Label12 = New System.Windows.Forms.Label
		Me.Label11 = New System.Windows.Forms.Label
		Me.Label10 = New System.Windows.Forms.Label
		Me.fraCGPrtLocation = New System.Windows.Forms.GroupBox
		Me.optGrPrtTrigger = New System.Windows.Forms.RadioButton
		Me.optGrPrtBottom = New System.Windows.Forms.RadioButton
		Me.chkGRDuplicates = New System.Windows.Forms.CheckBox
		Me.btnILBCU = New System.Windows.Forms.Button
		Me.cmdCGAdvanced = New System.Windows.Forms.Button
		Me.tbCGTrigger = New System.Windows.Forms.TextBox
		Me.tbCGFile = New System.Windows.Forms.TextBox
		Me.Frame9 = New System.Windows.Forms.GroupBox
		Me.rbCGI = New System.Windows.Forms.RadioButton
		Me.rbCGO = New System.Windows.Forms.RadioButton
		Me.Frame8 = New System.Windows.Forms.GroupBox
		Me.rbCGReplace = New System.Windows.Forms.RadioButton
		Me.rbCGNonReplace = New System.Windows.Forms.RadioButton
		Me.Frame7 = New System.Windows.Forms.GroupBox
		Me.rbCGJustifyLeft = New System.Windows.Forms.RadioButton
		Me.rbCGJustifyCenter = New System.Windows.Forms.RadioButton
		Me.rbCGJustifyRight = New System.Windows.Forms.RadioButton
		Me.tbCGIndex = New System.Windows.Forms.TextBox
		Me.cmdNextCGTrig = New System.Windows.Forms.Button
		Me.cmdPrevCGTrig = New System.Windows.Forms.Button
		Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
		Me.chkBold = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.chkBoldSub = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.chkColor = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.chkColorReverse = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.chkColorReverseSub = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.chkColorSub = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.chkCompressed = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.chkCompressedSub = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.chkDblHigh = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.chkDblHighSub = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.chkDblWide = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.chkDblWideSub = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.chkItalic = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.chkItalicSub = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.chkReverse = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.chkReverseSub = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.chkUnderline = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.chkUnderlineSub = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.imFrom = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
		Me.imTo = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
		Me.MainMenu1 = New System.Windows.Forms.MainMenu
		Me.mnuFile = New System.Windows.Forms.MenuItem
		Me.MnuFileNew = New System.Windows.Forms.MenuItem
		Me.mnuFileOpen = New System.Windows.Forms.MenuItem
		Me.mnuFileSeparator = New System.Windows.Forms.MenuItem
		Me.mnuFileSave = New System.Windows.Forms.MenuItem
		Me.mnuFileSaveAs = New System.Windows.Forms.MenuItem
		Me.mnuFileSeparator2 = New System.Windows.Forms.MenuItem
		Me.mnuFilePrint = New System.Windows.Forms.MenuItem
		Me.mnuFileSeparator3 = New System.Windows.Forms.MenuItem
		Me.mnuFileExit = New System.Windows.Forms.MenuItem
		Me.mnuTools = New System.Windows.Forms.MenuItem
		Me.mnuToolsLogoEZ = New System.Windows.Forms.MenuItem
		Me.mnuToolsDownLoad = New System.Windows.Forms.MenuItem
		Me.cmdToolsDiagnostics = New System.Windows.Forms.MenuItem
		Me.mnuToolsDiagnosticsTriggerData = New System.Windows.Forms.MenuItem
		Me.mnuToolsDiagnosticsLegacySettings = New System.Windows.Forms.MenuItem
		Me.mnuToolsDiagnosticsAvailableLogoInformaiton = New System.Windows.Forms.MenuItem
		Me.mnuToolsDiagnosticsCOnfigurationPage = New System.Windows.Forms.MenuItem
		Me.mnuToolsPDAX = New System.Windows.Forms.MenuItem
		Me.mnuToolsSeparator2 = New System.Windows.Forms.MenuItem
		Me.mnuToolsCommSettings = New System.Windows.Forms.MenuItem
		Me.mnuPaperType = New System.Windows.Forms.MenuItem
		Me.mnuMaxRate = New System.Windows.Forms.MenuItem
		Me.mnuToolsSeparator = New System.Windows.Forms.MenuItem
		Me.mnuToolsAssociate = New System.Windows.Forms.MenuItem
		Me.mnuHelp = New System.Windows.Forms.MenuItem
		Me.mnuHelpContents = New System.Windows.Forms.MenuItem
		Me.mnuHelpSeparator = New System.Windows.Forms.MenuItem
		Me.mnuHelpAbout = New System.Windows.Forms.MenuItem
		Me.TabControl1 = New System.Windows.Forms.TabControl
		Me.TabControl2 = New System.Windows.Forms.TabControl
		Me.TabPage1 = New System.Windows.Forms.TabPage
		Me.TabPage2 = New System.Windows.Forms.TabPage
		Me.SSTab1.SuspendLayout()
		Me._SSTab1_TabPage9.SuspendLayout()
		Me._SSTab1_TabPage5.SuspendLayout()
		Me._SSTab1_TabPage6.SuspendLayout()
		Me.Frame11.SuspendLayout()
		Me.Frame13.SuspendLayout()
		Me.Frame12.SuspendLayout()
		Me.Frame10.SuspendLayout()
		Me.Frame6.SuspendLayout()
		Me.Frame5.SuspendLayout()
		Me.fraTrigThree.SuspendLayout()
		Me._SSTab1_TabPage11.SuspendLayout()
		Me.grpFCGDepBal.SuspendLayout()
		Me.grpFCGTotalGTLT.SuspendLayout()
		Me.grpFCGBalanceGTLT.SuspendLayout()
		Me.grpFCGTotal.SuspendLayout()
		Me.grpFCGTimeDate.SuspendLayout()
		Me.grpFCGTimeAmPm.SuspendLayout()
		Me._SSTab1_TabPage10.SuspendLayout()
		Me.grpRCGTotal.SuspendLayout()
		Me.grpRCGTotalGTLT.SuspendLayout()
		Me.grpRCGDateTime.SuspendLayout()
		Me.grpRCGAmPm.SuspendLayout()
		Me._SSTab1_TabPage0.SuspendLayout()
		Me.Picture3.SuspendLayout()
		Me.Picture4.SuspendLayout()
		Me.frNTFeatureMask.SuspendLayout()
		Me.frNTBehavior.SuspendLayout()
		Me._SSTab1_TabPage1.SuspendLayout()
		Me._SSTab1_TabPage2.SuspendLayout()
		Me.fraPrintSample.SuspendLayout()
		Me._SSTab1_TabPage3.SuspendLayout()
		Me.frPC.SuspendLayout()
		Me.frPDA.SuspendLayout()
		Me._SSTab1_TabPage4.SuspendLayout()
		CType(Me.trackbarWMShadeVal, System.ComponentModel.ISupportInitialize).BeginInit()
		Me._SSTab1_TabPage8.SuspendLayout()
		Me._SSTab1_TabPage7.SuspendLayout()
		Me.fraCGPrtLocation.SuspendLayout()
		Me.Frame9.SuspendLayout()
		Me.Frame8.SuspendLayout()
		Me.Frame7.SuspendLayout()
		CType(Me.chkBold, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chkBoldSub, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chkColor, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chkColorReverse, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chkColorReverseSub, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chkColorSub, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chkCompressed, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chkCompressedSub, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chkDblHigh, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chkDblHighSub, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chkDblWide, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chkDblWideSub, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chkItalic, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chkItalicSub, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chkReverse, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chkReverseSub, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chkUnderline, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chkUnderlineSub, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imFrom, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imTo, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.TabControl1.SuspendLayout()
		Me.TabControl2.SuspendLayout()
		Me.TabPage1.SuspendLayout()
		Me.TabPage2.SuspendLayout()
		Me.SuspendLayout()
		'
		'cmdGetBEFile
		'
		Me.cmdGetBEFile.BackColor = System.Drawing.SystemColors.Control
		Me.cmdGetBEFile.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdGetBEFile.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdGetBEFile.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdGetBEFile.Location = New System.Drawing.Point(283, 121)
		Me.cmdGetBEFile.Name = "cmdGetBEFile"
		Me.cmdGetBEFile.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdGetBEFile.Size = New System.Drawing.Size(194, 28)
		Me.cmdGetBEFile.TabIndex = 92
		Me.cmdGetBEFile.Text = "Select or Enter Download File"
		Me.ToolTip1.SetToolTip(Me.cmdGetBEFile, "Open a dialog to choose a file")
		'
		'cmdGetCGFile
		'
		Me.cmdGetCGFile.BackColor = System.Drawing.SystemColors.Control
		Me.cmdGetCGFile.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdGetCGFile.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdGetCGFile.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdGetCGFile.Location = New System.Drawing.Point(560, 168)
		Me.cmdGetCGFile.Name = "cmdGetCGFile"
		Me.cmdGetCGFile.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdGetCGFile.Size = New System.Drawing.Size(31, 22)
		Me.cmdGetCGFile.TabIndex = 170
		Me.cmdGetCGFile.Text = "..."
		Me.ToolTip1.SetToolTip(Me.cmdGetCGFile, "Open a dialog to choose a file")
		'
		'cmdGetRCGFile
		'
		Me.cmdGetRCGFile.BackColor = System.Drawing.SystemColors.Control
		Me.cmdGetRCGFile.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdGetRCGFile.Enabled = False
		Me.cmdGetRCGFile.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdGetRCGFile.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdGetRCGFile.Location = New System.Drawing.Point(295, 46)
		Me.cmdGetRCGFile.Name = "cmdGetRCGFile"
		Me.cmdGetRCGFile.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdGetRCGFile.Size = New System.Drawing.Size(26, 18)
		Me.cmdGetRCGFile.TabIndex = 211
		Me.cmdGetRCGFile.Text = "..."
		Me.ToolTip1.SetToolTip(Me.cmdGetRCGFile, "Open a dialog to choose a file")
		'
		'cmdGetRCGEveryOtherDay
		'
		Me.cmdGetRCGEveryOtherDay.BackColor = System.Drawing.SystemColors.Control
		Me.cmdGetRCGEveryOtherDay.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdGetRCGEveryOtherDay.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdGetRCGEveryOtherDay.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdGetRCGEveryOtherDay.Image = CType(resources.GetObject("cmdGetRCGEveryOtherDay.Image"), System.Drawing.Image)
		Me.cmdGetRCGEveryOtherDay.Location = New System.Drawing.Point(213, 58)
		Me.cmdGetRCGEveryOtherDay.Name = "cmdGetRCGEveryOtherDay"
		Me.cmdGetRCGEveryOtherDay.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdGetRCGEveryOtherDay.Size = New System.Drawing.Size(26, 18)
		Me.cmdGetRCGEveryOtherDay.TabIndex = 222
		Me.ToolTip1.SetToolTip(Me.cmdGetRCGEveryOtherDay, "Open a dialog to choose a file")
		'
		'cmdGetRCGEndDate
		'
		Me.cmdGetRCGEndDate.BackColor = System.Drawing.SystemColors.Control
		Me.cmdGetRCGEndDate.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdGetRCGEndDate.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdGetRCGEndDate.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdGetRCGEndDate.Image = CType(resources.GetObject("cmdGetRCGEndDate.Image"), System.Drawing.Image)
		Me.cmdGetRCGEndDate.Location = New System.Drawing.Point(212, 115)
		Me.cmdGetRCGEndDate.Name = "cmdGetRCGEndDate"
		Me.cmdGetRCGEndDate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdGetRCGEndDate.Size = New System.Drawing.Size(26, 17)
		Me.cmdGetRCGEndDate.TabIndex = 226
		Me.ToolTip1.SetToolTip(Me.cmdGetRCGEndDate, "Open a dialog to choose a file")
		'
		'cmdGetRCGStartDate
		'
		Me.cmdGetRCGStartDate.BackColor = System.Drawing.SystemColors.Control
		Me.cmdGetRCGStartDate.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdGetRCGStartDate.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdGetRCGStartDate.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdGetRCGStartDate.Image = CType(resources.GetObject("cmdGetRCGStartDate.Image"), System.Drawing.Image)
		Me.cmdGetRCGStartDate.Location = New System.Drawing.Point(212, 89)
		Me.cmdGetRCGStartDate.Name = "cmdGetRCGStartDate"
		Me.cmdGetRCGStartDate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdGetRCGStartDate.Size = New System.Drawing.Size(26, 17)
		Me.cmdGetRCGStartDate.TabIndex = 227
		Me.ToolTip1.SetToolTip(Me.cmdGetRCGStartDate, "Open a dialog to choose a file")
		'
		'cmdGetFCGFile
		'
		Me.cmdGetFCGFile.BackColor = System.Drawing.SystemColors.Control
		Me.cmdGetFCGFile.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdGetFCGFile.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdGetFCGFile.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdGetFCGFile.Location = New System.Drawing.Point(336, 18)
		Me.cmdGetFCGFile.Name = "cmdGetFCGFile"
		Me.cmdGetFCGFile.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdGetFCGFile.Size = New System.Drawing.Size(26, 18)
		Me.cmdGetFCGFile.TabIndex = 232
		Me.cmdGetFCGFile.Text = "..."
		Me.ToolTip1.SetToolTip(Me.cmdGetFCGFile, "Open a dialog to choose a file")
		'
		'cmdGetFCGStartDate
		'
		Me.cmdGetFCGStartDate.BackColor = System.Drawing.SystemColors.Control
		Me.cmdGetFCGStartDate.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdGetFCGStartDate.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdGetFCGStartDate.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdGetFCGStartDate.Image = CType(resources.GetObject("cmdGetFCGStartDate.Image"), System.Drawing.Image)
		Me.cmdGetFCGStartDate.Location = New System.Drawing.Point(226, 81)
		Me.cmdGetFCGStartDate.Name = "cmdGetFCGStartDate"
		Me.cmdGetFCGStartDate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdGetFCGStartDate.Size = New System.Drawing.Size(26, 18)
		Me.cmdGetFCGStartDate.TabIndex = 227
		Me.ToolTip1.SetToolTip(Me.cmdGetFCGStartDate, "Open a dialog to choose a file")
		'
		'cmdGetFCGEndDate
		'
		Me.cmdGetFCGEndDate.BackColor = System.Drawing.SystemColors.Control
		Me.cmdGetFCGEndDate.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdGetFCGEndDate.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdGetFCGEndDate.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdGetFCGEndDate.Image = CType(resources.GetObject("cmdGetFCGEndDate.Image"), System.Drawing.Image)
		Me.cmdGetFCGEndDate.Location = New System.Drawing.Point(226, 107)
		Me.cmdGetFCGEndDate.Name = "cmdGetFCGEndDate"
		Me.cmdGetFCGEndDate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdGetFCGEndDate.Size = New System.Drawing.Size(26, 18)
		Me.cmdGetFCGEndDate.TabIndex = 226
		Me.ToolTip1.SetToolTip(Me.cmdGetFCGEndDate, "Open a dialog to choose a file")
		'
		'cmdGetFCGEveryOtherDay
		'
		Me.cmdGetFCGEveryOtherDay.BackColor = System.Drawing.SystemColors.Control
		Me.cmdGetFCGEveryOtherDay.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdGetFCGEveryOtherDay.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdGetFCGEveryOtherDay.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdGetFCGEveryOtherDay.Image = CType(resources.GetObject("cmdGetFCGEveryOtherDay.Image"), System.Drawing.Image)
		Me.cmdGetFCGEveryOtherDay.Location = New System.Drawing.Point(227, 52)
		Me.cmdGetFCGEveryOtherDay.Name = "cmdGetFCGEveryOtherDay"
		Me.cmdGetFCGEveryOtherDay.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdGetFCGEveryOtherDay.Size = New System.Drawing.Size(25, 18)
		Me.cmdGetFCGEveryOtherDay.TabIndex = 222
		Me.ToolTip1.SetToolTip(Me.cmdGetFCGEveryOtherDay, "Open a dialog to choose a file")
		'
		'SSTab1
		'
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage9)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage5)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage6)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage11)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage10)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage2)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage3)
		Me.SSTab1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SSTab1.ItemSize = New System.Drawing.Size(42, 34)
		Me.SSTab1.Location = New System.Drawing.Point(0, 0)
		Me.SSTab1.Multiline = True
		Me.SSTab1.Name = "SSTab1"
		Me.SSTab1.SelectedIndex = 0
		Me.SSTab1.Size = New System.Drawing.Size(518, 507)
		Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
		Me.SSTab1.TabIndex = 0
		'
		'_SSTab1_TabPage9
		'
		Me._SSTab1_TabPage9.Controls.Add(Me.btnConvertLogoTab3)
		Me._SSTab1_TabPage9.Controls.Add(Me.cmdLegacyAdvancedTab3)
		Me._SSTab1_TabPage9.Controls.Add(Me.imBL9)
		Me._SSTab1_TabPage9.Controls.Add(Me.chkBL9)
		Me._SSTab1_TabPage9.Controls.Add(Me.cmdGetBLFile9)
		Me._SSTab1_TabPage9.Controls.Add(Me.tbBLFile9)
		Me._SSTab1_TabPage9.Controls.Add(Me.imBL8)
		Me._SSTab1_TabPage9.Controls.Add(Me.chkBL8)
		Me._SSTab1_TabPage9.Controls.Add(Me.cmdGetBLFile8)
		Me._SSTab1_TabPage9.Controls.Add(Me.tbBLFile8)
		Me._SSTab1_TabPage9.Controls.Add(Me.imBL7)
		Me._SSTab1_TabPage9.Controls.Add(Me.chkBL7)
		Me._SSTab1_TabPage9.Controls.Add(Me.cmdGetBLFile7)
		Me._SSTab1_TabPage9.Controls.Add(Me.tbBLFile7)
		Me._SSTab1_TabPage9.Controls.Add(Me.imBL6)
		Me._SSTab1_TabPage9.Controls.Add(Me.chkBL6)
		Me._SSTab1_TabPage9.Controls.Add(Me.cmdGetBLFile6)
		Me._SSTab1_TabPage9.Controls.Add(Me.tbBLFile6)
		Me._SSTab1_TabPage9.Controls.Add(Me.imBL5)
		Me._SSTab1_TabPage9.Controls.Add(Me.chkBL5)
		Me._SSTab1_TabPage9.Controls.Add(Me.cmdGetBLFile5)
		Me._SSTab1_TabPage9.Controls.Add(Me.tbBLFile5)
		Me._SSTab1_TabPage9.Location = New System.Drawing.Point(4, 106)
		Me._SSTab1_TabPage9.Name = "_SSTab1_TabPage9"
		Me._SSTab1_TabPage9.Size = New System.Drawing.Size(510, 397)
		Me._SSTab1_TabPage9.TabIndex = 9
		Me._SSTab1_TabPage9.Text = "1. Bottom Logos 6-10"
		'
		'btnConvertLogoTab3
		'
		Me.btnConvertLogoTab3.BackColor = System.Drawing.SystemColors.Control
		Me.btnConvertLogoTab3.Cursor = System.Windows.Forms.Cursors.Default
		Me.btnConvertLogoTab3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnConvertLogoTab3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnConvertLogoTab3.Location = New System.Drawing.Point(271, 356)
		Me.btnConvertLogoTab3.Name = "btnConvertLogoTab3"
		Me.btnConvertLogoTab3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.btnConvertLogoTab3.Size = New System.Drawing.Size(110, 36)
		Me.btnConvertLogoTab3.TabIndex = 237
		Me.btnConvertLogoTab3.Text = "Bitmap Conversion     Tool"
		'
		'cmdLegacyAdvancedTab3
		'
		Me.cmdLegacyAdvancedTab3.BackColor = System.Drawing.SystemColors.Control
		Me.cmdLegacyAdvancedTab3.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdLegacyAdvancedTab3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdLegacyAdvancedTab3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdLegacyAdvancedTab3.Location = New System.Drawing.Point(384, 356)
		Me.cmdLegacyAdvancedTab3.Name = "cmdLegacyAdvancedTab3"
		Me.cmdLegacyAdvancedTab3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdLegacyAdvancedTab3.Size = New System.Drawing.Size(110, 36)
		Me.cmdLegacyAdvancedTab3.TabIndex = 238
		Me.cmdLegacyAdvancedTab3.Text = "Advanced..."
		'
		'imBL9
		'
		Me.imBL9.Cursor = System.Windows.Forms.Cursors.Default
		Me.imBL9.Enabled = False
		Me.imBL9.Location = New System.Drawing.Point(361, 271)
		Me.imBL9.Name = "imBL9"
		Me.imBL9.Size = New System.Drawing.Size(130, 48)
		Me.imBL9.TabIndex = 233
		Me.imBL9.TabStop = False
		'
		'chkBL9
		'
		Me.chkBL9.BackColor = System.Drawing.SystemColors.Control
		Me.chkBL9.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkBL9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkBL9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkBL9.Location = New System.Drawing.Point(11, 268)
		Me.chkBL9.Name = "chkBL9"
		Me.chkBL9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkBL9.Size = New System.Drawing.Size(263, 19)
		Me.chkBL9.TabIndex = 234
		Me.chkBL9.Text = "Check here to enable automatic bottom logo 10"
		'
		'cmdGetBLFile9
		'
		Me.cmdGetBLFile9.BackColor = System.Drawing.SystemColors.Control
		Me.cmdGetBLFile9.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdGetBLFile9.Enabled = False
		Me.cmdGetBLFile9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdGetBLFile9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdGetBLFile9.Location = New System.Drawing.Point(292, 296)
		Me.cmdGetBLFile9.Name = "cmdGetBLFile9"
		Me.cmdGetBLFile9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdGetBLFile9.Size = New System.Drawing.Size(51, 18)
		Me.cmdGetBLFile9.TabIndex = 235
		Me.cmdGetBLFile9.Text = "Browse"
		'
		'tbBLFile9
		'
		Me.tbBLFile9.AcceptsReturn = True
		Me.tbBLFile9.AutoSize = False
		Me.tbBLFile9.BackColor = System.Drawing.SystemColors.Window
		Me.tbBLFile9.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.tbBLFile9.Enabled = False
		Me.tbBLFile9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.tbBLFile9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.tbBLFile9.Location = New System.Drawing.Point(11, 295)
		Me.tbBLFile9.MaxLength = 0
		Me.tbBLFile9.Name = "tbBLFile9"
		Me.tbBLFile9.ReadOnly = True
		Me.tbBLFile9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tbBLFile9.Size = New System.Drawing.Size(271, 21)
		Me.tbBLFile9.TabIndex = 236
		Me.tbBLFile9.Text = ""
		'
		'imBL8
		'
		Me.imBL8.Cursor = System.Windows.Forms.Cursors.Default
		Me.imBL8.Enabled = False
		Me.imBL8.Location = New System.Drawing.Point(362, 209)
		Me.imBL8.Name = "imBL8"
		Me.imBL8.Size = New System.Drawing.Size(130, 48)
		Me.imBL8.TabIndex = 229
		Me.imBL8.TabStop = False
		'
		'chkBL8
		'
		Me.chkBL8.BackColor = System.Drawing.SystemColors.Control
		Me.chkBL8.Cursor = System.Windows.Forms.Cursors.Default
		Me.InitializeComponentPart2()
		Me.InitializeComponentPart3()
		Me.InitializeComponentPart4()
		Me.InitializeComponentPart5()
		Me.InitializeComponentPart6()
		Me.InitializeComponentPart7()
		Me.InitializeComponentPart8()
		Me.InitializeComponentPart9()
	End Sub
#End Region
End Class
