' Writes the text attribute substitution and legacy color trigger sections of the receipt format
' file, building each section from the checkbox states on this form. Each section is a block of
' tagged text lines ([MESSAGE], [HEX], [DELAY]) with an apostrophe comment header and a trailing
' blank line. WriteTextAttributeSubstitution checks the color checkboxes and then writes either a
' two-flag-byte record itself or hands off to WriteNewTextAttributeSubstitution for a
' four-flag-byte record. Each writer returns True on success; on a runtime error it shows a
' message box and returns False.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.IO
Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Writes one record for each of the two attribute slots (checkbox index 0 and 1), and the
	''' caller gets False if any write fails.
	''' </summary>
	Private Function WriteTextAttributeSubstitution(ByRef f As StreamWriter) As Boolean
		Dim iIndex As Short, iTextAttribute As Short
		Dim bit_flag, bit_flag2 As Short
		
		' The result is set to True first, so any path that reaches Exit Function reports success.
		WriteTextAttributeSubstitution = True
		
		On Error GoTo ErrorRoutine
		
		f.WriteLine("' Text Attribute Substitution")
		f.WriteLine("[MESSAGE] Configuring Text Attribute Substitution...")
		
		' Or evaluates all four checkboxes, so a checked color or color-reverse box on either slot
		' picks the four-byte form for both slots.
		If chkColor.Item(0).CheckState = System.Windows.Forms.CheckState.Checked Or chkColor.Item(1).CheckState = System.Windows.Forms.CheckState.Checked Or chkColorReverse.Item(0).CheckState = System.Windows.Forms.CheckState.Checked Or chkColorReverse.Item(1).CheckState = System.Windows.Forms.CheckState.Checked Then
			'Using the new text attribute substitution command if we have any color in there.
			If Not WriteNewTextAttributeSubstitution(f) Then GoTo ErrorRoutine
		Else
			'Using the old text attribute substitution command if we have no color. Found it necessary because of printer compatibility.
			For iTextAttribute = 0 To 1
				' The old command numbers its slots 1 and 2, while the new command uses 17 and 18.
				iIndex = iTextAttribute + 1
				
				' bit_flag packs the primary attributes one bit per checkbox; for example, Bold,
				' Underline and DblWide checked gives 1 + 8 + 32 = 41.
				bit_flag = 0
				
				If chkBold(iTextAttribute).CheckState = System.Windows.Forms.CheckState.Checked Then
					bit_flag = bit_flag + 1
				End If
				If chkItalic(iTextAttribute).CheckState = System.Windows.Forms.CheckState.Checked Then
					bit_flag = bit_flag + 2
				End If
				If chkReverse(iTextAttribute).CheckState = System.Windows.Forms.CheckState.Checked Then
					bit_flag = bit_flag + 4
				End If
				If chkUnderline(iTextAttribute).CheckState = System.Windows.Forms.CheckState.Checked Then
					bit_flag = bit_flag + 8
				End If
				If chkDblHigh(iTextAttribute).CheckState = System.Windows.Forms.CheckState.Checked Then
					bit_flag = bit_flag + 16
				End If
				If chkDblWide(iTextAttribute).CheckState = System.Windows.Forms.CheckState.Checked Then
					bit_flag = bit_flag + 32
				End If
				If chkCompressed(iTextAttribute).CheckState = System.Windows.Forms.CheckState.Checked Then
					bit_flag = bit_flag + 64
				End If
				' BoldSub takes the top bit of the first byte here, so every substitution flag
				' after it sits one bit lower in bit_flag2 than it does in bit_flag3 of the new
				' command.
				If chkBoldSub(iTextAttribute).CheckState = System.Windows.Forms.CheckState.Checked Then
					bit_flag = bit_flag + 128
				End If
				
				' bit_flag2 holds the remaining substitution flags; for example, ItalicSub and
				' CompressedSub checked gives 1 + 32 = 33.
				bit_flag2 = 0
				
				If chkItalicSub(iTextAttribute).CheckState = System.Windows.Forms.CheckState.Checked Then
					bit_flag2 = bit_flag2 + 1
				End If
				If chkReverseSub(iTextAttribute).CheckState = System.Windows.Forms.CheckState.Checked Then
					bit_flag2 = bit_flag2 + 2
				End If
				If chkUnderlineSub(iTextAttribute).CheckState = System.Windows.Forms.CheckState.Checked Then
					bit_flag2 = bit_flag2 + 4
				End If
				If chkDblHighSub(iTextAttribute).CheckState = System.Windows.Forms.CheckState.Checked Then
					bit_flag2 = bit_flag2 + 8
				End If
				If chkDblWideSub(iTextAttribute).CheckState = System.Windows.Forms.CheckState.Checked Then
					bit_flag2 = bit_flag2 + 16
				End If
				If chkCompressedSub(iTextAttribute).CheckState = System.Windows.Forms.CheckState.Checked Then
					bit_flag2 = bit_flag2 + 32
				End If
				If chkColorSub(iTextAttribute).CheckState = System.Windows.Forms.CheckState.Checked Then
					bit_flag2 = bit_flag2 + 64
				End If
				If chkColorReverseSub(iTextAttribute).CheckState = System.Windows.Forms.CheckState.Checked Then
					bit_flag2 = bit_flag2 + 128
				End If
				
				' Each value is passed through Hex2 and the results are joined with single spaces
				' after the [HEX] tag: three fixed leading values, the slot index, then the two
				' flag bytes.
				f.WriteLine("[HEX] " & Hex2(31) & " " & Hex2(3) & " " & Hex2(23) & " " & Hex2(iIndex) & " " & Hex2(bit_flag) & " " & Hex2(bit_flag2))
				f.WriteLine("[DELAY] 2")
			Next 
		End If
		
		' The blank line separates this section from the next one in the file and is written after
		' either branch.
		f.WriteLine("")
		
		Exit Function
		
