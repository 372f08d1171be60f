' Keeps the cg, csg and nt item records in step with the radio buttons on the main form, and keeps
' the dependent controls consistent with each choice. Each radio handler acts only when its button
' becomes checked. It writes one field of the item whose index is typed in the matching index box
' and sets mbNotSaved; the csg handlers then ask frmCSG to redraw its sample receipt. The csg
' trigger and mode handlers set each other's buttons, so one click can run several handlers in
' turn, and the order of those assignments decides which options end up enabled. A watermark shade
' slider reloads the receipt preview, and UpdateFileReferenceList rebuilds the list of referenced
' files along with the bottom-logo arrays.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' CheckedChanged fires both for the button being checked and for the one being unchecked, so
	''' the Checked test keeps only the new selection. Checked is read late bound, which Option
	''' Strict Off allows. Val turns blank or non-numeric index text into 0, so item 0 is edited
	''' then. An index outside cgItem jumps to the error label, which skips mbNotSaved.
	''' </summary>
	Private Sub rbCGNonReplace_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbCGNonReplace.CheckedChanged
		If eventSender.Checked Then
			On Error GoTo CheckCGNonReplaceError
			' Behavior 0 is the non-replacing choice; rbCGReplace stores 1 in the same field.
			cgItem(Val(tbCGIndex.Text)).behavior = 0
			mbNotSaved = True
Exit Sub
CheckCGNonReplaceError: 
		End If
	End Sub
	
	''' <summary>
	''' Stores mode 19 and then narrows the layout choices that go with it.
	''' </summary>
	Private Sub rbCGO_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbCGO.CheckedChanged
		If eventSender.Checked Then
			On Error GoTo CheckCGOError
			cgItem(Val(tbCGIndex.Text)).mode = 19
			' Center justification is moved to left before the center button is disabled, so no
			' disabled option is left selected.
			If rbCGJustifyCenter.Checked Then rbCGJustifyLeft.Checked = True
			rbCGJustifyCenter.Enabled = False
			' Also selects the trigger print position, clears the duplicates option and locks the
			' print-location frame.
			optGrPrtTrigger.Checked = True
			chkGRDuplicates.CheckState = System.Windows.Forms.CheckState.Unchecked
			fraCGPrtLocation.Enabled = False
			mbNotSaved = True
Exit Sub
CheckCGOError: 
		End If
	End Sub
	
	Private Sub rbCGReplace_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbCGReplace.CheckedChanged
		If eventSender.Checked Then
			On Error GoTo CheckCGReplaceError
			cgItem(Val(tbCGIndex.Text)).behavior = 1
			mbNotSaved = True
Exit Sub
CheckCGReplaceError: 
		End If
	End Sub
	
	''' <summary>
	''' Modes 1 and 2 pair with triggers 1 and 4. If trigger 2 or 3 is selected, trigger 1 is
	''' chosen, and its handler runs at once: it records type 1, enables modes 1 and 2 and disables
	''' modes 3 and 4.
	''' </summary>
	Private Sub rbCSGMode1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbCSGMode1.CheckedChanged
		If eventSender.Checked Then
			On Error GoTo CheckCSGMode1Error
			csgItem(Val(tbCSGIndex.Text)).mode = 1
			If rbCSGTrig2.Checked Or rbCSGTrig3.Checked Then
				rbCSGTrig1.Checked = True
			End If
			rbCSGReplace.Enabled = True
			' Modes 1 and 2 show the trigger start and width boxes that modes 3 and 4 hide.
			tbTStart.Visible = True
			tbTWidth.Visible = True
			rbCSGReplace.Text = "Graphic replaces trigger line"
			rbCSGNonReplace.Text = "Graphic does not replace trigger line"
			mbNotSaved = True
			' The refresh comes after the item is updated, so the sample shows the new mode.
			frmCSG.DefInstance.ProcessSampleReceipt_Public()
Exit Sub
CheckCSGMode1Error: 
		End If
	End Sub
	
	''' <summary>
	''' Unlike mode 1, this handler does not move the trigger selection; in this file only the
	''' trigger 1 and 4 handlers enable this button.
	''' </summary>
	Private Sub rbCSGMode2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbCSGMode2.CheckedChanged
		If eventSender.Checked Then
			On Error GoTo CheckCSGMode2Error
			csgItem(Val(tbCSGIndex.Text)).mode = 2
			rbCSGReplace.Enabled = True
			tbTStart.Visible = True
			tbTWidth.Visible = True
			rbCSGReplace.Text = "Graphic replaces trigger line"
			rbCSGNonReplace.Text = "Graphic does not replace trigger line"
			mbNotSaved = True
			frmCSG.DefInstance.ProcessSampleReceipt_Public()
