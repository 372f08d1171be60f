' Lets the user edit the print speed of the cgItem entry chosen by frmMain's index text box. Load
' clamps the stored speed into the 21 to 100 track bar range, showing 0 or anything above 100 as
' 100. OK writes the value back, and Cancel closes without saving.
Option Strict Off
Option Explicit On

Friend Class frmCGOptions
	Inherits System.Windows.Forms.Form
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmCGOptions
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmCGOptions
		Get
			' Creates a new shared instance when there is none or the old one was disposed, so
			' callers never get a closed form.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmCGOptions()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region 
	
	
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()

    End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        ' Full speed is stored as 0, the value Load maps back to 100; for example, slider 100
        ' saves 0 and slider 60 saves 60.
        If Me.trackBarCGSpeed.Value = 100 Then
            cgItem(CInt(Val(frmMain.DefInstance.tbCGIndex.Text))).printSpeed = 0
        Else
            cgItem(CInt(Val(frmMain.DefInstance.tbCGIndex.Text))).printSpeed = CShort(Me.trackBarCGSpeed.Value)
        End If
        Me.Close()


    End Sub
	
	
	Private Sub frmCGOptions_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        'Put limits on speed value here : gui manipulates from 21% to 100%

        If Me.trackBarCGSpeed.Maximum <= 21 Then Me.trackBarCGSpeed.Maximum = 22

        Me.trackBarCGSpeed.Minimum = 21
        Me.trackBarCGSpeed.Maximum = 100

        ' For example, a stored speed of 0 or 150 shows as 100, 10 shows as 21, and 50 shows as
        ' 50.
        If cgItem(CInt(Val(frmMain.DefInstance.tbCGIndex.Text))).printSpeed = 0 Or cgItem(CInt(Val(frmMain.DefInstance.tbCGIndex.Text))).printSpeed > 100 Then
            Me.trackBarCGSpeed.Value = 100
        ElseIf cgItem(CInt(Val(frmMain.DefInstance.tbCGIndex.Text))).printSpeed < 21 Then
            Me.trackBarCGSpeed.Value = 21
        Else
            Me.trackBarCGSpeed.Value = cgItem(CInt(Val(frmMain.DefInstance.tbCGIndex.Text))).printSpeed


        End If

    End Sub
	
End Class
