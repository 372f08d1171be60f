Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Linq
Imports System.Drawing
Imports System.Windows.Forms
Imports Microsoft.VisualBasic.Compatibility.VB6.Support
Imports Xunit

''' <summary>File New, Open, Save, Save As and Exit on receipt format (AXI) files.</summary>
Public Class FileTests

    ''' <summary>
    ''' Drives the main form's File menu as a user would: each click runs through ProgramHost.Run,
    ''' any dialog it opens gets an answer, and the test then checks the controls, the program's
    ''' shared slot arrays and globals, and the written file. Each test begins with a New so that
    ''' state left by an earlier test is cleared before anything is set. Saved files are compared
    ''' only after this helper drops the lines that start with the Date and Time comment prefixes.
    ''' Those lines are stamped at every save, so they would differ between two saves of the same
    ''' format.
    ''' </summary>
    Private Shared Function WithoutDateAndTime(ByVal file As String) As String()
        Return System.IO.File.ReadAllLines(file).Where(Function(l) Not l.StartsWith("' Date: ") AndAlso Not l.StartsWith("' Time: ")).ToArray()
    End Function

    ''' <summary>
    ''' A format dirtied with a top logo and a user command must be written to the chosen file by
    ''' New first. Only after that may New empty the fields, clear the check box and drop the file
    ''' name from the title.
    ''' </summary>
    <Fact>
    Public Sub NewSavesUnsavedWorkThenClearsTheFormatAndTheTitle()
        Dim main As frmMain = ProgramHost.Main()
        Dim folder As String = NewFolder()
        Dim axi As String = Path.Combine(folder, "first.axi")
        ' This first New may meet unsaved work left by an earlier test on the same program, so it
        ' is given a throwaway path to answer the save dialog. Afterwards the format is clean and
        ' has no file.
        ProgramHost.Run(Sub() main.mnuFileNew_Click(Nothing, Nothing), ProgramHost.ChooseFile(Path.Combine(folder, "before.axi")))
        ProgramHost.Run(Sub()
                            main.chkTL.CheckState = CheckState.Checked
                            main.tbTLFile.Text = MakeLogo(folder, "top.lgo", 40, 8)
                            main.tbUserCmds.Text = "[TEXT] kept"
                        End Sub)

        ' unsaved work with no file yet goes through Save As before the format is cleared
        ProgramHost.Run(Sub() main.mnuFileNew_Click(Nothing, Nothing), ProgramHost.ChooseFile(axi))

        ' The saved file holds the user text, which shows the save ran before the clearing. In the
        ' other order it would hold empty fields.
        Assert.Contains("[TEXT] kept", System.IO.File.ReadAllText(axi))
        Assert.Equal("", ProgramHost.Run(Function() main.tbTLFile.Text & main.tbUserCmds.Text))
        Assert.False(ProgramHost.Run(Function() main.chkTL.Checked))
        ' The title loses its bracketed path, which Open is seen adding in the round-trip test.
        Assert.Equal("ReceiptWare", ProgramHost.Run(Function() main.Text))
    End Sub

    ''' <summary>
    ''' Round trip: set values on nearly every tab, Save As, New and check that all is gone. Then
    ''' Open and check that all is back, and Save again to compare the file line for line, stamps
    ''' aside.
    ''' </summary>
    <Fact>
    Public Sub SaveNewOpenGivesBackEveryTabAndTheSameFile()
        Dim main As frmMain = ProgramHost.Main()
        Dim folder As String = NewFolder()
        Dim axi As String = Path.Combine(folder, "shop.axi")
        Dim logo As Func(Of String, String) = Function(name) MakeLogo(folder, name, 48, 16)
        Dim tl As String = logo("top.lgo"), wm As String = logo("wm.lgo"), mm As String = logo("mm.lgo")
        Dim bl1 As String = logo("bl1.lgo"), bl5 As String = logo("bl5.lgo"), fcg As String = logo("fcg.lgo"), fcgTotal As String = logo("fcgtotal.lgo")
        ' Two lines joined by CR LF, one naming a logo, so Open must bring back multi-line text
        ' and the path exactly.
        Dim userText As String = "[TEXT] user line" & vbCrLf & "[LOGO] 05 " & logo("extra.lgo")

        ProgramHost.Run(Sub() main.mnuFileNew_Click(Nothing, Nothing), ProgramHost.ChooseFile(Path.Combine(folder, "before.axi")))
        ProgramHost.Run(Sub()
                            main.chkTL.CheckState = CheckState.Checked : main.tbTLFile.Text = tl
                            main.chkWM.CheckState = CheckState.Checked : main.tbWMFile.Text = wm : main.trackbarWMShadeVal.Value = 55
                            main.chkMM.CheckState = CheckState.Checked : main.tbRLFile.Text = mm
                            main.chkBL0.Checked = True : main.tbBLFile0.Text = bl1
                            main.chkBL4.Checked = True : main.tbBLFile4.Text = bl5
                            ' text attribute substitution, with colour so the long command is written
                            main.chkBold(0).CheckState = CheckState.Checked : main.chkItalicSub(0).CheckState = CheckState.Checked
                            main.chkColor(1).CheckState = CheckState.Checked : main.chkDblWideSub(1).CheckState = CheckState.Checked
                            ' conditional surround graphics, on their tab: a trigger with an aux trigger, and an
                            ' attribute trigger
                            main.TabControl2.SelectedIndex = 1
                            main.SSTab1.SelectedTab = main._SSTab1_TabPage6
                            main.tbCSGIndex.Text = "20"
                            main.rbCSGTrig4.Checked = True : main.rbCSGMode2.Checked = True
                            main.tbCSGTrigger.Text = "TOTAL" : main.tbCSGAuxTrigger.Text = "DUE"
                            main.rbCSGOval.Checked = True : main.rbCSGColor.Checked = True : main.rbCSGTextColor.Checked = True
                            main.tbGStart.Text = "10" : main.tbGWidth.Text = "20" : main.tbGHeight.Text = "5"
                            main.tbTStart.Text = "2" : main.tbTWidth.Text = "30" : main.tbTHeight.Text = "3"
                            ' Changing the index from 20 to 21 starts a second slot that gets only
                            ' a trigger type, bold and underline. The checks after Open expect
                            ' both slot 20 and slot 21 to be kept.
                            main.tbCSGIndex.Text = "21"
                            main.rbCSGTrig3.Checked = True
                            main.chkCSGBold.CheckState = CheckState.Checked : main.chkCSGUnderline.CheckState = CheckState.Checked
                            ' financial conditional graphics: a deposit with dates, and a total
                            main.tbFCGIndex.Text = "140" : UpdateFCGFields()
                            main.tbFCGFile.Text = fcg
                            main.chkFCGEnableGrp_DepBal.Checked = True : main.rbFCGTotal_Deposit.Checked = True
                            main.tbFCGDepAmt.Text = "25.00" : main.rbFCGDep_LessThan.Checked = True
                            main.chkFCGEnableGrp_TimeDate.Checked = True : main.rbFCGTimeDate_StartEnd.Checked = True
                            main.tbFCGStartDate.Text = "01/05/2027" : main.tbFCGEndDate.Text = "02/06/2027"
                            BuildFCGObject()
                            main.tbFCGIndex.Text = "141" : UpdateFCGFields()
                            main.tbFCGFile.Text = fcgTotal
                            main.chkFCGEnableGrp_Total.Checked = True : main.rbFCGTotal_IRA.Checked = True
                            BuildFCGObject()
                            ' The date and time format dialog is shown, set and closed inside the
                            ' same UI call. Its three choices come back after Open as the
                            ' selection globals.
                            formDateTimeFormat.Show()
                            formDateTimeFormat.rbTimeFormat4.Checked = True
                            formDateTimeFormat.rbDateFormat3.Checked = True
                            formDateTimeFormat.rbDTP_NotOnSameLine.Checked = True
                            formDateTimeFormat.Close()
                            ' legacy colour and logo suspension triggers
                            main.tbLCIndex.Text = "195" : main.tbLCTrigger.Text = "SALE"
                            main.tbNTIndex.Text = "70" : main.tbNTTrigger.Text = "VOID"
                            main.chkNTSuspendTL.CheckState = CheckState.Checked : main.chkNTSuspendWM.CheckState = CheckState.Checked
                            main.chkNTDelay.CheckState = CheckState.Checked : main.rbNTReplace.Checked = True : main.tbNTSuspendCount.Text = "3"
                            main.mnuMaxRate_Click(Nothing, Nothing)
                            main.tbUserCmds.Text = userText
                        End Sub)
        ' The second argument acts on the dialog once it is open: it picks the fourth type and
        ' presses Save.
        ProgramHost.Run(Sub() main.mnuPaperType_Click(Nothing, Nothing),
                        Sub(dialog)
                            CType(dialog, frmPaperType).optPTType4.Checked = True
                            ProgramHost.Click(dialog, "Save")
                        End Sub)
        ProgramHost.Run(Sub() main.mnuFileSaveAs_Click(Nothing, Nothing), ProgramHost.ChooseFile(axi))
        ' Kept, without its stamp lines, to compare with the save made after reopening.
        Dim written As String() = WithoutDateAndTime(axi)

        ' No file answer is passed, because the format was just saved and New has nothing to ask.
        ProgramHost.Run(Sub() main.mnuFileNew_Click(Nothing, Nothing))
        Assert.Equal("", ProgramHost.Run(Function() main.tbTLFile.Text & main.tbWMFile.Text & main.tbRLFile.Text & main.tbBLFile0.Text & main.tbUserCmds.Text))
        ' The per-slot arrays are cleared as well, not only the controls.
        Assert.Equal("", csgItem(20).trigger & lcItem(195).trigger & ntItem(70).trigger & fcgItem(140).FileName)
        Assert.Equal(250, gintPaperType)

        ProgramHost.Run(Sub() main.mnuFileOpen_Click(Nothing, Nothing), ProgramHost.ChooseFile(axi))

        ProgramHost.Run(Sub()
                            Assert.Equal("ReceiptWare [" & axi & "]", main.Text)
                            Assert.True(main.chkTL.Checked And main.chkWM.Checked And main.chkMM.Checked)
                            Assert.Equal({tl, wm, mm, bl1, bl5}, {main.tbTLFile.Text, main.tbWMFile.Text, main.tbRLFile.Text, main.tbBLFile0.Text, main.tbBLFile4.Text})
                            Assert.Equal(55, main.trackbarWMShadeVal.Value)
                            Assert.True(main.chkBold(0).Checked And main.chkItalicSub(0).Checked And main.chkColor(1).Checked And main.chkDblWideSub(1).Checked)
                            Assert.False(main.chkBold(1).Checked Or main.chkUnderline(0).Checked)
                            Assert.Equal(userText, main.tbUserCmds.Text)
                            Assert.True(main.mnuMaxRate.Checked)
                        End Sub)
        Assert.Equal({"TOTAL", "DUE"}, {csgItem(20).trigger, csgItem(20).auxTrigger})
        ' The radio choices come back as numbers: trigger type 4, mode 2 and graphic 1, then
        ' start, width and height for the graphic box and the text box.
        Assert.Equal({4, 2, 1, 10, 20, 5, 2, 30, 3}, {csgItem(20).type, csgItem(20).mode, csgItem(20).graphic, csgItem(20).csgBox.start, csgItem(20).csgBox.width, csgItem(20).csgBox.height, csgItem(20).dsaBox.start, csgItem(20).dsaBox.width, csgItem(20).dsaBox.height})
        Assert.True(csgItem(20).bShapeColor And csgItem(20).bTextColor)
        Assert.Equal({3, 9}, {csgItem(21).type, csgItem(21).attributes})
        Assert.Equal({fcg, "25.00", "01/05/2027", "02/06/2027"}, {fcgItem(140).FileName, fcgItem(140).depositAmt, fcgItem(140).startDateTxt, fcgItem(140).endDateTxt})
        Assert.True(fcgItem(140).depBalEnable And fcgItem(140).timeDateEnable And Not fcgItem(140).depGreaterThan)
        Assert.Equal({1, 2, 6}, {fcgItem(140).depBalType, fcgItem(140).timeDateType, fcgItem(141).totalType})
        Assert.True(fcgItem(141).totalEnable)
        Assert.Equal({4, 3, 3}, {timeFormatSelection, dateFormatSelection, timeDateFormatPlacementSelection})
        Assert.Equal("SALE", lcItem(195).trigger)
        Assert.Equal({"VOID", "10", "1", "3", "True"}, {ntItem(70).trigger, CStr(ntItem(70).featureMask), CStr(ntItem(70).delayMask), CStr(ntItem(70).suspendCount), CStr(ntItem(70).bReplace)})
        Assert.Equal(4, gintPaperType)

        ' saving the opened format again writes the same file
        ProgramHost.Run(Sub() main.mnuFileSave_Click(Nothing, Nothing))
        ' Equality here shows that Open restored everything Save writes. A field lost or altered
        ' on the way would change a line.
        Assert.Equal(written, WithoutDateAndTime(axi))
    End Sub

    ''' <summary>
    ''' Exit must store the window position, end the program, and a fresh start must place the
    ''' window there again.
    ''' </summary>
    <Fact>
    Public Sub ExitKeepsTheWindowPlaceAndEndsTheProgramWhichOpensThereNextTime()
        Dim main As frmMain = ProgramHost.Main()
        ProgramHost.Run(Sub() main.mnuFileNew_Click(Nothing, Nothing), ProgramHost.ChooseFile(Path.Combine(NewFolder(), "before.axi")))
        ProgramHost.Run(Sub() main.Location = New Point(123, 77))

        ProgramHost.Run(Sub() main.mnuFileExit_Click(Nothing, Nothing))

        Assert.True(ProgramHost.Ended(20))
        ' The setting holds whole twips as text: 123 pixels converted and truncated by Int. At 15
        ' twips a pixel that is 1845.
        Assert.Equal(CStr(Int(PixelsToTwipsX(123))), GetRegSetting(1, "NORNENIA\EasyR\Utility", "FormLeft"))
        ' A new main window is asked for after the program ended, and it must open at the stored
        ' place.
        main = ProgramHost.Main()
        Assert.Equal(New Point(123, 77), ProgramHost.Run(Function() main.Location))
    End Sub

    ''' <summary>
    ''' A paper type line that Open rejects comes before good lines. Open must show exactly one
    ''' message and still apply the logo path and the hex line after it.
    ''' </summary>
    <Fact>
    Public Sub OpenShowsTheMessageOfABadLineAndReadsTheRest()
        Dim main As frmMain = ProgramHost.Main()
        Dim folder As String = NewFolder()
        Dim tl As String = MakeLogo(folder, "top.lgo", 40, 8)
        Dim axi As String = Path.Combine(folder, "bad.axi")
        System.IO.File.WriteAllLines(axi, {"' Paper Type", "[HEX] 1D 81 07 7F", "[LOGO] F0 " & tl, "[HEX] 1F 03 16 01 82 30"})
        ProgramHost.Run(Sub() main.mnuFileNew_Click(Nothing, Nothing), ProgramHost.ChooseFile(Path.Combine(folder, "before.axi")))

        Dim messages As List(Of String) = ProgramHost.Run(Sub() main.mnuFileOpen_Click(Nothing, Nothing), ProgramHost.ChooseFile(axi))

        ' A single message means only the rejected line complained.
        Assert.Equal({"Unknown Paper type in AXI file."}, messages)
        Assert.Equal(tl, ProgramHost.Run(Function() main.tbTLFile.Text))
        Assert.Equal({30, 48}, {topLogoRecord.s, topLogoRecord.p})
    End Sub

End Class
