' Drives part of the main form: choosing logo and watermark files, stepping through indexed
' trigger tables, drawing previews of text-attribute combinations, and sending a sample receipt or
' the receipt format file out through an external download utility. The Prev/Next handlers all
' follow one order. They set mbSkipChangeCode, write a clamped index into a text box, mark the
' format unsaved, and call the matching Update*Fields routine, which reads its array at Val of
' that index. For CSG triggers, frmCSG then redraws its sample receipt. mbNotSaved is set by edits
' and blocks both sample printing and downloading until the format is saved.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Both file buttons hand off to the shared GetxxFile helper and differ only in the key string,
    ''' the dialog title and the text box passed to it.
    ''' </summary>
    Private Sub cmdGetTLFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdGetTLFile.Click
        GetxxFile("TopLogoDir", "Open a Top Logo File", tbTLFile)
    End Sub
    Private Sub cmdGetWMFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdGetWMFile.Click
        GetxxFile("WatermarkDir", "Open a Watermark Logo File", tbWMFile)
    End Sub
    ''' <summary>
    ''' Runs on every change to the text, including assignments from code. Each keystroke stores the
    ''' text as the FileName of the cgItem entry chosen by tbCGIndex, refreshes imCG from that path
    ''' and marks the format unsaved. Val of an empty or non-numeric index yields 0, so entry 0 is
    ''' written in that case.
    ''' </summary>
    Private Sub tbCGFile_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbCGFile.TextChanged
        cgItem(Val(tbCGIndex.Text)).FileName = tbCGFile.Text
        ShowImageByFile(imCG, tbCGFile.Text, 2892, 1932, "CG.bmp")
        mbNotSaved = True
    End Sub
    ''' <summary>
    ''' Copies the csgItem entry chosen by tbCSGIndex into the CSG controls. rec is a snapshot taken
    ''' before any normalisation, so the Select blocks below test the stored values while repairs
    ''' are written straight back into the array.
    ''' </summary>
    Private Sub UpdateCSGFields()
        Dim gbTrue As Boolean
        Dim rec As csgRecord

        gbTrue = True

        tbCSGTrigger.Text = csgItem(Val(tbCSGIndex.Text)).trigger
        rec.type = csgItem(Val(tbCSGIndex.Text)).type
        rec.mode = csgItem(Val(tbCSGIndex.Text)).mode
        rec.bShapeColor = csgItem(Val(tbCSGIndex.Text)).bShapeColor
        rec.bTextColor = csgItem(Val(tbCSGIndex.Text)).bTextColor
        rec.bReplace = csgItem(Val(tbCSGIndex.Text)).bReplace
        rec.graphic = csgItem(Val(tbCSGIndex.Text)).graphic
        rec.attributes = csgItem(Val(tbCSGIndex.Text)).attributes

        ' Trigger types outside 1 to 4 are stored back as 1, so merely viewing an entry repairs
        ' it. Because rec is not updated, it still holds the old value for the rest of this
        ' method.
        Select Case rec.type
            Case 1
                rbCSGTrig1.Checked = True
            Case 2
                rbCSGTrig2.Checked = True
            Case 3
                rbCSGTrig3.Checked = True
            Case 4
                rbCSGTrig4.Checked = True
            Case Else
                csgItem(Val(tbCSGIndex.Text)).type = 1
                rbCSGTrig1.Checked = True
        End Select

        ' Modes follow the same rule: anything outside 1 to 4, such as 0, is saved as 1 and shown
        ' as the first mode.
        Select Case rec.mode
            Case 1
                rbCSGMode1.Checked = True
            Case 2
                rbCSGMode2.Checked = True
            Case 3
                rbCSGMode3.Checked = True
            Case 4
                rbCSGMode4.Checked = True
            Case Else
                csgItem(Val(tbCSGIndex.Text)).mode = 1
                rbCSGMode1.Checked = True
        End Select

        Select Case rec.bShapeColor
            Case False
                rbCSGMonochrome.Checked = True
            Case gbTrue
                rbCSGColor.Checked = True
            Case Else
                csgItem(Val(tbCSGIndex.Text)).bShapeColor = True
                rbCSGColor.Checked = True
        End Select

        Select Case rec.bTextColor
            Case False
                rbCSGTextMonochrome.Checked = True
            Case gbTrue
                rbCSGTextColor.Checked = True
            Case Else
                csgItem(Val(tbCSGIndex.Text)).bTextColor = True
                rbCSGTextColor.Checked = True
        End Select

        Select Case rec.bReplace
            Case False
                rbCSGNonReplace.Checked = True
            Case gbTrue
                rbCSGReplace.Checked = True
            Case Else
                csgItem(Val(tbCSGIndex.Text)).bReplace = True
                rbCSGReplace.Checked = True
        End Select

        ' Only graphic codes 0, 1, 2 and 5 are accepted. Any other code, for example 3, is saved
        ' as 0 and shown as a rectangle.
        Select Case rec.graphic
            Case 0
                rbCSGRectangle.Checked = True
            Case 1
                rbCSGOval.Checked = True
            Case 2
                rbCSGEllipse.Checked = True
            Case 5
                rbCSGFreeEllipse.Checked = True
            Case Else
                csgItem(Val(tbCSGIndex.Text)).graphic = 0
                rbCSGRectangle.Checked = True
        End Select

        ' gbTBNoReentry stays True from here to the end of the method. That span covers the text
        ' box and check box assignments below, which can raise change events.
        gbTBNoReentry = True
        tbCSGTrigger.Text = csgItem(Val(tbCSGIndex.Text)).trigger
        tbCSGAuxTrigger.Text = csgItem(Val(tbCSGIndex.Text)).auxTrigger
        ' The sample receipt is rebuilt after the trigger texts are set but before the box and
        ' attribute fields are filled.
        frmCSG.DefInstance.MakeSampleReceipt()

        Dim X As Short
        Dim Y As Short
        Dim W As Short
        Dim h As Short

        ' Format with an empty format string turns each box number into plain text.
        tbGStart.Text = VB6.Format(csgItem(Val(tbCSGIndex.Text)).csgBox.start, "")
        tbGWidth.Text = VB6.Format(csgItem(Val(tbCSGIndex.Text)).csgBox.width, "")
        tbGHeight.Text = VB6.Format(csgItem(Val(tbCSGIndex.Text)).csgBox.height, "")
        tbTStart.Text = VB6.Format(csgItem(Val(tbCSGIndex.Text)).dsaBox.start, "")
        tbTWidth.Text = VB6.Format(csgItem(Val(tbCSGIndex.Text)).dsaBox.width, "")
        tbTHeight.Text = VB6.Format(csgItem(Val(tbCSGIndex.Text)).dsaBox.height, "")

        ' attributes is a bit mask: 1 bold, 2 italic, 4 reverse, 8 underline, 16 double high, 32
        ' double wide, 64 compressed. For example, 41 = 32 + 8 + 1 checks Bold, Underline and 2x
        ' Wide and clears the other four. With Option Strict Off, a nonzero And result counts as
        ' True.
        If rec.attributes And 1 Then
            chkCSGBold.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            chkCSGBold.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        If rec.attributes And 2 Then
            chkCSGItalic.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            chkCSGItalic.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        If rec.attributes And 4 Then
            chkCSGReverse.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            chkCSGReverse.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        If rec.attributes And 8 Then
            chkCSGUnderline.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            chkCSGUnderline.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        If rec.attributes And 16 Then
            chkCSG2xHigh.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            chkCSG2xHigh.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        If rec.attributes And 32 Then
            chkCSG2xWide.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            chkCSG2xWide.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        If rec.attributes And 64 Then
            chkCSGCompressed.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            chkCSGCompressed.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        gbTBNoReentry = False
    End Sub
    ''' <summary>
    ''' The LC index runs from 192 to 255. An empty box starts at 192, "200" becomes "201", and
    ''' "255" or anything above it stays at "255".
    ''' </summary>
    Private Sub cmdNextLCTrig_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNextLCTrig.Click
        mbSkipChangeCode = True
        If tbLCIndex.Text = "" Then
            tbLCIndex.Text = VB6.Format(192, "")
        ElseIf Val(tbLCIndex.Text) >= 255 Then
            tbLCIndex.Text = VB6.Format(255, "")
        Else
            tbLCIndex.Text = VB6.Format(Val(tbLCIndex.Text) + 1, "")
        End If
        mbNotSaved = True
        UpdateLCFields()
        mbSkipChangeCode = False
    End Sub
    ''' <summary>
    ''' Only the trigger text is loaded for LC entries.
    ''' </summary>
    Private Sub UpdateLCFields()
        tbLCTrigger.Text = lcItem(Val(tbLCIndex.Text)).trigger

        gbTBNoReentry = False
    End Sub
    ''' <summary>
    ''' The NT index runs from 64 to 127. Empty gives "64", "100" gives "101", and "127" or higher
    ''' stays at "127".
    ''' </summary>
    Private Sub cmdNextNTrig_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNextNTrig.Click
        mbSkipChangeCode = True

        If tbNTIndex.Text = "" Then
            tbNTIndex.Text = VB6.Format(64, "")
        ElseIf Val(tbNTIndex.Text) >= 127 Then
            tbNTIndex.Text = VB6.Format(127, "")
        Else
            tbNTIndex.Text = VB6.Format(Val(tbNTIndex.Text) + 1, "")
        End If
        mbNotSaved = True
        UpdateNTFields()
        mbSkipChangeCode = False
    End Sub
    ''' <summary>
    ''' Rebuilds preview image i on the "from" side from its row of attribute check boxes, picking a
    ''' resource bitmap by name and sizing the picture box to imitate the print width and height.
    ''' </summary>
    Private Sub RedrawFromString(ByVal i As Short)
        Dim S As String
        Dim X As Double
        Dim Img As System.Drawing.Image

        mbNotSaved = True
        ' S is "T" followed by one digit per check box, in the order bold, italic, reverse,
        ' underline, color, color reverse. Bold plus underline alone gives "T100100". The
        ' compressed, double-high and double-wide boxes only change the size.
        S = "T"
        If chkBold(i).CheckState = System.Windows.Forms.CheckState.Checked Then
            S = S & "1"
        Else
            S = S & "0"
        End If
        If chkItalic(i).CheckState = System.Windows.Forms.CheckState.Checked Then
            S = S & "1"
        Else
            S = S & "0"
        End If
        If chkReverse(i).CheckState = System.Windows.Forms.CheckState.Checked Then
            S = S & "1"
        Else
            S = S & "0"
        End If
        If chkUnderline(i).CheckState = System.Windows.Forms.CheckState.Checked Then
            S = S & "1"
        Else
            S = S & "0"
        End If
        If chkColor(i).CheckState = System.Windows.Forms.CheckState.Checked Then
            S = S & "1"
        Else
            S = S & "0"
        End If
        If chkColorReverse(i).CheckState = System.Windows.Forms.CheckState.Checked Then
            S = S & "1"
        Else
            S = S & "0"
        End If

        ' NUMBER OF 1-BIT PIXELS/CHAR
        If chkCompressed(i).CheckState = System.Windows.Forms.CheckState.Checked Then
            X = 0.7 ' compressed printing
        Else
            X = 1
        End If

        ' The box is hidden and set to Normal while its image and size change. It returns to
        ' StretchImage at the end so the bitmap fills the computed size.
        imFrom(i).Visible = False
        imFrom(i).SizeMode = PictureBoxSizeMode.Normal

        ' The previous image is disposed only after the new one is assigned, so the control never
        ' shows a disposed image.
        Dim OldImg As System.Drawing.Image = imFrom(i).Image
        imFrom(i).Image = CType(VB6.LoadResPicture(S, VB6.LoadResConstants.ResBitmap), System.Drawing.Image)
        If Not OldImg Is Nothing Then OldImg.Dispose()

        ' A second copy is loaded only to read the bitmap's natural pixel size, and it is disposed
        ' once sizing is done.
        Img = CType(VB6.LoadResPicture(S, VB6.LoadResConstants.ResBitmap), System.Drawing.Image)
        ' Width is the natural width times X, converted through twips and back. A 100-pixel bitmap
        ' becomes 70 pixels when compressed. Double wide replaces this with 1.7 times, giving 170
        ' pixels whether or not compressed is checked. Double high doubles the height.
        imFrom(i).Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Img.Width) * X)

        If chkDblHigh(i).CheckState = System.Windows.Forms.CheckState.Checked Then
            imFrom(i).Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Img.Height) * 2)
        Else
            imFrom(i).Height = Img.Height
        End If
        If chkDblWide(i).CheckState = System.Windows.Forms.CheckState.Checked Then
            imFrom(i).Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Img.Width) * 1.7)
        End If
        Img.Dispose()

        imFrom(i).SizeMode = PictureBoxSizeMode.StretchImage
        imFrom(i).Visible = True
    End Sub
    ''' <summary>
    ''' Mirrors RedrawFromString for the replacement side, reading the *Sub check boxes and resizing
    ''' imTo(i) by the same rules.
    ''' </summary>
    Private Sub RedrawToString(ByVal i As Short)
        Dim S As String
        Dim X As Double
        Dim Img As System.Drawing.Image

        mbNotSaved = True
        S = "T"
        If chkBoldSub(i).CheckState = System.Windows.Forms.CheckState.Checked Then
            S = S & "1"
        Else
            S = S & "0"
        End If
        If chkItalicSub(i).CheckState = System.Windows.Forms.CheckState.Checked Then
            S = S & "1"
        Else
            S = S & "0"
        End If
        If chkReverseSub(i).CheckState = System.Windows.Forms.CheckState.Checked Then
            S = S & "1"
        Else
            S = S & "0"
        End If
        If chkUnderlineSub(i).CheckState = System.Windows.Forms.CheckState.Checked Then
            S = S & "1"
        Else
            S = S & "0"
        End If
        If chkColorSub(i).CheckState = System.Windows.Forms.CheckState.Checked Then
            S = S & "1"
        Else
            S = S & "0"
        End If
        If chkColorReverseSub(i).CheckState = System.Windows.Forms.CheckState.Checked Then
            S = S & "1"
        Else
            S = S & "0"
        End If

        ' NUMBER OF 1-BIT PIXELS/CHAR
        If chkCompressedSub(i).CheckState = System.Windows.Forms.CheckState.Checked Then
            X = 0.7 ' compressed printing
        Else
            X = 1
        End If

        imTo(i).Visible = False
        imTo(i).SizeMode = PictureBoxSizeMode.Normal

        Dim OldImg As System.Drawing.Image = imTo(i).Image
        imTo(i).Image = CType(VB6.LoadResPicture(S, VB6.LoadResConstants.ResBitmap), System.Drawing.Image)
        If Not OldImg Is Nothing Then OldImg.Dispose()

        Img = CType(VB6.LoadResPicture(S, VB6.LoadResConstants.ResBitmap), System.Drawing.Image)
        imTo(i).Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Img.Width) * X)

        If chkDblHighSub(i).CheckState = System.Windows.Forms.CheckState.Checked Then
            imTo(i).Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Img.Height) * 2)
        Else
            imTo(i).Height = Img.Height
        End If
        If chkDblWideSub(i).CheckState = System.Windows.Forms.CheckState.Checked Then
            imTo(i).Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Img.Width) * 1.7)
        End If
        Img.Dispose()

        imTo(i).SizeMode = PictureBoxSizeMode.StretchImage
        imTo(i).Visible = True
    End Sub
    ''' <summary>
    ''' The CSG lower bound is 16. Empty, "16" or anything below it gives "16", while "40" gives
    ''' "39". frmCSG processes its sample receipt only after the fields are refreshed and
    ''' mbSkipChangeCode is cleared.
    ''' </summary>
    Private Sub cmdPrevCSGTrig_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrevCSGTrig.Click
        mbSkipChangeCode = True

        If tbCSGIndex.Text = "" Then
            tbCSGIndex.Text = VB6.Format(16, "")
        ElseIf Val(tbCSGIndex.Text) <= 16 Then
            tbCSGIndex.Text = VB6.Format(16, "")
        Else
            tbCSGIndex.Text = VB6.Format(Val(tbCSGIndex.Text) - 1, "")
        End If
        mbNotSaved = True
        UpdateCSGFields()
        mbSkipChangeCode = False
        frmCSG.DefInstance.ProcessSampleReceipt_Public()
    End Sub
    ''' <summary>
    ''' The CSG upper bound is 121. "120" gives "121", and "121" or more stays at "121".
    ''' </summary>
    Private Sub cmdNextCSGTrig_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNextCSGTrig.Click
        mbSkipChangeCode = True

        If tbCSGIndex.Text = "" Then
            tbCSGIndex.Text = VB6.Format(16, "")
        ElseIf Val(tbCSGIndex.Text) >= 121 Then
            tbCSGIndex.Text = VB6.Format(121, "")
        Else
            tbCSGIndex.Text = VB6.Format(Val(tbCSGIndex.Text) + 1, "")
        End If
        mbNotSaved = True
        UpdateCSGFields()
        mbSkipChangeCode = False
        frmCSG.DefInstance.ProcessSampleReceipt_Public()
    End Sub
    ''' <summary>
    ''' Any LC index at or below 192, such as "150", snaps to "192".
    ''' </summary>
    Private Sub cmdPrevLCTrig_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrevLCTrig.Click
        mbSkipChangeCode = True

        If tbLCIndex.Text = "" Then
            tbLCIndex.Text = VB6.Format(192, "")
        ElseIf Val(tbLCIndex.Text) <= 192 Then
            tbLCIndex.Text = VB6.Format(192, "")
        Else
            tbLCIndex.Text = VB6.Format(Val(tbLCIndex.Text) - 1, "")
        End If
        mbNotSaved = True
        UpdateLCFields()
        mbSkipChangeCode = False
    End Sub
    ''' <summary>
    ''' Any NT index at or below 64 snaps to "64". Higher values step down by one.
    ''' </summary>
    Private Sub cmdPrevNTrig_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrevNTrig.Click
        mbSkipChangeCode = True

        If tbNTIndex.Text = "" Then
            tbNTIndex.Text = VB6.Format(64, "")
        ElseIf Val(tbNTIndex.Text) <= 64 Then
            tbNTIndex.Text = VB6.Format(64, "")
        Else
            tbNTIndex.Text = VB6.Format(Val(tbNTIndex.Text) - 1, "")
        End If
        mbNotSaved = True
        UpdateNTFields()
        mbSkipChangeCode = False
    End Sub
    ''' <summary>
    ''' Checks run in this order: the format must be saved, then a format file must be open, then a
    ''' download utility must be found. Each failure shows a message and stops before any file is
    ''' written.
    ''' </summary>
    Private Sub cmdSamplePrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSamplePrint.Click


        If mbNotSaved = True Then
            MsgBox("Please save receipt format file before proceeding.")
            Exit Sub
        End If

        If mAXIFile = "" Then
            MsgBox("Please Open receipt format file before proceeding.")
            Exit Sub
        End If


        Dim fs As Object
        Dim fc As Scripting.TextStream
        Dim i As Short

        Dim fname As String
        Dim sectionKey As String

        Dim GotDLPos As Boolean


        'look for a PcDownload utility - exe zip or cab file
        'like rwfs_pcdownload.exe, posdlpc.exe
        GotDLPos = False

        If Not FindPcDownloadUtility(GotDLPos) Then
            MsgBox("This utility cannot locate the POS Download utility.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxHelp, "")
            Exit Sub
        End If

        ' CreateTextFile is called with overwrite True, so an existing samplereceipt.txt in the
        ' application folder is replaced on each run.
        fs = CreateObject("Scripting.FileSystemObject")

        fname = VB6.GetPath & "\samplereceipt.txt"

        fc = fs.CreateTextFile(fname, True)


        ' Write it all to the file.


        sectionKey = cUserSectionKey

        ' PrintSampleRcpt writes the receipt through the open stream under cUserSectionKey. On
        ' failure the stream is closed before leaving.
        If Not PrintSampleRcpt(fc, sectionKey) Then
            MsgBox("Failed to write Sample Receipt", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
            fc.Close()
            Exit Sub
        End If

        ' The file is closed before the send below. The
        ' send result is not acted on.
        fc.Close()

        'Now see if we can actually download the file to the POS - PC Interface

        'no prior matter for Sample Receipt file.
        If SendFileToPrinter(fname) Then
        End If

    End Sub
    ''' <summary>
    ''' Sends the saved receipt format file through a download utility. The executable is chosen by
    ''' the communication type stored in the registry, and the handler waits for it to finish before
    ''' checking the download status.
    ''' </summary>
    Private Sub cmdTryDownload_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTryDownload.Click
        Dim gDLUtilityPath As String
        Dim RegCommType As String
        Dim DLPosUtility As String
        Dim GotDLPos As Boolean
        Dim cnt As Integer
        Dim roothive As Integer
        Dim keyroot As String
        Dim SubKeyName As String

        On Error GoTo ErrHandler


        If mbNotSaved = True Then

            MsgBox("Please save receipt format file before proceeding.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxHelp, "")
            Exit Sub

        End If

        If mAXIFile = "" Then


            MsgBox("Please open receipt format file before proceeding.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxHelp, "")
            Exit Sub

        End If

        'first check which communication channel is active

        roothive = 1
        keyroot = "NORNENIA\EasyR\Communication"
        SubKeyName = "CommType"
        ' The CommType value is read from the registry under root hive 1.
        RegCommType = GetRegSetting(roothive, keyroot, SubKeyName)

        ' Only the exact text "RS232" selects type 1 and posdl.exe. Any other value selects type 2
        ' and posdlpc.exe.
        If RegCommType = "RS232" Then
            gCurrentCommType = 1
        Else
            gCurrentCommType = 2
        End If

        If gCurrentCommType = 1 Then
            DLPosUtility = VB6.GetPath & "\posdl.exe"
        Else
            DLPosUtility = VB6.GetPath & "\posdlpc.exe"
        End If


        ' configure the posdl init file

        If ConfigurePosDL(1, mAXIFile) = False Then
            ' ConfigurePosDL must succeed for mAXIFile before anything is launched. On False the
            ' handler returns without a message.
            Exit Sub
        End If


        'look for a PcDownload utility - exe zip or cab file
        'like rwfs_pcdownload.exe, posdlpc.exe
        GotDLPos = False

        ' The utility is started only if one is found. Otherwise control goes straight to the
        ' status check.
        If FindPcDownloadUtility(GotDLPos) Then

            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            ' Shell with window style 1 opens a normal focused window and returns at once, so the
            ' loop below does the waiting.
            Shell(DLPosUtility, 1)

            ' Each pass enables Timer1 and pumps window messages until Timer1.Enabled turns False.
            ' That can only happen through code outside this method. The process check then
            ' repeats until no "posdl" process is found, after which the cursor is restored.
            While (IsItRunning("posdl")) ' For as long as the download utility is running.
                Timer1.Enabled = True
                Do While Timer1.Enabled = True
                    System.Windows.Forms.Application.DoEvents() ' This allows you to still be able to click on other
                    ' UI elements while executing a Do loop.
                Loop
            End While

            Me.Cursor = System.Windows.Forms.Cursors.Default

        End If

        If Not DLStatusOK(True) Then
            'this added to handle situation where no printer attached to pc.
            'special case.
        End If
        Exit Sub

' Any run-time error after On Error lands here and is shown with its number and description.
ErrHandler:
        MsgBox("Internal Try DownLoad Error: " & Err.Number & " " & Err.Description, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxHelp, "")
    End Sub
End Class
