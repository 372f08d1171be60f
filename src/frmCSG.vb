' Draws a sample receipt onto this form's surface line by line and marks where a conditional
' surround graphic and its data surround area fall around the trigger line. It also lets the user
' drag their edges with the mouse, and writes small command files that SendFileToPrinter sends.
' Every drawing pass reads csgItem at the index typed in frmMain's tbCSGIndex:
' ProcessSampleReceipt splits tbRcpt into rcptLines through ParseUserRcpt, finds the trigger with
' IsTrigInLine, and hands that line to DrawCSGandTrig, which prints it and calls PrintCSGToScreen
' and DrawCSGDataAreaToScreen. Those two store the pixel edges in the xCSGG/yCSGG and xCSGT/yCSGT
' fields, which frmCSG_MouseMove hit-tests, moves and writes back to frmMain's text boxes while
' mbSkipRecursiveRedraw is set. frmCSG_Load must run before any drawing, because it measures
' colWid and colHgt and sets mCSG_AFTER_OFFSET, on which every row and column position depends.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class frmCSG
    '**************************************************************************
    '*  Description:
    '*  This form is used to display a sample CSG printed on the top of a
    '*  sample receipt.
    '*
    '**************************************************************************
    Const FORM_CAPTION As String = "Conditional Surround Graphics Sample"

    ''' <summary>
    ''' Pixel edges of the data surround area box, with 1 the left/top and 2 the right/bottom.
    ''' DrawCSGDataAreaToScreen sets them on each redraw, a left-button drag moves them, and
    ''' frmCSG_MouseUp swaps each pair back into ascending order before redrawing.
    ''' </summary>
    Dim xCSGT1 As Short
    Dim yCSGT1 As Short
    Dim xCSGT2 As Short
    Dim yCSGT2 As Short

    ''' <summary>
    ''' Pixel edges of the surround graphic box, set by PrintCSGToScreen on each redraw and moved by
    ''' a right-button drag; DrawDynamicCSG and the hover test in frmCSG_MouseMove read them.
    ''' </summary>
    Dim xCSGG1 As Short
    Dim yCSGG1 As Short
    Dim xCSGG2 As Short
    Dim yCSGG2 As Short

    ''' <summary>
    ''' Path of the text file opened or saved here. While it is not empty MakeSampleReceipt leaves
    ''' tbRcpt alone; frmCSG_Load shows the path in the caption and then empties it, so the sample
    ''' is rebuilt whenever Load runs again.
    ''' </summary>
    Dim mTxtFileName As String

    ''' <summary>
    ''' Pixel height of everything above the receipt area, taken as the bottom of lblAfter; receipt
    ''' row n is drawn at y = n * colHgt + this offset, and the drag code ignores points above it.
    ''' </summary>
    Dim mCSG_AFTER_OFFSET As Short

    ''' <summary>
    ''' Set by the hover branch of frmCSG_MouseMove when the pointer is within 25 pixels of a handle
    ''' of the data area or of the graphic, and cleared when it moves away; the left- and
    ''' right-button drag branches do nothing unless the matching flag is True.
    ''' </summary>
    Dim mbResizeDSA As Boolean
    Dim mbResizeCSG As Boolean

    ''' <summary>
    ''' Pixel height and width of one character, measured from a W in tbRcpt's font by frmCSG_Load
    ''' and rounded to whole pixels because the fields are Short. All row and column positions are
    ''' built from these.
    ''' </summary>
    Dim colHgt As Short
    Dim colWid As Short
    ''' <summary>
    ''' Characters per receipt line, 44 for the normal font and 56 for compressed pitch; it is the
    ''' upper bound in the start and width checks and the full width used for modes 3 and 4.
    ''' </summary>
    Dim mCharsPerLine As Short = 44
    ''' <summary>
    ''' The receipt text split into lines by ParseUserRcpt, 1-based, each entry keeping its trailing
    ''' line feed; it is emptied and refilled on every parse.
    ''' </summary>
    Dim rcptLines As New Collection
    ''' <summary>
    ''' mbSkipRecursiveRedraw stops ProcessSampleReceipt_Public from redrawing while this form
    ''' writes into frmMain's text boxes; mbSkipFieldChange stops tbRcpt_TextChanged from redrawing
    ''' for every line appended while a file is read.
    ''' </summary>
    Dim mbSkipRecursiveRedraw As Boolean
    Dim mbSkipFieldChange As Boolean

    ''' <summary>
    ''' Pen shared by all drawing code. PrintCSGToScreen sets it red or black,
    ''' DrawCSGDataAreaToScreen sets it green and then back to black, and DrawDynamicCSG and the
    ''' drag code draw with whatever value it last received.
    ''' </summary>
    Dim pen1 As Pen = Pens.Black
    ''' <summary>
    ''' One-shot flags read by PrintLineToScreen: useRedFont is cleared as soon as a line has been
    ''' drawn red, and DrawCSGandTrig resets boldFont right after printing the trigger line.
    ''' </summary>
    Dim boldFont As Boolean = False
    Dim useRedFont As Boolean = False

    Public Sub New()
        MyBase.New()
        ' The first instance becomes the shared default when either DefInstance is building it,
        ' which raises m_InitializingDefInstance, or this form is the application's startup type.
        ' EntryPoint is Nothing in an assembly without an entry point, and the empty Catch then
        ' leaves the default unset.
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Every repaint rebuilds the whole picture from tbRcpt and csgItem. The drawing code gets its
    ''' own surface through CreateGraphics and never reads the event arguments, which is why callers
    ''' may pass Nothing.
    ''' </summary>
    Private Sub frmCSG_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ProcessSampleReceipt()
    End Sub

    ''' <summary>
    ''' Rebuilds the sample text and then draws it by calling the paint handler directly. Assigning
    ''' tbRcpt.Text inside MakeSampleReceipt already raises TextChanged, which draws once unless
    ''' mbSkipFieldChange is set, so the picture may be drawn twice.
    ''' </summary>
    Public Sub CallMakeSampleReceipt(ByVal doRepaint As Boolean)

        MakeSampleReceipt()
        frmCSG_Paint(Me, Nothing)

    End Sub

    ''' <summary>
    ''' Fills tbRcpt with a sample receipt for the current item: a few lines, the trigger on a line
    ''' of its own and the aux trigger, when set, on the next, as many data lines as the data
    ''' surround area is high, then the end of the receipt. Each line ends in a line feed. A
    ''' receipt text file opened in this window is the sample itself and is kept as it is.
    ''' </summary>
    Public Sub MakeSampleReceipt()
        Dim index As Short
        Dim i As Short
        Dim s As String

        If mTxtFileName <> "" Then Exit Sub

        ' Val reads the leading number of the index box; text with no leading digits gives 0, so
        ' item 0 is used.
        index = Val(frmMain.DefInstance.tbCSGIndex.Text)
        s = "     SAMPLE RECEIPT" & vbLf & vbLf
        s = s & "Bananas         1.29" & vbLf
        s = s & "Milk            2.49" & vbLf
        If csgItem(index).trigger <> "" Then s = s & csgItem(index).trigger & vbLf
        If csgItem(index).auxTrigger <> "" Then s = s & csgItem(index).auxTrigger & vbLf
        ' With trigger TOTAL, no aux trigger and a height of 3, the text has ten lines and TOTAL
        ' is the fifth; a height of zero or less adds no data lines.
        For i = 1 To csgItem(index).dsaBox.height
            s = s & "Data line " & i & vbLf
        Next i
        s = s & vbLf & "     THANK YOU" & vbLf
        tbRcpt.Text = s
    End Sub

    Private Sub frmCSG_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        '*******************************************************************
        '*  Function Description:
        '*  Sets the fonts and the size of one character, sizes the form
        '*  and places it beside the main form.
        '*
        '*******************************************************************

        DefInstance.Text = FORM_CAPTION & " [" & mTxtFileName & "]"

        ' Compressed pitch uses a 6-point font and 56 characters per line, the normal choice 8
        ' points and 44. The size is changed before the face is set to Courier New, a fixed-pitch
        ' font, so every character measures the same width.
        If chkCompressed.CheckState = CheckState.Checked Then
            '       "&Compressed Pitch Font (56 chars/line)" was selected.
            Me.Font = VB6.FontChangeSize(Me.Font, 6)
            tbRcpt.Font = VB6.FontChangeSize(tbRcpt.Font, 6)
            mCharsPerLine = 56
        Else
            '  56 characters/line is not selected.
            Me.Font = VB6.FontChangeSize(Me.Font, 8)
            tbRcpt.Font = VB6.FontChangeSize(tbRcpt.Font, 8)
            mCharsPerLine = 44
        End If
        ' Change the font to Courier New
        Me.Font = VB6.FontChangeName(Me.Font, "Courier New")
        tbRcpt.Font = VB6.FontChangeName(tbRcpt.Font, "Courier New")

        ' This code will set the size of a letter to the size of the 
        ' output font of the textbox
        Dim BUF_X As Integer
        Dim F As System.Drawing.Font = tbRcpt.Font
        Dim bmp As New System.Drawing.Bitmap(1, 1, System.Drawing.Imaging.PixelFormat.Format32bppArgb)

        Dim g As Graphics = Graphics.FromImage(bmp)

        Dim BUF_Y As Integer
        Dim ma As StringFormat

        ' The W is measured on the Graphics of a 1 by 1 bitmap, both disposed right after; the
        ' Single result is rounded into the Short fields, so a width of 6.6 becomes 7.
        Dim sfMeasured As SizeF = g.MeasureString("W", F)
        colWid = sfMeasured.Width
        colHgt = sfMeasured.Height

        g.Dispose()
        bmp.Dispose()

        mCSG_AFTER_OFFSET = lblAfter.Top + lblAfter.Height

        ' The text box and both labels get the same width, characters per line times colWid
        ' divided by 1.55; with 44 characters and colWid 7 that is 198.7, stored as 199. The form
        ' is then made that wide plus 108 twips.
        tbRcpt.Width = (mCharsPerLine * colWid) / 1.55
        lblBefore.Width = (mCharsPerLine * colWid) / 1.55
        lblAfter.Width = (mCharsPerLine * colWid) / 1.55
        frmCSG.DefInstance.Width = tbRcpt.Width + VB6.TwipsToPixelsX(108)

        frmCSG.DefInstance.Height = frmMain.DefInstance.Height

        ' The form moves against the main form's right edge only when that edge lies more than 100
        ' twips inside the primary screen's width. It takes the main form's top only when that top
        ' is more than 100 twips above the screen bottom; otherwise the current position is kept.
        If (VB6.PixelsToTwipsX(frmMain.DefInstance.Left) + VB6.PixelsToTwipsX(frmMain.DefInstance.Width)) < VB6.PixelsToTwipsX(Screen.PrimaryScreen.Bounds.Width) - 100 Then
            frmCSG.DefInstance.Left = VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(frmMain.DefInstance.Left) + VB6.PixelsToTwipsX(frmMain.DefInstance.Width)))
        End If

        If VB6.PixelsToTwipsY(frmMain.DefInstance.Top) < VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) - 100 Then

            frmCSG.DefInstance.Top = frmMain.DefInstance.Top

        End If

        ' Clearing the name here means MakeSampleReceipt always rewrites tbRcpt, so turning
        ' compressed pitch on or off, which reruns this handler, replaces the text of an opened
        ' file with a fresh sample.
        mTxtFileName = ""

        MakeSampleReceipt()

    End Sub

    ''' <summary>
    ''' Redraws the receipt row by row. Rows outside any surround area are printed as they are. The
    ''' first row matching the trigger (and, when an aux trigger is in use, followed by a row
    ''' holding it) goes to DrawCSGandTrig; the data rows after it are clipped to the area's
    ''' columns, and the row just past the area is printed by the item's mode and bReplace.
    ''' lineNumber counts screen rows and can run ahead of i, because some modes skip a row.
    ''' </summary>
    Private Sub ProcessSampleReceipt()
        Dim i As Short
        Dim j As Short
        Dim k As Short
        Dim match As Boolean
        Dim LINE_STR As String
        Dim graphics1 As Graphics
        Dim t As String

        Dim index As Short
        Dim startOfCsg As Short
        Dim lastLineNum As Short

        Dim lineNumber As Short

        index = Val(frmMain.DefInstance.tbCSGIndex.Text)

        'This statement is necessary to remove the erase lines that were draw earlier
        'for the upper spokes
        graphics1 = CreateGraphics()
        ' The whole client area is cleared first, because everything is drawn straight onto the
        ' window and boxes, handles and text from the previous pass would otherwise stay visible.
        graphics1.Clear(Color.FromName("Control"))

        'Set default pen for all graphics objects

        pen1 = Pens.Black

        lineNumber = 1

        LINE_STR = ""

        ' True from a trigger row until the row after its data area has been handled; a trigger
        ' row found while it is True is treated as a data row, and once it is reset a later
        ' trigger row starts a new area.
        Dim trigMatchFlag As Boolean = False

        Dim auxMatchFlag As Boolean
        ' Whether an aux trigger is required comes from frmMain's aux trigger box, while the text
        ' searched for comes from csgItem(index).auxTrigger; when the box is filled and the item's
        ' aux trigger is empty, no row can match.
        If frmMain.DefInstance.tbCSGAuxTrigger.Text <> "" Then
            auxMatchFlag = True
        Else
            auxMatchFlag = False
        End If

        ' An empty tbRcpt gives 0 rows, so nothing is drawn after the clear; -1 means the parse
        ' failed and its message was already shown.
        lastLineNum = ParseUserRcpt()

        If lastLineNum = -1 Then
            Exit Sub
        End If

        For i = 1 To lastLineNum

            LINE_STR = rcptLines.Item(i)

            'Check if there is a match on the trigger
            If csgItem(index).trigger <> "" Then
                match = IsTrigInLine(LINE_STR, csgItem(index).trigger)
            Else
                match = False
            End If

            'Check if there is a match on the aux trigger
            If match And auxMatchFlag Then
                ' A trigger on the last row cannot be followed by the aux trigger, so it never
                ' matches while an aux trigger is required.
                If i = lastLineNum Then
                    match = False
                ElseIf csgItem(index).auxTrigger <> "" Then
                    match = IsTrigInLine(rcptLines.Item(i + 1), csgItem(index).auxTrigger)
                Else
                    match = False
                End If
            End If

            If match And trigMatchFlag = False Then

                trigMatchFlag = True
                ' startOfCsg is the screen row of the trigger, so the data area rows are counted
                ' from where the graphic was drawn, not from i.
                startOfCsg = lineNumber
                lineNumber = DrawCSGandTrig(lineNumber, LINE_STR)
                If lineNumber = -1 Then
                    Exit Sub
                End If

            ElseIf trigMatchFlag Then

                ' DrawCSGandTrig advances by 1 in modes 1 and 2 and by 2 in modes 3 and 4, so the
                ' first data row is 1 or 2 past startOfCsg. With the trigger on row 5 and a height
                ' of 3, mode 1 draws data on rows 6 to 8 and handles row 9 in the next branch;
                ' mode 3 draws data on rows 7 and 8 only.
                If lineNumber - startOfCsg <= csgItem(index).dsaBox.height Then

                    If frmMain.DefInstance.rbCSGTrig2.Checked Or frmMain.DefInstance.rbCSGTrig3.Checked Then
                    Else
                        'Compute where the left margin should be for the current line
                        t = ""
                        j = csgItem(index).dsaBox.start
                        For k = 1 To j
                            t = t & " "
                        Next k
                        LINE_STR = t & Mid(LINE_STR, j + 1, csgItem(index).dsaBox.width) & vbLf
                    End If

                    ' useRedFont is consumed by the next PrintLineToScreen call, so it is set
                    ' again for each data row.
                    If csgItem(index).bTextColor Then
                        useRedFont = True
                    End If

                    Call PrintLineToScreen(LINE_STR, lineNumber)
                    lineNumber = lineNumber + 1

                    'The line that follows the last line in the data surround area.  Is it the trigger line?
                ElseIf lineNumber - startOfCsg = csgItem(index).dsaBox.height + 1 Then

                    ' This is the row right after the data area. With bReplace set, modes 2 and 3
                    ' print an empty line in place of its text; otherwise they print it as it is.
                    ' In both cases modes 1 and 4 put a line feed in front, so the text lands one
                    ' row lower, and advance two rows.
                    If csgItem(index).bReplace Then
                        Select Case csgItem(index).mode

                            Case 1

                                LINE_STR = vbLf & LINE_STR 'Skip a line
                                Call PrintLineToScreen(LINE_STR, lineNumber)
                                lineNumber = lineNumber + 2

                            Case 2 ' No LINE_STR skip is necessary
                                'because we are replacing the TM line, not appending to it.

                                LINE_STR = vbLf
                                Call PrintLineToScreen(LINE_STR, lineNumber)
                                lineNumber = lineNumber + 1


                            Case 3 ' No LINE_STR skip is necessary 
                                'because we are replacing the TM line, not appending to it.

                                LINE_STR = vbLf
                                Call PrintLineToScreen(LINE_STR, lineNumber)
                                lineNumber = lineNumber + 1

                            Case 4

                                LINE_STR = vbLf & LINE_STR
                                Call PrintLineToScreen(LINE_STR, lineNumber)
                                lineNumber = lineNumber + 2

                            ' An unknown mode here, as in the branch below, shows a message and
                            ' ends the pass, leaving the rest of the receipt undrawn.
                            Case Else
                                MsgBox("Invalid Mode!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxSetForeground, "")
                                GoTo FUNCTION_END
                        End Select
                    Else
                        Select Case csgItem(index).mode

                            Case 1

                                LINE_STR = vbLf & LINE_STR 'Skip a line
                                Call PrintLineToScreen(LINE_STR, lineNumber)
                                lineNumber = lineNumber + 2

                            Case 2 ' No LINE_STR skip is necessary
                                'because we are not replacing the TM line, but appending to it.

                                Call PrintLineToScreen(LINE_STR, lineNumber)
                                lineNumber = lineNumber + 1


                            Case 3 ' No LINE_STR skip is necessary 
                                'because we are not replacing the TM line, but appending to it.

                                Call PrintLineToScreen(LINE_STR, lineNumber)
                                lineNumber = lineNumber + 1


                            Case 4

                                LINE_STR = vbLf & LINE_STR
                                Call PrintLineToScreen(LINE_STR, lineNumber)
                                lineNumber = lineNumber + 2

                            Case Else
                                MsgBox("Invalid Mode!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxSetForeground, "")
                                GoTo FUNCTION_END
                        End Select
                    End If
                    ' Closing the area lets a later trigger row start another one.
                    trigMatchFlag = False
                End If

            Else
                ' Rows outside any surround area keep their text and advance one row.
                Call PrintLineToScreen(LINE_STR, lineNumber)
                lineNumber = lineNumber + 1
            End If
        Next i

FUNCTION_END:

    End Sub

    Private Sub PrintCSGToScreen(ByRef lineNumber As Short)
        '********************************************************************
        '*Function Description:
        '*   Converts the row, column values of the surround graphic to
        '*   (x,y) coordinates and draws the graphic on the screen.
        '*
        '*********************************************************************
        Dim x As Double
        Dim y As Double
        Dim x1 As Double
        Dim y1 As Double

        Dim i As Short
        Dim j As Short
        Dim responseStr As String

        Dim csgGrayStartCol As Short
        Dim csgGrayWidth As Short
        Dim csgGrayHeight As Short

        'Define pens for the two cases.
        Dim RED As Pen = Pens.Red
        Dim BLACK As Pen = Pens.Black

        Dim g As Graphics = CreateGraphics()

        Dim csgBox As Rectangle
        Dim dimension As Rectangle
        Dim handleBox As Rectangle
        Dim x2 As Double
        Dim y2 As Double
        Dim x3 As Double
        Dim y3 As Double
        Dim width As Integer
        Dim height As Integer

        Dim x4 As Double
        Dim y4 As Double
        Dim savedColor As Integer

        savedColor = System.Drawing.ColorTranslator.ToOle(Me.ForeColor)
        i = Val(frmMain.DefInstance.tbCSGIndex.Text)

        csgGrayStartCol = csgItem(i).csgBox.start
        ' Start must lie in 0 to mCharsPerLine - 1, width in 1 to mCharsPerLine and height in 3 to
        ' 50. A value out of range shows its message and returns before the box edges are stored,
        ' so the mouse code keeps using the edges from the last valid draw.
        If csgGrayStartCol < 0 Or csgGrayStartCol > mCharsPerLine - 1 Then
            responseStr = "Invalid Start parameter for the Surround Graphic." & vbCrLf & _
                "The allowed range is " & VB6.Format(0) & " to " & VB6.Format(mCharsPerLine - 1)
            GoTo RESPONSE_EXIT
        End If
        csgGrayWidth = csgItem(i).csgBox.width
        If csgGrayWidth < 1 Or csgGrayWidth > mCharsPerLine Then
            responseStr = "Invalid Width parameter for the Surround Graphic." & vbCrLf & _
                "The allowed range is " & VB6.Format(1) & " to " & VB6.Format(mCharsPerLine)
            GoTo RESPONSE_EXIT
        End If
        csgGrayHeight = csgItem(i).csgBox.height
        If csgGrayHeight < 3 Or csgGrayHeight > 50 Then
            responseStr = "Invalid Height parameter for the Surround Graphic." & vbCrLf & _
                "The allowed range is " & VB6.Format(3) & " to " & VB6.Format(50)
            GoTo RESPONSE_EXIT
        End If

        'Is the line shape  RED or BLACK?
        If csgItem(i).bShapeColor Then  ' RED selected
            pen1 = RED
        Else
            pen1 = BLACK
        End If

        ' Columns become pixels as colWid * column / 1.57 and rows as lineNumber * colHgt +
        ' mCSG_AFTER_OFFSET, so the box's top lines up with the trigger row. With colWid 7, colHgt
        ' 11, an offset of 40, start 10, width 20, height 4 and the trigger on row 5, the box runs
        ' from x 45 to 134 and from y 95 to 139.
        xCSGG1 = (colWid * csgGrayStartCol) / 1.57
        yCSGG1 = (lineNumber * colHgt) + mCSG_AFTER_OFFSET
        xCSGG2 = (colWid * (csgGrayStartCol + csgGrayWidth)) / 1.57
        yCSGG2 = ((lineNumber + csgGrayHeight) * colHgt) + mCSG_AFTER_OFFSET

        Dim size1 As Short

        Dim brush1 As SolidBrush


        'draw handles on mid point of square
        size1 = 5

        brush1 = New SolidBrush(Color.Black)

        ' Three 5-pixel handle squares mark the middle of the bottom edge, the left edge just
        ' outside it and the right edge, both of those at mid-height; frmCSG_MouseMove hit-tests
        ' these spots within 25 pixels.
        g.DrawRectangle(pen1, CSng((xCSGG1 + xCSGG2) / 2), CSng(yCSGG2), CSng(size1), CSng(size1))
        g.FillRectangle(brush1, handleBox)

        g.DrawRectangle(pen1, CSng(xCSGG1 - size1), CSng((yCSGG1 + yCSGG2) / 2), CSng(size1), CSng(size1))
        g.FillRectangle(brush1, handleBox)

        g.DrawRectangle(pen1, CSng(xCSGG2), CSng((yCSGG1 + yCSGG2) / 2), CSng(size1), CSng(size1))
        g.FillRectangle(brush1, handleBox)


        width = xCSGG2 - xCSGG1
        height = yCSGG2 - yCSGG1
        dimension = New Rectangle(CInt(xCSGG1), CInt(yCSGG1), CInt(width), CInt(height))
        csgBox = dimension

        ' graphic 0 draws a rectangle, 2 and 5 an ellipse filling the box, 1 a stadium and 3 a
        ' star; any other value leaves only the handles.
        If csgItem(i).graphic = 0 Then

            g.DrawRectangle(pen1, csgBox)

        ElseIf csgItem(i).graphic = 2 Or csgItem(i).graphic = 5 Then

            g.DrawEllipse(pen1, csgBox)

        ElseIf csgItem(i).graphic = 1 Then
            ' The stadium lies flat when width times colWid exceeds height times colHgt. Its
            ' rounded ends are half circles whose radius x is half the box height, centered x in
            ' from each side, joined by straight top and bottom lines; with height 4 and colHgt 11
            ' the radius is 22 pixels.
            If (csgGrayWidth * colWid) > (csgGrayHeight * colHgt) Then

                'draw the stadium as an oval with a rectangle in the
                'middle

                '              Drawing height and width of stadium is the height
                x = (colHgt * csgGrayHeight) / 2
                x1 = xCSGG1 + x ' Set center of left circle at distance
                '                of x from the left side of the CSG
                y1 = yCSGG1 + x ' Set center of left circle at distance
                '                of x from the top side of the CSG

                dimension = New Rectangle(CInt(x1 - x), CInt(y1 - x), CInt(x * 2), CInt(x * 2))
                csgBox = dimension
                g.DrawArc(pen1, csgBox, 90, 180) 'Draws the left half of the stadium

                x1 = xCSGG2 - x ' Set center of right circle at distance
                '                of x from the right side of the CSG
                y1 = yCSGG1 + x

                dimension = New Rectangle(CInt(x1 - x), CInt(y1 - x), CInt(x * 2), CInt(x * 2))
                csgBox = dimension
                g.DrawArc(pen1, csgBox, 270, 180) 'Draws the right half of the stadium

                x2 = xCSGG1 + x
                y2 = yCSGG1

                x3 = xCSGG2 - x
                y3 = yCSGG1

                g.DrawLine(pen1, CSng(x2), CSng(y2), CSng(x3), CSng(y3))

                x2 = xCSGG1 + x
                y2 = yCSGG2

                x3 = xCSGG2 - x
                y3 = yCSGG2

                g.DrawLine(pen1, CSng(x2), CSng(y2), CSng(x3), CSng(y3))
            Else
                ' An upright stadium uses two full circles of radius colWid * width / 2, one
                ' touching the top edge and one the bottom, joined on both sides by vertical lines
                ' between the circles' center heights.
                x3 = (colWid * csgGrayWidth) / 2 'The diameter of the circle
                'is the width of a character times
                'the width of the surround graphic

                x1 = xCSGG1 + x3 'Calculate the center of the top circle
                y1 = yCSGG1 + x3

                'Draw the top circle
                dimension = New Rectangle(CInt(x1 - x3), CInt(y1 - x3), CInt(x3 * 2), CInt(x3 * 2))
                csgBox = dimension
                g.DrawEllipse(pen1, csgBox)

                'Calculate the center of the bottom circle
                x1 = xCSGG1 + x3
                y1 = yCSGG2 - x3

                'Draw the bottom circle
                dimension = New Rectangle(CInt(x1 - x3), CInt(y1 - x3), CInt(x3 * 2), CInt(x3 * 2))
                csgBox = dimension
                g.DrawEllipse(pen1, csgBox)

                'Draw the vertical lines as the sides of the stadium
                x2 = xCSGG1
                y2 = yCSGG1 + x3

                x4 = xCSGG1
                y4 = yCSGG2 - x3

                g.DrawLine(pen1, CSng(x2), CSng(y2), CSng(x4), CSng(y4))

                x2 = xCSGG2
                y2 = yCSGG1 + x3

                x4 = xCSGG2
                y4 = yCSGG2 - x3

                g.DrawLine(pen1, CSng(x2), CSng(y2), CSng(x4), CSng(y4))
            End If
        ElseIf csgItem(i).graphic = 3 Then
            'STAR

            If csgGrayWidth > csgGrayHeight Then
                ' The star's radius x3 is colWid times half the larger of width and height in
                ' characters, and its center sits x3 in from the box's left and top edges.
                x3 = (colWid * csgGrayWidth) / 2
            Else
                x3 = (colWid * csgGrayHeight) / 2
            End If

            x1 = xCSGG1 + x3
            y1 = yCSGG1 + x3

            'Create a 5 pointed star by connecting 10 points
            'drawn on a circle of radius x3.  x2 and y2 is the 
            'point defining the next line to be drawn.  Consecutive
            'line names are line 1, line 2, and line 3.  X & Y
            'are the starting points of the line.  x3 and y3 are
            'the ending points of line 1.  Line 2 begins at point
            'x3 and y3 and ends at the next point on the circle.
            'Line 3 begins at the end of line 1 and is in the next
            'iteration of the loop. After that, the loop is repeated.

            For i = 0 To 4
                ' Each pass draws from an outer point at angle 0.5 pi + 0.4 pi * i to an inner
                ' point at radius 0.382 * x3 and angle 0.7 pi + 0.4 pi * i, then on to the next
                ' outer point. Sines are subtracted because screen y grows downward, so i = 0
                ' starts at the top tip and five passes close the star.
                x2 = x1 + (x3 * System.Math.Cos(3.14159 * (0.5 + (i * 0.4))))
                y2 = y1 - (x3 * System.Math.Sin(3.14159 * (0.5 + (i * 0.4))))

                x4 = x1 + (0.382 * x3 * System.Math.Cos(3.14159 * (0.7 + (i * 0.4))))
                y4 = y1 - (0.382 * x3 * System.Math.Sin(3.14159 * (0.7 + (i * 0.4))))

                g.DrawLine(pen1, CSng(x2), CSng(y2), CSng(x4), CSng(y4))

                x2 = x1 + (0.382 * x3 * System.Math.Cos(3.14159 * (0.7 + (i * 0.4))))
                y2 = y1 - (0.382 * x3 * System.Math.Sin(3.14159 * (0.7 + (i * 0.4))))

                x4 = x1 + (x3 * System.Math.Cos(3.14159 * (0.5 + ((i + 1) * 0.4))))
                y4 = y1 - (x3 * System.Math.Sin(3.14159 * (0.5 + ((i + 1) * 0.4))))

                g.DrawLine(pen1, CSng(x2), CSng(y2), CSng(x4), CSng(y4))

            Next i

        End If
        ' ForeColor is put back to the value saved on entry, on the normal exit and on the error
        ' exit alike.
        Me.ForeColor = System.Drawing.ColorTranslator.FromOle(savedColor)

        Return
RESPONSE_EXIT:
        MsgBox(responseStr, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxSetForeground, "")

        Me.ForeColor = System.Drawing.ColorTranslator.FromOle(savedColor)
        Return
    End Sub


    Private Sub DrawCSGDataAreaToScreen(ByRef lineNumber As Short)
        '********************************************************************
        '*Function Description:
        '*   Draws the Data Surround Area to the screen
        '*
        '*********************************************************************
        Dim g As Graphics
        'Define pens for two cases
        Dim GREEN As Pen = Pens.LimeGreen
        Dim BLACK As Pen = Pens.Black
        Dim FIRST_LINE_ABOVE_CSG As Short = 0

        g = CreateGraphics()

        Dim responseStr As String
        Dim dsaStartCol As Short
        Dim dsaWidth As Short
        Dim dsaHeight As Short

        Dim dimension As Rectangle
        Dim handleBox As Rectangle
        Dim width As Integer
        Dim height As Integer
        Dim size1 As Short
        Dim brush1 As SolidBrush

        Dim savedColor As Integer
        ' The error path restores ForeColor to black, the value saved here, not to whatever it was
        ' on entry.
        savedColor = System.Drawing.ColorTranslator.ToOle(Color.Black)
        pen1 = BLACK
        Dim index As Short

        index = Val(frmMain.DefInstance.tbCSGIndex.Text)

        dsaStartCol = csgItem(index).dsaBox.start
        dsaWidth = csgItem(index).dsaBox.width

        ' Only modes 1 and 2 use and check the item's start (0 to mCharsPerLine - 1) and width (1
        ' to mCharsPerLine); modes 3 and 4 always span the whole line from column 0.
        If csgItem(index).mode = 1 Or csgItem(index).mode = 2 Then
            If dsaStartCol < 0 Or dsaStartCol > mCharsPerLine - 1 Then
                responseStr = "Invalid Start parameter for the Data Surround Area." & vbCrLf _
                    & "The allowed range is " & VB6.Format(0) & " to " & VB6.Format(mCharsPerLine - 1)
                GoTo RESPONSE_EXIT
            End If
            If dsaWidth < 1 Or dsaWidth > mCharsPerLine Then
                responseStr = "Invalid Width parameter for the Data Surround Area." & vbCrLf _
                    & "The allowed range is " & VB6.Format(1) & " to " & VB6.Format(mCharsPerLine)
                GoTo RESPONSE_EXIT
            End If
        Else
            dsaStartCol = 0
            dsaWidth = mCharsPerLine
        End If

        dsaHeight = csgItem(index).dsaBox.height

        ' Height must be 1 to 100 rows in every mode; a failing check shows a message and returns
        ' without updating the xCSGT/yCSGT edges.
        If dsaHeight < 1 Or dsaHeight > 100 Then
            responseStr = "Invalid Height parameter for the Data Surround Area." & vbCrLf _
            & "The allowed range is " & VB6.Format(1) & " to " & VB6.Format(100)
            GoTo RESPONSE_EXIT
        End If

        pen1 = GREEN

        ' Same mapping as the graphic box. Callers pass the trigger row plus one, so with the
        ' trigger on row 5 and a height of 3 the area covers rows 6, 7 and 8, starting just under
        ' the trigger.
        xCSGT1 = (colWid * dsaStartCol) / 1.57
        yCSGT1 = (lineNumber * colHgt) + mCSG_AFTER_OFFSET
        xCSGT2 = (colWid * (dsaStartCol + dsaWidth)) / 1.57
        yCSGT2 = ((lineNumber + dsaHeight) * colHgt) + mCSG_AFTER_OFFSET

        width = xCSGT2 - xCSGT1
        height = yCSGT2 - yCSGT1
        dimension = New Rectangle(CInt(xCSGT1), CInt(yCSGT1), CInt(width), CInt(height))
        g.DrawRectangle(pen1, dimension)

        'draw handles on mid point of square
        size1 = 5

        brush1 = New SolidBrush(Color.Lime)

        ' Handles sit at the middle of the bottom edge and at mid-height on the left and right
        ' edges, the same points the hover test in frmCSG_MouseMove measures against.
        g.DrawRectangle(pen1, CSng((xCSGT1 + xCSGT2) / 2 - size1), CSng(yCSGT2 + FIRST_LINE_ABOVE_CSG), CSng(size1), CSng(size1))
        g.FillRectangle(brush1, handleBox)

        g.DrawRectangle(pen1, CSng((xCSGT1 + FIRST_LINE_ABOVE_CSG) - size1 / 2), CSng((yCSGT1 + yCSGT2) / 2 - size1 / 2), CSng(size1), CSng(size1))
        g.FillRectangle(brush1, handleBox)

        g.DrawRectangle(pen1, CSng(xCSGT2 + FIRST_LINE_ABOVE_CSG), CSng((yCSGT1 + yCSGT2) / 2 - size1 / 2), CSng(size1), CSng(size1))
        g.FillRectangle(brush1, handleBox)

        ' pen1 ends black, and since DrawCSGandTrig always calls this after PrintCSGToScreen, the
        ' shared pen is black after every successful pass.
        pen1 = BLACK

        Return

RESPONSE_EXIT:
        MsgBox(responseStr, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxSetForeground, "")
        Me.ForeColor = System.Drawing.ColorTranslator.FromOle(savedColor)
        Return

    End Sub

    ''' <summary>
    ''' Rerunning the Load handler remeasures the font for the new pitch, resizes the form and
    ''' controls and regenerates the sample text.
    ''' </summary>
    Private Sub chkCompressed_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkCompressed.CheckStateChanged
        frmCSG_Load(Me, New System.EventArgs())
    End Sub

    Private Sub PrintLineToScreen(ByRef tStr As String, ByRef lineNumber As Short)
        '********************************************************************
        '*Function Description:
        '*   Prints TStr at the lineNumber line of the 
        '*   screen.
        '*
        '********************************************************************

        Dim y As Integer
        Dim x As Integer
        Dim index As Short

        Dim brush1 As Brush
        Dim g As Graphics

        ' Text always starts at the left margin, and row n's top is n * colHgt +
        ' mCSG_AFTER_OFFSET. DrawString breaks at each embedded line feed, so a string that begins
        ' with one draws its text on the next row, which is why callers that prefix a line feed
        ' advance two rows.
        y = (colHgt * lineNumber) + mCSG_AFTER_OFFSET
        x = 0  'Print at the left margin.
        brush1 = Brushes.Black

        index = Val(frmMain.DefInstance.tbCSGIndex.Text)
        ' Red is used only when the item has a trigger and bTextColor is set, and then for row 4
        ' or when useRedFont is set; the flag is cleared here so it colors a single line.
        If csgItem(index).trigger <> "" Then
            If csgItem(index).bTextColor Then
                If lineNumber = 4 Or useRedFont Then
                    brush1 = Brushes.Red
                    useRedFont = False
                End If
            End If
        End If

        Dim nFont As System.Drawing.Font
        ' A new font in tbRcpt's face and size is built for each line, bold only while boldFont is
        ' True; the form's own Font is not used here.
        If boldFont Then
            nFont = New Font(tbRcpt.Font, FontStyle.Bold)
        Else
            nFont = New Font(tbRcpt.Font, FontStyle.Regular)
        End If

        'Set Current graphics
        g = CreateGraphics()

        'Print string at pen point
        g.DrawString(tStr, nFont, brush1, x, y)

    End Sub

    ''' <summary>
    ''' Draws the graphic box from the current xCSGG/yCSGG edges with pen1 while it is being
    ''' dragged. It accepts edges in either order, which a drag can produce, and draws no outline
    ''' for graphic 3 or any code other than 0, 1, 2 and 5.
    ''' </summary>
    Private Sub DrawDynamicCSG()
        '********************************************************************
        '*Function Description:
        '*   This function draws the crosshairs and the surround graphic
        '*
        '********************************************************************
        Dim ellipse_height As Double
        Dim ellipse_width As Double
        Dim Radius As Double
        Dim dimension As Rectangle
        Dim csgBox As Rectangle
        Dim g As Graphics
        Dim index As Short
        Dim x As Double
        Dim y As Double
        Dim x1 As Double
        Dim y1 As Double
        Dim x2 As Double
        Dim y2 As Double
        Dim t1 As Double
        Dim t2 As Double
        Dim t3 As Double
        Dim t4 As Double
        Dim t As Short

        g = CreateGraphics()
        index = Val(frmMain.DefInstance.tbCSGIndex.Text)

        ' Each of the 51 passes draws three 50-pixel lines offset from -25 to 25, so together they
        ' fill three 51-pixel squares: one centered on the middle of the top edge and one on each
        ' side edge at mid-height.
        For t = -25 To 25
            t1 = ((xCSGG1 + xCSGG2) / 2) - 25
            t2 = yCSGG1 + t
            t3 = ((xCSGG1 + xCSGG2) / 2) + 25
            t4 = yCSGG1 + t
            g.DrawLine(pen1, CSng(t1), CSng(t2), CSng(t3), CSng(t4))

            t1 = xCSGG1 + t
            t2 = ((yCSGG1 + yCSGG2) / 2) - 25
            t3 = xCSGG1 + t
            t4 = ((yCSGG1 + yCSGG2) / 2) + 25
            g.DrawLine(pen1, CSng(t1), CSng(t2), CSng(t3), CSng(t4))

            t1 = xCSGG2 + t
            t2 = ((yCSGG1 + yCSGG2) / 2) - 25
            t3 = xCSGG2 + t
            t4 = ((yCSGG1 + yCSGG2) / 2) + 25
            g.DrawLine(pen1, CSng(t1), CSng(t2), CSng(t3), CSng(t4))
        Next t

        If csgItem(index).graphic = 0 Then
            g.DrawLine(pen1, CInt(xCSGG1), CInt(yCSGG1), CInt(xCSGG2), CInt(yCSGG1))
            g.DrawLine(pen1, CInt(xCSGG2), CInt(yCSGG1), CInt(xCSGG2), CInt(yCSGG2))
            g.DrawLine(pen1, CInt(xCSGG2), CInt(yCSGG2), CInt(xCSGG1), CInt(yCSGG2))
            g.DrawLine(pen1, CInt(xCSGG1), CInt(yCSGG2), CInt(xCSGG1), CInt(yCSGG1))
        Else

            'For circles and ovals, find the ellipse_height and ellipse_width of
            'the outer and inner boxes.
            If csgItem(index).graphic = 2 Or csgItem(index).graphic = 5 Then
                x = ((xCSGG1 + xCSGG2) / 2)
                y = ((yCSGG1 + yCSGG2) / 2)
                ellipse_width = System.Math.Abs((xCSGG2 - xCSGG1)) / 2
                ellipse_height = System.Math.Abs((yCSGG2 - yCSGG1)) / 2
                ' A zero width or height skips the ellipse; otherwise both branches draw the same
                ' ellipse centered on the box.
                If ellipse_height <> 0 And ellipse_width <> 0 Then
                    If ellipse_height / ellipse_width <= 1 Then
                        'The ellipse_width is the smaller dimension.
                        dimension = New Rectangle(CInt(x - ellipse_width), CInt(y - ellipse_height), CInt(ellipse_width * 2), CInt(ellipse_height * 2))
                        csgBox = dimension
                        g.DrawEllipse(pen1, csgBox)
                    Else
                        'The ellipse_height is the smaller dimension.
                        dimension = New Rectangle(CInt(x - ellipse_width), CInt(y - ellipse_height), CInt(ellipse_width * 2), CInt(ellipse_height * 2))
                        csgBox = dimension
                        g.DrawEllipse(pen1, csgBox)
                    End If
                End If

            ElseIf csgItem(index).graphic = 1 Then
                'STADIUM
                If System.Math.Abs(xCSGG2 - xCSGG1) > System.Math.Abs(yCSGG2 - yCSGG1) Then

                    'draw the stadium as an ellipse_height with a rectangle in the
                    'middle

                    'Drawing ellipse_height and ellipse_width of stadium is the ellipse_height
                    Radius = System.Math.Abs(yCSGG2 - yCSGG1) / 2
                    ' For a flat stadium the radius is half the pixel height, and the smaller of
                    ' each edge pair serves as left or top, so the half circles stay at the ends
                    ' when the dragged edge has passed the other. With edges 20 and 120 across and
                    ' 40 apart down, the arcs are centered at x 40 and 100.
                    If xCSGG1 < xCSGG2 Then x = xCSGG1 + Radius Else x = xCSGG2 + Radius
                    If yCSGG1 < yCSGG2 Then y = yCSGG1 + Radius Else y = yCSGG2 + Radius
                    dimension = New Rectangle(CInt(x - Radius), CInt(y - Radius), CInt(Radius * 2), CInt(Radius * 2))
                    csgBox = dimension
                    g.DrawArc(pen1, csgBox, 90, 180) 'Draws the left half of the stadium

                    If xCSGG1 < xCSGG2 Then
                        x = xCSGG2 - Radius
                    Else
                        x = xCSGG1 - Radius
                    End If
                    If yCSGG1 < yCSGG2 Then y = yCSGG1 + Radius Else y = yCSGG2 + Radius
                    dimension = New Rectangle(CInt(x - Radius), CInt(y - Radius), CInt(Radius * 2), CInt(Radius * 2))
                    csgBox = dimension
                    g.DrawArc(pen1, csgBox, 270, 180) 'Draws the right half of the stadium


                    If xCSGG1 < xCSGG2 Then
                        t1 = xCSGG1 + Radius
                        t2 = yCSGG1
                        t3 = xCSGG2 - Radius
                        t4 = yCSGG1
                        g.DrawLine(pen1, CSng(t1), CSng(t2), CSng(t3), CSng(t4))

                        t1 = xCSGG1 + Radius
                        t2 = yCSGG2
                        t3 = xCSGG2 - Radius
                        t4 = yCSGG2
                        g.DrawLine(pen1, CSng(t1), CSng(t2), CSng(t3), CSng(t4))
                    Else
                        t1 = xCSGG2 + Radius
                        t2 = yCSGG1
                        t3 = xCSGG1 - Radius
                        t4 = yCSGG1
                        g.DrawLine(pen1, CSng(t1), CSng(t2), CSng(t3), CSng(t4))

                        t1 = xCSGG2 + Radius
                        t2 = yCSGG2
                        t3 = xCSGG1 - Radius
                        t4 = yCSGG2
                        g.DrawLine(pen1, CSng(t1), CSng(t2), CSng(t3), CSng(t4))
                    End If
                Else
                    'Drawing height and width of stadium is the height

                    Radius = System.Math.Abs(xCSGG2 - xCSGG1) / 2
                    ' For an upright stadium the radius is half the pixel width, with full circles
                    ' at the top and bottom and straight sides joining their centers.
                    If xCSGG1 < xCSGG2 Then x = xCSGG1 + Radius Else x = xCSGG2 + Radius
                    If yCSGG1 < yCSGG2 Then y = yCSGG1 + Radius Else y = yCSGG2 + Radius
                    dimension = New Rectangle(CInt(x - Radius), CInt(y - Radius), CInt(Radius * 2), CInt(Radius * 2))
                    csgBox = dimension
                    g.DrawEllipse(pen1, csgBox)

                    If xCSGG1 < xCSGG2 Then x = xCSGG1 + Radius Else x = xCSGG2 + Radius
                    If yCSGG1 < yCSGG2 Then y = yCSGG2 - Radius Else y = yCSGG1 - Radius
                    dimension = New Rectangle(CInt(x - Radius), CInt(y - Radius), CInt(Radius * 2), CInt(Radius * 2))
                    csgBox = dimension
                    g.DrawEllipse(pen1, csgBox)

                    'draw the stadium as a heigh stretched oval
                    If yCSGG1 < yCSGG2 Then
                        x1 = xCSGG1
                        y1 = yCSGG1 + Radius
                        x2 = xCSGG1
                        y2 = yCSGG2 - Radius
                        g.DrawLine(pen1, CSng(x1), CSng(y1), CSng(x2), CSng(y2))

                        x1 = xCSGG2
                        y1 = yCSGG1 + Radius
                        x2 = xCSGG2
                        y2 = yCSGG2 - Radius
                        g.DrawLine(pen1, CSng(x1), CSng(y1), CSng(x2), CSng(y2))
                    Else
                        x1 = xCSGG1
                        y1 = yCSGG2 + Radius
                        x2 = xCSGG1
                        y2 = yCSGG1 - Radius
                        g.DrawLine(pen1, CSng(x1), CSng(y1), CSng(x2), CSng(y2))

                        x1 = xCSGG2
                        y1 = yCSGG2 + Radius
                        x2 = xCSGG2
                        y2 = yCSGG1 - Radius
                        g.DrawLine(pen1, CSng(x1), CSng(y1), CSng(x2), CSng(y2))
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prints the trigger row, draws the graphic box on that row and the data area from the next
    ''' row, and returns the row where ProcessSampleReceipt continues, or -1 after an invalid mode.
    ''' With bReplace set, modes 1 and 2 print an empty line in place of the trigger; otherwise they
    ''' print it as it is. Modes 3 and 4 put a line feed in front of the trigger, so it is drawn one
    ''' row lower, and return two rows on.
    ''' </summary>
    Private Function DrawCSGandTrig(ByRef lineNumber As Short, ByRef lineStr As String) As Integer

        Dim index As Short
        Dim mode As Object

        index = Val(frmMain.DefInstance.tbCSGIndex.Text)

        If csgItem(index).bReplace Then

            mode = csgItem(index).mode

            Select Case mode
                Case 1 'THIS CASE IS FIRST to make sure that
                    'all lines receive the correct form feed.

                    ' Replace the trigger line as the last line of the data area
                    ' and terminate processing.

                    lineStr = vbLf
                    Call PrintLineToScreen(lineStr, lineNumber)
                    Call PrintCSGToScreen(lineNumber)
                    ' The parentheses pass a copy, so the ByRef parameter cannot change
                    ' lineNumber; the area is drawn one row under the trigger, and lineNumber is
                    ' advanced only after both boxes are drawn.
                    DrawCSGDataAreaToScreen((lineNumber + 1))

                    'Force the first line below the trigger line to have the format specified.
                    lineNumber = lineNumber + 1

                Case 2
                    'Case must jump down to the trigger line without a LINE_STR skip
                    'and continue processing there.

                    lineStr = vbLf
                    Call PrintLineToScreen(lineStr, lineNumber)
                    Call PrintCSGToScreen(lineNumber)
                    DrawCSGDataAreaToScreen((lineNumber + 1))

                    'Force the first line below the trigger line to have the format specified.
                    lineNumber = lineNumber + 1

                Case 3

                    ' Skip a line before outputting to the current line.

                    If csgItem(index).type = 3 Then
                        ' gbSkipTT3InfoBox is shared, so the notice about bold trigger text
                        ' appears only while it is False, and each of the four places that show it
                        ' sets it first.
                        If gbSkipTT3InfoBox = False Then
                            gbSkipTT3InfoBox = True
                            MsgBox("Regardless of which attributes you have selected as a trigger, " & vbCrLf & _
                                "the sample trigger line on the Conditional Surround Graphics Sample form" & vbCrLf & _
                                "will always be printed as bold text.  The printer will properly" & vbCrLf & _
                                "process your attribute choice(s), however.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information + MsgBoxStyle.MsgBoxSetForeground, "")
                        End If
                        ' boldFont makes the next PrintLineToScreen call draw bold and is reset
                        ' right after the print, so only the trigger row is bold.
                        boldFont = True
                    End If

                    lineStr = vbLf & lineStr 'skip a LINE_STR
                    If csgItem(index).bTextColor Then
                        useRedFont = True
                    End If
                    Call PrintLineToScreen(lineStr, lineNumber)
                    boldFont = False
                    Call PrintCSGToScreen(lineNumber)
                    DrawCSGDataAreaToScreen((lineNumber + 1))

                    'Force the first line below the trigger line following the data
                    'surround area to have the format specified.
                    lineNumber = lineNumber + 2

                Case 4
                    'Skip a line before outputing to the current line.

                    If csgItem(index).type = 3 Then
                        If gbSkipTT3InfoBox = False Then
                            gbSkipTT3InfoBox = True
                            MsgBox("Regardless of which attributes you have selected as a trigger, " & vbCrLf & _
                                "the sample trigger line on the Conditional Surround Graphics Sample form" & vbCrLf & _
                                "will always be printed as bold text.  The printer will properly" & vbCrLf & _
                                "process your attribute choice(s), however.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information + MsgBoxStyle.MsgBoxSetForeground, "")
                        End If

                        ' Mode 4 with bReplace switches the form's own Font to bold around the
                        ' print and back to regular after it.
                        Me.Font = VB6.FontChangeBold(Me.Font, True)
                    End If

                    lineStr = vbLf & lineStr 'Skip a LINE_STR
                    Call PrintLineToScreen(lineStr, lineNumber)
                    Me.Font = VB6.FontChangeBold(Me.Font, False)
                    Call PrintCSGToScreen(lineNumber)
                    DrawCSGDataAreaToScreen((lineNumber + 1))

                    'Force the first line below the trigger line with this format.
                    lineNumber = lineNumber + 2

                Case Else
                    MsgBox("Invalid Mode!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxSetForeground, "")
                    GoTo FUNCTION_END
            End Select
        Else

            Select Case csgItem(index).mode

                Case 1 'THIS CASE IS FIRST to make sure that 
                    'all lines receive the correct form feed.

                    ' Replace the trigger line as the last line of the data area
                    ' and terminate processing.

                    Call PrintLineToScreen(lineStr, lineNumber)
                    Call PrintCSGToScreen(lineNumber)
                    ' Without bReplace, modes 1 and 2 turn the form's ForeColor red between
                    ' drawing the graphic and drawing the data area when bTextColor is set.
                    If csgItem(index).bTextColor Then Me.ForeColor = System.Drawing.Color.Red
                    DrawCSGDataAreaToScreen((lineNumber + 1))

                    'Force the first line below the trigger line to have the format specified.
                    lineNumber = lineNumber + 1

                Case 2
                    'Case must jump down to the trigger line without a LINE_STR skip
                    'and continue processing there.

                    Call PrintLineToScreen(lineStr, lineNumber)
                    Call PrintCSGToScreen(lineNumber)
                    If csgItem(index).bTextColor Then Me.ForeColor = System.Drawing.Color.Red
                    DrawCSGDataAreaToScreen((lineNumber + 1))

                    'Force the first line below the trigger line to have the format specified.
                    lineNumber = lineNumber + 1

                Case 3
                    ' Skip a line before outputting to the current line.

                    If csgItem(index).type = 3 Then
                        If gbSkipTT3InfoBox = False Then
                            gbSkipTT3InfoBox = True
                            MsgBox("Regardless of which attributes you have selected as a trigger, " & vbCrLf & _
                                "the sample trigger line on the Conditional Surround Graphics Sample form" & vbCrLf & _
                                "will always be printed as bold text.  The printer will properly" & vbCrLf & _
                                "process your attribute choice(s), however.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information + MsgBoxStyle.MsgBoxSetForeground, "")
                        End If
                        boldFont = True
                    End If

                    ' Setting useRedFont before the print makes the trigger row itself red when
                    ' the text color option is on.
                    If csgItem(index).bTextColor Then useRedFont = True

                    lineStr = vbLf & lineStr 'skip a LINE_STR
                    Call PrintLineToScreen(lineStr, lineNumber)
                    boldFont = False
                    Call PrintCSGToScreen(lineNumber)
                    DrawCSGDataAreaToScreen((lineNumber + 1))

                    'Force the first line below the trigger line following the data
                    'surround area to have the format specified.
                    lineNumber = lineNumber + 2

                Case 4
                    ' Skip a line before outputing to the current line.

                    If csgItem(index).type = 3 Then
                        If gbSkipTT3InfoBox = False Then
                            gbSkipTT3InfoBox = True
                            MsgBox("Regardless of which attributes you have selected as a trigger, " & vbCrLf & _
                                "the sample trigger line on the Conditional Surround Graphics Sample form" & vbCrLf & _
                                "will always be printed as bold text.  The printer will properly" & vbCrLf & _
                                "process your attribute choice(s), however.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information + MsgBoxStyle.MsgBoxSetForeground, "")
                        End If
                        boldFont = True
                        If csgItem(index).bTextColor Then Me.ForeColor = System.Drawing.Color.Red
                    ElseIf csgItem(index).type = 2 And csgItem(index).bTextColor Then
                        useRedFont = True
                    End If

                    lineStr = vbLf & lineStr 'Skip a LINE_STR
                    Call PrintLineToScreen(lineStr, lineNumber)
                    boldFont = False

                    Call PrintCSGToScreen(lineNumber)
                    DrawCSGDataAreaToScreen((lineNumber + 1))

                    'Force the first line below the trigger line with this format.
                    lineNumber = lineNumber + 2

                Case Else

                    MsgBox("Invalid Mode!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxSetForeground, "")
                    GoTo FUNCTION_END
            End Select
        End If

        ' Reached by every valid mode; only the Case Else branches jump past it to return -1,
        ' which makes ProcessSampleReceipt stop.
        Return lineNumber

FUNCTION_END:
        Return -1

    End Function


    Public Sub ProcessSampleReceipt_Public()

        ' Other forms redraw through this entry, which does nothing while mbSkipRecursiveRedraw is
        ' True: frmCSG_MouseMove sets it around its writes to frmMain's boxes, and opening a file
        ' leaves it set until a mouse move runs through to that handler's end label.
        If Not mbSkipRecursiveRedraw Then
            ProcessSampleReceipt()
        End If

    End Sub

    Private Sub cmdPrintRcpt_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrintRcpt.Click
        ' The button sends the same print job as the menu item.
        mnuToolsPrintBeforeBox_Click(Me.mnuToolsPrintBeforeBox, New System.EventArgs())
    End Sub

    Private Sub cmdSnapshot_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSnapshot.Click
        Dim f1 As String
        Dim index As Short
        index = Val(frmMain.DefInstance.tbCSGIndex.Text)
        ' The bitmap name is the mode, the type and Y or N for bReplace and then for bTextColor,
        ' in a fixed folder; mode 3, type 2, replace on and color off gives 32YN.bmp.
        f1 = "d:\temp\" & VB6.Format(csgItem(index).mode) & VB6.Format(csgItem(index).type)
        If csgItem(index).bReplace Then
            f1 = f1 & "Y"
        Else
            f1 = f1 & "N"
        End If
        If csgItem(index).bTextColor Then
            f1 = f1 & "Y"
        Else
            f1 = f1 & "N"
        End If
        f1 = f1 & ".bmp"
        ' The drawing goes straight to the window, so the snapshot is copied from the screen.
        Dim snapshot As New System.Drawing.Bitmap(Me.ClientSize.Width, Me.ClientSize.Height)
        ' CopyFromScreen copies whatever is on screen over the client area, so a window covering
        ' the form is captured too.
        Graphics.FromImage(snapshot).CopyFromScreen(Me.PointToScreen(Point.Empty), Point.Empty, Me.ClientSize)
        snapshot.Save(f1, System.Drawing.Imaging.ImageFormat.Bmp)
    End Sub


    Private Sub DrawIndices()
        Dim ypos As Integer
        Dim xpos As Integer
        Dim i As Short
        ' Covers 56 columns, the widest line: a tens digit is output in bold only from column 10
        ' on, a units digit for every column, and bold is turned off after the loop.
        For i = 0 To 55
            ypos = 0 + mCSG_AFTER_OFFSET
            xpos = i * colWid

            Me.Font = VB6.FontChangeBold(Me.Font, True)
            If i \ 10 <> 0 Then
                Print(VB6.Format(i \ 10))
            End If
            ypos = colHgt + mCSG_AFTER_OFFSET
            xpos = i * colWid
            Print(VB6.Format(i Mod 10))
        Next i
        Me.Font = VB6.FontChangeBold(Me.Font, False)
    End Sub

    Private Sub frmCSG_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        Dim t1 As Short
        Dim savedColor As Object
        ' MouseButtons.Left is &H100000 and Right &H200000, so the division yields 1 and 2, the
        ' VB6 button codes tested below; both buttons at once give 3, which falls into the hover
        ' branch.
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        ' The pointer position is in pixels, as the edges it is tested against and snapped to.
        Dim x1 As Single = eventArgs.X
        Dim y1 As Single = eventArgs.Y
        Dim graphics1 As Graphics = CreateGraphics()

        Dim i As Object
        Dim T2 As Short

        ' Any run-time error jumps to the end label, which clears mbSkipRecursiveRedraw, so a
        ' failure while frmMain's boxes are being written cannot leave redraws switched off.
        On Error GoTo SNAPTONEAREST_EXIT
        i = Val(frmMain.DefInstance.tbCSGIndex.Text)
        ' The left button drags the data area, the right button drags the graphic, and a move with
        ' no button only chooses the cursor and arms one of the resize flags.
        If Button = VB6.MouseButtonConstants.LeftButton Then
            If mbResizeDSA = False Then Exit Sub
            If Me.Cursor.Equals(System.Windows.Forms.Cursors.SizeWE) = False And Me.Cursor.Equals(System.Windows.Forms.Cursors.SizeNS) = False Then
                Exit Sub
            End If

            ' Snaps the pointer to the nearest multiple of colWid and leaves when either edge
            ' already sits there, so moves within one column redraw nothing. With colWid 7, x 22
            ' gives (22 + 3.5) \ 7 = 3, hence 21; the \ operator rounds 25.5 to 26 before
            ' dividing.
            t1 = colWid * ((x1 + (colWid / 2)) \ colWid)
            If Me.Cursor.Equals(System.Windows.Forms.Cursors.SizeWE) And (xCSGT1 = t1 Or xCSGT2 = t1) Then
                Exit Sub
            End If
            t1 = colHgt * ((y1 + (colHgt / 2)) \ colHgt)
            If Me.Cursor.Equals(System.Windows.Forms.Cursors.SizeNS) And (yCSGT1 = t1 Or yCSGT2 = t1) Then
                Exit Sub
            End If
            ' Points left of the receipt, right of mCharsPerLine columns, above the receipt area
            ' or within two rows of the form's bottom are ignored.
            If x1 < 0 Or x1 > colWid * mCharsPerLine Or y1 < mCSG_AFTER_OFFSET Or y1 > DefInstance.Height - (2 * colHgt) Then
                Exit Sub
            End If

            savedColor = System.Drawing.ColorTranslator.ToOle(Me.ForeColor)
            'Erase previous box
            Me.ForeColor = Me.BackColor
            ' ForeColor is switched to BackColor and the old outline and its three handle squares
            ' are drawn again at the old edges, with pen1, before the edges move.
            graphics1.DrawLine(pen1, xCSGT1, yCSGT1, xCSGT2, yCSGT1)
            graphics1.DrawLine(pen1, xCSGT2, yCSGT1, xCSGT2, yCSGT2)
            graphics1.DrawLine(pen1, xCSGT2, yCSGT2, xCSGT1, yCSGT2)
            graphics1.DrawLine(pen1, xCSGT1, yCSGT2, xCSGT1, yCSGT1)

            For T2 = -25 To 25
                graphics1.DrawLine(pen1, CSng((xCSGT1 + xCSGT2) / 2 - 25), CSng(yCSGT2 + T2), CSng((xCSGT1 + xCSGT2) / 2 + 25), CSng(yCSGT2 + T2))

                graphics1.DrawLine(pen1, CSng(xCSGT1 + T2), CSng((yCSGT1 + yCSGT2) / 2 - 25), CSng(xCSGT1 + T2), CSng((yCSGT1 + yCSGT2) / 2 + 25))

                graphics1.DrawLine(pen1, CSng(xCSGT2 + T2), CSng((yCSGT1 + yCSGT2) / 2 - 25), CSng(xCSGT2 + T2), CSng((yCSGT1 + yCSGT2) / 2 + 25))
            Next T2

            'Assign X1 the correct value
            If Me.Cursor.Equals(System.Windows.Forms.Cursors.SizeWE) Then
                ' In modes 3 and 4 the data area always spans the full line, matching
                ' DrawCSGDataAreaToScreen, so a sideways drag resets it to column 0 and
                ' mCharsPerLine columns instead of moving an edge.
                If csgItem(i).mode = 3 Or csgItem(i).mode = 4 Then
                    xCSGT1 = 0
                    xCSGT2 = mCharsPerLine * colWid / 1.57
                Else
                    ' Otherwise whichever side edge is nearer the pointer moves to the snapped
                    ' position.
                    If Math.Abs(x1 - xCSGT1) < Math.Abs(x1 - xCSGT2) Then
                        xCSGT1 = ((x1 + (colWid / 2)) \ colWid) * colWid
                    Else
                        xCSGT2 = ((x1 + (colWid / 2)) \ colWid) * colWid
                    End If
                End If
            Else
                ' A vertical drag moves only the bottom edge, and only when it stays at least one
                ' row below the top, which remains on the row under the trigger.
                t1 = ((y1 + (colHgt / 2)) \ colHgt) * colHgt
                If t1 - yCSGT1 >= colHgt Then yCSGT2 = t1
            End If

            'Update the CSG control variables in the main form
            mbSkipRecursiveRedraw = True
            ' Pixel edges are written back as character units, on the scale the boxes are drawn at
            ' (colWid / 1.57 per column). With colWid 8, edges at 51 and 102 give start 10 and
            ' width 10.
            frmMain.DefInstance.tbTStart.Text = VB6.Format(CInt(xCSGT1 * 1.57 / colWid))
            frmMain.DefInstance.tbTWidth.Text = VB6.Format(CInt((xCSGT2 - xCSGT1) * 1.57 / colWid))
            ' Height is whole rows by integer division: edges 44 pixels apart with colHgt 11 give
            ' 4.
            frmMain.DefInstance.tbTHeight.Text = VB6.Format((yCSGT2 - yCSGT1) \ colHgt)
            mbSkipRecursiveRedraw = False

            'Draw the DSA in green
            Me.ForeColor = System.Drawing.Color.Lime
            ' The new outline and handle squares are drawn at the new edges with pen1 after
            ' ForeColor is set to lime.
            graphics1.DrawLine(pen1, xCSGT1, yCSGT2, xCSGT1, yCSGT1)
            graphics1.DrawLine(pen1, xCSGT2, yCSGT1, xCSGT2, yCSGT2)
            graphics1.DrawLine(pen1, xCSGT2, yCSGT2, xCSGT1, yCSGT2)
            graphics1.DrawLine(pen1, xCSGT1, yCSGT2, xCSGT1, yCSGT1)

            For T2 = -25 To 25
                graphics1.DrawLine(pen1, CSng((xCSGT1 + xCSGT2) / 2 - 25), CSng(yCSGT2 + T2), CSng((xCSGT1 + xCSGT2) / 2 + 25), CSng(yCSGT2 + T2))

                graphics1.DrawLine(pen1, CSng(xCSGT1 + T2), CSng((yCSGT1 + yCSGT2) / 2 - 25), CSng(xCSGT1 + T2), CSng((yCSGT1 + yCSGT2) / 2 + 25))

                graphics1.DrawLine(pen1, CSng(xCSGT2 + T2), CSng((yCSGT1 + yCSGT2) / 2 - 25), CSng(xCSGT2 + T2), CSng((yCSGT1 + yCSGT2) / 2 + 25))
            Next T2
            'Restore the original color
            Me.ForeColor = System.Drawing.ColorTranslator.FromOle(savedColor)

        ElseIf Button = VB6.MouseButtonConstants.RightButton Then
            If mbResizeCSG = False Then Exit Sub
            If Me.Cursor.Equals(System.Windows.Forms.Cursors.SizeWE) = False And Me.Cursor.Equals(System.Windows.Forms.Cursors.SizeNS) = False Then
                Exit Sub
            End If

            t1 = colWid * ((x1 + (colWid / 2)) \ colWid)
            If Me.Cursor.Equals(System.Windows.Forms.Cursors.SizeWE) And (xCSGG1 = t1 Or xCSGG2 = t1) Then
                Exit Sub
            End If
            t1 = colHgt * ((y1 + (colHgt / 2)) \ colHgt)
            If Me.Cursor.Equals(System.Windows.Forms.Cursors.SizeNS) And (yCSGG1 = t1 Or yCSGG2 = t1) Then Exit Sub

            If x1 < 0 Or x1 > colWid * mCharsPerLine Or y1 < mCSG_AFTER_OFFSET Or y1 > DefInstance.Height - 2 * colHgt Then Exit Sub

            savedColor = System.Drawing.ColorTranslator.ToOle(Me.ForeColor)
            Me.ForeColor = Me.BackColor
            ' DrawDynamicCSG runs once with the old edges while ForeColor equals BackColor, and
            ' again after the edges and frmMain's boxes change, with ForeColor red or black by
            ' bShapeColor.
            DrawDynamicCSG()
            Me.ForeColor = System.Drawing.ColorTranslator.FromOle(savedColor)

            'Assign X1 the correct value
            If Me.Cursor.Equals(System.Windows.Forms.Cursors.SizeWE) Then

                If Math.Abs(x1 - xCSGG1) < Math.Abs(x1 - xCSGG2) Then
                    xCSGG1 = ((x1 + (colWid / 2)) \ colWid) * colWid
                Else
                    xCSGG2 = ((x1 + (colWid / 2)) \ colWid) * colWid
                End If
            Else
                t1 = ((y1 + (colHgt / 2)) \ colHgt) * colHgt
                If t1 - yCSGG1 >= colHgt Then yCSGG2 = t1
            End If

            ' The graphic is kept at least three rows tall, the minimum PrintCSGToScreen accepts;
            ' with colHgt 11, a bottom edge snapped 22 pixels below the top is pushed to 33.
            If Math.Abs(yCSGG1 - yCSGG2) < 3 * colHgt Then
                yCSGG2 = yCSGG1 + 3 * colHgt
            End If

            'Update the CSG control variables in the main form
            mbSkipRecursiveRedraw = True
            ' Written back with the same 1.57 column scale as the data area edges, inside the
            ' mbSkipRecursiveRedraw window.
            frmMain.DefInstance.tbGStart.Text = VB6.Format(CInt(xCSGG1 * 1.57 / colWid))
            frmMain.DefInstance.tbGWidth.Text = VB6.Format(CInt((xCSGG2 - xCSGG1) * 1.57 / colWid))
            frmMain.DefInstance.tbGHeight.Text = VB6.Format((yCSGG2 - yCSGG1) \ colHgt)
            mbSkipRecursiveRedraw = False
            savedColor = System.Drawing.ColorTranslator.ToOle(Me.ForeColor)
            'New box color
            If csgItem(i).bShapeColor Then
                Me.ForeColor = System.Drawing.Color.Red
            Else
                Me.ForeColor = System.Drawing.Color.Black
            End If

            DrawDynamicCSG()
            Me.ForeColor = System.Drawing.ColorTranslator.FromOle(savedColor)

        Else

            ' Hover test for the data area: within 25 pixels of mid-height and of either side edge
            ' gives the sideways cursor, within 25 pixels of the middle of the bottom edge the
            ' up-down cursor. The data area is tested first, so where its handles overlap the
            ' graphic's, the data area wins.
            If Math.Abs(y1 - (yCSGT1 + yCSGT2) / 2) <= 25 Then
                If Math.Abs(x1 - xCSGT1) <= 25 Or Math.Abs(x1 - xCSGT2) <= 25 Then
                    Me.Cursor = System.Windows.Forms.Cursors.SizeWE
                    mbResizeDSA = True
                    Exit Sub
                End If
            End If

            If Math.Abs(x1 - (xCSGT1 + xCSGT2) / 2) <= 25 Then
                If Math.Abs(y1 - yCSGT2) <= 25 Then
                    Me.Cursor = System.Windows.Forms.Cursors.SizeNS
                    mbResizeDSA = True
                    Exit Sub
                End If
            End If

            'If the current cursor is the resize cursor and the cursor exits the
            'graph-size area, then turn off the resize-data-area variable to indicate
            'the that cursor is no longer in the resize area.
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            ' mbResizeDSA is cleared whenever the pointer is away from the data area handles,
            ' before the graphic handles are tested the same way.
            mbResizeDSA = False


            If Math.Abs(y1 - (yCSGG1 + yCSGG2) / 2) <= 25 Then
                If Math.Abs(x1 - xCSGG1) <= 25 Or Math.Abs(x1 - xCSGG2) <= 25 Then
                    Me.Cursor = System.Windows.Forms.Cursors.SizeWE
                    mbResizeCSG = True
                    Exit Sub
                End If
            End If

            If Math.Abs(x1 - (xCSGG1 + xCSGG2) / 2) <= 25 Then
                If Math.Abs(y1 - yCSGG2) <= 25 Then
                    Me.Cursor = System.Windows.Forms.Cursors.SizeNS
                    mbResizeCSG = True
                    Exit Sub
                End If
            End If

            'If the current cursor is the resize cursor and the cursor exits the
            'graph-size area, then turn off the resize-data-area variable to indicate
            'the that cursor is no longer in the resize area.

            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            mbResizeCSG = False
        End If


' Reached both after a pass that runs to the end and after an error.
SNAPTONEAREST_EXIT:
        mbSkipRecursiveRedraw = False
    End Sub

    Private Sub frmCSG_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
        Dim x As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim y As Single = VB6.PixelsToTwipsY(eventArgs.Y)


        Dim i As Short
        ' Only the end of a resize drag redraws; any other release just restores the arrow cursor.
        If Me.Cursor.Equals(System.Windows.Forms.Cursors.SizeWE) = False And Me.Cursor.Equals(System.Windows.Forms.Cursors.SizeNS) = False Then
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
        ' Only the data area edges are reordered, so a drag that crossed one edge over the other
        ' still leaves x1/y1 as the left and top.
        If xCSGT1 > xCSGT2 Then
            i = xCSGT2
            xCSGT2 = xCSGT1
            xCSGT1 = i
        End If
        If yCSGT1 > yCSGT2 Then
            i = yCSGT2
            yCSGT2 = yCSGT1
            yCSGT1 = i
        End If

        On Error GoTo ProcessSampleReceipt_Err
        ' Zero widths or heights in frmMain's boxes are raised to 1. Text that CDbl cannot convert
        ' raises an error, which jumps to the end label and skips the redraw.
        If CDbl(frmMain.DefInstance.tbGHeight.Text) = 0 Then
            frmMain.DefInstance.tbGHeight.Text = CStr(1)
        End If
        If CDbl(frmMain.DefInstance.tbGWidth.Text) = 0 Then
            frmMain.DefInstance.tbGWidth.Text = CStr(1)
        End If
        If CDbl(frmMain.DefInstance.tbTHeight.Text) = 0 Then
            frmMain.DefInstance.tbTHeight.Text = CStr(1)
        End If
        If CDbl(frmMain.DefInstance.tbTWidth.Text) = 0 Then
            frmMain.DefInstance.tbTWidth.Text = CStr(1)
        End If
        ' The redraw recomputes both boxes' edge fields from csgItem(index) as it draws.
        ProcessSampleReceipt()

ProcessSampleReceipt_Err:
    End Sub


    ''' <summary>
    ''' Splits tbRcpt into rcptLines at each line feed, dropping carriage returns and keeping the
    ''' feed at the end of each entry, and returns the line count, or -1 after showing the error.
    ''' Text after the last line feed is not added: A, CR, LF, B yields one entry, A with its feed.
    ''' </summary>
    Private Function ParseUserRcpt() As Integer

        Dim c As String

        Dim i As String
        Dim j As Short
        Dim k As Short


        On Error GoTo ParseUserRcpt_Err

        ' Removing item 1 as many times as the collection held empties it, since each removal
        ' shifts the rest down.
        j = rcptLines.Count()
        For k = 1 To j
            rcptLines.Remove((1))
        Next k

        c = ""
        j = Len(tbRcpt.Text)
        For k = 1 To j
            i = Mid(tbRcpt.Text, k, 1)
            Select Case i
                Case vbCr
                Case vbLf
                    c = c & vbLf
                    rcptLines.Add(c)
                    c = ""
                Case Else
                    c = c & i
            End Select
        Next k

        Return rcptLines.Count

