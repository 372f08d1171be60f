' Builds a tagged script for a sample receipt, one line per WriteLine, each line starting with
' [TEXT], [HEX] or [QUOTE]. It summarizes the features that are currently configured, reading them
' from controls on frmMain and from module-level tables (the logo records, lcItem, rcgItem,
' fcgItem, csgItem). The header, the canned receipt, the per-feature sections and the footer each
' write to a stream the caller supplies and return True, or False if an error is raised partway;
' lines already written by then stay in the stream. PrintSingleLineSampleRcpt is separate: it
' writes one string to its own file and hands that file to SendFileToPrinter. RemoveQuotes and
' HexString are standalone string helpers.
Option Strict Off
Option Explicit On

Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Module modSampleRcpt
	
	''' <summary>
	''' Writes the same opening HEX line as PrintSampleRcpt, then the caller's strInput unchanged,
	''' then a fixed note. The note warns that user-defined triggers can match the sample text.
	''' </summary>
	Function PrintSampleRcptHeader(ByRef f As Scripting.TextStream, ByRef strInput As String) As Boolean
		On Error GoTo ErrHandler
		
		' The result is set to True before any output, so it only becomes False if one of the
		' WriteLine calls raises an error and control jumps to ErrHandler.
		PrintSampleRcptHeader = True
		
		f.WriteLine("[HEX] 19")
		f.WriteLine(strInput)
		f.WriteLine("[TEXT] ")
		f.WriteLine("[TEXT] This sample receipt will exercise the")
		f.WriteLine("[TEXT] typical features you have configured")
		f.WriteLine("[TEXT] using ReceiptWare.")
		f.WriteLine("[TEXT] ")
		f.WriteLine("[TEXT] The receipt might not print as expected")
		f.WriteLine("[TEXT] if any of the triggers you have defined")
		f.WriteLine("[TEXT] unintentionally match the text of this")
		f.WriteLine("[TEXT] receipt.")
		f.WriteLine("[TEXT] ")
		
		
		Exit Function
		
