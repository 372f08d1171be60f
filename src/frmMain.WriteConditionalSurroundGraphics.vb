Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports System.IO

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form
    '-----------------------------------------------------------------------------------------------------------------------
    '   Function defined to write the conditional surround graphic trigger information
    '   the triggers for both the formatting panels are defined here
    '-----------------------------------------------------------------------------------------------------------------------
    Public Function WriteOneConditionalSurroundGraphic(ByRef FF As StreamWriter, ByRef i As Short) As Boolean
        On Error GoTo ErrorHandler
        Dim bEscapeString As Boolean
        Dim j, Length As Short
        Dim idx, x, y, w, iState, iAppearance, m As Short

        WriteOneConditionalSurroundGraphic = True

        If csgItem(i).trigger <> "" Then
            FF.WriteLine("' Define trigger #" & VB6.Format(i))
            FF.WriteLine("[MESSAGE] ...Conditional Surround Graphics Trigger #" & VB6.Format(i))

            idx = i

            x = csgItem(i).dsaBox.start
            If x < CSG_DSA_START_MIN Then
                Call MsgBox("Invalid Start parameter for the Data Surround Area on Trigger #" & VB6.Format(i) & "." & vbCrLf & "The allowed range is " & VB6.Format(CSG_DSA_START_MIN) & " to " & VB6.Format(CSG_DSA_START_MAX_STD) & " for standard pitch, and" & vbCrLf & VB6.Format(CSG_DSA_START_MIN) & " to " & VB6.Format(CSG_DSA_START_MAX_CMP) & " for compressed pitch." & vbCrLf & "**This trigger will NOT be saved.**", MsgBoxStyle.MsgBoxHelp + MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "")
                ' Validation failures exit with the result still True, so the caller moves on to
                ' the next trigger and only this one is left out of the file.
                Exit Function
            End If
            w = csgItem(i).dsaBox.width
            If w < CSG_DSA_WIDTH_MIN Then
                Call MsgBox("Invalid Width parameter for the Data Surround Area on Trigger #" & VB6.Format(i) & "." & vbCrLf & "The allowed range is " & VB6.Format(CSG_DSA_WIDTH_MIN) & " to " & VB6.Format(CSG_DSA_WIDTH_MAX_STD) & " for standard pitch, and" & vbCrLf & VB6.Format(CSG_DSA_WIDTH_MIN) & " to " & VB6.Format(CSG_DSA_WIDTH_MAX_CMP) & " for compressed pitch." & vbCrLf & "**This trigger will NOT be saved.**", MsgBoxStyle.MsgBoxHelp + MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "")
                Exit Function
            End If
            y = csgItem(i).dsaBox.height
            ' Heights are checked at both ends, starts and widths only at the low end.
            If y < CSG_DSA_HEIGHT_MIN Or y > CSG_DSA_HEIGHT_MAX Then
                Call MsgBox("Invalid Height parameter for the Data Surround Area on Trigger #" & VB6.Format(i) & "." & vbCrLf & "The allowed range is " & VB6.Format(CSG_DSA_HEIGHT_MIN) & " to " & VB6.Format(CSG_DSA_HEIGHT_MAX) & vbCrLf & "**This trigger will NOT be saved.**", MsgBoxStyle.MsgBoxHelp + MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "")
                Exit Function
            End If
            'get the start of the csg box
            x = csgItem(i).csgBox.start
            If (x < CSG_CSG_START_MIN) Then
                Call MsgBox("Invalid Start parameter for the Surround Graphic on Trigger #" & VB6.Format(i) & "." & vbCrLf & "The allowed range is " & VB6.Format(CSG_CSG_START_MIN) & " to " & VB6.Format(CSG_CSG_START_MAX_STD) & " for standard pitch, and" & vbCrLf & VB6.Format(CSG_CSG_START_MIN) & " to " & VB6.Format(CSG_CSG_START_MAX_CMP) & " for compressed pitch." & vbCrLf & "**This trigger will NOT be saved.**", MsgBoxStyle.MsgBoxHelp + MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "")
                Exit Function
            End If
            w = csgItem(i).csgBox.width
            If w < CSG_CSG_WIDTH_MIN Then
                Call MsgBox("Invalid Width parameter for the Surround Graphic on Trigger #" & VB6.Format(i) & "." & vbCrLf & "The allowed range is " & VB6.Format(CSG_CSG_WIDTH_MIN) & " to " & VB6.Format(CSG_CSG_WIDTH_MAX_STD) & " for standard pitch, and" & vbCrLf & VB6.Format(CSG_CSG_WIDTH_MIN) & " to " & VB6.Format(CSG_CSG_WIDTH_MAX_CMP) & " for compressed pitch." & vbCrLf & "**This trigger will NOT be saved.**", MsgBoxStyle.MsgBoxHelp + MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "")
                Exit Function
            End If
            y = csgItem(i).csgBox.height
            If y < CSG_CSG_HEIGHT_MIN Or y > CSG_CSG_HEIGHT_MAX Then
                Call MsgBox("Invalid Height parameter for the Surround Graphic on Trigger #" & VB6.Format(i) & "." & vbCrLf & "The allowed range is " & VB6.Format(CSG_CSG_HEIGHT_MIN) & " to " & VB6.Format(CSG_CSG_HEIGHT_MAX) & vbCrLf & "**This trigger will NOT be saved.**", MsgBoxStyle.MsgBoxHelp + MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "")
                Exit Function
            End If

            iState = csgItem(i).type
            m = csgItem(i).mode

            iAppearance = 0
            If csgItem(i).bTextColor Then
                ' Text color adds 16 and replace adds 1, giving 0, 1, 16 or 17.
                iAppearance = 16
            End If
            If csgItem(i).bReplace Then
                iAppearance = iAppearance + 1
            End If

            'look up the values for outputting to the series file

            FF.WriteLine("[HEX] " & Hex2(31) & " " & Hex2(3) & " " & Hex2(22) & " " & Hex2(16) & " " & Hex2(idx) & " " & Hex2(iState) & " " & Hex2(m) & " " & Hex2(iAppearance) & " ")
            ' State 3 sends the prior element attributes as a one byte payload instead of trigger
            ' text, so no auxiliary trigger is ever written for it.
            If iState = 3 Then
                'define the prior element trigger
                FF.WriteLine("[HEX] " & Hex2(31) & " " & Hex2(3) & " " & Hex2(22) & " " & Hex2(17) & " " & Hex2(1) & " " & Hex2(csgItem(i).attributes))
            Else
                x = Len(csgItem(i).trigger)
                FF.WriteLine("[HEX] " & Hex2(31) & " " & Hex2(3) & " " & Hex2(22) & " " & Hex2(17) & " " & Hex2(x) & " ")

                Length = Len(csgItem(i).trigger)
                bEscapeString = False
                For j = 1 To Length
                    ' A trigger containing an apostrophe, which begins the comment lines this
                    ' script writes, is wrapped in double quotes as a QUOTE line; otherwise it
                    ' goes out as plain TEXT.
                    If Mid(csgItem(i).trigger, j, 1) = "'" Then
                        bEscapeString = True
                        Exit For
                    End If
                Next
                If bEscapeString Then
                    FF.WriteLine("[QUOTE] " & """" & csgItem(i).trigger & "[NP]""")
                Else
                    FF.WriteLine("[TEXT] " & csgItem(i).trigger & "[NP]")
                End If

                ' The auxiliary trigger is written only in modes 1 and 2, and only when it is not
                ' empty.
                If (m = 1 Or m = 2) And csgItem(i).auxTrigger <> "" Then
                    x = Len(csgItem(i).auxTrigger)
                    FF.WriteLine("[HEX] " & Hex2(31) & " " & Hex2(3) & " " & Hex2(22) & " " & Hex2(18) & " " & Hex2(x) & " ")

                    Length = Len(csgItem(i).auxTrigger)
                    bEscapeString = False
                    For j = 1 To Length
                        If Mid(csgItem(i).auxTrigger, j, 1) = "'" Then
                            bEscapeString = True
                            Exit For
                        End If
                    Next
                    If bEscapeString Then
                        FF.WriteLine("[QUOTE] " & """" & csgItem(i).auxTrigger & "[NP]""")
                    Else
                        FF.WriteLine("[TEXT] " & csgItem(i).auxTrigger & "[NP]")
                    End If

                End If

            End If

            'Now here is the little tricky business of having the starting position for the surround graphic
            'be the first char position after the beginning of the data surround area graphic.  So, we will
            'add one to the starting position of the data surround area and subtract 1 from the width...the
            'height will be identical...the rest of this message should do it:
            x = csgItem(i).dsaBox.start + 1
            ' Start and width are shifted so the graphic begins one character inside the surround
            ' area, for example start 4 and width 10 send 5 and 9; width 1 sends 0.
            w = csgItem(i).dsaBox.width - 1
            y = csgItem(i).dsaBox.height
            FF.WriteLine("[HEX] " & Hex2(31) & " " & Hex2(3) & " " & Hex2(22) & " " & Hex2(22) & " " & Hex2(x) & " " & Hex2(w) & " " & Hex2(y))

            'for a configure data surround area switch the shape attribute from ASCII Conversion Table C
            'on here...then switch it back at the end of this fcn
            If csgItem(i).bShapeColor Then
                FF.WriteLine("[HEX] " & Hex2(27) & " " & Hex2(114) & " " & Hex2(2))
            End If

            'Define the surround graphic here

            idx = i
            m = csgItem(i).graphic
            x = csgItem(i).csgBox.start
            w = csgItem(i).csgBox.width
            ' The definition carries the box height less two, so the allowed 3 to 50 becomes 1 to
            ' 48 on the wire; a height of 5 sends 3.
            y = csgItem(i).csgBox.height - 2

            FF.WriteLine("[HEX] " & Hex2(31) & " " & Hex2(3) & " " & Hex2(22) & " " & Hex2(21) & " " & Hex2(idx) & " " & Hex2(m) & " " & Hex2(x) & " " & Hex2(w) & " " & Hex2(y))

            If csgItem(i).bShapeColor Then
                ' This reset must follow the graphic definition so the shape attribute set above
                ' covers that one command only.
                FF.WriteLine("[HEX] " & Hex2(27) & " " & Hex2(114) & " " & Hex2(0))
            End If
            'finally assign the conditional surround graphic itself
            FF.WriteLine("[HEX] " & Hex2(31) & " " & Hex2(3) & " " & Hex2(22) & " " & Hex2(19))

            'add a little delay here
            FF.WriteLine("[DELAY] 20")

        End If

        Exit Function

