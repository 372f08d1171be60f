' Declares the form's designer-created control fields, shared and per-instance state fields, and
' three private string constants; it holds no methods, so all behaviour lies in code that reads
' and sets these fields.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.FileIO
Imports System.IO

Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	''' <summary>
	''' WithEvents lets methods of this class attach to these controls' events through Handles
	''' clauses, and assigning a new control to a field moves those handlers to it.
	''' </summary>
	Friend WithEvents lbShadeVal As System.Windows.Forms.Label
	Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
	Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
	Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
	Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
	Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
	Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
	Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
	Friend WithEvents trackbarWMShadeVal As System.Windows.Forms.TrackBar
	Friend WithEvents chkFinDollarSignPresent As System.Windows.Forms.CheckBox
	Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
	Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
	Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
	Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
	Friend WithEvents _SSTab1_TabPage11 As System.Windows.Forms.TabPage
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public MainMenu1 As System.Windows.Forms.MainMenu
#End Region

#Region "Form level variables"
''' <summary>
''' Both fields are Shared, so one value of each is kept for the whole program rather than one per
''' form.
''' </summary>
Private Shared m_vb6FormDefInstance As frmMain
Private Shared m_InitializingDefInstance As Boolean
Friend mbNotSaved As Boolean
Private mbUserAdditionsChanged As Boolean
Private msTriggerHelper As modGlobals.triggerCommandRecord
Private mAXIFile As String
Private mbSkipChangeCode As Boolean
Private mGraphicToPrint As String
''' <summary>
''' These constants are fixed at compile time and visible only within frmMain.
''' </summary>
Private Const cVersionKey As String = "ReceiptWare version: "
Private Const cUserSectionKey As String = "' -----Add any other configuration information below here-----"
Private Const cBaudRateKey As String = "' Download at max baud rate"
''' <summary>
''' Starts as Nothing, so reading its members before assignment throws a NullReferenceException.
''' </summary>
Private logoFile As FileInfo
#End Region

End Class
