' Builds and parses the text scans and tests of a receipt format file, for either retail or
' financial conditional items as chosen by financial_version. On writing, writeScansAndTests first
' sets the module's timeFormat and dateFormat strings from the formDateTimeFormat radio buttons.
' It then writes the date/time scan records for the chosen placement through WriteDateTimeScan,
' followed by the total scans and the tests of the enabled item slots as [HEX], [TEXT] and [DELAY]
' lines. On reading, readScans and readTests take one [TEXT] line at a time, strip its [TEXT]
' prefix and [NP] suffix, and fill either the item at currentRCGIndex or currentFCGIndex or, for
' date/time scans, the global placement, format-selection and preceding-character settings, which
' formDateTimeFormat.SetValues then shows. Most routines trap their own errors with a message box,
' and those that are functions then return False.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Text
Imports System.IO

Module modScansAndTests

    Dim timeFormats As String()
    Dim dateFormats As String()
    ''' <summary>
    ''' Current time scan format. setDateTimeFormat fills it from the form's time radio buttons
    ''' before writing. setTimeFormatFromFile overwrites it with each candidate it tries while
    ''' reading, so after a read it holds the matched pattern or the last candidate tried.
    ''' </summary>
    Dim timeFormat As String
    ''' <summary>
    ''' Current date scan format, kept the same way as timeFormat: it is set from the date radio
    ''' buttons before writing and from the candidates tried by setDateFormatFromFile while reading.
    ''' </summary>
    Dim dateFormat As String
    ''' <summary>
    ''' A single double-quote character. It wraps the literal pieces of a scan format, such as the :
    ''' and / separators, and marks the start and end of a quoted total label.
    ''' </summary>
    Dim quote As String = """"
    Dim errorMessage As String = ""

    ''' <summary>
    ''' Writes the whole scan-and-test section: clear and message lines, the date/time scans, then
    ''' the total scans and tests of the retail or financial items. It returns False only when a
    ''' statement in its own body raises an error. The Boolean results of the Write helpers are not
    ''' checked, because those helpers show their own failure messages.
    ''' </summary>
    Public Function writeScansAndTests(ByRef s As System.IO.StreamWriter) As Boolean

        writeScansAndTests = True

        On Error GoTo writeScansAndTests_Error

        'start with scans, always the same order and examples:
        ' 1 date before time:  "dd/mm/yyyy"22"h:2m:2" M"  
        ' 2 time before date: *h"2:"2m:2s" M "2M"/"2D"/"2y
        ' 3 same line full format: "Date:"2M / 2D / "Time" *h:2m
        '   separate line: :2m:2s

        setDateTimeFormat()

        s.WriteLine("[UTILITY] STAT CLEAR")
        s.WriteLine("RESP CLEAR")
        s.WriteLine("[MESSAGE] Setting up text scans")
        s.WriteLine("[MESSAGE] to load date and total from receipt data stream")
        ' A character count typed in the form becomes a skip prefix, so "3" becomes 3K. The text
        ' "0" means no prefix, so the variable stays empty and the format starts directly with its
        ' first field.
        Dim DateTimeIgnoreDateChars As String = ""
        If formDateTimeFormat.tbDTF_IgnoreDateCharacters.Text <> "0" Then
            DateTimeIgnoreDateChars = formDateTimeFormat.tbDTF_IgnoreDateCharacters.Text & "K"
        End If
        Dim DateTimeIgnoreTimeChars As String = ""
        If formDateTimeFormat.tbDTF_IgnoreTimeCharacters.Text <> "0" Then
            DateTimeIgnoreTimeChars = formDateTimeFormat.tbDTF_IgnoreTimeCharacters.Text & "K"
        End If
        ' date/time
        If formDateTimeFormat.rbDTP_SameLine_DateFirst.Checked Then
            ' On one line the prefix goes in front of whichever part comes first. The joined
            ' string then passes through removeDoubleQuotes, which replaces any pair of quotes
            ' left where one quoted literal ends and the next begins, for example a time ending
            ' A"M" followed by "Date:".
            WriteDateTimeScan(s, removeDoubleQuotes(DateTimeIgnoreDateChars & dateFormat & timeFormat), "date before time")
        ElseIf formDateTimeFormat.rbDTP_sameLine_TimeFirst.Checked Then
            WriteDateTimeScan(s, removeDoubleQuotes(DateTimeIgnoreTimeChars & timeFormat & dateFormat), "time before date")
        ElseIf formDateTimeFormat.rbDTP_NotOnSameLine.Checked Then
            ' With date and time on separate lines, two independent scans are written, time first,
            ' each with its own prefix. They skip removeDoubleQuotes because no two formats are
            ' joined. When no placement button is checked, no date/time scan is written at all.
            WriteDateTimeScan(s, DateTimeIgnoreTimeChars & timeFormat, "dateTime seperate lines")
            WriteDateTimeScan(s, DateTimeIgnoreDateChars & dateFormat, "dateTime seperate lines")
        End If
        ' total
        If financial_version Then
            ' financial
            WriteFCGScans(s)
            ' In both branches the scans are written before the tests, and only one of the two
            ' item sets is written per call.
            WriteFCGTests(s)
        Else
            ' retail
            WriteRCGScans(s)
            ' Retail path: WriteRCGScans writes only items whose totalEnable is on, while
            ' WriteRCGTests writes a test for any valid item that has a total part, a time/date
            ' part or both.
            WriteRCGTests(s)
        End If

        Exit Function

writeScansAndTests_Error:

        ' Reached only for errors raised in this body; any lines already written stay in the
        ' stream.
        MsgBox("Error while writing scans and tests.", MsgBoxStyle.MsgBoxHelp + MsgBoxStyle.Exclamation, "")
        writeScansAndTests = False

    End Function

    ''' <summary>
    ''' Sends a scan line to the financial or retail parser according to financial_version. Both
    ''' parsers take the line ByRef, so they strip the caller's string in place.
    ''' </summary>
    Public Function readScans(ByRef fLine As String) As Boolean
        If (financial_version = True) Then
            Return readFCGScan(fLine)
        Else
            Return readRCGScan(fLine)
        End If
    End Function

    ''' <summary>
    ''' Dispatches a test line the same way as readScans. The caller must already have set
    ''' currentFCGIndex or currentRCGIndex, because the parsers write into that item.
    ''' </summary>
    Public Function readTests(ByRef fLine As String) As Boolean
        If (financial_version = True) Then
            Return readFCGTest(fLine)
        Else
            Return readRCGTest(fLine)
        End If
    End Function

    ''' <summary>
    ''' Parses one retail scan line. A line containing *V{2C} is a total scan and fills totalText,
    ''' preceedCharIgnore and dollarSignPresent of rcgItem(currentRCGIndex). Any other line is taken
    ''' as a date/time scan: it sets the global placement, format selections and preceding
    ''' characters, then refreshes formDateTimeFormat. Shows a message and returns False when any
    ''' step raises an error.
    ''' </summary>
    Public Function readRCGScan(ByRef scan As String) As Boolean

        readRCGScan = True
        On Error GoTo readScanError

        'strip [TEXT] and [NP]
        scan = scan.Remove(0, "[TEXT] ".Length)
        ' Removes the first seven characters ([TEXT] plus a space) and the last four by count,
        ' without checking them. A line shorter than that raises an error and ends in
        ' readScanError.
        scan = scan.Remove(scan.Length - "[NP]".Length, "[NP]".Length)

        ' A total scan is recognised by *V{2C} anywhere in the line, as WriteRCGScans writes it.
        If scan.IndexOf("*V{2C}") <> -1 Then       'scan
            'look for text field in quotes after *V{2C}
            Dim startQuote As Short = scan.IndexOf(quote, 0) + 1
            Dim endQuote As Short
            endQuote = scan.IndexOf(quote, startQuote)
            Dim fieldLength As Short = endQuote - startQuote
            ' startQuote is the index just past the first quote, and endQuote is the next quote
            ' after it. For 3K"TOTAL"T*V{2C}, startQuote is 3, endQuote 8 and fieldLength 5,
            ' giving TOTAL.
            Dim theScan As String = scan.Substring(startQuote, fieldLength)
            rcgItem(currentRCGIndex).totalText = theScan
            ' look for preceeding characters:
            Dim pceedCharIndex As Short = 0
            ' Searches only the startQuote - 1 characters before the opening quote, so a K inside
            ' the label is not taken as the skip marker. In the example, K is found at 1 and the
            ' prefix is "3".
            pceedCharIndex = scan.IndexOf("K", 0, startQuote - 1)
            If pceedCharIndex < 0 Then
                ' 0 is the value WriteRCGScans compares against "0" to leave out the K prefix, so
                ' a total scan without a prefix is written back without one.
                rcgItem(currentRCGIndex).preceedCharIgnore = 0
            Else
                Dim preceedCharStr As String = scan.Substring(0, pceedCharIndex)
                rcgItem(currentRCGIndex).preceedCharIgnore = preceedCharStr
            End If
            ' look for dollar sign between quotes
            If scan.IndexOf("T*V{2C}") <> -1 Then
                ' A T directly before *V{2C} marks the dollar sign option, mirroring the T that
                ' WriteRCGScans inserts after the closing quote.
                rcgItem(currentRCGIndex).dollarSignPresent = True
            Else
                rcgItem(currentRCGIndex).dollarSignPresent = False
            End If
            ' Leaving here skips formDateTimeFormat.SetValues, so total scans never refresh the
            ' date/time form.
            Exit Function

        Else                                        'not scan, test
            ' Date/time scan: whether the h/H hour token and the Y year token appear, and in which
            ' order, decides the placement selection.
            Dim foundHour As Boolean = False
            Dim foundYear As Boolean = False
            Dim hourLoc As Short
            Dim yearLoc As Short

            ' Lowercase h is tried first, then uppercase H. The first match anywhere in the line
            ' counts, including letters inside quoted literals.
            hourLoc = scan.IndexOf("h")
            If hourLoc < 0 Then
                'look for "H"
                hourLoc = scan.IndexOf("H")
                If hourLoc < 0 Then
                    'didn't find h or H
                Else
                    foundHour = True
                End If
            Else
                foundHour = True
            End If

            'look for year
            yearLoc = scan.IndexOf("Y")
            ' Only uppercase Y is looked for, and every date format built by setDateTimeFormat
            ' contains it.
            If yearLoc < 0 Then
                'didn't find year
            Else
                foundYear = True
            End If

            ' Placement is 1 when the year comes before the hour, 2 when the hour comes first, and
            ' 3 when only one of them is present. For 2M"/"2D"/"2Y*h":"2m the Y is at 11 and the h
            ' at 13, so placement is 1. A line with neither token changes nothing.
            If foundHour Then
                'check if year is also present, this tells which is first, the date or time
                If foundYear Then
                    'see if time precedes date
                    If hourLoc > yearLoc Then
                        'year is before time
                        timeDateFormatPlacementSelection = 1 ' datetime first
                        ' Both format setters run on the whole line. The K prefix is read from the
                        ' front of the line, so it is stored as the date prefix when the date
                        ' comes first and as the time prefix otherwise.
                        setDateFormatFromFile(scan)
                        setTimeFormatFromFile(scan)
                        datePreceedingChars = getDateTimePreceedingChars(scan)
                    Else
                        'time is before year
                        timeDateFormatPlacementSelection = 2 ' time first
                        setDateFormatFromFile(scan)
                        setTimeFormatFromFile(scan)
                        timePreceedingChars = getDateTimePreceedingChars(scan)
                    End If
                Else
                    'no year - date not present: datetime seperate lines
                    timeDateFormatPlacementSelection = 3 ' not on same line
                    ' A separate-line layout arrives as two scan lines, and each call handles one
                    ' of them; whichever line is read sets placement 3.
                    setTimeFormatFromFile(scan)
                    timePreceedingChars = getDateTimePreceedingChars(scan)
                End If
            Else
                'no hour found
                If foundYear Then
                    'year must be date not present: time present on seperate lines
                    timeDateFormatPlacementSelection = 3 ' not on same line
                    ' The date-only line of a separate-line pair fills only the date format and
                    ' date prefix, leaving the time values from the other line as they were.
                    setDateFormatFromFile(scan)
                    datePreceedingChars = getDateTimePreceedingChars(scan)
                End If
            End If
        End If

        ' Pushes the globals set above into the form. This runs for every date/time line, even one
        ' with neither hour nor year.
        formDateTimeFormat.SetValues()

        Exit Function