Exit Sub
CheckCSGMode2Error: 
		End If
	End Sub
	
	''' <summary>
	''' Checking trigger 2 from here runs rbCSGTrig2_CheckedChanged. It sees mode 3 already checked,
	''' enables Replace and restricts the modes to 3 and 4.
	''' </summary>
	Private Sub rbCSGMode3_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbCSGMode3.CheckedChanged
		If eventSender.Checked Then
			On Error GoTo CheckCSGMode3Error
			csgItem(Val(tbCSGIndex.Text)).mode = 3
			If rbCSGTrig1.Checked Or rbCSGTrig4.Checked Then
				rbCSGTrig2.Checked = True
			End If
			rbCSGReplace.Enabled = True
			' In mode 3 the replace choice applies to the post-surround line, so both captions
			' change; the other modes set them back to the trigger line.
			rbCSGReplace.Text = "Graphic replaces post-surround line"
			rbCSGNonReplace.Text = "Graphic does not replace post-surround line"
			' VB6.Format with an empty format gives the plain number, so the hidden boxes hold
			' start 0 and width 44.
			tbTStart.Text = VB6.Format(0, "")
			tbTWidth.Text = VB6.Format(44, "")
			tbTStart.Visible = False
			tbTWidth.Visible = False
			mbNotSaved = True
			frmCSG.DefInstance.ProcessSampleReceipt_Public()
Exit Sub
CheckCSGMode3Error: 
		End If
	End Sub
	
	''' <summary>
	''' Mode 4 cannot replace. Replace is disabled, and checking NonReplace runs its own handler,
	''' which clears bReplace and refreshes the sample before this handler refreshes it again.
	''' </summary>
	Private Sub rbCSGMode4_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbCSGMode4.CheckedChanged
		If eventSender.Checked Then
			On Error GoTo CheckCSGMode4Error
			csgItem(Val(tbCSGIndex.Text)).mode = 4
			rbCSGReplace.Enabled = False
			rbCSGNonReplace.Checked = True
			tbTStart.Text = VB6.Format(0, "")
			tbTWidth.Text = VB6.Format(44, "")
			tbTStart.Visible = False
			tbTWidth.Visible = False
			rbCSGReplace.Text = "Graphic replaces trigger line"
			rbCSGNonReplace.Text = "Graphic does not replace trigger line"
			mbNotSaved = True
			frmCSG.DefInstance.ProcessSampleReceipt_Public()
Exit Sub
CheckCSGMode4Error: 
		End If
	End Sub
	
	''' <summary>
	''' bShapeColor is False for monochrome; rbCSGColor stores True in the same field.
	''' </summary>
	Private Sub rbCSGMonochrome_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbCSGMonochrome.CheckedChanged
		If eventSender.Checked Then
			On Error GoTo CheckCSGMonochromeError
			csgItem(Val(tbCSGIndex.Text)).bShapeColor = False
			mbNotSaved = True
			frmCSG.DefInstance.ProcessSampleReceipt_Public()
Exit Sub
CheckCSGMonochromeError: 
		End If
	End Sub
	
	Private Sub rbCSGColor_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbCSGColor.CheckedChanged
		If eventSender.Checked Then
			On Error GoTo CheckCSGColorError
			csgItem(Val(tbCSGIndex.Text)).bShapeColor = True
			mbNotSaved = True
			frmCSG.DefInstance.ProcessSampleReceipt_Public()
Exit Sub
CheckCSGColorError: 
		End If
	End Sub
	
	''' <summary>
	''' bReplace mirrors the Replace/NonReplace pair; modes 4 and trigger 3 can force this button
	''' on.
	''' </summary>
	Private Sub rbCSGNonReplace_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbCSGNonReplace.CheckedChanged
		If eventSender.Checked Then
			On Error GoTo CheckCSGNonReplaceError
			csgItem(Val(tbCSGIndex.Text)).bReplace = False
			mbNotSaved = True
			frmCSG.DefInstance.ProcessSampleReceipt_Public()
Exit Sub
CheckCSGNonReplaceError: 
		End If
	End Sub
	
	Private Sub rbCSGReplace_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbCSGReplace.CheckedChanged
        If eventSender.Checked Then
            On Error GoTo CheckCSGReplaceError
            csgItem(Val(tbCSGIndex.Text)).bReplace = True
            mbNotSaved = True
            frmCSG.DefInstance.ProcessSampleReceipt_Public()
            Exit Sub
CheckCSGReplaceError: 
        End If
    End Sub

    ''' <summary>
    ''' Shape codes stored by these handlers: rectangle 0, oval 1, ellipse 2, free ellipse 5.
    ''' </summary>
    Private Sub rbCSGRectangle_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbCSGRectangle.CheckedChanged
        If eventSender.Checked Then
            On Error GoTo CheckCSGRectangleError
            csgItem(Val(tbCSGIndex.Text)).graphic = 0
            mbNotSaved = True
            frmCSG.DefInstance.ProcessSampleReceipt_Public()
            Exit Sub
