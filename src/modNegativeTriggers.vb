' Writes the logo suspension triggers held in slots 64 through 127 of the shared ntItem array to
' the receipt format file, and keeps the form's controls in step with one slot.
' WriteNegativeTriggers walks every slot and emits a fixed series of HEX, TEXT or QUOTE and DELAY
' lines for each trigger that is worth saving. ClearNT resets every slot, points the index box at
' slot 64 and calls UpdateNTFields, which copies the selected slot into the check boxes, radio
' buttons and text boxes.
Option Strict Off

Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Module modNegativeTriggers

    Public Function WriteNegativeTriggers(ByRef FF As IO.StreamWriter) As Boolean

        Dim i, cm, cL, cH As Short
        Dim lngScript As Short
        Dim doSpecialCase As Boolean
        Dim snCount, counter As Short
        Dim retVal As Boolean

        retVal = True

        ' Any runtime error below jumps to NTError, which shows a message and returns False; lines
        ' already written to FF stay in the stream.
        On Error GoTo NTError

        FF.WriteLine("' Logo Suspension")
        FF.WriteLine("[MESSAGE] Writing Logo Suspension Triggers...")

        For lngScript = 64 To 127
            ' an empty string is synonymous with an unused item
            If ntItem(lngScript).trigger = "" Then
                ' skip
            Else
                ' A trigger with no feature bits is reported and left out of the file, but the
                ' loop goes on and the function still returns True.
                If ntItem(lngScript).featureMask = 0 Then
                    MsgBox("You have not selected any items to suspend with Logo Suspension Trigger #" & _
                        VB6.Format(lngScript) & "." & vbCrLf & _
                        "The trigger is """ & ntItem(lngScript).trigger & """." & vbCrLf & _
                        "This trigger will not be saved." & vbCrLf & _
                        "Click OK to ignore this trigger and continue.", MsgBoxStyle.Exclamation Or MsgBoxStyle.MsgBoxHelp, "Logo Suspension Trigger Error")
                Else
                    'ok
                    FF.WriteLine("' Define trigger #" & VB6.Format(lngScript))
                    FF.WriteLine("[MESSAGE] ...Logo Suspension Trigger #" & VB6.Format(lngScript))

                    If ntItem(lngScript).delayMask Then
                        ' With delay on, the low byte copies the feature mask, except that a mask
                        ' of exactly 4 becomes 68; with delay off it is 0. For example, mask 6
                        ' with delay gives cL 6 and cH 6, while mask 4 gives cL 68 and cH 4.
                        cL = ntItem(lngScript).featureMask

                        If cL = 4 Then
                            cL = 68
                        End If
                    Else
                        cL = 0
                    End If

                    cH = ntItem(lngScript).featureMask

                    cm = ntItem(lngScript).suspendCount
                    ' EES bit 7H carries the replace dyno-suspension flag
                    If ntItem(lngScript).bReplace Then
                        ' For example, a suspend count of 3 with replace on gives cm 131 (&H83);
                        ' with replace off it stays 3.
                        cm = cm Or &H80
                    End If

                    FF.WriteLine("[HEX] " & Hex2(31) & " " & Hex2(3) & " " & Hex2(22) & " " & _
                        Hex2(16) & " " & Hex2(cL) & " " & Hex2(cH) & " " & _
                        Hex2(48) & " " & Hex2(cm) & " ")

                    ' The length sent here counts the trigger string alone, before the [NP] marker
                    ' is appended to the text line.
                    snCount = Len(ntItem(lngScript).trigger)
                    FF.WriteLine("[HEX] " & Hex2(31) & " " & Hex2(3) & " " & Hex2(22) & " " & _
                        Hex2(17) & " " & Hex2(snCount) & " ")

                    ' as usual, it is much easier to wrap the surrounding text in double quotes and
                    ' suspend the parser from inspecting the trigger
                    counter = Len(ntItem(lngScript).trigger)
                    doSpecialCase = False
                    ' An apostrophe anywhere in the trigger switches output to the double-quoted
                    ' QUOTE form; otherwise the trigger goes out on a plain TEXT line.
                    For i = 1 To counter
                        If Mid(ntItem(lngScript).trigger, i, 1) = "'" Then
                            doSpecialCase = True
                            Exit For
                        End If
                    Next

                    If doSpecialCase Then
                        FF.WriteLine("[QUOTE] """ & ntItem(lngScript).trigger & "[NP]""")
                    Else
                        FF.WriteLine("[TEXT] " & ntItem(lngScript).trigger & "[NP]")
                    End If

                    ' A closing HEX record and a DELAY line end each saved trigger.
                    FF.WriteLine("[HEX] " & Hex2(31) & " " & Hex2(3) & " " & Hex2(22) & " " & _
                        Hex2(19))

                    FF.WriteLine("[DELAY] 20")
                End If
            End If
        Next

        FF.WriteLine("")

        WriteNegativeTriggers = retVal

        Exit Function