readScanError:
        ' An error from Remove, Substring or the form leaves the item partly filled and returns
        ' False.
        MsgBox("Error while reading RCG scan from the receipt format file.", MsgBoxStyle.MsgBoxHelp + MsgBoxStyle.Exclamation, "")
        readRCGScan = False
    End Function

    ''' <summary>
    ''' Writes one total scan record per retail item that is both valid and total-enabled, in index
    ''' order from RCG_INDEX_MIN to RCG_INDEX_MAX. Each record is a fixed [HEX] header, two length
    ''' values derived from the scan text, the item index, the scan text closed by [NP], and a
    ''' [DELAY] 1 line.
    ''' </summary>
    Public Function WriteRCGScans(ByRef s As System.IO.StreamWriter) As Boolean
        Dim dollarSignStr As String
        Dim atLeastOnePrintedFlag As Boolean
        Dim dataStartLineNumber As Short
        Dim lineCnt As Short
        Dim theHexNumber As String
        Dim theScanFormat As String
        Dim theScanFormatLength As Short
        Dim theTotalText As String
        Dim scanLengthPlusStartNpPad As Short
        Dim amtLenEquiv As String

        WriteRCGScans = True
        On Error GoTo WriteRCGScans_Error
        dataStartLineNumber = 4 ' Start counting at 4.  The first four bytes are 0x1F, <Card ID> (one byte), and <Screen Page ID> (two bytes.
        'next is the <Total Fields> data, which is only present if the <Length of Data> is not zero (the softcoded loop data is present).  This field is ***not*** printed if the length of the softcoded loop data is zero.
        '<Total Fields> (size is indefinite):  Data encoded as one of the following:
        '  0x01  [TEXT] scan (barcode input)... [TEXT] is followed by the ASCII code (value in decimal) of the barcode received from the host response
        '  0x03 <ESC-line> (control code 29h + LineNumber + RowNumber) This scan type only recognizes one character, therefore the <code> is two digits (but one byte).
        '[HEX] 1F 03 16 32
        '[HEX] 00 00
        '[HEX] 00
        '[HEX] 03
        '[HEX] <#-of-chars(<Hex2)>
        '[TEXT] scan format
        '[HEX] 00
        atLeastOnePrintedFlag = True
        For lineCnt = RCG_INDEX_MIN To RCG_INDEX_MAX
            If rcgItem(lineCnt).rcgValid And rcgItem(lineCnt).totalEnable Then
                ' atLeastOnePrintedFlag starts True and means the heading comment is still
                ' unwritten. It is cleared after the first qualifying item, so the heading appears
                ' once, or not at all if no item qualifies.
                If atLeastOnePrintedFlag Then
                    s.WriteLine("' Define scans for total")
                    atLeastOnePrintedFlag = False
                End If
                theTotalText = rcgItem(lineCnt).totalText ' get from file...
                dollarSignStr = rcgItem(lineCnt).preceedCharIgnore
                ' A prefix of "0" means no characters to skip. Any other value is written followed
                ' by K, the marker readRCGScan looks for before the opening quote.
                If dollarSignStr <> "0" Then
                    dollarSignStr = dollarSignStr & "K"
                Else
                    dollarSignStr = ""
                End If
                If rcgItem(lineCnt).dollarSignPresent Then
                    theScanFormat = "T" ' dollar sign placement
                Else
                    theScanFormat = ""
                End If
                ' Example: prefix "3", label TOTAL and the dollar option give 3K"TOTAL"T*V{2C},
                ' which is 16 characters.
                theScanFormat = dollarSignStr & quote & theTotalText & quote & theScanFormat & "*V{2C}"
                theScanFormatLength = theScanFormat.Length
                ' The 4 added here equals the four [HEX] lines written after the length line and
                ' before the text (item index, 03, 00 and the text length). The example's first
                ' length value is therefore 20.
                scanLengthPlusStartNpPad = theScanFormatLength + dataStartLineNumber
                amtLenEquiv = Hex2(theScanFormatLength)
                theHexNumber = Hex2(scanLengthPlusStartNpPad)
                ' [NP] is appended only after both lengths are taken, so it is never counted in
                ' them.
                theScanFormat &= "[NP]"
                s.WriteLine("[HEX] 1F 03 16 32")
                s.WriteLine("[HEX] " & theHexNumber & " 00")
                ' Each record carries the item's own index, unlike the date/time scan, which
                ' always uses 31.
                s.WriteLine("[HEX] " & Hex2(lineCnt))
                s.WriteLine("[HEX] 03")
                s.WriteLine("[HEX] 00")
                s.WriteLine("[HEX] " & amtLenEquiv)
                s.WriteLine("[TEXT] " & theScanFormat)
                s.WriteLine("[DELAY] 1")
                s.WriteLine("")
            End If
        Next

        Exit Function

