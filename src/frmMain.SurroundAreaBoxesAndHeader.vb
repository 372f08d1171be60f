' Edits the Data Surround Area box (height, start and width) of the csgItem entry picked by the
' number in tbCSGIndex, draws a logo file into a PictureBox, and writes fixed sections of a
' download script. Each box's TextChanged handler copies the parsed value into the item and sets
' mbNotSaved, unless gbTBNoReentry is set. Each Leave handler copies the value again and checks
' its range, using a larger upper limit for start and width when frmCSG's Compressed box is
' checked. A value in range refreshes frmCSG's sample receipt; a value out of range is reset,
' reported, and focus goes back to the box on its tab. The three writer functions add script lines
' to a StreamWriter the caller has opened, and return False after showing a message if a write
' fails.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports System.Diagnostics
Imports System.IO

Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form
	' Purpose: Form to define a ReceiptWare font

'NEVER NEVER NEVER use delimiters or tabs in your logos.

    ' Form level scalars

    Public Sub tbTHeight_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbTHeight.TextChanged

        ' While gbTBNoReentry is set, text changes are not copied into the item, so the model and
        ' the unsaved flag stay as they are.
        If gbTBNoReentry Then
        Else
            ' Val reads the leading number of the text, so "12x" gives 12 and "" gives 0;
            ' tbCSGIndex is parsed the same way on every access to pick the item.
            csgItem(Val(tbCSGIndex.Text)).DSABox.Height = Val(tbTHeight.Text)
            mbNotSaved = True
        End If

    End Sub
    ''' <summary>
    ''' Selecting all the text on entry lets the next keystroke replace the whole value.
    ''' </summary>
    Private Sub tbTHeight_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbTHeight.Enter
        'UPGRADE_WARNING: Windows.Forms.TextBoxBase.SelectionStart has a new behavior. Click for more: 'ms-help://MS.VSCC/commoner/redir/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAAA3A30F51"'
        tbTHeight.SelectionStart = 0
        tbTHeight.SelectionLength = Len(tbTHeight.Text)
    End Sub
    Private Sub tbTHeight_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbTHeight.Leave

        If gbTBNoReentry Then
            ' do nothing, exit from found reentrant call
        Else
            ' The value is copied again on leave so the check below sees the final text even if
            ' TextChanged skipped it.
            csgItem(Val(tbCSGIndex.Text)).DSABox.Height = Val(tbTHeight.Text)

            ' Or evaluates every operand. The empty-text test rejects a blank box even if 0 would
            ' be in range, because Val("") is 0.
            If csgItem(Val(tbCSGIndex.Text)).DSABox.Height < CSG_DSA_HEIGHT_MIN Or csgItem(Val(tbCSGIndex.Text)).DSABox.Height > CSG_DSA_HEIGHT_MAX Or tbTHeight.Text = "" Then
                csgItem(Val(tbCSGIndex.Text)).DSABox.Height = CSG_DSA_HEIGHT_MIN
                ' Setting Text raises TextChanged, which writes the minimum into the item again
                ' and marks the form unsaved, unless the reentry flag is set.
                tbTHeight.Text = VB6.Format(CSG_DSA_HEIGHT_MIN, "")
                MsgBox("Invalid Height parameter for the Data Surround Area." & vbCrLf & "The allowed range is " & VB6.Format(CSG_DSA_HEIGHT_MIN, "") & " to " & VB6.Format(CSG_DSA_HEIGHT_MAX, ""), MsgBoxStyle.Exclamation Or MsgBoxStyle.MsgBoxHelp, "")
            Else
                'Then validate that the height is buisness deluxe
                frmCSG.DefInstance.ProcessSampleReceipt_Public()
                ' A valid value only refreshes the preview; leaving here skips the tab switch and
                ' refocus below.
                Exit Sub
            End If

            'UPGRADE_ISSUE: Control SSTab1.Tab could not be resolved. Click for more: 'ms-help://MS.VSCC/commoner/redir/redirect.htm?keyword="243A0E51-FBA6-41A6-AF3C-4AF9646BBDE3"'
            SSTab1.SelectedTab = _SSTab1_TabPage6
            ' After a rejected value, the tab holding the box is brought forward and focus returns
            ' to the box, so the user sees the reset value.
            tbTHeight.Focus()
        End If

    End Sub

    Private Sub tbTLFile_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbTLFile.Enter
        'UPGRADE_WARNING: Windows.Forms.TextBoxBase.SelectionStart has a new behavior. Click for more: 'ms-help://MS.VSCC/commoner/redir/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAAA3A30F51"'
        tbTLFile.SelectionStart = 0
        tbTLFile.SelectionLength = Len(tbTLFile.Text)
    End Sub
    Public Sub tbTStart_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbTStart.TextChanged

        ' Hidden boxes are ignored, so text set on a box that is not shown does not change the
        ' item.
        If Not tbTStart.Visible Then Exit Sub

        If gbTBNoReentry Then
            Exit Sub
        End If

        csgItem(Val(tbCSGIndex.Text)).DSABox.Start = Val(tbTStart.Text)
        mbNotSaved = True

    End Sub

    Private Sub tbTStart_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbTStart.Enter
        'UPGRADE_WARNING: Windows.Forms.TextBoxBase.SelectionStart has a new behavior. Click for more: 'ms-help://MS.VSCC/commoner/redir/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAAA3A30F51"'
        tbTStart.SelectionStart = 0
        tbTStart.SelectionLength = Len(tbTStart.Text)
    End Sub
    Private Sub tbTStart_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbTStart.Leave
        If gbTBNoReentry Then
            ' do nothing, exit from found reentrant call
        Else
            csgItem(Val(tbCSGIndex.Text)).DSABox.Start = Val(tbTStart.Text)

            ''''''''''' For now, MUST be new widget to enable this
            Dim lLen As Short
            ' CheckState 1 is Checked; compressed pitch uses a different upper limit for the start
            ' position.
            If frmCSG.DefInstance.chkCompressed.CheckState = 1 Then
                lLen = CSG_DSA_START_MAX_CMP
            Else
                lLen = CSG_DSA_START_MAX_STD
            End If
            ' The range is CSG_DSA_START_MIN through lLen, so the same start can pass in one pitch
            ' and fail in the other.
            If csgItem(Val(tbCSGIndex.Text)).DSABox.Start < CSG_DSA_START_MIN Or csgItem(Val(tbCSGIndex.Text)).DSABox.Start > lLen Or tbTStart.Text = "" Then
                csgItem(Val(tbCSGIndex.Text)).DSABox.Start = CSG_DSA_START_MIN
                tbTStart.Text = VB6.Format(CSG_DSA_START_MIN, "")
                ' The message shows the limit in effect, so it changes with the Compressed
                ' setting.
                MsgBox("Invalid Start parameter for the Data Surround Area." & vbCrLf & "The allowed range is " & VB6.Format(CSG_DSA_START_MIN, "") & " to " & VB6.Format(lLen), MsgBoxStyle.Exclamation Or MsgBoxStyle.MsgBoxHelp, "")
            Else
                '''''''''''

                'Then validate that the Start is buisness deluxe
                frmCSG.DefInstance.ProcessSampleReceipt_Public()
                Exit Sub
            End If

            'UPGRADE_ISSUE: Control SSTab1.Tab could not be resolved. Click for more: 'ms-help://MS.VSCC/commoner/redir/redirect.htm?keyword="243A0E51-FBA6-41A6-AF3C-4AF9646BBDE3"'
            SSTab1.SelectedTab = _SSTab1_TabPage6
            tbTStart.Focus()
        End If
    End Sub
    Public Sub tbTWidth_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbTWidth.TextChanged

        If Not tbTWidth.Visible Then Exit Sub

        If gbTBNoReentry Then
            Exit Sub
        End If

        csgItem(Val(tbCSGIndex.Text)).DSABox.Width = Val(tbTWidth.Text)
        mbNotSaved = True

    End Sub

    Private Sub tbTWidth_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbTWidth.Enter
        'UPGRADE_WARNING: Windows.Forms.TextBoxBase.SelectionStart has a new behavior. Click for more: 'ms-help://MS.VSCC/commoner/redir/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAAA3A30F51"'
        tbTWidth.SelectionStart = 0
        tbTWidth.SelectionLength = Len(tbTWidth.Text)
    End Sub
    Private Sub tbTWidth_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbTWidth.Leave
        If gbTBNoReentry Then
            ' do nothing, exit from found reentrant call
        Else
            csgItem(Val(tbCSGIndex.Text)).DSABox.Width = Val(tbTWidth.Text)

            '''''''''''''''' For some formats, need to check some more
            Dim lLen As Short
            Dim lRealWidth As Short

            ' The check runs on the value already stored in the item, not on the text, except for
            ' the empty-text test.
            lRealWidth = csgItem(Val(tbCSGIndex.Text)).DSABox.Width
            If frmCSG.DefInstance.chkCompressed.CheckState = 1 Then
                lLen = CSG_DSA_WIDTH_MAX_CMP
            Else
                lLen = CSG_DSA_WIDTH_MAX_STD
            End If
            If lRealWidth < CSG_DSA_WIDTH_MIN Or lRealWidth > lLen Or tbTWidth.Text = "" Then
                ' A rejected width is set to the standard-pitch maximum, not to the minimum as
                ' start and height are.
                csgItem(Val(tbCSGIndex.Text)).DSABox.Width = CSG_DSA_WIDTH_MAX_STD
                tbTWidth.Text = VB6.Format(CSG_DSA_WIDTH_MAX_STD, "")
                MsgBox("Invalid Width parameter for the Data Surround Area." & vbCrLf & "The allowed range is " & VB6.Format(CSG_DSA_WIDTH_MIN, "") & " to " & VB6.Format(lLen) & " for the currently selected pitch.", MsgBoxStyle.Exclamation Or MsgBoxStyle.MsgBoxHelp, "")
            Else
                'Then validate that the Width is buisness deluxe
                frmCSG.DefInstance.ProcessSampleReceipt_Public()
                Exit Sub
            End If
            '''''''''''''''

            'UPGRADE_ISSUE: Control SSTab1.Tab could not be resolved. Click for more: 'ms-help://MS.VSCC/commoner/redir/redirect.htm?keyword="243A0E51-FBA6-41A6-AF3C-4AF9646BBDE3"'
            SSTab1.SelectedTab = _SSTab1_TabPage6
            tbTWidth.Focus()
        End If
    End Sub

    Private Sub tbUserCmds_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbUserCmds.TextChanged
        ' Both flags are set on any edit, so the user command text is marked changed even when it
        ' is typed back to its earlier value.
        mbUserAdditionsChanged = True
        mbNotSaved = True
    End Sub

    ''' <summary>
    ''' X and Y give the target box size in twips. The logo is turned into tmp.bmp in the startup
    ''' folder, loaded, and the box is shrunk along one side to the image's aspect ratio, so it
    ''' never grows past X by Y.
    ''' </summary>
    Public Sub ShowImage(ByRef im As System.Windows.Forms.PictureBox, ByRef lgoFile As String, ByVal X As Short, ByVal Y As Short)
        Dim AppPath As String = Application.StartupPath
        Dim ImageAspectW As Double
        Dim ImageAspectI As Double

        im.SizeMode = PictureBoxSizeMode.Normal ' This is the only way I can assert control
        ' The box stays hidden while it is resized and is shown again only when the image loads.
        im.Visible = False
        If im.Image IsNot Nothing Then
            ' Image.FromFile keeps its file open until the image is disposed, so the old image is
            ' released before tmp.bmp is written again.
            im.Image.Dispose()
            im.Image = Nothing
        End If
        'UPGRADE_WARNING: The results of this call could be different in Visual Basic.NET. Click for more: 'ms-help://MS.VSCC/commoner/redir/redirect.htm?keyword="214DCFAF-FA98-451C-9A94-279B63D34EE7"'
        If modImports.MakeBmpFromLgo(lgoFile, AppPath & "\tmp.bmp") = 0 Then
            ' This runs only when MakeBmpFromLgo returns 0; for any other result the box is left
            ' hidden and empty.
            im.Image = System.Drawing.Image.FromFile(AppPath & "\tmp.bmp")
            im.Height = VB6.TwipsToPixelsY(Y)
            im.Width = VB6.TwipsToPixelsX(X)
            ' ImageAspectW is the box's height over its width and ImageAspectI is the image's.
            ' Example: with X=2880 and Y=1440, ImageAspectW is 0.5. A 100x300 image (ratio 3)
            ' takes the Else branch and the width becomes 1440/3 = 480 twips. A 300x100 image
            ' (ratio about 0.333) sets the height to 2880 × 0.333, about 960 twips.
            ImageAspectW = VB6.PixelsToTwipsY(im.Height) / VB6.PixelsToTwipsX(im.Width)
            ImageAspectI = im.Image.Height / im.Image.Width
            If ImageAspectW > ImageAspectI Then
                im.Height = VB6.TwipsToPixelsY(X * ImageAspectI)
            Else
                im.Width = VB6.TwipsToPixelsX(Y / ImageAspectI)
            End If
            ' Stretching is safe once the box matches the image's ratio, because the image is
            ' scaled evenly.
            im.SizeMode = PictureBoxSizeMode.StretchImage
            im.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' The return value starts True, so reaching Exit Function means success. Any failed write
    ''' jumps to ErrHandler, which shows a message and returns False. The writer is not closed here.
    ''' </summary>
    Private Function WriteHeader(ByRef f As StreamWriter) As Boolean

        On Error GoTo ErrHandler
        WriteHeader = True
        f.WriteLine("' File: " & mAXIFile)
        ' The version shown is the major and minor file version of the running assembly.
        f.WriteLine("' ReceiptWare version: " & VB6.Format(FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).FileMajorPart, "") & "." & VB6.Format(FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).FileMinorPart, ""))
        ' DateString and TimeString give the current system date and time at the moment of
        ' writing.
        f.WriteLine("' Date: " & DateString)
        f.WriteLine("' Time: " & TimeString)
        f.WriteLine("")
        f.WriteLine("[MESSAGE] Welcome to the Download Utility!")
        f.WriteLine("[MESSAGE] This window will provide status of the download process")
        f.WriteLine("[MESSAGE] ")

        ' With Max Rate checked, the key line comes first, then both the printer and the download
        ' link switch to 115200. WriteRestoreBaudRate writes the matching Restore commands.
        If mnuMaxRate.Checked Then
            f.WriteLine(cBaudRateKey)
            f.WriteLine("[MESSAGE] Set baud rate to 115200")
            f.WriteLine("[PTR_BAUD] 115200")
            f.WriteLine("[DELAY] 100")
            f.WriteLine("[DL_BAUD] 115200")
            f.WriteLine("[DELAY] 10")
        End If

        ' The timeout line comes before the configuration and flash steps that follow, and each
        ' [HEX] command is separated by a [DELAY]; these lines are written as fixed text in this
        ' order.
        f.WriteLine("[TIMEOUT] 1200")
        f.WriteLine("[MESSAGE] Initialize ReceiptWare")
        f.WriteLine("[UTILITY] STAT CLEAR")
        f.WriteLine("' Clear all ReceiptWare configuration")
        f.WriteLine("[HEX] 1F 03 16 00")
        f.WriteLine("[DELAY] 1")
        f.WriteLine("[HEX] 1F 03 17 01 00 00")
        f.WriteLine("[DELAY] 1")
        f.WriteLine("[HEX] 1F 03 17 02 00 00")
        f.WriteLine("[DELAY] 1")
        f.WriteLine("[HEX] 1F 03 16 18")
        f.WriteLine("[DELAY] 1")
        f.WriteLine("' Erase flash memory and wait")
        f.WriteLine("[MESSAGE] Erase flash memory")
        f.WriteLine("[WAIT] RCVT(01) 1D 40 31")
        f.WriteLine("[MESSAGE] Waiting for printer to reset")
        f.WriteLine("[HEX] 1F 03 16 FF")
        f.WriteLine("[DELAY] 60")
        f.WriteLine("[MESSAGE] Script Complete")
        f.WriteLine("' Select flash memory")
        f.WriteLine("[HEX] 1D 22 01")
        ' The blank line ends the header so the caller's content starts on its own block.
        f.WriteLine("")

        Exit Function
