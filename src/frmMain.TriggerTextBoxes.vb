' Event handlers of the main form that keep the csgItem, lcItem and ntItem arrays in step with
' their text boxes, plus a routine that resets the whole form. An index box picks the array slot
' and is clamped to that array's range. The trigger and size boxes then write into the slot on
' each change, and the Leave handlers range-check sizes, reset bad values and send the user back
' to the tab page. gbTBNoReentry and mbSkipChangeCode let code fill the boxes without storing into
' the arrays, and mbNotSaved marks unsaved edits. Tab changes commit the User Additions text and
' show or close the preview and CSG forms.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form
	
	Private Sub SSTab1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SSTab1.SelectedIndexChanged
		' A Static local keeps its value between calls, so after the first call lastTab holds the
		' index saved at the end of the previous call. The first block therefore acts on the tab
		' being left, and the later blocks act on the one being entered.
		Static lastTab As Short = SSTab1.SelectedIndex
		
		If SSTab1.TabPages(lastTab).Text = "6. User Additions" Then
			' The User Additions text is parsed only when the user leaves that tab, and only if it
			' changed, so one edit session gives one ParseTextBox call.
			If mbUserAdditionsChanged Then
				ParseTextBox()
				mbNotSaved = True
				mbUserAdditionsChanged = False
			End If
		ElseIf SSTab1.TabPages(lastTab).Text = "4. Retail Conditional Graphics" Then
			UpdateFileReferenceList()
		ElseIf SSTab1.TabPages(lastTab).Text = "4. Financial Conditional Graphics" Then 
			UpdateFileReferenceList()
		ElseIf SSTab1.TabPages(lastTab).Text = "3. Conditional Surround Graphics" Then 
			frmCSG.DefInstance.Close()
		End If
		
		' The receipt preview form exists only while the Bottom Logos 6-10 tab is selected:
		' entering that tab shows and reloads it, and any other tab disposes it.
		If SSTab1.SelectedTab.Text = "1. Bottom Logos 6-10" Then
			frmReceiptPreview.DefInstance.Show()
			frmReceiptPreview.DefInstance.Form_Reload_Preview()
		Else
			frmReceiptPreview.DefInstance.Dispose()
		End If
		
		If SSTab1.SelectedTab.Text = "3. Conditional Surround Graphics" Then
			frmCSG.DefInstance.Show()
			' Focus goes to the trigger box if it is enabled, and to the start box otherwise.
			If tbCSGTrigger.Enabled Then
				tbCSGTrigger.Focus()
			Else
				tbGStart.Focus()
			End If
		End If
		
		' This must come last so the next call sees this tab as the one being left.
		lastTab = SSTab1.SelectedIndex
	End Sub
	Private Sub tbBEFile_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbBEFile.TextChanged
		Dim pos As Short
		Dim dir As String, p As Short
		p = VB.Len(tbBEFile.Text)
		' Scans backwards for the last backslash or slash. The stored directory keeps it, for
		' example "C:\logos\a.bmp" gives "C:\logos\".
		For pos = p To 1 Step -1
			If VB.Mid(tbBEFile.Text, pos, 1) = "\" Or VB.Mid(tbBEFile.Text, pos, 1) = "/" Then
				dir = VB.Mid(tbBEFile.Text, 1, pos)
				Exit For
			End If
		Next pos
		
		' This runs on every text change, so each edit rewrites the stored directory. A failed
		' save only shows a message and leaves the text box as typed.
		If Not SaveRegSettingOk(1, "NORNENIA\EasyR\Utility", "BECFileDir", dir) Then
			MsgBox("Unable to save file directory in registry")
		End If
	End Sub
	
	''' <summary>
	''' Selecting all text on entry lets typing replace the whole value; the other Enter handlers
	''' here do the same for their boxes.
	''' </summary>
	Private Sub tbBLFile_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		tbBLFile.SelectionStart = 0
		tbBLFile.SelectionLength = VB.Len(tbBLFile.Text)
	End Sub
	
	Private Sub tbCGFile_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbCGFile.Enter
		tbCGFile.SelectionStart = 0
		tbCGFile.SelectionLength = VB.Len(tbCGFile.Text)
	End Sub
	
	Private Sub tbCSGAuxTrigger_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbCSGAuxTrigger.Enter
		tbCSGAuxTrigger.SelectionStart = 0
		tbCSGAuxTrigger.SelectionLength = VB.Len(tbCSGAuxTrigger.Text)
	End Sub
	
	Private Sub tbCSGIndex_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbCSGIndex.TextChanged
		' mbSkipChangeCode lets code set the index without clamping or a field refresh. An empty
		' box is left alone so the user can clear it and type a new number.
		If mbSkipChangeCode Then Exit Sub
		
		If tbCSGIndex.Text = "" Then Exit Sub
		' Keeps the index within 16 to 121, the csgItem slots that ClearFields initialises. For
		' example, 5 becomes 16 and 200 becomes 121, and UpdateCSGFields then loads that slot into
		' the boxes.
		If Val(tbCSGIndex.Text) <= 16 Then
			tbCSGIndex.Text = VB6.Format(16, "")
		ElseIf Val(tbCSGIndex.Text) > 121 Then 
			tbCSGIndex.Text = VB6.Format(121, "")
		End If
		mbNotSaved = True
		UpdateCSGFields()
	End Sub
	
	Private Sub tbCSGTrigger_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbCSGTrigger.TextChanged
		' While the fields are being filled by code, only the sample receipt is rebuilt and
		' nothing is stored.
		If gbTBNoReentry Then
			frmCSG.DefInstance.MakeSampleReceipt()
		Else
			' A trigger longer than 23 characters is not stored, so csgItem keeps its last valid
			' trigger. The sample receipt is still redrawn below.
			If VB.Len(tbCSGTrigger.Text) > 23 Then
				MsgBox("The trigger can only be 1-" & VB6.Format(23, "") & " characters long.", MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxHelp, "")
			Else
				csgItem(Val(tbCSGIndex.Text)).trigger = VB.Left(tbCSGTrigger.Text, 23)
				mbNotSaved = True
			End If
			frmCSG.DefInstance.CallMakeSampleReceipt(True)
			mbNotSaved = True
		End If
	End Sub
	
	Private Sub tbCSGAuxTrigger_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbCSGAuxTrigger.TextChanged
		If gbTBNoReentry Then
			frmCSG.DefInstance.MakeSampleReceipt()
		Else
			If VB.Len(tbCSGAuxTrigger.Text) > 23 Then
				MsgBox("The trigger can only be 1-" & VB6.Format(23, "") & " characters long.", MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxHelp, "")
			Else
				csgItem(Val(tbCSGIndex.Text)).auxTrigger = VB.Left(tbCSGAuxTrigger.Text, 23)
				' The start position must fall inside the auxiliary trigger. For example, an
				' auxiliary trigger "ABC" with tbTStart at 5 sets tbTStart to 2, the last index of
				' the string. An empty auxiliary trigger leaves tbTStart unchanged.
				If VB.Len(tbCSGAuxTrigger.Text) > 0 And Val(tbTStart.Text) >= VB.Len(tbCSGAuxTrigger.Text) Then
					tbTStart.Text = VB6.Format(VB.Len(tbCSGAuxTrigger.Text) - 1, "")
				End If
				frmCSG.DefInstance.MakeSampleReceipt()
				frmCSG.DefInstance.ProcessSampleReceipt_Public()
				mbNotSaved = True
			End If
		End If
	End Sub
	
	Private Sub tbCSGTrigger_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbCSGTrigger.Enter
		tbCSGTrigger.SelectionStart = 0
		tbCSGTrigger.SelectionLength = VB.Len(tbCSGTrigger.Text)
	End Sub
	
	Private Sub tbGHeight_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbGHeight.TextChanged
		If gbTBNoReentry Then Exit Sub
		' Each keystroke stores the raw Val of the text, so an empty box stores 0. The range check
		' waits until the box loses focus.
		csgItem(Val(tbCSGIndex.Text)).csgBox.height = Val(tbGHeight.Text)
		mbNotSaved = True
	End Sub
	
	Private Sub tbGHeight_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbGHeight.Enter
		tbGHeight.SelectionStart = 0
		tbGHeight.SelectionLength = VB.Len(tbGHeight.Text)
	End Sub
	
	Private Sub tbGHeight_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbGHeight.Leave
		Dim graphicY As Short
		If gbTBNoReentry Then Exit Sub
		csgItem(Val(tbCSGIndex.Text)).csgBox.height = Val(tbGHeight.Text)
		
		graphicY = csgItem(Val(tbCSGIndex.Text)).csgBox.height
		' An empty box fails here too, since Val gives 0. The height is reset to the minimum, not
		' to a separate default, and then the message is shown.
		If graphicY < CSG_CSG_HEIGHT_MIN Or graphicY > CSG_CSG_HEIGHT_MAX Or tbGHeight.Text = "" Then
			csgItem(Val(tbCSGIndex.Text)).csgBox.height = CSG_CSG_HEIGHT_MIN
			tbGHeight.Text = VB6.Format(CSG_CSG_HEIGHT_MIN, "")
			MsgBox("Invalid Height parameter for the Surround Graphic." & vbCrLf & "The allowed range is " & VB6.Format(CSG_CSG_HEIGHT_MIN, "") & " to " & VB6.Format(CSG_CSG_HEIGHT_MAX, ""), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxHelp, "")
		Else
			frmCSG.DefInstance.ProcessSampleReceipt_Public()
			Exit Sub
		End If
		' After an invalid value the tab page is selected again and focus returns to the box, so
		' the user is kept on the bad field.
		SSTab1.SelectedTab = _SSTab1_TabPage6
		tbGHeight.Focus()
	End Sub
	
	Private Sub tbGStart_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbGStart.TextChanged
		If gbTBNoReentry Then Exit Sub
		csgItem(Val(tbCSGIndex.Text)).csgBox.start = Val(tbGStart.Text)
		mbNotSaved = True
	End Sub
	
	Private Sub tbGStart_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbGStart.Enter
		tbGStart.SelectionStart = 0
		tbGStart.SelectionLength = VB.Len(tbGStart.Text)
	End Sub
	
	Private Sub tbGStart_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbGStart.Leave
		Dim start2, graphicX As Short
		If gbTBNoReentry Then Exit Sub
		csgItem(Val(tbCSGIndex.Text)).csgBox.start = Val(tbGStart.Text)
		
		' The allowed maximum depends on the compressed setting in frmCSG, so the same start value
		' can pass or fail depending on that check box.
		If frmCSG.DefInstance.chkCompressed.CheckState = System.Windows.Forms.CheckState.Checked Then
			start2 = CSG_CSG_START_MAX_CMP
		Else
			start2 = CSG_CSG_START_MAX_STD
		End If
		graphicX = csgItem(Val(tbCSGIndex.Text)).csgBox.start
		' An out-of-range or empty start resets to CSG_CSG_START_DEF. The message reports the
		' range for the current compressed setting.
		If graphicX < CSG_CSG_START_MIN Or graphicX > start2 Or tbGStart.Text = "" Then
			csgItem(Val(tbCSGIndex.Text)).csgBox.start = CSG_CSG_START_DEF
			tbGStart.Text = VB6.Format(CSG_CSG_START_DEF, "")
			MsgBox("Invalid Start parameter for the Surround Graphic." & vbCrLf & "The allowed range is " & VB6.Format(CSG_CSG_START_MIN, "") & " to " & VB6.Format(start2, ""), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxHelp, "")
		Else
			frmCSG.DefInstance.ProcessSampleReceipt_Public()
			Exit Sub
		End If
		SSTab1.SelectedTab = _SSTab1_TabPage6
		tbGStart.Focus()
	End Sub
	
	Sub tbGWidth_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbGWidth.TextChanged
		If gbTBNoReentry Then Exit Sub
		csgItem(Val(tbCSGIndex.Text)).csgBox.width = Val(tbGWidth.Text)
		mbNotSaved = True
	End Sub
	
	Private Sub tbGWidth_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbGWidth.Enter
		tbGWidth.SelectionStart = 0
		tbGWidth.SelectionLength = VB.Len(tbGWidth.Text)
	End Sub
	
	Private Sub tbGWidth_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbGWidth.Leave
		Dim width2, graphicZ As Short
		If gbTBNoReentry Then Exit Sub
		csgItem(Val(tbCSGIndex.Text)).csgBox.width = Val(tbGWidth.Text)
		
		' The width limit follows the same compressed rule as the start. A bad width resets to
		' CSG_CSG_WIDTH_DEF, and a valid one redraws the sample receipt.
		If frmCSG.DefInstance.chkCompressed.CheckState = System.Windows.Forms.CheckState.Checked Then
			width2 = CSG_CSG_WIDTH_MAX_CMP
		Else
			width2 = CSG_CSG_WIDTH_MAX_STD
		End If
		graphicZ = csgItem(Val(tbCSGIndex.Text)).csgBox.width
		If graphicZ < CSG_CSG_WIDTH_MIN Or graphicZ > width2 Or tbGWidth.Text = "" Then
			csgItem(Val(tbCSGIndex.Text)).csgBox.width = CSG_CSG_WIDTH_DEF
			tbGWidth.Text = VB6.Format(CSG_CSG_WIDTH_DEF, "")
			MsgBox("Invalid Width parameter for the Surround Graphic." & vbCrLf & "The allowed range is " & VB6.Format(CSG_CSG_WIDTH_MIN, "") & " to " & VB6.Format(width2, "") & " for the currently selected pitch.", MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxHelp, "")
		Else
			frmCSG.DefInstance.ProcessSampleReceipt_Public()
			Exit Sub
		End If
		SSTab1.SelectedTab = _SSTab1_TabPage6
		tbGWidth.Focus()
	End Sub
	
	Private Sub tbLCIndex_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbLCIndex.TextChanged
		If mbSkipChangeCode Then Exit Sub
		
		If tbLCIndex.Text = "" Then Exit Sub
		' Keeps the index within 192 to 255, the lcItem slots that ClearFields clears. For
		' example, 10 becomes 192 and 300 becomes 255.
		If Val(tbLCIndex.Text) <= 192 Then
			tbLCIndex.Text = VB6.Format(192, "")
		ElseIf Val(tbLCIndex.Text) > 255 Then 
			tbLCIndex.Text = VB6.Format(255, "")
		End If
		mbNotSaved = True
		UpdateLCFields()
	End Sub
	
	Private Sub tbLCTrigger_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbLCTrigger.TextChanged
		' Unlike the CSG trigger, this handler stores nothing and redraws nothing while
		' gbTBNoReentry is set.
		If gbTBNoReentry Then Exit Sub
		If VB.Len(tbLCTrigger.Text) > 23 Then
			MsgBox("The trigger can only be 1-" & VB6.Format(23, "") & " characters long.", MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxHelp, "")
		Else
			lcItem(Val(tbLCIndex.Text)).trigger = VB.Left(tbLCTrigger.Text, 23)
			mbNotSaved = True
		End If
	End Sub
	
	Private Sub tbLCTrigger_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbLCTrigger.Enter
		tbLCTrigger.SelectionStart = 0
		tbLCTrigger.SelectionLength = VB.Len(tbLCTrigger.Text)
	End Sub
	
	Private Sub tbNTIndex_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbNTIndex.TextChanged
		' Changes made while the form is still initialising are ignored. Errors from clamping or
		' UpdateNTFields are caught and shown in a message box, not raised to the caller.
		If DefInstance.IsInitializing Then Exit Sub
		Try
			If mbSkipChangeCode Then Exit Sub
			
			If tbNTIndex.Text = "" Then Exit Sub
			' Keeps the index within 64 to 127. For example, 0 becomes 64 and 130 becomes 127.
			If Val(tbNTIndex.Text) <= 64 Then
				tbNTIndex.Text = VB6.Format(64, "")
			ElseIf Val(tbNTIndex.Text) > 127 Then 
				tbNTIndex.Text = VB6.Format(127, "")
			End If
			mbNotSaved = True
			modNegativeTriggers.UpdateNTFields()
		Catch ex As Exception
			MsgBox("Error" & ex.ToString, MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxHelp, "")
		End Try
	End Sub
	
	
	Private Sub tbNTSuspendCount_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbNTSuspendCount.Enter
		tbNTSuspendCount.SelectionStart = 0
		tbNTSuspendCount.SelectionLength = VB.Len(tbNTSuspendCount.Text)
	End Sub
	
	Private Sub tbNTTrigger_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbNTTrigger.TextChanged
		If gbTBNoReentry Then Exit Sub
		If VB.Len(tbNTTrigger.Text) > 23 Then
			MsgBox("The trigger can only be 1-" & VB6.Format(23, "") & " characters long.", MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxHelp, "")
		Else
			ntItem(Val(tbNTIndex.Text)).trigger = VB.Left(tbNTTrigger.Text, 23)
			mbNotSaved = True
		End If
	End Sub
	
	Private Sub tbNTSuspendCount_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbNTSuspendCount.TextChanged
		Dim s As Short
		If gbTBNoReentry Then Exit Sub
		' The check runs on every keystroke. Clearing the box gives Val 0, which is out of range,
		' so a message appears at once and the count and text reset to 1.
		s = Val(tbNTSuspendCount.Text)
		If s < 1 Or s > 64 Then
			MsgBox("Invalid Suspend count parameter." & vbCrLf & "The allowed range is " & VB6.Format(1, "") & " to " & VB6.Format(64, ""), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxHelp, "")
			ntItem(Val(tbNTIndex.Text)).suspendCount = 1
			tbNTSuspendCount.Text = VB6.Format(1, "")
		Else
			ntItem(Val(tbNTIndex.Text)).suspendCount = s
		End If
		mbNotSaved = True
	End Sub
	
	Private Sub tbNTTrigger_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbNTTrigger.Enter
		tbNTTrigger.SelectionStart = 0
		tbNTTrigger.SelectionLength = VB.Len(tbNTTrigger.Text)
	End Sub
	
	Private Sub tbRecFileDir_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbRecFileDir.TextChanged
		If DefInstance.IsInitializing Then
			Exit Sub
		End If
		
		' Unlike the file-directory box, this one skips saving while the form is initialising, so
		' values loaded at startup are not written back.
		If Not SaveRegSettingOk(1, "NORNENIA\EasyR\Utility", "RecFilesDir", tbRecFileDir.Text) Then
			MsgBox("Unable to save file directory in registry")
		End If
	End Sub
	
	Private Sub ClearFields()
		Dim i As Short
		
		chkTL.CheckState = System.Windows.Forms.CheckState.Unchecked
		chkBL.CheckState = System.Windows.Forms.CheckState.Unchecked
		chkWM.CheckState = System.Windows.Forms.CheckState.Unchecked
		chkMM.CheckState = System.Windows.Forms.CheckState.Unchecked
		tbTLFile.Text = ""
		tbBLFile.Text = ""
		tbWMFile.Text = ""
		tbRLFile.Text = ""
		' The shade label is refreshed from the trackbar so it shows the reset value.
		trackbarWMShadeVal.Value = WM_SHADE_VAL
		Me.lbShadeVal.Text = CStr(trackbarWMShadeVal.Value)
		
		For i = 0 To 1
			chkColor(i).CheckState = System.Windows.Forms.CheckState.Unchecked
			chkBold(i).CheckState = System.Windows.Forms.CheckState.Unchecked
			chkItalic(i).CheckState = System.Windows.Forms.CheckState.Unchecked
			chkUnderline(i).CheckState = System.Windows.Forms.CheckState.Unchecked
			chkCompressed(i).CheckState = System.Windows.Forms.CheckState.Unchecked
			chkDblHigh(i).CheckState = System.Windows.Forms.CheckState.Unchecked
			chkDblWide(i).CheckState = System.Windows.Forms.CheckState.Unchecked
			chkReverse(i).CheckState = System.Windows.Forms.CheckState.Unchecked
			chkColorReverse(i).CheckState = System.Windows.Forms.CheckState.Unchecked
			chkColorSub(i).CheckState = System.Windows.Forms.CheckState.Unchecked
			chkColorReverseSub(i).CheckState = System.Windows.Forms.CheckState.Unchecked
			chkBoldSub(i).CheckState = System.Windows.Forms.CheckState.Unchecked
			chkItalicSub(i).CheckState = System.Windows.Forms.CheckState.Unchecked
			chkUnderlineSub(i).CheckState = System.Windows.Forms.CheckState.Unchecked
			chkCompressedSub(i).CheckState = System.Windows.Forms.CheckState.Unchecked
			chkDblHighSub(i).CheckState = System.Windows.Forms.CheckState.Unchecked
			chkDblWideSub(i).CheckState = System.Windows.Forms.CheckState.Unchecked
			chkReverseSub(i).CheckState = System.Windows.Forms.CheckState.Unchecked
			imFrom(i).Visible = False
			imTo(i).Visible = False
		Next i
		
		tbUserCmds.Text = ""
		' The flag is cleared after the text is emptied, so that leaving the User Additions tab
		' does not reparse the empty box.
		mbUserAdditionsChanged = False
		
		For i = 192 To 255
			lcItem(i).trigger = ""
		Next i
		' After the lcItem triggers are cleared, the index is moved to the lowest slot and the
		' boxes are refreshed from the cleared data.
		tbLCIndex.Text = VB6.Format(192, "")
		UpdateLCFields()
		
		modNegativeTriggers.ClearNT()
		modPaperType.ClearPT()
		
		tbRecFileDir.Text = ""
		modRetailConditionalGraphics.ClearRCG()
		modFinancialCondGraphics.ClearFCG()
		
		' Every csgItem slot in 16 to 121 gets the same defaults, including a 3-high, 15-wide box
		' starting at 15.
		For i = 16 To 121
			csgItem(i).auxTrigger = ""
			csgItem(i).bShapeColor = False
			csgItem(i).bTextColor = False
			csgItem(i).csgBox.height = 3
			csgItem(i).csgBox.start = 15
			csgItem(i).csgBox.width = 15
			csgItem(i).dsaBox.height = 1
			csgItem(i).dsaBox.start = 0
			csgItem(i).dsaBox.width = 44
			csgItem(i).graphic = 0
			csgItem(i).mode = 1
			csgItem(i).bReplace = True
			csgItem(i).trigger = ""
			csgItem(i).type = 1
			csgItem(i).attributes = 0
		Next i
		' The CSG index returns to its lowest slot, UpdateCSGFields shows the defaults, and the
		' file reference list is rebuilt from the cleared data.
		tbCSGIndex.Text = VB6.Format(16, "")
		UpdateCSGFields()
		UpdateFileReferenceList()
		
		
		mnuMaxRate.Checked = False
		lblMaxSpeed.Visible = False
		
		bytLegacyOptionsLB = 0
		bytLegacyOptionsHB = 0
		
		' UBound covers every bottom-logo slot whatever the array size. The ten check boxes and
		' text boxes below are cleared one by one.
		For i = 0 To UBound(bottomLogoSelected)
			bottomLogoSelected(i) = False
			bottomLogoFilename(i) = ""
		Next i
		chkBL0.Checked = False
		chkBL1.Checked = False
		chkBL2.Checked = False
		chkBL3.Checked = False
		chkBL4.Checked = False
		chkBL5.Checked = False
		chkBL6.Checked = False
		chkBL7.Checked = False
		chkBL8.Checked = False
		chkBL9.Checked = False
		tbBLFile0.Text = ""
		tbBLFile1.Text = ""
		tbBLFile2.Text = ""
		tbBLFile3.Text = ""
		tbBLFile4.Text = ""
		tbBLFile5.Text = ""
		tbBLFile6.Text = ""
		tbBLFile7.Text = ""
		tbBLFile8.Text = ""
		tbBLFile9.Text = ""
		' This must stay last: the index text changes above can run handlers that set mbNotSaved,
		' and a freshly cleared form counts as saved.
		mbNotSaved = False
	End Sub
	
	Private Sub tbRLFile_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbRLFile.Enter
		tbRLFile.SelectionStart = 0
		tbRLFile.SelectionLength = VB.Len(tbRLFile.Text)
	End Sub
End Class