WriteRCGScans_Error:

        MsgBox("there was an error writing RCG scan to the receipt format file.", MsgBoxStyle.MsgBoxHelp + MsgBoxStyle.Exclamation, "")
        WriteRCGScans = False

    End Function

    ''' <summary>
    ''' Parses one retail test line into rcgItem(currentRCGIndex). A line starting with V{2C} is a
    ''' total test, possibly joined by &amp; to one time, every-other-day or date clause. Any other
    ''' line holds only a time, every-other-day or date-range clause. The parse depends on the exact
    ''' texts that WriteRCGTests produces.
    ''' </summary>
    Public Function readRCGTest(ByRef test As String) As Boolean

        readRCGTest = True
        On Error GoTo readRCGTestError

        'trim [TEXT] and [NP]
        test = test.Remove(0, "[TEXT] ".Length)
        ' Uses the same fixed-length stripping as readRCGScan, applied to the caller's string
        ' through ByRef.
        test = test.Remove(test.Length - "[NP]".Length, "[NP]".Length)


        If test.StartsWith("V{2C}") Then    'total test
            ' Any line starting with V{2C} switches the total on. The amount and direction are
            ' read by getTotalGreaterOrLessThan in each branch below.
            rcgItem(currentRCGIndex).totalEnable = True
            Dim timeDateScanIndex As Short
            Dim countTimeDateScans As Short
            timeDateScanIndex = 0
            countTimeDateScans = 0
            ' Counts V{21} tokens by restarting the search one past each match; the loop ends when
            ' IndexOf returns -1. A plain total has 0, a time or every-other-day clause has 1, and
            ' a date range has 2.
            While timeDateScanIndex >= 0
                timeDateScanIndex = test.IndexOf("V{21}", timeDateScanIndex)
                If timeDateScanIndex >= 0 Then
                    timeDateScanIndex += 1
                    countTimeDateScans += 1
                End If
            End While
            Select Case countTimeDateScans
                Case 0 'no date/time involved
                    getTotalGreaterOrLessThan(test)
                Case 1 'time involved
                    rcgItem(currentRCGIndex).timeDateEnable = True
                    If test.IndexOf("F{6}(V{21}") >= 0 Then
                        rcgItem(currentRCGIndex).timeDateType = 0
                        If test.IndexOf("<I") >= 0 Then
                            rcgItem(currentRCGIndex).timeAM_PM = False
                            getTotalGreaterOrLessThan(test)
                        ElseIf test.IndexOf(">I") >= 0 Then
                            rcgItem(currentRCGIndex).timeAM_PM = True
                            getTotalGreaterOrLessThan(test)
                        Else
                            MsgBox("Invalid data exception while testing for RCG AM or PM", MsgBoxStyle.Exclamation)
                        End If
                    Else
                        ' Otherwise the single V{21} belongs to the every-other-day clause, whose
                        ' parity is read from the end of the line.
                        rcgItem(currentRCGIndex).timeDateType = 1
                        'parse for eod
                        getRCGEodOddOrEven(test)
                        getTotalGreaterOrLessThan(test)
                    End If
                Case 2 'date involved
                    rcgItem(currentRCGIndex).timeDateEnable = True
                    rcgItem(currentRCGIndex).timeDateType = 2
                    'between dates span is inclusive ">=D(02/15/2003 00:00:00)&(V{21}<D(05/04/2003 23:59:59))"
                    Dim dateIndex As Short
                    dateIndex = test.IndexOf(">D")
                    ' Skips the three characters >D( and takes a ten-character date. For
                    ' V{2C}>R(5)&(V{21}>D(01/01/2003 00:00:00))&(V{21}<D(12/31/2003 23:59:59))
                    ' this yields 01/01/2003 and then 12/31/2003; the fixed times after the dates
                    ' are dropped.
                    rcgItem(currentRCGIndex).startDateTxt = test.Substring(dateIndex + 3, 10)
                    dateIndex = test.IndexOf("<D")
                    rcgItem(currentRCGIndex).endDateTxt = test.Substring(dateIndex + 3, 10)
                    getTotalGreaterOrLessThan(test)
                ' Three or more V{21} tokens are treated as unreadable and end in the error
                ' handler, which returns False.
                Case Else 'unknown scan condition
                    'error
                    GoTo readRCGTestError
            End Select
            ' <total> &(time or date)
    
        Else                                    'time or date test
            ' (*H2m or (F{6}(V{21})>I(11)
            ' (V{21}>D(01/01/2003 00:00:00))&(V{21}<D(12/31/2003 23:59:59))">=D(01/01/2003 00:00:00)&(V{21}<D(12/31/2003 23:59:59))"
            ' ((F{2}(V{21})%(I(2))))=I(1)-- EOD odd days
            ' ((F{2}(V{21})%(I(2))))=I(0)-- EOD even days

            rcgItem(currentRCGIndex).timeDateEnable = True

            ' Standalone clauses set timeDateEnable but leave totalEnable as it was before this
            ' line.
            If test.StartsWith("(F{6}") Then
                rcgItem(currentRCGIndex).timeDateType = 0
                ' Any > in the line sets the AM flag, so (F{6}(V{21})>I(11)) reads as True and the
                ' <I(12) form reads as False.
                If test.IndexOf(">") >= 0 Then
                    rcgItem(currentRCGIndex).timeAM_PM = True
                Else
                    rcgItem(currentRCGIndex).timeAM_PM = False
                End If
            ElseIf test.StartsWith("((F{2}(V{21})%(I(2))))") Then
                ' Matched on the exact every-other-day prefix that WriteRCGTests writes;
                ' getRCGEodOddOrEven supplies the parity.
                rcgItem(currentRCGIndex).timeDateType = 1
                getRCGEodOddOrEven(test)
            Else
                'Must be date scan
                rcgItem(currentRCGIndex).timeDateType = 2
                ' Any other standalone line is read as a date range, using the same >D( and <D(
                ' offsets as the combined case.
                Dim dateIndex As Short
                dateIndex = test.IndexOf(">D")
                rcgItem(currentRCGIndex).startDateTxt = test.Substring(dateIndex + 3, 10)
                dateIndex = test.IndexOf("<D")
                rcgItem(currentRCGIndex).endDateTxt = test.Substring(dateIndex + 3, 10)
            End If

        End If

        Exit Function

