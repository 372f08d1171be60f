Option Strict Off
Option Explicit On

''' <summary>
''' A communication settings dialog that stores the port, baud rate and protocol combo box text
''' under one registry key for the current user.
''' </summary>
Friend Class frmComm
	Inherits System.Windows.Forms.Form
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmComm
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmComm
		Get
			' A new form is built when none exists or the last one was disposed after closing, and
			' the flag is raised only while its constructor runs.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmComm()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region

	''' <summary>
	''' Closes without storing anything; the registry keeps the values InitializeCommParams read.
	''' </summary>
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub

	''' <summary>
	''' Stores the choices as the text InitializeCommParams reads back, where ConfigurePosDL builds
	''' POSDLComm from them.
	''' </summary>
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		' Or, unlike OrElse, evaluates all three calls, so every value is written even when an
		' earlier write fails, and one message covers any failure.
		If Not modRegistry.SaveRegSettingOk((mnRegPrimaryKey.HKEY_CURRENT_USER), "NORNENIA\EasyR\Communication", "Port", cboPort.Text) _
		  Or Not modRegistry.SaveRegSettingOk((mnRegPrimaryKey.HKEY_CURRENT_USER), "NORNENIA\EasyR\Communication", "BaudRate", cboBaud.Text) _
		  Or Not modRegistry.SaveRegSettingOk((mnRegPrimaryKey.HKEY_CURRENT_USER), "NORNENIA\EasyR\Communication", "Protocol", cboProtocol.Text) Then
			MsgBox("Unable to save communication settings in registry")
		End If
		' The dialog closes whether or not the writes succeeded.
		Me.Close()
	End Sub

End Class
