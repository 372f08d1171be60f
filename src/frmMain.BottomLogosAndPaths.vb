' Handles the logo parts of the main form: choosing, previewing and tracking logo files for
' several slots, the conditional-graphic file and trigger controls, and a routine that copies an
' AXI file while cutting each tagged file reference down to its bare file name. Text-box edits
' drive most of the flow: each refreshes the file reference list, sets mbNotSaved, reloads the
' receipt preview and draws a thumbnail through ShowImageByFile, which converts the logo to a
' temporary bitmap in the startup folder. Check boxes enable a slot or clear it, and clearing a
' slot's text runs that slot's TextChanged handler again. The gbTBNoReentry flag is shared so that
' code-driven field changes do not write back into fcgItem or csgItem.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form
	
	'---------------------------------------------------------------------
	'    Routines that are related to AXI files.
	'---------------------------------------------------------------------
	Private Function StripPathsFromAXIFile(ByRef inFile As String, ByRef outFile As String) As Boolean
		
		'Strips out all the path references in a AXI file.
		' (this is to obfiscate an AXI file before sending)
		
        Dim outStream As Scripting.TextStream
		Dim newLine As String
        Dim inStream As Scripting.TextStream
        Dim objFile1, objFile2 As Object
        Dim i, j As Short
        Dim s1 As Short
        Dim nValue As Short
        Dim s2 As String
        Dim nDigit As Short
        StripPathsFromAXIFile = True

        ' OpenTextFile's third argument is the create flag, so a missing inFile is created empty
        ' and produces an empty outFile. Errors raised while opening reach the caller, because the
        ' handler below is set up only after both streams are open.
        objFile1 = VB.CreateObject("Scripting.FileSystemObject")
        inStream = objFile1.OpenTextFile(inFile, Scripting.IOMode.ForReading, True)
        objFile2 = VB.CreateObject("Scripting.FileSystemObject")
        outStream = objFile2.OpenTextFile(outFile, Scripting.IOMode.ForWriting, True)
		
		' Once this is active, any runtime error in the loop jumps to the close-up code. The
		' output written so far is kept, and the result stays as it was when the error happened.
		On Error GoTo SkipOutOfRangeLines
		
		Do While inStream.AtEndOfStream <> True
			newLine = inStream.ReadLine
			j = Len(newLine)
            ' An empty line skips the For loop, and the GoTo after it carries on with the next
            ' line. For a non-empty line, the first pass (i = 1) always leaves the loop, either at
            ' a tag or by copying the line.
            If j = 0 Then outStream.WriteLine("")
			For i = 1 To j
				
				If UCase(VB.Mid(newLine, i, 6)) = "[LOGO]" Then
					s1 = i + 6
					GoTo ReadLogoNumber
				ElseIf UCase(VB.Mid(newLine, i, 6)) = "[FILE]" Then
					s1 = i + 6
					GoTo ReadFileName
				ElseIf UCase(VB.Mid(newLine, i, 5)) = "[BMP]" Then
					s1 = i + 5
					GoTo ReadLogoNumber
				End If
				' No tag at the first character means the line is written unchanged and scanning
				' moves on at once, so tags later in the line are never looked at.
				outStream.WriteLine((newLine))
				GoTo Skip1
				
			Next i
			GoTo Skip1
			
ReadFileName: 
			' [FILE] lines skip spaces and tabs, then keep the tag and that whitespace and pass
			' the rest of the line through StripPath. "[FILE] C:\x\a.lgo" becomes "[FILE] a.lgo".
			i = s1
			Do While i <= j
                If VB.Mid(newLine, i, 1) = " " Or VB.Mid(newLine, i, 1) = vbTab Then
                    i = i + 1
                Else
                    Exit Do
                End If
            Loop
			
			s2 = VB.Left(newLine, i - 1) & StripPath(VB.Mid(newLine, i))
            outStream.WriteLine(s2)
			GoTo Skip1
			