readRCGTestError:
        MsgBox("Error while reading RCG test from the receipt format file.", MsgBoxStyle.MsgBoxHelp + MsgBoxStyle.Exclamation, "")
        readRCGTest = False

    End Function

    ''' <summary>
    ''' Writes one test record per valid retail item: a total comparison, a time/date clause, or
    ''' both joined by &amp;. The choice comes from totalEnable, timeDateEnable, totalGreaterThan
    ''' and timeDateType. An item with neither a total nor a time/date part gets no record. Every
    ''' record has the same [HEX] framing, and every-other-day tests are followed by an EOD comment
    ''' carrying everyOtherDayTxt.
    ''' </summary>
    Public Function WriteRCGTests(ByRef s As System.IO.StreamWriter) As Boolean
        Dim startDateStr As String
        Dim endDateStr As String
        Dim atLeastOnePrintedFlag As Boolean
        Dim everyOtherDayWasPrinted As Boolean
        Dim lineCnt As Short
        Dim theHexNumber As String
        Dim theTestFormat As String
        Dim theTestFormatLength As Short
        Dim testLengthPlusStartNpPad As Short
        Dim amtLenEquiv As String
        Dim amountLen As Short
        Dim totalAmount As String


        WriteRCGTests = True
        On Error GoTo WriteRCGTests_Error
        For lineCnt = RCG_INDEX_MIN To RCG_INDEX_MAX
            If rcgItem(lineCnt).rcgValid Then
                everyOtherDayWasPrinted = False
                ' Here the flag means a test text was built. It is cleared only for an item with
                ' neither part enabled, and everyOtherDayWasPrinted is reset per item so only that
                ' item's record gets the EOD comment.
                atLeastOnePrintedFlag = True
                ' totalAmt, startDateTxt and endDateTxt are taken as text and inserted unchanged
                ' into the test string.
                totalAmount = rcgItem(lineCnt).totalAmt
                startDateStr = rcgItem(lineCnt).startDateTxt
                endDateStr = rcgItem(lineCnt).endDateTxt
                If rcgItem(lineCnt).totalEnable Then
                    If rcgItem(lineCnt).timeDateEnable Then
                        ' totalGreaterThan picks >R or <R; readRCGTest recovers it by looking for
                        ' >R anywhere in the line.
                        If rcgItem(lineCnt).totalGreaterThan Then
                            ' total >=
                            Select Case rcgItem(lineCnt).timeDateType
                                ' timeDateType 0 is time, 1 is every other day and 2 is a date
                                ' range, the same codes that readRCGTest assigns.
                                Case 0
                                    ' time
                                    ' V{2C}>R(1)&(F{6}(V{21})>I(11))
                                    If rcgItem(lineCnt).timeAM_PM Then
                                        ' am
                                        theTestFormat = "V{2C}>R(" & totalAmount & ")&(F{6}(V{21})>I(11))"
                                    Else
                                        ' pm
                                        theTestFormat = "V{2C}>R(" & totalAmount & ")&(F{6}(V{21})<I(12))"
                                    End If
                                Case 1
                                    ' Every Other day
                                    ' V{2C}>R(1)&((F{2}(V{21})%(I(2))))=I(1)
                                    If rcgItem(lineCnt).eod_oddDay Then
                                        ' odd
                                        theTestFormat = "V{2C}>R(" & totalAmount & ")&((F{2}(V{21})%(I(2))))=I(1)"
                                    Else
                                        ' even
                                        theTestFormat = "V{2C}>R(" & totalAmount & ")&((F{2}(V{21})%(I(2))))=I(0)"
                                    End If
                                    ' Marks the record for the trailing EOD comment.
                                    everyOtherDayWasPrinted = True
                                ' The start date is paired with 00:00:00 and the end date with
                                ' 23:59:59, so a range from 09/30/2010 to 09/30/2010 covers that
                                ' whole day.
                                Case 2
                                    ' between dates:
                                    ' V{2C}>R(1)&(V{21}>D(09/30/2010 00:00:00))&(V{21}<D(09/30/2010 23:59:59))
                                    theTestFormat = "V{2C}>R(" & totalAmount & ")&(V{21}>D(" & startDateStr & " 00:00:00))&(V{21}<D(" & endDateStr & " 23:59:59))"
                                Case Else
                                    MsgBox("Invalid data exception: DateTime type invalid while writing RCG test", MsgBoxStyle.Information)
                            End Select
                        Else
                            ' total <=
                            ' Same as total >= but less than...
                            Select Case rcgItem(lineCnt).timeDateType
                                Case 0
                                    ' time
                                    ' V{2C}<R(1)&(F{6}(V{21})>I(11))
                                    Dim isAmChecked As Boolean = rcgItem(lineCnt).timeAM_PM
                                    If rcgItem(lineCnt).timeAM_PM Then
                                        ' am
                                        theTestFormat = "V{2C}<R(" & totalAmount & ")&(F{6}(V{21})>I(11))"
                                    Else
                                        ' pm
                                        theTestFormat = "V{2C}<R(" & totalAmount & ")&(F{6}(V{21})<I(12))"
                                    End If
                                Case 1
                                    ' Every Other day
                                    ' V{2C}<R(1)&((F{2}(V{21})%(I(2))))=I(1)
                                    If rcgItem(lineCnt).eod_oddDay Then
                                        ' odd
                                        theTestFormat = "V{2C}<R(" & totalAmount & ")&((F{2}(V{21})%(I(2))))=I(1)"
                                    Else
                                        ' even
                                        theTestFormat = "V{2C}<R(" & totalAmount & ")&((F{2}(V{21})%(I(2))))=I(0)"
                                    End If
                                    everyOtherDayWasPrinted = True
                                Case 2
                                    ' between dates:
                                    ' V{2C}<R(1)&(V{21}>D(09/30/2010)&(V{21}<D(09/30/2010 23:59:59))
                                    theTestFormat = "V{2C}<R(" & totalAmount & ")&(V{21}>D(" & startDateStr & " 00:00:00))&(V{21}<D(" & endDateStr & " 23:59:59))"
                                Case Else
                                    MsgBox("Invalid data exception: DateTime type invalid while writing RCG test", MsgBoxStyle.Information)
                            End Select
                        End If
                    Else ' rcgItem(lineCnt).timeDateEnable = False:
                        ' select based on total <= or >=
                        If rcgItem(lineCnt).totalGreaterThan Then
                            ' Total only: for totalAmt 25 and greater-than, the text is
                            ' V{2C}>R(25).
                            theTestFormat = "V{2C}>R(" & totalAmount & ")"
                        Else
                            theTestFormat = "V{2C}<R(" & totalAmount & ")"
                        End If
                    End If


                ElseIf rcgItem(lineCnt).timeDateEnable Then
                    ' (F{6}(V{21})>I(11)
                    ' (*H2m
                    ' (V{21}>D(01/01/2003 00:00:00))&(V{21}<D(04/01/2003 23:59:59))
                    Select Case rcgItem(lineCnt).timeDateType
                        ' Time/date only: the same clauses without the total and the joining &, so
                        ' the text does not start with V{2C} and readRCGTest parses it as a
                        ' standalone clause.
                        Case 0
                            ' time
                            If rcgItem(lineCnt).timeAM_PM Then
                                ' am
                                theTestFormat = "(F{6}(V{21})>I(11))"
                            Else
                                ' pm
                                theTestFormat = "(F{6}(V{21})<I(12))"
                            End If
                        Case 1
                            ' Every Other day
                            ' ((F{2}(V{21})%(I(2))))=I(1)-- EOD odd days
                            ' ((F{2}(V{21})%(I(2))))=I(0)-- EOD even days
                            If rcgItem(lineCnt).eod_oddDay Then
                                ' odd
                                theTestFormat = "((F{2}(V{21})%(I(2))))=I(1)"
                            Else
                                ' even
                                theTestFormat = "((F{2}(V{21})%(I(2))))=I(0)"
                            End If
                            everyOtherDayWasPrinted = True
                        Case 2
                            ' between dates:
                            ' (V{21}>D(01/01/2003 00:00:00))&(V{21}<D(04/01/2003 23:59:59))
                            theTestFormat = "(V{21}>D(" & startDateStr & " 00:00:00))&(V{21}<D(" & endDateStr & " 23:59:59))"
                        Case Else
                            MsgBox("Invalid data exception: DateTime type invalid while writing RCG test", MsgBoxStyle.Information)
                    End Select
                Else
                    ' failure test
                    atLeastOnePrintedFlag = False
                End If
                ' Reached with a built text for every valid item except one with neither part
                ' enabled.
                If atLeastOnePrintedFlag Then
                    'write the test...
                    amountLen = 16
                    theTestFormatLength = theTestFormat.Length
                    ' The 16 added equals the byte values written between the length line and the
                    ' text: 13 literal bytes (03, 41, 42, 0A, eight in the two four-byte lines,
                    ' and 00) plus three Hex2 values (the index twice and the text length). For
                    ' V{2C}>R(25), which is 11 characters, the lengths are 11 and 27.
                    testLengthPlusStartNpPad = theTestFormatLength + amountLen
                    amtLenEquiv = Hex2(theTestFormatLength)
                    theHexNumber = Hex2(testLengthPlusStartNpPad)

                    s.WriteLine("' Define test")
                    ' Tests use the same header as scans except for the last byte, 33 instead of
                    ' 32.
                    s.WriteLine("[HEX] 1F 03 16 33")
                    s.WriteLine("[HEX] " & theHexNumber & " 00")
                    s.WriteLine("[HEX] " & Hex2(lineCnt))
                    s.WriteLine("[HEX] 03")
                    s.WriteLine("[HEX] 41")
                    s.WriteLine("[HEX] 42")
                    s.WriteLine("[HEX] " & Hex2(lineCnt))
                    s.WriteLine("[HEX] 0A")
                    s.WriteLine("[HEX] 00 00 00 00")
                    s.WriteLine("[HEX] 01 00 00 00")
                    ' calculate length of text:
                    s.WriteLine("[HEX] 00")
                    s.WriteLine("[HEX] " & amtLenEquiv)
                    s.WriteLine("[TEXT] " & theTestFormat & "[NP]")
                    ' everyOtherDayTxt is written only as a comment line after the record.
                    If everyOtherDayWasPrinted Then
                        s.WriteLine("' EOD:" & rcgItem(lineCnt).everyOtherDayTxt)
                    End If
                    s.WriteLine("")
                Else
                    ' default...must fail
                End If
            End If
        Next lineCnt


        Exit Function

WriteRCGTests_Error:

        MsgBox("Error writing RCG test to the receipt format file.", MsgBoxStyle.MsgBoxHelp + MsgBoxStyle.Exclamation, "")
        WriteRCGTests = False

    End Function

    ''' <summary>
    ''' Parses one financial scan line. A line with *V{2C} must carry the label Balance or Deposit,
    ''' which sets depBalType to 0 or 1 and enables the deposit/balance part of
    ''' fcgItem(currentFCGIndex). The dollar flag is read as in readRCGScan, but no K prefix is
    ''' kept. Every other line is a date/time scan, handled exactly as in readRCGScan.
    ''' </summary>
    Public Function readFCGScan(ByRef scan As String) As Boolean
        readFCGScan = True
        On Error GoTo readScanError

        'strip [TEXT] and [NP]
        scan = scan.Remove(0, "[TEXT] ".Length)
        scan = scan.Remove(scan.Length - "[NP]".Length, "[NP]".Length)

        ' Here the quoted label is only matched, not stored, so any characters before it are
        ' ignored.
        If scan.IndexOf("*V{2C}") <> -1 Then       'scan
            'look for text field in quotes after *V{2C}
            Dim startQuote As Short = scan.IndexOf(quote, 0) + 1
            Dim endQuote As Short
            endQuote = scan.IndexOf(quote, startQuote)
            Dim fieldLength As Short = endQuote - startQuote
            Dim theScan As String = scan.Substring(startQuote, fieldLength)

            ' look for dollar sign between quotes
            If scan.IndexOf("T*V{2C}") <> -1 Then
                fcgItem(currentFCGIndex).dollarSignPresent = True
            Else
                fcgItem(currentFCGIndex).dollarSignPresent = False
            End If
            Select Case theScan
                Case "Balance"
                    fcgItem(currentFCGIndex).depBalType = 0
                    fcgItem(currentFCGIndex).depBalEnable = True
                Case "Deposit"
                    fcgItem(currentFCGIndex).depBalType = 1
                    fcgItem(currentFCGIndex).depBalEnable = True
                Case Else
                    ' An unknown label only shows a message. depBalType and depBalEnable keep
                    ' their previous values, while dollarSignPresent has already been updated.
                    MsgBox("Invalid data in Financial Conditional Graphic scan. Default to empty", MsgBoxStyle.Information)
            End Select
            ' As in the retail parser, a total scan returns without refreshing the form.
            Exit Function
        Else                                        'not scan, test
            ' The date/time part is identical to readRCGScan and writes the same shared globals.
            Dim foundHour As Boolean = False
            Dim foundYear As Boolean = False
            Dim hourLoc As Short
            Dim yearLoc As Short

            hourLoc = scan.IndexOf("h")
            If hourLoc < 0 Then
                'look for "H"
                hourLoc = scan.IndexOf("H")
                If hourLoc < 0 Then
                    'didn't find h or H
                Else
                    foundHour = True
                End If
            Else
                foundHour = True
            End If

            'look for year
            yearLoc = scan.IndexOf("Y")
            If yearLoc < 0 Then
                'didn't find year
            Else
                foundYear = True
            End If

            ' Same placement rules as readRCGScan: 1 when the year is before the hour, 2 when the
            ' hour is before the year, 3 when only one is present.
            If foundHour Then
                'check if year is also present, this tells which is first, the date or time
                If foundYear Then
                    'see if time precedes date
                    If hourLoc > yearLoc Then
                        'year is before time
                        timeDateFormatPlacementSelection = 1 ' datetime first
                        setDateFormatFromFile(scan)
                        setTimeFormatFromFile(scan)
                        datePreceedingChars = getDateTimePreceedingChars(scan)
                    Else
                        'time is before year
                        timeDateFormatPlacementSelection = 2 ' time first
                        setDateFormatFromFile(scan)
                        setTimeFormatFromFile(scan)
                        timePreceedingChars = getDateTimePreceedingChars(scan)
                    End If
                Else
                    'no year - date not present: datetime seperate lines
                    timeDateFormatPlacementSelection = 3 ' not on same line
                    setTimeFormatFromFile(scan)
                    timePreceedingChars = getDateTimePreceedingChars(scan)
                End If
            Else
                'no hour found
                If foundYear Then
                    'year must be date not present: time present on seperate lines
                    timeDateFormatPlacementSelection = 3 ' not on same line
                    setDateFormatFromFile(scan)
                    datePreceedingChars = getDateTimePreceedingChars(scan)
                End If
            End If
        End If

        formDateTimeFormat.SetValues()

        Exit Function
readScanError:
        MsgBox("Error while reading FCG scan from the receipt format file.", MsgBoxStyle.MsgBoxHelp + MsgBoxStyle.Exclamation, "")
        readFCGScan = False
    End Function

    ''' <summary>
    ''' Writes one total scan per valid financial item whose depBalEnable is set, using the fixed
    ''' label Balance or Deposit for depBalType 0 or 1. The record layout and length arithmetic
    ''' match WriteRCGScans, but no skip prefix is ever written.
    ''' </summary>
    Public Function WriteFCGScans(ByRef s As System.IO.StreamWriter) As Boolean
        Dim atLeastOnePrintedFlag As Boolean
        Dim dataStartLineNumber As Short
        Dim lineCnt As Short
        Dim theHexNumber As String
        Dim theScanFormat As String
        Dim theScanFormatLength As Short
        Dim theTotalText As String
        Dim scanLengthPlusStartNpPad As Short
        Dim amtLenEquiv As String

        WriteFCGScans = True
        On Error GoTo WriteFCGScansError
        dataStartLineNumber = 4 ' Start counting at 4.  The first four bytes are 0x1F, <Card ID> (one byte), and <Screen Page ID> (two bytes.
        'next is the <Total Fields> data, which is only present if the <Length of Data> is not zero (the softcoded loop data is present).  This field is ***not*** printed if the length of the softcoded loop data is zero.
        '<Total Fields> (size is indefinite):  Data encoded as one of the following:
        '  0x01  [TEXT] scan (barcode input)... [TEXT] is followed by the ASCII code (value in decimal) of the barcode received from the host response
        '  0x03 <ESC-line> (control code 29h + LineNumber + RowNumber) This scan type only recognizes one character, therefore the <code> is two digits (but one byte).
        '[HEX] 1F 03 16 32
        '[HEX] 00 00
        '[HEX] 00
        '[HEX] 03
        '[HEX] <#-of-chars(<Hex2)>
        '[TEXT] scan format
        '[HEX] 00
        atLeastOnePrintedFlag = True
        ' Loops from FCG_INDEX_MIN to FCG_INDEX_MAX in order, writing each record with the item's
        ' own index.
        For lineCnt = FCG_INDEX_MIN To FCG_INDEX_MAX
            If fcgItem(lineCnt).fcgValid Then
                ' The heading is written at the first valid item, before depBalEnable is checked.
                If atLeastOnePrintedFlag Then
                    s.WriteLine("' Define scans for total")
                    atLeastOnePrintedFlag = False
                End If
                If fcgItem(lineCnt).dollarSignPresent Then
                    theScanFormat = "T" ' dollar sign placement
                Else
                    theScanFormat = ""
                End If
                If fcgItem(lineCnt).depBalEnable Then
                    Select Case fcgItem(lineCnt).depBalType
                        Case 0
                            theTotalText = "Balance"
                        Case 1
                            theTotalText = "Deposit"
                        Case Else
                            ' An unknown type still produces a record, with the text INVALID DATA.
                            MsgBox("Invalid choice for scan section.", MsgBoxStyle.Information)
                            theTotalText = "INVALID DATA"
                    End Select
                Else
                    ' Items without the deposit/balance part jump to the loop's Next and write
                    ' nothing.
                    GoTo nextLineCnt
                End If
                ' Deposit with the dollar option gives "Deposit"T*V{2C}, which is 16 characters,
                ' so the two lengths are 16 and 20.
                theScanFormat = quote & theTotalText & quote & theScanFormat & "*V{2C}"
                theScanFormatLength = theScanFormat.Length
                scanLengthPlusStartNpPad = theScanFormatLength + dataStartLineNumber
                amtLenEquiv = Hex2(theScanFormatLength)
                theHexNumber = Hex2(scanLengthPlusStartNpPad)
                theScanFormat &= "[NP]"
                s.WriteLine("[HEX] 1F 03 16 32")
                s.WriteLine("[HEX] " & theHexNumber & " 00")
                s.WriteLine("[HEX] " & Hex2(lineCnt))
                s.WriteLine("[HEX] 03")
                s.WriteLine("[HEX] 00")
                s.WriteLine("[HEX] " & amtLenEquiv)
                s.WriteLine("[TEXT] " & theScanFormat)
                s.WriteLine("[DELAY] 1")
                s.WriteLine("")
            End If
