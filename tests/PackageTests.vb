Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

''' <summary>The "8. Make Download Package" tab: the PC folder package and the PDA file.</summary>
Public Class PackageTests

    ''' <summary>Shows the PC or the PDA panel, as the hidden PDA-Output menu item switches them.</summary>
    Private Shared Sub Target(ByVal main As frmMain, ByVal pda As Boolean)
        ' Tests the download package tab in its PC and PDA forms through ProgramHost.Run, then
        ' reads the files it writes. Target calls the PDA output menu handler only when the menu's
        ' checked state differs from the one wanted, because that handler flips the state, and
        ' then selects the package tab. The PC test checks that Prepare refuses until the format
        ' is saved and an output folder is set, and then expects a copy of the format without
        ' folders plus each logo it names. The PDA test checks the prepared file and the stored
        ' conduit setting. The last test calls the private path-stripping routine directly.
        ProgramHost.Run(Sub()
                            If main.mnuToolsPDAX.Checked <> pda Then main.mnuToolsPDAX_Click(Nothing, Nothing)
                            main.TabControl2.SelectedIndex = 1
                            main.SSTab1.SelectedTab = main._SSTab1_TabPage3
                        End Sub)
    End Sub

    ''' <summary>
    ''' A logo named only in the user commands must be packaged too, alongside the top and bottom
    ''' logos.
    ''' </summary>
    <Fact>
    Public Sub GenerateOutputFilesPutsTheFormatWithoutFoldersAndEveryFileItNamesInTheFolder()
        Dim main As frmMain = ProgramHost.Main()
        Dim folder As String = NewFolder(), package As String = NewFolder()
        Dim top As String = MakeLogo(folder, "top.lgo", 16, 4), bottom As String = MakeLogo(folder, "bottom.lgo", 16, 4), user As String = MakeLogo(folder, "user.lgo", 16, 4)
        Target(main, False)
        ProgramHost.Run(Sub() main.mnuFileNew_Click(Nothing, Nothing), ProgramHost.ChooseFile(Path.Combine(folder, "before.axi")))
        ProgramHost.Run(Sub()
                            main.chkTL.CheckState = CheckState.Checked : main.tbTLFile.Text = top
                            main.chkBL0.Checked = True : main.tbBLFile0.Text = bottom
                            main.SSTab1.SelectedTab = main._SSTab1_TabPage1
                            main.tbUserCmds.Text = "[TEXT] extra" & vbCrLf & "[LOGO] 05 " & user
                            main.SSTab1.SelectedTab = main._SSTab1_TabPage3
                        End Sub)
        ' leaving the User Additions tab lists the file named there
        Assert.Contains(user, ProgramHost.Run(Function() main.lbFileRef.Items.Cast(Of String)().ToList()))
        ' Prepare refuses while the format has no file.
        Assert.Equal({"Please save receipt format file before proceeding."}, ProgramHost.Run(Sub() main.cmdPrepareDL.PerformClick()))
        ProgramHost.Run(Sub() main.mnuFileSaveAs_Click(Nothing, Nothing), ProgramHost.ChooseFile(Path.Combine(folder, "shop.axi")))
        ' An empty output folder counts as an unfinished earlier step.
        ProgramHost.Run(Sub() main.tbRecFileDir.Text = "")
        Assert.Equal({"You must first complete previous steps."}, ProgramHost.Run(Sub() main.cmdPrepareDL.PerformClick()))
        ProgramHost.Run(Sub() main.tbRecFileDir.Text = package)

        Assert.Equal({"All receipt format files are in " & package & "."}, ProgramHost.Run(Sub() main.cmdPrepareDL.PerformClick()))

        Dim logoLines As String() = System.IO.File.ReadAllLines(Path.Combine(package, "shop.axi")).Where(Function(l) l.StartsWith("[LOGO]")).ToArray()
        ' Lines follow the format's order: top logo, bottom logo, then the user command's logo,
        ' each reduced to its file name.
        Assert.Equal({"[LOGO] F0 top.lgo", "[LOGO] 80 bottom.lgo", "[LOGO] 05 user.lgo"}, logoLines)
        For Each name As String In {"top.lgo", "bottom.lgo", "user.lgo"}
            ' Bytes are compared, not only names, so each packaged logo must equal its source.
            Assert.Equal(System.IO.File.ReadAllBytes(Path.Combine(folder, name)), System.IO.File.ReadAllBytes(Path.Combine(package, name)))
        Next
    End Sub

    ''' <summary>
    ''' The prepared PDA file starts with a header comment and keeps full logo paths. Configure
    ''' Conduit stores the file's path under the conduit's settings key.
    ''' </summary>
    <Fact>
    Public Sub GenerateOutputFileMakesThePdaFileThatConfigureConduitStores()
        Dim main As frmMain = ProgramHost.Main()
        Dim folder As String = NewFolder()
        Dim pdaFile As String = Path.Combine(folder, "shop.bec")
        Target(main, True)
        ProgramHost.Run(Sub() main.mnuFileNew_Click(Nothing, Nothing), ProgramHost.ChooseFile(Path.Combine(folder, "before.axi")))
        ProgramHost.Run(Sub()
                            main.TabControl2.SelectedIndex = 0
                            main.chkTL.CheckState = CheckState.Checked : main.tbTLFile.Text = MakeLogo(folder, "top.lgo", 16, 4)
                        End Sub)
        ProgramHost.Run(Sub() main.mnuFileSaveAs_Click(Nothing, Nothing), ProgramHost.ChooseFile(Path.Combine(folder, "shop.axi")))
        Target(main, True)
        ' With no output file, the prepare step refuses.
        ProgramHost.Run(Sub() main.tbBEFile.Text = "")
        Assert.Equal({"You must first complete previous steps."}, ProgramHost.Run(Sub() main.cmdPrepareBE.PerformClick()))
        ' step 2 names a file that does not exist yet
        Assert.Empty(ProgramHost.Run(Sub() main.cmdGetBEFile.PerformClick(), ProgramHost.ChooseFile(pdaFile)))
        Assert.Equal(pdaFile, ProgramHost.Run(Function() main.tbBEFile.Text))
        ' The chosen folder is remembered with a trailing separator.
        Assert.Equal(folder & Path.DirectorySeparatorChar, GetRegSetting(1, "NORNENIA\EasyR\Utility", "BECFileDir"))

        Assert.Empty(ProgramHost.Run(Sub() main.cmdPrepareBE.PerformClick()))

        Dim prepared As String = System.IO.File.ReadAllText(pdaFile)
        Assert.StartsWith("' ID_PDA_PREP on ", prepared)
        ' Unlike the PC package, the PDA file keeps the folder in the logo path.
        Assert.Contains("[LOGO] F0 " & Path.Combine(folder, "top.lgo"), prepared)
        ' the conduit's installer makes its settings key; Configure Conduit stores the file there
        Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\NORNENIA\EasyP\Utility").Close()
        Assert.Equal({" The file is now ready for HotSync to PDA."}, ProgramHost.Run(Sub() main.cmdCfgConduit.PerformClick()))
        Assert.Equal(pdaFile, GetRegSetting(1, "NORNENIA\EasyP\Utility", "BECFile"))
        Target(main, False)
    End Sub

    ''' <summary>
    ''' Folders are stripped only from file tags that begin the line. The routine returns False for
    ''' a logo number over 255 and still processes the lines after it.
    ''' </summary>
    <Fact>
    Public Sub StripPathsTakesFoldersOutOfFileTagsAtTheStartOfALineAndFlagsLogoNumbersOver255()
        Dim main As frmMain = ProgramHost.Main()
        Dim folder As String = NewFolder()
        Dim input As String = Path.Combine(folder, "in.axi"), output As String = Path.Combine(folder, "out.axi")
        ' The routine is private, so it is found by reflection and invoked on the UI side through
        ' Run.
        Dim strip As MethodInfo = GetType(frmMain).GetMethod("StripPathsFromAXIFile", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim run As Func(Of String(), Boolean) = Function(lines)
                                                     System.IO.File.WriteAllLines(input, lines)
                                                     Return ProgramHost.Run(Function() CBool(strip.Invoke(main, {input, output})))
                                                 End Function

        ' Tags match in any case, and both backslash and slash paths lose their folders. A leading
        ' space leaves the line untouched, and lines without a file tag pass through unchanged.
        Assert.True(run({"[LOGO] F0 C:\logos\top.lgo", "[bmp]" & vbTab & "2A /x/y/z.bmp", "[FILE]  C:\a\b.txt", " [LOGO] F0 C:\x\a.lgo", "[HEX] 1F 03", "", "[LOGO] 80" & vbTab & "C:\x\t.lgo"}))
        Assert.Equal({"[LOGO] F0 top.lgo", "[bmp]" & vbTab & "2A z.bmp", "[FILE]  b.txt", " [LOGO] F0 C:\x\a.lgo", "[HEX] 1F 03", "", "[LOGO] 80t.lgo"}, System.IO.File.ReadAllLines(output))

        ' The number 100 read as hex is 256, one over the limit, so False comes back. The
        ' following line is still written with its folder removed.
        Assert.False(run({"[LOGO] 100 C:\x\big.lgo", "[LOGO] F0 C:\x\after.lgo"}))
        Assert.Equal("[LOGO] F0 after.lgo", System.IO.File.ReadAllLines(output)(1))
    End Sub

End Class
