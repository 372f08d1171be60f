' Builds an on-screen preview of a printed receipt from the settings held on frmMain. A sample
' receipt bitmap goes into PictureBox4, and each logo file named in frmMain's text boxes is turned
' by MakeBmpFromLgo into a temporary bitmap in the startup folder, which is loaded and then
' deleted. Form_Reload_Preview drives the pass: receipt, top logo, watermark tiled into the
' receipt image, ribbon logos tiled into the side boxes, up to ten bottom logos, then ApplyChanges
' to position everything. The order matters because the watermark and margin code size themselves
' from PictureBox4, and ApplyChanges reads the sizes those steps leave. Spacing comes from shared
' records (topLogoRecord, bottomLogoRecord, ribbonLogoRecord, watermarkLogoRecord), and their r
' values become pixels by dividing by 0.125.
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports Microsoft.VisualBasic.Compatibility
Imports Scripting

Friend Class frmReceiptPreview
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Win32 block transfer, used by GetFormImage to copy the form's on-screen pixels into a
    ''' bitmap's device context.
    ''' </summary>
    Private Declare Auto Function BitBlt Lib "gdi32.dll" (ByVal hdcDest As IntPtr, ByVal nXDest As Integer, ByVal nYDest As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hdcSrc As IntPtr, ByVal nXSrc As Integer, ByVal nYSrc As Integer, ByVal dwRop As Integer) As Boolean
    ''' <summary>
    ''' Raster operation passed to BitBlt so source pixels are copied straight to the destination.
    ''' </summary>
    Private Const SRCCOPY = &HCC0020
    ''' <summary>
    ''' Holds only the two enums below. It has no members of its own.
    ''' </summary>
    Public Class ImageWatermarkingUtilities
        'Enum that defines type of watermark
        Public Enum WatermarkType
            'Specifies that the watermark is text based
            TextWatermark
            'Specifies that the watermark is image based
            ImageWatermark
        End Enum
        'Enum the specifies location of the watermark within the image
        Public Enum WatermarkLocation
            'In case you need to add the functionality to display the 
            'watermarks at some other place on the underlying image
            'you can use these values on the basis of the type of
            'watermark you are going to add for flat images

            'First row of watermarks
            TopLeft         ' = 0
            TopCenter       ' = 1
            TopRight        ' = 2
            'Middle row of watermarks
            MiddleLeft      ' = 3
            MiddleCenter    ' = 4
            MiddleRight     ' = 5
            'Bottom row of watermarks
            BottomLeft      ' = 6
            BottomCenter    ' = 7
            BottomRight     ' = 8
        End Enum
    End Class

    ''' <summary>
    ''' External conversion from a BMP file to a logo file. convertToLogo treats any nonzero return
    ''' as an error number and shows it to the user.
    ''' </summary>
    Public Declare Function SaveBMPAsLogo Lib "axbmp.dll" (ByRef inFileName As String, ByRef outFileName As String, ByVal PaperColor As Long) As Long

