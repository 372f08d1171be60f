' Handles the main form's check boxes and buttons for editing a receipt format. Each handler
' copies a control's state into shared in-memory records, such as attribute and feature bit masks,
' logo records and duplicate flags, or passes the index of a changed style box to a redraw
' routine, and most of them set mbNotSaved so the format counts as unsaved. File pickers remember
' their last folder in the registry under a value name per kind, and logo pickers share this
' through GetxxFile. The download-package steps must run in order: the format is saved and open, a
' target folder or file is chosen, and only then does step 3 copy files or run the download
' utility. PackageStepsDone enforces that order.
Option Strict Off
Option Explicit On

Imports System.IO
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class frmMain
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Lazily creates the shared form on first read, or when the previous one has been disposed, so
  ''' this getter never hands back a disposed form. m_InitializingDefInstance is True only while
  ''' that constructor call runs from here. Assigning Nothing through the setter makes the next read
  ''' build a fresh form.
  ''' </summary>
  Public Shared Property DefInstance() As frmMain
    Get
      If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
        m_InitializingDefInstance = True
        m_vb6FormDefInstance = New frmMain()
        m_InitializingDefInstance = False
      End If
      DefInstance = m_vb6FormDefInstance
    End Get
    Set(ByVal Value As frmMain)
      m_vb6FormDefInstance = Value
    End Set
  End Property

  Public Property IsInitializing() As Boolean
    Get
      Return m_IsInitializing
    End Get
    Set(value As Boolean)
      m_IsInitializing = value
    End Set
  End Property

  ''' <summary>
  ''' Lets the user pick an .lgo file for one logo kind. regStr names the registry value holding
  ''' that kind's last folder, cdTitleStr is the dialog title, and tbxxFile receives the chosen
  ''' path. Any runtime error ends the method silently through ErrorHandler, with no message.
  ''' </summary>
  Private Sub GetxxFile(ByRef regStr As String, ByRef cdTitleStr As String, ByRef tbxxFile As System.Windows.Forms.TextBox)

    On Error GoTo ErrorHandler

    Dim fdlg As New System.Windows.Forms.OpenFileDialog
    Dim lgoDir, subkey, xxStr As String
    Dim section As Short
    Dim LgoDirLen As Short

    ' Get the last LGO file directory from the registry
    section = 1
    subkey = "NORNENIA\EasyR\Utility"
    xxStr = regStr
    ' The value name comes from the caller, so each logo kind keeps its own remembered folder.
    ' When the marker F9z comes back, the dialog gets an empty starting folder; any other string
    ' is used as the starting folder as it is.
    lgoDir = modRegistry.GetRegSetting(section, subkey, xxStr)

    ' check the return value
    If lgoDir = "F9z" Then
      fdlg.InitialDirectory = ""
    Else
      fdlg.InitialDirectory = lgoDir
    End If
    fdlg.Title = cdTitleStr
    fdlg.DefaultExt = ".LGO"
    ' FileName is cleared first, so a cancelled dialog leaves it empty and the Else branch exits
    ' without touching the form.
    fdlg.FileName = ""
    fdlg.Filter = "LGO file (*.lgo)|*.lgo"

    fdlg.ShowDialog()

    If fdlg.FileName <> "" Then
      ' Only the last four characters are tested, ignoring case. C:\Logos\top.lgo gives .LGO and
      ' passes, while top.bmp or a name with no extension is rejected before the text box or the
      ' dirty flag change.
      If ".LGO" <> UCase(Strings.Right(fdlg.FileName, 4)) Then
        MsgBox("Illegal file type.  You must use an LGO file created by the Logo Utility.")
        Exit Sub
      End If

      ' Save the LGO file name to the form
      tbxxFile.Text = fdlg.FileName
      ' The path and the dirty flag are set before the registry write, so a failed write still
      ' keeps the chosen file on the form.
      mbNotSaved = True

      ' The folder length is the full length minus the bare file name. C:\Logos\top.lgo is 16
      ' characters and top.lgo is 7, so Left keeps 9, which is C:\Logos\ with its trailing
      ' backslash.
      LgoDirLen = Len(fdlg.FileName) - Len(Path.GetFileName(fdlg.FileName))
      section = 1
      subkey = "NORNENIA\EasyR\Utility"

      If Not modRegistry.SaveRegSettingOk(section, subkey, regStr, Strings.Left(fdlg.FileName, LgoDirLen)) Then
        MsgBox("Unable to save directory to registry")
        Exit Sub
      End If
    Else
      Exit Sub
    End If

    Exit Sub

ErrorHandler:
    Exit Sub
  End Sub

  ''' <summary>
  ''' Starts the logo utility, LogoEZ, the Bitmap Conversion Tool. It is installed beside the
  ''' program, as the download utility is; the user is told when it is missing.
  ''' </summary>
  Private Sub LaunchLogoEZ()
    Dim fso As Object
    Dim sTargPath As String

    fso = CreateObject("Scripting.FileSystemObject")
    ' The utility is looked for only in the running program's own folder.
    sTargPath = VB6.GetPath() & "\LogoEZ.exe"
    If Not fso.FileExists(sTargPath) Then
      MsgBox("Missing Logo Utility" & vbCrLf & "LogoEZ must be in same directory as ReceiptWare", MsgBoxStyle.Exclamation Or MsgBoxStyle.MsgBoxHelp, "")
    Else
      ' Shell starts the program and returns at once; nothing here waits for it to end.
      Shell(sTargPath, AppWinStyle.NormalFocus)
    End If
  End Sub

  ''' <summary>
  ''' Any error from launching the utility is swallowed by the empty handler, so the click then does
  ''' nothing visible.
  ''' </summary>
  Private Sub btnConvertLogo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnConvertLogo.Click
    On Error GoTo ErrorHandler
    LaunchLogoEZ()
    Exit Sub
ErrorHandler:
  End Sub

  ''' <summary>
  ''' The three save buttons share one rule: SaveAXIFile runs only while mbNotSaved is set, so
  ''' pressing one with no pending change does nothing and shows nothing.
  ''' </summary>
  Private Sub btnDPSaveAXIFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnDPSaveAXIFile.Click
    If mbNotSaved Then
      SaveAXIFile()
    End If
  End Sub

  ''' <summary>
  ''' Step 2 of the PC package. It refuses to run until the format is saved and then until a file is
  ''' open, checked in that order, and then asks for the folder that step 3 copies into.
  ''' </summary>
  Private Sub btnDPSelectDLDirectory_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnDPSelectDLDirectory.Click

    On Error GoTo ErrorHandler
    Dim ofdlg As New System.Windows.Forms.FolderBrowserDialog

    If mbNotSaved Then
      MsgBox("Please save receipt format file before proceeding.")
      Exit Sub
    End If
    If mAXIFile = "" Then
      MsgBox("Please Open receipt format file before proceeding.")
      Exit Sub
    End If

    ofdlg.ShowDialog()

    ' An empty SelectedPath, as after a cancelled dialog with no folder chosen, leaves the box as
    ' it was.
    If ofdlg.SelectedPath <> "" Then
      ' The path goes into the default instance's box, which is this form's own box only when this
      ' form is DefInstance.
      frmMain.DefInstance.tbRecFileDir.Text = ofdlg.SelectedPath
    End If
    Exit Sub

ErrorHandler:
    MsgBox("Error retrieving directory: " & Err.Number & " " & Err.Description, MsgBoxStyle.Exclamation)

  End Sub

  ''' <summary>
  ''' This is a second entry point to the same logo utility, with the same silent error handling as
  ''' btnConvertLogo_Click.
  ''' </summary>
  Private Sub btnILBCU_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnILBCU.Click
    On Error GoTo ErrorHandler
    LaunchLogoEZ()
    Exit Sub
ErrorHandler:
  End Sub

  Private Sub btnPDASaveFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnPDASaveFile.Click
    If mbNotSaved Then
      SaveAXIFile()
    End If
  End Sub

  Private Sub btnPSSaveAXIFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnPSSaveAXIFile.Click
    If mbNotSaved Then
      SaveAXIFile()
    End If
  End Sub

  ''' <summary>
  ''' Turning the bottom logo on enables its file controls and resets its s and p parameters to the
  ''' BL_PARAM values, discarding earlier ones. Turning it off clears the file name. Both ways mark
  ''' the format unsaved and rebuild the file reference list, and only turning it off reloads the
  ''' preview.
  ''' </summary>
  Private Sub chkBL_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

    ' Only Checked (1) counts as on; an Indeterminate state (2) falls into the Else branch and is
    ' treated as off.
    If chkBL.CheckState = 1 Then
      tbBLFile.Enabled = True
      cmdGetBLFile.Enabled = True
      imBL.Enabled = True

      bottomLogoRecord.s = BL_PARAM_S
      bottomLogoRecord.p = BL_PARAM_P
      ' the starting point for the calculated value

      mbNotSaved = True
      UpdateFileReferenceList()

    Else
      tbBLFile.Text = ""
      tbBLFile.Enabled = False
      cmdGetBLFile.Enabled = False
      imBL.Enabled = False

      mbNotSaved = True
      UpdateFileReferenceList()

      frmReceiptPreview.DefInstance.Form_Reload_Preview()
    End If
  End Sub

  ''' <summary>
  ''' The style boxes come in two control arrays. Plain boxes redraw through RedrawFromString and
  ''' the Sub boxes through RedrawToString, each with the index of the box that changed, as GetIndex
  ''' finds it from the sender.
  ''' </summary>
  Private Sub chkBold_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkBold.CheckStateChanged
    Dim Index As Short = chkBold.GetIndex(eventSender)

    Call RedrawFromString(Index)
  End Sub

  Private Sub chkBoldSub_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkBoldSub.CheckStateChanged
    Dim Index As Short = chkBoldSub.GetIndex(eventSender)

    Call RedrawToString(Index)
  End Sub

  Private Sub chkColor_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkColor.CheckStateChanged
    Dim Index As Short = chkColor.GetIndex(eventSender)

    Call RedrawFromString(Index)
  End Sub

  ''' <summary>
  ''' Reverse video and color reverse may not both stay checked for one index, so the box just
  ''' checked is cleared again. Clearing it fires this handler once more, which finds the pair no
  ''' longer both checked. As a result, RedrawFromString runs twice for that click.
  ''' </summary>
  Private Sub chkColorReverse_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkColorReverse.CheckStateChanged
    Dim Index As Short = chkColorReverse.GetIndex(eventSender)

    If chkColorReverse(Index).CheckState = 1 And chkReverse(Index).CheckState = 1 Then
      MsgBox("The combination of Reverse Video and Color Reverse is undefined.", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxHelp, "")
      chkColorReverse(Index).CheckState = 0
    End If

    Call RedrawFromString(Index)
  End Sub

  ''' <summary>
  ''' This is the same exclusion as chkColorReverse_CheckStateChanged, for the Sub array, and it
  ''' ends in RedrawToString.
  ''' </summary>
  Private Sub chkColorReverseSub_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkColorReverseSub.CheckStateChanged
    Dim Index As Short = chkColorReverseSub.GetIndex(eventSender)

    If chkColorReverseSub(Index).CheckState = 1 And chkReverseSub(Index).CheckState = 1 Then
      MsgBox("The combination of Reverse Video and Color Reverse is undefined.", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxHelp, "")
      chkColorReverseSub(Index).CheckState = 0
    End If

    Call RedrawToString(Index)
  End Sub

  Private Sub chkColorSub_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkColorSub.CheckStateChanged
    Dim Index As Short = chkColorSub.GetIndex(eventSender)

    Call RedrawToString(Index)
  End Sub

  Private Sub chkCompressed_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkCompressed.CheckStateChanged
    Dim Index As Short = chkCompressed.GetIndex(eventSender)

    Call RedrawFromString(Index)
  End Sub

  Private Sub chkCompressedSub_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkCompressedSub.CheckStateChanged
    Dim Index As Short = chkCompressedSub.GetIndex(eventSender)

    Call RedrawToString(Index)
  End Sub

  ''' <summary>
  ''' Each CSG box sets or clears one bit in the attributes of the item indexed by tbCSGIndex: 1
  ''' bold, 2 italic, 4 reverse, 8 underline, &amp;H10 double high, &amp;H20 double wide and
  ''' &amp;H40 compressed. The bits are changed on a local copy that is written back, so other bits
  ''' keep their values. For example, attributes 5 (bold and reverse) becomes &amp;H15 when this box
  ''' is checked, and unchecking reverse then gives &amp;H15 And Not 4 = &amp;H11.
  ''' </summary>
  Private Sub chkCSG2xHigh_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkCSG2xHigh.CheckStateChanged
    Dim attributes As Short

    ' Val of empty or non-numeric text is 0, so element 0 is edited in that case.
    attributes = csgItem(Val(tbCSGIndex.Text)).attributes
    If chkCSG2xHigh.CheckState = 1 Then
      ' turn on bit with bitwise OR
      attributes = attributes Or Int(&H10) ' binary 00010000
    Else
      ' turn off bit with bitwise AND and bitwise NOT
      attributes = attributes And Not Int(&H10) ' binary 00010000
    End If

    ' These CSG handlers have no error trap, so an index outside csgItem raises an error to the
    ' caller.
    mbNotSaved = True
    ' save the value back to the array
    csgItem(Val(tbCSGIndex.Text)).attributes = attributes
  End Sub

  Private Sub chkCSG2xWide_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkCSG2xWide.CheckStateChanged
    Dim attributes As Short

    attributes = csgItem(Val(tbCSGIndex.Text)).attributes
    If chkCSG2xWide.CheckState = 1 Then
      ' turn on bit with bitwise OR
      attributes = attributes Or Int(&H20) ' binary 00100000
    Else
      ' turn off bit with bitwise AND and bitwise NOT
      attributes = attributes And Not Int(&H20) ' binary 00100000
    End If

    mbNotSaved = True
    ' save the value back to the array
    csgItem(Val(tbCSGIndex.Text)).attributes = attributes
  End Sub

  Private Sub chkCSGBold_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkCSGBold.CheckStateChanged
    Dim attributes As Short

    attributes = csgItem(Val(tbCSGIndex.Text)).attributes
    If chkCSGBold.CheckState = 1 Then
      ' turn on bit with bitwise OR
      attributes = attributes Or Int(1)
    Else
      ' turn off bit with bitwise AND and bitwise NOT
      attributes = attributes And Not Int(1)
    End If

    mbNotSaved = True
    ' save the value back to the array
    csgItem(Val(tbCSGIndex.Text)).attributes = attributes
  End Sub

  Private Sub chkCSGCompressed_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkCSGCompressed.CheckStateChanged
    Dim attributes As Short

    attributes = csgItem(Val(tbCSGIndex.Text)).attributes
    If chkCSGCompressed.CheckState = 1 Then
      ' turn on bit with bitwise OR
      attributes = attributes Or Int(&H40)
    Else
      ' turn off bit with bitwise AND and bitwise NOT
      attributes = attributes And Not Int(&H40)
    End If

    mbNotSaved = True
    ' save the value back to the array
    csgItem(Val(tbCSGIndex.Text)).attributes = attributes
  End Sub

  Private Sub chkCSGItalic_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkCSGItalic.CheckStateChanged
    Dim attributes As Short

    attributes = csgItem(Val(tbCSGIndex.Text)).attributes
    If chkCSGItalic.CheckState = 1 Then
      attributes = attributes Or Int(&H2)
    Else
      attributes = attributes And Not Int(&H2)
    End If

    mbNotSaved = True
    ' save the value back to the array
    csgItem(Val(tbCSGIndex.Text)).attributes = attributes
  End Sub

  Private Sub chkCSGReverse_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkCSGReverse.CheckStateChanged
    Dim attributes As Short

    attributes = csgItem(Val(tbCSGIndex.Text)).attributes
    If chkCSGReverse.CheckState = 1 Then
      ' turn on bit with bitwise OR
      attributes = attributes Or Int(&H4)
    Else
      ' turn off bit with bitwise AND and bitwise NOT
      attributes = attributes And Not Int(&H4)
    End If

    mbNotSaved = True
    ' save the value back to the array
    csgItem(Val(tbCSGIndex.Text)).attributes = attributes
  End Sub

  Private Sub chkCSGUnderline_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkCSGUnderline.CheckStateChanged
    Dim attributes As Short

    attributes = csgItem(Val(tbCSGIndex.Text)).attributes
    If chkCSGUnderline.CheckState = 1 Then
      ' turn on bit with bitwise OR
      attributes = attributes Or Int(&H8) ' binary 00001000
    Else
      ' turn off bit with bitwise AND and bitwise NOT
      attributes = attributes And Not Int(&H8) ' binary 00001000
    End If

    mbNotSaved = True
    ' save the value back to the array
    csgItem(Val(tbCSGIndex.Text)).attributes = attributes
  End Sub

  Private Sub chkDblHigh_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkDblHigh.CheckStateChanged
    Dim Index As Short = chkDblHigh.GetIndex(eventSender)

    Call RedrawFromString(Index)
  End Sub

  Private Sub chkDblHighSub_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkDblHighSub.CheckStateChanged
    Dim Index As Short = chkDblHighSub.GetIndex(eventSender)

    Call RedrawToString(Index)
  End Sub

  Private Sub chkDblWide_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkDblWide.CheckStateChanged
    Dim Index As Short = chkDblWide.GetIndex(eventSender)

    Call RedrawFromString(Index)
  End Sub

  Private Sub chkDblWideSub_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkDblWideSub.CheckStateChanged
    Dim Index As Short = chkDblWideSub.GetIndex(eventSender)

    Call RedrawToString(Index)
  End Sub

  ''' <summary>
  ''' Sets the duplicate flag of the item indexed by tbCGIndex to exactly 1 or 0. An error, such as
  ''' an index outside cgItem, jumps past the dirty-flag line, so nothing is marked unsaved and no
  ''' message appears.
  ''' </summary>
  Private Sub chkGRDuplicates_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkGRDuplicates.CheckStateChanged
    On Error GoTo ErrorHandler

    If chkGRDuplicates.CheckState = 1 Then
      cgItem(Val(tbCGIndex.Text)).duplicate = 1
    Else
      cgItem(Val(tbCGIndex.Text)).duplicate = 0
    End If

    mbNotSaved = True

    Exit Sub
ErrorHandler:
  End Sub

  Private Sub chkItalic_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkItalic.CheckStateChanged
    Dim Index As Short = chkItalic.GetIndex(eventSender)

    Call RedrawFromString(Index)
  End Sub

  Private Sub chkItalicSub_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkItalicSub.CheckStateChanged
    Dim Index As Short = chkItalicSub.GetIndex(eventSender)

    Call RedrawToString(Index)
  End Sub

  ''' <summary>
  ''' The margin message logo follows the same on/off pattern as chkBL_CheckStateChanged, resetting
  ''' s, r and t to the RL_PARAM values when checked.
  ''' </summary>
  Private Sub chkMM_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkMM.CheckStateChanged
    If chkMM.CheckState = 1 Then
      tbRLFile.Enabled = True
      cmdGetRLFile.Enabled = True
      imRL.Enabled = True

      ribbonLogoRecord.s = RL_PARAM_S
      ribbonLogoRecord.r = RL_PARAM_R
      ribbonLogoRecord.t = RL_PARAM_T
      ' the starting point for the calculated value

      mbNotSaved = True
      UpdateFileReferenceList()

    Else
      tbRLFile.Text = ""
      tbRLFile.Enabled = False
      cmdGetRLFile.Enabled = False
      imRL.Enabled = False

      mbNotSaved = True
      UpdateFileReferenceList()

      frmReceiptPreview.DefInstance.Form_Reload_Preview()
    End If
  End Sub

  ''' <summary>
  ''' The NT handlers convert the Val of tbNTIndex into a Short, and text beyond the Short range
  ''' raises an overflow that these handlers do not trap. delayMask is set to exactly 1 or 0 rather
  ''' than as one bit among others.
  ''' </summary>
  Private Sub chkNTDelay_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkNTDelay.CheckStateChanged
    Dim Index As Short

    Index = Val(tbNTIndex.Text)
    If chkNTDelay.CheckState = 1 Then
      ntItem(Index).delayMask = 1
    Else
      ntItem(Index).delayMask = 0
    End If
    mbNotSaved = True
  End Sub

  ''' <summary>
  ''' The four suspend boxes share featureMask, one bit each: 1 for BL, 2 for TL, 4 for MM and 8 for
  ''' WM. With featureMask 5, checking TL gives 7, and unchecking BL then gives 6.
  ''' </summary>
  Private Sub chkNTSuspendBL_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkNTSuspendBL.CheckStateChanged
    Dim Index As Short

    Index = Val(tbNTIndex.Text)
    If chkNTSuspendBL.CheckState = 1 Then
      ntItem(Index).featureMask = ntItem(Index).featureMask Or 1
    Else
      ntItem(Index).featureMask = ntItem(Index).featureMask And Not 1
    End If
    mbNotSaved = True
  End Sub

  Private Sub chkNTSuspendMM_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkNTSuspendMM.CheckStateChanged
    Dim Index As Short

    Index = Val(tbNTIndex.Text)
    If chkNTSuspendMM.CheckState = 1 Then
      ntItem(Index).featureMask = ntItem(Index).featureMask Or 4
    Else
      ntItem(Index).featureMask = ntItem(Index).featureMask And Not 4
    End If
    mbNotSaved = True
  End Sub

  Private Sub chkNTSuspendTL_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkNTSuspendTL.CheckStateChanged
    Dim Index As Short

    Index = Val(tbNTIndex.Text)
    If chkNTSuspendTL.CheckState = 1 Then
      ntItem(Index).featureMask = ntItem(Index).featureMask Or 2
    Else
      ntItem(Index).featureMask = ntItem(Index).featureMask And Not 2
    End If
    mbNotSaved = True
  End Sub

  Private Sub chkNTSuspendWM_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkNTSuspendWM.CheckStateChanged
    Dim Index As Short

    Index = Val(tbNTIndex.Text)
    If chkNTSuspendWM.CheckState = 1 Then
      ntItem(Index).featureMask = ntItem(Index).featureMask Or 8
    Else
      ntItem(Index).featureMask = ntItem(Index).featureMask And Not 8
    End If
    mbNotSaved = True
  End Sub

  ''' <summary>
  ''' This mirrors chkColorReverse_CheckStateChanged, but here the reverse box is the one cleared,
  ''' so the redraw again runs twice.
  ''' </summary>
  Private Sub chkReverse_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkReverse.CheckStateChanged
    Dim Index As Short = chkReverse.GetIndex(eventSender)

    If chkColorReverse(Index).CheckState = 1 And chkReverse(Index).CheckState = 1 Then
      MsgBox("The combination of Reverse Video and Color Reverse is undefined.", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxHelp, "")
      chkReverse(Index).CheckState = 0
    End If

    Call RedrawFromString(Index)
  End Sub

  Private Sub chkReverseSub_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkReverseSub.CheckStateChanged
    Dim Index As Short = chkReverseSub.GetIndex(eventSender)

    If chkColorReverseSub(Index).CheckState = 1 And chkReverseSub(Index).CheckState = 1 Then
      MsgBox("The combination of Reverse Video and Color Reverse is undefined.", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxHelp, "")
      chkReverseSub(Index).CheckState = 0
    End If

    Call RedrawToString(Index)
  End Sub

  ''' <summary>
  ''' The top logo follows the same on/off pattern as chkBL_CheckStateChanged, resetting s and p to
  ''' the TL_PARAM values when checked.
  ''' </summary>
  Private Sub chkTL_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkTL.CheckStateChanged
    If chkTL.CheckState = 1 Then
      tbTLFile.Enabled = True
      cmdGetTLFile.Enabled = True
      imTL.Enabled = True

      topLogoRecord.s = TL_PARAM_S
      topLogoRecord.p = TL_PARAM_P
      mbNotSaved = True
      UpdateFileReferenceList()

    Else
      tbTLFile.Text = ""
      tbTLFile.Enabled = False
      cmdGetTLFile.Enabled = False
      imTL.Enabled = False

      mbNotSaved = True
      UpdateFileReferenceList()

      frmReceiptPreview.DefInstance.Form_Reload_Preview()
    End If
  End Sub

  Private Sub chkUnderline_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkUnderline.CheckStateChanged
    Dim Index As Short = chkUnderline.GetIndex(eventSender)

    Call RedrawFromString(Index)
  End Sub

  Private Sub chkUnderlineSub_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkUnderlineSub.CheckStateChanged
    Dim Index As Short = chkUnderlineSub.GetIndex(eventSender)

    Call RedrawToString(Index)
  End Sub

  ''' <summary>
  ''' The watermark follows the same pattern as chkBL_CheckStateChanged, with the shade slider and
  ''' its labels enabled alongside. Checking resets the slider to WM_SHADE_VAL, so a shade chosen
  ''' earlier is lost; unchecking leaves the slider value where it was.
  ''' </summary>
  Private Sub chkWM_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkWM.CheckStateChanged
    If chkWM.CheckState = 1 Then
      tbWMFile.Enabled = True
      cmdGetWMFile.Enabled = True
      lblSlider.Enabled = True
      lblSliderDark.Enabled = True
      lblSliderLight.Enabled = True
      trackbarWMShadeVal.Enabled = True
      trackbarWMShadeVal.Value = WM_SHADE_VAL
      imWM.Enabled = True

      watermarkLogoRecord.s = WM_PARAM_S
      watermarkLogoRecord.r = WM_PARAM_R
      mbNotSaved = True
      UpdateFileReferenceList()

    Else
      tbWMFile.Text = ""
      tbWMFile.Enabled = False
      cmdGetWMFile.Enabled = False
      lblSlider.Enabled = False
      lblSliderDark.Enabled = False
      lblSliderLight.Enabled = False
      trackbarWMShadeVal.Enabled = False
      imWM.Enabled = False

      mbNotSaved = True
      UpdateFileReferenceList()

      frmReceiptPreview.DefInstance.Form_Reload_Preview()
    End If
  End Sub

  ''' <summary>
  ''' ShowDialog blocks until the options form closes. The format is then marked unsaved whatever
  ''' the user did there, even if nothing was changed.
  ''' </summary>
  Private Sub cmdCGAdvanced_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCGAdvanced.Click
    frmCGOptions.DefInstance.ShowDialog()
    mbNotSaved = True
  End Sub

  Private Sub cmdLegacyAdvanced_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLegacyAdvanced.Click
    frmLCOptions.DefInstance.ShowDialog()
    mbNotSaved = True
  End Sub

  ''' <summary>
  ''' Final PDA step. It needs a PDA-ready file name from step 2 that exists on disk, then stores
  ''' that path in the registry as BECFile and reports either success or a failed write. Errors from
  ''' the file check or the registry call land in ErrorHandler, which shows their number and text.
  ''' </summary>
  Private Sub cmdCfgConduit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCfgConduit.Click
    On Error GoTo ErrorHandler
    Dim subkey, xxStr As String
    Dim FSO As Object
    Dim section As Short

    If tbBEFile.Text = "" Then
      MsgBox("You must first complete previous steps.", MsgBoxStyle.Exclamation Or MsgBoxStyle.MsgBoxHelp, "")
      Return
    End If

    FSO = CreateObject("Scripting.FileSystemObject")

    If Not FSO.FileExists(tbBEFile.Text) Then
      MsgBox("The file " & tbBEFile.Text & " does not exist." & vbCrLf & _
             "Generate the output file (Step 2) first.", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxHelp, "File Overwrite Warning")
      Return
    End If
    section = 1
    subkey = "NORNENIA\EasyP\Utility"
    xxStr = "BECFile"
    If Not modRegistry.SaveRegSettingOk(section, subkey, xxStr, tbBEFile.Text) Then
      MsgBox("Unable to save HotSync file in the registry", 0)
    Else
      MsgBox(" The file is now ready for HotSync to PDA.", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxHelp)
    End If
    Return

