' Stand-in for LogoEZ, the Bitmap Conversion Tool, another program the Tools menu starts. It
' turns a bitmap the user picks into a logo (LGO) file: a 2-byte little-endian width in dots, a
' 2-byte height, then one row of ceil(width / 8) bytes per dot line, most significant bit
' leftmost, 1 = black (a pixel darker than middle grey). It keeps the last folder in its settings
' section, NORNENIA\EasyL\Utility.
Option Strict On
Option Explicit On
Imports System.Drawing
Imports System.IO
Imports System.Windows.Forms
Imports Microsoft.Win32

Public Module LogoEZ

    Private Const Settings As String = "Software\NORNENIA\EasyL\Utility"

    Public Sub Main()
        Dim window As New Form()
        Dim convert As New Button()
        Dim result As New Label()
        window.Text = "LogoEZ"
        window.ClientSize = New Size(360, 110)
        convert.Text = "Convert a bitmap..."
        convert.SetBounds(12, 12, 160, 30)
        result.SetBounds(12, 52, 336, 50)
        AddHandler convert.Click, Sub() result.Text = PickAndConvert()
        window.Controls.Add(convert)
        window.Controls.Add(result)
        Application.Run(window)
    End Sub

    ''' <summary>Asks for a bitmap and the logo file to make of it; returns what was done.</summary>
    Private Function PickAndConvert() As String
        Using key As RegistryKey = Registry.LocalMachine.CreateSubKey(Settings),
              pick As New OpenFileDialog(), save As New SaveFileDialog()
            pick.Title = "Choose a bitmap"
            pick.Filter = "Bitmap (*.bmp)|*.bmp|All Files (*.*)|*.*"
            pick.InitialDirectory = CStr(key.GetValue("BmpDir", ""))
            If pick.ShowDialog() <> DialogResult.OK Then Return ""
            key.SetValue("BmpDir", Path.GetDirectoryName(pick.FileName))
            save.Title = "Save the logo"
            save.Filter = "LGO file (*.lgo)|*.lgo"
            save.InitialDirectory = Path.GetDirectoryName(pick.FileName)
            save.FileName = Path.ChangeExtension(Path.GetFileName(pick.FileName), ".lgo")
            If save.ShowDialog() <> DialogResult.OK Then Return ""
            Try
                Dim dots As Size = ConvertToLogo(pick.FileName, save.FileName)
                Return "Saved " & save.FileName & " (" & dots.Width & " x " & dots.Height & " dots)"
            Catch ex As Exception
                Return "Cannot convert " & pick.FileName & ": " & ex.Message
            End Try
        End Using
    End Function

    ''' <summary>Writes bmpFile as the logo file lgoFile and returns its size in dots.</summary>
    Public Function ConvertToLogo(ByVal bmpFile As String, ByVal lgoFile As String) As Size
        Using picture As New Bitmap(bmpFile), output As New BinaryWriter(File.Create(lgoFile))
            output.Write(CUShort(picture.Width))
            output.Write(CUShort(picture.Height))
            For y As Integer = 0 To picture.Height - 1
                For column As Integer = 0 To (picture.Width + 7) \ 8 - 1
                    Dim bits As Integer = 0
                    For bit As Integer = 0 To 7
                        Dim x As Integer = column * 8 + bit
                        If x < picture.Width AndAlso picture.GetPixel(x, y).GetBrightness() < 0.5 Then bits = bits Or (&H80 >> bit)
                    Next
                    output.Write(CByte(bits))
                Next
            Next
            Return picture.Size
        End Using
    End Function

End Module
