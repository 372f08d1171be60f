' Stand-in for the MSComDlg CommonDialog ActiveX control (AxMSComDlg.AxCommonDialog), built over
' the Windows Forms file dialogs. Only the members this program calls.
Option Strict Off
Option Explicit On
Imports System.ComponentModel
Imports System.IO
Imports System.Windows.Forms

Namespace Global.AxMSComDlg

    Public Class AxCommonDialog
        Inherits Control
        Implements ISupportInitialize

        ''' <summary>The error number VB6 raises when the user cancels with CancelError set.</summary>
        Public Const cdlCancel As Integer = 32755

        Public Property OcxState As AxHost.State
        Public Property InitDir As String = ""
        Public Property DialogTitle As String = ""
        Public Property DefaultExt As String = ""
        Public Property FileName As String = ""
        Public Property Filter As String = ""
        ''' <summary>
        ''' Flags is stored but RunDialog never reads it, so options the real control takes from
        ''' Flags, such as the overwrite prompt, have no effect in this stub.
        ''' </summary>
        Public Property Flags As Integer
        Public Property CancelError As Boolean

        Public Sub New()
            Visible = False
        End Sub

        Public ReadOnly Property FileTitle As String
            Get
                Return Path.GetFileName(FileName)
            End Get
        End Property

        Public Sub ShowOpen()
            Using dlg As New OpenFileDialog
                RunDialog(dlg)
            End Using
        End Sub

        Public Sub ShowSave()
            Using dlg As New SaveFileDialog
                RunDialog(dlg)
            End Using
        End Sub

        Private Sub RunDialog(ByVal dlg As FileDialog)
            dlg.InitialDirectory = InitDir
            dlg.Title = DialogTitle
            dlg.DefaultExt = DefaultExt
            dlg.FileName = FileName
            dlg.Filter = Filter
            If dlg.ShowDialog() = DialogResult.OK Then
                FileName = dlg.FileName
            ElseIf CancelError Then
                Err.Raise(cdlCancel, "CommonDialog", "Cancel was selected.")
            End If
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

    End Class

End Namespace
