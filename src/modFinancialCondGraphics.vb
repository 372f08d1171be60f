' Moves conditional-logo settings between the fcgItem slots and the controls on frmMain, and
' writes the chosen slots to a receipt format file. The index text box on the form names the
' current slot. UpdateFCGFields copies that slot into the controls, and BuildFCGObject validates
' the controls and copies them back into the same slot. ClearFCG resets every slot and then shows
' the first one. Before saving, checkForFCGSelected must run, because it sets fcgValid on each
' slot. WriteFinancialConditionalGraphics emits lines only for slots marked valid.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Module modFinancialCondGraphics

    ''' <summary>
    ''' Resets every slot from FCG_INDEX_MIN to FCG_INDEX_MAX. depBalType starts at 1 (Deposit) and
    ''' totalType and timeDateType start at 0, so the later refresh falls into real cases instead of
    ''' the "invalid choice" message boxes.
    ''' </summary>
    Public Sub ClearFCG()
        Dim iSub As Short
        For iSub = FCG_INDEX_MIN To FCG_INDEX_MAX
            fcgItem(iSub).FileName = ""
            fcgItem(iSub).totalEnable = False
            fcgItem(iSub).totalType = 0
            fcgItem(iSub).depBalEnable = False
            fcgItem(iSub).dollarSignPresent = False
            fcgItem(iSub).depBalType = 1
            fcgItem(iSub).depositAmt = "0"
            fcgItem(iSub).balanceAmt = "0"
            fcgItem(iSub).depGreaterThan = True
            fcgItem(iSub).balGreaterThan = True
            fcgItem(iSub).timeDateEnable = False
            fcgItem(iSub).timeDateType = 0
            fcgItem(iSub).timeAM_PM = False
            fcgItem(iSub).everyOtherDayTxt = ""
            fcgItem(iSub).eod_oddDay = False
            fcgItem(iSub).startDateTxt = ""
            fcgItem(iSub).endDateTxt = ""
            fcgItem(iSub).printSpeed = 0
        Next iSub

        ' The index box must hold the slot number before UpdateFCGFields runs, because that method
        ' reads the slot to display from this box.
        frmMain.DefInstance.tbFCGIndex.Text = VB6.Format(FCG_INDEX_MIN, "")

        UpdateFCGFields()
    End Sub

    Public Sub UpdateFCGFields()
        Dim iSub As Integer
        ' Val turns non-numeric text into 0. A number outside the fcgItem bounds makes the array
        ' access throw.
        iSub = Val(frmMain.DefInstance.tbFCGIndex.Text)
        ' The file name is assigned once while gbTBNoReentry is raised and once after it is
        ' cleared. The flag is lowered again before the method continues, so it does not stay set.
        gbTBNoReentry = True
        frmMain.DefInstance.tbFCGFile.Text = fcgItem(iSub).FileName
        gbTBNoReentry = False
        frmMain.DefInstance.tbFCGFile.Text = fcgItem(iSub).FileName

        frmMain.DefInstance.ShowImage(frmMain.DefInstance.imFCG, frmMain.DefInstance.tbFCGFile.Text, 1692, 732)

        If fcgItem(iSub).totalEnable = True Then frmMain.DefInstance.chkFCGEnableGrp_Total.CheckState = System.Windows.Forms.CheckState.Checked Else frmMain.DefInstance.chkFCGEnableGrp_Total.CheckState = System.Windows.Forms.CheckState.Unchecked
        ' The values 0–7 match the order in which BuildFCGObject stores the eight total radio
        ' buttons. Any other value shows a message and selects New Accounts.
        Select Case fcgItem(iSub).totalType
            Case 0
                frmMain.DefInstance.rbFCGTotal_NewAccts.Checked = True
            Case 1
                frmMain.DefInstance.rbFCGTotal_MoneyMarket.Checked = True
            Case 2
                frmMain.DefInstance.rbFCGTotal_Saving.Checked = True
            Case 3
                frmMain.DefInstance.rbFCGTotal_Checking.Checked = True
            Case 4
                frmMain.DefInstance.rbFCGTotal_CC.Checked = True
            Case 5
                frmMain.DefInstance.rbFCGTotal_Mortgage.Checked = True
            Case 6
                frmMain.DefInstance.rbFCGTotal_IRA.Checked = True
            Case 7
                frmMain.DefInstance.rbFCGTotal_Annuities.Checked = True
            Case Else
                MsgBox("Invalid choice for total section. Default to New Account", MsgBoxStyle.Information)
                frmMain.DefInstance.rbFCGTotal_NewAccts.Checked = True
        End Select

        If fcgItem(iSub).depBalEnable = True Then frmMain.DefInstance.chkFCGEnableGrp_DepBal.CheckState = System.Windows.Forms.CheckState.Checked Else frmMain.DefInstance.chkFCGEnableGrp_DepBal.CheckState = System.Windows.Forms.CheckState.Unchecked
        If fcgItem(iSub).dollarSignPresent = True Then frmMain.DefInstance.chkFinDollarSignPresent.CheckState = System.Windows.Forms.CheckState.Checked Else frmMain.DefInstance.chkFinDollarSignPresent.CheckState = System.Windows.Forms.CheckState.Unchecked

        ' 0 means Balance and 1 means Deposit, the same coding that BuildFCGObject writes.
        Select Case fcgItem(iSub).depBalType
            Case 0
                frmMain.DefInstance.rbFCGTotal_Balance.Checked = True
            Case 1
                frmMain.DefInstance.rbFCGTotal_Deposit.Checked = True
            Case Else
                MsgBox("Invalid choice for deposit section. Default to Deposit", MsgBoxStyle.Information)
                frmMain.DefInstance.rbFCGTotal_Deposit.Checked = True
        End Select

        ' Both amount boxes are filled whatever depBalType is, so the unselected amount still
        ' shows its stored text.
        frmMain.DefInstance.tbFCGDepAmt.Text = fcgItem(iSub).depositAmt
        frmMain.DefInstance.tbFCGBalAmt.Text = fcgItem(iSub).balanceAmt
        If fcgItem(iSub).depGreaterThan = True Then
            frmMain.DefInstance.rbFCGDep_GreaterThan.Checked = True
            frmMain.DefInstance.rbFCGDep_LessThan.Checked = False
        Else
            frmMain.DefInstance.rbFCGDep_GreaterThan.Checked = False
            frmMain.DefInstance.rbFCGDep_LessThan.Checked = True
        End If
        If fcgItem(iSub).balGreaterThan = True Then
            frmMain.DefInstance.rbFCGBal_GreaterThan.Checked = True
            frmMain.DefInstance.rbFCGBal_LessThan.Checked = False
        Else
            frmMain.DefInstance.rbFCGBal_GreaterThan.Checked = False
            frmMain.DefInstance.rbFCGBal_LessThan.Checked = True
        End If

        frmMain.DefInstance.chkFCGEnableGrp_TimeDate.Checked = fcgItem(iSub).timeDateEnable
        Select Case fcgItem(iSub).timeDateType
            Case 0
                frmMain.DefInstance.rbFCGTimeDate_time.Checked = True
            Case 1
                frmMain.DefInstance.rbFCGTimeDate_everyOther.Checked = True
            Case 2
                frmMain.DefInstance.rbFCGTimeDate_StartEnd.Checked = True
            Case Else
                MsgBox("Invalid choice for time/date type. Default to time", MsgBoxStyle.Information)
                frmMain.DefInstance.rbFCGTimeDate_time.Checked = True
        End Select
        ' A True timeAM_PM selects PM and False selects AM.
        If fcgItem(iSub).timeAM_PM = True Then frmMain.DefInstance.rbFCGTime_PM.Checked = True Else frmMain.DefInstance.rbFCGTime_AM.Checked = True
        frmMain.DefInstance.tbFCGEveryOtherDay.Text = fcgItem(iSub).everyOtherDayTxt
        frmMain.DefInstance.tbFCGStartDate.Text = fcgItem(iSub).startDateTxt
        frmMain.DefInstance.tbFCGEndDate.Text = fcgItem(iSub).endDateTxt
    End Sub

    ''' <summary>
    ''' Each failed check shows a message, moves focus to the offending box and exits before the
    ''' With block. In that case the slot keeps its previous contents.
    ''' </summary>
    Public Function BuildFCGObject() As Boolean
        BuildFCGObject = True

        If frmMain.DefInstance.tbFCGFile.Text = "" Then
            ' A logo file may be left empty only while all three condition groups are unchecked.
            If frmMain.DefInstance.chkFCGEnableGrp_Total.Checked = True Or frmMain.DefInstance.chkFCGEnableGrp_DepBal.Checked = True Or frmMain.DefInstance.chkFCGEnableGrp_TimeDate.Checked = True Then
                MsgBox("The logo file field cannot be empty if a condition group is enabled")
                frmMain.DefInstance.tbFCGFile.Focus()
                Exit Function
            End If
        End If

        If frmMain.DefInstance.chkFCGEnableGrp_DepBal.Checked = True Then
            ' Only the amount for the selected Deposit or Balance choice must be filled in.
            If frmMain.DefInstance.rbFCGTotal_Deposit.Checked = True And frmMain.DefInstance.tbFCGDepAmt.Text = "" Then
                MsgBox("The Deposit Amount field cannot be empty if Deposit is selected")
                frmMain.DefInstance.tbFCGDepAmt.Focus()
                Exit Function
            End If
            If frmMain.DefInstance.rbFCGTotal_Balance.Checked = True And frmMain.DefInstance.tbFCGBalAmt.Text = "" Then
                MsgBox("The Balance Amount field cannot be empty if Balance is selected")
                frmMain.DefInstance.tbFCGBalAmt.Focus()
                Exit Function
            End If
        End If

        If frmMain.DefInstance.chkFCGEnableGrp_TimeDate.Checked = True Then
            If frmMain.DefInstance.rbFCGTimeDate_everyOther.Checked = True And frmMain.DefInstance.tbFCGEveryOtherDay.Text = "" Then
                MsgBox("The Every Other Day field cannot be empty if Enable Date/Time and Every Other Day are selected")
                frmMain.DefInstance.tbFCGEveryOtherDay.Focus()
                Exit Function
            End If
            If frmMain.DefInstance.rbFCGTimeDate_StartEnd.Checked = True Then
                If frmMain.DefInstance.tbFCGStartDate.Text = "" Then
                    MsgBox("The Start Date field cannot be empty if Enable Date/Time and Start Date/End Date are selected")
                    frmMain.DefInstance.tbFCGStartDate.Focus()
                    Exit Function
                End If
                If frmMain.DefInstance.tbFCGEndDate.Text = "" Then
                    MsgBox("The End Date field cannot be empty if Enable Date/Time and Start Date/End Date are selected")
                    frmMain.DefInstance.tbFCGEndDate.Focus()
                    Exit Function
                End If
            End If
        End If

        'if everything is okay
        Dim SubNumber As Short
        ' The slot written here is the one named by the index box, the same slot UpdateFCGFields
        ' displayed.
        SubNumber = Val(frmMain.DefInstance.tbFCGIndex.Text)
        With fcgItem(SubNumber)
            .FileName = frmMain.DefInstance.tbFCGFile.Text
            ' CBool of a CheckState gives False for Unchecked (0) and True for Checked or
            ' Indeterminate.
            .totalEnable = CBool(frmMain.DefInstance.chkFCGEnableGrp_Total.CheckState)
            ' If no total radio button is checked, totalType keeps the value it already had.
            If frmMain.DefInstance.rbFCGTotal_NewAccts.Checked = True Then
                .totalType = 0
            ElseIf frmMain.DefInstance.rbFCGTotal_MoneyMarket.Checked = True Then
                .totalType = 1
            ElseIf frmMain.DefInstance.rbFCGTotal_Saving.Checked = True Then
                .totalType = 2
            ElseIf frmMain.DefInstance.rbFCGTotal_Checking.Checked = True Then
                .totalType = 3
            ElseIf frmMain.DefInstance.rbFCGTotal_CC.Checked = True Then
                .totalType = 4
            ElseIf frmMain.DefInstance.rbFCGTotal_Mortgage.Checked = True Then
                .totalType = 5
            ElseIf frmMain.DefInstance.rbFCGTotal_IRA.Checked = True Then
                .totalType = 6
            ElseIf frmMain.DefInstance.rbFCGTotal_Annuities.Checked = True Then
                .totalType = 7
            End If

            .depBalEnable = CBool(frmMain.DefInstance.chkFCGEnableGrp_DepBal.CheckState)
            If frmMain.DefInstance.chkFinDollarSignPresent.Checked = True Then .dollarSignPresent = True Else .dollarSignPresent = False

            ' Only the selected side is stored. With Balance chosen, depositAmt and depGreaterThan
            ' keep their old values, and with Deposit chosen the balance fields do.
            If frmMain.DefInstance.rbFCGTotal_Balance.Checked = True Then
                .depBalType = 0
                .balanceAmt = frmMain.DefInstance.tbFCGBalAmt.Text
                If frmMain.DefInstance.rbFCGBal_GreaterThan.Checked = True Then .balGreaterThan = True Else .balGreaterThan = False

            Else
                .depBalType = 1
                .depositAmt = frmMain.DefInstance.tbFCGDepAmt.Text
                If frmMain.DefInstance.rbFCGDep_GreaterThan.Checked = True Then .depGreaterThan = True Else .depGreaterThan = False
            End If

            .timeDateEnable = frmMain.DefInstance.chkFCGEnableGrp_TimeDate.Checked
            If frmMain.DefInstance.rbFCGTimeDate_time.Checked = True Then
                .timeDateType = 0
            ElseIf frmMain.DefInstance.rbFCGTimeDate_everyOther.Checked = True Then
                .timeDateType = 1
            ElseIf frmMain.DefInstance.rbFCGTimeDate_StartEnd.Checked = True Then
                .timeDateType = 2
            End If
            ' If neither AM nor PM is checked, timeAM_PM is left unchanged.
            If frmMain.DefInstance.rbFCGTime_PM.Checked = True Then .timeAM_PM = True
            If frmMain.DefInstance.rbFCGTime_AM.Checked = True Then .timeAM_PM = False

            .everyOtherDayTxt = frmMain.DefInstance.tbFCGEveryOtherDay.Text
            .startDateTxt = frmMain.DefInstance.tbFCGStartDate.Text
            .endDateTxt = frmMain.DefInstance.tbFCGEndDate.Text
        End With
    End Function

    ''' <summary>
    ''' Marks a slot valid only when it names a file, has at least one condition group enabled and
    ''' the file exists on disk. Returns True if any slot qualifies. Each slot's flag is cleared
    ''' first, so a slot that passed on an earlier call does not stay valid.
    ''' </summary>
    Public Function checkForFCGSelected() As Boolean
        Dim i As Short
        On Error GoTo checkForFCGSelected_Error

        checkForFCGSelected = False

        For i = FCG_INDEX_MIN To FCG_INDEX_MAX
            Dim Afile As System.IO.FileInfo
            fcgItem(i).fcgValid = False
            ' A Nothing file name is turned into an empty string before the comparison below.
            If fcgItem(i).FileName Is Nothing Then fcgItem(i).FileName = ""
            If fcgItem(i).FileName <> "" And (fcgItem(i).totalEnable = True Or
                                              fcgItem(i).timeDateEnable = True Or
                                              fcgItem(i).depBalEnable = True) Then

                Afile = New System.IO.FileInfo(fcgItem(i).FileName)
                ' A missing file shows a message but the loop still checks the remaining slots. A
                ' relative name is resolved against the current directory.
                If Afile.Exists Then
                    fcgItem(i).fcgValid = True
                    checkForFCGSelected = True
                Else
                    MsgBox("Cannot find file: " & fcgItem(i).FileName,
                           MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, "")
                End If
            End If
        Next

        Exit Function