ErrorRoutine: 
		MsgBox("there was an error writing text attribute substitution information to the receipt format file.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation Or MsgBoxStyle.MsgBoxHelp, "")
		WriteTextAttributeSubstitution = False
	End Function
	
	''' <summary>
	''' Writes the color-capable form of the substitution records for the two slots and does not
	''' write the section header or trailing blank line, which the caller supplies.
	''' </summary>
	Private Function WriteNewTextAttributeSubstitution(ByRef f As StreamWriter) As Boolean
		Dim iIndex As Short, iTextAttribute As Short
		Dim bit_flag, bit_flag2, bit_flag3, bit_flag4 As Short
		
		WriteNewTextAttributeSubstitution = True
		
		On Error GoTo ErrorRoutine
		' a new way to write commands based on a new functionality
		
		f.WriteLine("[MESSAGE] ...Using the new command!")
		
		For iTextAttribute = 0 To 1
			' Slots 0 and 1 become indexes 17 and 18.
			iIndex = iTextAttribute + 17
			
			bit_flag = 0
			If chkBold(iTextAttribute).CheckState = System.Windows.Forms.CheckState.Checked Then
				bit_flag = bit_flag + 1
			End If
			If chkItalic(iTextAttribute).CheckState = System.Windows.Forms.CheckState.Checked Then
				bit_flag = bit_flag + 2
			End If
			If chkReverse(iTextAttribute).CheckState = System.Windows.Forms.CheckState.Checked Then
				bit_flag = bit_flag + 4
			End If
			If chkUnderline(iTextAttribute).CheckState = System.Windows.Forms.CheckState.Checked Then
				bit_flag = bit_flag + 8
			End If
			If chkDblHigh(iTextAttribute).CheckState = System.Windows.Forms.CheckState.Checked Then
				bit_flag = bit_flag + 16
			End If
			If chkDblWide(iTextAttribute).CheckState = System.Windows.Forms.CheckState.Checked Then
				bit_flag = bit_flag + 32
			End If
			If chkCompressed(iTextAttribute).CheckState = System.Windows.Forms.CheckState.Checked Then
				bit_flag = bit_flag + 64
			End If
			' Color takes the top bit of the first byte, so ColorReverse moves into the low bit of
			' bit_flag2.
			If chkColor(iTextAttribute).CheckState = System.Windows.Forms.CheckState.Checked Then
				bit_flag = bit_flag + 128
			End If
			
			bit_flag2 = 0
			
			If chkColorReverse(iTextAttribute).CheckState = System.Windows.Forms.CheckState.Checked Then
				bit_flag2 = bit_flag2 + 1
			End If
			
			bit_flag3 = 0
			
			' bit_flag3 holds all eight substitution flags in order; for example, BoldSub and
			' ColorSub checked gives 1 + 128 = 129.
			If chkBoldSub(iTextAttribute).CheckState = System.Windows.Forms.CheckState.Checked Then
				bit_flag3 = bit_flag3 + 1
			End If
			If chkItalicSub(iTextAttribute).CheckState = System.Windows.Forms.CheckState.Checked Then
				bit_flag3 = bit_flag3 + 2
			End If
			If chkReverseSub(iTextAttribute).CheckState = System.Windows.Forms.CheckState.Checked Then
				bit_flag3 = bit_flag3 + 4
			End If
			If chkUnderlineSub(iTextAttribute).CheckState = System.Windows.Forms.CheckState.Checked Then
				bit_flag3 = bit_flag3 + 8
			End If
			If chkDblHighSub(iTextAttribute).CheckState = System.Windows.Forms.CheckState.Checked Then
				bit_flag3 = bit_flag3 + 16
			End If
			If chkDblWideSub(iTextAttribute).CheckState = System.Windows.Forms.CheckState.Checked Then
				bit_flag3 = bit_flag3 + 32
			End If
			If chkCompressedSub(iTextAttribute).CheckState = System.Windows.Forms.CheckState.Checked Then
				bit_flag3 = bit_flag3 + 64
			End If
			If chkColorSub(iTextAttribute).CheckState = System.Windows.Forms.CheckState.Checked Then
				bit_flag3 = bit_flag3 + 128
			End If
			
			bit_flag4 = 0
			
			If chkColorReverseSub(iTextAttribute).CheckState = System.Windows.Forms.CheckState.Checked Then
				bit_flag4 = bit_flag4 + 1
			End If
			
			' Same leading values and slot index as the old record, followed by four flag bytes
			' instead of two.
			f.WriteLine("[HEX] " & Hex2(31) & " " & Hex2(3) & " " & Hex2(23) & " " & Hex2(iIndex) & " " & Hex2(bit_flag) & " " & Hex2(bit_flag2) & " " & Hex2(bit_flag3) & " " & Hex2(bit_flag4))
			' Each record here is followed by a delay of 20, compared with 2 after each old-form
			' record.
			f.WriteLine("[DELAY] 20")
		Next 
		
		Exit Function
		
ErrorRoutine: 
		MsgBox("there was an error writing text attribute substitution information to the receipt format file.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation Or MsgBoxStyle.MsgBoxHelp, "")
		WriteNewTextAttributeSubstitution = False
	End Function
	
	''' <summary>
	''' Writes one trigger for each icon code from 192 through 255 (64 codes) by calling
	''' WriteOneLegacyColorTrigger.
	''' </summary>
	Private Function WriteLegacyColorTriggers(ByRef FF As StreamWriter) As Boolean
		Dim iColorIcon As Short
		
		WriteLegacyColorTriggers = True
		
		On Error GoTo ErrorRoutine
		
		FF.WriteLine("' Legacy Color Triggers")
		FF.WriteLine("[MESSAGE] Writing Legacy Color Triggers...")
		
		For iColorIcon = 192 To 255
			' The loop stops at the first trigger that reports failure and returns False, so the
			' codes after it are not written.
			If Not WriteOneLegacyColorTrigger(FF, iColorIcon) Then
				WriteLegacyColorTriggers = False
				Exit For
			End If
		Next iColorIcon
		
		' The blank line is still written after a failed trigger, because Exit For only leaves the
		' loop.
		FF.WriteLine("")
		
		Exit Function
		
ErrorRoutine: 
		MsgBox("there was an error writing legacy color trigger information to the receipt format file.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation Or MsgBoxStyle.MsgBoxHelp, "")
		WriteLegacyColorTriggers = False
	End Function
End Class
