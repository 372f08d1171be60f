Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Imports System.Data.SqlClient
Imports ReceiptWare.support
Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Declaring these fields WithEvents lets handlers name them in Handles clauses. Assigning a
	''' different control to one of these fields moves those handlers to the new control.
	''' </summary>
	Public WithEvents chkBL As System.Windows.Forms.CheckBox
	Public WithEvents cmdGetRCGFile As System.Windows.Forms.Button
	Public WithEvents cmdGetRCGEveryOtherDay As System.Windows.Forms.Button
	Public WithEvents cmdGetRCGEndDate As System.Windows.Forms.Button
	Public WithEvents cmdGetRCGStartDate As System.Windows.Forms.Button
	Public WithEvents cmdGetFCGEveryOtherDay As System.Windows.Forms.Button
	Public WithEvents imRCG As System.Windows.Forms.PictureBox
	Public WithEvents chkRCGEnableTotal As System.Windows.Forms.CheckBox
	Public WithEvents tbRCGFile As System.Windows.Forms.TextBox
	Public WithEvents tbRCGEndDate As System.Windows.Forms.TextBox
	Public WithEvents tbRCGStartDate As System.Windows.Forms.TextBox
	Public WithEvents chkRCGEnableTimeDate As System.Windows.Forms.CheckBox
	Public WithEvents tbRCGEveryOtherDay As System.Windows.Forms.TextBox
	Public WithEvents tbRCGIndex As System.Windows.Forms.TextBox
	Public WithEvents cmdNextRCGTrig As System.Windows.Forms.Button
	Public WithEvents cmdPrevRCGTrig As System.Windows.Forms.Button
	Public WithEvents tbFCGIndex As System.Windows.Forms.TextBox
	Public WithEvents cmdGetFCGFile As System.Windows.Forms.Button
	Public WithEvents cmdGetFCGStartDate As System.Windows.Forms.Button
	Public WithEvents cmdGetFCGEndDate As System.Windows.Forms.Button
	''' <summary>
	''' Windows Forms allows only one checked radio button per container. These total choices
	''' exclude each other only while they share one container, such as grpFCGTotal.
	''' </summary>
	Public WithEvents rbFCGTotal_Annuities As System.Windows.Forms.RadioButton
	Public WithEvents rbFCGTotal_Saving As System.Windows.Forms.RadioButton
	Public WithEvents rbFCGTotal_Mortgage As System.Windows.Forms.RadioButton
	Public WithEvents rbFCGTotal_IRA As System.Windows.Forms.RadioButton
	Public WithEvents rbFCGTotal_MoneyMarket As System.Windows.Forms.RadioButton
	Public WithEvents rbFCGTotal_CC As System.Windows.Forms.RadioButton
	Public WithEvents rbFCGTotal_NewAccts As System.Windows.Forms.RadioButton
	Public WithEvents tbFCGFile As System.Windows.Forms.TextBox
	Public WithEvents tbFCGEndDate As System.Windows.Forms.TextBox
	Public WithEvents tbFCGStartDate As System.Windows.Forms.TextBox
	Public WithEvents tbFCGEveryOtherDay As System.Windows.Forms.TextBox
	Public WithEvents grpFCGTotal As System.Windows.Forms.GroupBox
	Public WithEvents grpFCGTimeDate As System.Windows.Forms.GroupBox
	Public WithEvents rbFCGTotal_Checking As System.Windows.Forms.RadioButton
	Public WithEvents grpFCGTimeAmPm As System.Windows.Forms.GroupBox
	Public WithEvents grpRCGTotal As System.Windows.Forms.GroupBox
	Public WithEvents grpRCGDateTime As System.Windows.Forms.GroupBox
End Class
