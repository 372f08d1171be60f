Option Strict Off
Option Explicit On
Imports System.Linq
Imports Xunit

Public Class StartTests

    <Fact>
    Public Sub TheProgramStartsToItsMainWindowAndReceiptPreview()
        Dim main As frmMain = ProgramHost.Restart()

        Assert.True(ProgramHost.Run(Function() main.Visible AndAlso main.TabControl1.TabPages.Count = 2))
        Assert.True(ProgramHost.Run(Function() frmReceiptPreview.DefInstance.Visible AndAlso frmReceiptPreview.DefInstance.PictureBox4.Image IsNot Nothing))
        ' the splash has handed over, and no message box is open
        Assert.False(ProgramHost.Run(Function() frmNewSplash.DefInstance.Visible))
        Assert.DoesNotContain(ProgramHost.OpenForms(), Function(f) ProgramHost.MessageText(f) IsNot Nothing)
    End Sub

End Class
