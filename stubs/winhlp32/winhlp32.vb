' Stand-in for winhlp32, the Windows Help viewer that Help > Help Contents starts with the help
' file. It shows the file it is given, or says that the file cannot be found.
Option Strict On
Option Explicit On
Imports System.Drawing
Imports System.IO
Imports System.Windows.Forms

Public Module WinHelp

    Public Sub Main(ByVal args As String())
        Dim file As String = String.Join(" ", args)
        Dim window As New Form()
        Dim page As New TextBox()
        window.Text = "Windows Help"
        window.ClientSize = New Size(480, 320)
        page.Multiline = True
        page.ReadOnly = True
        page.ScrollBars = ScrollBars.Both
        page.Dock = DockStyle.Fill
        If IO.File.Exists(file) Then
            window.Text = Path.GetFileName(file) & " - Windows Help"
            page.Text = IO.File.ReadAllText(file)
        Else
            page.Text = "Cannot find the help file " & file & "."
        End If
        window.Controls.Add(page)
        Application.Run(window)
    End Sub

End Module
