Option Strict Off
Option Explicit On
Imports ReceiptWare.XMLPSParser
Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' WithEvents lets handlers bind to these controls through Handles clauses. Assigning a
    ''' different control to one of these fields moves those handlers to the new control and
    ''' detaches them from the old one.
    ''' </summary>
    Public WithEvents tbRCGTotalAmt As System.Windows.Forms.TextBox
    Public WithEvents grpRCGTotalGTLT As System.Windows.Forms.GroupBox
    Public WithEvents grpFCGDepBal As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Radio buttons exclude each other according to the container they are placed in, not
    ''' according to these declarations.
    ''' </summary>
    Public WithEvents rbFCGDep_GreaterThan As System.Windows.Forms.RadioButton
    Public WithEvents rbFCGDep_LessThan As System.Windows.Forms.RadioButton
    Public WithEvents rbFCGTotal_Balance As System.Windows.Forms.RadioButton
    Public WithEvents rbFCGTotal_Deposit As System.Windows.Forms.RadioButton
    Public WithEvents rbFCGBal_GreaterThan As System.Windows.Forms.RadioButton
    Public WithEvents rbFCGBal_LessThan As System.Windows.Forms.RadioButton
    Public WithEvents tbFCGBalAmt As System.Windows.Forms.TextBox
    Public WithEvents labelFCGBalAmt As System.Windows.Forms.Label
    Public WithEvents labelFCGDepAmt As System.Windows.Forms.Label
    Public WithEvents tbFCGDepAmt As System.Windows.Forms.TextBox
    Public WithEvents chkFCGEnableGrp_DepBal As System.Windows.Forms.CheckBox
    Public WithEvents chkFCGEnableGrp_TimeDate As System.Windows.Forms.CheckBox
    Public WithEvents chkFCGEnableGrp_Total As System.Windows.Forms.CheckBox
    Public WithEvents btnConvertLogoTab2 As System.Windows.Forms.Button
    Public WithEvents cmdLegacyAdvancedTab2 As System.Windows.Forms.Button
    Public WithEvents btnConvertLogoTab3 As System.Windows.Forms.Button
    Public WithEvents cmdLegacyAdvancedTab3 As System.Windows.Forms.Button
    Public WithEvents grpFCGTotalGTLT As System.Windows.Forms.GroupBox
    Public WithEvents grpFCGBalanceGTLT As System.Windows.Forms.GroupBox
    Public WithEvents cmdNextFCGTrig As System.Windows.Forms.Button
    Public WithEvents cmdPrevFCGTrig As System.Windows.Forms.Button

End Class