ErrorHandler:
        ' Only a runtime error reaches here; the False result makes the caller stop writing
        ' further triggers.
        WriteOneConditionalSurroundGraphic = False

    End Function
    '-----------------------------------------------------------------------------------------------------------------------
    '   Function defined to write the legacy color trigger information
    '   the triggers for both the formatting panels are defined here
    '-----------------------------------------------------------------------------------------------------------------------
    Public Function WriteOneLegacyColorTrigger(ByRef FF As StreamWriter, ByRef i As Short) As Boolean
        On Error GoTo ErrorHandler
        Dim bEscapeString As Boolean
        Dim j, Length As Short
        Dim x As Short

        WriteOneLegacyColorTrigger = True

        ' An empty trigger writes nothing and still returns True.
        If lcItem(i).trigger <> "" Then
            FF.WriteLine("' Define trigger #" & VB6.Format(i))
            FF.WriteLine("[MESSAGE] ...Legacy Color Trigger #" & VB6.Format(i))
            ' This command opens the legacy color definition ahead of the trigger length and text.
            FF.WriteLine("[HEX] " & Hex2(31) & " " & Hex2(3) & " " & Hex2(22) & " " & Hex2(23))

            x = Len(lcItem(i).trigger)

            FF.WriteLine("[HEX] " & Hex2(31) & " " & Hex2(3) & " " & Hex2(22) & " " & Hex2(17) & " " & Hex2(x) & " ")

            Length = Len(lcItem(i).trigger)
            bEscapeString = False
            For j = 1 To Length
                If Mid(lcItem(i).trigger, j, 1) = "'" Then
                    bEscapeString = True
                    Exit For
                End If
            Next
            If bEscapeString Then
                FF.WriteLine("[QUOTE] " & """" & lcItem(i).trigger & "[NP]""")
            Else
                FF.WriteLine("[TEXT] " & lcItem(i).trigger & "[NP]")
            End If

            ' The assign command closes the definition and must follow the trigger text.
            FF.WriteLine("[HEX] " & Hex2(31) & " " & Hex2(3) & " " & Hex2(22) & " " & Hex2(19))

            'add a little delay here
            FF.WriteLine("[DELAY] 20")

        End If

        Exit Function