ErrorHandler:
    MsgBox("There was an error configuring the Conduit:" & vbCrLf & VB6.Format(Err.Number, "") & ": " & Err.Description, MsgBoxStyle.Exclamation Or MsgBoxStyle.MsgBoxHelp, "")
  End Sub

  ''' <summary>
  ''' Steps 1 and 2 of a download package are done when the format is saved in a file and sChosen,
  ''' the folder or file step 2 chose, is set; otherwise the user is told which step is missing.
  ''' </summary>
  Private Function PackageStepsDone(ByVal sChosen As String) As Boolean
    ' The checks run in this order and stop at the first failure, so only one message is shown and
    ' the function returns False.
    If mbNotSaved Then
      MsgBox("Please save receipt format file before proceeding.")
    ElseIf mAXIFile = "" Then
      MsgBox("Please Open receipt format file before proceeding.")
    ElseIf sChosen = "" Then
      MsgBox("You must first complete previous steps.", MsgBoxStyle.Exclamation Or MsgBoxStyle.MsgBoxHelp, "")
    Else
      Return True
    End If
    Return False
  End Function

  ''' <summary>
  ''' Step 3 of the PC package: writes the saved receipt format into the chosen folder with the
  ''' folders taken out of its file names, and copies every file it references beside it.
  ''' </summary>
  Private Sub cmdPrepareDL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrepareDL.Click
    Dim i As Short
    Dim sFile As String

    On Error GoTo ErrorHandler

    ' tbRecFileDir.Text holds the folder picked in step 2.
    If Not PackageStepsDone(tbRecFileDir.Text) Then Exit Sub

    ' The written copy keeps only the source's file name: D:\fmt\store.axi with the folder E:\pkg
    ' becomes E:\pkg\store.axi. A False result stops the method before any referenced file is
    ' copied.
    If Not StripPathsFromAXIFile(mAXIFile, Path.Combine(tbRecFileDir.Text, Path.GetFileName(mAXIFile))) Then
      MsgBox("The receipt format file names a logo number over 255.", MsgBoxStyle.Exclamation Or MsgBoxStyle.MsgBoxHelp, "")
      Exit Sub
    End If

    ' The list holds the files the format references, user additions included, and a
    ' placeholder for each logo not chosen.
    ParseTextBox()
    For i = 0 To lbFileRef.Items.Count - 1
      sFile = lbFileRef.Items(i)
      ' File.Exists skips placeholders and missing files without a message. Each copy lands under
      ' its bare name, so two references with the same name in different folders go to one target
      ' path. A failed copy jumps to ErrorHandler, and the remaining files are not copied.
      If File.Exists(sFile) Then FileCopy(sFile, Path.Combine(tbRecFileDir.Text, Path.GetFileName(sFile)))
    Next i

    MsgBox("All receipt format files are in " & tbRecFileDir.Text & ".", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxHelp, "")
    Exit Sub

