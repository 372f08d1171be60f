Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

''' <summary>Printer jobs through the download utility stand-in.</summary>
Public Class DownloadTests

    Private Const Utility As String = "NORNENIA\EasyR\Utility"

    ''' <summary>Starts a new format with a top logo and saves it.</summary>
    Private Shared Function SavedFormat(ByVal main As frmMain, ByVal folder As String) As String
        ' New is answered with before.axi. The top logo is then turned on with a 32 by 8 logo
        ' file, and the format is saved as try.axi, which is returned.
        Dim axi As String = Path.Combine(folder, "try.axi")
        Dim logo As String = MakeLogo(folder, "top.lgo", 32, 8)
        ProgramHost.Run(Sub() main.mnuFileNew_Click(Nothing, Nothing), ProgramHost.ChooseFile(Path.Combine(folder, "before.axi")))
        ProgramHost.Run(Sub()
                            main.chkTL.CheckState = CheckState.Checked
                            main.tbTLFile.Text = logo
                        End Sub)
        ProgramHost.Run(Sub() main.mnuFileSaveAs_Click(Nothing, Nothing), ProgramHost.ChooseFile(axi))
        Return axi
    End Function

    ''' <summary>
    ''' Selects TabPage2 of the second tab control, where the download buttons are. Returns the form
    ''' so calls can be chained.
    ''' </summary>
    Private Shared Function PrintSampleTab(ByVal main As frmMain) As frmMain
        ProgramHost.Run(Sub()
                            main.TabControl2.SelectedIndex = 1
                            main.SSTab1.SelectedTab = main._SSTab1_TabPage2
                        End Sub)
        Return main
    End Function

    <Fact>
    Public Sub TryDownloadSendsTheSavedFormatAndReportsAFailedOne()
        Dim main As frmMain = PrintSampleTab(ProgramHost.Main())
        Dim folder As String = NewFolder()
        ProgramHost.Run(Sub() main.mnuFileNew_Click(Nothing, Nothing), ProgramHost.ChooseFile(Path.Combine(folder, "before.axi")))
        ' Right after New and before any save, Try Download must give only the open-a-format
        ' message.
        Assert.Equal({"Please open receipt format file before proceeding."}, ProgramHost.Run(Sub() main.cmdTryDownload.PerformClick()))
        Dim axi As String = SavedFormat(main, folder)
        PrintSampleTab(main)

        Assert.Empty(ProgramHost.Run(Sub() main.cmdTryDownload.PerformClick()))
        Assert.Equal("Download Ok", StatusLines().Last())
        Dim sent As String = PrinterOutput()
        Assert.StartsWith("' Download_Test on ", sent)
        Assert.Contains("[LOGO] F0 " & Path.Combine(folder, "top.lgo") & "  (36 bytes)", sent)
        Assert.Contains("[HEX] 1F 03 16 39", sent)

        ' a logo file that is gone makes the download fail, and the program says so
        System.IO.File.Delete(Path.Combine(folder, "top.lgo"))
        Dim messages As List(Of String) = ProgramHost.Run(Sub() main.cmdTryDownload.PerformClick())
        Assert.StartsWith("There was an error downloading to the printer.", Assert.Single(messages))
        Assert.StartsWith("Download failed: ", StatusLines().Last())
        Assert.Contains("top.lgo", StatusLines().Last())
        ' the logo is put back, so the program is left on files that exist
        MakeLogo(folder, "top.lgo", 32, 8)
    End Sub

    <Fact>
    Public Sub SamplePrintSendsTheSampleReceipt()
        Dim main As frmMain = ProgramHost.Main()
        SavedFormat(main, NewFolder())
        PrintSampleTab(main)

        Assert.Empty(ProgramHost.Run(Sub() main.cmdSamplePrint.PerformClick()))

        Assert.Equal("Download Ok", StatusLines().Last())
        Assert.StartsWith("' Sample_Receipt on ", PrinterOutput())
        Assert.Contains("[TEXT]    Amount                            $56.14", PrinterOutput())
    End Sub

    <Fact>
    Public Sub EachDiagnosticsItemSendsItsCommand()
        Dim main As frmMain = ProgramHost.Main()
        ' Each Diagnostics menu item is paired with the one [HEX] line it must send.
        Dim items As New Dictionary(Of String, Action) From {
            {"[HEX] 1F 03 16 80", Sub() main.mnuToolsDiagnosticsTriggerData_Click(Nothing, Nothing)},
            {"[HEX] 1F 03 16 81", Sub() main.mnuToolsDiagnosticsLegacySettings_Click(Nothing, Nothing)},
            {"[HEX] 1D 9C 00 00", Sub() main.mnuToolsDiagnosticsAvailableLogoInformaiton_Click(Nothing, Nothing)},
            {"[HEX] 1F 74", Sub() main.mnuToolsDiagnosticsCOnfigurationPage_Click(Nothing, Nothing)}}
        For Each item As KeyValuePair(Of String, Action) In items
            Assert.Empty(ProgramHost.Run(item.Value))
            Assert.Equal(item.Key, PrinterOutput().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)(1))
            Assert.Equal("Download Ok", StatusLines().Last())
        Next
    End Sub

    <Fact>
    Public Sub RightClickPrintOnEachLegacyLogoPictureSendsItsLogo()
        Dim main As frmMain = ProgramHost.Main()
        Dim folder As String = NewFolder()
        Dim logo As String = MakeLogo(folder, "pic.lgo", 24, 8)
        ProgramHost.Run(Sub() main.mnuFileNew_Click(Nothing, Nothing), ProgramHost.ChooseFile(Path.Combine(folder, "before.axi")))
        ProgramHost.Run(Sub()
                            main.TabControl2.SelectedIndex = 0
                            main.chkTL.CheckState = CheckState.Checked : main.tbTLFile.Text = logo
                            main.chkWM.CheckState = CheckState.Checked : main.tbWMFile.Text = logo
                            main.chkMM.CheckState = CheckState.Checked : main.tbRLFile.Text = logo
                        End Sub)
        ' Each legacy picture is paired with the line its print job must send besides the logo.
        ' The [LOGO] 00 line is checked for all three.
        Dim pictures As New Dictionary(Of PictureBox, String) From {{main.imTL, "[TEXT] " & logo}, {main.imWM, "[HEX] 1D 8B 00 46 01"}, {main.imRL, "[QUOTE] ""Here's one line of standard pitch print text"""}}
        For Each picture As KeyValuePair(Of PictureBox, String) In pictures
            ProgramHost.Run(Sub()
                                ' A right button-down is invoked on the picture. Afterwards the
                                ' form's context menu must hold exactly one item, Print; Single
                                ' throws otherwise.
                                GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(picture.Key, {New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0)})
                            End Sub)
            Dim print As MenuItem = ProgramHost.Run(Function() main.ContextMenu.MenuItems.Cast(Of MenuItem)().Single())
            Assert.Equal("Print", print.Text)
            Assert.Empty(ProgramHost.Run(Sub() print.PerformClick()))
            Assert.Contains("[LOGO] 00 " & logo, PrinterOutput())
            Assert.Contains(picture.Value, PrinterOutput())
        Next
    End Sub

    <Fact>
    Public Sub TheDownloadUtilityMenuWaitsUntilTheManualUtilityIsClosed()
        Dim main As frmMain = ProgramHost.Main()
        ' BeginInvoke runs the menu handler on the form's thread, so the test thread can watch for
        ' the utility while the handler waits.
        Dim result As IAsyncResult = main.BeginInvoke(New Action(Sub() main.mnuToolsDownLoad_Click(Nothing, Nothing)))
        Dim pid As Integer = 0
        ' Polls up to 100 times at 100 ms, about ten seconds, for a posdl process. IsItRunning
        ' gives 0 while none is found.
        For i As Integer = 1 To 100
            pid = IsItRunning("posdl")
            If pid <> 0 Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.NotEqual(0, pid)
        Assert.Equal("MODE, MANUAL, NORMAL, ENABLE", GetRegSetting(1, Utility, "POSDLMode"))
        Assert.Equal("NONE", GetRegSetting(1, Utility, "StatusFile"))

        Try
            ' The handler must still be waiting after 3 seconds. The Kill sits in Finally so the
            ' utility never outlives a failed assertion.
            Assert.False(result.AsyncWaitHandle.WaitOne(3000))
        Finally
            Process.GetProcessById(pid).Kill()
        End Try
        ' Once the utility is killed, the handler must return within 10 seconds. EndInvoke
        ' rethrows any exception the handler raised.
        Assert.True(result.AsyncWaitHandle.WaitOne(10000))
        main.EndInvoke(result)
    End Sub

    <Fact>
    Public Sub EachCsgWindowPrinterCommandSendsItsScript()
        Dim main As frmMain = ProgramHost.Main()
        ProgramHost.Run(Sub()
                            main.TabControl2.SelectedIndex = 1
                            main.SSTab1.SelectedTab = main._SSTab1_TabPage6
                            ' Typing index 50 with a trigger opens the sample window whose printer
                            ' commands are run below.
                            main.tbCSGIndex.Text = "50"
                            main.tbCSGTrigger.Text = "TOTAL"
                        End Sub)
        Dim csg As frmCSG = ProgramHost.Run(Function() frmCSG.DefInstance)
        Dim commands As New Dictionary(Of String, Action) From {
            {"[HEX] 1F 03 16 18", Sub() csg.mnuToolsEraseTriggers_Click(Nothing, Nothing)},
            {"[HEX] 1D FF", Sub() csg.mnuToolsResetPrinter_Click(Nothing, Nothing)},
            {"[HEX] 1D 92 32", Sub() csg.mnuToolsPrintCSG_Click(Nothing, Nothing)},
            {"[HEX] 54", Sub() csg.cmdPrintRcpt.PerformClick()}}
        For Each command As KeyValuePair(Of String, Action) In commands
            Assert.Empty(ProgramHost.Run(command.Value))
            ' Each key is matched with its LF, so only a whole line can match, not a longer line
            ' that begins the same way.
            Assert.Contains(command.Key & vbLf, PrinterOutput())
            Assert.Equal("Download Ok", StatusLines().Last())
        Next
        ' erasing the flash only waits for the printer, so nothing is sent
        Assert.Empty(ProgramHost.Run(Sub() csg.mnuToolsEraseFlash_Click(Nothing, Nothing)))
        Assert.Equal("Download Ok", StatusLines().Last())
    End Sub

    <Fact>
    Public Sub ConfigurePosDLStoresEachJobAndRefusesWithoutConfigurationOrCommSettings()
        Dim main As frmMain = ProgramHost.Main()
        ProgramHost.Run(Sub() main.tbBEFile.Text = "/tmp/out.bec")
        Dim expected As New Dictionary(Of Short, String()) From {
            {1, {"Download_Test", "MODE, AUTO, NORMAL, DISABLE", "ON", "NONE"}},
            {2, {"Sample_Receipt", "MODE, AUTO, NORMAL, DISABLE", "ON", "NONE"}},
            {3, {"ID_PDA_PREP", "MODE, AUTO, MINIMIZE, DISABLE", "OFF", "/tmp/out.bec"}},
            {4, {"ID_MANUAL", "MODE, MANUAL, NORMAL, ENABLE", "ON", "NONE"}}}
        ' For each job, the table lists POSDLID, POSDLMode, the second comma field of POSDLComm
        ' (ON or OFF) and POSDLPda. POSDLFile must always equal the file passed in.
        For Each job As KeyValuePair(Of Short, String()) In expected
            Assert.True(ProgramHost.Run(Function() ConfigurePosDL(job.Key, "job.axi")))
            Assert.Equal(job.Value(0), GetRegSetting(1, Utility, "POSDLID"))
            Assert.Equal(job.Value(1), GetRegSetting(1, Utility, "POSDLMode"))
            Assert.Equal(job.Value(2), GetRegSetting(1, Utility, "POSDLComm").Split(","c)(1).Trim())
            Assert.Equal(job.Value(3), GetRegSetting(1, Utility, "POSDLPda"))
            Assert.Equal("job.axi", GetRegSetting(1, Utility, "POSDLFile"))
        Next
        Assert.Equal("NONE", GetRegSetting(1, Utility, "StatusFile"))

        ' an unknown job is refused with the code's message
        Assert.Equal({"Internal Error. Unknown ID."}, ProgramHost.Run(Sub() Assert.False(ConfigurePosDL(9, "job.axi"))))

        ' a comm value that cannot be read leaves POSDLComm as it was and fails
        Dim comm As String = GetRegSetting(1, Utility, "POSDLComm")
        ' An empty baud rate makes the call fail, leaving POSDLComm as it was. 115200 is written
        ' back afterwards, so later calls succeed.
        Assert.True(SaveRegSettingOk(1, "NORNENIA\EasyR\Communication", "BaudRate", ""))
        Assert.False(ProgramHost.Run(Function() ConfigurePosDL(1, "job.axi")))
        Assert.Equal(comm, GetRegSetting(1, Utility, "POSDLComm"))
        Assert.True(SaveRegSettingOk(1, "NORNENIA\EasyR\Communication", "BaudRate", "115200"))

        ' without the utility's configuration file nothing is stored
        Dim cfg As String = Path.Combine(ProgramHost.ProgramFolder, "cfgDLall.txt"), master As String = Path.Combine(ProgramHost.ProgramFolder, "cfgDLREZ.txt")
        System.IO.File.Delete(cfg)
        System.IO.File.Move(master, master & ".away")
        Try
            Dim messages As List(Of String) = ProgramHost.Run(Sub() Assert.False(ConfigurePosDL(1, "other.axi")))
            Assert.StartsWith("Missing posDL Configuration File", Assert.Single(messages))
            Assert.Equal("job.axi", GetRegSetting(1, Utility, "POSDLFile"))
        Finally
            System.IO.File.Move(master & ".away", master)
        End Try
        ' With cfgDLREZ.txt back but cfgDLall.txt still deleted, the call must succeed and leave
        ' cfgDLall.txt in the program folder again.
        Assert.True(ProgramHost.Run(Function() ConfigurePosDL(1, "job.axi")))
        Assert.True(System.IO.File.Exists(cfg))
    End Sub

End Class