nextLineCnt:
        Next

        Exit Function

WriteFCGScansError:

        MsgBox("there was an error writing FCG scan to the receipt format file.", MsgBoxStyle.MsgBoxHelp + MsgBoxStyle.Exclamation, "")
        WriteFCGScans = False

    End Function

    ''' <summary>
    ''' Parses one financial test line into fcgItem(currentFCGIndex). A line that is exactly one of
    ''' eight account names sets totalType and totalEnable and returns at once. A line starting with
    ''' V{2C} is a deposit or balance comparison with an optional time/date clause. Anything else is
    ''' a standalone time, every-other-day or date clause.
    ''' </summary>
    Public Function readFCGTest(ByRef test As String) As Boolean

        readFCGTest = True
        On Error GoTo readFCGTestError

        'trim [TEXT] and [NP]
        test = test.Remove(0, "[TEXT] ".Length)
        test = test.Remove(test.Length - "[NP]".Length, "[NP]".Length)

        'check for totals (not in quotes)
        Dim foundTotal As Boolean = True

        ' Whole-line, case-sensitive matches against the names that WriteFCGTests writes for
        ' totalType 0 to 7.
        Select Case test
            Case "New Accounts"
                fcgItem(currentFCGIndex).totalType = 0
            Case "Money Market"
                fcgItem(currentFCGIndex).totalType = 1
            Case "Saving"
                fcgItem(currentFCGIndex).totalType = 2
            Case "Checking"
                fcgItem(currentFCGIndex).totalType = 3
            Case "Credit Card Payment"
                fcgItem(currentFCGIndex).totalType = 4
            Case "Mortgage Payment"
                fcgItem(currentFCGIndex).totalType = 5
            Case "IRA"
                fcgItem(currentFCGIndex).totalType = 6
            Case "Annuities"
                fcgItem(currentFCGIndex).totalType = 7
            Case Else
                foundTotal = False
        End Select

        If foundTotal Then
            'then current test should be all set
            fcgItem(currentFCGIndex).totalEnable = True
            Return True
        End If

        ' A comparison line clears totalEnable, which WriteFCGTests uses to choose between the
        ' account-name record and the comparison record.
        If test.StartsWith("V{2C}") Then
            ' need to do deposit/balancing scans
            fcgItem(currentFCGIndex).totalEnable = False

            ' look between R( and )
            Dim theTotal As String
            Dim rIndex As Short
            Dim parenIndex As Short
            ' The amount is the text between the first R( and the first ). For
            ' V{2C}<R(500)&(F{6}(V{21})<I(12)) that is 500, starting at index 8 with length 3.
            rIndex = test.IndexOf("R(") + "R(".Length
            parenIndex = test.IndexOf(")")
            Dim theAmount As Short = parenIndex - rIndex

            theTotal = test.Substring(rIndex, theAmount)
            ' depBalType is not in the test text, so the value already in the item (readFCGScan
            ' sets it from the scan label) decides whether the amount and direction go to the
            ' balance fields or the deposit fields.
            If fcgItem(currentFCGIndex).depBalType = 0 Then
                fcgItem(currentFCGIndex).balanceAmt = theTotal
            Else
                fcgItem(currentFCGIndex).depositAmt = theTotal
            End If

            ' >R anywhere in the line selects greater-than for whichever of balance or deposit
            ' depBalType names.
            If test.IndexOf(">R") >= 0 Then
                If fcgItem(currentFCGIndex).depBalType = 0 Then
                    fcgItem(currentFCGIndex).balGreaterThan = True
                Else
                    fcgItem(currentFCGIndex).depGreaterThan = True
                End If
            Else
                If fcgItem(currentFCGIndex).depBalType = 0 Then
                    fcgItem(currentFCGIndex).balGreaterThan = False
                Else
                    fcgItem(currentFCGIndex).depGreaterThan = False
                End If
            End If

            Dim timeDateScanIndex As Short
            Dim countTimeDateScans As Short
            timeDateScanIndex = 0
            countTimeDateScans = 0
            ' Counts V{21} tokens exactly as readRCGTest does.
            While timeDateScanIndex >= 0
                timeDateScanIndex = test.IndexOf("V{21}", timeDateScanIndex)
                If timeDateScanIndex >= 0 Then
                    timeDateScanIndex += 1
                    countTimeDateScans += 1
                End If
            End While
            ' The count chooses the clause. With 0 there is nothing more to read, because the
            ' amount was already taken above.
            Select Case countTimeDateScans
                Case 0 'no date/time involved
                Case 1 'time involved
                    fcgItem(currentFCGIndex).timeDateEnable = True
                    If test.IndexOf("F{6}(V{21}") >= 0 Then
                        fcgItem(currentFCGIndex).timeDateType = 0
                        If test.IndexOf("<I") >= 0 Then
                            fcgItem(currentFCGIndex).timeAM_PM = False
                        ElseIf test.IndexOf(">I") >= 0 Then
                            fcgItem(currentFCGIndex).timeAM_PM = True
                        Else
                            MsgBox("Invalid data exception while testing for FCG AM or PM", MsgBoxStyle.Exclamation)
                        End If
                    Else
                        fcgItem(currentFCGIndex).timeDateType = 1
                        'parse for eod
                        getFCGEodOddOrEven(test)
                    End If
                Case 2 'date involved
                    fcgItem(currentFCGIndex).timeDateEnable = True
                    fcgItem(currentFCGIndex).timeDateType = 2
                    'between dates span is inclusive ">=D(02/15/2003 00:00:00)&(V{21}<D(05/04/2003 23:59:59))"
                    Dim dateIndex As Short
                    dateIndex = test.IndexOf(">D")
                    fcgItem(currentFCGIndex).startDateTxt = test.Substring(dateIndex + 3, 10)
                    dateIndex = test.IndexOf("<D")
                    fcgItem(currentFCGIndex).endDateTxt = test.Substring(dateIndex + 3, 10)
                Case Else 'unknown scan condition
                    'error
                    GoTo readFCGTestError
            End Select
            ' <deposit/balance> &(time or date)

        Else                                    'time or date test
            ' (*H2m or (F{6}(V{21})>I(11)
            ' (V{21}>D(01/01/2003 00:00:00))&(V{21}<D(12/31/2003 23:59:59))">=D(01/01/2003 00:00:00)&(V{21}<D(12/31/2003 23:59:59))"
            ' ((F{2}(V{21})%(I(2))))=I(1)-- EOD odd days
            ' ((F{2}(V{21})%(I(2))))=I(0)-- EOD even days

            fcgItem(currentFCGIndex).timeDateEnable = True

            ' Standalone clauses set timeDateEnable and leave totalEnable and the deposit/balance
            ' fields untouched.
            If test.StartsWith("(F{6}") Then
                fcgItem(currentFCGIndex).timeDateType = 0
                If test.IndexOf(">") >= 0 Then
                    fcgItem(currentFCGIndex).timeAM_PM = True
                Else
                    fcgItem(currentFCGIndex).timeAM_PM = False
                End If
            ElseIf test.StartsWith("((F{2}(V{21})%(I(2))))") Then
                fcgItem(currentFCGIndex).timeDateType = 1
                getFCGEodOddOrEven(test)
            Else
                'Must be date scan
                fcgItem(currentFCGIndex).timeDateType = 2
                Dim dateIndex As Short
                dateIndex = test.IndexOf(">D")
                fcgItem(currentFCGIndex).startDateTxt = test.Substring(dateIndex + 3, 10)
                dateIndex = test.IndexOf("<D")
                fcgItem(currentFCGIndex).endDateTxt = test.Substring(dateIndex + 3, 10)
            End If

        End If

        Exit Function

