Option Strict On
Option Explicit On
Imports System
Imports System.Drawing
Imports System.Drawing.Text
Imports System.Drawing.Printing
Imports System.Windows.Forms

Module modPrintObject

    ' It allows you to print control and forms.
    ' The 'screenshot' variable in this module would normally hold the screenshot of the whole screen,
    ' but because we work with only part of the screen, the 'screenshot' variable will hold only this part.

    Private screenshot As Bitmap

    ' Prints the specified control
    Public Sub PrintControl(ByRef sender As Control)
        GetScreenshotOfControl(sender)
        PrepareAndPrint()
    End Sub

    ' Displays a preview
    Public Sub PrintPreviewControl(ByRef sender As Control)
        GetScreenshotOfControl(sender)
        PrepareAndPrintPreview()
    End Sub

    ' Displays a print dialog containing the entire form
    Public Sub PrintForm(ByRef myform As Form)
        GetScreenshotOfForm(myform)
        PrepareAndPrint()
    End Sub

    ' Displays a preview
    Public Sub PrintPreviewForm(ByRef myform As Form)
        GetScreenshotOfForm(myform)
        PrepareAndPrintPreview()
    End Sub

    ' Displays a print dialog containing only the client area of the form
    Public Sub PrintFormClientArea(ByRef myform As Form)
        GetScreenshotOfFormClientArea(myform)
        PrepareAndPrint()
    End Sub

    ' Displays a preview
    Public Sub PrintPreviewFormClientArea(ByRef myform As Form)
        GetScreenshotOfFormClientArea(myform)
        PrepareAndPrintPreview()
    End Sub

#Region "Screen-capturing methods"

    ' Remember: the 'screenshot' variable has to hold only the required part of the screen

    Private Sub GetScreenshotOfControl(ByRef sender As Control)

        ' Determine the size of the screenshot
        Dim size As Rectangle = New Rectangle(sender.Location, sender.Size)
        Dim screenSize As Rectangle = If(sender.Parent Is Nothing, size, sender.Parent.RectangleToScreen(size))

        ' Create the image
        If screenshot IsNot Nothing Then screenshot.Dispose()
        screenshot = New Bitmap(screenSize.Width, screenSize.Height)
        Dim g As Graphics = Graphics.FromImage(screenshot)

        ' The destination point is always the beginning with a control
        Dim destinationPoint As Point = New Point(0, 0)

        ' Determine the source point
        Dim sourcePoint As Point = New Point(screenSize.Location.X, screenSize.Location.Y)
        g.CopyFromScreen(sourcePoint, destinationPoint, screenSize.Size)
        g.Dispose()

    End Sub

    Private Sub GetScreenshotOfForm(ByRef myform As Form)

        ' Determine the size of the screenshot
        Dim size As Rectangle = New Rectangle((myform).Location, myform.Size)

        ' Create the image
        If screenshot IsNot Nothing Then screenshot.Dispose()
        screenshot = New Bitmap(size.Width, size.Height)
        Dim g As Graphics = Graphics.FromImage(screenshot)

        ' The destination point is always the beginning with a form
        Dim destinationPoint As Point = New Point(0, 0)

        ' Determine the source point
        Dim sourcePoint As Point = New Point(size.Location.X, size.Location.Y)
        g.CopyFromScreen(sourcePoint, destinationPoint, size.Size)
        g.Dispose()

    End Sub

    Private Sub GetScreenshotOfFormClientArea(ByRef myform As Form)

        ' Determine the size of the screenshot
        Dim size As Rectangle = myform.ClientRectangle

        ' Create the image
        If screenshot IsNot Nothing Then screenshot.Dispose()
        screenshot = New Bitmap(size.Width, size.Height)
        Dim g As Graphics = Graphics.FromImage(screenshot)

        ' The destination point is always the beginning with a control or form
        Dim destinationPoint As Point = New Point(0, 0)

        ' Determine the source point
        Dim sourcePoint As Point = New Point(size.Location.X + (myform).Location.X, size.Location.Y + (myform).Location.Y + (myform.Height - size.Height))
        g.CopyFromScreen(sourcePoint, destinationPoint, size.Size)
        g.Dispose()

    End Sub

