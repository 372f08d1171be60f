Option Strict Off
Option Explicit On
Imports System.Drawing
Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

''' <summary>The Conditional Surround Graphics tab and its sample window, frmCSG.</summary>
Public Class CsgTests

    ''' <summary>
    ''' Reads a private instance field of the sample window by reflection and widens it to Double,
    ''' so Short and Single fields can both be compared. A misspelt name makes GetField return
    ''' Nothing, and the call then fails with a NullReferenceException rather than a failed
    ''' assertion.
    ''' </summary>
    Private Shared Function Field(ByVal csg As frmCSG, ByVal name As String) As Double
        Return CDbl(GetType(frmCSG).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(csg))
    End Function

    ''' <summary>
    ''' Invokes the protected mouse method declared on Control, such as OnMouseMove or OnMouseUp.
    ''' Reflection dispatches the virtual call, so frmCSG's own handling runs as though Windows had
    ''' sent the event. Clicks and wheel delta are zero, so only the button and the position matter.
    ''' </summary>
    Private Shared Sub Mouse(ByVal csg As frmCSG, ByVal name As String, ByVal button As MouseButtons, ByVal x As Integer, ByVal y As Integer)
        GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(csg, {New MouseEventArgs(button, 0, x, y, 0)})
    End Sub

    ''' <summary>
    ''' Shows the CSG tab on item index, which opens a new sample window: one an earlier test left
    ''' open is closed first.
    ''' </summary>
    Private Shared Function OpenCsgTab(ByVal main As frmMain, ByVal index As String) As frmCSG
        ' Order matters here. Any sample window an earlier test left open is closed first. The tab
        ' is then moved through TabPage9 before TabPage6, so the switch to TabPage6 is a real
        ' selection change even when TabPage6 was already selected. Typing the index last loads
        ' that item into the fresh window.
        ProgramHost.Run(Sub()
                            frmCSG.DefInstance.mnuFileExit_Click(Nothing, Nothing)
                            main.TabControl2.SelectedIndex = 1
                            main.SSTab1.SelectedTab = main._SSTab1_TabPage9
                            main.SSTab1.SelectedTab = main._SSTab1_TabPage6
                            main.tbCSGIndex.Text = index
                        End Sub)
        ' Read in a second Run, after the first has finished, so DefInstance is the window that
        ' selecting the tab opened.
        Return ProgramHost.Run(Function() frmCSG.DefInstance)
    End Function

    <Fact>
    Public Sub ChangingTheTriggerRebuildsTheSampleAndDrawsTheSurroundOnItsLine()
        Dim main As frmMain = ProgramHost.Main()
        Dim csg As frmCSG = OpenCsgTab(main, "30")
        ProgramHost.Run(Sub()
                            ' Setting the trigger to SUBTOTAL and then to TOTAL checks that the
                            ' second change replaces the sample line rather than adding to it.
                            ' Start 5, width 10 and height 4 fix the box that is checked below.
                            main.tbGStart.Text = "5" : main.tbGWidth.Text = "10" : main.tbGHeight.Text = "4"
                            main.tbCSGTrigger.Text = "SUBTOTAL"
                            main.tbCSGTrigger.Text = "TOTAL"
                        End Sub)

        ' Split on LF only. The row is one-based, so TOTAL found at index 3 gives row 4. A missing
        ' TOTAL gives IndexOf -1 and row 0, and a TOTAL on the first line gives row 1; both fail
        ' the row > 1 check.
        Dim lines As String() = ProgramHost.Run(Function() csg.tbRcpt.Text).Split({vbLf}, StringSplitOptions.None)
        Dim row As Integer = Array.IndexOf(lines, "TOTAL") + 1
        Assert.True(row > 1)
        Assert.DoesNotContain("SUBTOTAL", lines)
        Dim colWid As Double = Field(csg, "colWid"), colHgt As Double = Field(csg, "colHgt"), top As Double = Field(csg, "mCSG_AFTER_OFFSET")
        ' in mode 1 with the trigger replaced, every line before the trigger takes one row
        Assert.Equal(CShort(row * colHgt + top), Field(csg, "yCSGG1"))
        Assert.Equal(CShort((row + 4) * colHgt + top), Field(csg, "yCSGG2"))
        ' The x values are column times colWid divided by 1.57. Start 5 gives the left edge, and
        ' start plus width, 5 + 10 = 15, gives the right. With colWid 15.7 these would be 50 and
        ' 150.
        Assert.Equal(CShort(colWid * 5 / 1.57), Field(csg, "xCSGG1"))
        Assert.Equal(CShort(colWid * 15 / 1.57), Field(csg, "xCSGG2"))

        ' trigger 3 and trigger 2 share modes 3 and 4, so moving from one to the other keeps mode 4
        ProgramHost.Run(Sub()
                            ' Both buttons are set in one Run, before switching to trigger 2. The
                            ' mode must therefore survive the trigger change, not be set again
                            ' afterwards.
                            main.rbCSGTrig3.Checked = True : main.rbCSGMode4.Checked = True
                            main.rbCSGTrig2.Checked = True
                        End Sub)
        Assert.True(ProgramHost.Run(Function() main.rbCSGMode4.Checked))
        ' csgItem is the program's item table, read directly. Type 2 and mode 4 show that the
        ' radio buttons were written through to item 30.
        Assert.Equal({2, 4}, {csgItem(30).type, csgItem(30).mode})
    End Sub

    <Fact>
    Public Sub DraggingTheRightEdgeOfTheSurroundWritesItsNewWidthBack()
        Dim main As frmMain = ProgramHost.Main()
        Dim csg As frmCSG = OpenCsgTab(main, "31")
        ProgramHost.Run(Sub()
                            main.tbGStart.Text = "5" : main.tbGWidth.Text = "10" : main.tbGHeight.Text = "4"
                            main.tbCSGTrigger.Text = "TOTAL"
                            main.rbCSGEllipse.Checked = True
                        End Sub)
        ' The target column is 20, so a drag there from start 5 should give width 20 − 5 = 15.
        Dim colWid As Double = Field(csg, "colWid")
        ' The pointer starts on the right edge xCSGG2, halfway between the box's top and bottom,
        ' so it lands on the edge and not on a corner.
        Dim edge As Integer = CInt(Field(csg, "xCSGG2")), middle As Integer = CInt((Field(csg, "yCSGG1") + Field(csg, "yCSGG2")) / 2)
        Dim target As Integer = CInt(colWid * 20 / 1.57)

        Dim below As Bitmap = Nothing
        ProgramHost.Run(Sub()
                            ' A move with no button first lets the window pick up the edge under
                            ' the pointer. The right-button move then drags it to the target.
                            Mouse(csg, "OnMouseMove", MouseButtons.None, edge, middle)
                            Mouse(csg, "OnMouseMove", MouseButtons.Right, target, middle)
                            ' The screen is captured between the drag and the mouse-up, while the
                            ' drag drawing is still on screen. The strip starts 5 pixels below the
                            ' Print button. If the client area were not taller than that offset,
                            ' the Bitmap constructor would throw.
                            below = New Bitmap(csg.ClientSize.Width, csg.ClientSize.Height - csg.cmdPrintRcpt.Bottom - 5)
                            Graphics.FromImage(below).CopyFromScreen(csg.PointToScreen(New Point(0, csg.cmdPrintRcpt.Bottom + 5)), Point.Empty, below.Size)
                            Mouse(csg, "OnMouseUp", MouseButtons.Right, target, middle)
                        End Sub)
        ' the ellipse drawn while dragging fills its box only, so nothing is drawn below the Print button
        For x As Integer = 0 To below.Width - 1
            For y As Integer = 0 To below.Height - 1
                ' Pure black anywhere in the strip counts as an ellipse stroke drawn outside its
                ' box.
                Assert.NotEqual(Color.Black.ToArgb(), below.GetPixel(x, y).ToArgb())
            Next
        Next

        ' After the mouse-up, the start stays 5 and the width becomes 15, both in the text boxes
        ' and in item 31.
        Assert.Equal({"5", "15"}, ProgramHost.Run(Function() {main.tbGStart.Text, main.tbGWidth.Text}))
        Assert.Equal({5, 15}, {csgItem(31).csgBox.start, csgItem(31).csgBox.width})
    End Sub

    <Fact>
    Public Sub AnOutOfRangeStartLeftGivesOneMessageAndTheResetValueOnTheCsgTab()
        Dim main As frmMain = ProgramHost.Main()
        Dim csg As frmCSG = OpenCsgTab(main, "32")
        ProgramHost.Run(Sub()
                            main.tbCSGTrigger.Text = "TOTAL"
                            ' The sample is painted once before the bad value is entered, so a
                            ' repaint during the message has something to redraw.
                            csg.Refresh()
                        End Sub)
        ' the sample window repaints while the message is shown, as it does when a box over it closes
        Dim repainted As Boolean = False
        ' The second delegate is given each message box that comes up. The first time, it repaints
        ' the sample, as happens when a box over it closes. Only if a second box appears does it
        ' write 15 into the item to stop the repeats. The single-message assertion below then
        ' fails on that path.
        Dim messages As List(Of String) = ProgramHost.Run(Sub()
                                                              main.tbGStart.Text = "99"
                                                              ' OnLeave is invoked directly, because no focus
                                                              ' change happens while the test drives the form.
                                                              GetType(Control).GetMethod("OnLeave", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main.tbGStart, {EventArgs.Empty})
                                                          End Sub,
                                                          Sub(box)
                                                              ' a second message means the old value was drawn: the reset value ends the repeats
                                                              If repainted Then csgItem(32).csgBox.start = 15 Else repainted = True : csg.Refresh()
                                                              ProgramHost.Click(box, Nothing)
                                                          End Sub)

        ' Exactly one message is expected, giving the range 0 to 43.
        Assert.Equal({"Invalid Start parameter for the Surround Graphic." & vbCrLf & "The allowed range is 0 to 43"}, messages)
        ' The text box and item 32 must both hold 15 after the one message, so the program itself
        ' reset the start. The repaint saw the reset value rather than 99.
        Assert.Equal("15", ProgramHost.Run(Function() main.tbGStart.Text))
        Assert.Equal(15, csgItem(32).csgBox.start)
        ' Validation must leave the CSG tab selected.
        Assert.Same(main._SSTab1_TabPage6, ProgramHost.Run(Function() main.SSTab1.SelectedTab))
    End Sub

    <Fact>
    Public Sub SaveThenOpenOfAReceiptTextGivesTheSameTextAndCancelKeepsIt()
        Dim main As frmMain = ProgramHost.Main()
        Dim csg As frmCSG = OpenCsgTab(main, "16")
        Dim file As String = Path.Combine(NewFolder(), "rcpt.txt")
        ' LF line endings are used, so the file and the box can be compared against the same
        ' string.
        Dim text As String = "STORE 12" & vbLf & "TOTAL      9.99" & vbLf & "CASH      10.00" & vbLf
        ProgramHost.Run(Sub() csg.tbRcpt.Text = text)
        ' Save As is answered with the file path. New must then empty the box, so the later Open
        ' has something to restore.
        ProgramHost.Run(Sub() csg.mnuFileSaveAs_Click(Nothing, Nothing), ProgramHost.ChooseFile(file))
        ProgramHost.Run(Sub() csg.mnuFileNew_Click(Nothing, Nothing))
        Assert.Equal("", ProgramHost.Run(Function() csg.tbRcpt.Text))

        ProgramHost.Run(Sub() csg.mnuFileOpen_Click(Nothing, Nothing), ProgramHost.ChooseFile(file))
        ' CR is removed, since the text box may hold CRLF once the file is loaded. The file itself
        ' must still hold the LF-only text that was saved.
        Assert.Equal(text, ProgramHost.Run(Function() csg.tbRcpt.Text).Replace(vbCr, ""))
        Assert.Equal(text, System.IO.File.ReadAllText(file))

        ' cancelling the dialog raises, and the text and file name stay as they were
        ProgramHost.Run(Sub() csg.tbRcpt.AppendText("EXTRA" & vbLf))
        ' Cancel is given to the Open dialog after extra text is appended. The appended text must
        ' survive, and the title must still end with the saved file name in brackets.
        ProgramHost.Run(Sub() csg.mnuFileOpen_Click(Nothing, Nothing), AddressOf ProgramHost.CancelFile)
        Assert.Equal(text & "EXTRA" & vbLf, ProgramHost.Run(Function() csg.tbRcpt.Text).Replace(vbCr, ""))
        Assert.EndsWith("[" & file & "]", ProgramHost.Run(Function() csg.Text))
    End Sub

    <Fact>
    Public Sub DefineCsgSendsTheItemDefinitionAsSaveWritesIt()
        Dim main As frmMain = ProgramHost.Main()
        Dim csg As frmCSG = OpenCsgTab(main, "40")
        ProgramHost.Run(Sub()
                            main.rbCSGTrig4.Checked = True : main.rbCSGMode2.Checked = True
                            main.tbCSGTrigger.Text = "TOTAL" : main.tbCSGAuxTrigger.Text = "DUE"
                        End Sub)
        ' The item is written by the same routine Save uses, into memory. The StreamWriter
        ' defaults to UTF-8 without a BOM, and Flush is needed before the buffer holds the text.
        Dim buffer As New MemoryStream
        Dim expected As New StreamWriter(buffer)
        ProgramHost.Run(Sub() main.WriteOneConditionalSurroundGraphic(expected, 40))
        expected.Flush()

        ' Run without a dialog handler returns the messages the command showed. None means the
        ' definition was sent without an error box.
        Dim messages As List(Of String) = ProgramHost.Run(Sub() csg.mnuToolsDefineCSG_Click(Nothing, Nothing))

        Assert.Empty(messages)
        ' Define CSG must write samplereceipt.txt in the program folder byte for byte as the save
        ' routine wrote it.
        Dim written As String = System.IO.File.ReadAllText(Path.Combine(ProgramHost.ProgramFolder, "samplereceipt.txt"))
        Assert.Equal(System.Text.Encoding.UTF8.GetString(buffer.ToArray()), written)
        Assert.Contains("[TEXT] TOTAL[NP]", written)
        Assert.Contains("[TEXT] TOTAL[NP]", PrinterOutput())
    End Sub

End Class
