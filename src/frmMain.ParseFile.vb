' Loads a saved receipt format file back into the form's controls, logo records and item tables.
' ParseFile reads the file one line at a time. It hands each [HEX] line to ParseCmdLine, which
' decodes the bytes and sets shared state: thisCmdIsAScan, thisCmdIsATest, needRCGIndex,
' upcomingRCGScanID, nextCmdIsBLPrintSpeed, bAlt and the msTriggerHelper fields. That state
' decides how later [HEX], [TEXT] and [QUOTE] lines are read, so the lines must be handled
' strictly in file order. ParseTextBox separately scans the user additions text for [FILE], [LOGO]
' and [BMP] references and lists the file names in lbFileRef. The menu handlers route print and
' Save As.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Reads a receipt format file as Save writes it back into the form. [HEX] commands go to
	''' ParseCmdLine, the [TEXT] or [QUOTE] line after a trigger string command is that string for
	''' the item msTriggerHelper names, and the text lines of scans and tests go to readScans and
	''' readTests. Logo lines fill the file boxes; everything after cUserSectionKey is the user
	''' additions.
	''' </summary>
	Private Sub ParseFile(ByRef sFileName As String)
		Dim fp As New System.IO.StreamReader(sFileName)
		Dim sLine, s As String
		Dim parts() As String
		Dim cmd() As Short
		Dim cmdLen, printSpeed, i As Short
		Dim logo As Integer
		
		' Reset the state that carries from one line to the next, so that flags left over from an
		' earlier load cannot claim the first lines of this file. printSpeed always holds the
		' value decoded from the most recent [HEX] line.
		printSpeed = 0
		msTriggerHelper.bInTriggerStringCmd = False
		thisCmdIsAScan = False
		thisCmdIsATest = False
		needRCGIndex = False
		Do While fp.Peek() >= 0
			sLine = fp.ReadLine()
			' The user section runs to the end of the file. After ReadToEnd, Peek returns -1 and
			' the loop ends. The changed flag is cleared because loaded text is not a user edit.
			If sLine = cUserSectionKey Then
				tbUserCmds.Text = fp.ReadToEnd()
				mbUserAdditionsChanged = False
			ElseIf sLine = cBaudRateKey Then
				mnuMaxRate.Checked = True
				lblMaxSpeed.Visible = True
			ElseIf sLine.StartsWith("' Define trigger #") Then
				' Legacy colour and logo suspension commands carry no item number; this comment does.
				msTriggerHelper.logoIndex = Val(Mid(sLine, 19))
			ElseIf sLine.StartsWith("' EOD:") Then
				' Mid(sLine, 7) drops the six-character "' EOD:" prefix. The text goes to
				' whichever item index ParseCmdLine read most recently.
				If financial_version Then fcgItem(currentFCGIndex).everyOtherDayTxt = Mid(sLine, 7) Else rcgItem(currentRCGIndex).everyOtherDayTxt = Mid(sLine, 7)
			ElseIf UCase(VB.Left(sLine, 5)) = "[HEX]" Then
				' Empty entries are dropped, so repeated spaces do no harm. cmd is 1-based and
				' cmd(0) is unused. For example, "[HEX] 1F 03 16 32" gives cmdLen 4 and cmd(1..4)
				' = 31, 3, 22, 50.
				parts = Mid(sLine, 6).Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
				cmdLen = parts.Length
				' ParseCmdLine's tests read up to eight bytes past the position they look at, so
				' the bytes after the command are there, as zero.
				ReDim cmd(cmdLen + 8)
				For i = 1 To cmdLen
					cmd(i) = Val("&H" & parts(i - 1))
				Next i
				' The raw line is passed as well, because ParseCmdLine matches some markers as
				' text. Those markers only match when the line uses uppercase hex with single
				' spaces.
				Call ParseCmdLine(cmd, cmdLen, printSpeed, sLine)
			ElseIf (UCase(VB.Left(sLine, 6)) = "[TEXT]" Or UCase(VB.Left(sLine, 7)) = "[QUOTE]") And msTriggerHelper.bInTriggerStringCmd Then
				' The string follows the tag and a space, and a [QUOTE] string its opening quote.
				s = Mid(sLine, InStr(sLine, "]") + 2)
				If UCase(VB.Left(sLine, 7)) = "[QUOTE]" Then s = Mid(s, 2)
				s = VB.Left(s, msTriggerHelper.triggerLen)
				logo = msTriggerHelper.logoIndex
				' Trigger types not listed here store nothing, but the pending flag is still
				' cleared below.
				Select Case msTriggerHelper.ttTriggerType
					Case enumTriggerType.ttConditionalSurroundGraphics
						If msTriggerHelper.bAuxTrigger Then csgItem(logo).auxTrigger = s Else csgItem(logo).trigger = s
					Case enumTriggerType.ttLegacyColor
						lcItem(logo).trigger = s
					Case enumTriggerType.ttNegative
						' The first byte is the feature mask only while delay is on; bit 7 of the count
						' is the replace flag.
						ntItem(logo).trigger = s
						ntItem(logo).featureMask = msTriggerHelper.ntRecord.featureMask
						' delayMask is reduced to a 0/1 flag. For example, a suspendCount of &H85
						' gives bReplace True and a count of 5.
						ntItem(logo).delayMask = IIf(msTriggerHelper.ntRecord.delayMask <> 0, 1, 0)
						ntItem(logo).bReplace = (msTriggerHelper.ntRecord.suspendCount And &H80) <> 0
						ntItem(logo).suspendCount = msTriggerHelper.ntRecord.suspendCount And &H7F
				End Select
				' Clearing the flag stops a following [TEXT] line from also being taken as a
				' trigger string.
				msTriggerHelper.bInTriggerStringCmd = False
			ElseIf UCase(VB.Left(sLine, 6)) = "[TEXT]" And thisCmdIsAScan Then
				' The flag is cleared before the call, so only the first [TEXT] line after a scan
				' marker goes to readScans.
				thisCmdIsAScan = False
				readScans(sLine)
			ElseIf UCase(VB.Left(sLine, 6)) = "[TEXT]" And thisCmdIsATest Then
				thisCmdIsATest = False
				readTests(sLine)
			ElseIf UCase(VB.Left(sLine, 6)) = "[LOGO]" Or UCase(VB.Left(sLine, 5)) = "[BMP]" Then
				' The logo number is hex, as ParseTextBox reads it; the file name follows after spaces.
				s = Trim(Mid(sLine, InStr(sLine, "]") + 1))
				logo = 0
				i = 1
				Do While i <= Len(s) And hexVal(Mid(s, i, 1)) >= 0
					logo = logo * 16 + hexVal(Mid(s, i, 1))
					i = i + 1
				Loop
				s = Trim(Mid(s, i))
				' Logo numbers outside the listed cases are ignored.
				Select Case logo
					Case LEGACY_TOP
						chkTL.CheckState = System.Windows.Forms.CheckState.Checked
						tbTLFile.Text = s
						' This is the print speed from the [HEX] line just before this one.
						' ParseCmdLine sets it to 0 unless that line held a speed command.
						topLogoRecord.printSpeed = printSpeed
					Case LEGACY_WATERMARK, LEGACY_WATERMARKLOGO
						chkWM.CheckState = System.Windows.Forms.CheckState.Checked
						tbWMFile.Text = s
					Case LEGACY_RIBBON
						chkMM.CheckState = System.Windows.Forms.CheckState.Checked
						tbRLFile.Text = s
					' The ten bottom logo slots are numbered by their offset from BL_INDEX_MIN.
					Case BL_INDEX_MIN To BL_INDEX_MAX
						Select Case logo - BL_INDEX_MIN
							Case 0 : chkBL0.Checked = True : tbBLFile0.Text = s
							Case 1 : chkBL1.Checked = True : tbBLFile1.Text = s
							Case 2 : chkBL2.Checked = True : tbBLFile2.Text = s
							Case 3 : chkBL3.Checked = True : tbBLFile3.Text = s
							Case 4 : chkBL4.Checked = True : tbBLFile4.Text = s
							Case 5 : chkBL5.Checked = True : tbBLFile5.Text = s
							Case 6 : chkBL6.Checked = True : tbBLFile6.Text = s
							Case 7 : chkBL7.Checked = True : tbBLFile7.Text = s
							Case 8 : chkBL8.Checked = True : tbBLFile8.Text = s
							Case 9 : chkBL9.Checked = True : tbBLFile9.Text = s
						End Select
					Case RCG_INDEX_MIN To RCG_INDEX_MAX
						' The file name goes to fcgItem or rcgItem, but the print speed always
						' goes to cgItem.
						If financial_version Then fcgItem(logo).FileName = s Else rcgItem(logo).FileName = s
						cgItem(logo).printSpeed = printSpeed
				End Select
			End If
		Loop
		fp.Close()
	End Sub
	
	''' <summary>
	''' Decodes one [HEX] line. cmd holds cmdLen bytes from index 1, followed by zero padding, and
	''' cmdStr is the original text. Results go straight into form controls, logo records, item
	''' arrays and msTriggerHelper. printSpeed is the only value returned. Each position j is tested
	''' against the patterns in order, and most matches end the scan with Exit For, so normally only
	''' one command per line is decoded.
	''' </summary>
	Private Sub ParseCmdLine(ByRef cmd() As Short, ByRef cmdLen As Short, ByRef printSpeed As Short, ByRef cmdStr As String)
		
		Dim i, j, k, l, m, n, o, p, q, r, s, t, ua, ub As Short
		Dim logoIndex As Short
		Dim F As Short
		' Static, so the value survives between calls and between loads. It is set by a 27/114
		' command and read when a later 31 3 22 21 command stores bShapeColor, so that command
		' must come first.
		Static bAlt As Boolean
		
		printSpeed = 0
		
		' These markers are matched anywhere in cmdStr. Each arms a pending index read. The total
		' test marker 1F 03 16 10 stands alone; a trigger definition begins with the same bytes.
		' upcomingRCGScanID counts how many later commands to pass over first: 1 skips one
		' command, and 0 reads the very next one.
		If cmdStr.indexOf("1F 03 16 32") > -1 Then
            thisCmdIsAScan = True
            needRCGIndex = True
            upcomingRCGScanID = 1
		ElseIf cmdStr.indexOf("1F 03 16 33") > -1 Then
            thisCmdIsATest = True
            needRCGIndex = True
            upcomingRCGScanID = 1
		ElseIf cmdLen = 4 And cmdStr.indexOf("1F 03 16 10") > -1 Then
            thisCmdIsATest = True
            needRCGIndex = True
            upcomingRCGScanID = 0
		Else
			If needRCGIndex Then
                ' The command that is passed over still falls through to the byte scan below and
                ' is decoded normally.
                If upcomingRCGScanID > 0 Then
                    upcomingRCGScanID = upcomingRCGScanID - 1
                ElseIf upcomingRCGScanID = 0 Then
                    ' Substring(6, 2) is the first byte's text right after "[HEX] ". For example,
                    ' "[HEX] 0C 00" gives index 12. This relies on exactly one space after the
                    ' tag. Return skips decoding the rest of this line.
                    currentRCGIndex = TwoDigitHex_To_Decimal(cmdStr.Substring(6, 2))
                    currentFCGIndex = TwoDigitHex_To_Decimal(cmdStr.Substring(6, 2))
                    needRCGIndex = False
                    Return
                End If
            End If
			' The (cmdLen - j) checks stop a pattern from starting too close to the end. The eight
			' padding zeros cover any reads past cmdLen that remain.
			For j = 1 To cmdLen
				If (cmdLen - j) >= 2 And cmd(j) = 27 And cmd(j + 1) = 114 Then
					If cmd(j + 2) <> 0 Then
                        bAlt = True
					Else
                        bAlt = False
					End If
                    msTriggerHelper.bInTriggerStringCmd = False
					Exit For
				ElseIf (cmdLen - j) >= 3 And cmd(j) = 29 And cmd(j + 1) = 160 Then 
					' The speed is two bytes, low byte first. For example, 2C 01 gives 44 + 256 *
					' 1 = 300.
					printSpeed = cmd(j + 2) + 256 * cmd(j + 3)
                    ' A pending trigger string survives a speed command only while the trigger
                    ' type is conditional graphics.
                    If msTriggerHelper.ttTriggerType <> enumTriggerType.ttConditionalGraphics Then
                        msTriggerHelper.bInTriggerStringCmd = False
                    End If

                    ' The 1D 22 31 marker on an earlier line sets this flag. It applies to a
                    ' single speed command.
                    If nextCmdIsBLPrintSpeed Then
                        bottomLogoRecord.printSpeed = printSpeed
                        nextCmdIsBLPrintSpeed = False
                    End If

					Exit For
				ElseIf (cmdLen - j) >= 3 And cmd(j) = 29 And cmd(j + 1) = 129 Then 
					' Only types 0, 1, 4 and 5 are accepted. Any other value shows a warning and
					' leaves gintPaperType as it was.
					Select Case cmd(j + 2)
						Case 0
							gintPaperType = 0
						Case 1
							gintPaperType = 1
						Case 4
							gintPaperType = 4
						Case 5
							gintPaperType = 5
						Case Else
							MsgBox("Unknown Paper type in AXI file.")
					End Select
					Exit For
				ElseIf (cmdLen - j) >= 3 And cmd(j) = 31 And cmd(j + 1) = 3 And cmd(j + 2) = 22 And cmd(j + 3) = 23 Then 
                    msTriggerHelper.bInTriggerStringCmd = False
                    ' This command carries no item number. ParseFile takes the number from the "'
                    ' Define trigger #" comment line.
                    msTriggerHelper.ttTriggerType = enumTriggerType.ttLegacyColor
					Exit For
				ElseIf (cmdLen - j) >= 5 And cmd(j) = 31 And cmd(j + 1) = 3 And cmd(j + 2) = 22 And cmd(j + 3) = 1 Then 
					' A zero pair means the defaults. Otherwise s is stored as the byte minus 100,
					' so 105 gives 5.
					If cmd(j + 4) = 0 And cmd(j + 5) = 0 Then 
                        topLogoRecord.s = TL_PARAM_S
                        topLogoRecord.p = TL_PARAM_P
                        topLogoRecord.printSpeed = 0
					Else
                        topLogoRecord.s = cmd(j + 4) - 100
                        topLogoRecord.p = cmd(j + 5)
					End If
                    msTriggerHelper.bInTriggerStringCmd = False
					Exit For

                ElseIf cmdStr.indexOf("1F 03 16 37") > -1 Then
                    If cmd(j + 6) = 0 And cmd(j + 7) = 0 Then
                        bottomLogoRecord.s = BL_PARAM_S
                        bottomLogoRecord.p = BL_PARAM_P
                        bottomLogoRecord.printSpeed = 0
                    Else
                        bottomLogoRecord.s = cmd(j + 6)
                        bottomLogoRecord.p = cmd(j + 7)
                    End If
                    msTriggerHelper.bInTriggerStringCmd = False

                    Exit For
                ElseIf cmdStr.indexOf("1D 22 31") > -1 Then
                    ' Only marks that the next print speed command belongs to the bottom logo.
                    nextCmdIsBLPrintSpeed = True
                    Exit For
				ElseIf (cmdLen - j) >= 5 And cmd(j) = 31 And cmd(j + 1) = 3 And cmd(j + 2) = 22 And cmd(j + 3) = 2 Then 
					If cmd(j + 4) = 0 And cmd(j + 5) = 0 Then 
                        watermarkLogoRecord.s = WM_PARAM_S
                        watermarkLogoRecord.r = WM_PARAM_R
					Else
                        watermarkLogoRecord.s = cmd(j + 4)
                        watermarkLogoRecord.r = cmd(j + 5)
					End If
                    msTriggerHelper.bInTriggerStringCmd = False
					Exit For
				ElseIf (cmdLen - j) >= 6 And cmd(j) = 31 And cmd(j + 1) = 3 And cmd(j + 2) = 22 And cmd(j + 3) = 3 Then 
					If cmd(j + 4) = 0 And cmd(j + 5) = 0 Then 
                        ribbonLogoRecord.s = RL_PARAM_S
                        ribbonLogoRecord.r = RL_PARAM_R
                        ribbonLogoRecord.t = RL_PARAM_T
					Else
                        ribbonLogoRecord.s = cmd(j + 4)
                        ribbonLogoRecord.r = cmd(j + 5)
                        ribbonLogoRecord.t = cmd(j + 6)
					End If
                    msTriggerHelper.bInTriggerStringCmd = False
					Exit For
				ElseIf (cmdLen - j) >= 4 And cmd(j) = 29 And cmd(j + 1) = 139 And cmd(j + 2) = 244 And cmd(j + 4) = 241 Then 
					' The shade is the byte between the fixed 244 and 241 bytes. A value outside
					' the trackbar's Minimum..Maximum makes the Value assignment throw.
					trackbarWMShadeVal.Value = cmd(j + 3)
					lbShadeVal.Text = CStr(trackbarWMShadeVal.Value)
                    msTriggerHelper.bInTriggerStringCmd = False
					Exit For
					
				ElseIf (cmdLen - j) >= 6 And cmd(j) = 31 And cmd(j + 1) = 3 And cmd(j + 2) = 22 And cmd(j + 3) = 22 Then 
					' The stored start is the byte minus 1 and the width is the byte plus 1. For
					' example, 5, 9, 3 gives start 4, width 10, height 3. The item is the one
					' named by the last trigger definition.
					k = cmd(j + 4) - 1
					l = cmd(j + 5) + 1
					m = cmd(j + 6)
					logoIndex = msTriggerHelper.logoIndex
					csgItem(logoIndex).dsaBox.start = k
					csgItem(logoIndex).dsaBox.width = l
					csgItem(logoIndex).dsaBox.height = m

                    msTriggerHelper.bInTriggerStringCmd = False
					Exit For
				ElseIf (cmdLen - j) >= 7 And cmd(j) = 31 And cmd(j + 1) = 3 And cmd(j + 2) = 22 And cmd(j + 3) = 8 Then
                    ' There is no Exit For here, so the scan moves on to later positions.
                    bytLegacyOptionsLB = cmd(j + 6)
				ElseIf (cmdLen - j) >= 8 And cmd(j) = 31 And cmd(j + 1) = 3 And cmd(j + 2) = 22 And cmd(j + 3) = 21 Then 
					' Here the item index comes from the command itself. The stored height is the
					' byte plus 2.
					logoIndex = (cmd(j + 4))
					n = cmd(j + 5)
					k = cmd(j + 6)
					l = cmd(j + 7)
					m = cmd(j + 8)
					csgItem(logoIndex).graphic = n
                    csgItem(logoIndex).csgBox.start = k
                    csgItem(logoIndex).csgBox.width = l
                    csgItem(logoIndex).csgBox.height = m + 2
                    csgItem(logoIndex).bShapeColor = bAlt
                    msTriggerHelper.bInTriggerStringCmd = False
                     Exit For
				ElseIf (cmdLen - j) >= 7 And cmd(j) = 31 And cmd(j + 1) = 3 And cmd(j + 2) = 22 And cmd(j + 3) = 16 And cmd(j + 6) = 48 Then 
                    ' The raw bytes are kept until the [TEXT] line arrives. ParseFile then splits
                    ' them into the ntItem fields.
                    msTriggerHelper.ntRecord.delayMask = cmd(j + 4)
                    msTriggerHelper.ntRecord.featureMask = cmd(j + 5)
                    msTriggerHelper.ntRecord.suspendCount = cmd(j + 7)
                    msTriggerHelper.bInTriggerStringCmd = False
                    msTriggerHelper.ttTriggerType = enumTriggerType.ttNegative
					Exit For
				ElseIf (cmdLen - j) >= 7 And cmd(j) = 31 And cmd(j + 1) = 3 And cmd(j + 2) = 22 And cmd(j + 3) = 16 And cmd(j + 6) = 48 Then 
                    cgItem(logoIndex).justification = cmd(j + 5)
					If (cmd(j + 7) And 128) = 0 Then
                        cgItem(logoIndex).behavior = 0
					Else
                        cgItem(logoIndex).behavior = 1
					End If
					If (cmd(j + 7) And 64) = 0 Then
                        cgItem(logoIndex).duplicate = 0
					Else
                        cgItem(logoIndex).duplicate = 1
					End If
                    msTriggerHelper.ttTriggerType = enumTriggerType.ttDelayed
					
                ElseIf (cmdLen - j) >= 7 And cmd(j) = 31 And cmd(j + 1) = 3 And cmd(j + 2) = 22 And cmd(j + 3) = 16 Then
                    ' Byte j+4 is the item, j+5 the type or justification, j+6 the mode and j+7
                    ' the flag bits. The first Select checks F against the mode; on a bad value it
                    ' shows a warning and leaves the method, and the fields already written stay
                    ' as they are. The second Select sets the trigger type and the flags.
                    logoIndex = cmd(j + 4)
                    F = cmd(j + 5)
                    k = cmd(j + 6)
                    l = cmd(j + 7)
                    msTriggerHelper.bInTriggerStringCmd = False
                    msTriggerHelper.logoIndex = logoIndex
                    msTriggerHelper.triggerType = F
                    Select Case k
                        Case 1
                            csgItem(logoIndex).type = F
                            csgItem(logoIndex).mode = k
                            If F <> 1 And F <> 4 Then
                                MsgBox("The command to define the trigger contains an invalid trigger type parameter.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxHelp, "")
                                Exit Sub
                            End If
                        Case 2
                            csgItem(logoIndex).type = F
                            csgItem(logoIndex).mode = k
                            If F <> 1 And F <> 4 Then
                                MsgBox("The command to define the trigger contains an invalid trigger type parameter.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxHelp, "")
                                Exit Sub
                            End If
                        Case 3
                            csgItem(logoIndex).type = F
                            csgItem(logoIndex).mode = k
                            If F <> 2 And F <> 3 Then
                                MsgBox("The command to define the trigger contains an invalid trigger type parameter.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxHelp, "")
                                Exit Sub
                            End If
                        Case 4
                            csgItem(logoIndex).type = F
                            csgItem(logoIndex).mode = k
                            If F <> 2 And F <> 3 Then
                                MsgBox("The command to define the trigger contains an invalid trigger type parameter.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxHelp, "")
                                Exit Sub
                            End If
                        Case 17
                            cgItem(logoIndex).justification = F
                            cgItem(logoIndex).mode = k
                            If F <> 0 And F <> 1 And F <> 2 Then
                                MsgBox("The command to define the trigger contains an invalid justification parameter.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxHelp, "")
                                Exit Sub
                            End If
                        Case 19
                            cgItem(logoIndex).justification = F
                            cgItem(logoIndex).mode = k
                            If F <> 0 And F <> 1 Then
                                MsgBox("The command to define the trigger contains an invalid justification parameter.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxHelp, "")
                                Exit Sub
                            End If
                        Case 32
                            cgItem(logoIndex).justification = F
                        Case Else
                            MsgBox("The command to define the trigger contains an invalid mode parameter.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxHelp, "")
                            Exit Sub
                    End Select
                    Select Case k
                        Case 1
                            msTriggerHelper.ttTriggerType = enumTriggerType.ttConditionalSurroundGraphics
                            ' For example, l = 17 gives bTextColor True (17 >= 16) and bReplace
                            ' True (17 is odd).
                            csgItem(logoIndex).bTextColor = (l >= 16)
                            csgItem(logoIndex).bReplace = ((l Mod 2) <> 0)
                        Case 2
                            msTriggerHelper.ttTriggerType = enumTriggerType.ttConditionalSurroundGraphics
                            csgItem(logoIndex).bTextColor = (l >= 16)
                            csgItem(logoIndex).bReplace = ((l Mod 2) <> 0)
                        Case 3
                            msTriggerHelper.ttTriggerType = enumTriggerType.ttConditionalSurroundGraphics
                            csgItem(logoIndex).bTextColor = (l >= 16)
                            csgItem(logoIndex).bReplace = ((l Mod 2) <> 0)
                        Case 4
                            msTriggerHelper.ttTriggerType = enumTriggerType.ttConditionalSurroundGraphics
                            csgItem(logoIndex).bTextColor = (l >= 16)
                            csgItem(logoIndex).bReplace = ((l Mod 2) <> 0)
                        Case 17
                            msTriggerHelper.ttTriggerType = enumTriggerType.ttConditionalGraphics
                            cgItem(logoIndex).behavior = l
                        Case 19
                            msTriggerHelper.ttTriggerType = enumTriggerType.ttConditionalGraphics
                            cgItem(logoIndex).behavior = l
                        Case 32
                            msTriggerHelper.ttTriggerType = enumTriggerType.ttConditionalGraphics
                            cgItem(logoIndex).mode = 17
                            cgItem(logoIndex).location = 1
                            ' Bit 7 is the behavior and bit 6 the duplicate flag. For example, l =
                            ' 192 gives behavior 1 and duplicate 1. The item is also stored as
                            ' mode 17 at location 1.
                            cgItem(logoIndex).behavior = l \ 128
                            cgItem(logoIndex).duplicate = (l \ 64) And 1
                    End Select
                    Exit For

				ElseIf (cmdLen - j) >= 4 And cmd(j) = 31 And cmd(j + 1) = 3 And cmd(j + 2) = 22 And cmd(j + 3) = 17 Then 
					k = cmd(j + 4)
					' Lengths 1 to 23 are accepted. Outside that range a warning is shown and no
					' string is armed by this command.
					If k < 1 Or k > 23 Then 
						MsgBox("The command to set the trigger string contains an invalid length parameter.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxHelp, "")
						Exit For
					ElseIf k = 1 And (cmdLen - j) >= 5 And msTriggerHelper.triggerType = 3 Then 
						'attribute trigger has an exception
                        logoIndex = msTriggerHelper.logoIndex
                        ' With trigger type 3 and length 1, the attribute byte is inside the
                        ' command itself, so no [TEXT] line follows and the trigger gets a fixed
                        ' label.
                        csgItem(logoIndex).attributes = cmd(j + 5)
                        msTriggerHelper.bAuxTrigger = False
                        msTriggerHelper.bInTriggerStringCmd = False
                        csgItem(logoIndex).trigger = "Attribute Trigger"
                    Else
                        ' Arms ParseFile to take the next [TEXT] or [QUOTE] line as the trigger
                        ' string, cut to k characters.
                        msTriggerHelper.triggerLen = k
                        msTriggerHelper.bAuxTrigger = False
                        msTriggerHelper.bInTriggerStringCmd = True
                    End If
                    Exit For
					
				ElseIf (cmdLen - j) >= 4 And cmd(j) = 31 And cmd(j + 1) = 3 And cmd(j + 2) = 22 And cmd(j + 3) = 18 Then 
					k = cmd(j + 4)
					If k < 1 Or k > 23 Then 
						MsgBox("The command to set the auxiliary trigger string contains an invalid length parameter.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxHelp, "")
						Exit For
					Else
                        ' Same as the trigger string, but ParseFile stores the string as
                        ' auxTrigger, and only for conditional surround graphics.
                        msTriggerHelper.bInTriggerStringCmd = True
                        msTriggerHelper.bAuxTrigger = True
                        msTriggerHelper.triggerLen = k
                    End If
                    Exit For

				ElseIf (cmdLen - j) >= 5 And cmd(j) = 31 And cmd(j + 1) = 3 And cmd(j + 2) = 23 Then 
                    ' Attribute substitution for control index 0 or 1. Boxes are only ever checked
                    ' here, never cleared, so boxes already checked stay checked. mbNotSaved is
                    ' reset because the values were loaded, not edited.
                    F = cmd(j + 3)
                    msTriggerHelper.bInTriggerStringCmd = False
					If F = 1 Or F = 2 Then 
						F = F - 1
						k = cmd(j + 4)
						l = cmd(j + 5)
						' Mod 2 tests the lowest bit and \ 2 shifts it away. Bits 0 to 7 of k are
						' bold, italic, reverse, underline, double high, double wide, compressed
						' and bold-sub. For example, k = 5 checks bold and reverse.
						If k Mod 2 Then chkBold(F).CheckState = 1
						k = k \ 2
						If k Mod 2 Then chkItalic(F).CheckState = 1
						k = k \ 2
						If k Mod 2 Then chkReverse(F).CheckState = 1
						k = k \ 2
						If k Mod 2 Then chkUnderline(F).CheckState = 1
						k = k \ 2
						If k Mod 2 Then chkDblHigh(F).CheckState = 1
						k = k \ 2
						If k Mod 2 Then chkDblWide(F).CheckState = 1
						k = k \ 2
						If k Mod 2 Then chkCompressed(F).CheckState = 1
						k = k \ 2
						If k Mod 2 Then chkBoldSub(F).CheckState = 1
						' l carries on with the remaining substitute attributes, starting from
						' italic-sub at bit 0.
						If l Mod 2 Then chkItalicSub(F).CheckState = 1
						l = l \ 2
						If l Mod 2 Then chkReverseSub(F).CheckState = 1
						l = l \ 2
						If l Mod 2 Then chkUnderlineSub(F).CheckState = 1
						l = l \ 2
						If l Mod 2 Then chkDblHighSub(F).CheckState = 1
						l = l \ 2
						If l Mod 2 Then chkDblWideSub(F).CheckState = 1
						l = l \ 2
						If l Mod 2 Then chkCompressedSub(F).CheckState = 1
						l = l \ 2
						If l Mod 2 Then chkColorSub(F).CheckState = 1
						l = l \ 2
						If l Mod 2 Then chkColorReverseSub(F).CheckState = 1
						mbNotSaved = False
					ElseIf F = 17 Or F = 18 Then 
						' This form uses four bytes. k holds the normal attributes with color as
						' bit 7, bit 0 of l is color reverse, m holds the substitute attributes,
						' and bit 0 of n is color reverse for the substitute.
						F = F - 17
						k = cmd(j + 4)
						l = cmd(j + 5)
						m = cmd(j + 6)
						n = cmd(j + 7)
						If k Mod 2 Then chkBold(F).CheckState = 1
						k = k \ 2
						If k Mod 2 Then chkItalic(F).CheckState = 1
						k = k \ 2
						If k Mod 2 Then chkReverse(F).CheckState = 1
						k = k \ 2
						If k Mod 2 Then chkUnderline(F).CheckState = 1
						k = k \ 2
						If k Mod 2 Then chkDblHigh(F).CheckState = 1
						k = k \ 2
						If k Mod 2 Then chkDblWide(F).CheckState = 1
						k = k \ 2
						If k Mod 2 Then chkCompressed(F).CheckState = 1
						k = k \ 2
						If k Mod 2 Then chkColor(F).CheckState = 1
						If l Mod 2 Then chkColorReverse(F).CheckState = 1
						If m Mod 2 Then chkBoldSub(F).CheckState = 1
						m = m \ 2
						If m Mod 2 Then chkItalicSub(F).CheckState = 1
						m = m \ 2
						If m Mod 2 Then chkReverseSub(F).CheckState = 1
						m = m \ 2
						If m Mod 2 Then chkUnderlineSub(F).CheckState = 1
						m = m \ 2
						If m Mod 2 Then chkDblHighSub(F).CheckState = 1
						m = m \ 2
						If m Mod 2 Then chkDblWideSub(F).CheckState = 1
						m = m \ 2
						If m Mod 2 Then chkCompressedSub(F).CheckState = 1
						m = m \ 2
						If m Mod 2 Then chkColorSub(F).CheckState = 1
						If n Mod 2 Then chkColorReverseSub(F).CheckState = 1
						mbNotSaved = False
					Else
						MsgBox("The command to set the text attribute substitution contains an invalid length parameter.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxHelp, "")
					End If
                    Exit For
				End If
			Next 
		End If
		
	End Sub
	
	''' <summary>
	''' Rebuilds the file reference list from the user additions text after UpdateFileReferenceList.
	''' Each line is cut at CR or LF, and the first tag found from the left decides how the line is
	''' handled.
	''' </summary>
	Private Function ParseTextBox() As Boolean
		
		Dim i, j, m As Short
		Dim s, t As String
		Dim x As Short
		Dim stringStart, stringLength As Short
		Dim hexVal_Renamed As Short
		
		UpdateFileReferenceList()
		
		stringLength = Len(tbUserCmds.Text)
		
		' m is a 1-based character position, and Mid past the end gives "", which ends the last
		' line. For example, with text "AB", the read at position 3 closes the line "AB", and the
		' read at 4 moves m to 5, past 2 + 2, which ends the function.
		m = 1
		Do
			t = ""
			Do 
				s = Mid(tbUserCmds.Text, m, 1)
				m = m + 1
				If m > stringLength + 2 Then Exit Function
				' A line ends at CR, LF or the end of the text. CRLF therefore yields an extra
				' empty line, which is skipped.
				If s <> vbCr And s <> vbLf And s <> "" Then t = t & s Else Exit Do
			Loop 
			If t = "" Then GoTo ParseString_NEXT
			
			x = Len(t)
			
			' A quote mark before any tag makes the rest of the line a comment, so tags after it
			' are never seen.
			For i = 1 To x
				'UPGRADE_WARNING: UCase has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
				If UCase(Mid(t, i, 6)) = "[LOGO]" Then 
					stringStart = i + 6 : GoTo ParseStringLogoFlag
				ElseIf UCase(Mid(t, i, 6)) = "[FILE]" Then 
					stringStart = i + 6 : GoTo ParseStringFileFlag
				ElseIf UCase(Mid(t, i, 5)) = "[BMP]" Then 
					stringStart = i + 5 : GoTo ParseStringLogoFlag
				ElseIf Mid(t, i, 1) = "'" Then 
					stringStart = i : GoTo ParseString_NEXT
					'UPGRADE_WARNING: UCase has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
				ElseIf UCase(Mid(t, i, 5)) = "[HEX]" Then 
					stringStart = i + 5 : GoTo ParseStringHex
				End If
			Next 
            GoTo ParseString_NEXT
' [HEX] lines add no file reference.
ParseStringHex: GoTo ParseString_NEXT
ParseStringFileFlag:
            ' Leading spaces and tabs are skipped, and everything left on the line is taken as the
            ' file name.
            i = stringStart 
            While i <= x
                If Mid(t, i, 1) = " " Or Mid(t, i, 1) = vbTab Then
                    i = i + 1
                Else
                    Exit While
                End If
            End While
            lbFileRef.Items.Add(Mid(t, i))
            GoTo ParseString_NEXT
ParseStringLogoFlag:
            i = stringStart 
            While i <= x
                If Mid(t, i, 1) = " " Or Mid(t, i, 1) = vbTab Then
                    i = i + 1
                Else
                    Exit While
                End If
            End While
            ' The logo number is parsed as hex up to the first non-hex character. Parsing stops
            ' once the value passes 255.
            j = 0
            While i <= x

                hexVal_Renamed = hexVal(Mid(t, i, 1))
                If hexVal_Renamed = -1 Then
                    Exit While
                Else
                    '/* hexVal is the value of the character in t at the ith position. */
                    j = (j * 16) + hexVal_Renamed
                    If j > 255 Then
                        ParseTextBox = False
                        Exit While
                    End If
                End If
                i = i + 1
            End While
            ' Only spaces are skipped before the file name here, not tabs.
            While i <= x
                If Mid(t, i, 1) = " " Then
                    i = i + 1
                Else
                    Exit While
                End If
            End While

            ' Logo numbers 240, 242, 244 and 128 to 137 add no entry. Every other number adds the
            ' file name.
            Select Case j
                Case 240
                Case 244
                Case 242
                Case 128, 129, 130, 131, 132, 133, 134, 135, 136, 137
                Case Else
                    'YOU'RE DOWNLOADING A LOGO, SO PUT THE FILE
                    'REFERENCE IN THE LISTBOX...
                    lbFileRef.Items.Add(Mid(t, i))
            End Select
ParseString_NEXT:
        Loop
		
	End Function
	
	
	''' <summary>
	''' The Popup event is forwarded to Click, so both events run the same action.
	''' </summary>
	Public Sub mnuFilePrint_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFilePrint.Popup
        mnuFilePrint_Click(eventSender, eventArgs)
    End Sub

    Public Sub mnuFilePrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFilePrint.Click
        Dim dlgPrint As New PrintDialog
        dlgPrint.ShowDialog()
    End Sub

    Public Sub mnuFileSaveAs_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileSaveAs.Popup
        mnuFileSaveAs_Click(eventSender, eventArgs)
    End Sub

    Public Sub mnuFileSaveAs_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileSaveAs.Click
        ' Saving is left entirely to SaveAs.
        SaveAs()
    End Sub

End Class
