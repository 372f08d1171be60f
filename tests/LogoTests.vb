Option Strict Off
Option Explicit On
Imports System.Drawing
Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports System.Windows.Forms
Imports Microsoft.VisualBasic.Compatibility.VB6.Support
Imports Xunit

''' <summary>The logo tabs and their previews, the Bitmap Conversion Tool, the option dialogs and Help.</summary>
Public Class LogoTests

    ''' <summary>
    ''' Tests the logo tabs and their previews, the advanced and paper type dialogs, the external
    ''' conversion tool, Help and About, and the date and total checks on the conditional graphics
    ''' tabs, all through ProgramHost.Run. NewFormat clears the format with New, answering any save
    ''' prompt with a path in a fresh folder, and puts both tab controls back on their first page.
    ''' Every test that calls it therefore starts from the same tab, and it returns the folder for
    ''' the test's own files. Run returns the messages the program showed, so an empty list means
    ''' the action raised no complaint. Tests that move a program file aside put it back in a
    ''' Finally block so that later tests still find it.
    ''' </summary>
    Private Shared Function NewFormat(ByVal main As frmMain) As String
        Dim folder As String = NewFolder()
        ProgramHost.Run(Sub() main.mnuFileNew_Click(Nothing, Nothing), ProgramHost.ChooseFile(Path.Combine(folder, "before.axi")))
        ProgramHost.Run(Sub()
                            main.TabControl2.SelectedIndex = 0
                            main.TabControl1.SelectedIndex = 0
                        End Sub)
        Return folder
    End Function

    ''' <summary>
    ''' Choosing a logo with its button fills the path, shows the image at its own pixel size,
    ''' shapes the picture box to the logo and remembers the folder. A file of another kind is
    ''' refused and the path stays.
    ''' </summary>
    <Fact>
    Public Sub ALogoChosenIsShownAtTheSizeItsDimensionsGiveAndAnotherKindIsRefused()
        Dim main As frmMain = ProgramHost.Main()
        Dim folder As String = NewFormat(main)
        Dim logo As String = MakeLogo(folder, "wide.lgo", 100, 25)
        ProgramHost.Run(Sub() main.chkTL.CheckState = CheckState.Checked)

        ProgramHost.Run(Sub() main.cmdGetTLFile.PerformClick(), ProgramHost.ChooseFile(logo))

        Assert.Equal(logo, ProgramHost.Run(Function() main.tbTLFile.Text))
        Assert.Equal(New Size(100, 25), ProgramHost.Run(Function() main.imTL.Image.Size))
        ' 2145 x 765 twips, narrowed to the logo's shape: its height is a quarter of the width
        Assert.Equal(New Size(CInt(TwipsToPixelsX(2145)), CInt(TwipsToPixelsY(2145 * 0.25))), ProgramHost.Run(Function() main.imTL.Size))
        ' The remembered folder carries a trailing separator, so one is appended before comparing.
        Assert.Equal(folder & Path.DirectorySeparatorChar, GetRegSetting(1, "NORNENIA\EasyR\Utility", "TopLogoDir"))

        System.IO.File.WriteAllText(Path.Combine(folder, "picture.bmp"), "")
        Dim messages As List(Of String) = ProgramHost.Run(Sub() main.cmdGetTLFile.PerformClick(), ProgramHost.ChooseFile(Path.Combine(folder, "picture.bmp")))
        Assert.Equal({"Illegal file type.  You must use an LGO file created by the Logo Utility."}, messages)
        Assert.Equal(logo, ProgramHost.Run(Function() main.tbTLFile.Text))
    End Sub

    ''' <summary>
    ''' Setting the top logo and watermark paths redraws the receipt preview. The top logo is shown
    ''' at its own size, and the watermark becomes dots over the sample receipt whose darkness
    ''' follows the shade track bar.
    ''' </summary>
    <Fact>
    Public Sub TheReceiptPreviewShowsTheTopLogoAndTheWatermarkDotsAtTheTrackBarShade()
        Dim main As frmMain = ProgramHost.Main()
        Dim folder As String = NewFormat(main)
        Dim top As String = MakeLogo(folder, "top.lgo", 120, 30), mark As String = MakeLogo(folder, "mark.lgo", 80, 40)
        ' the first copy of the watermark, centred on the 520-wide receipt, 50 dots down
        Dim copy As New Rectangle((520 - 80) \ 2, 50, 80, 40)
        ' The same sample receipt the preview draws on, so each preview pixel can be compared with
        ' the one beneath it.
        Dim receipt As Bitmap = New Bitmap(Path.Combine(ProgramHost.ProgramFolder, "samplereceipt.bmp"))
        ProgramHost.Run(Sub()
                            main.chkTL.CheckState = CheckState.Checked : main.tbTLFile.Text = top
                            main.chkWM.CheckState = CheckState.Checked : main.tbWMFile.Text = mark
                        End Sub)

        Assert.Equal(New Size(120, 30), ProgramHost.Run(Function() frmReceiptPreview.DefInstance.PictureBox1.Image.Size))
        Assert.True(ProgramHost.Run(Function() frmReceiptPreview.DefInstance.PictureBox1.Visible))
        For Each value As Integer In {90, 20}
            Dim preview As Bitmap = ProgramHost.Run(Function()
                                                        main.trackbarWMShadeVal.Value = value
                                                        ' Setting Value in code does not raise Scroll, so
                                                        ' the protected OnScroll is invoked by reflection to
                                                        ' run the handler that redraws the preview.
                                                        GetType(TrackBar).GetMethod("OnScroll", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main.trackbarWMShadeVal, {EventArgs.Empty})
                                                        ' Copied inside the UI call so the pixels can be
                                                        ' read afterwards.
                                                        Return New Bitmap(frmReceiptPreview.DefInstance.PictureBox4.Image)
                                                    End Function)
            For y As Integer = copy.Top To copy.Bottom - 1
                For x As Integer = copy.Left To copy.Right - 1
                    Dim own As Color = receipt.GetPixel(x, y), shown As Color = preview.GetPixel(x, y)
                    ' Only the left 40 of the 80 columns are expected to carry dots; the right
                    ' half must match the receipt exactly.
                    If x - copy.Left < 40 Then
                        ' a black dot, drawn with the alpha (100 - value) / 100 over the receipt
                        Assert.InRange(CInt(shown.R), own.R * value \ 100 - 2, own.R * value \ 100 + 2)
                    Else
                        Assert.Equal(own.ToArgb(), shown.ToArgb())
                    End If
                Next
            Next
        Next
    End Sub

    ''' <summary>
    ''' Each expected width is the base width turned into twips, scaled, and turned back into
    ''' pixels, so it matches the conversions the form itself uses.
    ''' </summary>
    <Fact>
    Public Sub TextAttributeCheckBoxesResizeTheirPictures()
        Dim main As frmMain = ProgramHost.Main()
        NewFormat(main)
        Dim size As Func(Of PictureBox, Size) = Function(p) ProgramHost.Run(Function() p.Size)
        ProgramHost.Run(Sub() main.chkDblHigh(0).CheckState = CheckState.Checked)
        Assert.Equal(New Size(102, 38), size(main.imFrom(0)))
        ProgramHost.Run(Sub() main.chkCompressed(0).CheckState = CheckState.Checked)
        ' Compressed scales the width by 0.7 and keeps the height. At 15 twips a pixel, 1530 × 0.7
        ' = 1071 twips, which is 71 pixels.
        Assert.Equal(New Size(CInt(TwipsToPixelsX(PixelsToTwipsX(102) * 0.7)), 38), size(main.imFrom(0)))
        ' double wide replaces the compressed width
        ProgramHost.Run(Sub() main.chkDblWide(0).CheckState = CheckState.Checked)
        ' With double wide on as well, the factor is 1.7: 1530 × 1.7 = 2601 twips, about 173
        ' pixels at 15 twips a pixel.
        Assert.Equal(New Size(CInt(TwipsToPixelsX(PixelsToTwipsX(102) * 1.7)), 38), size(main.imFrom(0)))
        ProgramHost.Run(Sub() main.chkDblHighSub(1).CheckState = CheckState.Checked)
        Assert.Equal(New Size(102, 38), size(main.imTo(1)))
    End Sub

    ''' <summary>
    ''' Top logo parameters within range are stored on Apply. A value past the maximum is refused
    ''' with the range in the message and the field set back. Defaults only fill the fields, and a
    ''' saved file carries the applied values.
    ''' </summary>
    <Fact>
    Public Sub TheAdvancedDialogAppliesLogoParametersWithinTheLimitsAndTheFileHoldsThem()
        Dim main As frmMain = ProgramHost.Main()
        Dim folder As String = NewFormat(main)
        ProgramHost.Run(Sub()
                            ' margin message options as Open reads them, kept while the margin message is off
                            bytLegacyOptionsLB = 5
                            main.chkTL.CheckState = CheckState.Checked : main.tbTLFile.Text = MakeLogo(folder, "top.lgo", 16, 4)
                            frmLCOptions.DefInstance.Show()
                            frmLCOptions.DefInstance.tbParamTLs.Text = "30"
                            frmLCOptions.DefInstance.tbParamTLp.Text = "40"
                        End Sub)
        Assert.Empty(ProgramHost.Run(Sub() frmLCOptions.DefInstance.cmdApply.PerformClick()))
        Assert.Equal({30, 40}, {topLogoRecord.s, topLogoRecord.p})
        Assert.Equal(CByte(5), bytLegacyOptionsLB)

        ProgramHost.Run(Sub() frmLCOptions.DefInstance.tbParamTLs.Text = CStr(TL_PARAM_S_MAX + 1))
        Dim messages As List(Of String) = ProgramHost.Run(Sub() frmLCOptions.DefInstance.cmdApply.PerformClick())
        Assert.Contains("The allowed range is: -99-154.", Assert.Single(messages))
        ' Nothing is stored on a refusal, so s stays at the 30 applied before.
        Assert.Equal(30, topLogoRecord.s)
        ' The field is restored to the stored value, not left at the rejected text.
        Assert.Equal("30", ProgramHost.Run(Function() frmLCOptions.DefInstance.tbParamTLs.Text))
        ProgramHost.Run(Sub() frmLCOptions.DefInstance.cmdTLDefaults.PerformClick())
        Assert.Equal("50 48", ProgramHost.Run(Function() frmLCOptions.DefInstance.tbParamTLs.Text & " " & frmLCOptions.DefInstance.tbParamTLp.Text))
        ' Cancel closes without applying the defaults, so the save below writes the values applied
        ' earlier.
        ProgramHost.Run(Sub() frmLCOptions.DefInstance.cmdCancel.PerformClick())

        ProgramHost.Run(Sub() main.mnuFileSaveAs_Click(Nothing, Nothing), ProgramHost.ChooseFile(Path.Combine(folder, "params.axi")))
        Assert.Contains("[HEX] 1F 03 16 01 82 28", System.IO.File.ReadAllLines(Path.Combine(folder, "params.axi")))
    End Sub

    <Fact>
    Public Sub PaperTypeOpensOnTheTypeOfTheOpenedFormatAndCancelKeepsIt()
        Dim main As frmMain = ProgramHost.Main()
        Dim axi As String = Path.Combine(NewFormat(main), "type4.axi")
        System.IO.File.WriteAllLines(axi, {"' Paper Type", "[HEX] 1D 81 04 7F"})
        ProgramHost.Run(Sub() main.mnuFileOpen_Click(Nothing, Nothing), ProgramHost.ChooseFile(axi))
        ' as at the first opening in a session, the dialog has no default instance yet
        ProgramHost.Run(Sub() frmPaperType.DefInstance = Nothing)
        Dim shown As String = Nothing
        ProgramHost.Run(Sub() main.mnuPaperType_Click(Nothing, Nothing),
                        Sub(dialog)
                            ' Single fails unless exactly one radio button is checked.
                            shown = ProgramHost.AllControls(dialog).OfType(Of RadioButton)().Single(Function(r) r.Checked).Text
                            ProgramHost.Click(dialog, "Cancel")
                        End Sub)

        Assert.Equal("Type 4.  P320BB", shown)
        Assert.Equal(4, gintPaperType)
    End Sub

    ''' <summary>
    ''' The Tools menu must start the conversion tool. A logo made by the tool's own conversion
    ''' method must read back at the bitmap's size on the tab and in the preview, and with the
    ''' program moved away the menu reports it missing.
    ''' </summary>
    <Fact>
    Public Sub TheBitmapConversionToolStartsAndItsLogoReadsBackAtTheBitmapSize()
        Dim main As frmMain = ProgramHost.Main()
        Dim folder As String = NewFormat(main)
        ProgramHost.Run(Sub() main.mnuToolsLogoEZ_Click(Nothing, Nothing))
        ' A nonzero id shows the tool was launched; it is killed at once so it does not stay open.
        Dim pid As Integer = IsItRunning("LogoEZ")
        Assert.NotEqual(0, pid)
        Process.GetProcessById(pid).Kill()

        Dim bmp As String = Path.Combine(folder, "picture.bmp"), lgo As String = Path.Combine(folder, "picture.lgo")
        ' An all-black 37 by 11 bitmap, with unequal odd sides, so a swapped or rounded dimension
        ' would show.
        Using picture As New Bitmap(37, 11)
            Graphics.FromImage(picture).Clear(Color.Black)
            picture.Save(bmp, Imaging.ImageFormat.Bmp)
        End Using
        Dim tool As Assembly = Assembly.LoadFrom(Path.Combine(ProgramHost.ProgramFolder, "LogoEZ.exe"))
        tool.GetType("LogoEZ.LogoEZ").GetMethod("ConvertToLogo").Invoke(Nothing, {bmp, lgo})
        ProgramHost.Run(Sub()
                            main.TabControl1.SelectedIndex = 1
                            main.chkBL0.Checked = True : main.tbBLFile0.Text = lgo
                        End Sub)
        Assert.Equal(New Size(37, 11), ProgramHost.Run(Function() main.imBL0.Image.Size))
        Assert.Equal(New Size(37, 11), ProgramHost.Run(Function() frmReceiptPreview.DefInstance.PictureBox5.Image.Size))

        ' without the tool the program says it is missing
        Dim program As String = Path.Combine(ProgramHost.ProgramFolder, "LogoEZ.exe")
        ' Moving the executable aside, with the move back in Finally, lets the missing case run
        ' without breaking later tests.
        System.IO.File.Move(program, program & ".away")
        Try
            Assert.StartsWith("Missing Logo Utility", Assert.Single(ProgramHost.Run(Sub() main.mnuToolsLogoEZ_Click(Nothing, Nothing))))
        Finally
            System.IO.File.Move(program & ".away", program)
        End Try
    End Sub

    <Fact>
    Public Sub HelpContentsOpensTheHelpViewerOrSaysItCannotBeFound()
        Dim main As frmMain = ProgramHost.Main()
        Assert.Empty(ProgramHost.Run(Sub() main.mnuHelpContents_Click(Nothing, Nothing)))
        Dim pid As Integer = IsItRunning("winhlp32")
        Assert.NotEqual(0, pid)
        ' /proc cmdline separates arguments with NUL characters. Trailing NULs are trimmed so the
        ' help file name ends the text.
        Assert.EndsWith("RECEIPTWAREFINANCIAL.HLP", System.IO.File.ReadAllText("/proc/" & pid & "/cmdline").TrimEnd(Chr(0)))
        Process.GetProcessById(pid).Kill()

        Dim viewer As String = Path.Combine(ProgramHost.ProgramFolder, "winhlp32")
        System.IO.File.Move(viewer, viewer & ".away")
        Try
            Assert.Equal({"Unable to find the Windows Help Application WINHLP32.EXE."}, ProgramHost.Run(Sub() main.mnuHelpContents_Click(Nothing, Nothing)))
        Finally
            System.IO.File.Move(viewer & ".away", viewer)
        End Try
    End Sub

    <Fact>
    Public Sub AboutShowsTheSplashWithItsOKButtonWhichClosesIt()
        Dim main As frmMain = ProgramHost.Main()
        ProgramHost.Run(Sub() main.mnuHelpAbout_Click(Nothing, Nothing))
        Assert.True(ProgramHost.Run(Function() frmNewSplash.DefInstance.Visible And frmNewSplash.DefInstance.cmdOk.Visible))
        ' the button lies above the splash picture
        Assert.Same(frmNewSplash.DefInstance.cmdOk, ProgramHost.Run(Function() frmNewSplash.DefInstance.GetChildAtPoint(frmNewSplash.DefInstance.cmdOk.Location + New Size(2, 2))))
        ProgramHost.Run(Sub() frmNewSplash.DefInstance.cmdOk.PerformClick())
        Assert.False(ProgramHost.Run(Function() frmNewSplash.DefInstance.Visible))
        Assert.True(ProgramHost.Run(Function() main.Visible))
    End Sub

    ''' <summary>
    ''' A start date before today is refused, and so is one after the chosen end date. Each refusal
    ''' leaves the stored range on the last accepted start and end.
    ''' </summary>
    <Fact>
    Public Sub TheStartDateCalendarTakesALaterDayAndRefusesAnEarlierOne()
        Dim main As frmMain = ProgramHost.Main()
        NewFormat(main)
        ' Each pick loads slot 150, sets the calendar and then invokes the protected
        ' OnDateSelected, because SetDate alone does not raise DateSelected.
        Dim pick As Func(Of Date, List(Of String)) = Function(day) ProgramHost.Run(Sub()
                                                                                      main.tbFCGIndex.Text = "150" : UpdateFCGFields()
                                                                                      main.calendarFCG2.SetDate(day)
                                                                                      GetType(MonthCalendar).GetMethod("OnDateSelected", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main.calendarFCG2, {New DateRangeEventArgs(day, day)})
                                                                                  End Sub)
        Dim later As Date = Today.AddDays(10)
        Assert.Empty(pick(later))
        Assert.Equal(Format(later, "MM/dd/yyyy"), fcgItem(150).startDateTxt)
        Assert.Equal({"Start date cannot be before today's date."}, pick(Today.AddDays(-3)))
        Assert.Equal(Format(later, "MM/dd/yyyy"), fcgItem(150).startDateTxt)
        ' a start refused for lying after the end date leaves the range to the accepted start
        Dim pickEnd As Func(Of Date, List(Of String)) = Function(day) ProgramHost.Run(Sub()
                                                                                         main.calendarFCG3.SetDate(day)
                                                                                         GetType(MonthCalendar).GetMethod("OnDateSelected", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main.calendarFCG3, {New DateRangeEventArgs(day, day)})
                                                                                     End Sub)
        ' The end is 15 days ahead, so the start tried next, 20 days ahead, lies after it.
        Assert.Empty(pickEnd(later.AddDays(5)))
        Assert.Equal({"Start date cannot be greater than end date."}, pick(later.AddDays(10)))
        ' The end moved to 12 days ahead pairs with the accepted start of 10 days ahead, not the
        ' refused 20.
        Assert.Empty(pickEnd(later.AddDays(2)))
        Assert.Equal({Format(later, "MM/dd/yyyy"), Format(later.AddDays(2), "MM/dd/yyyy")}, {fcgItem(150).startDateTxt, fcgItem(150).endDateTxt})
    End Sub

    ''' <summary>
    ''' With Enable Total on and no total format, Next refuses and stays on slot 160 even though the
    ''' dates are complete. Once a format is chosen, Next stores slot 160 and moves to 161.
    ''' </summary>
    <Fact>
    Public Sub RetailNextKeepsASlotWhoseTotalFormatIsEmptyAndStoresAFilledOne()
        Dim main As frmMain = ProgramHost.Main()
        Dim rcg As String = MakeLogo(NewFormat(main), "rcg.lgo", 32, 8)
        ProgramHost.Run(Sub()
                            main.TabControl2.SelectedIndex = 1
                            main.SSTab1.SelectedTab = main._SSTab1_TabPage10
                            main.tbRCGIndex.Text = "160" : UpdateRCGFields()
                            main.tbRCGFile.Text = rcg
                            main.chkRCGEnableTotal.Checked = True
                            main.chkRCGEnableTimeDate.Checked = True : main.rbRCGTimeDate_StartEnd.Checked = True
                            main.tbRCGStartDate.Text = "01/05/2027" : main.tbRCGEndDate.Text = "02/06/2027"
                        End Sub)
        ' the date part is complete, the total part is not
        Assert.Equal({"The total format field cannot be empty if Enable Total is selected"}, ProgramHost.Run(Sub() main.cmdNextRCGTrig.PerformClick()))
        Assert.Equal("160", ProgramHost.Run(Function() main.tbRCGIndex.Text))
        ProgramHost.Run(Sub() main.comboTotalFormat.SelectedItem = "TOTAL")
        Assert.Empty(ProgramHost.Run(Sub() main.cmdNextRCGTrig.PerformClick()))
        Assert.Equal("161", ProgramHost.Run(Function() main.tbRCGIndex.Text))
        Assert.Equal({rcg, "TOTAL", "01/05/2027", "02/06/2027"}, {rcgItem(160).FileName, rcgItem(160).totalText, rcgItem(160).startDateTxt, rcgItem(160).endDateTxt})
        Assert.True(rcgItem(160).totalEnable And rcgItem(160).timeDateEnable)
        ProgramHost.Run(Sub() main.TabControl2.SelectedIndex = 0)
    End Sub

End Class