ErrHandler:
        WriteHeader = False
        MsgBox("There was an error writing header information to the receipt format file.", MsgBoxStyle.Critical)

    End Function

    ''' <summary>
    ''' Same error pattern as WriteHeader: True unless a write raises. The [HEX] lines are built
    ''' from decimal byte values through Hex2.
    ''' </summary>
    Private Function WriteFooter(ByRef f As StreamWriter) As Boolean

        On Error GoTo ErrHandler
        WriteFooter = True
        f.WriteLine("' Restore the active logo to index 0")
        f.WriteLine("[HEX] " & Hex2(29) & " " & Hex2(35) & " " & Hex2(0))
        f.WriteLine("' Reset the printer")
        f.WriteLine("[MESSAGE] Resetting the printer...")
        f.WriteLine("[HEX] " & Hex2(29) & " " & Hex2(255))
        ' The long delay after the reset command comes before the final message.
        f.WriteLine("[DELAY] 200")
        f.WriteLine("[MESSAGE] End of file!")

        Exit Function
ErrHandler:
        WriteFooter = False
        MsgBox("There was an error writing footer information to the receipt format file.", MsgBoxStyle.Critical)

    End Function

    ''' <summary>
    ''' Unlike the other writers, the result is set to True only after the last line is written. A
    ''' failure shows a message and returns False.
    ''' </summary>
    Private Function WriteRestoreBaudRate(ByRef f As StreamWriter) As Boolean


        On Error GoTo ErrHandler
        WriteRestoreBaudRate = False

        f.WriteLine("[MESSAGE] Restoring Baud Rate")
        f.WriteLine("[PTR_BAUD] Restore")
        f.WriteLine("[DELAY] 100")
        f.WriteLine("[DL_BAUD] Restore")
        f.WriteLine("[DELAY] 10")
        f.WriteLine("[MESSAGE] Restore Complete")

        WriteRestoreBaudRate = True
        Exit Function
ErrHandler:
        MsgBox("There was an error writing the Set Max Baud Rate Information to the receipt format file.", MsgBoxStyle.Critical)
        WriteRestoreBaudRate = False

    End Function
End Class