ErrHandler: 
		PrintSampleRcptHeader = False
		Exit Function
	End Function
	
	''' <summary>
	''' Writes a fixed grocery receipt after the caller's strInput line. All amounts, totals and
	''' savings are literal strings and nothing is computed, so any edit to one figure must be
	''' matched by hand in the others.
	''' </summary>
	Function PrintSampleRcpt(ByRef f As Scripting.TextStream, ByRef strInput As String) As Boolean
		On Error GoTo ErrHandler
		
		PrintSampleRcpt = True
		
		f.WriteLine("[HEX] 19")
		f.WriteLine(strInput)
		f.WriteLine("[HEX] 1B 21 08")
		f.WriteLine("[TEXT]                  Spa#: 10")
		f.WriteLine("[TEXT]                Cashier: Amy")
		f.WriteLine("[TEXT]                 12/01/2011")
		f.WriteLine("[TEXT]            12:00 PM  Seq # 0118")
		f.WriteLine("[HEX] 12")
		f.WriteLine("[TEXT]    PREFFERED MEMBER")
		f.WriteLine("[HEX] 12")
		f.WriteLine("[TEXT]        PURCHASE")
		f.WriteLine("[TEXT] ")
		f.WriteLine("[TEXT] ")
		f.WriteLine("[TEXT]    Corn on the cob                   $21.09")
		f.WriteLine("[TEXT]            3 lbs @$7.03ea")
		f.WriteLine("[TEXT]            $1.01 Club Savings")
		f.WriteLine("[TEXT] ")
		f.WriteLine("[TEXT]    Watermelon                        $ 4.99")
		f.WriteLine("[TEXT]            Special Sale")
		f.WriteLine("[TEXT] ")
		f.WriteLine("[TEXT]    Tomatoes                          $20.80")
		f.WriteLine("[TEXT]            10 lbs @$2.08ea")
		f.WriteLine("[TEXT]            $1.85 Club Savings")
		f.WriteLine("[TEXT] ")
		f.WriteLine("[TEXT]    Cucumber                          $ 5.10")
		f.WriteLine("[TEXT]            5 lbs @$1.02ea")
		f.WriteLine("[TEXT]            $0.75 Club Savings")
		f.WriteLine("[TEXT] ")
		f.WriteLine("[TEXT] ")
		f.WriteLine("[TEXT]            Tax@8%                    $ 4.16")
		f.WriteLine("[TEXT] ")
		f.WriteLine("[TEXT] ")
		f.WriteLine("[TEXT]    Amount                            $56.14")
		f.WriteLine("[TEXT] ")
		f.WriteLine("[TEXT] ")
		f.WriteLine("[TEXT]        Payment Visa#:  ************7895")
		f.WriteLine("[TEXT] ")
		f.WriteLine("[TEXT] ")
		f.WriteLine("[TEXT]            You saved $3.61 by being")
		f.WriteLine("[TEXT]            a Club PREFERRED member")
		f.WriteLine("[TEXT] ")
		' The closing HEX line is the same one PrintSampleRcptFooter writes, so this receipt ends
		' the same way as the full sample does.
		f.WriteLine("[HEX] 1B 4A FF 19")
		
		
		Exit Function
		
ErrHandler: 
		PrintSampleRcpt = False
		Exit Function
	End Function
	
	''' <summary>
	''' Reports, for each of the four legacy graphics (top logo, bottom logo, margin message,
	''' watermark), whether it is defined and what spacing to expect. A graphic counts as defined
	''' when the matching file text box on frmMain is non-empty. The spacing figures come from the
	''' global logo records.
	''' </summary>
	Function PrintSampleRcptLG(ByRef f As Object) As Boolean
		On Error GoTo ErrHandler
		
		PrintSampleRcptLG = True
		
		f.WriteLine("[TEXT] Legacy Graphics")
		If frmMain.DefInstance.tbTLFile.Text <> "" Then
			f.WriteLine("[TEXT] *You have defined a top logo.")
			' The stored value is divided by 200, rounded to one decimal, and followed by a
			' literal double-quote mark. For example, a maxTopMargin of 300 prints as 1.5.
			f.WriteLine("[TEXT]  -There should be at least " & VB6.Format(System.Math.Round(topLogoRecord.maxTopMargin / 200, 1), "") & """ between")
			f.WriteLine("[TEXT]   the top of the receipt and the start")
			f.WriteLine("[TEXT]   of the logo.")
			f.WriteLine("[TEXT]  -There should be at least " & VB6.Format(System.Math.Round(topLogoRecord.maxBottomText / 200, 1), "") & """ between")
			f.WriteLine("[TEXT]   the bottom of the logo and the first")
			f.WriteLine("[TEXT]   text on the receipt.")
		Else
			f.WriteLine("[TEXT] *You have not defined a top logo.")
		End If
		f.WriteLine("[TEXT] ")
		
		If frmMain.DefInstance.tbBLFile.Text <> "" Then
			f.WriteLine("[TEXT] *You have defined a bottom logo.")
			f.WriteLine("[TEXT]  -There should be at least " & VB6.Format(System.Math.Round(bottomLogoRecord.minBottomMargin / 200, 1), "") & """ between")
			f.WriteLine("[TEXT]   the last text on the receipt and the start")
			f.WriteLine("[TEXT]   of the logo.")
			f.WriteLine("[TEXT]  -There should be at least " & VB6.Format(System.Math.Round(bottomLogoRecord.maxBottomText / 200, 1), "") & """ between")
			f.WriteLine("[TEXT]   the bottom of the logo and the end")
			f.WriteLine("[TEXT]   of the receipt.")
		Else
			f.WriteLine("[TEXT] *You have not defined a bottom logo.")
		End If
		f.WriteLine("[TEXT] ")
		
		If frmMain.DefInstance.tbRLFile.Text <> "" Then
			f.WriteLine("[TEXT] *You have defined a margin message.")
			f.WriteLine("[TEXT]  -There should be at least " & VB6.Format(System.Math.Round(ribbonLogoRecord.maxBottomText / 200, 1), "") & """ between")
			f.WriteLine("[TEXT]   the start of text on the receipt and the")
			f.WriteLine("[TEXT]   start of the margin message.")
			' Unlike the other spacing figures, the leapfrog margin is divided by 25.4. For
			' example, 127 prints as 5.
			f.WriteLine("[TEXT]  -There should be at least " & VB6.Format(System.Math.Round(ribbonLogoRecord.minLeapfrogMargin / 25.4, 1), "") & """ between")
			f.WriteLine("[TEXT]   consecutive margin messages.  Consecutive")
			f.WriteLine("[TEXT]   margin messages may be on opposite sides")
			f.WriteLine("[TEXT]   of the receipt.")
			' Only the values 0 to 3 are described. Any other value of sides writes no line here.
			Select Case ribbonLogoRecord.sides
				Case 0
					f.WriteLine("[TEXT]  -The margin messages should print")
					f.WriteLine("[TEXT]   concurrently in both margins.")
				Case 1
					f.WriteLine("[TEXT]  -The margin messages should print in an")
					f.WriteLine("[TEXT]   alternating fashion in both margins.")
				Case 2
					f.WriteLine("[TEXT]  -The margin messages should print in the")
					f.WriteLine("[TEXT]   right margin only.")
				Case 3
					f.WriteLine("[TEXT]  -The margin messages should print in the")
					f.WriteLine("[TEXT]   left margin only.")
			End Select
		Else
			f.WriteLine("[TEXT] *You have not defined a margin message.")
		End If
		f.WriteLine("[TEXT] ")
		
		If frmMain.DefInstance.tbWMFile.Text <> "" Then
			f.WriteLine("[TEXT] *You have defined a watermark.")
			f.WriteLine("[TEXT]  -There should be at least " & VB6.Format(System.Math.Round(watermarkLogoRecord.maxBottomText / 200, 1), "") & """ between")
			f.WriteLine("[TEXT]   the start of text on the receipt and the")
			f.WriteLine("[TEXT]   start of the watermark.")
			f.WriteLine("[TEXT]  -There should be at least " & VB6.Format(System.Math.Round(watermarkLogoRecord.minLeapfrogMargin / 25.4, 1), "") & """ between")
			f.WriteLine("[TEXT]   consecutive watermarks.")
			' Prints the trackbar's current Value, followed by a percent sign.
			f.WriteLine("[TEXT]  -The watermark graphic is shaded " & VB6.Format(frmMain.DefInstance.trackbarWMShadeVal.Value, "") & "%.")
		Else
			f.WriteLine("[TEXT] *You have not defined a watermark.")
		End If
		f.WriteLine("[TEXT] ")
		
		
		Exit Function
		
ErrHandler: 
		PrintSampleRcptLG = False
		Exit Function
	End Function
	
	''' <summary>
	''' Describes each of the two attribute substitutions. A defined substitution gets a list of its
	''' source attributes, then a list of its replacement attributes, then a centred demo line in
	''' which "Super Savings" is printed with the source attributes switched on.
	''' </summary>
	Function PrintSampleRcptTAS(ByRef f As Object) As Boolean
		On Error GoTo ErrHandler
		
		PrintSampleRcptTAS = True
		
		Dim i, TC As Short
		
		f.WriteLine("[TEXT] Text Attribute Substitution")
		For i = 0 To 1
			' A substitution counts as defined when at least one of its nine source check boxes is
			' checked (CheckState = 1). The replacement ("Sub") boxes do not affect this test.
			If frmMain.DefInstance.chkBold(i).CheckState = 1 Or frmMain.DefInstance.chkItalic(i).CheckState = 1 Or frmMain.DefInstance.chkUnderline(i).CheckState = 1 Or frmMain.DefInstance.chkCompressed(i).CheckState = 1 Or frmMain.DefInstance.chkDblHigh(i).CheckState = 1 Or frmMain.DefInstance.chkDblWide(i).CheckState = 1 Or frmMain.DefInstance.chkReverse(i).CheckState = 1 Or frmMain.DefInstance.chkColor(i).CheckState = 1 Or frmMain.DefInstance.chkColorReverse(i).CheckState = 1 Then
				f.WriteLine("[TEXT] *Substitution #" & VB6.Format(i + 1, "") & " - Any text printed with")
				
				f.WriteLine("[TEXT]  the following attributes:")
				
				If frmMain.DefInstance.chkColor(i).CheckState = 1 Then
					f.WriteLine("[TEXT]    Color")
				End If
				If frmMain.DefInstance.chkBold(i).CheckState = 1 Then
					f.WriteLine("[TEXT]    Bold")
				End If
				If frmMain.DefInstance.chkItalic(i).CheckState = 1 Then
					f.WriteLine("[TEXT]    Italic")
				End If
				If frmMain.DefInstance.chkUnderline(i).CheckState = 1 Then
					f.WriteLine("[TEXT]    Underline")
				End If
				If frmMain.DefInstance.chkCompressed(i).CheckState = 1 Then
					f.WriteLine("[TEXT]    Compressed")
				End If
				If frmMain.DefInstance.chkDblHigh(i).CheckState = 1 Then
					f.WriteLine("[TEXT]    Double High")
				End If
				If frmMain.DefInstance.chkDblWide(i).CheckState = 1 Then
					f.WriteLine("[TEXT]    Double Wide")
				End If
				If frmMain.DefInstance.chkReverse(i).CheckState = 1 Then
					f.WriteLine("[TEXT]    Reverse")
				End If
				If frmMain.DefInstance.chkColorReverse(i).CheckState = 1 Then
					f.WriteLine("[TEXT]    Color Reverse")
				End If
				f.WriteLine("[TEXT]  will be printed with the following")
				f.WriteLine("[TEXT]  attributes:")
				
				If frmMain.DefInstance.chkColorSub(i).CheckState = 1 Then
					f.WriteLine("[TEXT]    Color")
				End If
				If frmMain.DefInstance.chkBoldSub(i).CheckState = 1 Then
					f.WriteLine("[TEXT]    Bold")
				End If
				If frmMain.DefInstance.chkItalicSub(i).CheckState = 1 Then
					f.WriteLine("[TEXT]    Italic")
				End If
				If frmMain.DefInstance.chkUnderlineSub(i).CheckState = 1 Then
					f.WriteLine("[TEXT]    Underline")
				End If
				If frmMain.DefInstance.chkCompressedSub(i).CheckState = 1 Then
					f.WriteLine("[TEXT]    Compressed")
				End If
				If frmMain.DefInstance.chkDblHighSub(i).CheckState = 1 Then
					f.WriteLine("[TEXT]    Double High")
				End If
				If frmMain.DefInstance.chkDblWideSub(i).CheckState = 1 Then
					f.WriteLine("[TEXT]    Double Wide")
				End If
				If frmMain.DefInstance.chkReverseSub(i).CheckState = 1 Then
					f.WriteLine("[TEXT]    Reverse")
				End If
				If frmMain.DefInstance.chkColorReverseSub(i).CheckState = 1 Then
					f.WriteLine("[TEXT]    Color Reverse")
				End If
				f.WriteLine("[TEXT] ")
				f.WriteLine("[TEXT]  In the following text, the words ""Super""")
				f.WriteLine("[TEXT]  Savings"" are printed with the chosen")
				f.WriteLine("[TEXT]  attributes enabled:")
				f.WriteLine("[TEXT] ")
				
				f.WriteLine("[HEX] 1B 61 01")
				f.WriteLine("[TEXT] Welcome to Your Supermarket")
				f.WriteLine("[TEXT] The home of [NP]")
				' These tests treat any nonzero CheckState as set, whereas the lists above test
				' for exactly 1. Each of these four attributes gets its own HEX line.
				If frmMain.DefInstance.chkColor(i).CheckState Then f.WriteLine("[HEX] 1B 72 02")
				If frmMain.DefInstance.chkItalic(i).CheckState Then f.WriteLine("[HEX] 1B 49 01")
				If frmMain.DefInstance.chkReverse(i).CheckState Then f.WriteLine("[HEX] 1D 42 01")
				If frmMain.DefInstance.chkColorReverse(i).CheckState Then f.WriteLine("[HEX] 1D 85 01 02")
				' The remaining attributes are added together into one value that follows 1B 21.
				' For example, Bold plus Double Wide gives TC = 8 + 32 = 40, which is passed to
				' modHexAscInt.Hex2.
				TC = 0
				If frmMain.DefInstance.chkBold(i).CheckState Then TC = TC + 8
				If frmMain.DefInstance.chkUnderline(i).CheckState Then TC = TC + 128
				If frmMain.DefInstance.chkDblHigh(i).CheckState Then TC = TC + 16
				If frmMain.DefInstance.chkDblWide(i).CheckState Then TC = TC + 32
				If frmMain.DefInstance.chkCompressed(i).CheckState Then TC = TC + 1
				f.WriteLine("[HEX] 1B 21 " & modHexAscInt.Hex2(TC))
				f.WriteLine("[TEXT] Super Savings")
				' Written right after the demo words, so only "Super Savings" carries the chosen
				' attributes. The lines that follow return to the plain format.
				f.WriteLine("[HEX] 1B 40 1B 61 01 1B 72 00")
				f.WriteLine("[TEXT] and Friendly People!")
				f.WriteLine("[HEX] 1B 61 00")
			Else
				' Every loop pass, defined or not, ends with the blank line written after this If
				' block.
				f.WriteLine("[TEXT] *Substitution #" & VB6.Format(i + 1, "") & " has not been defined.")
			End If
			f.WriteLine("[TEXT] ")
		Next i
		
		
		Exit Function
		
