Option Strict Off
Option Explicit On
Imports System.IO

''' <summary>Files the tests make: folders and small logo files.</summary>
Friend Module TestFiles

    Friend Function NewFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "rw-test-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>
    ''' Writes a logo (LGO) file: 2-byte little-endian width and height in dots, then rows of
    ''' ceil(width / 8) bytes, most significant bit leftmost, 1 = black. The left half is black.
    ''' </summary>
    Friend Function MakeLogo(ByVal folder As String, ByVal name As String, ByVal width As Integer, ByVal height As Integer) As String
        Dim file As String = Path.Combine(folder, name)
        Dim rowBytes As Integer = (width + 7) \ 8
        Using w As New BinaryWriter(System.IO.File.Create(file))
            w.Write(CUShort(width))
            w.Write(CUShort(height))
            For y As Integer = 0 To height - 1
                For b As Integer = 0 To rowBytes - 1
                    Dim value As Integer = 0
                    For bit As Integer = 0 To 7
                        If b * 8 + bit < width \ 2 Then value = value Or (&H80 >> bit)
                    Next
                    w.Write(CByte(value))
                Next
            Next
        End Using
        Return file
    End Function

    ''' <summary>What the download utility stand-in last sent to its printer file.</summary>
    Friend Function PrinterOutput() As String
        Return File.ReadAllText(Path.Combine(ProgramHost.ProgramFolder, "printer.out"))
    End Function

    ''' <summary>The status file of the last download.</summary>
    Friend Function StatusLines() As String()
        Return File.ReadAllLines(Path.Combine(ProgramHost.ProgramFolder, "ReceiptWare_DL_Stat.txt"))
    End Function

End Module