#Region "Windows Form Designer generated code "
    ''' <summary>
    ''' Registers this form as the shared default instance when nothing holds that slot yet. That
    ''' happens either because the DefInstance getter is building it (the flag is set) or because
    ''' this form's type declares the program's entry point. The empty Catch lets construction go on
    ''' if the reflection lookup fails.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    'The start-up form becomes the default instance.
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
#End Region
#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As frmReceiptPreview
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Lazily creates the shared form on first use, and again after the previous one was disposed.
    ''' The flag set around the constructor tells New to store itself. The setter replaces the
    ''' stored form outright.
    ''' </summary>
    Public Shared Property DefInstance() As frmReceiptPreview
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmReceiptPreview()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmReceiptPreview)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region


    ''' <summary>
    ''' Every load rebuilds the whole preview from frmMain's current settings.
    ''' </summary>
    Private Sub frmReceiptPreview_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Form_Reload_Preview()
    End Sub
    ''' <summary>
    ''' Rebuilds the preview in a fixed order: receipt image first, then watermark and margins,
    ''' which read its size and pixels, then ApplyChanges for layout. It can be called again while
    ''' the form is open, because each step disposes or replaces the image it built before.
    ''' </summary>
    Public Sub Form_Reload_Preview()
        ' 690 pixels of content plus 108 twips of frame. At 96 DPI, 15 twips make one pixel, so
        ' 108 twips adds about 7 pixels.
        Width = 690 + VB6.TwipsToPixelsX(108)
        Height = frmMain.DefInstance.Height

        ' Docks the preview to the right of frmMain only when frmMain's right edge ends more than
        ' 100 twips short of the screen width. Example at 96 DPI: Left 100 and Width 800 give 900
        ' px (13500 twips). That is below 28800 − 100 on a 1920-pixel screen, so Left becomes 900.
        If VB6.PixelsToTwipsX(frmMain.DefInstance.Left) + VB6.PixelsToTwipsX(frmMain.DefInstance.Width) < VB6.PixelsToTwipsX(Screen.PrimaryScreen.Bounds.Width) - 100 Then
            Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(frmMain.DefInstance.Left) + VB6.PixelsToTwipsX(frmMain.DefInstance.Width))
        End If
        ' Top is aligned with frmMain unless frmMain starts within 100 twips of the screen bottom.
        If VB6.PixelsToTwipsY(frmMain.DefInstance.Top) < VB6.PixelsToTwipsY(Screen.PrimaryScreen.Bounds.Height) - 100 Then
            Top = frmMain.DefInstance.Top
        End If
        Refresh()
        ' Scrolls back to the top-left so the locations set later are measured from an unscrolled
        ' client area.
        AutoScrollPosition = New System.Drawing.Point(0, 0)
        ' The receipt template must exist in the startup folder. FileStream raises an exception if
        ' it does not.
        Dim fs As New FileStream(Application.StartupPath & "\samplereceipt.bmp", FileMode.Open, FileAccess.Read)
        PictureBox4.Image = Image.FromStream(fs)
        fs.Close()
        ' The box takes the exact receipt size. The watermark canvas and the height of both margin
        ' strips are derived from it.
        PictureBox4.Size = PictureBox4.Image.Size
        ' For each logo slot, a non-empty path converts and shows the logo, and an empty one hides
        ' its box.
        If frmMain.DefInstance.tbTLFile.Text <> "" Then
            ' TL.bmp is only a scratch name. Add_Top_Bottom_Logos deletes it before returning.
            Call Add_Top_Bottom_Logos(PictureBox1, frmMain.DefInstance.tbTLFile.Text, 3384S, 1464S, "TL.bmp")
            PictureBox1.Visible = True
        Else
            PictureBox1.Visible = False
        End If

        ' Runs before the margin logos, because Add_Margin_Logos copies strips of
        ' PictureBox4.Image and so picks up the watermark in them.
        If frmMain.DefInstance.tbWMFile.Text <> "" Then
            Call Add_Watermark(frmMain.DefInstance.tbWMFile.Text)
        End If

        If frmMain.DefInstance.tbRLFile.Text <> "" Then
            ' ribbonLogoRecord.t picks the sides. 2 draws only the right box (RL.bmp) and clears
            ' the left image, 3 draws only the left box (LL.bmp) and clears the right image, and
            ' any other value draws both. Both boxes are then made visible, so a cleared side
            ' shows an empty box.
            If ribbonLogoRecord.t <> 3 Then
                Call Add_Margin_Logos(PictureBox2, frmMain.DefInstance.tbRLFile.Text, 1692S, 732S, "RL.bmp")

                ' Width comes from the tiled bitmap (the logo's width). Height is pinned to the
                ' receipt so the strip runs its full length.
                PictureBox2.Size = New System.Drawing.Size(PictureBox2.Image.Width, PictureBox4.Height)
                If PictureBox3.Image IsNot Nothing Then
                    If ribbonLogoRecord.t = 2 Then
                        PictureBox3.Image.Dispose()
                        PictureBox3.Image = Nothing
                    End If
                End If
            End If


            ' Same side rule as above for the left box: skipped only when t is 2.
            If ribbonLogoRecord.t <> 2 Then
                Call Add_Margin_Logos(PictureBox3, frmMain.DefInstance.tbRLFile.Text, 1692S, 732S, "LL.bmp")

                PictureBox3.Size = New System.Drawing.Size(PictureBox3.Image.Width, PictureBox4.Height)

                If PictureBox2.Image IsNot Nothing Then
                    If ribbonLogoRecord.t = 3 Then
                        PictureBox2.Image.Dispose()
                        PictureBox2.Image = Nothing
                    End If
                End If

            End If
            PictureBox2.Visible = True
            PictureBox3.Visible = True
        Else
            PictureBox2.Visible = False
            PictureBox3.Visible = False
        End If


        ' The ten bottom-logo slots map in order to PictureBox5 through PictureBox14, each with
        ' its own scratch file name.
        If frmMain.DefInstance.tbBLFile0.Text <> "" Then
            Call Add_Top_Bottom_Logos(PictureBox5, frmMain.DefInstance.tbBLFile0.Text, 3384S, 1464S, "BL0.bmp")
            PictureBox5.Visible = True
        Else
            PictureBox5.Visible = False
        End If

        If frmMain.DefInstance.tbBLFile1.Text <> "" Then
            Call Add_Top_Bottom_Logos(PictureBox6, frmMain.DefInstance.tbBLFile1.Text, 3384S, 1464S, "BL1.bmp")
            PictureBox6.Visible = True
        Else
            PictureBox6.Visible = False
        End If

        If frmMain.DefInstance.tbBLFile2.Text <> "" Then
            Call Add_Top_Bottom_Logos(PictureBox7, frmMain.DefInstance.tbBLFile2.Text, 3384S, 1464S, "BL2.bmp")
            PictureBox7.Visible = True
        Else
            PictureBox7.Visible = False
        End If

        If frmMain.DefInstance.tbBLFile3.Text <> "" Then
            Call Add_Top_Bottom_Logos(PictureBox8, frmMain.DefInstance.tbBLFile3.Text, 3384S, 1464S, "BL3.bmp")
            PictureBox8.Visible = True
        Else
            PictureBox8.Visible = False
        End If

        If frmMain.DefInstance.tbBLFile4.Text <> "" Then
            Call Add_Top_Bottom_Logos(PictureBox9, frmMain.DefInstance.tbBLFile4.Text, 3384S, 1464S, "BL4.bmp")
            PictureBox9.Visible = True
        Else
            PictureBox9.Visible = False
        End If

        If frmMain.DefInstance.tbBLFile5.Text <> "" Then
            Call Add_Top_Bottom_Logos(PictureBox10, frmMain.DefInstance.tbBLFile5.Text, 3384S, 1464S, "BL5.bmp")
            PictureBox10.Visible = True
        Else
            PictureBox10.Visible = False
        End If

        If frmMain.DefInstance.tbBLFile6.Text <> "" Then
            Call Add_Top_Bottom_Logos(PictureBox11, frmMain.DefInstance.tbBLFile6.Text, 3384S, 1464S, "BL6.bmp")
            PictureBox11.Visible = True
        Else
            PictureBox11.Visible = False
        End If

        If frmMain.DefInstance.tbBLFile7.Text <> "" Then
            Call Add_Top_Bottom_Logos(PictureBox12, frmMain.DefInstance.tbBLFile7.Text, 3384S, 1464S, "BL7.bmp")
            PictureBox12.Visible = True
        Else
            PictureBox12.Visible = False
        End If

        If frmMain.DefInstance.tbBLFile8.Text <> "" Then
            Call Add_Top_Bottom_Logos(PictureBox13, frmMain.DefInstance.tbBLFile8.Text, 3384S, 1464S, "BL8.bmp")
            PictureBox13.Visible = True
        Else
            PictureBox13.Visible = False
        End If

        If frmMain.DefInstance.tbBLFile9.Text <> "" Then
            Call Add_Top_Bottom_Logos(PictureBox14, frmMain.DefInstance.tbBLFile9.Text, 3384S, 1464S, "BL9.bmp")
            PictureBox14.Visible = True
        Else
            PictureBox14.Visible = False
        End If


        ' Must come last: positions are computed from the box sizes and images set above.
        Call ApplyChanges()

    End Sub

    ''' <summary>
    ''' Replaces a box's image with a converted logo. The old image is disposed first, and the logo
    ''' is converted to a scratch bitmap in the startup folder, loaded, and the box resized to match
    ''' it, so StretchImage does not distort it. The scratch file is deleted at the end, which ties
    ''' this call to MakeBmpFromLgo writing tmpFile at that path.
    ''' </summary>
    Public Sub Add_Top_Bottom_Logos(ByRef imBL1 As PictureBox, ByVal lgoFile As String, ByVal X As Short, ByVal Y As Short, ByVal tmpFile As String)
        Dim TmpPath As String

        TmpPath = Application.StartupPath
        If imBL1.Image IsNot Nothing Then
            imBL1.Image.Dispose()
            imBL1.Image = Nothing
        End If
        Call MakeBmpFromLgo(lgoFile, TmpPath & "\" & tmpFile)
        Dim fs As New FileStream(TmpPath & "\" & tmpFile, FileMode.Open, FileAccess.Read)
        imBL1.Image = Image.FromStream(fs)
        fs.Close()
        imBL1.Height = imBL1.Image.Height
        imBL1.Width = imBL1.Image.Width
        imBL1.SizeMode = PictureBoxSizeMode.StretchImage
        imBL1.Visible = True

        System.IO.File.Delete(System.Windows.Forms.Application.StartupPath & "\" & tmpFile)

    End Sub

    ''' <summary>
    ''' Tiles a ribbon logo down a canvas as tall as the receipt and sets it as the box's image.
    ''' When the logo is wider than the free margin beside the receipt, the strip of receipt it
    ''' would cover is copied in faded, with white knocked out to transparent, so the overlap still
    ''' shows the receipt. tmpFile doubles as the side selector: "RL.bmp" means the right box, and
    ''' any other name is handled as the left one.
    ''' </summary>
    Public Sub Add_Margin_Logos(ByRef imBL1 As PictureBox, ByVal lgoFile As String, ByVal X As Short, ByVal Y As Short, ByVal tmpFile As String)
        Dim x1 As Integer = 0
        ' Values are formatted to strings and converted back to Integer on assignment. The start
        ' is the top margin s, and the gap is r × 8 pixels (r / 0.125), so r = 2 gives a 16-pixel
        ' gap.
        Dim y1 As Integer = VB6.Format(ribbonLogoRecord.s) 'skip the top margin
        Dim dHPixelRatio As Integer = VB6.Format(ribbonLogoRecord.r) / 0.125 'determine repeating space in pixels
        ' Types 0, 2 and 3 keep the same start and gap as the declarations above. Only type 1
        ' changes them further down.
        If ribbonLogoRecord.t = 0 Then
            y1 = VB6.Format(ribbonLogoRecord.s) 'skip the top margin
            dHPixelRatio = VB6.Format(ribbonLogoRecord.r) / 0.125 'determine repeating space in pixels

        ElseIf ribbonLogoRecord.t = 2 Then
            y1 = VB6.Format(ribbonLogoRecord.s) 'skip the top margin
            dHPixelRatio = VB6.Format(ribbonLogoRecord.r) / 0.125 'determine repeating space in pixels

        ElseIf ribbonLogoRecord.t = 3 Then
            y1 = VB6.Format(ribbonLogoRecord.s) 'skip the top margin
            dHPixelRatio = VB6.Format(ribbonLogoRecord.r) / 0.125 'determine repeating space in pixels

        End If


        Dim DestBitmap As New Bitmap(imBL1.Width, PictureBox4.Height)
        Dim wOrig, hOrig As Integer
        ' hOrig is the canvas height, taken from the receipt and not from the logo.
        wOrig = imBL1.Width
        hOrig = PictureBox4.Height
        If imBL1.Image IsNot Nothing Then
            imBL1.Image.Dispose()
            imBL1.Image = Nothing
        End If
        Call MakeBmpFromLgo(lgoFile, System.Windows.Forms.Application.StartupPath & "\" & tmpFile)
        Dim fs As New FileStream(System.Windows.Forms.Application.StartupPath & "\" & tmpFile, FileMode.Open, FileAccess.Read)
        Dim origGrayImage As System.Drawing.Image = Image.FromStream(fs)
        fs.Close()


        Dim incr As Integer
        Dim n As Integer
        Dim TempWidth, TempHeight As Integer
        TempWidth = origGrayImage.Width
        TempHeight = origGrayImage.Height

        ' The canvas is exactly one logo wide, so tiles are drawn at x = 0.
        wOrig = origGrayImage.Width
        Dim MargBmp As Bitmap
        MargBmp = New Bitmap(wOrig, hOrig)
        MargBmp.SetResolution(72.0F, 72.0F)
        Dim MargGraphic As Graphics = Graphics.FromImage(MargBmp)
        ' Type 1 alternates the sides. Each column steps by 2 × gap + 2 × logo height, and the
        ' right column starts one gap plus one logo lower. Example: s = 10, r = 2 (gap 16), height
        ' 40. The left tiles start at 10, 122, 234 and the right ones at 66, 178, leaving 16
        ' pixels between each left tile and the next right one.
        If ribbonLogoRecord.t = 1 Then
            If tmpFile = "LL.bmp" Then
                y1 = VB6.Format(ribbonLogoRecord.s) 'skip the top margin
                dHPixelRatio = VB6.Format(ribbonLogoRecord.r) / 0.125 + VB6.Format(ribbonLogoRecord.r) / 0.125 + TempHeight 'determine repeating space in pixels

            Else
                y1 = VB6.Format(ribbonLogoRecord.s) + VB6.Format(ribbonLogoRecord.r) / 0.125 + TempHeight
                dHPixelRatio = VB6.Format(ribbonLogoRecord.r) / 0.125 + VB6.Format(ribbonLogoRecord.r) / 0.125 + TempHeight 'determine repeating space in pixels

            End If
        End If

        MargGraphic.SmoothingMode = SmoothingMode.AntiAlias

        'Loop through imageto add watermark on repeated basis
        n = Math.Ceiling(hOrig / (dHPixelRatio + TempHeight))

        ' Tile count: ceiling of hOrig over (gap + height), e.g. 1000 / (16 + 40) = 17.86 gives
        ' 18. The loop is inclusive, so it draws 19 tiles, and those past the bottom are clipped
        ' by the canvas.
        For incr = 0 To n
            MargGraphic.DrawImage(origGrayImage, New Rectangle(x1, y1, TempWidth, TempHeight), 0, 0, TempWidth, TempHeight, GraphicsUnit.Pixel)
            y1 = y1 + TempHeight + dHPixelRatio
        Next incr

        ' Keeps the margin box above the receipt box where their areas overlap.
        imBL1.BringToFront()
        imBL1.Image = MargBmp

        ' The free margin is half the width left beside the receipt, minus 10. A wider image
        ' overlaps the receipt. For the left box at x = 25, with the receipt at x = 100 and an
        ' image 120 wide, translateWidth = 120 + 25 − 100 = 45. The receipt's first 45 columns are
        ' then drawn at x = 75 inside the margin bitmap, which is exactly the overlapped area.
        If imBL1.Image.Width > (Me.ClientSize.Width - PictureBox4.Width) / 2 - 10 Then
            Dim origx As Integer = imBL1.Image.Width + 25
            Dim translateWidth As Integer = origx - PictureBox4.Location.X
            Dim translateHeight As Integer = PictureBox4.Height
            If tmpFile = "RL.bmp" Then
                ' For the right box, the overlap width is the image width past the free margin
                ' plus 30, matching the leftward shift ApplyChanges gives PictureBox2. The source
                ' strip is taken from the receipt's right edge.
                translateWidth = imBL1.Image.Width - ((Me.ClientSize.Width - PictureBox4.Width) / 2 - 10) + 30
                translateHeight = PictureBox4.Height
            End If

            Dim srcRectangle As New Rectangle(0, 0, translateWidth, translateHeight)
            If tmpFile = "RL.bmp" Then
                srcRectangle = New Rectangle(PictureBox4.Width - translateWidth, 0, translateWidth, translateHeight)
            End If
            Dim destRectangle As New Rectangle(0, 0, translateWidth, translateHeight)
            Dim bmpMargin As New Bitmap(translateWidth, translateHeight)
            Dim gMargin As Graphics = Graphics.FromImage(bmpMargin)
            gMargin.DrawImage(PictureBox4.Image, destRectangle, srcRectangle, GraphicsUnit.Pixel)

            ' Compositing happens on a copy so the logo tiles stay under the receipt strip.
            Dim bmpTmp As New Bitmap(MargBmp)

            bmpTmp.SetResolution(MargBmp.HorizontalResolution, MargBmp.VerticalResolution)
            Dim g As Graphics = Graphics.FromImage(bmpTmp)
            Dim imgAtt As New ImageAttributes
            Dim colMap As New ColorMap
            ' Pure white receipt pixels become fully transparent, so the logo tiles show through
            ' the receipt background. The matrix below scales colour and alpha to 0.9, so the
            ' strip draws slightly faded.
            colMap.OldColor = Color.FromArgb(255, 255, 255, 255)
            colMap.NewColor = Color.FromArgb(0, 0, 0, 0)
            Dim mapColor() As ColorMap = New ColorMap(0) {colMap}

            imgAtt.SetRemapTable(mapColor, ColorAdjustType.Bitmap)
            Dim colorMatrixElements As Single()() = {New Single() {0.9F, 0, 0, 0, 0}, New Single() {0, 0.9F, 0, 0, 0}, New Single() {0, 0, 0.9F, 0, 0}, New Single() {0, 0, 0, 0.9F, 0}, New Single() {0, 0, 0, 0, 0.9F}}

            Dim colorMatrix As New ColorMatrix(colorMatrixElements)
            imgAtt.SetColorMatrix(colorMatrix, ColorMatrixFlag.[Default], ColorAdjustType.Bitmap)
            If tmpFile = "RL.bmp" Then
                g.DrawImage(bmpMargin, New Rectangle(0, 0, bmpMargin.Width, bmpMargin.Height), 0, 0, bmpMargin.Width, bmpMargin.Height, GraphicsUnit.Pixel, imgAtt)
            Else
                g.DrawImage(bmpMargin, New Rectangle(PictureBox4.Location.X - 25, 0, bmpMargin.Width, bmpMargin.Height), 0, 0, bmpMargin.Width, bmpMargin.Height, GraphicsUnit.Pixel, imgAtt)

            End If
            ' The composite replaces the plain tile canvas and is what gets shown.
            MargBmp = bmpTmp
            g.Dispose()
        End If

        imBL1.Image = MargBmp
        MargGraphic.Dispose()
        ' Removes the scratch bitmap that MakeBmpFromLgo wrote for this side.
        System.IO.File.Delete(System.Windows.Forms.Application.StartupPath & "\" & tmpFile)

    End Sub

    ''' <summary>
    ''' Fixed layout with no spacing records. The top logo sits 50 pixels down and centred, the
    ''' receipt 48 pixels below it, and the margin boxes flush against the receipt's sides. The
    ''' first bottom logo is 48 pixels under the receipt, and the rest are stacked with no gap.
    ''' </summary>
    Public Sub ApplyDefaults()

        Me.PictureBox1.Location = New System.Drawing.Point(CInt((Me.ClientSize.Width - Me.PictureBox1.Width) / 2), 50)
        Me.PictureBox4.Location = New System.Drawing.Point(CInt((Me.ClientSize.Width - Me.PictureBox4.Width) / 2), 50 + PictureBox1.Height + 48)
        Me.PictureBox3.Location = New System.Drawing.Point(0, 50 + PictureBox1.Height + 48)
        Me.PictureBox2.Location = New System.Drawing.Point(PictureBox4.Location.X + PictureBox4.Width, 50 + PictureBox1.Height + 48)
        Me.PictureBox5.Location = New System.Drawing.Point(CInt((Me.ClientSize.Width - Me.PictureBox5.Width) / 2), PictureBox4.Location.Y + Me.PictureBox4.Height + 48)
        Me.PictureBox6.Location = New System.Drawing.Point(CInt((Me.ClientSize.Width - Me.PictureBox6.Width) / 2), PictureBox5.Location.Y + Me.PictureBox5.Height)
        Me.PictureBox7.Location = New System.Drawing.Point(CInt((Me.ClientSize.Width - Me.PictureBox7.Width) / 2), PictureBox6.Location.Y + Me.PictureBox6.Height)
        Me.PictureBox8.Location = New System.Drawing.Point(CInt((Me.ClientSize.Width - Me.PictureBox8.Width) / 2), PictureBox7.Location.Y + Me.PictureBox7.Height)
        Me.PictureBox9.Location = New System.Drawing.Point(CInt((Me.ClientSize.Width - Me.PictureBox9.Width) / 2), PictureBox8.Location.Y + Me.PictureBox8.Height)
        Me.PictureBox10.Location = New System.Drawing.Point(CInt((Me.ClientSize.Width - Me.PictureBox10.Width) / 2), PictureBox9.Location.Y + Me.PictureBox9.Height)
        Me.PictureBox11.Location = New System.Drawing.Point(CInt((Me.ClientSize.Width - Me.PictureBox11.Width) / 2), PictureBox10.Location.Y + Me.PictureBox10.Height)
        Me.PictureBox12.Location = New System.Drawing.Point(CInt((Me.ClientSize.Width - Me.PictureBox12.Width) / 2), PictureBox11.Location.Y + Me.PictureBox11.Height)
        Me.PictureBox13.Location = New System.Drawing.Point(CInt((Me.ClientSize.Width - Me.PictureBox13.Width) / 2), PictureBox12.Location.Y + Me.PictureBox12.Height)
        Me.PictureBox14.Location = New System.Drawing.Point(CInt((Me.ClientSize.Width - Me.PictureBox14.Width) / 2), PictureBox13.Location.Y + Me.PictureBox13.Height)

    End Sub

    ''' <summary>
    ''' Positions the boxes from the spacing records, all centred 10 pixels left of true centre.
    ''' topLogoRecord.s is the top offset and .p the gap above the receipt. Without a top logo, the
    ''' receipt sits at s + p. Only slots with a file set are moved.
    ''' </summary>
    Public Sub ApplyChanges()
        If frmMain.DefInstance.tbTLFile.Text <> "" Then
            Me.PictureBox1.Location = New System.Drawing.Point(CInt((Me.ClientSize.Width - Me.PictureBox1.Width) / 2 - 10), topLogoRecord.s)
            Me.PictureBox4.Location = New System.Drawing.Point(CInt((Me.ClientSize.Width - Me.PictureBox4.Width) / 2 - 10), (topLogoRecord.s + Me.PictureBox1.Height + topLogoRecord.p))
        Else
            Me.PictureBox4.Location = New System.Drawing.Point(CInt((Me.ClientSize.Width - Me.PictureBox4.Width) / 2 - 10), topLogoRecord.s + topLogoRecord.p)
        End If

        If frmMain.DefInstance.tbRLFile.Text <> "" Then
            ' The left margin box is pinned 25 pixels from the edge, the same offset
            ' Add_Margin_Logos assumes when it places the copied receipt strip at receipt X − 25.
            Me.PictureBox3.Location = New System.Drawing.Point(25, PictureBox4.Location.Y)
            If PictureBox2.Image Is Nothing Then
                Me.PictureBox2.Location = New System.Drawing.Point(PictureBox4.Location.X + Me.PictureBox4.Width, PictureBox4.Location.Y)
            Else
                ' A right image wider than the receipt's x offset is pulled left by its excess
                ' plus 30. Example: receipt at x = 100, width 300, image 130 wide gives X = 100 +
                ' 300 − 30 − 30 = 340.
                If PictureBox2.Image.Width > PictureBox4.Location.X Then
                    Me.PictureBox2.Location = New System.Drawing.Point(PictureBox4.Location.X + Me.PictureBox4.Width - (PictureBox2.Image.Width - PictureBox4.Location.X) - 30, PictureBox4.Location.Y)
                Else

                    Me.PictureBox2.Location = New System.Drawing.Point(PictureBox4.Location.X + Me.PictureBox4.Width, PictureBox4.Location.Y)
                End If
            End If

        End If
        If frmMain.DefInstance.tbBLFile0.Text <> "" Then
            ' The first bottom logo sits bottomLogoRecord.s pixels under the receipt.
            Me.PictureBox5.Location = New System.Drawing.Point(CInt((Me.ClientSize.Width - Me.PictureBox5.Width) / 2 - 10), PictureBox4.Location.Y + Me.PictureBox4.Height + bottomLogoRecord.s)
        End If
        If frmMain.DefInstance.tbBLFile1.Text <> "" Then
            ' Each later bottom logo sits directly under the previous box, using that box's
            ' location and height whether or not the box is shown.
            Me.PictureBox6.Location = New System.Drawing.Point(CInt((Me.ClientSize.Width - Me.PictureBox6.Width) / 2 - 10), PictureBox5.Location.Y + Me.PictureBox5.Height)
        End If
        If frmMain.DefInstance.tbBLFile2.Text <> "" Then
            Me.PictureBox7.Location = New System.Drawing.Point(CInt((Me.ClientSize.Width - Me.PictureBox7.Width) / 2 - 10), PictureBox6.Location.Y + Me.PictureBox6.Height)
        End If
        If frmMain.DefInstance.tbBLFile3.Text <> "" Then
            Me.PictureBox8.Location = New System.Drawing.Point(CInt((Me.ClientSize.Width - Me.PictureBox8.Width) / 2 - 10), PictureBox7.Location.Y + Me.PictureBox7.Height)
        End If
        If frmMain.DefInstance.tbBLFile4.Text <> "" Then
            Me.PictureBox9.Location = New System.Drawing.Point(CInt((Me.ClientSize.Width - Me.PictureBox9.Width) / 2 - 10), PictureBox8.Location.Y + Me.PictureBox8.Height)
        End If
        If frmMain.DefInstance.tbBLFile5.Text <> "" Then
            Me.PictureBox10.Location = New System.Drawing.Point(CInt((Me.ClientSize.Width - Me.PictureBox10.Width) / 2 - 10), PictureBox9.Location.Y + Me.PictureBox9.Height)
        End If
        If frmMain.DefInstance.tbBLFile6.Text <> "" Then
            Me.PictureBox11.Location = New System.Drawing.Point(CInt((Me.ClientSize.Width - Me.PictureBox11.Width) / 2 - 10), PictureBox10.Location.Y + Me.PictureBox10.Height)
        End If
        If frmMain.DefInstance.tbBLFile7.Text <> "" Then
            Me.PictureBox12.Location = New System.Drawing.Point(CInt((Me.ClientSize.Width - Me.PictureBox12.Width) / 2 - 10), PictureBox11.Location.Y + Me.PictureBox11.Height)
        End If
        If frmMain.DefInstance.tbBLFile8.Text <> "" Then
            Me.PictureBox13.Location = New System.Drawing.Point(CInt((Me.ClientSize.Width - Me.PictureBox13.Width) / 2 - 10), PictureBox12.Location.Y + Me.PictureBox12.Height)
        End If
        If frmMain.DefInstance.tbBLFile9.Text <> "" Then
            Me.PictureBox14.Location = New System.Drawing.Point(CInt((Me.ClientSize.Width - Me.PictureBox14.Width) / 2 - 10), PictureBox13.Location.Y + Me.PictureBox13.Height)
        End If


        ' Client height grows by bottomLogoRecord.r. The outer height is then set to match
        ' frmMain.
        ClientSize = New System.Drawing.Size(ClientSize.Width, ClientSize.Height + bottomLogoRecord.r)
        Me.Height = frmMain.DefInstance.Height

    End Sub

    ''' <summary>
    ''' Produces a new receipt image with a logo tiled down its centre. The receipt is first copied
    ''' onto a 72 DPI canvas, then tiles are drawn with white made transparent and every channel
    ''' scaled by the shade value. The result replaces PictureBox4.Image. Start and spacing come
    ''' from watermarkLogoRecord: s pixels from the top, r × 8 pixels between tiles.
    ''' </summary>
    Private Sub Add_Watermark(ByVal lgoFile As String)
        Dim ImageToWatermark As System.Drawing.Image
        ImageToWatermark = PictureBox4.Image
        Dim WImage As Bitmap
        Dim TempWidth, TempHeight As Integer
        TempWidth = ImageToWatermark.Width
        TempHeight = ImageToWatermark.Height

        'intialize the bitmap
        WImage = New Bitmap(TempWidth, TempHeight)
        WImage.SetResolution(72.0F, 72.0F)

        Dim G As Graphics = Graphics.FromImage(WImage)

        Dim wmImage As System.Drawing.Image
        ' WM.bmp is rewritten on every call. Image.FromFile holds the file open until wmImage is
        ' disposed at the end.
        Call MakeBmpFromLgo(lgoFile, System.Windows.Forms.Application.StartupPath & "\WM.bmp")
        wmImage = Image.FromFile(System.Windows.Forms.Application.StartupPath & "\WM.bmp")


        Dim TempWMWidth As Integer
        Dim TempWMHeight As Integer

        TempWMWidth = wmImage.Width
        TempWMHeight = wmImage.Height


        'Initialize the graphic object
        G.SmoothingMode = SmoothingMode.AntiAlias

        'Draw the original image in Graphic object
        G.DrawImage(ImageToWatermark, New Rectangle(0, 0, TempWidth, TempHeight), 0, 0, TempWidth, TempHeight, GraphicsUnit.Pixel)

        'Convert graphic object to bitmap
        Dim GreyWImage As Bitmap
        GreyWImage = New Bitmap(WImage)
        ' The copy takes the receipt's own resolution so drawing it later keeps the receipt's
        ' size.
        GreyWImage.SetResolution(ImageToWatermark.HorizontalResolution, ImageToWatermark.VerticalResolution)
        Dim G1 As Graphics = Graphics.FromImage(GreyWImage)
        Dim imageAttributes As New ImageAttributes
        Dim colorMap As New ColorMap
        ' Pure white in the watermark becomes fully transparent, so only the logo's marks tint the
        ' receipt.
        colorMap.OldColor = Color.FromArgb(255, 255, 255, 255)
        colorMap.NewColor = Color.FromArgb(0, 0, 0, 0)
        Dim remapTable As ColorMap() = {colorMap}

        imageAttributes.SetRemapTable(remapTable, ColorAdjustType.Bitmap)
        ' Each channel, alpha included, is scaled by the shade the track bar sets, from Dark (0) to
        ' Light (100). At its usual 70 an opaque pixel ends with alpha 76 (255 × 0.3 = 76.5),
        ' which keeps the watermark faint.
        Dim shade As Single = (100 - frmMain.DefInstance.trackbarWMShadeVal.Value) / 100
        Dim colorMatrixElements As Single()() = {New Single() {shade, 0, 0, 0, 0}, New Single() {0, shade, 0, 0, 0}, New Single() {0, 0, shade, 0, 0}, New Single() {0, 0, 0, shade, 0}, New Single() {0, 0, 0, 0, shade}}

        Dim colorMatrix As New ColorMatrix(colorMatrixElements)
        imageAttributes.SetColorMatrix( _
          colorMatrix, _
          ColorMatrixFlag.Default, _
          ColorAdjustType.Bitmap)


        Dim incr As Integer
        Dim n As Integer
        Dim iMMSpace As Integer
        Dim wmx1 As Integer
        Dim wmy1 As Integer
        ' Centred horizontally. A watermark wider than the receipt gives a negative x and is
        ' clipped equally on both sides.
        wmx1 = (TempWidth - TempWMWidth) / 2
        wmy1 = VB6.Format(watermarkLogoRecord.s)

        iMMSpace = VB6.Format(watermarkLogoRecord.r) / 0.125 'determine repeating space in pixels

        ' Integer assignment rounds the quotient, e.g. 1000 / (16 + 100) = 8.6 gives 9. The
        ' inclusive loop then draws 10 tiles, and those past the bottom are clipped.
        n = TempHeight / (iMMSpace + TempWMHeight)
        For incr = 0 To n
            G1.DrawImage(wmImage, New Rectangle(wmx1, wmy1, TempWMWidth, TempWMHeight), 0, 0, TempWMWidth, TempWMHeight, GraphicsUnit.Pixel, imageAttributes)
            wmy1 = wmy1 + TempWMHeight + iMMSpace
        Next incr
        ' The watermarked copy becomes the receipt image that the margin logos later sample.
        ImageToWatermark = GreyWImage
        PictureBox4.Image = ImageToWatermark
        G.Dispose()
        G1.Dispose()
        ' Released so the next reload can write WM.bmp again.
        wmImage.Dispose()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call Save()
    End Sub

    ''' <summary>
    ''' Writes the captured client area as samplereceiptnew.bmp in the folder VB6.GetPath returns,
    ''' replacing any earlier file.
    ''' </summary>
    Private Sub Save()
        Dim bmp As Bitmap = GetFormImage()
        bmp.Save(VB6.GetPath() & "\samplereceiptnew.bmp", System.Drawing.Imaging.ImageFormat.Bmp)

    End Sub
    ''' <summary>
    ''' Copies whatever is currently painted in the form's client area into a new bitmap of the same
    ''' size. The form has to be shown and its content drawn for the capture to hold the preview.
    ''' </summary>
    Private Function GetFormImage() As Bitmap
        Dim startGraphics As Graphics
        Dim destGraphics As Graphics
        Dim destHDC As IntPtr
        Dim startHDC As IntPtr

        ' Create a graphics object using the form.
        startGraphics = Me.CreateGraphics()

        Dim bmpPreview As New Bitmap(Me.ClientSize.Width, _
                                     Me.ClientSize.Height, _
                                     startGraphics)

        ' Get the handle to the device context associated with the graphics context of the
        ' bitmap.
        destGraphics = Graphics.FromImage(bmpPreview)
        ' Both device contexts are held only for the BitBlt. Each Graphics object cannot be used
        ' again until its handle is released below.
        destHDC = destGraphics.GetHdc()

        ' Get the handle to the device context associated with the graphics
        ' context (form). 
        startHDC = startGraphics.GetHdc()

        ' Copy  from the graphics context into the bitmap.
        BitBlt(destHDC, 0, 0, Me.ClientSize.Width, _
               Me.ClientSize.Height, startHDC, 0, 0, SRCCOPY)

        ' Release the device contexts for reuse by other
        ' applications.
        startGraphics.ReleaseHdc(startHDC)
        destGraphics.ReleaseHdc(destHDC)

        Return bmpPreview
    End Function


    ''' <summary>
    ''' Writes a text script of printer commands naming the given graphic and hands it to
    ''' SendFileToPrinter. The script file is recreated each call, since CreateTextFile overwrites.
    ''' On Error covers every step, SendFileToPrinter included, so any failure ends in the single
    ''' message box.
    ''' </summary>
    Public Sub Print(ByRef mGraphicToPrint As String)

        On Error GoTo ErrHandler
        Dim fs As Object
        Dim a As TextStream
        Dim path As String = VB6.GetPath() & "\samplereceipt.txt"

        fs = CreateObject("Scripting.FileSystemObject")
        a = fs.CreateTextFile(path, True)
        a.WriteLine("[HEX] 1B 40") 'Initialization of printer
        a.WriteLine("[UTILITY] RESP CLEAR")
        a.WriteLine("[UTILITY] STAT CLEAR")
        ' The caller's string is written as-is after the BMP command.
        a.WriteLine("[BMP] 94 " & mGraphicToPrint)
        a.WriteLine("[DELAY] 10")
        a.WriteLine("[HEX] 1D 2F 00")   'Cut and Partial Cut
        a.WriteLine("[HEX] 1B 4A FF 19")
        a.Close()

        Call SendFileToPrinter(path)

        Exit Sub

ErrHandler:
        MsgBox("There was an error creating the sample print file.", 48, "")
        Exit Sub

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Converts the file at bmpPath into samplereceiptnew.lgo in the startup folder. The bitmap
    ''' argument serves only for the width check: anything wider than 576 pixels is rejected before
    ''' the library is called. A nonzero return from SaveBMPAsLogo is reported as an error number.
    ''' </summary>
    Private Sub convertToLogo(ByRef bmp As Bitmap, ByRef bmpPath As String)
        Dim ErrorMessage As String
        If bmp.Width > 576 Then
            ErrorMessage = "The bitmap is too wide."
        Else
            Dim iReturn As Long
            iReturn = 0
            iReturn = SaveBMPAsLogo(bmpPath, System.Windows.Forms.Application.StartupPath & "\samplereceiptnew.lgo", 1)
            If iReturn Then
                ErrorMessage = "Error #" & Str(iReturn) & " saving the BMP file as a logo (*.LGO) file."
                MsgBox(ErrorMessage)
            End If
        End If

        MsgBox(ErrorMessage)
    End Sub

End Class
