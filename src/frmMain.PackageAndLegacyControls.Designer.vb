Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports ISWIBUILDLib
Imports System.Threading
Imports System
Imports ISWizUtil

Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	''' <summary>
	''' Every control is declared WithEvents so its events can be bound with Handles clauses;
	''' removing WithEvents from a field stops any Handles clause naming it from compiling.
	''' </summary>
	Public WithEvents Timer1 As System.Windows.Forms.Timer
	Public WithEvents tbBEFile As System.Windows.Forms.TextBox
	Public WithEvents cmdPrepareBE As System.Windows.Forms.Button
	Public WithEvents cmdGetBEFile As System.Windows.Forms.Button
	Public WithEvents cmdCfgConduit As System.Windows.Forms.Button
	Public WithEvents btnPDASaveFile As System.Windows.Forms.Button
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents lblStep1 As System.Windows.Forms.Label
	Public WithEvents lblStep2 As System.Windows.Forms.Label
	Public WithEvents Label13 As System.Windows.Forms.Label
	Public WithEvents Label19 As System.Windows.Forms.Label
	Public WithEvents Label20 As System.Windows.Forms.Label
	Public WithEvents Label21 As System.Windows.Forms.Label
	Public WithEvents Line7 As System.Windows.Forms.Label
	Public WithEvents Line8 As System.Windows.Forms.Label
	Public WithEvents Label24 As System.Windows.Forms.Label
	Public WithEvents Label25 As System.Windows.Forms.Label
	Public WithEvents Line9 As System.Windows.Forms.Label
	Public WithEvents frPDA As System.Windows.Forms.GroupBox
	Public WithEvents tbRecFileDir As System.Windows.Forms.TextBox
	Public WithEvents cmdPrepareDL As System.Windows.Forms.Button
	Public WithEvents btnDPSaveAXIFile As System.Windows.Forms.Button
	Public WithEvents btnDPSelectDLDirectory As System.Windows.Forms.Button
	Public WithEvents Label18 As System.Windows.Forms.Label
	Public WithEvents lblStep3x As System.Windows.Forms.Label
	Public WithEvents Label17 As System.Windows.Forms.Label
	Public WithEvents lblStep4x As System.Windows.Forms.Label
	Public WithEvents lblDPSaveAXIFile As System.Windows.Forms.Label
	Public WithEvents Label33 As System.Windows.Forms.Label
	Public WithEvents Line5 As System.Windows.Forms.Label
	Public WithEvents Line6 As System.Windows.Forms.Label
	Public WithEvents frPC As System.Windows.Forms.GroupBox
	Public WithEvents _SSTab1_TabPage3 As System.Windows.Forms.TabPage
	Public WithEvents lblSliderLight As System.Windows.Forms.Label
	Public WithEvents lblSliderDark As System.Windows.Forms.Label
	Public WithEvents lblSlider As System.Windows.Forms.Label
	Public WithEvents imWM As System.Windows.Forms.PictureBox
	Public WithEvents imRL As System.Windows.Forms.PictureBox
	Public WithEvents imTL As System.Windows.Forms.PictureBox
	Public WithEvents chkDebug As System.Windows.Forms.CheckBox
	Public WithEvents cmdGetWMFile As System.Windows.Forms.Button
	Public WithEvents tbWMFile As System.Windows.Forms.TextBox
	Public WithEvents chkWM As System.Windows.Forms.CheckBox
	Public WithEvents cmdGetRLFile As System.Windows.Forms.Button
	Public WithEvents tbRLFile As System.Windows.Forms.TextBox
	Public WithEvents chkMM As System.Windows.Forms.CheckBox
	Public WithEvents cmdGetTLFile As System.Windows.Forms.Button
	Public WithEvents tbTLFile As System.Windows.Forms.TextBox
	Public WithEvents chkTL As System.Windows.Forms.CheckBox
	Public WithEvents btnConvertLogo As System.Windows.Forms.Button
	Public WithEvents cmdLegacyAdvanced As System.Windows.Forms.Button
	Public WithEvents _SSTab1_TabPage4 As System.Windows.Forms.TabPage
	Public WithEvents Line1 As System.Windows.Forms.Label
	Public WithEvents _imTo_1 As System.Windows.Forms.PictureBox
	Public WithEvents _imFrom_1 As System.Windows.Forms.PictureBox
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents _imTo_0 As System.Windows.Forms.PictureBox
	Public WithEvents _imFrom_0 As System.Windows.Forms.PictureBox
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents _chkReverseSub_0 As System.Windows.Forms.CheckBox
	Public WithEvents _chkDblWideSub_0 As System.Windows.Forms.CheckBox
	Public WithEvents _chkColorReverseSub_0 As System.Windows.Forms.CheckBox
	Public WithEvents _chkColorReverseSub_1 As System.Windows.Forms.CheckBox
	Public WithEvents _chkColorSub_1 As System.Windows.Forms.CheckBox
	Public WithEvents _chkCompressedSub_1 As System.Windows.Forms.CheckBox
#End Region 
End Class