readFCGTestError:
        MsgBox("Error while reading FCG test from the receipt format file.", MsgBoxStyle.MsgBoxHelp + MsgBoxStyle.Exclamation, "")
        readFCGTest = False
    End Function

    ''' <summary>
    ''' Writes the financial test records for each valid item. An item with totalEnable set gets a
    ''' short record holding only its account name. Otherwise it gets a deposit or balance
    ''' comparison, optionally joined to a time/date clause, or a time/date clause alone, framed
    ''' exactly as in WriteRCGTests. Items with none of these enabled get nothing.
    ''' </summary>
    Public Function WriteFCGTests(ByRef s As System.IO.StreamWriter) As Boolean
        Dim startDateStr As String
        Dim endDateStr As String
        Dim theGreaterOrLessSign As String
        Dim theAmount As String
        Dim atLeastOnePrintedFlag As Boolean
        Dim everyOtherDayWasPrinted As Boolean
        Dim lineCnt As Short
        Dim theHexNumber As String
        Dim theTestFormat As String
        Dim theTestFormatLength As Short
        Dim testLengthPlusStartNpPad As Short
        Dim amtLenEquiv As String
        Dim amountLen As Short

        WriteFCGTests = True
        On Error GoTo WriteFCGTestsError
        For lineCnt = FCG_INDEX_MIN To FCG_INDEX_MAX
            If fcgItem(lineCnt).fcgValid Then
                atLeastOnePrintedFlag = True
                ' scans for constant lines
                If fcgItem(lineCnt).totalEnable Then
                    ' totalType 0 to 7 maps to the same names that readFCGTest matches; any other
                    ' value writes INVALID DATA.
                    Select Case fcgItem(lineCnt).totalType
                        Case 0
                            theTestFormat = "New Accounts"
                        Case 1
                            theTestFormat = "Money Market"
                        Case 2
                            theTestFormat = "Saving"
                        Case 3
                            theTestFormat = "Checking"
                        Case 4
                            theTestFormat = "Credit Card Payment"
                        Case 5
                            theTestFormat = "Mortgage Payment"
                        Case 6
                            theTestFormat = "IRA"
                        Case 7
                            theTestFormat = "Annuities"
                        Case Else
                            MsgBox("Invalid choice for total section.", MsgBoxStyle.Information)
                            theTestFormat = "INVALID DATA"
                    End Select
                    amountLen = 16
                    theTestFormatLength = theTestFormat.Length
                    amtLenEquiv = Hex2(theTestFormatLength)
                    s.WriteLine("' Define test")
                    ' This record has its own header and no length pair. It holds the index and
                    ' three fixed bytes, then a second header, the name length, the name closed by
                    ' [NP], and a closing header line.
                    s.WriteLine("[HEX] 1F 03 16 10")
                    s.WriteLine("[HEX] " & Hex2(lineCnt))
                    s.WriteLine("[HEX] 22") ' <Data Type>
                    s.WriteLine("[HEX] 20") ' <Business Day Change> (optional):  Can be one byte.If not present the value is assumed to be 0x20 (unchanged).  0x20 = unchanged(default if byte is omitted), 0x41 = Yes, use business day criteria, 0x42 = No ignore business day criteria
                    s.WriteLine("[HEX] 01") ' <Total Fields> (size is indefinite):  Data encoded as one of the following:  0x01  [TEXT] scan (barcode input)... [TEXT] is followed by the ASCII code (value in decimal) of the barcode received from the host response  0x03 <ESC-line> (control code 29h + LineNumber + RowNumber) This scan type only recognizes one character, therefore the <code> is two digits (but one byte).
                    s.WriteLine("[HEX] 1F 03 16 11")
                    s.WriteLine("[HEX] " & amtLenEquiv)
                    s.WriteLine("[TEXT] " & theTestFormat & "[NP]")
                    s.WriteLine("[HEX] 1F 03 16 13")
                    s.WriteLine("")
                Else 'totalEnable = False
                    ' Reset per item, so only this item's record is followed by the EOD comment.
                    everyOtherDayWasPrinted = False
                    'get other parts of test
                    If fcgItem(lineCnt).depBalEnable Then
                        ' theAmount and theGreaterOrLessSign come from the balance fields for type
                        ' 0 and from the deposit fields for type 1.
                        Select Case fcgItem(lineCnt).depBalType
                            Case 0 'balance test
                                theAmount = fcgItem(lineCnt).balanceAmt
                                If fcgItem(lineCnt).balGreaterThan Then
                                    theGreaterOrLessSign = ">"
                                Else
                                    theGreaterOrLessSign = "<"
                                End If
                            Case 1 'deposit test
                                theAmount = fcgItem(lineCnt).depositAmt
                                If fcgItem(lineCnt).depGreaterThan Then
                                    theGreaterOrLessSign = ">"
                                Else
                                    theGreaterOrLessSign = "<"
                                End If
                            Case Else
                                MsgBox("Invalid choice for deposit section. Default to 0 amount", MsgBoxStyle.Information)
                        End Select

                        ' For a deposit of 100 with greater-than and the AM time option, the
                        ' finished text is V{2C}>R(100)&(F{6}(V{21})>I(11)).
                        theTestFormat = "V{2C}" & theGreaterOrLessSign & "R(" & theAmount & ")"
                        ' Check for date/time stuff:
                        If fcgItem(lineCnt).timeDateEnable Then
                            ' Clauses are appended with a leading &, using the same texts as
                            ' WriteRCGTests, so readFCGTest can count V{21} to decide the clause
                            ' type.
                            Select Case fcgItem(lineCnt).timeDateType

                                Case 0 ' time
                                    ' V{2C}>R(1)&(F{6}(V{21})>I(11))
                                    If fcgItem(lineCnt).timeAM_PM Then
                                        ' am
                                        theTestFormat &= "&(F{6}(V{21})>I(11))"
                                    Else
                                        ' pm
                                        theTestFormat &= "&(F{6}(V{21})<I(12))"
                                    End If

                                Case 1 ' Every Other day
                                    ' V{2C}>R(1)&((F{2}(V{21})%(I(2))))=I(1)
                                    If fcgItem(lineCnt).eod_oddDay Then
                                        ' odd
                                        theTestFormat &= "&((F{2}(V{21})%(I(2))))=I(1)"
                                    Else
                                        ' even
                                        theTestFormat &= "&((F{2}(V{21})%(I(2))))=I(0)"
                                    End If
                                    everyOtherDayWasPrinted = True

                                Case 2 ' between dates:
                                    ' V{2C}>R(1)&(V{21}>D(09/30/2010 00:00:00))&(V{21}<D(09/30/2010 23:59:59))
                                    startDateStr = fcgItem(lineCnt).startDateTxt
                                    endDateStr = fcgItem(lineCnt).endDateTxt
                                    theTestFormat &= "&(V{21}>D(" & startDateStr & " 00:00:00))&(V{21}<D(" & endDateStr & " 23:59:59))"

                                Case Else
                                    MsgBox("Invalid data exception: DateTime type invalid while writing FCG test", MsgBoxStyle.Information)
                            End Select
                        End If
                    Else ' depBalEnable = False
                        ' there is no total/deposit criteria.  Must be time or date:
                        If fcgItem(lineCnt).timeDateEnable Then
                            ' Without a deposit/balance part, the clause alone becomes the test
                            ' text. It starts with ( so readFCGTest treats it as a standalone
                            ' clause.
                            Select Case fcgItem(lineCnt).timeDateType
                                Case 0
                                    ' time
                                    ' (F{6}(V{21})>I(11))
                                    If fcgItem(lineCnt).timeAM_PM Then
                                        ' am
                                        theTestFormat = "(F{6}(V{21})>I(11))"
                                    Else
                                        ' pm
                                        theTestFormat = "(F{6}(V{21})<I(12))"
                                    End If
                                Case 1
                                    ' Every Other day
                                    ' ((F{2}(V{21})%(I(2))))=I(1)
                                    If fcgItem(lineCnt).eod_oddDay Then
                                        ' odd
                                        theTestFormat = "((F{2}(V{21})%(I(2))))=I(1)"
                                    Else
                                        ' even
                                        theTestFormat = "((F{2}(V{21})%(I(2))))=I(0)"
                                    End If
                                    everyOtherDayWasPrinted = True
                                Case 2
                                    ' between dates:
                                    ' (V{21}>D(09/30/2010 00:00:00))&(V{21}<D(09/30/2010 23:59:59))
                                    startDateStr = fcgItem(lineCnt).startDateTxt
                                    endDateStr = fcgItem(lineCnt).endDateTxt
                                    theTestFormat = "(V{21}>D(" & startDateStr & " 00:00:00))&(V{21}<D(" & endDateStr & " 23:59:59))"
                                Case Else
                                    MsgBox("Invalid data exception: DateTime type invalid while writing FCG test", MsgBoxStyle.Information)
                            End Select
                        Else
                            ' failure test
                            atLeastOnePrintedFlag = False
                        End If

                    End If
                    'build hex codes:
                    If atLeastOnePrintedFlag Then
                        'calculate length of text:
                        testLengthPlusStartNpPad = theTestFormat.Length + 16
                        ' Same +16 framing arithmetic as WriteRCGTests: it counts the 16 byte
                        ' values between the length line and the text.
                        amtLenEquiv = Hex2(theTestFormat.Length)
                        theHexNumber = Hex2(testLengthPlusStartNpPad)
                        ' write test
                        s.WriteLine("' Define test")
                        s.WriteLine("[HEX] 1F 03 16 33")
                        s.WriteLine("[HEX] " & theHexNumber & " 00")
                        s.WriteLine("[HEX] " & Hex2(lineCnt))
                        s.WriteLine("[HEX] 03")
                        s.WriteLine("[HEX] 41")
                        s.WriteLine("[HEX] 42")
                        s.WriteLine("[HEX] " & Hex2(lineCnt))
                        s.WriteLine("[HEX] 0A")
                        s.WriteLine("[HEX] 00 00 00 00")
                        s.WriteLine("[HEX] 01 00 00 00")
                        s.WriteLine("[HEX] 00")
                        s.WriteLine("[HEX] " & amtLenEquiv)
                        s.WriteLine("[TEXT] " & theTestFormat & "[NP]")
                        If everyOtherDayWasPrinted Then
                            s.WriteLine("' EOD:" & fcgItem(lineCnt).everyOtherDayTxt)
                        End If
                        s.WriteLine("")
                    Else
                        ' default...must fail
                    End If
                End If
            End If
        Next lineCnt


        Exit Function