NTError:

        MsgBox("there was an error writing logo suspension trigger information to the receipt format file.", MsgBoxStyle.Exclamation Or MsgBoxStyle.MsgBoxHelp, "")
        WriteNegativeTriggers = False

    End Function

    Public Sub ClearNT()

        Dim snLine As Short

        ' Each slot goes back to no features, no delay, no replace, an empty trigger and a suspend
        ' count of 1; WriteNegativeTriggers treats the empty trigger as an unused slot.
        For snLine = 64 To 127
            ntItem(snLine).bReplace = False
            ntItem(snLine).delayMask = 0
            ntItem(snLine).featureMask = 0
            ntItem(snLine).suspendCount = 1
            ntItem(snLine).trigger = ""
        Next

        ' Slot 64 is selected before the refresh, so the controls show the first slot after a
        ' clear.
        frmMain.DefInstance.tbNTIndex.Text = VB6.Format(CShort(64))
        UpdateNTFields()

    End Sub

    Public Sub UpdateNTFields()

        'NtIndex is the current script where NT structure mask is stored
        Dim NtIndex As Short

        ' The slot shown is whatever number the index box holds; Val reads leading digits and
        ' gives 0 for text that has none.
        NtIndex = CShort(Val(frmMain.DefInstance.tbNTIndex.Text))

        ' Bits 2, 1, 4 and 8 of featureMask drive the TL, BL, MM and WM check boxes; a mask of 5,
        ' for instance, checks BL and MM only.
        If ntItem(NtIndex).featureMask And 2 Then
            frmMain.DefInstance.chkNTSuspendTL.CheckState = CheckState.Checked
        Else
            frmMain.DefInstance.chkNTSuspendTL.CheckState = CheckState.Unchecked
        End If

        If ntItem(NtIndex).featureMask And 1 Then
            frmMain.DefInstance.chkNTSuspendBL.CheckState = CheckState.Checked
        Else
            frmMain.DefInstance.chkNTSuspendBL.CheckState = CheckState.Unchecked
        End If

        If ntItem(NtIndex).featureMask And 4 Then
            frmMain.DefInstance.chkNTSuspendMM.CheckState = CheckState.Checked
        Else
            frmMain.DefInstance.chkNTSuspendMM.CheckState = CheckState.Unchecked
        End If

        If ntItem(NtIndex).featureMask And 8 Then
            frmMain.DefInstance.chkNTSuspendWM.CheckState = CheckState.Checked
        Else
            frmMain.DefInstance.chkNTSuspendWM.CheckState = CheckState.Unchecked
        End If

        If ntItem(NtIndex).delayMask Then
            frmMain.DefInstance.chkNTDelay.CheckState = CheckState.Checked
        Else
            frmMain.DefInstance.chkNTDelay.CheckState = CheckState.Unchecked
        End If

        If ntItem(NtIndex).bReplace Then
            frmMain.DefInstance.rbNTReplace.Checked = True
        Else
            frmMain.DefInstance.rbNTNoReplace.Checked = True
        End If

        frmMain.DefInstance.tbNTSuspendCount.Text = VB6.Format(ntItem(NtIndex).suspendCount)
        ' The flag is True only while the trigger text box is being assigned, so code that reads
        ' it during that assignment sees it set.
        gbTBNoReentry = True
        frmMain.DefInstance.tbNTTrigger.Text = ntItem(NtIndex).trigger
        gbTBNoReentry = False

    End Sub

End Module
