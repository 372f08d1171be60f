' Stand-in for the POS download utility (posdl.exe / posdlpc.exe), the program that sends a
' download script to the receipt printer. The printer is a device that is not here, so what the
' script would send goes to a file instead: the one PRINTER names in cfgDLall.txt, or the PDA file
' when the script is prepared for a PDA. The utility reads what ConfigurePosDL stored in the
' registry (POSDLFile, POSDLID, POSDLMode, POSDLComm, StatusFile, POSDLPda), shows a window titled
' posdl, checks the script and every file it names, and writes the status file, whose last line
' is "Download Ok" only when all of that worked. In manual mode it stays open until it is closed.
Option Strict On
Option Explicit On
Imports System.Collections.Generic
Imports System.Drawing
Imports System.IO
Imports System.Windows.Forms
Imports Microsoft.Win32

Public Module PosDl

    Public Sub Main()
        Application.Run(New DownloadWindow())
    End Sub

End Module

Public Class DownloadWindow
    Inherits Form

    Private ReadOnly mLog As New TextBox()
    Private ReadOnly mSettings As RegistryKey = Registry.LocalMachine.OpenSubKey("Software\NORNENIA\EasyR\Utility")

    Public Sub New()
        Text = "posdl"
        ClientSize = New Size(420, 260)
        mLog.Multiline = True
        mLog.ReadOnly = True
        mLog.ScrollBars = ScrollBars.Vertical
        mLog.Dock = DockStyle.Fill
        Controls.Add(mLog)
        If Setting("POSDLMode").Contains("MINIMIZE") Then WindowState = FormWindowState.Minimized
    End Sub

    Private Function Setting(ByVal name As String) As String
        If mSettings Is Nothing Then Return ""
        Return CStr(mSettings.GetValue(name, ""))
    End Function

    Private Sub Report(ByVal line As String)
        mLog.AppendText(line & Environment.NewLine)
    End Sub

    Protected Overrides Sub OnShown(ByVal e As EventArgs)
        MyBase.OnShown(e)
        Report(Setting("POSDLID") & "  " & Setting("POSDLComm"))
        If Setting("POSDLMode").StartsWith("MODE, MANUAL") Then
            Report("Manual mode: close this window when done.")
            Return
        End If
        Dim status As New List(Of String)
        Download(status)
        If Setting("StatusFile") <> "NONE" Then File.WriteAllLines(Setting("StatusFile"), status.ToArray())
        Close()
    End Sub

    ''' <summary>
    ''' Sends the script POSDLFile names to the printer file, after checking every line of it.
    ''' </summary>
    Private Sub Download(ByVal status As List(Of String))
        Dim script As String = Setting("POSDLFile")
        Dim errors As New List(Of String)
        Dim sent As New List(Of String)
        status.Add("posdl " & Setting("POSDLID") & ": " & script)

        Dim target As String = PrinterFile()
        If Setting("POSDLID") = "ID_PDA_PREP" Then target = Setting("POSDLPda")
        If target = "" Then errors.Add("no printer file in " & ConfigFile())
        If Not File.Exists(script) Then
            errors.Add("script not found: " & script)
        Else
            Dim lines As String() = File.ReadAllLines(script)
            For n As Integer = 0 To lines.Length - 1
                Dim problem As String = SendLine(lines(n), sent)
                If problem IsNot Nothing Then errors.Add("line " & (n + 1) & ": " & problem)
            Next
        End If

        If errors.Count = 0 Then
            sent.Insert(0, "' " & Setting("POSDLID") & " on " & Setting("POSDLComm"))
            File.WriteAllLines(target, sent.ToArray())
            status.Add(sent.Count - 1 & " lines sent to " & target)
            status.Add("Download Ok")
        Else
            status.AddRange(errors)
            status.Add("Download failed: " & errors(0))
        End If
        For Each line As String In status
            Report(line)
        Next
    End Sub

    ''' <summary>
    ''' Adds what one script line sends to sent, and returns what is wrong with it, or Nothing.
    ''' Comments, messages and the utility's own directives send nothing.
    ''' </summary>
    Private Function SendLine(ByVal line As String, ByVal sent As List(Of String)) As String
        Dim trimmed As String = line.Trim()
        If Not trimmed.StartsWith("[") OrElse trimmed.IndexOf("]"c) < 0 Then Return Nothing
        Dim tag As String = trimmed.Substring(0, trimmed.IndexOf("]"c) + 1).ToUpperInvariant()
        Dim rest As String = trimmed.Substring(tag.Length).Trim()
        Select Case tag
            Case "[MESSAGE]"
                Report(rest)
            Case "[HEX]"
                For Each token As String In rest.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
                    Dim value As Integer
                    If token.Length > 2 OrElse Not Integer.TryParse(token, Globalization.NumberStyles.HexNumber, Nothing, value) Then
                        Return "not a hex byte: " & token
                    End If
                Next
                sent.Add(trimmed)
            Case "[TEXT]", "[QUOTE]"
                sent.Add(trimmed)
            Case "[LOGO]", "[BMP]", "[FILE]"
                Dim file As String = rest
                If tag <> "[FILE]" Then
                    Dim parts As String() = rest.Split(New Char() {" "c, ControlChars.Tab}, 2, StringSplitOptions.RemoveEmptyEntries)
                    If parts.Length < 2 Then Return "no file named: " & trimmed
                    file = parts(1).Trim()
                End If
                If Not IO.File.Exists(file) Then Return "file not found: " & file
                sent.Add(trimmed & "  (" & New FileInfo(file).Length & " bytes)")
        End Select
        Return Nothing
    End Function

    Private Function ConfigFile() As String
        Return Path.Combine(Path.GetDirectoryName(GetType(PosDl).Assembly.Location), "cfgDLall.txt")
    End Function

    ''' <summary>The file that stands for the printer: PRINTER in the configuration file.</summary>
    Private Function PrinterFile() As String
        If Not File.Exists(ConfigFile()) Then Return ""
        For Each line As String In File.ReadAllLines(ConfigFile())
            If line.StartsWith("PRINTER ") Then
                Return Path.Combine(Path.GetDirectoryName(ConfigFile()), line.Substring(8).Trim())
            End If
        Next
        Return ""
    End Function

End Class