ParseUserRcpt_Err:
        MsgBox(Err.Description, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxSetForeground, "")
        Return -1
    End Function

    ''' <summary>
    ''' Returns True when trigStr occurs in lineStr before its final character, which for rcptLines
    ''' entries is the line feed. With TOTAL 5.00 plus a feed (11 characters) and trigStr 5.00,
    ''' start positions 1 to 7 are tried and the match is at 7. On an error the message is shown and
    ''' the result stays False.
    ''' </summary>
    Private Function IsTrigInLine(ByRef lineStr As String, ByRef trigStr As String) As Boolean

        Dim i As Short
        Dim j As Short
        Dim k As Short

        On Error GoTo IsTrigInLine_Err

        IsTrigInLine = False
        k = Len(trigStr)
        j = Len(lineStr) - 1 - k + 1
        For i = 1 To j
            If trigStr = Mid(lineStr, i, k) Then
                Return True
            End If
        Next i

        Exit Function


IsTrigInLine_Err:
        MsgBox(Err.Description, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxSetForeground, "")

    End Function

    Private Sub frmCSG_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
        ' Drops the line collection when the window closes; DefInstance builds a new form once
        ' this one is disposed.
        rcptLines = Nothing
    End Sub
    ''' <summary>
    ''' Each Popup handler here runs the same code as its Click handler, so a popup of the menu item
    ''' performs its action.
    ''' </summary>
    Public Sub mnuFileNew_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileNew.Popup
        mnuFileNew_Click(eventSender, eventArgs)
    End Sub
    Public Sub mnuFileNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileNew.Click
        ' Clearing the text raises TextChanged, which redraws an empty receipt. mTxtFileName is
        ' kept, so a later Save still writes to the last file.
        DefInstance.Text = FORM_CAPTION & " []"
        tbRcpt.Text = ""
    End Sub

    Public Sub mnuFileExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileExit.Click
        Me.Close()
    End Sub

    Public Sub mnuFileSave_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileSave.Popup
        mnuFileSave_Click(eventSender, eventArgs)
    End Sub
    Public Sub mnuFileSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileSave.Click
        ' Text never saved or opened goes through SaveAs to choose a file; otherwise it is written
        ' back to mTxtFileName.
        If mTxtFileName = "" Then
            SaveAs()
        Else
            Save()
        End If
    End Sub

    Public Sub mnuFileSaveAs_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileSaveAs.Popup
        mnuFileSaveAs_Click(eventSender, eventArgs)
    End Sub
    Public Sub mnuFileSaveAs_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileSaveAs.Click
        SaveAs()
    End Sub

    Public Sub mnuFileOpen_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileOpen.Popup
        mnuFileOpen_Click(eventSender, eventArgs)
    End Sub
    Public Sub mnuFileOpen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileOpen.Click
        Dim fs1 As Scripting.TextStream
        Dim fsObject As Object
        Dim dataLine As String

        Dim tempStr As String
        Dim dirLen As Short
        On Error GoTo OpenTextFile_Exit
        ' The last folder used is kept in the registry; when the lookup returns the marker value
        ' compared here, the dialog starts with no initial folder.
        tempStr = GetRegSetting((1), ("NORNENIA\EasyR\Utility"), ("txtFileDir"))
        If tempStr = "F9z" Then
            'Default fixed length string size
            cd1.InitDir = ""
        Else
            cd1.InitDir = tempStr
        End If
        cd1.DialogTitle = "Open a Text File"
        cd1.DefaultExt = ".TXT"
        cd1.FileName = ""
        cd1.Filter = "TXT file (*.txt)|*.txt|All Files (*.*)|*.*"
        ' With CancelError set, cancelling raises an error that jumps to the exit label, so
        ' nothing changes; the Else branch only covers an empty name returned without an error.
        cd1.CancelError = True
        cd1.ShowOpen()
        If cd1.FileName <> "" Then
            mTxtFileName = cd1.FileName
            DefInstance.Text = FORM_CAPTION & " [" & mTxtFileName & "]"
            ' FileName minus FileTitle leaves the folder part with its trailing separator, which
            ' is stored for the next dialog.
            dirLen = Len(cd1.FileName) - Len(cd1.FileTitle)
            ' Failing to store the folder only shows a notice; the file is still loaded.
            If SaveRegSettingOk((1), ("NORNENIA\EasyR\Utility"), ("txtFileDir"), Strings.Left(cd1.FileName, dirLen)) = False Then
                MsgBox("Unable to save directory in the registry", 0)
            End If
        Else
            ' Exit out if the user cancelled the open dialog.
            Exit Sub
        End If

        tbRcpt.Text = ""
        ' Redraws are held off while lines are appended, since each append raises TextChanged.
        mbSkipFieldChange = True

        fsObject = CreateObject("Scripting.FileSystemObject")
        ' The open passes True for creating a missing file, so a name that does not exist yields
        ' an empty text.
        fs1 = fsObject.OpenTextFile(mTxtFileName, Scripting.IOMode.ForReading, True)

        On Error GoTo OpenTextFile_Err
        ' The loop has no exit test: ReadLine raises an error at the end of the file, which jumps
        ' to OpenTextFile_Err, the normal way out. Each line is appended with CR LF, and DoEvents
        ' lets the window process messages between lines.
        Do
            System.Windows.Forms.Application.DoEvents()
            dataLine = fs1.ReadLine()
            tbRcpt.Text = tbRcpt.Text & dataLine & vbCrLf
        Loop
