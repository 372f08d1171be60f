Option Strict Off
Option Explicit On

Imports stdole
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Module modRetailConditionalGraphics
	
	' Codes of timeDateType: time of day, every other day, start and end date.
	Public Const CGT_TIME As Short = 0
	Public Const CGT_EVERYOTHERDAY As Short = 1
	Public Const CGT_START_END_DATE As Short = 2
	
	''' <summary>
	''' Writes up to 100 logo entries, one per slot from 138 to 237, and returns how many were
	''' written. Only slots whose rcgValid flag is set are written, so checkForRGCSelected must run
	''' first or stale flags decide the output.
	''' </summary>
	Public Function WriteRetailConditionalGraphics(ByRef FF As System.IO.StreamWriter) As Short
		'writes out up to 100 item specific conditional graphics entries
		
		Dim s As Short
		Dim i As Short
		
		i = 0
		
		On Error GoTo Err1
		
		FF.WriteLine("")
		FF.WriteLine("' Retail Conditional Graphics")
		For s = RCG_INDEX_MIN To RCG_INDEX_MAX
			If rcgItem(s).rcgValid Then
				i = WriteRetailConditionalGraphics
                ' MgrRecieptDetails.cs lines 10194 - 10220
                ' if the print speed was set then write the speed command out to the file
                If cgItem(s).printSpeed <> 0 Then
                    ' The speed goes out as a low byte then a high byte. For example, a speed of
                    ' 300 gives 300 Mod 256 = 44 and 300 \ 256 = 1. This line comes before the
                    ' slot's LOGO line.
                    FF.WriteLine("[HEX] " & Hex2(&H1D) & " " & Hex2(&HA0) & " " & Hex2(CShort(cgItem(s).printSpeed Mod 256)) & " " & Hex2(CShort(cgItem(s).printSpeed \ 256)))
                End If

				FF.WriteLine("[LOGO] " & Hex2(s) & " " & rcgItem(s).FileName)
				FF.WriteLine("[DELAY] 5")
				WriteRetailConditionalGraphics = WriteRetailConditionalGraphics + 1
			End If
		Next s
		
Exit Function

' An error part way through the loop stops all further slots. The lines already written stay in
' the file.
Err1: 
		MsgBox("there was an error writing conditional graphics information to the receipt format file.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxHelp, "")
		WriteRetailConditionalGraphics = i
		
	End Function
	
	''' <summary>
	''' Resets all 100 slots to their defaults and marks each one invalid.
	''' </summary>
	Public Sub ClearRCG()
		
		Dim s As Short
		
		For s = RCG_INDEX_MIN To RCG_INDEX_MAX
			rcgItem(s).FileName = ""
			rcgItem(s).totalEnable = False
			rcgItem(s).totalText = ""
			rcgItem(s).preceedCharIgnore = 0
			rcgItem(s).dollarSignPresent = False
			rcgItem(s).totalAmt = "0.00"
			rcgItem(s).totalGreaterThan = True
			rcgItem(s).timeDateEnable = False
			rcgItem(s).timeDateType = CGT_TIME
			rcgItem(s).timeAM_PM = False
			rcgItem(s).everyOtherDayTxt = ""
			rcgItem(s).eod_oddDay = False
			rcgItem(s).startDateTxt = ""
			rcgItem(s).endDateTxt = ""
			rcgItem(s).rcgValid = False
		Next s
		
		' The index box must be set before UpdateRCGFields runs, because that routine reads the
		' slot number back from this box.
		frmMain.DefInstance.tbRCGIndex.Text = VB6.Format(RCG_INDEX_MIN)
		UpdateRCGFields()
		
	End Sub
	
	''' <summary>
	''' Copies the slot named in tbRCGIndex into the form controls. The slot itself is never changed
	''' here.
	''' </summary>
	Public Sub UpdateRCGFields()
		
		Dim i As Integer
		
		i = Val(frmMain.DefInstance.tbRCGIndex.Text)
		
		' gbTBNoReentry is True only while the file box is being filled from the slot.
		gbTBNoReentry = True
		
		frmMain.DefInstance.tbRCGFile.Text = rcgItem(i).FileName
		
		gbTBNoReentry = False
		
		frmMain.DefInstance.ShowImage((frmMain.DefInstance.imRCG), (frmMain.DefInstance.tbRCGFile.Text), 2000, 1000)
		
		If rcgItem(i).totalEnable Then
			frmMain.DefInstance.chkRCGEnableTotal.CheckState = System.Windows.Forms.CheckState.Checked
		Else
			frmMain.DefInstance.chkRCGEnableTotal.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
		frmMain.DefInstance.comboTotalFormat.Text = rcgItem(i).totalText
		' When Enable Total is unchecked, the combo is cleared after its text was set. The stored
		' totalText is kept in the slot.
		If Not(frmMain.DefInstance.chkRCGEnableTotal.Checked) Then
			frmMain.DefInstance.comboTotalFormat.SelectedIndex = - 1
		End If
        frmMain.DefInstance.tbTFCharactersToIgnore.Text = rcgItem(i).preceedCharIgnore.ToString()
		frmMain.DefInstance.chkbxDollarSignPresent.Checked = rcgItem(i).dollarSignPresent
		frmMain.DefInstance.tbRCGTotalAmt.Text = rcgItem(i).totalAmt

		If Not(rcgItem(i).totalGreaterThan) Then
			frmMain.DefInstance.rbRCGTot_LessThan.Checked = System.Windows.Forms.CheckState.Checked
		Else
			frmMain.DefInstance.rbRCGTot_GreaterThan.Checked = System.Windows.Forms.CheckState.Checked
		End If
		
		frmMain.DefInstance.chkRCGEnableTimeDate.Checked = rcgItem(i).timeDateEnable
		
		Select Case rcgItem(i).timeDateType
			Case CGT_TIME
				frmMain.DefInstance.rbRCGTimeDate_time.Checked = System.Windows.Forms.CheckState.Checked
			Case CGT_EVERYOTHERDAY
				frmMain.DefInstance.rbRCGTimeDate_everyOther.Checked = System.Windows.Forms.CheckState.Checked
			Case CGT_START_END_DATE
				frmMain.DefInstance.rbRCGTimeDate_StartEnd.Checked = System.Windows.Forms.CheckState.Checked
			' An unknown type only changes the form to Time. The slot keeps its value until
			' BuildRCGObject saves it.
			Case Else
				MsgBox("Invalid choice for time/date type. Default to time", MsgBoxStyle.Information)
				frmMain.DefInstance.rbRCGTimeDate_time.Checked = System.Windows.Forms.CheckState.Checked
		End Select
		
		If rcgItem(i).timeAM_PM Then
			frmMain.DefInstance.rbRCGTime_PM.Checked = System.Windows.Forms.CheckState.Checked
		Else
			frmMain.DefInstance.rbRCGTime_AM.Checked = System.Windows.Forms.CheckState.Checked
		End If
		
		frmMain.DefInstance.tbRCGEveryOtherDay.Text = rcgItem(i).everyOtherDayTxt
		frmMain.DefInstance.tbRCGStartDate.Text = rcgItem(i).startDateTxt
		frmMain.DefInstance.tbRCGEndDate.Text = rcgItem(i).endDateTxt
		
	End Sub
	
	''' <summary>
	''' Checks the required fields for each enabled section and shows a message and focuses the
	''' first empty one. The form is copied into the slot only when the result is True.
	''' </summary>
	Public Function BuildRCGObject() As Boolean
		
		Dim i As Short
		
		BuildRCGObject = True
		
		If frmMain.DefInstance.chkRCGEnableTotal.Checked Then
			
			BuildRCGObject = False
			
			If frmMain.DefInstance.comboTotalFormat.Text = "" Then
				MsgBox("The total format field cannot be empty if Enable Total is selected", MsgBoxStyle.OkOnly)
				frmMain.DefInstance.comboTotalFormat.Focus()
			ElseIf frmMain.DefInstance.tbRCGFile.Text = "" Then 
				MsgBox("The Graphic Filename field cannot be empty if Enable Total is selected", MsgBoxStyle.OkOnly)
				frmMain.DefInstance.tbRCGFile.Focus()
			Else
				BuildRCGObject = True
			End If
			
		End If
		
		If BuildRCGObject And frmMain.DefInstance.chkRCGEnableTimeDate.Checked Then
			
			BuildRCGObject = False
			
			If frmMain.DefInstance.rbRCGTimeDate_everyOther.Checked And frmMain.DefInstance.tbRCGEveryOtherDay.Text = "" Then
				MsgBox("The Every Other Day field cannot be empty if Enable Date/Time and Every Other Day are selected", MsgBoxStyle.OkOnly)
				frmMain.DefInstance.tbRCGEveryOtherDay.Focus()
			ElseIf frmMain.DefInstance.rbRCGTimeDate_StartEnd.Checked And (frmMain.DefInstance.tbRCGStartDate.Text = "" Or frmMain.DefInstance.tbRCGEndDate.Text = "") Then 
				If frmMain.DefInstance.tbRCGStartDate.Text = "" Then
					MsgBox("The Start Date field cannot be empty if Enable Date/Time and Start Date/End Date are selected", MsgBoxStyle.OkOnly)
					frmMain.DefInstance.tbRCGStartDate.Focus()
				Else
					MsgBox("The End Date field cannot be empty if Enable Date/Time and Start Date/End Date are selected", MsgBoxStyle.OkOnly)
					frmMain.DefInstance.tbRCGEndDate.Focus()
				End If
			ElseIf frmMain.DefInstance.tbRCGFile.Text = "" Then 
				MsgBox("The Graphic Filename field cannot be empty if Enable Date/Time is selected", MsgBoxStyle.OkOnly)
				frmMain.DefInstance.tbRCGFile.Focus()
			Else
				BuildRCGObject = True
			End If
			
		End If
		
		' When the check fails, the slot keeps its previous contents.
		If Not(BuildRCGObject) Then Exit Function
		
		i = Val(frmMain.DefInstance.tbRCGIndex.Text)
		
		rcgItem(i).FileName = frmMain.DefInstance.tbRCGFile.Text
		rcgItem(i).totalEnable = frmMain.DefInstance.chkRCGEnableTotal.Checked
		rcgItem(i).totalText = frmMain.DefInstance.comboTotalFormat.Text
		rcgItem(i).totalAmt = frmMain.DefInstance.tbRCGTotalAmt.Text
        rcgItem(i).preceedCharIgnore = Val(frmMain.DefInstance.tbTFCharactersToIgnore.Text)
		' Val of the CheckState gives 0 for Unchecked and a nonzero value otherwise, so
		' Indeterminate is also stored as True.
		rcgItem(i).dollarSignPresent = Val(frmMain.DefInstance.chkbxDollarSignPresent.CheckState)
		rcgItem(i).totalGreaterThan = frmMain.DefInstance.rbRCGTot_GreaterThan.Checked
		rcgItem(i).timeDateEnable = frmMain.DefInstance.chkRCGEnableTimeDate.Checked
		
		' If none of the three buttons is checked, timeDateType keeps its previous value.
		If frmMain.DefInstance.rbRCGTimeDate_time.Checked Then
			rcgItem(i).timeDateType = CGT_TIME
		ElseIf frmMain.DefInstance.rbRCGTimeDate_everyOther.Checked Then 
			rcgItem(i).timeDateType = CGT_EVERYOTHERDAY
		ElseIf frmMain.DefInstance.rbRCGTimeDate_StartEnd.Checked Then 
			rcgItem(i).timeDateType = CGT_START_END_DATE
		End If
		
		' The same applies here. With neither AM nor PM checked, timeAM_PM is left unchanged.
		If frmMain.DefInstance.rbRCGTime_PM.Checked Then
			rcgItem(i).timeAM_PM = True
		End If
		
		If frmMain.DefInstance.rbRCGTime_AM.Checked Then
			rcgItem(i).timeAM_PM = False
		End If
		
		rcgItem(i).everyOtherDayTxt = frmMain.DefInstance.tbRCGEveryOtherDay.Text
		rcgItem(i).startDateTxt = frmMain.DefInstance.tbRCGStartDate.Text
		rcgItem(i).endDateTxt = frmMain.DefInstance.tbRCGEndDate.Text
		
	End Function
	
    Public Function checkForRGCSelected() As Boolean
        ' the function checks to see if there is atleast 1 Retail Conditional Graphic in the list.  It will check
        ' each rcg item to see if has a reference to a valid graphic file stored.
        ' at the same time, it will flag the rcg items in the array to verify that they are valid.
        ' code taken from MgrReceiptDetails.cs
        ' return - true if one or more RCG is valid/selected.  False if no RCG's are available to be used.
        Dim s As Short
        Dim tmpFileInf As System.IO.FileInfo

        checkForRGCSelected = False

        On Error GoTo Err1

        ' start at the first RCG slot.  go through all rcg slots still in use.  end when it gets to the end of the array.
        For s = RCG_INDEX_MIN To RCG_INDEX_MAX

            ' assume no rcg is valid until you find out otherwise
            rcgItem(s).rcgValid = False

            ' If there is a null string found in the Filename of the ES_CGxxx, then replace it with an empty string
            If rcgItem(s).FileName = vbNullString Then rcgItem(s).FileName = ""

            ' If the Filename of the ES_CGxxx is empty or is never selected for use, then skip, otherwise check the file
            If Not (rcgItem(s).FileName = "" Or ((rcgItem(s).totalEnable = False) And (rcgItem(s).timeDateEnable = False))) Then
                ' A relative filename is resolved against the current directory. A malformed path
                ' throws here and jumps to Err1, so the later slots stay invalid.
                tmpFileInf = New System.IO.FileInfo(rcgItem(s).FileName)
                If tmpFileInf.Exists Then
                    rcgItem(s).rcgValid = True
                    checkForRGCSelected = True
                Else
                    ' A missing file only skips its slot. The loop goes on and may still return
                    ' True.
                    MsgBox("Cannot find file: " & rcgItem(s).FileName, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "")
                End If
            End If
        Next s

        Exit Function

Err1:

        MsgBox("Error occured in function, checkForRGCSelected() during a File Save", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxHelp, "")

    End Function
End Module
