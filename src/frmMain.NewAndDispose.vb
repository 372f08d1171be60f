' Declares the main form's event-bound controls, some date and flag fields and a list of
' total-label spellings, plus the constructor and the Dispose override. The constructor runs the
' base Form constructor first. Only if m_vb6FormDefInstance is still empty does it store this
' instance there: either because m_InitializingDefInstance is set, or because the executing
' assembly's entry point is declared on this form's type. After that it calls InitializeComponent
' to build the controls. Dispose frees the components container only on an explicit dispose, then
' always calls the base form's Dispose.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility.VB6
Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Declaring each control WithEvents lets handlers that use Handles clauses attach to it, and
    ''' assigning a different control to one of these fields moves those handlers to the new
    ''' control.
    ''' </summary>
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents lbFileRef As System.Windows.Forms.ListBox
    Public WithEvents cmdPrevLCTrig As System.Windows.Forms.Button
    Public WithEvents cmdNextLCTrig As System.Windows.Forms.Button
    Public WithEvents tbLCIndex As System.Windows.Forms.TextBox
    Public WithEvents tbLCTrigger As System.Windows.Forms.TextBox
    Public WithEvents lblLCTHeader As System.Windows.Forms.Label
    Public WithEvents lblLCTIndexLabel As System.Windows.Forms.Label
    Public WithEvents lblLCTString As System.Windows.Forms.Label
    Public WithEvents Picture3 As System.Windows.Forms.Panel
    Public WithEvents chkNTSuspendMM As System.Windows.Forms.CheckBox
    Public WithEvents chkNTSuspendWM As System.Windows.Forms.CheckBox
    Public WithEvents chkNTSuspendTL As System.Windows.Forms.CheckBox
    Public WithEvents chkNTSuspendBL As System.Windows.Forms.CheckBox
    Public WithEvents frNTFeatureMask As System.Windows.Forms.GroupBox
    Public WithEvents tbNTSuspendCount As System.Windows.Forms.TextBox
    Public WithEvents rbNTNoReplace As System.Windows.Forms.RadioButton
    Public WithEvents rbNTReplace As System.Windows.Forms.RadioButton
    Public WithEvents frNTBehavior As System.Windows.Forms.GroupBox
    Public WithEvents tbNTTrigger As System.Windows.Forms.TextBox
    Public WithEvents cmdPrevNTrig As System.Windows.Forms.Button
    Public WithEvents cmdNextNTrig As System.Windows.Forms.Button
    Public WithEvents chkNTDelay As System.Windows.Forms.CheckBox
    Public WithEvents tbNTIndex As System.Windows.Forms.TextBox
    Public WithEvents lblNTSuspendCount As System.Windows.Forms.Label
    Public WithEvents lblNTString As System.Windows.Forms.Label
    Public WithEvents lblNTIndexLabel As System.Windows.Forms.Label
    Public WithEvents lblNTHeader As System.Windows.Forms.Label
    Public WithEvents Picture4 As System.Windows.Forms.Panel
    Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents cmdClearUser As System.Windows.Forms.Button
    Public WithEvents tbUserCmds As System.Windows.Forms.TextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents cmdSamplePrint As System.Windows.Forms.Button
    Public WithEvents cmdTryDownload As System.Windows.Forms.Button
    Public WithEvents btnPSSaveAXIFile As System.Windows.Forms.Button
    Public WithEvents Label35 As System.Windows.Forms.Label
    Public WithEvents lblPSStep3 As System.Windows.Forms.Label
    Public WithEvents Label23 As System.Windows.Forms.Label
    Public WithEvents lblPSStep2 As System.Windows.Forms.Label
    Public WithEvents lblPSStep1 As System.Windows.Forms.Label
    Public WithEvents Label31 As System.Windows.Forms.Label
    Public WithEvents Label32 As System.Windows.Forms.Label
    Public WithEvents Line4 As System.Windows.Forms.Label
    Public WithEvents Line2 As System.Windows.Forms.Label
    Public WithEvents fraPrintSample As System.Windows.Forms.GroupBox
    Public WithEvents lblMaxSpeed As System.Windows.Forms.Label
    Public WithEvents _SSTab1_TabPage2 As System.Windows.Forms.TabPage
	
	
	''' <summary>
	''' Field initializers run after MyBase.New but before the rest of the constructor body, so this
	''' flag is already True while InitializeComponent builds the controls.
	''' </summary>
	Private m_IsInitializing As Boolean = True
	
	''' <summary>
	''' Both dates take the current date, with a midnight time, when the form is constructed, so
	''' stDate and eDate start as the same single day.
	''' </summary>
	Public stDate As Date = Today
	Public eDate As Date = Today
	
	'*******************************************************************************************************************************
    Public totalFormatValue() As Object = New String() {"AMOUNT", "Amount", "amount", "AMT", "amt", "AMOUNT DUE", "Amount Due", "Amount due", "amount due", "AMT. DUE", "Amt. Due", "amt. Due", "amt. due", "BALANCE", "Balance", "balance", "BALANCE DUE", "Balance Due", "Balance due", "balance due", "BAL", "BAL DUE", "Bal Due", "Bal due", "bal due", "DUE", "Due", "due", "Eat In", "Eat in", "eat in", "FS BAL DUE", "FEE", "Fee", "fee", "NEWBAL", "NewBal", "newbal", "NEW BALANCE", "New Balance", "new balance", "ORDER TOTAL", "Order Total", "order total", "PAYMENT", "Payment", "payment", "PURCHASE", "Purchase", "purchase", "SALE", "Sale", "sale", "SALE TOTAL", "Sale Total", "sale total", "SALE AMT", "Sale Amt", "sale amt", "SALE AMOUNT", "Sale Amount", "sale amount", "SUBTOTAL", "SUB TOTAL", "SUB-TOTAL", "Subtotal", "Sub total", "Sub-total", "SubTotal", "Sub Total", "Sub-Total", "subtotal", "sub total", "sub-total", "TOTAL", "Total", "total", "TOTL", "Totl", "totl", "TOTAL AMOUNT", "Total Amount", "Total amount", "total amount", "TOTAL AMT", "Total Amt", "total amt", "TOTL.", "Totl.", "totl.", "TOTAL AMT DUE", "Total Amt Due", "Total amt due", "total amt due", "TOTAL AMOUNT DUE", "Total Amount Due", "Total amount due", "total amount due", "TOTAL AMT. DUE", "Total Amt. Due", "Total amt. due", "total amt. due", "TTL", "Ttl", "ttl", "TTL.", "Ttl.", "ttl.", "*TTL", "*Ttl", "*ttl", "TOTAL CHARGED", "Total Charged", "Total charged", "total charged", "TOTAL DUE", "Total Due", "Total due", "total due", "TOTAL FEE", "Total Fee", "Total fee", "total fee", "TOTAL PURCHASE", "Total Purchase", "total purchase", "TOTAL SALE", "Total Sale", "Total sale", "total sale", "TRANSACTION TOTAL AMOUNT", "Transaction Total Amount", "Transaction total amount", "transaction total amount"}
	
	
	'UPGRADE_WARNING: Lower bound of array totalFormatValue was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE2-7123-476E-8A40-01663EB0FC2C"'
	
	
    Private m_waitForEverythingToLoadAndFinishInitializing As Boolean

	Public Sub New()
		MyBase.New()
		' Only the first instance that qualifies is recorded, and any later form leaves the
		' existing value in place.
		If m_vb6FormDefInstance Is Nothing Then
			' When m_InitializingDefInstance is set, this instance is taken without checking the
			' entry point.
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
					' This compares the type that declares the entry point with this form's
					' runtime type. If the assembly has no entry point, EntryPoint is Nothing, and
					' the resulting exception is swallowed by the empty Catch, so nothing is
					' recorded and construction continues.
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		InitializeComponent()
	End Sub

	''' <summary>
	''' Disposing is True when called through Dispose() and False from the finalizer. In the
	''' finalizer case, managed objects such as the components container must not be touched.
	''' </summary>
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' The base call runs whether Disposing is True or False, so the form's own handle and base
		' resources are released even when components was Nothing.
		MyBase.Dispose(Disposing)
	End Sub
End Class
