' Startup splash form. On load it closes if the software has expired. Otherwise it shows the
' version, lays out its labels and OK button over the main picture, shows one of four overlay
' pictures chosen by the financial and demo flags, and starts a timer. Clicking the button or any
' picture, or pressing a key, shows the main form and hides this one. The timer does the same only
' while the OK button is hidden. Both forms are reached through their shared DefInstance
' properties, so each acts as a single reusable instance.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility.VB6.Support

Friend Class frmNewSplash
	Inherits System.Windows.Forms.Form
    <STAThread()> _
    Shared Sub Main()
        Application.Run(New frmNewSplash)
    End Sub
#Region "Upgrade Support "
    ''' <summary>
    ''' Cached default instance returned by DefInstance.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmNewSplash
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmNewSplash
		Get
			' A disposed form cannot be shown again, so a closed splash is replaced by a fresh one
			' rather than reused.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				' True only while the constructor runs inside this getter.
				m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmNewSplash
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmNewSplash)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region 
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
        frmMain.DefInstance.Show()
        frmNewSplash.DefInstance.Hide()
	End Sub
	
	Private Sub frmNewSplash_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Any key dismisses the splash. KeyAscii is zero only for a null character, which is then
        ' marked handled.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        frmMain.DefInstance.Show()
        frmNewSplash.DefInstance.Hide()
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
	End Sub
	
	Private Sub frmNewSplash_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		If SoftwareHasExpired Then
			' Exit Sub stops a closing form from having its layout done or its timer started.
			Me.Close()
			Exit Sub
		End If
		
		Me.lblVersion.Text = "Version " & version
        Dim ARoot As Short = 1
        Dim SerialNumberStr As String = GetRegSetting(ARoot, "NORNENIA\EasyR\User_Code", "")
        ' One particular stored value is shown as an all-zero serial instead of its literal text.
        If SerialNumberStr = "F9z" Then
            Me.lblSerialNumber.Text = "Serial No. 000000000000"
        Else
            Me.lblSerialNumber.Text = "Serial No. " & SerialNumberStr
        End If
        ' The serial label is filled in but always hidden here.
        Me.lblSerialNumber.Visible = False

        Dim strAppTitle As String

		strAppTitle = System.Windows.Forms.Application.StartupPath

		' The form takes the picture's size, so the picture is the whole visible splash.
		frmNewSplash.DefInstance.Width = PictureBox1.Width
        frmNewSplash.DefInstance.Height = PictureBox1.Height

		' Converting to twips lets fixed twip offsets be added. 200 twips is about 13 pixels at 15
		' twips per pixel.
		lblVersion.Top = TwipsToPixelsY(PixelsToTwipsY(PictureBox1.Top) + 200)
        lblSerialNumber.Top = TwipsToPixelsY(PixelsToTwipsY(PictureBox1.Top) + PixelsToTwipsY(lblVersion.Height) + 200)

		' Puts the button 100 twips inside the picture's bottom-right corner. With a
		' 400-pixel-high picture at top 0 and a 25-pixel button, that is 6000 − 375 − 100 = 5525
		' twips, about 368 pixels.
		cmdOK.Top = TwipsToPixelsY(PixelsToTwipsY(PictureBox1.Top) + PixelsToTwipsY(PictureBox1.Height) - PixelsToTwipsY(cmdOK.Height) - 100)
        lblVersion.Left = TwipsToPixelsX(4500)
        lblSerialNumber.Left = TwipsToPixelsX(4500)
        cmdOK.Left = TwipsToPixelsX(PixelsToTwipsX(PictureBox1.Left) + PixelsToTwipsX(PictureBox1.Width) - PixelsToTwipsX(cmdOK.Width) - 100)


		' The two flags select exactly one of four overlays, each stretched to fill the main
		' picture's area.
		If financial_version Then
            If demo_version Then
                Me.picboxFinDemo.Enabled = True
                Me.picboxFinDemo.Visible = True
                Me.picboxFinDemo.Width = Me.PictureBox1.Width
                Me.picboxFinDemo.Height = Me.PictureBox1.Height
                Me.picboxFinDemo.SizeMode = PictureBoxSizeMode.StretchImage
            Else
                Me.picboxFin.Enabled = True
                Me.picboxFin.Visible = True
                Me.picboxFin.Width = Me.PictureBox1.Width
                Me.picboxFin.Height = Me.PictureBox1.Height
                Me.picboxFin.SizeMode = PictureBoxSizeMode.StretchImage
            End If
        Else
            If demo_version Then
                Me.picboxRetDemo.Enabled = True
                Me.picboxRetDemo.Visible = True
                Me.picboxRetDemo.Width = Me.PictureBox1.Width
                Me.picboxRetDemo.Height = Me.PictureBox1.Height
                Me.picboxRetDemo.SizeMode = PictureBoxSizeMode.StretchImage
            Else
                Me.picboxRet.Enabled = True
                Me.picboxRet.Visible = True
                Me.picboxRet.Width = Me.PictureBox1.Width
                Me.picboxRet.Height = Me.PictureBox1.Height
                Me.picboxRet.SizeMode = PictureBoxSizeMode.StretchImage
            End If
        End If
		
		' After this interval Timer1_Tick may dismiss the splash automatically.
		Timer1.Interval = splashScreenTimeInMilliseconds
		Timer1.Enabled = True
        On Error GoTo L0
        Exit Sub
L0:
        MsgBox("Error while loading splash screen.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Unable to Continue")
        End
	End Sub
	
	Private Sub PictureBox1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PictureBox1.Click
        ' Any error in Show or Hide jumps to the empty label and is silently ignored.
        On Error GoTo L0
        frmMain.DefInstance.Show()
        frmNewSplash.DefInstance.Hide()
            Exit Sub
L0:
    End Sub
	
    Private Sub picboxFin_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles picboxFin.Click
        On Error GoTo L0
        frmMain.DefInstance.Show()
        frmNewSplash.DefInstance.Hide()
            Exit Sub
L0:
    End Sub
    Private Sub picboxFinDemo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles picboxFinDemo.Click
        On Error GoTo L0
        frmMain.DefInstance.Show()
        frmNewSplash.DefInstance.Hide()
            Exit Sub
L0:
    End Sub
    Private Sub picboxRet_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles picboxRet.Click
        On Error GoTo L0
        frmMain.DefInstance.Show()
        frmNewSplash.DefInstance.Hide()
            Exit Sub
L0:
    End Sub
    Private Sub picboxRetDemo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles picboxRetDemo.Click
        On Error GoTo L0
        frmMain.DefInstance.Show()
        frmNewSplash.DefInstance.Hide()
            Exit Sub
L0:
    End Sub
	Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
		' Disabling the timer first makes it fire only once.
		Timer1.Enabled = False
		' A visible OK button makes the user dismiss the splash by hand.
		If cmdOk.Visible = False Then
			Me.Hide()
            frmMain.DefInstance.Show()
		Else
			'the form remains open if there is an
			'expiration notification requiring attention
		End If
	End Sub
End Class