WriteFCGTestsError:

        MsgBox("Error writing FCG test to the receipt format file.", MsgBoxStyle.MsgBoxHelp + MsgBoxStyle.Exclamation, "")
        WriteFCGTests = False
    End Function

    ''' <summary>
    ''' Finds which time format a date/time scan line contains by trying fixed candidates in turn.
    ''' timeFormatSelection is set to the first one found anywhere in the line, so the order matters
    ''' wherever one candidate is contained in another.
    ''' </summary>
    Public Sub setTimeFormatFromFile(ByRef scanLine As String)
        On Error GoTo setTimeFormatFromFileError

        timeFormat = "*h" & quote & ":" & quote & "2m" & quote & ":" & quote & "2sA" & quote & "M" & quote
        If scanLine.IndexOf(timeFormat) >= 0 Then
            timeFormatSelection = 1
            Exit Sub
        End If
        timeFormat = "*h" & quote & ":" & quote & "2m" & quote & ":" & quote & "2sA" & quote & "M" & quote
        If scanLine.IndexOf(timeFormat) >= 0 Then
            timeFormatSelection = 2
            Exit Sub
        End If
        ' The TIME: form with seconds is tried before the one without, because "TIME:"*H":"2m is
        ' contained in the longer pattern and would otherwise match it.
        timeFormat = quote & "TIME:" & quote & "*H" & quote & ":" & quote & "2m" & quote & ":" & quote & "2s"
        If scanLine.IndexOf(timeFormat) >= 0 Then
            timeFormatSelection = 6
            Exit Sub
        End If
        timeFormat = quote & "TIME:" & quote & "*H" & quote & ":" & quote & "2m"
        If scanLine.IndexOf(timeFormat) >= 0 Then
            timeFormatSelection = 7
            Exit Sub
        End If
        timeFormat = quote & "TIME" & quote & "*H" & quote & ":" & quote & "2m"
        If scanLine.IndexOf(timeFormat) >= 0 Then
            timeFormatSelection = 8
            Exit Sub
        End If
        timeFormat = "*h" & quote & ":" & quote & "2mA" & quote & "M" & quote
        If scanLine.IndexOf(timeFormat) >= 0 Then
            timeFormatSelection = 4
            Exit Sub
        End If
        timeFormat = "*h" & quote & ":" & quote & "2ma" & quote & "m" & quote
        If scanLine.IndexOf(timeFormat) >= 0 Then
            timeFormatSelection = 5
            Exit Sub
        End If
        ' *H2m has no separator, so it cannot match the quoted-colon patterns.
        timeFormat = "*H2m"
        If scanLine.IndexOf(timeFormat) >= 0 Then
            timeFormatSelection = 9
            Exit Sub
        End If
        ' *H":"2m is checked last because it also occurs inside the three TIME patterns tried
        ' above.
        timeFormat = "*H" & quote & ":" & quote & "2m"
        If scanLine.IndexOf(timeFormat) >= 0 Then
            timeFormatSelection = 3
            Exit Sub
        End If

        ' If nothing matches, timeFormatSelection keeps its previous value and timeFormat is left
        ' holding the last candidate tried.
        Exit Sub
setTimeFormatFromFileError:
        MsgBox("there was an error building Date/Time format while writing FCG scan to the receipt format file.", MsgBoxStyle.MsgBoxHelp + MsgBoxStyle.Exclamation, "")
    End Sub

    ''' <summary>
    ''' Sets timeFormat and dateFormat from the first checked time button and the first checked date
    ''' button of formDateTimeFormat. These build the same strings that setTimeFormatFromFile and
    ''' setDateFormatFromFile look for. If no button in a group is checked, that format keeps
    ''' whatever it held before, which may be a value left by the last file read.
    ''' </summary>
    Public Sub setDateTimeFormat()
        On Error GoTo setDateTimeFormatError

        'set timeFormat
        If formDateTimeFormat.rbTimeFormat1.Checked = True Then
            timeFormat = "*h" & quote & ":" & quote & "2m" & quote & ":" & quote & "2sA" & quote & "M" & quote
        ElseIf formDateTimeFormat.rbTimeFormat2.Checked = True Then
            timeFormat = "*h" & quote & ":" & quote & "2m" & quote & ":" & quote & "2sA" & quote & "M" & quote
        ElseIf formDateTimeFormat.rbTimeFormat3.Checked = True Then
            timeFormat = "*H" & quote & ":" & quote & "2m"
        ElseIf formDateTimeFormat.rbTimeFormat4.Checked = True Then
            timeFormat = "*h" & quote & ":" & quote & "2mA" & quote & "M" & quote
        ElseIf formDateTimeFormat.rbTimeFormat5.Checked = True Then
            timeFormat = "*h" & quote & ":" & quote & "2ma" & quote & "m" & quote
        ElseIf formDateTimeFormat.rbTimeFormat6.Checked = True Then
            timeFormat = quote & "TIME:" & quote & "*H" & quote & ":" & quote & "2m" & quote & ":" & quote & "2s"
        ElseIf formDateTimeFormat.rbTimeFormat7.Checked = True Then
            timeFormat = quote & "TIME:" & quote & "*H" & quote & ":" & quote & "2m"
        ElseIf formDateTimeFormat.rbTimeFormat8.Checked = True Then
            timeFormat = quote & "TIME" & quote & "*H" & quote & ":" & quote & "2m"
        ElseIf formDateTimeFormat.rbTimeFormat9.Checked = True Or formDateTimeFormat.rbTimeFormat10.Checked Then
            ' Buttons 9 and 10 produce the same *H2m format string.
            timeFormat = "*H2m"
        End If

        ' Of the six date formats, only format 3 starts with a quoted Date: label, which is why
        ' setDateFormatFromFile tests it first.
        If formDateTimeFormat.rbDateFormat1.Checked Then
            dateFormat = "2M" & quote & "/" & quote & "2D" & quote & "/" & quote & "2Y"
        ElseIf formDateTimeFormat.rbDateFormat2.Checked Then
            dateFormat = "*M" & quote & "/" & quote & "*D" & quote & "/" & quote & "2Y"
        ElseIf formDateTimeFormat.rbDateFormat3.Checked Then
            dateFormat = quote & "Date:" & quote & "2M" & quote & "/" & quote & "2D" & quote & "/" & quote & "2Y"
        ElseIf formDateTimeFormat.rbDateFormat4.Checked Then
            dateFormat = "3N2D" & quote & "," & quote & "2Y"
        ElseIf formDateTimeFormat.rbDateFormat5.Checked Then
            dateFormat = "3N2D" & quote & "," & quote & "4Y"
        ElseIf formDateTimeFormat.rbDateFormat6.Checked Then
            dateFormat = "2M2D4Y"
        End If

        Exit Sub

setDateTimeFormatError:
        MsgBox("there was an error building Date/Time format while writing scan to the receipt format file.", MsgBoxStyle.MsgBoxHelp + MsgBoxStyle.Exclamation, "")
    End Sub

    ''' <summary>
    ''' Writes one date/time scan record for the given format text: header, lengths, the fixed index
    ''' 31, fixed bytes, the text closed by [NP], [DELAY] 1 and an optional sample comment. The
    ''' caller supplies the finished format, including any K prefix; scanDesc goes only into the
    ''' heading comment.
    ''' </summary>
    Public Function WriteDateTimeScan(ByRef s As System.IO.StreamWriter, ByVal scanFormat As String, ByVal scanDesc As String) As Boolean
        Dim dataStartLineNumber As Short
        Dim scanFormatLength As Short
        Dim theHexNumber As String
        Dim scanLengthPlusStartNpPad As Short
        Dim amtLenEquiv As String

        WriteDateTimeScan = True
        On Error GoTo WriteDateTimeScanError

        ' As in WriteRCGScans, 4 counts the four [HEX] lines between the length line and the text.
        ' For *H2m, which is 4 characters, the lengths are 4 and 8.
        dataStartLineNumber = 4 'start at 4 in hex = 4 decimal
        scanFormatLength = scanFormat.Length
        scanLengthPlusStartNpPad = scanFormatLength + dataStartLineNumber
        amtLenEquiv = Hex2(scanFormatLength)
        theHexNumber = Hex2(scanLengthPlusStartNpPad)
        ' [NP] is added after the lengths are taken, so it is not counted.
        scanFormat &= "[NP]"
        s.WriteLine("' Define scan for " & scanDesc)
        s.WriteLine("[HEX] 1F 03 16 32")
        s.WriteLine("[HEX] " & theHexNumber & " 00")
        ' The fixed 31 is used for every date/time scan, including both lines of a separate-line
        ' pair.
        s.WriteLine("[HEX] 31")
        s.WriteLine("[HEX] 03")
        s.WriteLine("[HEX] 00")
        s.WriteLine("[HEX] " & amtLenEquiv)
        s.WriteLine("[TEXT] " & scanFormat)
        s.WriteLine("[DELAY] 1")
        ' Sample comments appear only for timeFormatSelection 2 or 10. The value is read from
        ' modGlobals, not from the format passed in.
        If modGlobals.timeFormatSelection = 2 Then
            s.WriteLine("' 1:21:05 PM")
        ElseIf modGlobals.timeFormatSelection = 10 Then
            s.WriteLine("' - 1321")
        End If
        s.WriteLine("")

        Exit Function

WriteDateTimeScanError:

        MsgBox("there was an error writing date/time scan to the receipt format file.", MsgBoxStyle.MsgBoxHelp + MsgBoxStyle.Exclamation, "")
        WriteDateTimeScan = False
    End Function


    ''' <summary>
    ''' Finds which date format a scan line contains, trying candidates in order and setting
    ''' dateFormatSelection to the first one found. The quoted Date: form comes first because the
    ''' plain 2M"/"2D"/"2Y pattern also occurs inside it.
    ''' </summary>
    Public Sub setDateFormatFromFile(ByRef scanLine As String)
        On Error GoTo readDateError

        dateFormat = quote & "Date:" & quote & "2M" & quote & "/" & quote & "2D" & quote & "/" & quote & "2Y"

        If scanLine.IndexOf(dateFormat) >= 0 Then
            dateFormatSelection = 3
            Exit Sub
        End If
        dateFormat = "2M" & quote & "/" & quote & "2D" & quote & "/" & quote & "2Y"
        If scanLine.IndexOf(dateFormat) >= 0 Then
            dateFormatSelection = 1
            Exit Sub
        End If
        dateFormat = "*M" & quote & "/" & quote & "*D" & quote & "/" & quote & "2Y"
        If scanLine.IndexOf(dateFormat) >= 0 Then
            dateFormatSelection = 2
            Exit Sub
        End If
        dateFormat = "3N2D" & quote & "," & quote & "2Y"
        If scanLine.IndexOf(dateFormat) >= 0 Then
            dateFormatSelection = 4
            Exit Sub
        End If
        dateFormat = "3N2D" & quote & "," & quote & "4Y"
        If scanLine.IndexOf(dateFormat) >= 0 Then
            dateFormatSelection = 5
            Exit Sub
        End If
        dateFormat = "2M2D4Y"
        If scanLine.IndexOf(dateFormat) >= 0 Then
            dateFormatSelection = 6
            Exit Sub
        End If

        ' With no match, dateFormatSelection is unchanged and dateFormat holds 2M2D4Y, the last
        ' candidate tried.
        Exit Sub
