' Handles main form startup and the File menu for receipt format (.axi) files. Load restores the
' window position and the serial port settings from the current user's registry. It then checks
' that the logo conversion routine can be called, picks the PC or PDA panel, and opens a file
' named on the command line. InitOpen is the one path that clears and refills the fields; Load,
' New and Open all use it, and it ends with mbNotSaved false. New, Open and closing the window all
' call SaveAXIFile first, and New and Open stop when it returns False. Right-clicking a logo image
' stores that logo's file name in mGraphicToPrint and sets up a context menu.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form
	
	Private d As Boolean
	
	''' <summary>
	''' Sets the port, baud and protocol combo boxes from stored strings. A missing or unknown value
	''' selects the first entry and writes the matching default back, so the next start finds a
	''' valid value. The save result is not acted on.
	''' </summary>
	Private Sub InitializeCommParams()
		Dim sTemp As String


		'get port from registry
		sTemp = modRegistry.GetRegSetting( (mnRegPrimaryKey.HKEY_CURRENT_USER), "NORNENIA\EasyR\Communication", "Port")

		'translate string to proper index
		If VB.UCase(sTemp) = "COM1" Then
			frmComm.DefInstance.cboPort.SelectedIndex = 0
		ElseIf VB.UCase(sTemp) = "COM2" Then 
			frmComm.DefInstance.cboPort.SelectedIndex = 1
		ElseIf VB.UCase(sTemp) = "COM3" Then 
			frmComm.DefInstance.cboPort.SelectedIndex = 2
		ElseIf VB.UCase(sTemp) = "COM4" Then 
			frmComm.DefInstance.cboPort.SelectedIndex = 3
		ElseIf VB.UCase(sTemp) = "COM5" Then 
			frmComm.DefInstance.cboPort.SelectedIndex = 4
		ElseIf VB.UCase(sTemp) = "COM6" Then 
			frmComm.DefInstance.cboPort.SelectedIndex = 5
		ElseIf VB.UCase(sTemp) = "COM7" Then 
			frmComm.DefInstance.cboPort.SelectedIndex = 6
		ElseIf VB.UCase(sTemp) = "COM8" Then 
			frmComm.DefInstance.cboPort.SelectedIndex = 7
		Else
			'set default value
			frmComm.DefInstance.cboPort.SelectedIndex = 0
			If Not modRegistry.SaveRegSettingOk((mnRegPrimaryKey.HKEY_CURRENT_USER), "NORNENIA\EasyR\Communication", "Port", "COM1") Then
			End If
		End If


		'get baud from registry
		sTemp = modRegistry.GetRegSetting( (mnRegPrimaryKey.HKEY_CURRENT_USER), "NORNENIA\EasyR\Communication", "BaudRate")

		'translate string to proper index
		If sTemp = "9600" Then
			frmComm.DefInstance.cboBaud.SelectedIndex = 4
		ElseIf sTemp = "19200" Then 
			frmComm.DefInstance.cboBaud.SelectedIndex = 3
		ElseIf sTemp = "38400" Then 
			frmComm.DefInstance.cboBaud.SelectedIndex = 2
		ElseIf sTemp = "57600" Then 
			frmComm.DefInstance.cboBaud.SelectedIndex = 1
		ElseIf sTemp = "115200" Then 
			frmComm.DefInstance.cboBaud.SelectedIndex = 0
		Else
			'set default value
			frmComm.DefInstance.cboBaud.SelectedIndex = 0
			If Not modRegistry.SaveRegSettingOk((mnRegPrimaryKey.HKEY_CURRENT_USER), "NORNENIA\EasyR\Communication", "BaudRate", "115200") Then
			End If
		End If

		'get protocol from registry
		sTemp = modRegistry.GetRegSetting( (mnRegPrimaryKey.HKEY_CURRENT_USER), "NORNENIA\EasyR\Communication", "Protocol")

		'translate string to proper index
		If VB.UCase(sTemp) = "DTR" Then
			frmComm.DefInstance.cboProtocol.SelectedIndex = 0
		ElseIf VB.UCase(sTemp) = "XON/XOFF" Then 
			frmComm.DefInstance.cboProtocol.SelectedIndex = 1
		Else
			'set default value
			frmComm.DefInstance.cboProtocol.SelectedIndex = 0
			If Not modRegistry.SaveRegSettingOk((mnRegPrimaryKey.HKEY_CURRENT_USER), "NORNENIA\EasyR\Communication", "Protocol", "DTR") Then
			End If
		End If

	End Sub
	
	Private Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim p As String
		Dim counter As Short
		
		Dim sFormLoc As String
		Dim v As Object
		Dim MaxConditions As Short
		
		p = System.Windows.Forms.Application.StartupPath
		
		
		'let's check to see where the form was left in the RW dir
		sFormLoc = modRegistry.GetRegSetting( (mnRegPrimaryKey.HKEY_CURRENT_USER), "NORNENIA\EasyR\Utility", "FormLeft")
		
		' F9z is the value GetRegSetting returns here when nothing has been stored yet, so the
		' form is placed near the top-left corner.
		If sFormLoc = "F9z" Then
			' first time calling form  in registry
			DefInstance.Left = VB6.TwipsToPixelsX(10)
		Else
			' Val reads the leading number of the stored twips and Int drops any fraction. For
			' example, "1500" gives 1500 twips, which is 100 pixels at 15 twips per pixel (96
			' DPI). Text that is not a number gives 0.
			DefInstance.Left = VB6.TwipsToPixelsX(Int(Val(sFormLoc)))
		End If
		
		'now get the top
		sFormLoc = modRegistry.GetRegSetting( (mnRegPrimaryKey.HKEY_CURRENT_USER), "NORNENIA\EasyR\Utility", "FormTop")
		
		If sFormLoc = "F9z" Then
			' first time calling form  in registry
			DefInstance.Top = VB6.TwipsToPixelsY(10)
		Else
			DefInstance.Top = VB6.TwipsToPixelsY(Int(Val(sFormLoc)))
		End If
		
		mbNotSaved = False
		mbUserAdditionsChanged = False 
		gbTBNoReentry = False 
		mbSkipChangeCode = False 
		
		
		mAXIFile = "" 
		gintPaperType = 250
		'Set the help to a local reference until Wizard knows which
		'    help file to call
		gHelpFile = p & "\RECEIPTEZ.HLP"
		
		' Calls MakeBmpFromLgo with empty arguments only as a probe. Any error jumps to the label
		' below, which shows the message and ends the program at once.
		On Error GoTo PossibleMissingLgoDLL
		MakeBmpFromLgo("", "")
		'Make sure the Err.clears out first time through
		On Error Resume Next
		GoTo ContinueLoading
PossibleMissingLgoDLL: 
		MsgBox("There was an error locating LGO2BMP.DLL.  This application will exit.", MsgBoxStyle.Critical + MsgBoxStyle.MsgBoxHelp, "Unable to Continue")
		End
		
ContinueLoading: 
		tbCSGIndex.Text = VB6.Format(16, "")
		tbCGIndex.Text = VB6.Format(128, "")
		
		' The stored receipt file folder is shown as-is; the not-yet-stored marker is replaced by
		' an empty box.
		tbRecFileDir.Text = modRegistry.GetRegSetting( (mnRegPrimaryKey.HKEY_CURRENT_USER), "NORNENIA\EasyR\Utility", "RecFilesDir")
		If tbRecFileDir.Text = "F9z" Then
			tbRecFileDir.Text = ""
		End If
		
		' From here on, a runtime error moves on to the next statement. A failing step leaves its
		' controls as they were and does not stop the load.
		On Error Resume Next
		
		Call InitializeCommParams()
		'connect to posdl
		'   First argument is the number of tries
		'    posdl.exe should be in the path
		
		
		If Not ConfigurePosDL(4, VB6.GetPath & "\posdl.exe") Then
		End If
		
		
		' Gets the current target environment
		Dim sTarget As String
		sTarget = modRegistry.GetRegSetting( (mnRegPrimaryKey.HKEY_CURRENT_USER), "NORNENIA\EasyR\Utility", "Target")
		' Only the exact, case-sensitive text "PDA" selects the PDA frame. Anything else,
		' including no stored value, shows the PC frame.
		Select Case sTarget
			Case "PDA"
				'Turn on the PDA Configuration
				Me.mnuToolsPDAX.Checked = True 
				Me.frPDA.Visible = True 
				Me.frPC.Visible = False 
			Case Else
				'Turn off the PDA Configuration
				Me.mnuToolsPDAX.Checked = False 
				Me.frPDA.Visible = False 
				Me.frPC.Visible = True 
		End Select
		
		Call UpdateFileReferenceList()
		Call ClearFields()
		
		
		'set base logos
		topLogoRecord.s = TL_PARAM_S
		' Only the top and bottom logo records get printSpeed; the watermark and ribbon records
		' get their other parameters instead.
		topLogoRecord.p = TL_PARAM_P
		topLogoRecord.printSpeed = 0
		
		bottomLogoRecord.s = BL_PARAM_S
		bottomLogoRecord.p = BL_PARAM_P
		bottomLogoRecord.printSpeed = 0
		
		watermarkLogoRecord.s = WM_PARAM_S
		watermarkLogoRecord.r = WM_PARAM_R
		
		ribbonLogoRecord.s = RL_PARAM_S
		ribbonLogoRecord.r = RL_PARAM_R
		ribbonLogoRecord.t = RL_PARAM_T
		
		On Error Resume Next
		' Under Resume Next, an error while indexing v still enters the If body. The Err check
		' then marks the title with empty brackets. Otherwise element 1 of v becomes the file that
		' InitOpen loads.
		v = GetCommandLine(Nothing)
		If Not IsNothing(v(UBound(v))) Then
			If Err.Number <> 0 Then
				DefInstance.Text = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & " []"
			Else
				mAXIFile = v(1)
				Call InitOpen()
			End If
		Else
			DefInstance.Text = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
		End If
		
		'set to first page
		Me.TabControl2.SelectedIndex = _SSTab1_TabPage9.TabIndex
		
		' The preview form is shown first and then reloaded, so it reflects the fields as filled
		' above.
		frmReceiptPreview.DefInstance.Show()
		Call frmReceiptPreview.DefInstance.Form_Reload_Preview()
		
		' Clears the change flags again after all the control filling above, so the form opens as
		' unchanged.
		mbNotSaved = False 
		mbUserAdditionsChanged = False
		DefInstance.IsInitializing = False
		
		'add items to the combo box
		MaxConditions = UBound(totalFormatValue)
		' The loop runs from 0 to UBound inclusive, adding every entry of totalFormatValue in
		' array order.
		For counter = 0 To MaxConditions
			comboTotalFormat.Items.Add(totalFormatValue(counter))
		Next 
	End Sub
	
	''' <summary>
	''' This clears and reloads all fields from mAXIFile, or leaves them blank when it is empty, then
	''' sets each index box before calling its matching Update routine.
	''' </summary>
	Private Sub InitOpen()
		'UPGRADE_WARNING: Couldn't resolve default property of object lbFileRef.Items. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		lbFileRef.Items.Clear()
		' The title shows the file in brackets. With an empty name this gives " []", which
		' mnuFileNew_Click replaces afterward.
		DefInstance.Text = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & " [" & mAXIFile & "]"
		Call ClearFields()
		' ParseFile runs only when a file name is set; otherwise the fields stay as ClearFields
		' left them.
		If mAXIFile <> "" Then Call ParseFile(mAXIFile)
		
		tbCSGIndex.Text = VB6.Format(16, "")
		Call UpdateCSGFields()
		
		tbRCGIndex.Text = VB6.Format(RCG_INDEX_MIN, "")
		Call UpdateRCGFields()
		
		tbFCGIndex.Text = VB6.Format(FCG_INDEX_MIN, "")
		Call UpdateFCGFields()
		
		tbLCIndex.Text = VB6.Format(192, "")
		Call UpdateLCFields()
		
		tbNTIndex.Text = VB6.Format(64, "")
		Call UpdateNTFields()
		
		' Reset last, because the index and Update steps above change fields that may mark the
		' form as unsaved.
		mbNotSaved = False 
	End Sub
	
	''' <summary>
	''' Closes every MDI child before closing this form.
	''' </summary>
	Private Sub GetOut()
		Dim aForm As System.Windows.Forms.Form
		'UPGRADE_WARNING: Couldn't resolve default property of object MDIChildren. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If Not MdiChildren Is Nothing Then
			For	Each aForm In MdiChildren
				aForm.Close()
			Next
		End If
		Me.Close()
	End Sub
	
	Private Sub imBL_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) 
		' Divides the WinForms button flags so that Left (&H100000) gives 1 and Right (&H200000)
		' gives 2. Modifier keys give Shift 1, Control 2 and Alt 4, so Shift+Control gives 3.
		Dim button As Short = eventArgs.Button \ &H100000
		Dim shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim x As Single = VB6.PixelsToTwipsX( eventArgs.X)
		Dim y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
		
		Dim ctx As New System.Windows.Forms.ContextMenu
		If button = 2 Then
			' mGraphicToPrint is set on every right-click, even when the file box is empty. The
			' menu is attached only when a name exists.
			mGraphicToPrint = tbBLFile.Text
			If mGraphicToPrint <> "" Then
				Dim m As System.Windows.Forms.MenuItem
				For	Each m In ctx.MenuItems
					ctx.MenuItems.Add(m.CloneMenu)
				Next m
				Me.ContextMenu = ctx
			End If
		End If
	End Sub
	
	Private Sub imCG_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imCG.MouseDown
		Dim button As Short = eventArgs.Button \ &H100000
		Dim shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim x As Single = VB6.PixelsToTwipsX( eventArgs.X)
		Dim y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
		
		Dim ctx As New System.Windows.Forms.ContextMenu
		' The form's context menu is replaced by this new empty menu on every press, before the
		' button check. Unlike the other logo handlers, this one adds no Print item.
		Me.ContextMenu = ctx
		If button = 2 Then
			mGraphicToPrint = tbCGFile.Text
			If mGraphicToPrint <> "" Then
				Dim m As System.Windows.Forms.MenuItem
				For	Each m In ctx.MenuItems
					ctx.MenuItems.Add(m.CloneMenu)
				Next m
				Me.ContextMenu = ctx
			End If
		End If
	End Sub
	
	Private Sub imRL_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imRL.MouseDown
		Dim button As Short = eventArgs.Button \ &H100000
		Dim shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim x As Single = VB6.PixelsToTwipsX( eventArgs.X)
		Dim y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
		
		Dim ctx As New System.Windows.Forms.ContextMenu
		If button = 2 Then
			mGraphicToPrint = tbRLFile.Text
			If mGraphicToPrint <> "" Then
				Dim m As System.Windows.Forms.MenuItem
				For	Each m In ctx.MenuItems
					ctx.MenuItems.Add(m.CloneMenu)
				Next m
				' Print is wired to the ribbon logo's handler; the top and watermark handlers
				' below wire their own.
				ctx.MenuItems.Add("Print", AddressOf mnuPrintRLPopupPrint_Click)
				Me.ContextMenu = ctx
			End If
		End If
	End Sub
	
	Private Sub imTL_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imTL.MouseDown
		Dim button As Short = eventArgs.Button \ &H100000
		Dim shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim x As Single = VB6.PixelsToTwipsX( eventArgs.X)
		Dim y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
		
		Dim ctx As New System.Windows.Forms.ContextMenu
		If button = 2 Then
			mGraphicToPrint = tbTLFile.Text
			If mGraphicToPrint <> "" Then
				Dim m As System.Windows.Forms.MenuItem
				For	Each m In ctx.MenuItems
					ctx.MenuItems.Add(m.CloneMenu)
				Next m
				ctx.MenuItems.Add("Print", AddressOf mnuPrintPopupPrint_Click)
				Me.ContextMenu = ctx
			End If
		End If
	End Sub
	
	Private Sub imWM_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles imWM.MouseDown
		Dim button As Short = eventArgs.Button \ &H100000
		Dim shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim x As Single = VB6.PixelsToTwipsX( eventArgs.X)
		Dim y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
		
		Dim ctx As New System.Windows.Forms.ContextMenu
		If button = 2 Then
			mGraphicToPrint = tbWMFile.Text
			If mGraphicToPrint <> "" Then
				Dim m As System.Windows.Forms.MenuItem
				For	Each m In ctx.MenuItems
					ctx.MenuItems.Add(m.CloneMenu)
				Next m
				ctx.MenuItems.Add("Print", AddressOf mnuPrintWMPopupPrint_Click)
				Me.ContextMenu = ctx
			End If
		End If
	End Sub
	
	
	Private Sub lbFileRef_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lbFileRef.DoubleClick
	End Sub
	
	''' <summary>
	''' Returns True when there is nothing to save. It uses SaveAs when no file name exists yet, and
	''' Save otherwise. New and Open abort when it returns False.
	''' </summary>
	Private Function SaveAXIFile() As Boolean
		If Not NeedToSaveAXI Then
			SaveAXIFile = True
		ElseIf mAXIFile = "" Then 
			SaveAXIFile = SaveAs
		Else
			SaveAXIFile = Save
		End If
	End Function

	Public Sub mnuFileExit_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileExit.Popup
		' Opening this menu item runs the same path as clicking it.
		mnuFileExit_Click(eventSender, eventArgs)
	End Sub
	
	Public Sub mnuFileExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileExit.Click
		' Exit goes straight through the close routine, so saving, storing the position and
		' Application.Exit all happen here.
		frmMain_Closed(Me, New System.EventArgs())
	End Sub
	
	''' <summary>
	''' Saves unsaved work, keeps the window position in twips where frmMain_Load reads it, and
	''' ends the program: the splash form that Application.Run was given is only hidden.
	''' </summary>
	Private Sub frmMain_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
		SaveAXIFile()
		' Left and Top are in pixels and are stored as whole twips so frmMain_Load can read them
		' back with Val. For example, 100 pixels at 96 DPI is stored as "1500". The save results
		' are ignored.
		modRegistry.SaveRegSettingOk((mnRegPrimaryKey.HKEY_CURRENT_USER), "NORNENIA\EasyR\Utility", "FormLeft", CStr(Int(VB6.PixelsToTwipsX(Left))))
		modRegistry.SaveRegSettingOk((mnRegPrimaryKey.HKEY_CURRENT_USER), "NORNENIA\EasyR\Utility", "FormTop", CStr(Int(VB6.PixelsToTwipsY(Top))))
		Application.Exit()
	End Sub
	
	''' <summary>
	''' Starts a blank receipt format with no file, after saving unsaved work.
	''' </summary>
	Public Sub mnuFileNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuFileNew.Click
		' Stops if saving is cancelled or fails, so unsaved work is not dropped.
		If Not SaveAXIFile() Then Exit Sub
		
		mAXIFile = ""
		Call InitOpen()
		' Sets the title without brackets, because InitOpen writes " []" when there is no file.
		DefInstance.Text = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
	End Sub
	
	''' <summary>
	''' Opens a receipt format file chosen in the open dialog, after saving unsaved work. The
	''' dialog starts in the folder remembered as AXIFileDir.
	''' </summary>
	Public Sub mnuFileOpen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileOpen.Click
		Dim mDialog As New OpenFileDialog
		Dim sPath As String
		
		If Not SaveAXIFile() Then Exit Sub
		
		sPath = GetRegSetting(1, "NORNENIA\EasyR\Utility", "AXIFileDir")
		' When no folder has been stored yet, the dialog uses its own default start folder.
		If sPath = "F9z" Then
			mDialog.InitialDirectory = ""
		Else
			mDialog.InitialDirectory = sPath
		End If
		mDialog.Title = "Open a Receipt Format File"
		mDialog.DefaultExt = ".AXI"
		mDialog.FileName = ""
		mDialog.Filter = "AXI file (*.axi)|*.axi|All Files (*.*)|*.*"
		' Cancelling or choosing no name leaves mAXIFile and the loaded fields unchanged, although
		' any pending save has already run.
		If mDialog.ShowDialog() <> System.Windows.Forms.DialogResult.OK Or mDialog.FileName = "" Then Exit Sub
		
		mAXIFile = mDialog.FileName
		' The chosen file's folder is remembered for the next Open. If it cannot be stored, only a
		' message is shown and the file still opens.
		If Not SaveRegSettingOk(1, "NORNENIA\EasyR\Utility", "AXIFileDir", System.IO.Path.GetDirectoryName(mAXIFile)) Then
			MsgBox("Unable to save directory in Registry")
		End If
		Call InitOpen()
	End Sub
	
	Public Sub mnuFileNew_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuFileNew.Popup
		' Opening this menu item runs the New path, including the save check.
		mnuFileNew_Click(eventSender, eventArgs)
	End Sub
	
	Public Sub mnuFileOpen_Popup(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileOpen.Popup
		' Opening this menu item runs the Open path, including the save check and the dialog.
		mnuFileOpen_Click(eventSender, eventArgs)
	End Sub

End Class
