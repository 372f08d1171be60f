Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Linq
Imports System.Windows.Forms
Imports Xunit

Public Class StartTests

    <Fact>
    Public Sub TheProgramStartsToItsMainWindowAndReceiptPreview()
        ' Restart with no arguments ends any running program first, so this test sees a fresh
        ' start whatever ran before.
        Dim main As frmMain = ProgramHost.Restart()

        ' Each Run reads the form on the program's thread, where its controls belong.
        Assert.True(ProgramHost.Run(Function() main.Visible AndAlso main.TabControl1.TabPages.Count = 2))
        Assert.Equal("ReceiptWare", ProgramHost.Run(Function() main.Text))
        Assert.True(ProgramHost.Run(Function() frmReceiptPreview.DefInstance.Visible AndAlso frmReceiptPreview.DefInstance.PictureBox4.Image IsNot Nothing))
        ' the splash has handed over, and no message box is open
        Assert.False(ProgramHost.Run(Function() frmNewSplash.DefInstance.Visible))
        ' MessageText gives text only for message boxes, so any open one fails this.
        Assert.DoesNotContain(ProgramHost.OpenForms(), Function(f) ProgramHost.MessageText(f) IsNot Nothing)
    End Sub

    <Fact>
    Public Sub AFormatFileGivenAsTheArgumentIsOpenedAtStart()
        ' Main starts the program only if it is not running, so the earlier test's window is
        ' reused.
        Dim main As frmMain = ProgramHost.Main()
        Dim folder As String = NewFolder()
        ' A 40 by 8 logo has rows of 5 bytes, so the file holds 4 + 40 = 44 bytes.
        Dim axi As String = Path.Combine(folder, "shop.axi"), logo As String = MakeLogo(folder, "top.lgo", 40, 8)
        ' ChooseFile answers a message box shown first with its first button, then names the file.
        ProgramHost.Run(Sub() main.mnuFileNew_Click(Nothing, Nothing), ProgramHost.ChooseFile(Path.Combine(folder, "before.axi")))
        ProgramHost.Run(Sub()
                            main.chkTL.CheckState = CheckState.Checked : main.tbTLFile.Text = logo
                        End Sub)
        ProgramHost.Run(Sub() main.mnuFileSaveAs_Click(Nothing, Nothing), ProgramHost.ChooseFile(axi))
        Try
            ' Restart makes the command line "ReceiptWare.exe" followed by this path.
            main = ProgramHost.Restart(axi)

            Assert.Equal("ReceiptWare [" & axi & "]", ProgramHost.Run(Function() main.Text))
            Assert.Equal(logo, ProgramHost.Run(Function() main.tbTLFile.Text))
            Assert.True(ProgramHost.Run(Function() main.chkTL.Checked))
        Finally
            ' the tests after this one start the program with no argument
            ProgramHost.Restart()
        End Try
    End Sub

End Class