ReadLogoNumber: 
			i = s1
			Do While i <= j
                If VB.Mid(newLine, i, 1) = " " Or VB.Mid(newLine, i, 1) = vbTab Then
                    i = i + 1
                Else
                    Exit Do
                End If
            Loop
			
			nValue = 0
			' Reads hex digits until HexVal returns -1 or the line ends, accumulating in base 16.
			' Digit values 1 then 10 give 1*16+10 = 26. The check stops at the first digit that
			' pushes the value past 255, which leaves i on that digit.
			Do While i <= j
				nDigit = HexVal(VB.Mid(newLine, i, 1))
				If nDigit = -1 Then Exit Do
				nValue = nValue * 16 + nDigit
				If nValue > 255 Then
					StripPathsFromAXIFile = False
					Exit Do
				End If
				i = i + 1
			Loop
			
			' Only spaces are skipped after the number; a tab here is treated as the start of the
			' path. For "[LOGO] 1A C:\l\a.lgo" i ends at 11, so the line written is "[LOGO] 1A " &
			' "a.lgo".
			Do While i <= j
				If VB.Mid(newLine, i, 1) = " " Then
					i = i + 1
				Else
					Exit Do
				End If
			Loop
			
			' When the value went past 255, the line is still written, with everything from the
			' stopping digit onward passed through StripPath.
			s2 = VB.Left(newLine, i - 1) & StripPath(VB.Mid(newLine, i))
            outStream.WriteLine(s2)
			
Skip1: 
		Loop 