CheckCSGRectangleError: 
        End If
    End Sub

    Private Sub rbCSGOval_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbCSGOval.CheckedChanged
        If eventSender.Checked Then
            On Error GoTo CheckCSGOvalError
            csgItem(Val(tbCSGIndex.Text)).graphic = 1
            mbNotSaved = True
            frmCSG.DefInstance.ProcessSampleReceipt_Public()
            Exit Sub
CheckCSGOvalError: 
        End If
    End Sub

    Private Sub rbCSGEllipse_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbCSGEllipse.CheckedChanged
        If eventSender.Checked Then
            On Error GoTo CheckCSGEllipseError
            csgItem(Val(tbCSGIndex.Text)).graphic = 2
            mbNotSaved = True
            frmCSG.DefInstance.ProcessSampleReceipt_Public()
            Exit Sub
CheckCSGEllipseError: 
        End If
    End Sub

    Private Sub rbCSGFreeEllipse_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbCSGFreeEllipse.CheckedChanged
        If eventSender.Checked Then
            On Error GoTo CheckCSGFreeEllipseError
            csgItem(Val(tbCSGIndex.Text)).graphic = 5
            mbNotSaved = True
            frmCSG.DefInstance.ProcessSampleReceipt_Public()
            Exit Sub
CheckCSGFreeEllipseError: 
        End If
    End Sub

    ''' <summary>
    ''' bTextColor is True for colored text and False for monochrome text.
    ''' </summary>
    Private Sub rbCSGTextColor_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbCSGTextColor.CheckedChanged
        If eventSender.Checked Then
            On Error GoTo CheckCSGTextColorError
            csgItem(Val(tbCSGIndex.Text)).bTextColor = True
            mbNotSaved = True
            frmCSG.DefInstance.ProcessSampleReceipt_Public()
            Exit Sub
CheckCSGTextColorError: 
        End If
    End Sub

    Private Sub rbCSGTextMonochrome_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbCSGTextMonochrome.CheckedChanged
        If eventSender.Checked Then
            On Error GoTo CheckCSGTextMonochromeError
            csgItem(Val(tbCSGIndex.Text)).bTextColor = False
            mbNotSaved = True
            frmCSG.DefInstance.ProcessSampleReceipt_Public()
            Exit Sub
CheckCSGTextMonochromeError: 
        End If
    End Sub

    ''' <summary>
    ''' Trigger 1 first turns off the type 3 controls, then restores the trigger string and limits
    ''' the modes to 1 and 2.
    ''' </summary>
    Private Sub rbCSGTrig1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbCSGTrig1.CheckedChanged
        If eventSender.Checked Then
            On Error GoTo CheckCSGTrig1Error
            csgItem(Val(tbCSGIndex.Text)).type = 1
            Type3Enable(False)
            ' In this file only the trigger 3 handler disables the trigger box. When it is off,
            ' mode 1 is checked, possibly while that button is still disabled, which WinForms
            ' accepts, and the trigger string is unlocked.
            If Not tbCSGTrigger.Enabled Then
                rbCSGMode1.Checked = True
                lblTrigString.Enabled = True
                tbCSGTrigger.Enabled = True
            End If
            ' Mode 1 or 2 is kept; from mode 3 or 4 this falls back to mode 1, whose handler
            ' stores mode 1 and shows the start and width boxes.
            If Not rbCSGMode1.Checked And Not rbCSGMode2.Checked Then rbCSGMode1.Checked = True
            ' Trigger 1 has no auxiliary trigger, so any text there is discarded, not just hidden.
            lblCSGAuxTrigger.Enabled = False
            tbCSGAuxTrigger.Text = ""
            tbCSGAuxTrigger.Enabled = False
            ' The mode buttons are enabled after the selection is made, so their final state
            ' matches trigger 1 whatever the nested handlers did.
            rbCSGMode1.Enabled = True
            rbCSGMode2.Enabled = True
            rbCSGMode3.Enabled = False
            rbCSGMode4.Enabled = False
            mbNotSaved = True
            frmCSG.DefInstance.ProcessSampleReceipt_Public()
Exit Sub
CheckCSGTrig1Error: 
        End If
    End Sub

    ''' <summary>
    ''' No On Error is set here, nor in the trigger 3, trigger 4 and nt handlers, so an index
    ''' outside the array raises an exception out of the handler.
    ''' </summary>
    Private Sub rbCSGTrig2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbCSGTrig2.CheckedChanged
        If eventSender.Checked Then
            csgItem(Val(tbCSGIndex.Text)).type = 2
            Type3Enable(False)
            If Not tbCSGTrigger.Enabled Then
                ' Trigger 3 used modes 3 and 4 as trigger 2 does, so its mode is kept.
                lblTrigString.Enabled = True
                tbCSGTrigger.Enabled = True
            End If
            ' From mode 1 or 2 this moves to mode 3. Its handler sets the post-surround captions
            ' and hides the start and width boxes; it does not move trigger 2.
            If Not rbCSGMode3.Checked And Not rbCSGMode4.Checked Then
                rbCSGMode3.Checked = True
            End If
            ' Re-enables Replace when mode 3 is already selected, since mode 4 or trigger 3 may
            ' have disabled it; with mode 4 kept, Replace stays disabled.
            If rbCSGMode3.Checked Then rbCSGReplace.Enabled = True
            lblCSGAuxTrigger.Enabled = False
            tbCSGAuxTrigger.Text = ""
            tbCSGAuxTrigger.Enabled = False
            rbCSGMode1.Enabled = False
            rbCSGMode2.Enabled = False
            rbCSGMode3.Enabled = True
            rbCSGMode4.Enabled = True
            mbNotSaved = True
            frmCSG.DefInstance.ProcessSampleReceipt_Public()
        End If
    End Sub

    ''' <summary>
    ''' Trigger 3 is the attribute trigger. The trigger text is replaced by a fixed caption and
    ''' locked, and the auxiliary trigger is cleared.
    ''' </summary>
    Private Sub rbCSGTrig3_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbCSGTrig3.CheckedChanged
        If eventSender.Checked Then
            csgItem(Val(tbCSGIndex.Text)).type = 3
            ' Checking mode 3 here runs its handler, which enables Replace. If mode 4 was already
            ' checked, its handler does not run again, so NonReplace is forced and Replace
            ' disabled explicitly below.
            If Not rbCSGMode3.Checked And Not rbCSGMode4.Checked Then
                rbCSGMode3.Checked = True
            End If
            If rbCSGMode4.Checked Then
                rbCSGNonReplace.Checked = True
                rbCSGReplace.Enabled = False
            End If
            ' Overwrites the trigger string shown. Switching to another trigger re-enables the box
            ' but leaves this caption in it.
            tbCSGTrigger.Text = "Attribute Trigger"
            lblTrigString.Enabled = False
            tbCSGTrigger.Enabled = False
            lblCSGAuxTrigger.Enabled = False
            tbCSGAuxTrigger.Text = ""
            tbCSGAuxTrigger.Enabled = False
            rbCSGMode1.Enabled = False
            rbCSGMode2.Enabled = False
            rbCSGMode3.Enabled = True
            rbCSGMode4.Enabled = True
            ' Type3Enable(True) comes last, after the other controls are set; the other trigger
            ' handlers call it with False before anything else.
            Type3Enable(True)
            mbNotSaved = True
            frmCSG.DefInstance.ProcessSampleReceipt_Public()
        End If
    End Sub

    ''' <summary>
    ''' Trigger 4 uses modes 1 and 2 like trigger 1, but it also enables the auxiliary trigger and
    ''' keeps any text already in it.
    ''' </summary>
    Private Sub rbCSGTrig4_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbCSGTrig4.CheckedChanged
        If eventSender.Checked Then
            csgItem(Val(tbCSGIndex.Text)).type = 4
            Type3Enable(False)
            If Not tbCSGTrigger.Enabled Then
                lblTrigString.Enabled = True
                tbCSGTrigger.Enabled = True
            End If
            ' Falling back to mode 1 runs the mode 1 handler, which stores mode 1 and restores the
            ' trigger-line captions.
            If Not rbCSGMode1.Checked And Not rbCSGMode2.Checked Then
                rbCSGMode1.Checked = True
            End If
            lblCSGAuxTrigger.Enabled = True
            tbCSGAuxTrigger.Enabled = True
            rbCSGMode1.Enabled = True
            rbCSGMode2.Enabled = True
            rbCSGMode3.Enabled = False
            rbCSGMode4.Enabled = False
            mbNotSaved = True
            frmCSG.DefInstance.ProcessSampleReceipt_Public()
        End If
    End Sub
	
	''' <summary>
	''' nt items only record bReplace; no sample refresh is requested for them.
	''' </summary>
	Private Sub rbNTNoReplace_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbNTNoReplace.CheckedChanged
		If eventSender.Checked Then
			ntItem(Val(tbNTIndex.Text)).bReplace = False
			mbNotSaved = True
		End If
	End Sub
	
	Private Sub rbNTReplace_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbNTReplace.CheckedChanged
		If eventSender.Checked Then
			ntItem(Val(tbNTIndex.Text)).bReplace = True
			mbNotSaved = True
		End If
	End Sub
	
	''' <summary>
	''' Scroll is raised when the user moves the slider, so setting Value from code does not mark
	''' the file changed or reload the preview.
	''' </summary>
	Private Sub trackbarWMShadeVal_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trackbarWMShadeVal.Scroll
		mbNotSaved = True
		lbShadeVal.Text = CStr(trackbarWMShadeVal.Value)
		frmReceiptPreview.DefInstance.Form_Reload_Preview()
	End Sub
	
    ''' <summary>
    ''' Rebuilds the list of files the configuration refers to, in a fixed slot order, and refreshes
    ''' bottomLogoSelected and bottomLogoFilename as a side effect.
    ''' </summary>
    Private Sub UpdateFileReferenceList()
        Dim x As Short

        ' The list is cleared first, so repeated calls never pile up entries.
        lbFileRef.Items.Clear()
        ' A fixed slot shows its file only when its box is checked and a name is entered;
        ' otherwise a bracketed placeholder holds the slot. The first 13 rows are therefore always
        ' the top logo, the watermark, the margin message and bottom logos 1 to 10, in that order.
        If chkTL.Checked And Not (tbTLFile.Text = "") Then
            lbFileRef.Items.Add(tbTLFile.Text)
        Else
            lbFileRef.Items.Add("(top logo)")
        End If

        If chkWM.Checked And Not (tbWMFile.Text = "") Then
            lbFileRef.Items.Add(tbWMFile.Text)
        Else
            lbFileRef.Items.Add("(watermark)")
        End If

        If chkMM.Checked And Not (tbRLFile.Text = "") Then
            lbFileRef.Items.Add(tbRLFile.Text)
        Else
            lbFileRef.Items.Add("(margin message)")
        End If

        ' The bottom logo slots also publish their state. Indices 0 to 9 of bottomLogoSelected and
        ' bottomLogoFilename hold the file only when it is listed and are cleared otherwise, so
        ' every call rewrites all ten. The caption number is the index plus one: index 0 shows as
        ' (bottom logo 1).
        If chkBL0.Checked And Not (tbBLFile0.Text = "") Then
            lbFileRef.Items.Add(tbBLFile0.Text)
            bottomLogoSelected(0) = True
            bottomLogoFilename(0) = tbBLFile0.Text
        Else
            lbFileRef.Items.Add("(bottom logo 1)")
            bottomLogoSelected(0) = False
            bottomLogoFilename(0) = ""
        End If

        If chkBL1.Checked And Not (tbBLFile1.Text = "") Then
            lbFileRef.Items.Add(tbBLFile1.Text)
            bottomLogoSelected(1) = True
            bottomLogoFilename(1) = tbBLFile1.Text
        Else
            lbFileRef.Items.Add("(bottom logo 2)")
            bottomLogoSelected(1) = False
            bottomLogoFilename(1) = ""
        End If

        If chkBL2.Checked And Not (tbBLFile2.Text = "") Then
            lbFileRef.Items.Add(tbBLFile2.Text)
            bottomLogoSelected(2) = True
            bottomLogoFilename(2) = tbBLFile2.Text
        Else
            lbFileRef.Items.Add("(bottom logo 3)")
            bottomLogoSelected(2) = False
            bottomLogoFilename(2) = ""
        End If

        If chkBL3.Checked And Not (tbBLFile3.Text = "") Then
            lbFileRef.Items.Add(tbBLFile3.Text)
            bottomLogoSelected(3) = True
            bottomLogoFilename(3) = tbBLFile3.Text
        Else
            lbFileRef.Items.Add("(bottom logo 4)")
            bottomLogoSelected(3) = False
            bottomLogoFilename(3) = ""
        End If

        If chkBL4.Checked And Not (tbBLFile4.Text = "") Then
            lbFileRef.Items.Add(tbBLFile4.Text)
            bottomLogoSelected(4) = True
            bottomLogoFilename(4) = tbBLFile4.Text
        Else
            lbFileRef.Items.Add("(bottom logo 5)")
            bottomLogoSelected(4) = False
            bottomLogoFilename(4) = ""
        End If

        If chkBL5.Checked And Not (tbBLFile5.Text = "") Then
            lbFileRef.Items.Add(tbBLFile5.Text)
            bottomLogoSelected(5) = True
            bottomLogoFilename(5) = tbBLFile5.Text
        Else
            lbFileRef.Items.Add("(bottom logo 6)")
            bottomLogoSelected(5) = False
            bottomLogoFilename(5) = ""
        End If

        If chkBL6.Checked And Not (tbBLFile6.Text = "") Then
            lbFileRef.Items.Add(tbBLFile6.Text)
            bottomLogoSelected(6) = True
            bottomLogoFilename(6) = tbBLFile6.Text
        Else
            lbFileRef.Items.Add("(bottom logo 7)")
            bottomLogoSelected(6) = False
            bottomLogoFilename(6) = ""
        End If

        If chkBL7.Checked And Not (tbBLFile7.Text = "") Then
            lbFileRef.Items.Add(tbBLFile7.Text)
            bottomLogoSelected(7) = True
            bottomLogoFilename(7) = tbBLFile7.Text
        Else
            lbFileRef.Items.Add("(bottom logo 8)")
            bottomLogoSelected(7) = False
            bottomLogoFilename(7) = ""
        End If

        If chkBL8.Checked And Not (tbBLFile8.Text = "") Then
            lbFileRef.Items.Add(tbBLFile8.Text)
            bottomLogoSelected(8) = True
            bottomLogoFilename(8) = tbBLFile8.Text
        Else
            lbFileRef.Items.Add("(bottom logo 9)")
            bottomLogoSelected(8) = False
            bottomLogoFilename(8) = ""
        End If

        If chkBL9.Checked And Not (tbBLFile9.Text = "") Then
            lbFileRef.Items.Add(tbBLFile9.Text)
            bottomLogoSelected(9) = True
            bottomLogoFilename(9) = tbBLFile9.Text
        Else
            lbFileRef.Items.Add("(bottom logo 10)")
            bottomLogoSelected(9) = False
            bottomLogoFilename(9) = ""
        End If

        ' After the fixed rows come the names from fcgItem or rcgItem, chosen by
        ' financial_version, with blank names skipped. The row count therefore varies: three items
        ' of which two have names give 13 + 2 = 15 rows.
        If financial_version Then
            ' x is a Short, so the index bounds must fit its range.
            For x = FCG_INDEX_MIN To FCG_INDEX_MAX
                If fcgItem(x).FileName <> "" Then lbFileRef.Items.Add(fcgItem(x).FileName)
            Next x
        Else    'retail version
            For x = RCG_INDEX_MIN To RCG_INDEX_MAX
                If rcgItem(x).FileName <> "" Then lbFileRef.Items.Add(rcgItem(x).FileName)
            Next x
        End If
    End Sub
	

End Class
