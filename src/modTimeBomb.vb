' Decides whether a demo build may keep running. It reads an encrypted install date from a
' machine-wide registry value, decrypts it and counts the days since then. It returns False within
' the allowed days, and also before the fixed cutoff date when one is set. Every other path,
' including any runtime error, shows a message and returns True.
Option Strict Off
Option Explicit On
Module modTimeBomb
    '------------------------------------------------------------------------------
    Public Function SoftwareHasExpired() As Boolean
        ' Non-demo builds skip every check and return False.
        If demo_version Then
            On Error GoTo ERROR_Renamed
            Dim lngDays As Long
            Dim strEnc, strDec As String
            Dim bln_Installed As Boolean
            Dim dte_Date As Date
            Dim strKeyValue As String
            Dim strKeyName As String
            Const HKEY_LOCAL_MACHINE As Short = 1

            'look in registry
            strKeyName = "MICROSOFT\RTZE"
            strKeyValue = ""
            strEnc = GetRegSetting(HKEY_LOCAL_MACHINE, strKeyName, strKeyValue)

            'installed?
            bln_Installed = True
            If strEnc = "F9z" Then bln_Installed = False 'one time patch

            If bln_Installed Then
                strDec = Decrypt(strEnc)
                ' If the decrypted text is not a date, DateValue raises an error, which jumps to
                ' the handler and disables the demo.
                dte_Date = DateValue(strDec)
                lngDays = DateDiff(DateInterval.Day, dte_Date, Now)

                ' Example: with demo_days at 30, an install 29 days ago passes and one 30 days ago
                ' expires.
                If lngDays < demo_days Then
                    If demo_fixed Then
                        If Now < DateSerial(timebomb_year, timebomb_month, timebomb_day) Then SoftwareHasExpired = False : Exit Function
                    Else
                        SoftwareHasExpired = False : Exit Function
                    End If
                End If
            End If

            SoftwareHasExpired = True
            MsgBox("This demo has expired." & vbCrLf & "Please contact TorleNor for purchase information.")
            Exit Function

            ERROR_Renamed:
            MsgBox("Internal Error.  Demo version has been disabled")
            SoftwareHasExpired = True
            Exit Function
        Else
            SoftwareHasExpired = False
        End If
    End Function
    '------------------------------------------------------------------------------
End Module
