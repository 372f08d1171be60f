' Edits the logo, ribbon and watermark print parameters held in shared records and in an option
' bit byte outside this form. Load copies each stored value into a text box, slider, radio button
' or check box. ApplyChanges range-checks the text boxes and writes accepted values and control
' states back; OK and Apply call it, while the four default buttons only refill controls. Which
' groups ApplyChanges reads depends on check boxes of frmMain. A single default instance is kept
' in a shared field and handed out through DefInstance.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Friend Class frmLCOptions
	Inherits System.Windows.Forms.Form

	Public Sub New()
		MyBase.New()
		' Only the first instance can register itself as the default: either one created by
		' DefInstance, which raises m_InitializingDefInstance around its New call, or one whose
		' class holds the program's entry point.
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				' Any exception from the entry-point lookup is swallowed, leaving the instance
				' unregistered.
				Try
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		InitializeComponent()
	End Sub
	
	Private Sub cmdApply_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdApply.Click
		
		' The preview is reloaded even when ApplyChanges rejected a field, so it shows whatever
		' values were accepted.
		ApplyChanges()
        frmReceiptPreview.DefInstance.Form_Reload_Preview()

	End Sub
	
	''' <summary>
	''' Returns True only when every field it checks is in range. A rejected field shows a message,
	''' has its text box restored from the stored record and leaves that record member unchanged.
	''' The remaining fields are still applied, so a False result means a partial apply.
	''' </summary>
	Private Function ApplyChanges() As Boolean
		
		Dim bottomLogoPresent As Boolean
		Dim j As Short
		Dim sMessage As String
		
		ApplyChanges = True
		
		' Each option bit written below is set or cleared in place. The others, and bits 0-2 while
		' the margin message is off on the main form, keep their stored value.
		
		If frmMain.DefInstance.chkTL.CheckState = System.Windows.Forms.CheckState.Checked Then
			
			' Val takes the leading number of the text, so "12abc" gives 12. Empty or non-numeric
			' text gives 0, which lies inside this -99 to 154 range and is stored.
			j = Val(tbParamTLs.Text)
			If j < -99 Or j > 154 Then
				sMessage = "The " & lblTLs.Text & " parameter is out of range." & vbCrLf & "The allowed range is: " & VB6.Format(-99) & "-" & VB6.Format(154) & "." & vbCrLf & "The parameter will not be changed."
				Call MsgBox(sMessage, MsgBoxStyle.Exclamation Or MsgBoxStyle.MsgBoxHelp, "")
				tbParamTLs.Text = CStr(topLogoRecord.s)
				ApplyChanges = False
			Else
				topLogoRecord.s = j
			End If
			
			
			j = Val(tbParamTLp.Text)
			If j < 0 Or j > 254 Then
				sMessage = "The " & lblTLp.Text & " parameter is out of range." & vbCrLf & "The allowed range is: " & VB6.Format(0) & "-" & VB6.Format(254) & "." & vbCrLf & "The parameter will not be changed."
				Call MsgBox(sMessage, MsgBoxStyle.Exclamation Or MsgBoxStyle.MsgBoxHelp, "")
				tbParamTLp.Text = CStr(topLogoRecord.p)
				ApplyChanges = False
            Else
                topLogoRecord.p = j
			End If
			
            ' The slider top, 100, is stored as speed 0, and frmLCOptions_Load maps 0 back to 100,
            ' so that end round-trips. Any other position, 21 to 99, is stored as is.
            If trackbarTopLogo.Value = 100 Then
                topLogoRecord.printSpeed = 0
            Else
                topLogoRecord.printSpeed = trackbarTopLogo.Value
            End If

		End If
		
		'See if a bottom logo is present
		bottomLogoPresent = False
		' Any of the ten bottomLogoSelected slots marks the bottom logo as present. Here j is only
		' a loop counter, and it is reused below.
		For j = 0 To 9
			If bottomLogoSelected(j) Then bottomLogoPresent = True
		Next j
		If bottomLogoPresent Then
			
			' Unlike the top logo fields, 0 is rejected here, so empty text fails this check.
			j = Val(tbParamBLs.Text)
			If j < 1 Or j > 255 Then
				sMessage = "The " & lblBLs.Text & " parameter is out of range." & vbCrLf & "The allowed range is: " & VB6.Format(1) & "-" & VB6.Format(255) & "." & vbCrLf & "The parameter will not be changed."
				Call MsgBox(sMessage, MsgBoxStyle.Exclamation Or MsgBoxStyle.MsgBoxHelp, "")
				tbParamBLs.Text = CStr(bottomLogoRecord.s)
				ApplyChanges = False
			Else
				bottomLogoRecord.s = j
			End If
			
			
			j = Val(tbParamBLp.Text)
			If j < 0 Or j > 255 Then
				sMessage = "The " & lblBLp.Text & " parameter is out of range." & vbCrLf & "The allowed range is: " & VB6.Format(0) & "-" & VB6.Format(255) & "." & vbCrLf & "The parameter will not be changed."
				Call MsgBox(sMessage, MsgBoxStyle.Exclamation Or MsgBoxStyle.MsgBoxHelp, "")
				tbParamBLp.Text = CStr(bottomLogoRecord.p)
				ApplyChanges = False
            Else
                bottomLogoRecord.p = j
			End If

            If trackbarBottomLogo.Value = 100 Then
                bottomLogoRecord.printSpeed = 0
            Else
                bottomLogoRecord.printSpeed = trackbarBottomLogo.Value
            End If
		End If
		
		' The cut option is written whether or not a bottom logo is present. 144 is bits 4 and 7
		' together (16 + 128).
		If chkCutbefBL.CheckState = System.Windows.Forms.CheckState.Checked Then
			bytLegacyOptionsLB = bytLegacyOptionsLB Or 144 'Set bits 4 and 7
		Else
			bytLegacyOptionsLB = bytLegacyOptionsLB And Not 144 'Clear bits 4 and 7
		End If
		
		If frmMain.DefInstance.chkMM.CheckState = System.Windows.Forms.CheckState.Checked Then
			
			j = Val(tbParamRLs.Text)
			If j < 1 Or j > 254 Then
				sMessage = "The " & lblRLs.Text & " parameter is out of range." & vbCrLf & "The allowed range is: " & VB6.Format(1) & "-" & VB6.Format(254) & "." & vbCrLf & "The parameter will not be changed."
				Call MsgBox(sMessage, MsgBoxStyle.Exclamation Or MsgBoxStyle.MsgBoxHelp, "")
				tbParamRLs.Text = CStr(ribbonLogoRecord.s)
				ApplyChanges = False
			Else
				ribbonLogoRecord.s = j
			End If
			
			
			j = Val(tbParamRLr.Text)
			If j < 1 Or j > 255 Then
				sMessage = "The " & lblRLr.Text & " parameter is out of range." & vbCrLf & "The allowed range is: " & VB6.Format(1) & "-" & VB6.Format(255) & "." & vbCrLf & "The parameter will not be changed."
				Call MsgBox(sMessage, MsgBoxStyle.Exclamation Or MsgBoxStyle.MsgBoxHelp, "")
				tbParamRLr.Text = CStr(ribbonLogoRecord.r)
				ApplyChanges = False
            Else
                ribbonLogoRecord.r = j
			End If
			
			
			' If no radio button is checked, t keeps its stored value. The codes 0-3 mirror the
			' Select Case in frmLCOptions_Load.
			If rbRLToggleLeftAndRight.Checked = True Then
				ribbonLogoRecord.t = 0
			ElseIf rbRLToggleLeftThenRight.Checked = True Then 
				ribbonLogoRecord.t = 1
			ElseIf rbRLToggleRight.Checked = True Then 
				ribbonLogoRecord.t = 2
			ElseIf rbRLToggleLeft.Checked = True Then 
				ribbonLogoRecord.t = 3
			End If
			
			If chkMMatTL.CheckState = System.Windows.Forms.CheckState.Checked Then 
				bytLegacyOptionsLB = bytLegacyOptionsLB Or 1 'Set bit 0
			Else
                bytLegacyOptionsLB = bytLegacyOptionsLB And Not 1 'Clear bit 0
			End If
			If chkMMatRL.CheckState = System.Windows.Forms.CheckState.Checked Then 
				bytLegacyOptionsLB = bytLegacyOptionsLB Or 2 'Set bit 1
			Else
                bytLegacyOptionsLB = bytLegacyOptionsLB And Not 2 'Clear bit 1
			End If
			If chkMMatBL.CheckState = System.Windows.Forms.CheckState.Checked Then 
				bytLegacyOptionsLB = bytLegacyOptionsLB Or 4 'Set bit 2
			Else
                bytLegacyOptionsLB = bytLegacyOptionsLB And Not 4 'Clear bit 2
			End If
		End If
		' The watermark fields follow the same reject-and-restore pattern, read only while chkWM
		' on the main form is checked.
		If frmMain.DefInstance.chkWM.CheckState = System.Windows.Forms.CheckState.Checked Then
			
			j = Val(tbParamWMs.Text)
			If j < 1 Or j > 254 Then
				sMessage = "The " & lblWMs.Text & " parameter is out of range." & vbCrLf & "The allowed range is: " & VB6.Format(1) & "-" & VB6.Format(254) & "." & vbCrLf & "The parameter will not be changed."
				Call MsgBox(sMessage, MsgBoxStyle.Exclamation Or MsgBoxStyle.MsgBoxHelp, "")
				tbParamWMs.Text = CStr(watermarkLogoRecord.s)
				ApplyChanges = False
			Else
				watermarkLogoRecord.s = j
			End If
			
			
			j = Val(tbParamWMr.Text)
			If j < 1 Or j > 255 Then
				sMessage = "The " & lblWMr.Text & " parameter is out of range." & vbCrLf & "The allowed range is: " & VB6.Format(1) & "-" & VB6.Format(255) & "." & vbCrLf & "The parameter will not be changed."
				Call MsgBox(sMessage, MsgBoxStyle.Exclamation Or MsgBoxStyle.MsgBoxHelp, "")
				tbParamWMr.Text = CStr(watermarkLogoRecord.r)
				ApplyChanges = False
			Else
				watermarkLogoRecord.r = j
			End If
		End If
		
	End Function
	
	''' <summary>
	''' Like the other default buttons, this changes controls only; nothing reaches the records
	''' until Apply or OK runs ApplyChanges. Slider position 100 becomes speed 0 when applied.
	''' </summary>
	Private Sub cmdBLDefaults_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBLDefaults.Click
		
		'---------------------------------------------------------------------------------------
		' Procedure : cmdBLDefaults_Click
		' Purpose   : To set defaults on the bottom logo page of the LC advanced dialog.
		'---------------------------------------------------------------------------------------
		tbParamBLs.Text = "48"
		tbParamBLp.Text = "160"

        trackbarBottomLogo.Value = 100

		chkCutbefBL.CheckState = System.Windows.Forms.CheckState.Unchecked
		
	End Sub
	
	''' <summary>
	''' Closing here discards unapplied edits, but anything already written by Apply stays in the
	''' records.
	''' </summary>
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
		
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		' A False result keeps the dialog open, with the rejected text boxes already showing their
		' stored values.
		If ApplyChanges() = True Then
			Me.Close()
		End If
	End Sub


    Private Sub cmdRLDefaults_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRLDefaults.Click

        '---------------------------------------------------------------------------------------
        ' Procedure : cmdRLDefaults_Click
        ' Purpose   : To set defaults on the ribbon page of the LC advanced dialog.
        '---------------------------------------------------------------------------------------
        tbParamRLs.Text = "1"
        tbParamRLr.Text = "7"
        rbRLToggleLeftThenRight.Checked = True
        ' The three margin-message boxes are cleared, which clears bits 0-2 only if Apply or OK
        ' runs while chkMM is checked.
        chkMMatTL.CheckState = System.Windows.Forms.CheckState.Unchecked
        chkMMatRL.CheckState = System.Windows.Forms.CheckState.Unchecked
        chkMMatBL.CheckState = System.Windows.Forms.CheckState.Unchecked

    End Sub

	Private Sub cmdTLDefaults_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTLDefaults.Click
		
		'---------------------------------------------------------------------------------------
		' Procedure : cmdTLDefaults_Click
		' Purpose   : To set default values on the Top Logo page of the LC advanced dialog.
		'---------------------------------------------------------------------------------------
		tbParamTLs.Text = "50"
		tbParamTLp.Text = "48"
        trackbarTopLogo.Value = 100
	End Sub
	
	Private Sub cmdWMDefaults_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdWMDefaults.Click
		
		'---------------------------------------------------------------------------------------
		' Procedure : cmdWMDefaults_Click
		' Purpose   : to set defaults on the watermark page of the LC advanced dialog.
		'---------------------------------------------------------------------------------------
		tbParamWMs.Text = "50"
		tbParamWMr.Text = "25"
		
		
	End Sub
	
	Private Sub frmLCOptions_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		' Centres the form on the primary screen: X = (screen width - form width) / 2, e.g. (1920
		' - 600) / 2 = 660, and likewise for Y. The twip conversions cancel out. BoundsSpecified
		' limits the call to X and Y, so the size is untouched.
		Me.SetBounds((VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2)), (VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2)), 0, 0, Windows.Forms.BoundsSpecified.X Or Windows.Forms.BoundsSpecified.Y)
        ' Set the slider range for top logo.
        If (Me.trackbarTopLogo.Maximum <= 21) Then Me.trackbarTopLogo.Maximum = 22
        Me.trackbarTopLogo.Minimum = 21
        Me.trackbarTopLogo.Maximum = 100

        ' Set the slider range for bottom logo.
        If (Me.trackbarBottomLogo.Maximum <= 21) Then Me.trackbarBottomLogo.Maximum = 22
        Me.trackbarBottomLogo.Minimum = 21
        Me.trackbarBottomLogo.Maximum = 100

        ' Stored speeds are clamped into the slider range: 0 or above 100 shows as 100, and 1 to
        ' 20 as 21. For example, a stored 15 shows as 21 and is saved as 21 on the next apply.
        If (topLogoRecord.printSpeed = 0) Or (topLogoRecord.printSpeed > 100) Then
            trackbarTopLogo.Value = 100
        ElseIf (topLogoRecord.printSpeed < 21) Then
            trackbarTopLogo.Value = 21
        Else
            trackbarTopLogo.Value = CInt(topLogoRecord.printSpeed)
        End If
        If (bottomLogoRecord.printSpeed = 0) Or (bottomLogoRecord.printSpeed > 100) Then
            trackbarBottomLogo.Value = 100
        ElseIf (bottomLogoRecord.printSpeed < 21) Then
            trackbarBottomLogo.Value = 21
        Else
            trackbarBottomLogo.Value = CInt(bottomLogoRecord.printSpeed)
        End If

        tbParamTLs.Text = VB6.Format(topLogoRecord.s)
        tbParamTLp.Text = VB6.Format(topLogoRecord.p)

        tbParamBLs.Text = VB6.Format(bottomLogoRecord.s)
        tbParamBLp.Text = VB6.Format(bottomLogoRecord.p)

        tbParamRLs.Text = VB6.Format(ribbonLogoRecord.s)
        tbParamRLr.Text = VB6.Format(ribbonLogoRecord.r)
        ' A t outside 0-3 leaves the radio buttons in their designer state.
        Select Case ribbonLogoRecord.t
            Case 0
                rbRLToggleLeftAndRight.Checked = True
            Case 1
                rbRLToggleLeftThenRight.Checked = True
            Case 2
                rbRLToggleRight.Checked = True
            Case 3
                rbRLToggleLeft.Checked = True
        End Select

        tbParamWMs.Text = VB6.Format(watermarkLogoRecord.s)
        tbParamWMr.Text = VB6.Format(watermarkLogoRecord.r)

        ' Bits here only ever tick these boxes; a clear bit leaves each box as the designer set
        ' it.
        If bytLegacyOptionsLB And &H1 Then chkMMatTL.CheckState = System.Windows.Forms.CheckState.Checked
        If bytLegacyOptionsLB And &H2 Then chkMMatRL.CheckState = System.Windows.Forms.CheckState.Checked
        If bytLegacyOptionsLB And &H4 Then chkMMatBL.CheckState = System.Windows.Forms.CheckState.Checked
        ' Not 111 keeps every bit except 0-3, 5 and 6. The box is therefore ticked when bit 4, bit
        ' 7 or any higher bit is set, matching the 144 mask that ApplyChanges writes.
        If bytLegacyOptionsLB And (Not (111)) Then chkCutbefBL.CheckState = System.Windows.Forms.CheckState.Checked

    End Sub
	
	Private Sub frmLCOptions_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' KeyData holds modifier flags from bit 16 up, so dividing by &H10000 yields 1 for Shift,
		' 2 for Ctrl and 4 for Alt. Alt+G gives &H40047 \ &H10000 = 4.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		' Only Alt alone with G matches, since adding Shift or Ctrl changes the quotient from 4. A
		' match sends an F5 keystroke to the active window.
		If KeyCode = System.Windows.Forms.Keys.G And Shift = 4 Then
			SendKeys.Send("{f5}")
		End If
	End Sub
	
	''' <summary>
	''' Selecting the whole text on entry lets typing replace the value. The other parameter boxes
	''' below do the same.
	''' </summary>
	Private Sub tbParamBLp_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbParamBLp.Enter
		tbParamBLp.SelectionStart = 0
		tbParamBLp.SelectionLength = Len(tbParamBLp.Text)
	End Sub
	
	Private Sub tbParamBLs_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbParamBLs.Enter
		tbParamBLs.SelectionStart = 0
		tbParamBLs.SelectionLength = Len(tbParamBLs.Text)
	End Sub
	
	Private Sub tbParamRLr_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbParamRLr.Enter
		tbParamRLr.SelectionStart = 0
		tbParamRLr.SelectionLength = Len(tbParamRLr.Text)
	End Sub
	
	Private Sub tbParamRLs_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbParamRLs.Enter
		tbParamRLs.SelectionStart = 0
		tbParamRLs.SelectionLength = Len(tbParamRLs.Text)
	End Sub
	
	Private Sub tbParamTLp_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbParamTLp.Enter
		tbParamTLp.SelectionStart = 0
		tbParamTLp.SelectionLength = Len(tbParamTLp.Text)
	End Sub
	
	Private Sub tbParamTLs_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbParamTLs.Enter
		tbParamTLs.SelectionStart = 0
		tbParamTLs.SelectionLength = Len(tbParamTLs.Text)
	End Sub
	
	Private Sub tbParamWMr_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbParamWMr.Enter
		tbParamWMr.SelectionStart = 0
		tbParamWMr.SelectionLength = Len(tbParamWMr.Text)
	End Sub
	
	Private Sub tbParamWMs_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbParamWMs.Enter
		tbParamWMs.SelectionStart = 0
		tbParamWMs.SelectionLength = Len(tbParamWMs.Text)
	End Sub
	
#Region "Upgrade Support "
	''' <summary>
	''' Holds the default instance; both the constructor and DefInstance write it.
	''' </summary>
	Private Shared m_vb6FormDefInstance As frmLCOptions
	''' <summary>
	''' True only while DefInstance is constructing a form, telling the constructor to register that
	''' form.
	''' </summary>
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmLCOptions
		Get
			' A disposed form is replaced by a fresh instance, whose Load reads the records again
			' when it is shown.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmLCOptions()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmLCOptions)
			' Setting Nothing makes the next Get build a new form.
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region 
	
	
End Class
