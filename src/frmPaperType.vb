' Lets the user pick a paper type from option buttons, and each button writes its code straight
' into the shared gintPaperType value. The Load handler reads that value to preselect a button and
' keeps a copy so Cancel can put it back. Save only closes, keeping whatever the buttons already
' wrote. A shared default instance, created on demand, carries an IsInitializing flag that makes
' the mono button ignore its first CheckedChanged, and each close sets the flag back to True.
Option Strict Off
Option Explicit On
Friend Class frmPaperType
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The constructor registers itself here when DefInstance is building it, or when this form's
    ''' type declares the assembly entry point.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmPaperType
    Private Shared m_InitializingDefInstance As Boolean

	''' <summary>
	''' Paper type captured at load, written back by Cancel.
	''' </summary>
	Private mintPType As Byte

    Private m_IsInitializing As Boolean = True

    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    ' EntryPoint can be Nothing, so a failure here is swallowed and no default
                    ' instance is recorded.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        InitializeComponent()
    End Sub

    Public Shared Property DefInstance() As frmPaperType
        Get
            ' A disposed form cannot be shown again, so a fresh one replaces it.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmPaperType()
                m_InitializingDefInstance = False
            End If
            Return m_vb6FormDefInstance
        End Get
        Set(ByVal value As frmPaperType)
            m_vb6FormDefInstance = value
        End Set
    End Property

    Public Property IsInitializing() As Boolean
        Get
            Return m_IsInitializing
        End Get
        Set(ByVal value As Boolean)
            m_IsInitializing = value
        End Set
    End Property

	Private Sub btnPTCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnPTCancel.Click
		' The option handlers have already overwritten gintPaperType while the form was open, so
		' this undoes them.
		gintPaperType = mintPType
		Me.Close()
		' Re-arms the flag for the next opening.
		DefInstance.IsInitializing = True
	End Sub
	
	Private Sub btnPTSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnPTSave.Click

		On Error GoTo PageERR
		Me.Close()
		DefInstance.IsInitializing = True
		Exit Sub
		
PageERR: 
		MsgBox("Error Saving Paper Type: " & Str(Err.Number) & ": " & Err.Description)
		Me.Close()
	End Sub
	
	Private Sub frmPaperType_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		On Error GoTo PageERR
		
		mintPType = gintPaperType
		' Codes 0, 1, 4, 5 and 250 each check one button; any other code leaves none checked.
		Select Case mintPType
			
			Case 0
				optPTMono.Checked = True
				
			Case 1
				optPTType1.Checked = True
				
			Case 4
				optPTType4.Checked = True
				
			Case 5
				optPTType5.Checked = True
				
			Case 250
				optPTNoC.Checked = True
				
			Case Else
				MsgBox("Unknown Paper Type")
				
		End Select
		Exit Sub
		
PageERR: 
		MsgBox("Error Loading Paper Type Initial Values: " & Str(Err.Number) & ": " & Err.Description)
		
	End Sub
	
	Private Sub optPTMono_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optPTMono.CheckedChanged

        ' Load checking this button raises CheckedChanged. With the flag True, that first event
        ' only clears the flag, and gintPaperType keeps its loaded value.
        If DefInstance.IsInitializing Then
            DefInstance.IsInitializing = False
            Return
        End If

		' CheckedChanged also fires on unchecking, so only the checked state stores a code.
		If eventSender.Checked Then gintPaperType = 0
	End Sub
	
	Private Sub optPTNoC_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optPTNoC.CheckedChanged
		If eventSender.Checked Then gintPaperType = 250
	End Sub
	
	Private Sub optPTType1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optPTType1.CheckedChanged
		If eventSender.Checked Then gintPaperType = 1
	End Sub
	
	Private Sub optPTType4_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optPTType4.CheckedChanged
		If eventSender.Checked Then gintPaperType = 4
	End Sub
	
	Private Sub optPTType5_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optPTType5.CheckedChanged
		If eventSender.Checked Then gintPaperType = 5
	End Sub

End Class
