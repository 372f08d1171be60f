' Drives an external download utility through the registry and a status file. The communication
' type stored in the registry picks which of two executables in the application folder is used,
' and each entry point sets the shared gCurrentCommType global from it. SendFileToPrinter calls
' ConfigurePosDL to write the run settings and delete any old status file, then
' FindPcDownloadUtility to check that the executable exists. It then launches the utility, waits
' for it to exit and asks DLStatusOK to read the new status file. ConfigurePosDL and DLStatusOK
' build the same status file path, so the two must stay in step.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Module modPOSDLInterface

    Public Function FindPcDownloadUtility(ByRef bLaunch As Boolean) As Boolean

        ' *************************************************
        ' *                                               *
        ' *   Locate the PC Download Utility, and run it  *
        ' *                                               *
        ' *************************************************

        'first find the installation directory ... we know that we are it, basically.
        Dim myPath As String = Application.StartupPath

        On Error GoTo FindErrHnd

        Dim fso As Object
        Dim sTargPath As String
        Dim sRetVal As Object

        FindPcDownloadUtility = False
        fso = CreateObject("Scripting.FileSystemObject")

        Dim commType As String

        ' Any value other than "RS232", an empty one included, selects type 2 and the second
        ' executable.
        commType = modRegistry.GetRegSetting(1, "NORNENIA\EasyR\Communication", "CommType")

        If commType = "RS232" Then
            gCurrentCommType = 1
        Else
            gCurrentCommType = 2
        End If

        If gCurrentCommType = 1 Then
            sTargPath = VB6.GetPath() & "\posdl.exe"
        Else
            sTargPath = VB6.GetPath() & "\posdlpc.exe"
        End If

        ' A missing executable only produces a message; the function keeps the False set above.
        If Not fso.FileExists(sTargPath) Then
            sRetVal = MsgBox("Missing POS Download Utility" & vbCrLf & _
                    "posDl must be in same directory as ReceiptWare", MsgBoxStyle.Exclamation Or MsgBoxStyle.MsgBoxHelp, "")
        Else
            If bLaunch Then
                ' From here on, a failed Shell is detected through Err.Number instead of jumping
                ' to FindErrHnd. Shell returns as soon as the process starts, so a True result
                ' means only that the launch succeeded.
                On Error Resume Next

                'as of 3.0.0, we're running this one in w-capture mode
                'and we don't wait for it to finish either
                Shell(sTargPath, AppWinStyle.NormalFocus)
                If Err.Number = 0 Then
                    FindPcDownloadUtility = True
                Else
                    sRetVal = MsgBox("Error Launching POS Download Utility", MsgBoxStyle.Exclamation Or MsgBoxStyle.MsgBoxHelp, "")
                End If
            Else
                ' With bLaunch False the function only confirms that the executable exists.
                FindPcDownloadUtility = True
            End If
        End If

        Exit Function

FindErrHnd:

        ' Any runtime error lands here and shows the missing-utility message, and the function
        ' returns False.
        sRetVal = MsgBox("Missing POS Download Utility" & vbCrLf & _
                "posDl must be in same directory as ReceiptWare", MsgBoxStyle.Exclamation Or MsgBoxStyle.MsgBoxHelp, "")

    End Function

    Public Function SendFileToPrinter(ByRef sFileName As String) As Boolean

        Dim sTargPath As String

        'first find the installation directory ... we know that we are it, basically.
        Dim myPath As String = Application.StartupPath

        On Error GoTo SendToErrHnd

        Dim commType As String

        commType = modRegistry.GetRegSetting(1, "NORNENIA\EasyR\Communication", "CommType")

        If commType = "RS232" Then
            gCurrentCommType = 1
        Else
            gCurrentCommType = 2
        End If

        If gCurrentCommType = 1 Then
            sTargPath = VB6.GetPath() & "\posdl.exe"
        Else
            sTargPath = VB6.GetPath() & "\posdlpc.exe"
        End If

        ' If configuration fails, nothing is launched and the function returns the default False
        ' without checking the status.
        If ConfigurePosDL(2, sFileName) Then
            ' The existence check is called without launching, because this function starts the
            ' utility itself so that it can wait for it to exit.
            If FindPcDownloadUtility(False) Then

                ' launch PosDl
                frmMain.DefInstance.Cursor = System.Windows.Forms.Cursors.WaitCursor
                Shell(sTargPath, AppWinStyle.NormalFocus)
                ' Polling continues while IsItRunning returns nonzero. Each pass re-enables Timer1
                ' and pumps messages until the timer is switched off again, so the form stays
                ' responsive between checks.
                Do While (IsItRunning("posdl") <> 0)
                    frmMain.DefInstance.Timer1.Enabled = True
                    Do While frmMain.DefInstance.Timer1.Enabled
                        System.Windows.Forms.Application.DoEvents()
                    Loop
                Loop

                frmMain.DefInstance.Cursor = System.Windows.Forms.Cursors.Default

            End If

            ' This runs even when the utility was not found. ConfigurePosDL has already deleted
            ' the old status file, so DLStatusOK then finds no file and returns False.
            If (Not DLStatusOK(True)) Then
                SendFileToPrinter = False
            Else
                SendFileToPrinter = True
            End If
        End If

        Exit Function