OpenTextFile_Err:
        fs1.Close()
        ' After the file is closed, one explicit TextChanged call redraws the loaded text once now
        ' that mbSkipFieldChange is False; mTxtFileName is set, so MakeSampleReceipt will keep
        ' this text.
        mbSkipRecursiveRedraw = True
        Me.mbSkipFieldChange = False
        tbRcpt_TextChanged(tbRcpt, New System.EventArgs())
OpenTextFile_Exit:
    End Sub

    Public Sub mnuToolsDefineCSG_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToolsDefineCSG.Popup
        mnuToolsDefineCSG_Click(eventSender, eventArgs)
    End Sub

    Public Sub mnuToolsDefineCSG_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToolsDefineCSG.Click

        Dim ft1 As Scripting.TextStream
        Dim F As Object
        Dim filename As String
        Dim index As Short

        Dim util_path_found As Boolean = False

        index = Val(frmMain.DefInstance.tbCSGIndex.Text)
        ' Make sure we can find the POS Download utility before attempting
        ' to send a file to the printer.
        If FindPcDownloadUtility(util_path_found) = False Then
            ' Each printer command first calls FindPcDownloadUtility and stops with this message
            ' when it returns False, before any file is written.
            MsgBox("This utility cannot locate the POS Download utility.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxSetForeground, "")
            Exit Sub
        End If

        On Error GoTo WriteConditionalSurroundGraphic_Err

        F = CreateObject("Scripting.FileSystemObject")
        ' Every printer command in this form writes the same samplereceipt.txt in the application
        ' folder, replacing it, and hands its name to SendFileToPrinter.
        filename = VB6.GetPath() & "\samplereceipt.txt"
        ft1 = F.CreateTextFile(filename, True)

        ' frmMain writes the command lines for item index; when it reports failure the file is
        ' closed and the error message is shown instead of sending.
        If frmMain.DefInstance.WriteOneConditionalSurroundGraphic(ft1, index) = False Then ft1.Close() : GoTo WriteConditionalSurroundGraphic_Err
        ft1.Close()

        SendFileToPrinter(filename)
        Exit Sub

WriteConditionalSurroundGraphic_Err:

        MsgBox("There was an error sending the command to the printer.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxSetForeground, "")

    End Sub

    Public Sub mnuToolsEraseFlash_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToolsEraseFlash.Popup
        mnuToolsEraseFlash_Click(eventSender, eventArgs)
    End Sub
    Public Sub mnuToolsEraseFlash_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToolsEraseFlash.Click

        Dim ft1 As Scripting.TextStream
        Dim F As Object
        Dim filename As String

        Dim util_path_found As Boolean = False

        ' Make sure we can find the POS Download utility before attempting
        ' to send a file to the printer.
        If FindPcDownloadUtility(util_path_found) = False Then
            MsgBox("This utility cannot locate the POS Download utility.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxSetForeground, "")
            Exit Sub
        End If

        On Error GoTo ErrorOccured

        F = CreateObject("Scripting.FileSystemObject")
        filename = VB6.GetPath() & "\samplereceipt.txt"
        ft1 = F.CreateTextFile(filename, True)

        ' The command file is a list of bracketed directive lines; Hex2 supplies the byte values,
        ' which are written as given.
        ft1.WriteLine("[MESSAGE] Erasing flash memory...")
        ft1.WriteLine("[TIMEOUT] 300")
        ft1.WriteLine("[EXPECT] " & Hex2(13))
        ft1.WriteLine("[STATUS] " & "ON " & Hex2(29) & " " & Hex2(64) & " " & Hex2(49))

        ft1.Close()

        SendFileToPrinter(filename)

        Exit Sub

ErrorOccured:

        MsgBox("There was an error sending the command to the printer.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxSetForeground, "")

    End Sub

    Public Sub mnuToolsEraseTriggers_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToolsEraseTriggers.Popup
        mnuToolsEraseTriggers_Click(eventSender, eventArgs)
    End Sub
    Public Sub mnuToolsEraseTriggers_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToolsEraseTriggers.Click

        Dim ft1 As Scripting.TextStream
        Dim F As Object
        Dim filename As String

        Dim util_path_found As Boolean = False

        ' Make sure we can find the POS Download utility before attempting
        ' to send a file to the printer.
        If FindPcDownloadUtility(util_path_found) = False Then
            MsgBox("This utility cannot locate the POS Download utility.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxSetForeground, "")
            Exit Sub
        End If

        On Error GoTo ErrorOccured

        F = CreateObject("Scripting.FileSystemObject")
        filename = VB6.GetPath() & "\samplereceipt.txt"
        ft1 = F.CreateTextFile(filename, True)

        ' Same directive format: a message, one HEX line of four bytes and a DELAY line.
        ft1.WriteLine("[MESSAGE] Erasing legacy triggers...")
        ft1.WriteLine("[HEX] " & Hex2(31) & " " & Hex2(3) & " " & Hex2(22) & " " & Hex2(24))
        ft1.WriteLine("[DELAY] 20")

        ft1.Close()

        SendFileToPrinter(filename)

        Exit Sub

ErrorOccured:

        MsgBox("There was an error sending the command to the printer.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxSetForeground, "")

    End Sub

    Public Sub mnuToolsPrintBeforeBox_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToolsPrintBeforeBox.Popup
        mnuToolsPrintBeforeBox_Click(eventSender, eventArgs)
    End Sub

    ''' <summary>
    ''' Converts tbRcpt character by character into directive lines: carriage returns are dropped,
    ''' each line feed becomes an empty TEXT line and every other character one HEX line with its
    ''' character code. HEX lines for the pitch, and for type 3 items the trigger's attributes, wrap
    ''' the characters.
    ''' </summary>
    Public Sub mnuToolsPrintBeforeBox_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToolsPrintBeforeBox.Click

        Dim ft1 As Scripting.TextStream
        Dim F As Object
        Dim filename As String
        Dim triggerLen As Short
        Dim rcptLen As Short

        Dim index As Short

        Dim i As Short
        Dim Trig As Boolean
        Dim j1 As Short


        index = Val(frmMain.DefInstance.tbCSGIndex.Text)

        Dim util_path_found As Boolean = False

        If FindPcDownloadUtility(util_path_found) = False Then
            MsgBox("This utility cannot locate the POS Download utility.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxSetForeground, "")
            Exit Sub
        End If

        On Error GoTo ErrorOccured

        F = CreateObject("Scripting.FileSystemObject")
        filename = VB6.GetPath() & "\samplereceipt.txt"
        ft1 = F.CreateTextFile(filename, True)

        ' j1 is 1 for 56-character pitch and 0 otherwise, sent as the third byte after 27 and 33
        ' at the start and again after each trigger span.
        If mCharsPerLine = 56 Then j1 = 1 Else j1 = 0

        ft1.WriteLine("[HEX] " & Hex2(27) & " " & Hex2(33) & " " & Hex2(j1))

        ' Here rcptLen holds the trigger's length and triggerLen the length of the receipt text.
        rcptLen = Len(csgItem(index).trigger)
        triggerLen = Len(tbRcpt.Text)
        For i = 1 To triggerLen
            ' Trigger spans are only looked for with type 3 items, and only where the position
            ' plus the trigger's length stays below the text length.
            If i + rcptLen < triggerLen And csgItem(index).type = 3 Then
                If csgItem(index).trigger = Mid(tbRcpt.Text, i, rcptLen) Then
                    'The start of the trigger was found, so save it's
                    'mode in case of a CR

                    j1 = 0 : Trig = True
                    ' Attribute bits map into j1 as 1 to 8, 8 to 128, 16 to 16, 32 to 32 and 64 to
                    ' 1, while bits 2 and 4 each write a separate HEX line with a parameter of 1.
                    ' Attributes 5 on a 56-character line write one such line and give j1 = 9.
                    If (csgItem(index).attributes And 1) Then
                        j1 = j1 Or 8
                    End If
                    If (csgItem(index).attributes And 2) Then
                        ft1.WriteLine("[HEX] " & Hex2(27) & " " & Hex2(73) & " " & Hex2(1))
                    End If
                    If (csgItem(index).attributes And 4) Then
                        ft1.WriteLine("[HEX] " & Hex2(27) & " " & Hex2(66) & " " & Hex2(1))
                    End If
                    If (csgItem(index).attributes And 8) Then
                        j1 = j1 Or 128
                    End If
                    If (csgItem(index).attributes And 16) Then
                        j1 = j1 Or 16
                    End If
                    If (csgItem(index).attributes And 32) Then
                        j1 = j1 Or 32
                    End If
                    If (csgItem(index).attributes And 64) Then
                        j1 = j1 Or 1
                    End If
                    If mCharsPerLine = 56 Then j1 = j1 Or &H1S

                    ft1.WriteLine("[HEX] " & Hex2(27) & " " & Hex2(33) & " " & Hex2(j1))
                End If
            End If

            ' A carriage return ends the trigger span: the pitch value is sent again and both
            ' separate lines used for bits 2 and 4 are sent with 0. Text built by
            ' MakeSampleReceipt holds only line feeds, so this happens for text loaded from a
            ' file, whose lines end in CR LF.
            If Mid(tbRcpt.Text, i, 1) = vbCr Then
                If Trig = True Then
                    Trig = False
                    If mCharsPerLine = 56 Then j1 = 1 Else j1 = 0
                    ft1.WriteLine("[HEX] " & Hex2(27) & " " & Hex2(33) & " " & Hex2(j1))
                    ft1.WriteLine("[HEX] " & Hex2(27) & " " & Hex2(66) & " " & Hex2(0))
                    ft1.WriteLine("[HEX] " & Hex2(27) & " " & Hex2(73) & " " & Hex2(0))
                End If
            ElseIf Mid(tbRcpt.Text, i, 1) = vbLf Then
                ft1.WriteLine("[TEXT] ")
            Else
                ' The trigger's own characters are sent here too, one HEX line each, after its
                ' attribute lines.
                ft1.WriteLine("[HEX] " & Hex2(Asc(Mid(tbRcpt.Text, i, 1))))
            End If
        Next i

        'Disable compressed pitch
        ft1.WriteLine("[HEX] " & Hex2(27) & " " & Hex2(74) & " " & Hex2(&HFFS) & " " & Hex2(25))

        ft1.Close()

        SendFileToPrinter(filename)

        Exit Sub

ErrorOccured:

        MsgBox("There was an error sending the command to the printer.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxSetForeground, "")

    End Sub


    Public Sub mnuToolsPrintCSG_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToolsPrintCSG.Popup
        mnuToolsPrintCSG_Click(eventSender, eventArgs)
    End Sub
    Public Sub mnuToolsPrintCSG_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToolsPrintCSG.Click

        Dim ft1 As Scripting.TextStream
        Dim F As Object
        Dim filename As String
        Dim index As Short

        Dim util_path_found As Boolean = False

        Dim i As Short

        Dim rowsToAdvance As Short
        index = Val(frmMain.DefInstance.tbCSGIndex.Text)

        ' Make sure we can find the POS Download utility before attempting
        ' to send a file to the printer.
        If FindPcDownloadUtility(util_path_found) = False Then
            MsgBox("This utility cannot locate the POS Download utility.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxSetForeground, "")
            Exit Sub

        End If


        On Error GoTo ProcessSampleReceipt_Err

        F = CreateObject("Scripting.FileSystemObject")
        filename = VB6.GetPath() & "\samplereceipt.txt"
        ft1 = F.CreateTextFile(filename, True)

        ft1.WriteLine("[MESSAGE] Printing a conditional surround graphic logo...")
        ' Sends item index as the third byte, then tbGHeight + 2 numbered TEXT lines; Str puts a
        ' leading space before positive numbers, and a height of 4 gives six lines.
        ft1.WriteLine("[HEX] " & Hex2(29) & " " & Hex2(146) & " " & Hex2(index))

        rowsToAdvance = Val(frmMain.DefInstance.tbGHeight.Text) + 2
        For i = 1 To rowsToAdvance
            ft1.WriteLine("[TEXT] " & Str(i))
        Next i

        'Disable compressed pitch
        ft1.WriteLine("[HEX] " & Hex2(27) & " " & Hex2(74) & " " & Hex2(&HFFS))
        ft1.WriteLine("[HEX] " & Hex2(&H19S))

        ft1.Close()

        SendFileToPrinter(filename)

        Exit Sub

ProcessSampleReceipt_Err:
        MsgBox("There was an error sending the command to the printer.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxSetForeground, "")

    End Sub

    Public Sub mnuToolsResetPrinter_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToolsResetPrinter.Popup
        mnuToolsResetPrinter_Click(eventSender, eventArgs)
    End Sub
    Public Sub mnuToolsResetPrinter_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToolsResetPrinter.Click
        Dim ft1 As Scripting.TextStream
        Dim F As Object
        Dim filename As String

        Dim util_path_found As Boolean = False

        ' Make sure we can find the POS Download utility before attempting
        ' to send a file to the printer.
        If FindPcDownloadUtility(util_path_found) = False Then
            MsgBox("This utility cannot locate the POS Download utility.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxSetForeground, "")
            Exit Sub

        End If

        On Error GoTo ErrorOccured

        F = CreateObject("Scripting.FileSystemObject")
        filename = VB6.GetPath() & "\samplereceipt.txt"
        ft1 = F.CreateTextFile(filename, True)
        ft1.WriteLine("[MESSAGE] Resetting the printer...")

        ft1.WriteLine("[HEX] " & Hex2(29) & " " & Hex2(&HFFS))
        ft1.WriteLine("[DELAY] 100")
        ft1.Close()
        SendFileToPrinter(filename)
        Exit Sub

ErrorOccured:

        MsgBox("There was an error sending the command to the printer.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxSetForeground, "")

    End Sub


    Private Sub tbRcpt_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbRcpt.TextChanged
        ' Every edit redraws the receipt, except while a file is being read in.
        If Me.mbSkipFieldChange = False Then
            ProcessSampleReceipt()
        End If
    End Sub


    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        ' The timer turns itself off on its first tick, so each enabling yields one tick.
        Timer1.Enabled = False
    End Sub

    Private Function Save() As Boolean

        Dim ft1 As Scripting.TextStream
        Dim F As Object

        On Error GoTo OpenTextFile_Err

        F = CreateObject("Scripting.FileSystemObject")
        ' Opened for writing with create set, so the file is replaced or made; the text goes out
        ' exactly as in tbRcpt. An error shows a message and returns False.
        ft1 = F.OpenTextFile(mTxtFileName, Scripting.IOMode.ForWriting, True)

        ft1.Write(tbRcpt.Text)

        ft1.Close()

        Return True
OpenTextFile_Err:
        Save = False
        MsgBox("There was an error saving the text file.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxSetForeground, "")
    End Function

    Private Function SaveAs() As Boolean

        Dim tempStr As String
        Dim dirLen As Short

        On Error GoTo OpenTextFile_Err

        tempStr = GetRegSetting((1), "NORNENIA\EasyR\Utility", "txtFileDir")
        If tempStr = "F9z" Then
            'Default fixed length string size
            cd1.InitDir = ""
        Else
            cd1.InitDir = tempStr
        End If
        cd1.DialogTitle = "Save a Text File"
        cd1.DefaultExt = ".TXT"
        cd1.FileName = mTxtFileName
        cd1.Filter = "TXT file (*.txt)|*.txt|All Files (*.*)|*.*"
        cd1.Flags = &H202006
        ' With CancelError set, cancelling raises an error that reaches the error label, so a
        ' cancel shows the save error message and returns False without touching mTxtFileName.
        cd1.CancelError = True
        cd1.ShowSave()
        ' The chosen name becomes mTxtFileName, the caption and the remembered folder before Save
        ' writes the file.
        mTxtFileName = cd1.FileName
        DefInstance.Text = FORM_CAPTION & " [" & mTxtFileName & "]"
        dirLen = Len(cd1.FileName) - Len(cd1.FileTitle)
        If SaveRegSettingOk((1), "NORNENIA\EasyR\Utility", "txtFileDir", Strings.Left(cd1.FileName, dirLen)) = False Then
            MsgBox("Unable to save directory in registry", 0)
        End If

        Return Save()

OpenTextFile_Err:
        SaveAs = False
        MsgBox("There was an error saving the text file.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation + MsgBoxStyle.MsgBoxSetForeground, "")

    End Function

#Region "Upgrade support "
    Private Shared m_vb6FormDefInstance As frmCSG
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As frmCSG
        Get
            ' Creates the form on first use and again after the previous one is disposed;
            ' m_InitializingDefInstance tells the constructor to register the new object as the
            ' default.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmCSG()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmCSG)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

End Class