' Normal completion also falls through here, so both streams are closed on every path once they
' have been opened.
SkipOutOfRangeLines: 
        outStream.Close()
        inStream.Close()
		objFile1 = Nothing
		objFile2 = Nothing
		
	End Function
	
	''' <summary>
	''' Returns the text after the last backslash or slash, or the whole string if there is none.
	''' For example "C:\a\b.lgo" gives "b.lgo", "/a/b.lgo" gives "b.lgo", and "C:\a\" gives "".
	''' </summary>
	Private Function StripPath(ByRef s As String) As String
		
        Dim tmpM5 As Short
		Dim count As Short
		Dim char1 As String
		' Starts with the whole string so that input with no separator comes back unchanged.
		char1 = s
		
		count = Len(s)
		' Scanning from the end finds the last separator, so mixed "\" and "/" paths still give
		' only the final name.
		For tmpM5 = count To 1 Step -1
			If VB.Mid(s, tmpM5, 1) = "\" Or VB.Mid(s, tmpM5, 1) = "/" Then
				char1 = VB.Mid(s, tmpM5 + 1)
				Exit For
			End If
		Next tmpM5
		
        Return (char1)
		
	End Function
	
	Private Sub tbWMFile_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbWMFile.Enter
		
		' Selecting all the text on focus means typing replaces the current file name instead of
		' adding to it.
		tbWMFile.SelectionStart = 0
		tbWMFile.SelectionLength = Len(tbWMFile.Text)
		
	End Sub
	
	Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
		
		' The timer turns itself off on its first tick, so each time it is enabled it fires only
		' once.
		Timer1.Enabled = False
		
	End Sub
	
	Function NeedToSaveAXI() As Boolean
		'If the FCG dialog calls "Settings..." it knows if the AXI
		' file needs to be saved or not.  This is a stand in function
		' that allows the FCG dialog to call this form as if it were
		' the frmFCGEditor.
		
		If mbUserAdditionsChanged Then
			' The user-additions flag is folded into mbNotSaved, which stays set after this call
			' even if mbUserAdditionsChanged is later cleared.
			mbNotSaved = True
		End If
		
		NeedToSaveAXI = mbNotSaved
		
	End Function
	
	Private Sub Type3Enable(ByRef blnOn As Boolean)
		
		If blnOn Then
			fraTrigThree.Enabled = True
			chkCSGBold.Enabled = True
			chkCSGUnderline.Enabled = True
			chkCSGItalic.Enabled = True
			chkCSGCompressed.Enabled = True
			chkCSG2xHigh.Enabled = True
			chkCSG2xWide.Enabled = True
			chkCSGReverse.Enabled = True
		Else
			' When the type 3 controls are turned off while the trigger text is "Attribute
			' Trigger", that trigger is cleared. Only that exact text is cleared; other triggers
			' are left as they are.
			If fraTrigThree.Enabled And tbCSGTrigger.Text = "Attribute Trigger" Then
				If gbTBNoReentry = False Then
					' The flag is raised around the clear so that a change handler testing it (as
					' tbFCGFile_TextChanged does for fcgItem) skips its own write-back, and
					' csgItem is updated here directly. An empty or non-numeric index gives Val =
					' 0, so item 0 is used.
					gbTBNoReentry = True
					tbCSGTrigger.Text = ""
					csgItem(CInt(Val(tbCSGIndex.Text))).trigger = ""
					gbTBNoReentry = False
				Else
					' If the flag is already raised, some outer code is already filling fields, so
					' only the text box is cleared and csgItem is left for that code.
					tbCSGTrigger.Text = ""
				End If
			End If
			fraTrigThree.Enabled = False
			chkCSGBold.Enabled = False
			chkCSGUnderline.Enabled = False
			chkCSGItalic.Enabled = False
			chkCSGCompressed.Enabled = False
			chkCSG2xHigh.Enabled = False
			chkCSG2xWide.Enabled = False
			chkCSGReverse.Enabled = False
			' The attribute boxes are unchecked as well as disabled, so no attribute stays
			' selected while it cannot be edited.
			chkCSGBold.CheckState = System.Windows.Forms.CheckState.Unchecked
			chkCSGUnderline.CheckState = System.Windows.Forms.CheckState.Unchecked
			chkCSGItalic.CheckState = System.Windows.Forms.CheckState.Unchecked
			chkCSGCompressed.CheckState = System.Windows.Forms.CheckState.Unchecked
			chkCSG2xHigh.CheckState = System.Windows.Forms.CheckState.Unchecked
			chkCSG2xWide.CheckState = System.Windows.Forms.CheckState.Unchecked
			chkCSGReverse.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
		
	End Sub
	
	' This code writes a lgo to a bmp and opens it in the named
	' image box.  Will set the X and Y size in twips.
	Public Sub ShowImageByFile(ByRef imBL1 As System.Windows.Forms.PictureBox, ByRef lgoFile As String, ByVal X As Short, ByVal Y As Short, ByVal tmpFile As String)

        Dim appPath As String
        appPath = System.Windows.Forms.Application.StartupPath

        ' The box is hidden and set back to Normal while it is rebuilt, so a partly sized image is
        ' never shown. If the conversion fails, it stays hidden with no image.
        imBL1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        imBL1.Visible = False

        ' Image.FromFile keeps its file open, so the old image is disposed first. That releases
        ' the temporary bitmap so MakeBmpFromLgo can overwrite the same file.
        If imBL1.Image IsNot Nothing Then
            imBL1.Image.Dispose()
            imBL1.Image = Nothing
        End If

        ' A return of 0 is the only result that loads and shows the bitmap. Each caller passes its
        ' own temporary name, so previews do not overwrite one another.
        If 0 = MakeBmpFromLgo(lgoFile, appPath & "\" & tmpFile) Then
            imBL1.Image = Image.FromFile(appPath & "\" & tmpFile)
            imBL1.Height = VB6.TwipsToPixelsY(Y)
            imBL1.Width = VB6.TwipsToPixelsX(X)

            Dim pbRatio As Double
            Dim imRatio As Double

            ' pbRatio and imRatio are height over width. With X=1950 and Y=720 twips, pbRatio is
            ' about 0.37. For a 100x50 image, imRatio 0.5 is larger, so the width becomes 720/0.5
            ' = 1440 twips. For a 300x50 image, imRatio is about 0.17, so the height becomes
            ' 1950*0.17, about 325 twips. Either way the box keeps the image's proportions inside
            ' X by Y.
            pbRatio = VB6.PixelsToTwipsY(imBL1.Height) / VB6.PixelsToTwipsX(imBL1.Width)
            imRatio = imBL1.Image.Height / imBL1.Image.Width

            If pbRatio > imRatio Then
                imBL1.Height = VB6.TwipsToPixelsY(X * imRatio) 'recalc height
            Else
                imBL1.Width = VB6.TwipsToPixelsX(Y / imRatio) 'recalc width
            End If

            imBL1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
            imBL1.Visible = True
        End If

    End Sub
	
	Private Sub btnConvertLogoTab2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConvertLogoTab2.Click
		' Any error from LaunchLogoEZ is swallowed; the label ends the handler without a message.
		On Error GoTo NoLogoEz
		LaunchLogoEZ()
NoLogoEz: 
	End Sub
	
	Private Sub cmdLegacyAdvancedTab2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLegacyAdvancedTab2.Click
		' The options dialog is modal, and the form is marked unsaved after it closes whether or
		' not anything in it changed.
		frmLCOptions.DefInstance.ShowDialog()
		mbNotSaved = True
	End Sub
	
	Private Sub btnConvertLogoTab3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConvertLogoTab3.Click
		On Error GoTo NoLogoEzOnTabThree
		LaunchLogoEZ()
NoLogoEzOnTabThree: 
	End Sub
	
	Private Sub cmdLegacyAdvancedTab3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLegacyAdvancedTab3.Click
		frmLCOptions.DefInstance.ShowDialog()
		mbNotSaved = True
	End Sub
	
	Private Sub tbTLFile_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbTLFile.TextChanged
		
		UpdateFileReferenceList()
		mbNotSaved = True
		
		' An empty name hides the preview and skips the conversion; only a non-empty name reloads
		' the receipt preview and redraws the thumbnail.
		If tbTLFile.Text <> "" Then
			frmReceiptPreview.DefInstance.Form_Reload_Preview()
			ShowImageByFile(imTL, tbTLFile.Text, 2145, 765, "imTL.bmp")
			imTL.Visible = True
		Else
			imTL.Visible = False
		End If
		
	End Sub
	
	Private Sub tbWMFile_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbWMFile.TextChanged
		
		UpdateFileReferenceList()
		mbNotSaved = True
		
		If tbWMFile.Text <> "" Then
			frmReceiptPreview.DefInstance.Form_Reload_Preview()
			ShowImageByFile(imWM, tbWMFile.Text, 2265, 780, "imWM.bmp")
			imWM.Visible = True
		Else
			imWM.Visible = False
		End If
		
	End Sub
	
	Private Sub tbRLFile_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbRLFile.TextChanged
		
		UpdateFileReferenceList()
		mbNotSaved = True
		
		If tbRLFile.Text <> "" Then
			frmReceiptPreview.DefInstance.Form_Reload_Preview()
			ShowImageByFile(imRL, tbRLFile.Text, 2145, 765, "imRL.bmp")
			imRL.Visible = True
		Else
			imRL.Visible = False
		End If
		
	End Sub
	
	''' <summary>
	''' The ten bottom-logo browse buttons pass the same first two arguments to GetxxFile and differ
	''' only in which text box receives the chosen file.
	''' </summary>
	Private Sub cmdGetBLFile0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetBLFile0.Click
		
		GetxxFile("BottomLogoDir", "Open a Bottom Logo File", tbBLFile0)

    End Sub
	
	Private Sub cmdGetBLFile1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetBLFile1.Click
		
		GetxxFile("BottomLogoDir", "Open a Bottom Logo File", tbBLFile1)

    End Sub
	
	Private Sub cmdGetBLFile2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetBLFile2.Click
		
		GetxxFile("BottomLogoDir", "Open a Bottom Logo File", tbBLFile2)

    End Sub
	
	Private Sub cmdGetBLFile3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetBLFile3.Click
		
		GetxxFile("BottomLogoDir", "Open a Bottom Logo File", tbBLFile3)

    End Sub
	
	Private Sub cmdGetBLFile4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetBLFile4.Click
		
		GetxxFile("BottomLogoDir", "Open a Bottom Logo File", tbBLFile4)

    End Sub
	
	Private Sub cmdGetBLFile5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetBLFile5.Click
		
		GetxxFile("BottomLogoDir", "Open a Bottom Logo File", tbBLFile5)

    End Sub
	
	Private Sub cmdGetBLFile6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetBLFile6.Click
		
		GetxxFile("BottomLogoDir", "Open a Bottom Logo File", tbBLFile6)

    End Sub
	
	Private Sub cmdGetBLFile7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetBLFile7.Click
		
		GetxxFile("BottomLogoDir", "Open a Bottom Logo File", tbBLFile7)

    End Sub
	
	Private Sub cmdGetBLFile8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetBLFile8.Click
		
		GetxxFile("BottomLogoDir", "Open a Bottom Logo File", tbBLFile8)

    End Sub
	
	Private Sub cmdGetBLFile9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetBLFile9.Click
		
		GetxxFile("BottomLogoDir", "Open a Bottom Logo File", tbBLFile9)

    End Sub
	
	''' <summary>
	''' Unlike the other logo boxes above, the bottom-logo handlers do not check for empty text.
	''' They always call ShowImageByFile and then make the box visible, which overrides the hiding
	''' ShowImageByFile does when conversion fails.
	''' </summary>
	Private Sub tbBLFile0_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbBLFile0.TextChanged
		
		UpdateFileReferenceList()
		mbNotSaved = True
		frmReceiptPreview.DefInstance.Form_Reload_Preview()
		ShowImageByFile(imBL0, tbBLFile0.Text, 1950, 720, "imBL0.bmp")
		imBL0.Visible = True
		
	End Sub
	
	Private Sub tbBLFile1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbBLFile1.TextChanged
		
		UpdateFileReferenceList()
		mbNotSaved = True
		frmReceiptPreview.DefInstance.Form_Reload_Preview()
		ShowImageByFile(imBL1, tbBLFile1.Text, 1950, 720, "imBL1.bmp")
		imBL1.Visible = True
		
	End Sub
	
	Private Sub tbBLFile2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbBLFile2.TextChanged
		
		UpdateFileReferenceList()
		mbNotSaved = True
		frmReceiptPreview.DefInstance.Form_Reload_Preview()
		ShowImageByFile(imBL2, tbBLFile2.Text, 1950, 720, "imBL2.bmp")
		imBL2.Visible = True
		
	End Sub
	
	Private Sub tbBLFile3_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbBLFile3.TextChanged
		
		UpdateFileReferenceList()
		mbNotSaved = True
		frmReceiptPreview.DefInstance.Form_Reload_Preview()
		ShowImageByFile(imBL3, tbBLFile3.Text, 1950, 720, "imBL3.bmp")
		imBL3.Visible = True
		
	End Sub
	
	Private Sub tbBLFile4_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbBLFile4.TextChanged
		
		UpdateFileReferenceList()
		mbNotSaved = True
		frmReceiptPreview.DefInstance.Form_Reload_Preview()
		ShowImageByFile(imBL4, tbBLFile4.Text, 1950, 720, "imBL4.bmp")
		imBL4.Visible = True
		
	End Sub
	
	Private Sub tbBLFile5_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbBLFile5.TextChanged
		
		UpdateFileReferenceList()
		mbNotSaved = True
		frmReceiptPreview.DefInstance.Form_Reload_Preview()
		ShowImageByFile(imBL5, tbBLFile5.Text, 1950, 720, "imBL5.bmp")
		imBL5.Visible = True
		
	End Sub
	
	Private Sub tbBLFile6_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbBLFile6.TextChanged
		
		UpdateFileReferenceList()
		mbNotSaved = True
		frmReceiptPreview.DefInstance.Form_Reload_Preview()
		ShowImageByFile(imBL6, tbBLFile6.Text, 1950, 720, "imBL6.bmp")
		imBL6.Visible = True
		
	End Sub
	
	Private Sub tbBLFile7_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbBLFile7.TextChanged
		
		UpdateFileReferenceList()
		mbNotSaved = True
		frmReceiptPreview.DefInstance.Form_Reload_Preview()
		ShowImageByFile(imBL7, tbBLFile7.Text, 1950, 720, "imBL7.bmp")
		imBL7.Visible = True
		
	End Sub
	
	Private Sub tbBLFile8_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbBLFile8.TextChanged
		
		UpdateFileReferenceList()
		mbNotSaved = True
		frmReceiptPreview.DefInstance.Form_Reload_Preview()
		ShowImageByFile(imBL8, tbBLFile8.Text, 1950, 720, "imBL8.bmp")
		imBL8.Visible = True
		
	End Sub
	
	Private Sub tbBLFile9_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbBLFile9.TextChanged
		
		UpdateFileReferenceList()
		mbNotSaved = True
		frmReceiptPreview.DefInstance.Form_Reload_Preview()
		ShowImageByFile(imBL9, tbBLFile9.Text, 1950, 720, "imBL9.bmp")
		imBL9.Visible = True
		
	End Sub
	
	Private Sub chkBL0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBL0.CheckedChanged
		
		If chkBL0.Checked Then
			tbBLFile0.Enabled = True
			cmdGetBLFile0.Enabled = True
			' Enabling any slot writes the same BL_PARAM_S and BL_PARAM_P values into the single
			' shared bottomLogoRecord.
			bottomLogoRecord.s = BL_PARAM_S
			bottomLogoRecord.p = BL_PARAM_P
		Else
			' Clearing the text first fires tbBLFile0_TextChanged, which marks the form unsaved
			' and sets imBL0 visible. Hiding imBL0 on the next line has to come after the clear,
			' or the handler would show the box again.
			tbBLFile0.Text = ""
			imBL0.Visible = False
			tbBLFile0.Enabled = False
			cmdGetBLFile0.Enabled = False
			frmReceiptPreview.DefInstance.Form_Reload_Preview()
		End If
		' The reference list is refreshed in both branches, so it always matches the slot's new
		' enabled state.
		UpdateFileReferenceList()
		
	End Sub
	
	Private Sub chkBL1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBL1.CheckedChanged
		
		If chkBL1.Checked Then
			tbBLFile1.Enabled = True
			cmdGetBLFile1.Enabled = True
			bottomLogoRecord.s = BL_PARAM_S
			bottomLogoRecord.p = BL_PARAM_P
		Else
			tbBLFile1.Text = ""
			imBL1.Visible = False
			tbBLFile1.Enabled = False
			cmdGetBLFile1.Enabled = False
			frmReceiptPreview.DefInstance.Form_Reload_Preview()
		End If
		UpdateFileReferenceList()
		
	End Sub
	
	Private Sub chkBL2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBL2.CheckedChanged
		
		If chkBL2.Checked Then
			tbBLFile2.Enabled = True
			cmdGetBLFile2.Enabled = True
			bottomLogoRecord.s = BL_PARAM_S
			bottomLogoRecord.p = BL_PARAM_P
		Else
			tbBLFile2.Text = ""
			imBL2.Visible = False
			tbBLFile2.Enabled = False
			cmdGetBLFile2.Enabled = False
			frmReceiptPreview.DefInstance.Form_Reload_Preview()
		End If
		UpdateFileReferenceList()
		
	End Sub
	
	Private Sub chkBL3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBL3.CheckedChanged
		
		If chkBL3.Checked Then
			tbBLFile3.Enabled = True
			cmdGetBLFile3.Enabled = True
			bottomLogoRecord.s = BL_PARAM_S
			bottomLogoRecord.p = BL_PARAM_P
		Else
			tbBLFile3.Text = ""
			imBL3.Visible = False
			tbBLFile3.Enabled = False
			cmdGetBLFile3.Enabled = False
			frmReceiptPreview.DefInstance.Form_Reload_Preview()
		End If
		UpdateFileReferenceList()
		
	End Sub
	
	Private Sub chkBL4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBL4.CheckedChanged
		
		If chkBL4.Checked Then
			tbBLFile4.Enabled = True
			cmdGetBLFile4.Enabled = True
			bottomLogoRecord.s = BL_PARAM_S
			bottomLogoRecord.p = BL_PARAM_P
		Else
			tbBLFile4.Text = ""
			imBL4.Visible = False
			tbBLFile4.Enabled = False
			cmdGetBLFile4.Enabled = False
			frmReceiptPreview.DefInstance.Form_Reload_Preview()
		End If
		UpdateFileReferenceList()
		
	End Sub
	
	Private Sub chkBL5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBL5.CheckedChanged
		
		If chkBL5.Checked Then
			tbBLFile5.Enabled = True
			cmdGetBLFile5.Enabled = True
			bottomLogoRecord.s = BL_PARAM_S
			bottomLogoRecord.p = BL_PARAM_P
		Else
			tbBLFile5.Text = ""
			imBL5.Visible = False
			tbBLFile5.Enabled = False
			cmdGetBLFile5.Enabled = False
			frmReceiptPreview.DefInstance.Form_Reload_Preview()
		End If
		UpdateFileReferenceList()
		
	End Sub
	
	Private Sub chkBL6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBL6.CheckedChanged
		
		If chkBL6.Checked Then
			tbBLFile6.Enabled = True
			cmdGetBLFile6.Enabled = True
			bottomLogoRecord.s = BL_PARAM_S
			bottomLogoRecord.p = BL_PARAM_P
		Else
			tbBLFile6.Text = ""
			imBL6.Visible = False
			tbBLFile6.Enabled = False
			cmdGetBLFile6.Enabled = False
			frmReceiptPreview.DefInstance.Form_Reload_Preview()
		End If
		UpdateFileReferenceList()
		
	End Sub
	
	Private Sub chkBL7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBL7.CheckedChanged
		
		If chkBL7.Checked Then
			tbBLFile7.Enabled = True
			cmdGetBLFile7.Enabled = True
			bottomLogoRecord.s = BL_PARAM_S
			bottomLogoRecord.p = BL_PARAM_P
		Else
			tbBLFile7.Text = ""
			imBL7.Visible = False
			tbBLFile7.Enabled = False
			cmdGetBLFile7.Enabled = False
			frmReceiptPreview.DefInstance.Form_Reload_Preview()
		End If
		UpdateFileReferenceList()
		
	End Sub
	
	Private Sub chkBL8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBL8.CheckedChanged
		
		If chkBL8.Checked Then
			tbBLFile8.Enabled = True
			cmdGetBLFile8.Enabled = True
			bottomLogoRecord.s = BL_PARAM_S
			bottomLogoRecord.p = BL_PARAM_P
		Else
			tbBLFile8.Text = ""
			imBL8.Visible = False
			tbBLFile8.Enabled = False
			cmdGetBLFile8.Enabled = False
			frmReceiptPreview.DefInstance.Form_Reload_Preview()
		End If
		UpdateFileReferenceList()
		
	End Sub
	
	Private Sub chkBL9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBL9.CheckedChanged
		
		If chkBL9.Checked Then
			tbBLFile9.Enabled = True
			cmdGetBLFile9.Enabled = True
			bottomLogoRecord.s = BL_PARAM_S
			bottomLogoRecord.p = BL_PARAM_P
		Else
			tbBLFile9.Text = ""
			imBL9.Visible = False
			tbBLFile9.Enabled = False
			cmdGetBLFile9.Enabled = False
			frmReceiptPreview.DefInstance.Form_Reload_Preview()
		End If
		UpdateFileReferenceList()
		
	End Sub
	
	Private Sub _SSTab1_TabPage11_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles _SSTab1_TabPage11.Leave
		' Leaving this tab page rebuilds the FCG object from the fields; its return value is
		' ignored here.
		BuildFCGObject()
	End Sub
	
	Private Sub cmdGetFCGFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetFCGFile.Click
		
		GetxxFile("CGLogoDir", "Open a Conditional Graphic Logo File", tbFCGFile)

    End Sub
	
	Private Sub tbFCGFile_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbFCGFile.Enter
		
		tbFCGFile.SelectionStart = 0
		tbFCGFile.SelectionLength = Len(tbFCGFile.Text)
		
	End Sub
	
	Private Sub tbFCGFile_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbFCGFile.TextChanged
		
		UpdateFileReferenceList()
		mbNotSaved = True
		' The thumbnail is redrawn even while fields are being filled by code, so the preview
		' follows the text in every case.
		ShowImageByFile(imFCG, (tbFCGFile.Text), 1692, 732, "FCG.bmp")
		' The item write-back is skipped while gbTBNoReentry is set, so loading an item into the
		' fields does not copy the text back into fcgItem. An empty index gives Val = 0, so the
		' name goes to item 0.
		If gbTBNoReentry Then Exit Sub
		fcgItem(CInt(Val(tbFCGIndex.Text))).FileName = tbFCGFile.Text
		'Entering a file name is definitely a change
		mbNotSaved = True
		
	End Sub
	
	Private Sub cmdPrevFCGTrig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrevFCGTrig.Click
        ' The index moves only if the current fields build successfully; otherwise the user stays
        ' on the current item.
        If BuildFCGObject() Then
            ' An empty index, or one at or below FCG_INDEX_MIN, is set to FCG_INDEX_MIN; any other
            ' value goes down by one, so "5" becomes "4". Format with an empty pattern writes the
            ' number as plain text.
            If tbFCGIndex.Text = "" Then
                tbFCGIndex.Text = VB6.Format(FCG_INDEX_MIN, "")
            ElseIf Val(tbFCGIndex.Text) <= FCG_INDEX_MIN Then
                tbFCGIndex.Text = VB6.Format(FCG_INDEX_MIN, "")
            Else
                tbFCGIndex.Text = VB6.Format(Val(tbFCGIndex.Text) - 1, "")
            End If

            ' File change so need to save
            mbNotSaved = True

            ' The fields are reloaded for the new index before mbSkipChangeCode is cleared, so
            ' change handlers that test that flag act on the user's later edits and not on this
            ' reload.
            UpdateFCGFields()
            mbSkipChangeCode = False
        End If
	End Sub
End Class