SendToErrHnd:

        ' The error number and description are shown, and the function returns False.
        MsgBox("Internal Try DownLoad Error: " & Err.Number & " " & Err.Description, MsgBoxStyle.Exclamation Or MsgBoxStyle.MsgBoxHelp, "")

    End Function


    ' *************************************************
    ' *                                               *
    ' *  Check to see if we can find PosDL            *
    ' *  Write all info to registry                   *
    ' *                                               *
    ' *     iType = 1   test download                 *
    ' *     iType = 2   normal download               *
    ' *     iType = 3   PDA preparation               *
    ' *     iType = 4   manual test                   *
    ' *                                               *
    ' *************************************************
    Public Function ConfigurePosDL(ByRef iType As Short, ByRef sFileName As String) As Boolean

        ' Errors anywhere below, including from the late-bound file system object, go to
        ' ConfigureErr and return False.
        On Error GoTo ConfigureErr

        Dim sAxiDir As String
        Dim bRet As Boolean
        Dim fso As Object
        Dim sCfgPath As String
        Dim sCfgPathRez As String
        Dim sStatPath As String
        Dim sCommReg As String
        Dim iOffset As Short
        Dim iError As Short

        bRet = True
        iError = 0

        sStatPath = ""
        sCfgPath = VB6.GetPath() & "\cfgDLall.txt"
        fso = CreateObject("Scripting.FileSystemObject")
        ' When the main configuration file is missing, the alternate one is copied over it. If
        ' neither exists, bRet becomes False and every registry write below is skipped.
        If Not fso.FileExists(sCfgPath) Then

            sCfgPathRez = VB6.GetPath() & "\cfgDLREZ.txt"
            If fso.FileExists(sCfgPathRez) Then
                fso.CopyFile(sCfgPathRez, sCfgPath, True)
            Else
                MsgBox("Missing posDL Configuration File" & vbCrLf & "Please Install posDL Install File before proceeding", MsgBoxStyle.Exclamation Or MsgBoxStyle.MsgBoxHelp, "")
                bRet = False
            End If
        End If

        sStatPath = VB6.GetPath() & "\ReceiptWare_DL_Stat.txt"

        ' The previous status file is removed before each run, so an earlier success line cannot
        ' make DLStatusOK pass for this run.
        If fso.FileExists(sStatPath) Then
            fso.DeleteFile(sStatPath)
        End If

        ' configure POSDL appropriately
        If bRet Then

            ' posDl MODE              MODE,AUTO,NORMAL,DISABLE  ; MODE,AUTO,MINIMIZE
            If Not modRegistry.SaveRegSettingOk(1, "NORNENIA\EasyR\Utility", "POSDLMode", "MODE, AUTO, NORMAL, DISABLE") Then iError = 1

            ' A failed save sets iError, and any nonzero iError makes the function return False
            ' even when bRet is True.
            If Not modRegistry.SaveRegSettingOk(1, "NORNENIA\EasyR\Utility", "POSDLFile", sFileName) Then iError = 1

            ' status file
            If Not modRegistry.SaveRegSettingOk(1, "NORNENIA\EasyR\Utility", "StatusFile", sStatPath) Then iError = 1

            If Not modRegistry.SaveRegSettingOk(1, "NORNENIA\EasyR\Utility", "StatusFile", sStatPath) Then iError = 1

            If Not modRegistry.SaveRegSettingOk(1, "NORNENIA\EasyR\Utility", "POSDLPda", "NONE") Then iError = 1

            sAxiDir = modRegistry.GetRegSetting(1, "NORNENIA\EasyR\Utility", "AXIFileDir")

            ' When the stored directory equals the literal tested here, the application folder is
            ' written as the script directory instead.
            If sAxiDir = "F9z" Then
                If Not modRegistry.SaveRegSettingOk(1, "NORNENIA\EasyR\Utility", "ScriptDir", VB6.GetPath()) Then iError = 1
            Else
                If Not modRegistry.SaveRegSettingOk(1, "NORNENIA\EasyR\Utility", "ScriptDir", sAxiDir) Then iError = 1
            End If

            ' get the default communications string
            sCommReg = modRegistry.GetRegSetting(1, "NORNENIA\EasyR\Communication", "Port")

            ' Each type writes its own POSDLID and adds ON or OFF to the port. Types 3 and 4
            ' overwrite the POSDLMode written above, and type 4 also replaces StatusFile with
            ' "NONE".
            If iType = 1 Then
                ' test file
                If Not modRegistry.SaveRegSettingOk(1, "NORNENIA\EasyR\Utility", "POSDLID", "Download_Test") Then iError = 1

                sCommReg = sCommReg & ", ON"
            ElseIf iType = 3 Then
                If Not modRegistry.SaveRegSettingOk(1, "NORNENIA\EasyR\Utility", "POSDLMode", "MODE, AUTO, MINIMIZE, DISABLE") Then iError = 1

                ' prep file
                If Not modRegistry.SaveRegSettingOk(1, "NORNENIA\EasyR\Utility", "POSDLID", "ID_PDA_PREP") Then iError = 1

                ' winCE file
                If Not modRegistry.SaveRegSettingOk(1, "NORNENIA\EasyR\Utility", "POSDLPda", frmMain.DefInstance.tbBEFile.Text) Then iError = 1

                sCommReg = sCommReg & ", OFF"
            ElseIf iType = 2 Then
                ' sample file
                If Not modRegistry.SaveRegSettingOk(1, "NORNENIA\EasyR\Utility", "POSDLID", "Sample_Receipt") Then iError = 1
                sCommReg = sCommReg & ", ON"
            ElseIf iType = 4 Then
                If Not modRegistry.SaveRegSettingOk(1, "NORNENIA\EasyR\Utility", "POSDLID", "ID_MANUAL") Then iError = 1

                If Not modRegistry.SaveRegSettingOk(1, "NORNENIA\EasyR\Utility", "POSDLMode", "MODE, MANUAL, NORMAL, ENABLE") Then iError = 1

                If Not modRegistry.SaveRegSettingOk(1, "NORNENIA\EasyR\Utility", "StatusFile", "NONE") Then iError = 1

                sCommReg = sCommReg & ", ON"
            Else
                ' An unknown type sets bRet False, but baud rate and protocol are still appended
                ' and POSDLComm may still be written below.
                MsgBox("Internal Error. Unknown ID.")
                bRet = False
            End If

            ' For example, type 2 with Port "COM1", BaudRate "9600" and Protocol "P" builds "COM1,
            ' ON, 9600, P".
            sCommReg = sCommReg & ", " & modRegistry.GetRegSetting(1, "NORNENIA\EasyR\Communication", "BaudRate")
            sCommReg = sCommReg & ", " & modRegistry.GetRegSetting(1, "NORNENIA\EasyR\Communication", "Protocol")

            ' If the literal occurs anywhere in the combined string, InStr is nonzero, POSDLComm
            ' is not saved and the function returns False.
            iOffset = InStr(sCommReg, "F9z")

            If iOffset Then
                iError = 1
            Else
                If Not modRegistry.SaveRegSettingOk(1, "NORNENIA\EasyR\Utility", "POSDLComm", sCommReg) Then iError = 1

            End If
        End If

        If iError <> 0 Then
            ConfigurePosDL = False
        Else
            ConfigurePosDL = bRet
        End If

        Exit Function