ErrHandler: 
		PrintSampleRcptTAS = False
		Exit Function
	End Function
	
	
	''' <summary>
	''' Writes one sample line for each legacy color trigger, so the printed result shows which
	''' triggers produce color.
	''' </summary>
	Function PrintSampleRcptLCT(ByRef f As Object) As Boolean
		On Error GoTo ErrHandler
		
		PrintSampleRcptLCT = True
		
		Dim i, L As Short
		
		f.WriteLine("[TEXT] Legacy Color Triggers")
		f.WriteLine("[TEXT] *The following lines contain legacy color")
		f.WriteLine("[TEXT]  triggers, and should print in color.")
		f.WriteLine("[TEXT] ")
		' Only table entries 192 through 255 are checked, and entries with an empty trigger are
		' skipped. Each line starts with its index, for example "#200 some text ... and more
		' text".
		For i = 192 To 255
			If lcItem(i).trigger <> "" Then
				' L is the position of the first apostrophe, so any nonzero value means the
				' trigger contains one. Such lines are wrapped in double quotes and tagged [QUOTE]
				' instead of [TEXT].
				L = InStr(lcItem(i).trigger, "'")
				If L Then
					f.WriteLine("[QUOTE] ""#" & VB6.Format(i, "") & " some text " & lcItem(i).trigger & " and more text""")
				Else
					f.WriteLine("[TEXT] #" & VB6.Format(i, "") & " some text " & lcItem(i).trigger & " and more text")
				End If
			End If
		Next i
		f.WriteLine("[TEXT] ")
		
		
		Exit Function
		