checkForFCGSelected_Error:
        ' An exception, for example from a malformed path in the FileInfo constructor, ends the
        ' scan. The function then returns whatever it had set before the failure.
        MsgBox("Error occured in function, checkForFCGSelected() during a File Save",
               MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxHelp, "")
    End Function

    ''' <summary>
    ''' Writes a comment header and then, for each valid slot, an optional [HEX] line, a [LOGO] line
    ''' and a [DELAY] line. Returns the number of slots written. The caller supplies an open writer
    ''' and this method never closes it.
    ''' </summary>
    Public Function WriteFinancialConditionalGraphics(ByRef FF As System.IO.StreamWriter) As Short
        ' The total number of FCGs associated with a receipt. This will
        ' be different from numFCGs since this does not count contiguous slots.
        Dim CurrentFCG As Short
        Dim high As Short
        Dim low As Short
        Dim FCGValue As Short

        FCGValue = 0

        On Error GoTo WriteFinancialConditionalGraphics_Error

        FF.WriteLine("")
        FF.WriteLine("' Financial Conditional Graphics")

        For CurrentFCG = FCG_INDEX_MIN To FCG_INDEX_MAX
            If fcgItem(CurrentFCG).fcgValid = True Then
                ' The error path returns the count of slots written before the failing one.
                FCGValue = WriteFinancialConditionalGraphics
                If cgItem(CurrentFCG).printSpeed <> 0 Then
                    ' The speed is split into a low byte and a high byte, written low byte first
                    ' after 29 and 160. For example, 300 becomes low 44 and high 1.
                    low = cgItem(CurrentFCG).printSpeed Mod 256
                    high = cgItem(CurrentFCG).printSpeed \ 256
                    FF.WriteLine("[HEX] " & Hex2(29) & " " & Hex2(160) & " " & Hex2(low) & " " & Hex2(high))
                End If

                ' The slot index itself is written as the logo number, so gaps between valid slots
                ' carry through to the file.
                FF.WriteLine("[LOGO] " & Hex2(CurrentFCG) & " " & fcgItem(CurrentFCG).FileName)
                FF.WriteLine("[DELAY] 5")

                WriteFinancialConditionalGraphics = WriteFinancialConditionalGraphics + 1
            End If
        Next

        Exit Function

WriteFinancialConditionalGraphics_Error:
        MsgBox("there was an error writing conditional graphics information to the receipt format file.",
               MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxHelp, "")
        WriteFinancialConditionalGraphics = FCGValue
    End Function
End Module
