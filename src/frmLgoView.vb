Option Strict Off
Option Explicit On
Friend Class frmLgoView
	Inherits System.Windows.Forms.Form
#Region "Upgrade Support "
	''' <summary>
	''' A shared default instance, reached through DefInstance.
	''' </summary>
	Private Shared m_vb6FormDefInstance As frmLgoView
	Private Shared m_InitializingDefInstance As Boolean
	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try 
					'For the start-up form, the first instance created is the default instance.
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
	
	Public Shared Property DefInstance() As frmLgoView
		Get
			' A closed (disposed) window is replaced by a fresh one on the next access.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				' This flag makes the constructor adopt the new form as the default instance.
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmLgoView
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
End Class
