' Writes one paper type HEX record to the receipt format file unless gintPaperType holds 250, the
' value ClearPT sets. In that case nothing is written and the function still returns True.
Option Strict Off

Module modPaperType

    Public Function WritePaperType(ByRef FF As IO.StreamWriter) As Boolean

        Dim [cType] As Short
        Dim bStat As Boolean

        bStat = True

        On Error GoTo PTError

        ' only do if PT present
        If gintPaperType <> 250 Then

            ' The stored paper type becomes the third byte of the record.
            [cType] = gintPaperType

            FF.WriteLine("' Paper Type")
            FF.WriteLine("[MESSAGE] Writing Paper Type")

            FF.WriteLine("[HEX] " & Hex2(29) & " " & Hex2(129) & " " & _
                          Hex2([cType]) & " " & Hex2(127))

            FF.WriteLine("")
        End If

        WritePaperType = bStat

        Exit Function

PTError:

        ' Any runtime error shows this message and returns False.
        MsgBox("There was an error writing paper type information to the receipt format file.", MsgBoxStyle.Exclamation Or MsgBoxStyle.MsgBoxHelp, "")
        WritePaperType = False

    End Function


    Public Sub ClearPT()

        gintPaperType = 250

    End Sub

End Module