ErrHandler: 
		PrintSampleRcptLCT = False
		Exit Function
	End Function
	
	''' <summary>
	''' Lists the parameters of each valid retail conditional graphic between RCG_INDEX_MIN and
	''' RCG_INDEX_MAX. Entries whose rcgValid is False are skipped.
	''' </summary>
	Function PrintSampleRcptRCG(ByRef f As Object) As Boolean
		On Error GoTo ErrHandler
		
		PrintSampleRcptRCG = True
		
		Dim i As Short
		
		f.WriteLine("[TEXT] Retail Conditional Graphics")
		f.WriteLine("[TEXT] *The following lines contain text that")
		f.WriteLine("[TEXT]  triggers all defined conditional graphics.")
		f.WriteLine("[TEXT]  If any graphic is defined to overlay the")
		f.WriteLine("[TEXT]  text, then lines will be printed to cause")
		f.WriteLine("[TEXT]  the graphic to print.")
		f.WriteLine("[TEXT] ")
		For i = RCG_INDEX_MIN To RCG_INDEX_MAX
			If rcgItem(i).rcgValid Then
				f.WriteLine("[TEXT]  -Graphic #" & i & " has the following parameters:")
				
				' The date/time type is described only when the graphic is triggered by date/time
				' alone. When totalEnable is set, a single line covers both triggers and
				' timeDateType is not reported. Types other than 0 to 2 write no line.
				If rcgItem(i).totalEnable Then
					If rcgItem(i).timeDateEnable Then
						f.WriteLine("[TEXT]     -Graphic is triggered by total format and date/time")
					Else
						f.WriteLine("[TEXT]     -Graphic is triggered by total format")
					End If
				Else
					If rcgItem(i).timeDateEnable Then
						f.WriteLine("[TEXT]     -Graphic is triggered by  date/time")
						Select Case rcgItem(i).timeDateType
							Case 0
								f.WriteLine("[TEXT]     -Date/Time type is AM/PM")
							Case 1
								f.WriteLine("[TEXT]     -Date/Time type is Every Other Day")
							Case 2
								f.WriteLine("[TEXT]     -Date/Time type is Start Date / End Date")
						End Select
					End If
				End If
				
				f.WriteLine("[TEXT] ")
			End If
		Next i
		f.WriteLine("[TEXT] ")
		
		
		Exit Function
		