readDateError:
        MsgBox("Error while parsing Date scan.", MsgBoxStyle.MsgBoxHelp + MsgBoxStyle.Exclamation, "")
    End Sub


    ''' <summary>
    ''' Replaces each pair of adjacent quote characters, scanning left to right without overlap,
    ''' with the literal text [22 27 22]. For example, "M""Date:" becomes "M[22 27 22]Date:". A lone
    ''' quote is left as it is.
    ''' </summary>
    Public Function removeDoubleQuotes(ByVal format As String) As String
        Dim doubleQuote As String = quote & quote
        Return format.Replace(doubleQuote, "[22 27 22]")
    End Function

    ''' <summary>
    ''' Returns the text before the first K anywhere in the line, or "0" when there is none; this is
    ''' the same "0" that writeScansAndTests treats as no prefix. For 2K*h":"2m it returns 2.
    ''' </summary>
    Private Function getDateTimePreceedingChars(ByRef scan As String) As String
        Dim preceedingChars As String = ""
        Dim indexOfK As Short
        indexOfK = scan.IndexOf("K")
        If indexOfK >= 0 Then
            preceedingChars = scan.Substring(0, indexOfK)
        Else
            preceedingChars = "0"
        End If
        Return preceedingChars

    End Function


    ''' <summary>
    ''' Reads the comparison direction and amount of a retail total test into
    ''' rcgItem(currentRCGIndex). &gt;R anywhere in the line means greater-than, and the amount is
    ''' the text between the first R( and the first ). For V{2C}&gt;R(25)&amp;... the amount starts
    ''' at index 8 and the closing parenthesis is at 10, so totalAmt becomes 25.
    ''' </summary>
    Public Sub getTotalGreaterOrLessThan(ByRef test As String)
        Dim theAmount As String
        On Error GoTo getTotalError

        If test.IndexOf(">R") >= 0 Then
            rcgItem(currentRCGIndex).totalGreaterThan = True
        Else
            rcgItem(currentRCGIndex).totalGreaterThan = False
        End If
        Dim rIndex As Short
        Dim parenIndex As Short
        rIndex = test.IndexOf("R(") + "R(".Length
        parenIndex = test.IndexOf(")")
        Dim amount As Short = parenIndex - rIndex
        theAmount = test.Substring(rIndex, amount)
        rcgItem(currentRCGIndex).totalAmt = theAmount


        Exit Sub

getTotalError:
        MsgBox("Error while parsing Total scan.", MsgBoxStyle.MsgBoxHelp + MsgBoxStyle.Exclamation, "")
    End Sub

    ''' <summary>
    ''' Reads the parity of an every-other-day clause from the end of the test: =I(0) is even and
    ''' =I(1) is odd. This works because the writers in this module always place that clause last.
    ''' Any other ending shows a message and leaves eod_oddDay unchanged.
    ''' </summary>
    Public Sub getFCGEodOddOrEven(ByRef test As String)
        On Error GoTo getEODError

        If test.EndsWith("=I(0)") Then
            fcgItem(currentFCGIndex).eod_oddDay = False
        ElseIf test.EndsWith("=I(1)") Then
            fcgItem(currentFCGIndex).eod_oddDay = True
        Else
            MsgBox("Invalid data exception while testing for EOD odd/even", MsgBoxStyle.Exclamation)
        End If

        Exit Sub

getEODError:
        MsgBox("Error while parsing EOD for odd or even day.", MsgBoxStyle.MsgBoxHelp + MsgBoxStyle.Exclamation, "")
    End Sub

    ''' <summary>
    ''' Retail twin of getFCGEodOddOrEven. It writes to rcgItem(currentRCGIndex), with the same
    ''' endings and the same handling of an unknown ending.
    ''' </summary>
    Public Sub getRCGEodOddOrEven(ByRef test As String)
        On Error GoTo getEODError

        If test.EndsWith("=I(0)") Then
            rcgItem(currentRCGIndex).eod_oddDay = False
        ElseIf test.EndsWith("=I(1)") Then
            rcgItem(currentRCGIndex).eod_oddDay = True
        Else
            MsgBox("Invalid data exception while testing for EOD odd/even", MsgBoxStyle.Exclamation)
        End If

        Exit Sub

getEODError:
        MsgBox("Error while parsing EOD for odd or even day.", MsgBoxStyle.MsgBoxHelp + MsgBoxStyle.Exclamation, "")
    End Sub


End Module