ErrorHandler:
        ' A runtime error returns False without a message, leaving any reporting to the caller.
        WriteOneLegacyColorTrigger = False

    End Function
    '------------------------------------------------------------------------------------
    '   Function to write the Conditional Surround Graphic triggers
    '------------------------------------------------------------------------------------
    Private Function WriteConditionalSurroundGraphics(ByRef FF As StreamWriter) As Boolean
        Dim i As Short

        WriteConditionalSurroundGraphics = True

        On Error GoTo ErrorHandler

        FF.WriteLine("' Conditional Surround Graphics")
        FF.WriteLine("[MESSAGE] Writing Conditional Surround Graphics Triggers...")
        ' Slots 16 to 121 are written in order; empty ones produce no output, and the first
        ' runtime error stops the loop.
        For i = 16 To 121
            ' The counter is passed ByRef, so any assignment to i inside the callee would change
            ' this loop.
            If Not WriteOneConditionalSurroundGraphic(FF, i) Then
                WriteConditionalSurroundGraphics = False
                Exit For
            End If
        Next i
        ' The blank line is written even after the loop stops early.
        FF.WriteLine("")

        Exit Function
ErrorHandler:
        ' Errors inside the per-trigger function are caught there and only show up here as a False
        ' result.
        MsgBox("there was an error writing conditional surround graphics information to the receipt format file.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxHelp, "")
        WriteConditionalSurroundGraphics = False
    End Function
    '------------------------------------------------------------------------------------
    '   Function to write the legacy feature options
    '   Define Legacy Feature Options
    '   The actual function is hex so every bit sets or resets that bit
    '   use 255 to set all bits.  The byte is in reverse order of the display so 1
    '   represents bit 8 and 2 represents bit 7 etc.
    '   0 means included and 1 means excluded here and in the function, which is the
    '   opposite of the wiz defined attributes - which must be inverted in the FOS code
    '------------------------------------------------------------------------------------
    Private Function WriteLegacyFeatureOptions(ByRef FF As Scripting.TextStream) As Boolean
        On Error GoTo ErrorHandler

        WriteLegacyFeatureOptions = True

        ' A zero value writes no command at all; with Option Strict Off any nonzero value passes
        ' this test.
        If bytLegacyOptionsLB Then

            ' This writer is a Scripting TextStream rather than a StreamWriter, hence
            ' WriteBlankLines.
            FF.WriteBlankLines(1)
            FF.WriteLine("'Def: 02 Set Legacy Feature Options")
            FF.WriteLine("' Legacy Feature Options")

            FF.WriteLine("[MESSAGE] Writing Legacy Feature Options ...")
            ' The 255 mask lets every bit of the option byte be set or cleared at once.
            FF.WriteLine("[HEX] " & Hex2(31) & " " & Hex2(3) & " " & Hex2(22) & " " & Hex2(8) & " " & Hex2(151) & " " & Hex2(255) & " " & Hex2(bytLegacyOptionsLB) & " " & Hex2(0))

        End If

        Exit Function
ErrorHandler:
        MsgBox("there was an internal error writing legacy feature option information to the receipt format file.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxHelp, "")
        WriteLegacyFeatureOptions = False
    End Function
End Class
