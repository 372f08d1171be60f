' Handles the main form's menu commands and the controls that edit conditional-graphic items, and
' writes the receipt format file. Saving runs through SaveAs, which asks for a path and remembers
' its folder in the registry, and then Save, which writes each configuration section in a fixed
' order and appends the user's own commands. The sample-print and diagnostics commands write
' tagged lines to a temporary text file and hand it to SendFileToPrinter. The download command
' launches an external executable and waits for it to exit. Most edits set mbNotSaved, and Save
' clears it.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports Scripting
Imports System
Imports System.IO
Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Save File Functions"
    ''' <summary>
    ''' Returns False when an error is raised, because the handler at PROC_ERR simply ends the
    ''' function. Otherwise it returns Save's result, which is also False when no file name was
    ''' chosen.
    ''' </summary>
    Private Function SaveAs() As Boolean
        On Error GoTo PROC_ERR

        Dim mDialog As New SaveFileDialog
        Dim lRet As Short
        Dim sPath As String
        Dim sVal As String
        Dim sKey As String
        Dim iSection As Short
        iSection = 1
        sKey = "NORNENIA\EasyR\Utility"
        sVal = "AXIFileDir"
        ' Retrieve last directory from registry if present
        sPath = GetRegSetting(iSection, sKey, sVal)
        ' When the registry lookup returns exactly this sentinel text, the dialog opens with no
        ' initial directory. Any other text is used as the starting folder.
        If sPath = "F9z" Then
            mDialog.InitialDirectory = ""
        Else
            mDialog.InitialDirectory = sPath
        End If
        mDialog.Title = "Save a Receipt Format File"
        mDialog.DefaultExt = ".AXI"
        mDialog.FileName = mAXIFile
        mDialog.Filter = "AXI file (*.axi)|*.axi|All Files (*.*)|*.*"
        mDialog.ShowDialog()
        ' The chosen name becomes the current file, and the window title is rebuilt from the
        ' assembly name and that path.
        mAXIFile = mDialog.FileName
        frmMain.DefInstance.Text = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name + " [" + mAXIFile + "]"

        ' The folder is remembered only when the dialog returned a non-empty file name.
        lRet = VB.Len(mDialog.FileName)
        If lRet > 0 Then
            iSection = 1
            sKey = "NORNENIA\EasyR\Utility"
            sVal = "AXIFileDir"
            ' The folder of the file, such as C:\Formats, is remembered under AXIFileDir.
            sPath = System.IO.Path.GetDirectoryName(mDialog.FileName)
            If Not SaveRegSettingOk(iSection, sKey, sVal, sPath) Then
                MsgBox("Unable to save directory in Registry")
            End If
        End If
        Return Save()

PROC_ERR:
    End Function

    ''' <summary>
    ''' Each Popup handler in this file forwards to the matching Click handler, so opening the menu
    ''' item runs the same action as clicking it.
    ''' </summary>
    Public Sub mnuHelpAbout_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpAbout.Popup
        mnuHelpAbout_Click(eventSender, eventArgs)
    End Sub

    Public Sub mnuHelpAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpAbout.Click
        frmNewSplash.DefInstance.Show()
        frmNewSplash.DefInstance.cmdOk.Visible = True
    End Sub

    Public Sub mnuFileSave_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileSave.Popup
        mnuFileSave_Click(eventSender, eventArgs)
    End Sub

    ''' <summary>
    ''' A form with no file name yet goes through SaveAs so the user can pick one. Otherwise Save
    ''' overwrites the current file in place.
    ''' </summary>
    Public Sub mnuFileSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileSave.Click
        If mAXIFile = "" Then
            SaveAs()
        Else
            Save()
        End If
    End Sub

    ''' <summary>
    ''' Returns True after a full write. It returns False, the default, when mAXIFile is empty.
    ''' Nothing here traps errors, so a failure is handled by the caller's handler, if it has one.
    ''' </summary>
    Private Function Save() As Boolean

        If Len(mAXIFile) = 0 Then Exit Function

        ' FileMode.Create truncates any existing file, so the seek to the end leaves the writer at
        ' position 0.
        Dim strm As System.IO.FileStream = New System.IO.FileStream(mAXIFile, System.IO.FileMode.Create, System.IO.FileAccess.Write)
        Dim fp As New System.IO.StreamWriter(strm)
        fp.BaseStream.Seek(0, System.IO.SeekOrigin.End)

        ' The call order sets the section order in the output file. Sections written by
        ' conditional calls appear only when their flag is set.
        WriteHeader(fp)
        WriteLogosAndGraphics(fp)
        WriteTextAttributeSubstitution(fp)
        WriteConditionalSurroundGraphics(fp)
        WriteLegacyColorTriggers(fp)
        If (modGlobals.condGraphicsExist) Then writeScansAndTests(fp)
        WriteNegativeTriggers(fp)
        WritePaperType(fp)
        WriteFooter(fp)

        ' The baud-rate restore section is written only when the max-rate menu is checked. PDA
        ' mode always unchecks it.
        If mnuMaxRate.Checked Then WriteRestoreBaudRate(fp)

        ' Everything after this marker line is the raw contents of tbUserCmds, written without a
        ' trailing newline.
        fp.WriteLine("" & vbCrLf & "' -----Add any other configuration information below here-----")
        fp.Write(tbUserCmds.Text)
        fp.Close()

        ' Both dirty flags are cleared only after the writer has closed without error.
        mbNotSaved = False
        mbUserAdditionsChanged = False

        Return True
    End Function

#End Region

    Public Sub mnuHelpContents_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpContents.Popup
        mnuHelpContents_Click(eventSender, eventArgs)
    End Sub

    ''' <summary>
    ''' If Shell raises an error, most likely because the help program cannot be started, the
    ''' handler shows a message. Which help file opens depends on financial_version.
    ''' </summary>
    Public Sub mnuHelpContents_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpContents.Click
        On Error GoTo L_RETURN
        Dim s As String = ""
        If financial_version Then
            s = "winhlp32 " & Application.StartupPath & "\RECEIPTWAREFINANCIAL.HLP"
        Else
            s = "winhlp32 " & Application.StartupPath & "\RECEIPTWARERETAIL.HLP"
        End If
        Dim lShellVal As Integer = Shell(s, AppWinStyle.MaximizedFocus)
        Exit Sub
L_RETURN:
        MsgBox("Unable to find the Windows Help Application WINHLP32.EXE.", _
                MsgBoxStyle.Exclamation + MsgBoxStyle.ApplicationModal, "")
    End Sub

    Public Sub mnuMaxRate_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuMaxRate.Popup
        mnuMaxRate_Click(eventSender, eventArgs)
    End Sub

    Public Sub mnuMaxRate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuMaxRate.Click
        ' The label's visibility follows the check state. The change counts as unsaved because
        ' Save reads this check to decide whether to write the baud-rate section.
        mnuMaxRate.Checked = Not mnuMaxRate.Checked
        If (mnuMaxRate.Checked) Then
            lblMaxSpeed.Visible = True
        Else
            lblMaxSpeed.Visible = False
        End If
        mbNotSaved = True
    End Sub

    Public Sub mnuPaperType_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPaperType.Popup
        mnuPaperType_Click(eventSender, eventArgs)
    End Sub

    Public Sub mnuPaperType_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPaperType.Click
        ' The current paper type is recorded before the modal dialog opens. The form is marked
        ' unsaved only if gintPaperType differs once the dialog closes.
        Dim paperType As Short = gintPaperType
        ' The left edge is offset by 1000 twips. At 15 twips per pixel (96 DPI) that is about 67
        ' pixels right of, and below, the main form's corner.
        frmPaperType.DefInstance.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Me.DefInstance.Left) + 1000)
        frmPaperType.DefInstance.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.DefInstance.Top) + 1000)
        frmPaperType.DefInstance.ShowDialog()

        If gintPaperType <> paperType Then mbNotSaved = True
    End Sub

    Public Sub mnuPrintPopupPrint_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        mnuPrintPopupPrint_Click(eventSender, eventArgs)
    End Sub

    ''' <summary>
    ''' The utility check runs before the error handler is installed, so its failure is reported by
    ''' its own message. Only errors raised while building the file reach ErrHandler.
    ''' </summary>
    Public Sub mnuPrintPopupPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        Dim strRcpt As TextStream
        Dim oFso As Object
        Dim sTempFileName As String

        Dim bOkToRun As Boolean = False

        If Not FindPcDownloadUtility(bOkToRun) Then
            MsgBox("This utility cannot locate the POS Download utility.", MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxHelp, "")
            Exit Sub
        End If

        On Error GoTo ErrHandler

        ' Print the sample receipt
        oFso = CreateObject("Scripting.FileSystemObject")
        ' The temporary file lives in the application folder and is overwritten on every sample
        ' print. The three sample commands share this file name.
        sTempFileName = VB6.GetPath & "\samplereceipt.txt"
        strRcpt = oFso.CreateTextFile(sTempFileName, True)

        ' Each line is a tagged directive such as [LOGO], [HEX], [TEXT] or [QUOTE], read by
        ' whatever SendFileToPrinter passes the file to. mGraphicToPrint supplies both the logo
        ' argument and the text line.
        strRcpt.WriteLine("[LOGO] " & Hex2(0) & " " & mGraphicToPrint)
        strRcpt.WriteLine("[HEX] 1D 23 " & Hex2(0))
        strRcpt.WriteLine("[TEXT] " & mGraphicToPrint)
        strRcpt.WriteLine("[TEXT]  ")
        strRcpt.WriteLine("[HEX] 1B 61 01")
        strRcpt.WriteLine("[HEX] 1D 2F 00")
        strRcpt.WriteLine("[HEX] 1B 61 00")
        strRcpt.WriteLine("[HEX] 1B 4A FF 19")
        strRcpt.Close()

        SendFileToPrinter(sTempFileName)
        Exit Sub

ErrHandler:
        MsgBox("There was an error creating the sample print file.", _
            MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxHelp, "")

    End Sub

    Public Sub mnuPrintRLPopupPrint_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        mnuPrintRLPopupPrint_Click(eventSender, eventArgs)
    End Sub

    Public Sub mnuPrintRLPopupPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        Dim strRcpt As TextStream
        Dim oFso As Object
        Dim sTempFileName As String

        Dim bOkToRun As Boolean = False

        If Not FindPcDownloadUtility(bOkToRun) Then
            MsgBox("This utility cannot locate the POS Download utility.", MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxHelp, "")
            Exit Sub
        End If

        On Error GoTo ErrHandler
        ' Print the sample receipt
        oFso = CreateObject("Scripting.FileSystemObject")
        sTempFileName = VB6.GetPath & "\samplereceipt.txt"
        strRcpt = oFso.CreateTextFile(sTempFileName, True)

        strRcpt.WriteLine("[LOGO] " & Hex2(0) & " " & mGraphicToPrint)
        strRcpt.WriteLine("[TEXT]  ")

        ' The ribbon record's t field selects which command lines are written. Values 0 and 1
        ' write two lines that differ only in their last byte, while 2 and 3 write one line each.
        ' Any other value writes none, so the sample prints with no setting applied.
        Select Case (ribbonLogoRecord.t)
            Case 0 : strRcpt.WriteLine("[HEX] 1D 99 01 " & Hex2(0) & " 0A " & Hex2(0)) : strRcpt.WriteLine("[HEX] 1D 99 02 " & Hex2(0) & " 0A " & Hex2(0))
            Case 1 : strRcpt.WriteLine("[HEX] 1D 99 01 " & Hex2(0) & " 0A " & Hex2(1)) : strRcpt.WriteLine("[HEX] 1D 99 02 " & Hex2(0) & " 0A " & Hex2(1))
            Case 2 : strRcpt.WriteLine("[HEX] 1D 99 02 " & Hex2(0) & " 0A " & Hex2(0))
            Case 3 : strRcpt.WriteLine("[HEX] 1D 99 01 " & Hex2(0) & " 0A " & Hex2(0))
        End Select

        Dim i As Short
        ' Twenty identical quoted lines give the sample some body text to print.
        For i = 1 To 20
            strRcpt.WriteLine("[QUOTE] ""Here's one line of standard pitch print text""")
        Next i

        strRcpt.WriteLine("[HEX] 1D 99 00 00 00 00")
        strRcpt.WriteLine("[HEX] 1B 4A FF 19")
        strRcpt.Close()

        SendFileToPrinter(sTempFileName)
        Exit Sub
ErrHandler:
        MsgBox("There was an error creating the sample print file.", _
        MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxHelp, "")

    End Sub

    Public Sub mnuPrintWMPopupPrint_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        mnuPrintWMPopupPrint_Click(eventSender, eventArgs)
    End Sub

    Public Sub mnuPrintWMPopupPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        Dim strRcpt As TextStream
        Dim oFso As Object
        Dim sTempFileName As String

        Dim bOkToRun As Boolean = False

        If Not FindPcDownloadUtility(bOkToRun) Then
            MsgBox("This utility cannot locate the POS Download utility.", MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxHelp, "")
            Exit Sub
        End If

        On Error GoTo ErrHandler
        ' Print the sample receipt
        oFso = CreateObject("Scripting.FileSystemObject")
        sTempFileName = VB6.GetPath & "\samplereceipt.txt"
        strRcpt = oFso.CreateTextFile(sTempFileName, True)
        strRcpt.WriteLine("[LOGO] " & Hex2(0) & " " & mGraphicToPrint)
        strRcpt.WriteLine("[HEX] 1B 61 01")
        ' The trackbar's current value is passed through Hex2 to become the middle argument of
        ' this command, so the sample reflects the unsaved slider setting.
        strRcpt.WriteLine("[HEX] 1D 8B " + Hex2(0) + " " + Hex2(CShort(trackbarWMShadeVal.Value)) + " " + Hex2(1))
        strRcpt.WriteLine("[HEX] 1B 61 00")

        strRcpt.WriteLine("[TEXT]  ")
        Dim i As Short
        For i = 1 To 2
            strRcpt.WriteLine("[TEXT] This is a line of text over the watermark.")
        Next i

        strRcpt.WriteLine("[HEX] 1D 8C 05 " + Hex2(1))
        For i = 3 To 20
            strRcpt.WriteLine("[TEXT] This is a line of text over the watermark.")
        Next i

        strRcpt.WriteLine("[HEX] 1D 8C 00 " + Hex2(1))
        strRcpt.WriteLine("[HEX] 1B 4A FF 19")
        strRcpt.Close()

        SendFileToPrinter(sTempFileName)
        Exit Sub
ErrHandler:
        MsgBox("There was an error creating the sample print file.", _
        MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxHelp, "")

    End Sub

    Public Sub mnuToolsCommSettings_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToolsCommSettings.Popup
        mnuToolsCommSettings_Click(eventSender, eventArgs)
    End Sub

    ''' <summary>
    ''' InitializeCommParams runs before the dialog opens so the dialog starts from current values.
    ''' Any error is swallowed, and the dialog simply may not appear.
    ''' </summary>
    Public Sub mnuToolsCommSettings_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToolsCommSettings.Click
        On Error GoTo ErrHandler
        InitializeCommParams()
        frmComm.DefInstance.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Me.DefInstance.Left) + 1000)
        frmComm.DefInstance.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.DefInstance.Top) + 1000)
        frmComm.DefInstance.ShowDialog()
        Exit Sub
ErrHandler:
    End Sub

    Public Sub mnuToolsDiagnosticsAvailableLogoInformaiton_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToolsDiagnosticsAvailableLogoInformaiton.Popup
        mnuToolsDiagnosticsAvailableLogoInformaiton_Click(eventSender, eventArgs)
    End Sub

    ''' <summary>
    ''' Each diagnostics item sends one fixed [HEX] line through PrintSingleLineSampleRcpt. Errors
    ''' are swallowed without a message.
    ''' </summary>
    Public Sub mnuToolsDiagnosticsAvailableLogoInformaiton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToolsDiagnosticsAvailableLogoInformaiton.Click
        On Error GoTo ErrHandler
        Dim s As String = "[HEX] 1D 9C 00 00"
        PrintSingleLineSampleRcpt(s)
        Exit Sub
ErrHandler:
    End Sub

    Public Sub mnuToolsDiagnosticsCOnfigurationPage_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToolsDiagnosticsCOnfigurationPage.Popup
        mnuToolsDiagnosticsCOnfigurationPage_Click(eventSender, eventArgs)
    End Sub

    Public Sub mnuToolsDiagnosticsCOnfigurationPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToolsDiagnosticsCOnfigurationPage.Click
        On Error GoTo ErrHandler
        Dim s As String = "[HEX] 1F 74"
        PrintSingleLineSampleRcpt(s)
        Exit Sub
ErrHandler:
    End Sub

    Public Sub mnuToolsDiagnosticsLegacySettings_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToolsDiagnosticsLegacySettings.Popup
        mnuToolsDiagnosticsLegacySettings_Click(eventSender, eventArgs)
    End Sub

    Public Sub mnuToolsDiagnosticsLegacySettings_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToolsDiagnosticsLegacySettings.Click
        On Error GoTo ErrHandler
        ' print the legacy color setting
        Dim s As String = "[HEX] 1F 03 16 81"
        PrintSingleLineSampleRcpt(s)
        Exit Sub
ErrHandler:
    End Sub

    Public Sub mnuToolsDiagnosticsTriggerData_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToolsDiagnosticsTriggerData.Popup
        mnuToolsDiagnosticsTriggerData_Click(eventSender, eventArgs)
    End Sub

    Public Sub mnuToolsDiagnosticsTriggerData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToolsDiagnosticsTriggerData.Click
        On Error GoTo ErrHandler
        Dim s As String = "[HEX] 1F 03 16 80"
        PrintSingleLineSampleRcpt(s)
        Exit Sub
ErrHandler:

    End Sub

    Public Sub mnuToolsDownLoad_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToolsDownLoad.Popup
        mnuToolsDownLoad_Click(eventSender, eventArgs)
    End Sub

    Public Sub mnuToolsDownLoad_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToolsDownLoad.Click
        Dim sCmd As String
        Dim sCommType As String
        Dim bOkToRun As Boolean
        Dim sMsg As String = ""

        On Error GoTo ErrHand

        Dim lRet As Short
        Dim sVal As String
        Dim sKey As String

        lRet = 1
        sKey = "NORNENIA\EasyR\Communication"
        sVal = "CommType"
        ' Only the exact value "RS232" selects type 1. Any other value, including a missing
        ' setting, selects type 2 and the other executable.
        sCommType = GetRegSetting(lRet, sKey, sVal)

        If sCommType = "RS232" Then
            gCurrentCommType = 1
        Else
            gCurrentCommType = 2
        End If

        If gCurrentCommType = 1 Then sCmd = VB6.GetPath + "\posdl.exe" Else sCmd = VB6.GetPath + "\posdlpc.exe"

        ' The download stops early if ConfigurePosDL reports failure or the utility cannot be
        ' found.
        If (ConfigurePosDL(4, sCmd) = False) Then Exit Sub

        bOkToRun = False
        If Not FindPcDownloadUtility(bOkToRun) Then Exit Sub

        Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' Window style 1 starts the program in a normal window with focus. Shell returns without
        ' waiting, so the wait below is done by polling.
        Call Shell(sCmd, 1)

        ' Control jumps straight to the running-process check. Each time the process is still
        ' found, Timer1 is enabled, and DoEvents keeps the form responsive until Timer1.Enabled
        ' turns False. The check then repeats. The wait cursor is reset once the process is no
        ' longer found.
        GoTo WaitTillItsTime
WaitForFindUtility:
        Timer1.Enabled = True
        While Timer1.Enabled
            System.Windows.Forms.Application.DoEvents()
        End While
WaitTillItsTime:
        If IsItRunning("posdl") Then GoTo WaitForFindUtility

        Cursor = System.Windows.Forms.Cursors.Default

        Exit Sub

ErrHand:
        ' The message includes the error number and description. The wait cursor is not reset on
        ' this path.
        MsgBox("Internal posDl Download Error: " & Err.Number & " " & Err.Description, MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxHelp, "")

    End Sub

    Public Sub mnuToolsLogoEZ_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToolsLogoEZ.Popup
        mnuToolsLogoEZ_Click(eventSender, eventArgs)
    End Sub

    Public Sub mnuToolsLogoEZ_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToolsLogoEZ.Click
        On Error GoTo ErrHandler
        LaunchLogoEZ()
        Exit Sub
ErrHandler:
    End Sub

    Public Sub mnuToolsPDAX_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToolsPDAX.Popup
        mnuToolsPDAX_Click(eventSender, eventArgs)
    End Sub

    ''' <summary>
    ''' The check state is flipped first, and the new state decides which target, "PDA" or "PC", is
    ''' written to the registry and which frame is shown.
    ''' </summary>
    Public Sub mnuToolsPDAX_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToolsPDAX.Click
        mnuToolsPDAX.Checked = Not mnuToolsPDAX.Checked
        Dim lRet As Short, sPath As String, sVal As String, sKey As String
        If mnuToolsPDAX.Checked Then
            lRet = 1
            sKey = "NORNENIA\EasyR\Utility"
            sVal = "Target"
            sPath = "PDA"
            If (Not SaveRegSettingOk(lRet, sKey, sVal, sPath)) Then
                MsgBox("Unable to save PDA configuration in registry")
            End If
            frPDA.Visible = True
            frPC.Visible = False
            ' PDA mode forces the max-rate option off and disables it, so Save omits the baud-rate
            ' section. Switching back to PC re-enables the option but leaves it unchecked.
            mnuMaxRate.Checked = False
            mnuMaxRate.Enabled = False
            lblMaxSpeed.Visible = False
            mbNotSaved = True
        Else
            lRet = 1
            sKey = "NORNENIA\EasyR\Utility"
            sVal = "Target"
            sPath = "PC"
            If (Not SaveRegSettingOk(lRet, sKey, sVal, sPath)) Then
                MsgBox("Unable to save PC Configuration in registry")
            End If
            frPDA.Visible = False
            frPC.Visible = True
            mnuMaxRate.Enabled = True
            mbNotSaved = True
        End If
    End Sub

    ''' <summary>
    ''' CheckedChanged also fires when a button is unchecked, so work is done only for the button
    ''' that became checked. Late binding on eventSender.Checked relies on Option Strict Off.
    ''' </summary>
    Private Sub optGrPrtBottom_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optGrPrtBottom.CheckedChanged
        If eventSender.Checked Then
            On Error GoTo cgNumberErr

            ' The item index is taken from the text box with Val, so "3a" gives 3 and non-numeric
            ' text gives 0. An index outside cgItem raises an error that jumps to the label and
            ' exits before mbNotSaved is set.
            cgItem(CInt(Val(tbCGIndex.Text))).location = 1
            ' Location 1, print at bottom, is the only setting that allows the duplicates
            ' checkbox.
            chkGRDuplicates.Enabled = True
            mbNotSaved = True
cgNumberErr:
            Exit Sub

        End If
    End Sub
    Private Sub optGrPrtTrigger_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optGrPrtTrigger.CheckedChanged
        If eventSender.Checked Then
            On Error GoTo cgNumberErr

            ' Location 0 clears and disables the duplicates option, so the item can no longer
            ' carry it.
            cgItem(CInt(Val(tbCGIndex.Text))).location = 0
            chkGRDuplicates.CheckState = System.Windows.Forms.CheckState.Unchecked
            chkGRDuplicates.Enabled = False
            mbNotSaved = True
cgNumberErr:
            Exit Sub

        End If
    End Sub

    Private Sub rbCGI_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbCGI.CheckedChanged
        If eventSender.Checked Then
            On Error GoTo cgNumberErr

            ' Mode 17 also enables the center-justify option and the print-location frame for this
            ' item.
            cgItem(CInt(Val(tbCGIndex.Text))).mode = 17
            rbCGJustifyCenter.Enabled = True
            fraCGPrtLocation.Enabled = True
            mbNotSaved = True
cgNumberErr:
            Exit Sub

        End If
    End Sub
    Private Sub rbCGJustifyCenter_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbCGJustifyCenter.CheckedChanged
        If eventSender.Checked Then
            On Error GoTo cgNumberErr

            ' Justification codes are 0 for left, 1 for right and 2 for center, so their numeric
            ' order differs from left, center, right.
            cgItem(CInt(Val(tbCGIndex.Text))).justification = 2
            mbNotSaved = True
cgNumberErr:
            Exit Sub

        End If
    End Sub
    Private Sub rbCGJustifyLeft_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbCGJustifyLeft.CheckedChanged
        If eventSender.Checked Then
            On Error GoTo cgNumberErr

            ' Same index parsing and error exit as the other item handlers. Left justification
            ' stores code 0.
            cgItem(CInt(Val(tbCGIndex.Text))).justification = 0
            mbNotSaved = True
cgNumberErr:
            Exit Sub

        End If
    End Sub
    Private Sub rbCGJustifyRight_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbCGJustifyRight.CheckedChanged
        If eventSender.Checked Then
            On Error GoTo cgNumberErr

            ' Right justification stores code 1, between left (0) and center (2).
            cgItem(CInt(Val(tbCGIndex.Text))).justification = 1
            mbNotSaved = True
cgNumberErr:
            Exit Sub

        End If
    End Sub


End Class