#End Region

#Region "Printing helper methods"

    ' Prepares and displays the print dialog.
    Private Sub PrepareAndPrint()

        ' Create the document that will be printed
        Dim d As PrintDocument = New PrintDocument()
        Dim pdi As PrintDialog = New PrintDialog()

        ' Add a handler to the 'PrintPage' event of the PrintDocument
        AddHandler d.PrintPage, AddressOf PrintPageHandler

        ' Specify the document which should be printed by the PrintDialog
        pdi.Document = d

        ' Display the dialog, and print if the user clicked on the print button
        Dim result As DialogResult = pdi.ShowDialog()

        ' Nothing prints unless the dialog returns OK.
        If result = DialogResult.OK Then
            If (d.PrinterSettings.PrintToFile) Then
                Dim save As SaveFileDialog = New SaveFileDialog()
                save.Filter = "Plain Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
                save.CheckPathExists = True
                save.Title = "Spool printer output"

                ' Cancelling the file dialog abandons the whole job.
                If (save.ShowDialog() = DialogResult.OK) Then
                    ' Continue to print ...
                    d.PrinterSettings.PrintFileName = save.FileName
                Else
                    Return
                End If
            End If

            d.Print()
        End If

    End Sub

    ' Displays the print preview
    Private Sub PrepareAndPrintPreview()

        ' Create the document that will be hold the page to be printed
        Dim d As PrintDocument = New PrintDocument()
        Dim ppvd As PrintPreviewDialog = New PrintPreviewDialog()

        ' Add a handler to the 'PrintPage' event of the PrintDocument
        AddHandler d.PrintPage, AddressOf PrintPageHandler

        ' Specify the document which should be printed by the PrintPreviewDialog
        ppvd.Document = d

        ' Display the dialog
        ppvd.ShowDialog()
        ppvd.Dispose()
        d.Dispose()

    End Sub

#End Region

#Region "Methods with the PrintDocument and PrintPage objects"

    ''' <summary>
    ''' Scales the screenshot to fit the page and keeps its aspect ratio by using the smaller of the
    ''' two ratios. For example, on an 850x1100 page with a 400x300 image, the ratios are 1100/300 =
    ''' 3.67 and 850/400 = 2.125. Width wins, giving 850 by CInt(637.5) = 638.
    ''' </summary>
    Private Sub PrintPageHandler(ByVal sender As Object, ByVal e As PrintPageEventArgs)

        ' Print the screenshot on only its portion of the page that is available for printing (e.MarginBounds)
        ' or the entire page (e.PageBounds)
        Dim g As Graphics = e.Graphics

        Dim sourcePoint As Point = New Point(0, 0)
        ' PageBounds is the full sheet, so the image can reach into the printer's unprintable
        ' edge.
        Dim destinationRectangle As Rectangle = e.PageBounds
        Dim destinationPoint As Point = New Point(destinationRectangle.Width, destinationRectangle.Height)

        Dim sourceHeight As Integer = destinationPoint.Y - sourcePoint.Y
        Dim sourceWidth As Integer = destinationPoint.X - sourcePoint.X

        Dim nPercentHt As Single = CSng((sourceHeight / screenshot.Height))
        Dim nPercentWt As Single = CSng((sourceWidth / screenshot.Width))

        ' nPercent holds the drawn height and nPercent2 the drawn width, both in pixels rather
        ' than percentages.
        Dim nPercent As Integer = CInt((nPercentHt * screenshot.Height))
        Dim nPercent2 As Integer = CInt((nPercentHt * screenshot.Width))

        If nPercentWt < nPercentHt Then
            nPercent = CInt((nPercentWt * screenshot.Height))
            nPercent2 = CInt((nPercentWt * screenshot.Width))
        End If

        ' The image is drawn at the page's top-left corner and is not centred.
        g.DrawImage(screenshot, sourcePoint.X, sourcePoint.Y, nPercent2, nPercent)
    End Sub

#End Region

End Module
