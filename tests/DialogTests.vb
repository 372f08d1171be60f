Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Linq
Imports System.Windows.Forms
Imports Xunit

''' <summary>Tools > Comm. Settings (frmComm) and the Date/Time format window (frmDateTimeFormat).</summary>
Public Class DialogTests

    ''' <summary>
    ''' Opens Comm. Settings through the menu. When the dialog appears, its port, baud and protocol
    ''' texts are recorded before answer changes them. A later call therefore shows what the earlier
    ''' OK stored.
    ''' </summary>
    Private Shared Function CommSettings(ByVal main As frmMain, ByVal answer As Action(Of frmComm)) As String()
        Dim shown As String() = Nothing
        ProgramHost.Run(Sub() main.mnuToolsCommSettings_Click(Nothing, Nothing),
                        Sub(dialog)
                            Dim comm As frmComm = CType(dialog, frmComm)
                            shown = {comm.cboPort.Text, comm.cboBaud.Text, comm.cboProtocol.Text}
                            answer(comm)
                        End Sub)
        Return shown
    End Function

    <Fact>
    Public Sub CommSettingsChosenWithOKReachTheDownloadCommStringAndShowAgain()
        Dim main As frmMain = ProgramHost.Main()
        CommSettings(main, Sub(comm)
                               ' The indices used are 2, 4 and 1. A later open must show them as
                               ' COM3, 9600 and XON/XOFF.
                               comm.cboPort.SelectedIndex = 2
                               comm.cboBaud.SelectedIndex = 4
                               comm.cboProtocol.SelectedIndex = 1
                               ProgramHost.Click(comm, "OK")
                           End Sub)

        ' Cancel keeps what OK stored
        Dim shown As String() = CommSettings(main, Sub(comm)
                                                       ' The port changes to index 7 but is cancelled, so
                                                       ' the recorded texts still come from the first OK.
                                                       comm.cboPort.SelectedIndex = 7
                                                       ProgramHost.Click(comm, "Cancel")
                                                   End Sub)
        Assert.Equal({"COM3", "9600", "XON/XOFF"}, shown)
        ' Job 1 copies the stored settings into POSDLComm, with ON placed between port and baud.
        Assert.True(ProgramHost.Run(Function() ConfigurePosDL(1, "test.axi")))
        Assert.Equal("COM3, ON, 9600, XON/XOFF", GetRegSetting(1, "NORNENIA\EasyR\Utility", "POSDLComm"))
    End Sub

    ''' <summary>
    ''' Writes every scan definition into memory through writeScansAndTests. Splitting on both CRLF
    ''' and LF leaves no trailing CR, and only the [TEXT] lines are kept, in write order.
    ''' </summary>
    Private Shared Function DateTimeScanLines() As String()
        Dim buffer As New MemoryStream
        Dim writer As New StreamWriter(buffer)
        writeScansAndTests(writer)
        writer.Flush()
        Return System.Text.Encoding.UTF8.GetString(buffer.ToArray()).Split({vbCrLf, vbLf}, StringSplitOptions.None).Where(Function(l) l.StartsWith("[TEXT] ")).ToArray()
    End Function

    <Fact>
    Public Sub DateTimeChoiceChangesTheScanAndAScanReadBackSelectsItsButtons()
        Dim main As frmMain = ProgramHost.Main()
        ' The Time/Date group on TabPage11 must be enabled before its format button opens the
        ' window.
        ProgramHost.Run(Sub()
                            main.TabControl2.SelectedIndex = 1
                            main.SSTab1.SelectedTab = main._SSTab1_TabPage11
                            main.chkFCGEnableGrp_TimeDate.Checked = True
                        End Sub)
        ProgramHost.Run(Sub()
                            main.btnFCGDateTimeFmt.PerformClick()
                        End Sub)
        ' The scans are captured before any choice changes, so the comparison below shows that the
        ' window's choices reach the output.
        Dim before As String() = ProgramHost.Run(Function() DateTimeScanLines())
        ProgramHost.Run(Sub()
                            formDateTimeFormat.rbTimeFormat7.Checked = True
                            formDateTimeFormat.rbDTP_NotOnSameLine.Checked = True
                            formDateTimeFormat.tbDTF_IgnoreTimeCharacters.Text = "2"
                            ' Closing the window is what applies the choices. The first [TEXT]
                            ' line must then be the time scan, with 2 ignored characters, and the
                            ' format must be marked unsaved.
                            formDateTimeFormat.Close()
                        End Sub)
        Dim after As String() = ProgramHost.Run(Function() DateTimeScanLines())

        Assert.NotEqual(before, after)
        Assert.Equal("[TEXT] 2K""TIME:""*H"":""2m[NP]", after(0))
        Assert.True(main.mbNotSaved)

        ' a date-first scan read from a file selects its buttons in the window, which opens again
        ProgramHost.Run(Sub() readScans("[TEXT] 3K""Date:""2M""/""2D""/""2Y*h"":""2mA""M""[NP]"))
        ProgramHost.Run(Sub() main.btnFCGDateTimeFmt.PerformClick())
        Assert.True(ProgramHost.Run(Function() formDateTimeFormat.Visible AndAlso formDateTimeFormat.rbDateFormat3.Checked AndAlso formDateTimeFormat.rbTimeFormat4.Checked AndAlso formDateTimeFormat.rbDTP_SameLine_DateFirst.Checked))
        Assert.Equal("3", ProgramHost.Run(Function() formDateTimeFormat.tbDTF_IgnoreDateCharacters.Text))
        ProgramHost.Run(Sub() formDateTimeFormat.Close())
    End Sub

End Class