ConfigureErr:

        MsgBox("Internal Cnfiguration Error: " & Err.Number & " " & Err.Description, MsgBoxStyle.Exclamation Or MsgBoxStyle.MsgBoxHelp, "")

    End Function

    Public Function DLStatusOK(ByRef blnPC As Boolean) As Boolean

        Dim fso As Object
        Dim aStatusFile As Scripting.TextStream
        Dim sStatPath As String
        Dim sLine As String
        Dim sCommand As String
        Dim bRet As Boolean

        bRet = False

        ' The target is lower-cased so that it can match the lower-cased file lines.
        sCommand = LCase("Download Ok")

        sStatPath = VB6.GetPath() & "\ReceiptWare_DL_Stat.txt"

        fso = CreateObject("Scripting.FileSystemObject")

        ' A missing status file returns False without any message.
        If Not fso.FileExists(sStatPath) Then
            DLStatusOK = bRet
        Else

            ' ReadErr is only armed after the open, so it covers reading and closing.
            aStatusFile = fso.OpenTextFile(sStatPath, Scripting.IOMode.ForReading, False)
            ' ok, have a status file, let's find out....

            On Error GoTo ReadErr

            ' Each read replaces sLine, so only the last line of the file is kept for the check.
            Do Until aStatusFile.AtEndOfStream

                'CAUTION!!! we are coercing to lower case
                sLine = LCase(aStatusFile.ReadLine)

            Loop

            aStatusFile.Close()


            'Caution!!!! we are not checking for quotes here
            If InStr(sLine, sCommand) Then
                bRet = True
            Else
                ' a.k.a. download failed
                If blnPC Then
                    MsgBox("There was an error downloading to the printer." & vbCrLf & _
                        "Refer to " & sStatPath & " for details.", MsgBoxStyle.Exclamation Or MsgBoxStyle.MsgBoxHelp, "")
                Else
                    MsgBox("There was an error creating the PDA file." & vbCrLf & _
                           "Refer to " & sStatPath & " for details.", MsgBoxStyle.Exclamation Or MsgBoxStyle.MsgBoxHelp, "")
                End If

                bRet = False
            End If
        End If

        DLStatusOK = bRet

        Exit Function

ReadErr:

        ' A read error shows its number and description, and the function returns False.
        MsgBox("Internal Status Error: " & Err.Number & " " & Err.Description, MsgBoxStyle.Exclamation Or MsgBoxStyle.MsgBoxHelp, "")
        bRet = False
        aStatusFile.Close()

    End Function

End Module