ErrHandler: 
		PrintSampleRcptRCG = False
		Exit Function
	End Function
	
	''' <summary>
	''' Lists the parameters of each valid entry of fcgItem between FCG_INDEX_MIN and FCG_INDEX_MAX.
	''' </summary>
	Function PrintSampleRcptFCG(ByRef f As Object) As Boolean
		On Error GoTo ErrHandler
		
		PrintSampleRcptFCG = True
		
		Dim i As Short
		
		f.WriteLine("[TEXT] Retail Conditional Graphics")
		f.WriteLine("[TEXT] *The following lines contain text that")
		f.WriteLine("[TEXT]  triggers all defined conditional graphics.")
		f.WriteLine("[TEXT]  If any graphic is defined to overlay the")
		f.WriteLine("[TEXT]  text, then lines will be printed to cause")
		f.WriteLine("[TEXT]  the graphic to print.")
		f.WriteLine("[TEXT] ")
		For i = FCG_INDEX_MIN To FCG_INDEX_MAX
			If fcgItem(i).fcgValid Then
				f.WriteLine("[TEXT]  -Graphic #" & i & " has the following parameters:")
				
				' The deposit/balance format is reported only when the total trigger is off. Only
				' depBalType 0 (balance) and 1 (deposit) are described.
				If fcgItem(i).totalEnable Then
					f.WriteLine("[TEXT]     -Graphic is triggered by total format")
				Else
					If fcgItem(i).depBalEnable Then
						Select Case fcgItem(i).depBalType
							Case 0
								f.WriteLine("[TEXT]     -Graphic is triggered by Balance Amount format")
							Case 1
								f.WriteLine("[TEXT]     -Graphic is triggered by Deposit Amount format")
						End Select
					End If
				End If
				
				
				' Unlike PrintSampleRcptRCG, the date/time trigger and its type are reported
				' whether or not a total or deposit/balance trigger was reported above.
				If fcgItem(i).timeDateEnable Then
					f.WriteLine("[TEXT]     -Graphic is triggered by Date/Time")
					Select Case fcgItem(i).timeDateType
						Case 0
							f.WriteLine("[TEXT]     -Date/Time type is AM/PM")
							'Every Other Day
						Case 1
							f.WriteLine("[TEXT]     -Date/Time type is Every Other Day")
							'Start Date / End Date
						Case 2
							f.WriteLine("[TEXT]     -Date/Time type is Start Date / End Date")
					End Select
				End If
				
				f.WriteLine("[TEXT] ")
			End If
		Next i
		f.WriteLine("[TEXT] ")
		
		
		Exit Function
		
ErrHandler: 
		PrintSampleRcptFCG = False
		Exit Function
	End Function
	
	''' <summary>
	''' For each surround graphic that has a trigger, writes its settings, then a line built to set
	''' off that trigger, then blank lines sized to the graphic's boxes.
	''' </summary>
	Function PrintSampleRcptCSG(ByRef f As Object) As Boolean
		On Error GoTo ErrHandler
		
		PrintSampleRcptCSG = True
		
		Dim i, L, TC, j, TL As Short
		
		f.WriteLine("[TEXT] Conditional Surround Graphics")
		f.WriteLine("[TEXT] *The following lines contain text that")
		f.WriteLine("[TEXT]  triggers all defined conditional surround")
		f.WriteLine("[TEXT]  graphics.")
		f.WriteLine("[TEXT] ")
		f.WriteLine("[TEXT]  TIP:  To see if the graphic properly")
		f.WriteLine("[TEXT]  surrounds your text, overlay the sample")
		f.WriteLine("[TEXT]  receipt on a real receipt and hold the two")
		f.WriteLine("[TEXT]  up to the light.")
		f.WriteLine("[TEXT] ")
		' Only entries 16 through 121 are checked. An entry is treated as defined when its trigger
		' text is non-empty.
		For i = 16 To 121
			If csgItem(i).trigger <> "" Then
				f.WriteLine("[TEXT]  -Graphic #" & VB6.Format(i, "") & " has the following parameters:")
				' In this Select and the ones after it, values with no matching Case write
				' nothing. For example, a graphic value of 3 or 4 produces no shape line.
				Select Case csgItem(i).mode
					Case 1
						f.WriteLine("[TEXT]     -Pre-circle line, circle line(s).")
					Case 2
						f.WriteLine("[TEXT]     -Pre-circle line, circle line(s),")
						f.WriteLine("[TEXT]      post-circle line.")
					Case 3
						f.WriteLine("[TEXT]     -Circle line(s), Post-circle line.")
					Case 4
						f.WriteLine("[TEXT]     -Circle line(s).")
				End Select
				
				Select Case csgItem(i).type
					Case 1
						f.WriteLine("[TEXT]     -Trigger is on the line above the")
						f.WriteLine("[TEXT]      line(s) to be circled.")
					Case 2
						f.WriteLine("[TEXT]     -Trigger is on the first line to be circled.")
					Case 3
						f.WriteLine("[TEXT]     -Trigger is character attribute for ")
						f.WriteLine("[TEXT]      circled text.")
					Case 4
						f.WriteLine("[TEXT]     -Trigger spans two lines.  The trigger")
						f.WriteLine("[TEXT]      is on the line above the line(s) to be")
						f.WriteLine("[TEXT]      circled, and the auxiliary trigger is")
						f.WriteLine("[TEXT]      on the first line to be circled.")
				End Select
				
				Select Case csgItem(i).bReplace
					Case False
						f.WriteLine("[TEXT]     -Graphic des not replace trigger line.")
					Case True
						f.WriteLine("[TEXT]     -Graphic replaces trigger line.")
				End Select
				
				Select Case csgItem(i).bTextColor
					Case False
						f.WriteLine("[TEXT]     -Surrounded text prints in black.")
					Case True
						f.WriteLine("[TEXT]     -Surrounded text prints in color.")
				End Select
				
				Select Case csgItem(i).graphic
					Case 0
						f.WriteLine("[TEXT]     -Surround shape is a rectangle.")
					Case 1
						f.WriteLine("[TEXT]     -Surround shape is an oval.")
					Case 2
						f.WriteLine("[TEXT]     -Surround shape is an ellipse.")
					Case 5
						f.WriteLine("[TEXT]     -Surround shape is a freehand ellipse.")
				End Select
				
				Select Case csgItem(i).bShapeColor
					Case False
						f.WriteLine("[TEXT]     -Surround graphic prints in black.")
					Case True
						f.WriteLine("[TEXT]     -Surround graphic prints in color.")
				End Select
				
				f.WriteLine("[TEXT]  The trigger line follows this line.")
				' A type 3 graphic is triggered by character attributes rather than text, so the
				' sample line is printed with the attributes themselves turned on instead of
				' containing the trigger string.
				If csgItem(i).type = 3 Then
					TC = 0
					' Bits 1, 8, 16, 32 and 64 of attributes are summed into one 1B 21 value,
					' while bits 2 and 4 each get their own HEX line. For example, attributes = 9
					' gives TC = 8 + 128 = 136.
					If (csgItem(i).attributes And 1) Then TC = TC + 8 '  /* bold */
					'  if attributes & 2 then send italic on - 0x1B x49 x01
					If (csgItem(i).attributes And 2) Then f.WriteLine("[HEX] 1B 49 01")
					'  if attributes & 4 then send reverse on - 0x1B x42 x01
					If (csgItem(i).attributes And 4) Then f.WriteLine("[HEX] 1B 42 01")
					If (csgItem(i).attributes And 8) Then TC = TC + 128 '  /* underline */
					If (csgItem(i).attributes And 16) Then TC = TC + 16 '  /* double high */
					If (csgItem(i).attributes And 32) Then TC = TC + 32 '  /* double wide */
					If (csgItem(i).attributes And 64) Then TC = TC + 1 '  /* compressed */
					f.WriteLine("[HEX] 1B 21 " & modHexAscInt.Hex2(TC))
					f.WriteLine("[TEXT]  #" & VB6.Format(i, "") & " some text in selected attributes")
					' These three lines turn the combined, reverse and italic settings back off,
					' so the lines that follow print plainly.
					f.WriteLine("[HEX] 1B 21 00")
					f.WriteLine("[HEX] 1B 42 00")
					f.WriteLine("[HEX] 1B 49 00")
				Else
					' Same apostrophe rule as the legacy color triggers: a trigger containing an
					' apostrophe is quoted and tagged [QUOTE].
					L = InStr(csgItem(i).trigger, "'")
					If L Then
						f.WriteLine("[QUOTE] ""#" & VB6.Format(i, "") & " some text " & csgItem(i).trigger & " and more text""")
					Else
						f.WriteLine("[TEXT] #" & VB6.Format(i, "") & " some text " & csgItem(i).trigger & " and more text")
					End If
					' The auxiliary trigger goes on the line straight after the main trigger line,
					' which matches the two-line layout described for type 4.
					If csgItem(i).auxTrigger <> "" Then
						L = InStr(csgItem(i).auxTrigger, "'")
						If L Then
							f.WriteLine("[QUOTE] ""#" & VB6.Format(i, "") & " some text " & csgItem(i).auxTrigger & " and more text""")
						Else
							f.WriteLine("[TEXT] #" & VB6.Format(i, "") & " other text " & csgItem(i).auxTrigger & " yet more text")
						End If
					End If
				End If
				
				' TL is the taller of the two box heights plus one. For example, heights 3 and 5
				' give TL = 6 blank lines, and one more blank line is written after the loop.
				TL = csgItem(i).csgBox.height + 1
				If TL < csgItem(i).dsaBox.height + 1 Then TL = csgItem(i).dsaBox.height + 1
				For j = 1 To TL
					f.WriteLine("[TEXT] ")
				Next j
				f.WriteLine("[TEXT] ")
			End If
		Next i
		f.WriteLine("[TEXT] ")
		
		Exit Function
		
ErrHandler: 
		PrintSampleRcptCSG = False
		Exit Function
	End Function
	
	''' <summary>
	''' Writes only a fixed notice. No configured settings are read here.
	''' </summary>
	Function PrintSampleRcptNT(ByRef f As Object) As Boolean
		On Error GoTo ErrHandler
		
		PrintSampleRcptNT = True
		
		f.WriteLine("[TEXT] Logo Suspension Triggers")
		f.WriteLine("[TEXT] *Logo Suspension Triggers are supported in ")
		f.WriteLine("[TEXT] the product, but not demonstrated in this")
		f.WriteLine("[TEXT] sample receipt.")
		f.WriteLine("[TEXT]   ")
		
		
		Exit Function
		