ErrorHandler:
    MsgBox("Error generating the output files: " & Err.Number & " " & Err.Description, MsgBoxStyle.Exclamation)
  End Sub

  ''' <summary>
  ''' Step 3 of the PDA package: the download utility prepares the saved receipt format as the
  ''' PDA-ready file named in step 2.
  ''' </summary>
  Private Sub cmdPrepareBE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrepareBE.Click
    On Error GoTo ErrorHandler

    ' tbBEFile.Text holds the PDA-ready file named in step 2.
    If Not PackageStepsDone(tbBEFile.Text) Then Exit Sub

    ' A False result from ConfigurePosDL leaves the method before the cursor changes and before
    ' any status is reported.
    If ConfigurePosDL(ID_PDA_PREP, mAXIFile) = False Then Exit Sub

    Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
    ' True starts the utility; the loop then waits, as Try Download does, until it has ended.
    If FindPcDownloadUtility(True) Then
      ' The inner loop pumps messages until something turns Timer1 off, which gives a pause
      ' between checks that the utility is still running. Because DoEvents runs during the wait,
      ' other handlers on the form can run too.
      While IsItRunning("posdl")
        Timer1.Enabled = True
        Do While Timer1.Enabled = True
          System.Windows.Forms.Application.DoEvents()
        Loop
      End While
    End If
    Me.Cursor = System.Windows.Forms.Cursors.Default

    ' Status is reported with False whether or not the utility was found and started.
    DLStatusOK(False)
    Exit Sub

