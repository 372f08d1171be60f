' Event handlers for two conditional-graphics tab pages on the main form. Each handler reads the
' current record number from tbFCGIndex or tbRCGIndex with Val and writes the control's value into
' that element of fcgItem or rcgItem, so the index text box acts as the shared cursor for every
' edit. The next and previous buttons first call BuildFCGObject or BuildRCGObject and move only
' when it returns True, then repopulate the controls with UpdateFCGFields or UpdateRCGFields.
' Check boxes and radio buttons enable or disable dependent controls, amount boxes validate on
' Leave, and the date calendars cross-check each other through stDate and eDate.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Moves to the next record only if BuildFCGObject returns True. An empty index starts at
	''' FCG_INDEX_MIN, and an index at or above FCG_INDEX_MAX stays at the maximum, so the index
	''' never leaves that range (e.g. "4" becomes "5"). mbSkipChangeCode is cleared only after
	''' UpdateFCGFields has refilled the controls.
	''' </summary>
	Private Sub cmdNextFCGTrig_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNextFCGTrig.Click
		If BuildFCGObject() = True Then
			If tbFCGIndex.Text = "" Then
				tbFCGIndex.Text = VB6.Format(FCG_INDEX_MIN, "")
			ElseIf Val(tbFCGIndex.Text) >= FCG_INDEX_MAX Then 
				tbFCGIndex.Text = VB6.Format(FCG_INDEX_MAX, "")
			Else
				tbFCGIndex.Text = VB6.Format(Val(tbFCGIndex.Text) + 1, "")
			End If
			mbNotSaved = True
			UpdateFCGFields()
			mbSkipChangeCode = False
		End If
	End Sub

	''' <summary>
	''' Total excludes the other two conditions: checking it clears DepBal and TimeDate, which
	''' raises their own CheckedChanged handlers in turn. Those two handlers clear only Total, so
	''' DepBal and TimeDate may be on together.
	''' </summary>
	Private Sub chkFCGEnableTotal_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkFCGEnableGrp_Total.CheckedChanged
		
		checkWhetherToShowFCG()
		If chkFCGEnableGrp_Total.Checked Then
			grpFCGTotal.Enabled = True
			chkFCGEnableGrp_DepBal.Checked = False
			chkFCGEnableGrp_TimeDate.Checked = False
			
			' The flag goes to the record named by the index box; Val of an empty box is 0, so
			' with no index it lands on element 0.
			fcgItem(Val(tbFCGIndex.Text)).totalEnable = True
		Else
			grpFCGTotal.Enabled = False
			
			fcgItem(Val(tbFCGIndex.Text)).totalEnable = False
		End If
		' Runs after checkWhetherToShowFCG, which also sets cmdGetFCGFile.Enabled, so this test on
		' the three group states decides the button's final state.
		If (grpFCGTotal.Enabled = True) Or (grpFCGDepBal.Enabled = True) Or (grpFCGTimeDate.Enabled = True) Then
			cmdGetFCGFile.Enabled = True
			tbFCGFile.Enabled = True
		Else
			cmdGetFCGFile.Enabled = False
			tbFCGFile.Enabled = False
		End If
	End Sub
	''' <summary>
	''' Besides its group, this condition also controls whether the dollar-sign option can be
	''' changed.
	''' </summary>
	Private Sub chkFCGDepBal_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkFCGEnableGrp_DepBal.CheckedChanged
		
		checkWhetherToShowFCG()
		If chkFCGEnableGrp_DepBal.Checked Then
			grpFCGDepBal.Enabled = True
			chkFCGEnableGrp_Total.Checked = False
			
			fcgItem(Val(tbFCGIndex.Text)).depBalEnable = True
			chkFinDollarSignPresent.Enabled = True
		Else
			grpFCGDepBal.Enabled = False
			
			fcgItem(Val(tbFCGIndex.Text)).depBalEnable = False
			chkFinDollarSignPresent.Enabled = False
		End If
		If (grpFCGTotal.Enabled = True) Or (grpFCGDepBal.Enabled = True) Or (grpFCGTimeDate.Enabled = True) Then
			cmdGetFCGFile.Enabled = True
			tbFCGFile.Enabled = True
		Else
			cmdGetFCGFile.Enabled = False
			tbFCGFile.Enabled = False
		End If
	End Sub
	''' <summary>
	''' Same pattern as the DepBal handler: turning this on clears only Total.
	''' </summary>
	Private Sub chkFCGTimeDate_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkFCGEnableGrp_TimeDate.CheckedChanged
		
		checkWhetherToShowFCG()
		If chkFCGEnableGrp_TimeDate.Checked Then
			grpFCGTimeDate.Enabled = True
			chkFCGEnableGrp_Total.Checked = False
			
			fcgItem(Val(tbFCGIndex.Text)).timeDateEnable = True
		Else
			grpFCGTimeDate.Enabled = False
			
			fcgItem(Val(tbFCGIndex.Text)).timeDateEnable = False
		End If
		If (grpFCGTotal.Enabled = True) Or (grpFCGDepBal.Enabled = True) Or (grpFCGTimeDate.Enabled = True) Then
			cmdGetFCGFile.Enabled = True
			tbFCGFile.Enabled = True
		Else
			cmdGetFCGFile.Enabled = False
			tbFCGFile.Enabled = False
		End If
	End Sub
	''' <summary>
	''' Combines the three box states with Or. Any checked box makes the result nonzero, which shows
	''' and enables the preview image and the file button; all clear hides them.
	''' </summary>
	Private Sub checkWhetherToShowFCG()
		If (chkFCGEnableGrp_Total.CheckState Or chkFCGEnableGrp_DepBal.Checked Or chkFCGEnableGrp_TimeDate.Checked) <> 0 Then
			imFCG.Visible = True
			imFCG.Enabled = True
			cmdGetFCGFile.Enabled = True
		Else
			imFCG.Visible = False
			imFCG.Enabled = False
			cmdGetFCGFile.Enabled = False
		End If
	End Sub
	''' <summary>
	''' Each of these eight buttons writes a fixed code into totalType of the current record,
	''' numbered in handler order from NewAccts 0 through Annuities 7.
	''' </summary>
	Private Sub rbFCGTotal_NewAccts_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbFCGTotal_NewAccts.CheckedChanged
		
		fcgItem(Val(tbFCGIndex.Text)).totalType = 0
	End Sub
	Private Sub rbFCGTotal_MoneyMarket_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbFCGTotal_MoneyMarket.CheckedChanged
		
		fcgItem(Val(tbFCGIndex.Text)).totalType = 1
	End Sub
	Private Sub rbFCGTotal_Saving_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbFCGTotal_Saving.CheckedChanged
		
		fcgItem(Val(tbFCGIndex.Text)).totalType = 2
	End Sub
	Private Sub rbFCGTotal_Checking_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbFCGTotal_Checking.CheckedChanged
		
		fcgItem(Val(tbFCGIndex.Text)).totalType = 3
	End Sub
	Private Sub rbFCGTotal_CC_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbFCGTotal_CC.CheckedChanged
		
		fcgItem(Val(tbFCGIndex.Text)).totalType = 4
	End Sub
	Private Sub rbFCGTotal_Mortgage_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbFCGTotal_Mortgage.CheckedChanged
		
		fcgItem(Val(tbFCGIndex.Text)).totalType = 5
	End Sub
	Private Sub rbFCGTotal_IRA_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbFCGTotal_IRA.CheckedChanged
		
		fcgItem(Val(tbFCGIndex.Text)).totalType = 6
	End Sub
	Private Sub rbFCGTotal_Annuities_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbFCGTotal_Annuities.CheckedChanged
		
		fcgItem(Val(tbFCGIndex.Text)).totalType = 7
	End Sub
	''' <summary>
	''' Copies the box state into the current record and marks the settings unsaved.
	''' </summary>
	Private Sub chkFinDollarSignPresent_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFinDollarSignPresent.CheckedChanged
		If chkFinDollarSignPresent.Checked Then
			fcgItem(Val(tbFCGIndex.Text)).dollarSignPresent = True
		Else
			
			fcgItem(Val(tbFCGIndex.Text)).dollarSignPresent = False
		End If
		mbNotSaved = True
	End Sub
	''' <summary>
	''' Selecting Balance stores depBalType 0 and unlocks the balance amount and its
	''' greater/less-than group. Clearing it only locks those controls; the type code is then
	''' written by the Deposit handler.
	''' </summary>
	Private Sub rbFCGTotal_Balance_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbFCGTotal_Balance.CheckedChanged
		If rbFCGTotal_Balance.Checked Then
			
			fcgItem(Val(tbFCGIndex.Text)).depBalType = 0
			labelFCGBalAmt.Enabled = True
			tbFCGBalAmt.Enabled = True
			grpFCGBalanceGTLT.Enabled = True
		Else
			labelFCGBalAmt.Enabled = False
			tbFCGBalAmt.Enabled = False
			grpFCGBalanceGTLT.Enabled = False
		End If
	End Sub
	''' <summary>
	''' Counterpart of the Balance handler: stores depBalType 1 and unlocks the deposit amount with
	''' grpFCGTotalGTLT.
	''' </summary>
	Private Sub rbFCGTotal_Deposit_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbFCGTotal_Deposit.CheckedChanged
		If rbFCGTotal_Deposit.Checked Then
			
			fcgItem(Val(tbFCGIndex.Text)).depBalType = 1
			
			labelFCGDepAmt.Enabled = True
			tbFCGDepAmt.Enabled = True
			grpFCGTotalGTLT.Enabled = True
		Else
			
			labelFCGDepAmt.Enabled = False
			tbFCGDepAmt.Enabled = False
			grpFCGTotalGTLT.Enabled = False
		End If
	End Sub
	''' <summary>
	''' Validates only when focus leaves the box. A numeric entry is rewritten with two decimals, a
	''' leading zero, parentheses for negatives and no digit grouping, e.g. "1234.5" becomes
	''' "1234.50", ".5" becomes "0.50" and "-5" becomes "(5.00)". That text is stored in the record.
	''' A rejected entry is cleared and refocused, and the record keeps its previous amount.
	''' </summary>
	Private Sub tbFCGDepAmt_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbFCGDepAmt.Leave
		If IsNumeric(tbFCGDepAmt.Text) Then
			tbFCGDepAmt.Text = FormatNumber(tbFCGDepAmt.Text, 2, TriState.True, TriState.True, TriState.False)
			fcgItem(Val(tbFCGIndex.Text)).depositAmt = tbFCGDepAmt.Text
		Else
			MsgBox("Deposit amount must be a numeric value", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Invalid Data Exception")
			tbFCGDepAmt.ResetText()
			tbFCGDepAmt.Focus()
		End If
	End Sub
	''' <summary>
	''' Same validation and formatting as the deposit amount, stored in balanceAmt.
	''' </summary>
	Private Sub tbFCGBalAmt_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbFCGBalAmt.Leave
		If IsNumeric(tbFCGBalAmt.Text) Then
			tbFCGBalAmt.Text = FormatNumber(tbFCGBalAmt.Text, 2, TriState.True, TriState.True, TriState.False)
			fcgItem(Val(tbFCGIndex.Text)).balanceAmt = tbFCGBalAmt.Text
		Else
			MsgBox("Balance amount must be a numeric value", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Invalid Data Exception")
			tbFCGBalAmt.ResetText()
			tbFCGBalAmt.Focus()
		End If
	End Sub
	''' <summary>
	''' Each greater/less-than button writes only when it becomes checked, so one change of choice
	''' stores the flag once; the paired LessThan handler stores False.
	''' </summary>
	Private Sub rbFCGDep_GreaterThan_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbFCGDep_GreaterThan.CheckedChanged
		If rbFCGDep_GreaterThan.Checked Then
			
			fcgItem(Val(tbFCGIndex.Text)).depGreaterThan = True
		End If
	End Sub
	Private Sub rbFCGBal_GreaterThan_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbFCGBal_GreaterThan.CheckedChanged
		If rbFCGBal_GreaterThan.Checked Then
			
			fcgItem(Val(tbFCGIndex.Text)).balGreaterThan = True
		End If
	End Sub
	Private Sub rbFCGDep_LessThan_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbFCGDep_LessThan.CheckedChanged
		If rbFCGDep_LessThan.Checked Then
			
			fcgItem(Val(tbFCGIndex.Text)).depGreaterThan = False
		End If
	End Sub
	Private Sub rbFCGBal_LessThan_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbFCGBal_LessThan.CheckedChanged
		If rbFCGBal_LessThan.Checked Then
			
			fcgItem(Val(tbFCGIndex.Text)).balGreaterThan = False
		End If
	End Sub
	''' <summary>
	''' The three time/date modes switch which inputs are usable. Time mode unlocks only the AM/PM
	''' group and hides every calendar.
	''' </summary>
	Private Sub rbFCGTimeDate_time_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbFCGTimeDate_time.CheckedChanged
		If rbFCGTimeDate_time.Checked Then
			grpFCGTimeAmPm.Enabled = True
			calendarFCG1.Visible = False
			tbFCGEveryOtherDay.Enabled = False
			cmdGetFCGEveryOtherDay.Enabled = False
			calendarFCG2.Visible = False
			tbFCGStartDate.Enabled = False
			tbFCGEndDate.Enabled = False
			cmdGetFCGStartDate.Enabled = False
			cmdGetFCGEndDate.Enabled = False
			calendarFCG3.Visible = False
		End If
	End Sub
	''' <summary>
	''' Every-other-day mode unlocks only its own date box and picker button.
	''' </summary>
	Private Sub rbFCGTimeDate_everyOther_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbFCGTimeDate_everyOther.CheckedChanged
		If rbFCGTimeDate_everyOther.Checked Then
			grpFCGTimeAmPm.Enabled = False
			calendarFCG1.Visible = False
			tbFCGEveryOtherDay.Enabled = True
			cmdGetFCGEveryOtherDay.Enabled = True
			tbFCGStartDate.Enabled = False
			tbFCGEndDate.Enabled = False
			cmdGetFCGStartDate.Enabled = False
			cmdGetFCGEndDate.Enabled = False
			calendarFCG3.Visible = False
		End If
	End Sub
	''' <summary>
	''' Start/end mode unlocks both date boxes and their picker buttons.
	''' </summary>
	Private Sub rbFCGTimeDate_StartEnd_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbFCGTimeDate_StartEnd.CheckedChanged
		If rbFCGTimeDate_StartEnd.Checked Then
			grpFCGTimeAmPm.Enabled = False
			calendarFCG1.Visible = False
			tbFCGEveryOtherDay.Enabled = False
			cmdGetFCGEveryOtherDay.Enabled = False
			calendarFCG2.Visible = False
			tbFCGStartDate.Enabled = True
			tbFCGEndDate.Enabled = True
			cmdGetFCGStartDate.Enabled = True
			cmdGetFCGEndDate.Enabled = True
		End If
	End Sub
	''' <summary>
	''' Any error raised while showing the format form jumps to the label at the end and is dropped;
	''' the normal path reaches the same label and simply returns.
	''' </summary>
	Private Sub btnFCGDateTimeFmt_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnFCGDateTimeFmt.Click
		On Error GoTo ErrSection
		formDateTimeFormat.Show()
		
ErrSection: 
	End Sub
	''' <summary>
	''' These buttons only reveal a calendar; each calendar hides itself again once a date is
	''' picked.
	''' </summary>
	Private Sub cmdGetFCGEveryOtherDay_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdGetFCGEveryOtherDay.Click
		calendarFCG1.Visible = True
	End Sub
	Private Sub cmdGetFCGStartDate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdGetFCGStartDate.Click
		calendarFCG2.Visible = True
	End Sub
	Private Sub cmdGetFCGEndDate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdGetFCGEndDate.Click
		calendarFCG3.Visible = True
	End Sub
	''' <summary>
	''' Stores the picked date as MM/dd/yyyy text and whether its day of the year is odd. For
	''' example, 3 January is day 3, so eod_oddDay is True, and 1 February is day 32, so it is
	''' False.
	''' </summary>
	Private Sub calendarFCG1_DateSelected(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.DateRangeEventArgs) Handles calendarFCG1.DateSelected
		
		mbNotSaved = True
		tbFCGEveryOtherDay.Text = Format(calendarFCG1.SelectionEnd, "MM/dd/yyyy")
		
		fcgItem(Val(tbFCGIndex.Text)).everyOtherDayTxt = tbFCGEveryOtherDay.Text
		If calendarFCG1.SelectionEnd.DayOfYear Mod 2 > 0 Then
			fcgItem(Val(tbFCGIndex.Text)).eod_oddDay = True
		Else
			
			fcgItem(Val(tbFCGIndex.Text)).eod_oddDay = False
		End If
		calendarFCG1.Visible = False
	End Sub
	Private Sub calendarFCG2_DateSelected(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.DateRangeEventArgs) Handles calendarFCG2.DateSelected
		
		mbNotSaved = True
		' A start date before today is rejected. When an end date has been chosen, the start is
		' also checked against eDate. Only an accepted date updates stDate, the text box and the
		' record, but the calendar hides and mbNotSaved is set either way.
		If calendarFCG2.SelectionEnd < Today Then
			MsgBox("Start date cannot be before today's date.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
		ElseIf ( tbFCGEndDate.Text <> "") And (calendarFCG2.SelectionEnd > eDate) Then 
			MsgBox("Start date cannot be greater than end date.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
		Else
			stDate = calendarFCG2.SelectionEnd
			tbFCGStartDate.Text = Format(calendarFCG2.SelectionEnd, "MM/dd/yyyy")
			
			fcgItem(Val(tbFCGIndex.Text)).startDateTxt = tbFCGStartDate.Text
		End If
		calendarFCG2.Visible = False
	End Sub
	Private Sub calendarFCG3_DateSelected(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.DateRangeEventArgs) Handles calendarFCG3.DateSelected
		
		mbNotSaved = True
		' Mirror of the start-date check. It uses stDate, which calendarFCG2 sets, and only an
		' accepted date updates eDate.
		If calendarFCG3.SelectionEnd < Today Then
			MsgBox("End date cannot be before today's date.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
		ElseIf ( tbFCGStartDate.Text <> "") And (stDate > calendarFCG3.SelectionEnd) Then 
			MsgBox("Start date cannot be greater than end date.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
		Else
			eDate = calendarFCG3.SelectionEnd
			tbFCGEndDate.Text = Format(calendarFCG3.SelectionEnd, "MM/dd/yyyy")
			
			fcgItem(Val(tbFCGIndex.Text)).endDateTxt = tbFCGEndDate.Text
		End If
		calendarFCG3.Visible = False
	End Sub

    ''' <summary>
    ''' Leaving this tab page stores the page's current field values through BuildRCGObject.
    ''' </summary>
    Private Sub _SSTab1_TabPage10_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _SSTab1_TabPage10.Leave
        modRetailConditionalGraphics.BuildRCGObject()
    End Sub

    Private Sub cmdGetRCGFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdGetRCGFile.Click
        Call GetxxFile("CGLogoDir", "Open a Conditional Graphic Logo File", tbRCGFile)
    End Sub

    Private Sub tbRCGFile_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbRCGFile.Enter
        ' Highlight content when moving into the field.
        With tbRCGFile
            .SelectionStart = 0
            .SelectionLength = Len(tbRCGFile.Text)
        End With
    End Sub

    ''' <summary>
    ''' The file reference list and the preview image are refreshed on every text change. The
    ''' gbTBNoReentry check guards only the write into rcgItem, so while that flag is set the
    ''' preview follows the text but the record's FileName is left as it was.
    ''' </summary>
    Private Sub tbRCGFile_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbRCGFile.TextChanged
        UpdateFileReferenceList()
        mbNotSaved = True
        ShowImageByFile(imRCG, tbRCGFile.Text, 2000, 1000, "RCG.bmp")
        If gbTBNoReentry Then
            Exit Sub
        End If
        rcgItem(Val(tbRCGIndex.Text)).FileName = tbRCGFile.Text
        mbNotSaved = True
    End Sub

    ''' <summary>
    ''' Mirror of the next button: empty or at/below RCG_INDEX_MIN gives the minimum, otherwise one
    ''' is subtracted (e.g. "5" becomes "4"). The move happens only if BuildRCGObject returns True.
    ''' </summary>
    Private Sub cmdPrevRCGTrig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrevRCGTrig.Click
        If BuildRCGObject() = True Then
            If tbRCGIndex.Text = "" Then
                tbRCGIndex.Text = VB6.Format(RCG_INDEX_MIN, "")
            ElseIf Val(tbRCGIndex.Text) <= RCG_INDEX_MIN Then 
                tbRCGIndex.Text = VB6.Format(RCG_INDEX_MIN, "")
            Else
                tbRCGIndex.Text = VB6.Format(Val(tbRCGIndex.Text) - 1, "")
            End If
            mbNotSaved = True
            UpdateRCGFields()
            mbSkipChangeCode = False
        End If
    End Sub

    ''' <summary>
    ''' Same flow as cmdNextFCGTrig_Click, bounded by RCG_INDEX_MIN and RCG_INDEX_MAX.
    ''' </summary>
    Private Sub cmdNextRCGTrig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNextRCGTrig.Click
        If BuildRCGObject() = True Then
            If tbRCGIndex.Text = "" Then
                tbRCGIndex.Text = VB6.Format(RCG_INDEX_MIN, "")
            ElseIf Val(tbRCGIndex.Text) >= RCG_INDEX_MAX Then 
                tbRCGIndex.Text = VB6.Format(RCG_INDEX_MAX, "")
            Else
                tbRCGIndex.Text = VB6.Format(Val(tbRCGIndex.Text) + 1, "")
            End If
            mbNotSaved = True
            UpdateRCGFields()
            mbSkipChangeCode = False
        End If
    End Sub

    ''' <summary>
    ''' Turning the total condition on unlocks its format combo, amount box and greater/less-than
    ''' group, and also records totalEnable for the current record.
    ''' </summary>
    Private Sub chkRCGEnableTotal_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkRCGEnableTotal.CheckedChanged
        mbNotSaved = True
        If DefInstance.chkRCGEnableTotal.Checked Then
            grpRCGTotal.Enabled = True
            rcgItem(Val(tbRCGIndex.Text)).totalEnable = True
            comboTotalFormat.Enabled = True
            tbRCGTotalAmt.Enabled = True
            grpRCGTotalGTLT.Enabled = True
        Else
            grpRCGTotal.Enabled = False
            rcgItem(Val(tbRCGIndex.Text)).totalEnable = False
            comboTotalFormat.Enabled = False
            tbRCGTotalAmt.Enabled = False
            grpRCGTotalGTLT.Enabled = False
        End If

        ' The file controls stay usable while either the total or the time/date box is checked;
        ' both clear locks them.
        If Not chkRCGEnableTotal.Checked And Not chkRCGEnableTimeDate.Checked Then
            tbRCGFile.Enabled = False
            cmdGetRCGFile.Enabled = False
        Else
            tbRCGFile.Enabled = True
            cmdGetRCGFile.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Same Leave validation and two-decimal formatting as the deposit amount, stored in totalAmt.
    ''' </summary>
    Private Sub tbRCGTotalAmt_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbRCGTotalAmt.Leave
        If IsNumeric(tbRCGTotalAmt.Text) Then
            tbRCGTotalAmt.Text = FormatNumber(tbRCGTotalAmt.Text, 2, TriState.True, TriState.True, TriState.False)
            rcgItem(Val(tbRCGIndex.Text)).totalAmt = tbRCGTotalAmt.Text
        Else
            MsgBox("Total amount must be a numeric value", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Invalid Data Exception")
            tbRCGTotalAmt.ResetText()
            tbRCGTotalAmt.Focus()
        End If
    End Sub
    ''' <summary>
    ''' IsNumeric accepts decimals, which CShort rounds to the nearest even integer on a tie ("2.5"
    ''' gives 2, "3.5" gives 4). A value outside the Short range raises an overflow error.
    ''' </summary>
    Private Sub tbTFCharactersToIgnore_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbTFCharactersToIgnore.Leave
        If IsNumeric(tbTFCharactersToIgnore.Text) Then
            mbNotSaved = True
            rcgItem(Val(tbRCGIndex.Text)).preceedCharIgnore = CShort(tbTFCharactersToIgnore.Text)
        Else
            MsgBox("Number of preceeding characters to ignore must be a numeric value", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Invalid Data Exception")
            tbTFCharactersToIgnore.ResetText()
            tbTFCharactersToIgnore.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Both this handler and the TextChanged handler below copy the combo text into totalText, so
    ''' both picking from the list and typing are recorded.
    ''' </summary>
    Private Sub comboTotalFormat_SelectedValueChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles comboTotalFormat.SelectedValueChanged
        mbNotSaved = True
        rcgItem(Val(tbRCGIndex.Text)).totalText = comboTotalFormat.Text
    End Sub

    ''' <summary>
    ''' When the combo is disabled, totalText is stored as an empty string rather than the visible
    ''' text.
    ''' </summary>
    Private Sub comboTotalFormat_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles comboTotalFormat.TextChanged
        mbNotSaved = True
        If comboTotalFormat.Enabled Then
            rcgItem(Val(tbRCGIndex.Text)).totalText = comboTotalFormat.Text
        Else
            rcgItem(Val(tbRCGIndex.Text)).totalText = ""
        End If
    End Sub
    ''' <summary>
    ''' Copies the box state into the current record and marks the settings unsaved.
    ''' </summary>
    Private Sub chkbxDollarSignPresent_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbxDollarSignPresent.CheckedChanged
        mbNotSaved = True
        If chkbxDollarSignPresent.Checked Then
            rcgItem(Val(tbRCGIndex.Text)).dollarSignPresent = True
        Else
            rcgItem(Val(tbRCGIndex.Text)).dollarSignPresent = False
        End If
    End Sub

    ''' <summary>
    ''' Writes on both states, so clearing this button, as happens when its partner is chosen,
    ''' stores False without a separate LessThan handler.
    ''' </summary>
    Private Sub rbRCGTot_GreaterThan_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbRCGTot_GreaterThan.CheckedChanged
        mbNotSaved = True
        If rbRCGTot_GreaterThan.Checked Then
            rcgItem(Val(tbRCGIndex.Text)).totalGreaterThan = True
        Else
            rcgItem(Val(tbRCGIndex.Text)).totalGreaterThan = False
        End If
    End Sub
End Class