ErrHandler: 
		PrintSampleRcptNT = False
		Exit Function
	End Function
	
	''' <summary>
	''' Ends the sample with a closing line and the same HEX line that PrintSampleRcpt ends with.
	''' </summary>
	Function PrintSampleRcptFooter(ByRef f As Object) As Boolean
		On Error GoTo ErrHandler
		
		PrintSampleRcptFooter = True
		f.WriteLine("[TEXT] This is the end of the sample receipt.")
		f.WriteLine("[HEX] 1B 4A FF 19")
		
		
		Exit Function
		
ErrHandler: 
		PrintSampleRcptFooter = False
		Exit Function
	End Function
	
	''' <summary>
	''' Writes the single string s to samplereceipt.txt in the application's folder and passes that
	''' file to SendFileToPrinter. The function returns False only if the download utility cannot be
	''' found or an error is raised.
	''' </summary>
	Function PrintSingleLineSampleRcpt(ByRef s As String) As Boolean
		On Error GoTo ErrHandler
		
		PrintSingleLineSampleRcpt = True
		
		Dim fo As Object
		Dim f As Scripting.TextStream
		Dim filepath As String
		Dim res As Boolean
		
		' The check comes before any file is created, so a missing utility leaves no file behind.
		If Not FindPcDownloadUtility(False) Then
			MsgBox("This utility cannot locate the POS Download utility.", MsgBoxStyle.MsgBoxHelp + MsgBoxStyle.Exclamation, "")
			PrintSingleLineSampleRcpt = False
			Exit Function
		End If
		fo = CreateObject("Scripting.FileSystemObject")
		filepath = VB6.GetPath & "\samplereceipt.txt"
		' The second argument allows an existing samplereceipt.txt to be overwritten, so each call
		' replaces the previous contents.
		f = fo.CreateTextFile(filepath, True)
		f.WriteLine(s)
		' The stream is closed before the path is handed on, so the written line is in the file
		' when SendFileToPrinter reads it.
		f.Close()
		res = SendFileToPrinter(filepath)
		
		
		Exit Function
		