ErrorHandler:
    ' The cursor is reset here as well, because an error can arrive while the wait cursor is
    ' showing.
    Me.Cursor = System.Windows.Forms.Cursors.Default
    MsgBox("Internal PDA File Error: " & Err.Number & " " & Err.Description, MsgBoxStyle.Exclamation Or MsgBoxStyle.MsgBoxHelp, "")
  End Sub

  Private Sub cmdClearUser_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClearUser.Click
    tbUserCmds.Text = ""
    mbNotSaved = True
  End Sub

  ''' <summary>
  ''' Step 2 of the PDA package. It makes the same saved-then-open checks as the other steps, then
  ''' shows a file dialog that remembers its folder under the BECFileDir value.
  ''' </summary>
  Private Sub cmdGetBEFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdGetBEFile.Click
    On Error GoTo ErrorHandler

    Dim fdlg As New System.Windows.Forms.OpenFileDialog
    Dim bFileDir, subkey, xxStr As String
    Dim section As Short
    Dim beLen As Short

    If mbNotSaved Then
      MsgBox("Please save receipt format file before proceeding.")
      Exit Sub
    End If

    If mAXIFile = "" Then
      MsgBox("Please Open receipt format file before proceeding.")
      Exit Sub
    End If

    ' Get the last BE file directory from the registry
    section = 1
    subkey = "NORNENIA\EasyR\Utility"
    xxStr = "BECFileDir"
    ' As in GetxxFile, the marker F9z gives an empty starting folder, and any other string is used
    ' as it is.
    bFileDir = modRegistry.GetRegSetting(section, subkey, xxStr)

    ' check the return value
    If bFileDir = "F9z" Then
      fdlg.InitialDirectory = ""
    Else
      fdlg.InitialDirectory = bFileDir
    End If
    fdlg.Title = "Choose a PDA-Ready File"
    fdlg.DefaultExt = ".BEC"
    fdlg.FileName = ""
    fdlg.Filter = "PDA-Ready file (*.bec)|*.bec|All Files (*.*)|*.*"
    ' With CheckFileExists off, the user may name a file that does not exist yet.
    fdlg.CheckFileExists = False

    fdlg.ShowDialog()

    If fdlg.FileName <> "" Then
      ' Unlike GetxxFile, choosing this file does not mark the format unsaved, and any extension
      ' can be chosen through the All Files filter.
      tbBEFile.Text = fdlg.FileName
      ' Save the BE file directory in the registry
      beLen = Len(fdlg.FileName) - Len(Path.GetFileName(fdlg.FileName))
      section = 1
      subkey = "NORNENIA\EasyR\Utility"
      xxStr = "BECFileDir"

      If Not modRegistry.SaveRegSettingOk(section, subkey, xxStr, Strings.Left(fdlg.FileName, beLen)) Then
        MsgBox("Unable to save directory to registry")
      End If
    End If
    Exit Sub

ErrorHandler:
    MsgBox("Internal Get BEC File Error: " & Err.Number & " " & Err.Description, MsgBoxStyle.Exclamation Or MsgBoxStyle.MsgBoxHelp, "")
    Exit Sub
  End Sub

  ''' <summary>
  ''' Conditional graphic and margin message logos each keep their own remembered folder, through
  ''' the registry value name passed to GetxxFile.
  ''' </summary>
  Private Sub cmdGetCGFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdGetCGFile.Click
    Call GetxxFile("CGLogoDir", "Open a Conditional Graphic Logo File", tbCGFile)
  End Sub

  Private Sub cmdGetRLFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdGetRLFile.Click
    Call GetxxFile("RibbonLogoDir", "Open a Margin Message Logo File", tbRLFile)
  End Sub

End Class