ErrHandler: 
		PrintSingleLineSampleRcpt = False
		Exit Function
	End Function
	
	
	''' <summary>
	''' Empty input leaves the function at once with the empty result. Any error shows a message box
	''' and returns an empty string.
	''' </summary>
	Function HexString(ByRef strInput As String) As String
		On Error GoTo ErrHandler
		
		Dim i, Res As Short
		Dim TS As String
		
		
		HexString = ""
		Res = Len(strInput)
		TS = ""
		
		If Res <> 0 Then
			For i = 1 To Res
			Next i
		Else
			Exit Function
		End If
		
		HexString = TS
		
		Exit Function
		
ErrHandler: 
		MsgBox("Internal Error converting String to Hex String")
		HexString = ""
		Exit Function
	End Function
	
	Function RemoveQuotes(ByRef strInput As String) As String
		On Error GoTo ErrHandler
		
		Dim i As Byte
		Dim JJ As String
		
		Dim Res As String
		
		' The result is preset to the input, so every path that does not strip quotes, including
		' the error path, returns the text unchanged.
		JJ = strInput
		RemoveQuotes = JJ
		
		' Asc raises an error on an empty string, so empty input goes to the handler and the
		' function returns it unchanged.
		i = Asc(Mid(JJ, 1, 1))
		If i = 34 Then
			i = Asc(Right(JJ, 1))
			' Only text that both starts and ends with a double quote is stripped. Any other input
			' is returned unchanged.
			If i = 34 Then
				' Length minus two drops the first and last characters. For example, the
				' five-character input "abc" in quotes gives Mid from position 2 for 3 characters,
				' which is abc.
				Res = CStr(Len(JJ))
				RemoveQuotes = Mid(JJ, 2, CInt(CDbl(Res) - 2))
				
				Exit Function
			End If
		End If
		
		Exit Function
		
ErrHandler: 
		' A single quote character on its own has length 1, so Mid is asked for -1 characters and
		' raises an error. This handler then shows the message, and the input comes back
		' unchanged.
		MsgBox(" Internal remove quote error. " & Str(Err.Number) & ": " & Err.Description)
		Exit Function
		
	End Function
End Module
