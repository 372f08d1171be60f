Option Strict Off
Option Explicit On

''' <summary>
''' The Date/Time format window of the retail and financial conditional graphics tabs. One instance,
''' formDateTimeFormat, is made at start and shown again each time; the buttons hold the choice
''' that setDateTimeFormat turns into the scan patterns.
''' </summary>
Friend Class frmDateTimeFormat
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' True while code, not the user, sets the buttons and boxes.
	''' </summary>
	Private mbSkipChangeCode As Boolean = True

	''' <summary>
	''' Sets the buttons and boxes from the values a file read leaves in modGlobals.
	''' </summary>
	Public Sub SetValues()
		mbSkipChangeCode = True
		rbTimeFormat1.Checked = (timeFormatSelection = 1)
		rbTimeFormat2.Checked = (timeFormatSelection = 2)
		rbTimeFormat3.Checked = (timeFormatSelection = 3)
		rbTimeFormat4.Checked = (timeFormatSelection = 4)
		rbTimeFormat5.Checked = (timeFormatSelection = 5)
		rbTimeFormat6.Checked = (timeFormatSelection = 6)
		rbTimeFormat7.Checked = (timeFormatSelection = 7)
		rbTimeFormat8.Checked = (timeFormatSelection = 8)
		rbTimeFormat9.Checked = (timeFormatSelection = 9)
		rbTimeFormat10.Checked = (timeFormatSelection = 10)
		rbDateFormat1.Checked = (dateFormatSelection = 1)
		rbDateFormat2.Checked = (dateFormatSelection = 2)
		rbDateFormat3.Checked = (dateFormatSelection = 3)
		rbDateFormat4.Checked = (dateFormatSelection = 4)
		rbDateFormat5.Checked = (dateFormatSelection = 5)
		rbDateFormat6.Checked = (dateFormatSelection = 6)
		rbDTP_SameLine_DateFirst.Checked = (timeDateFormatPlacementSelection = 1)
		rbDTP_sameLine_TimeFirst.Checked = (timeDateFormatPlacementSelection = 2)
		rbDTP_NotOnSameLine.Checked = (timeDateFormatPlacementSelection = 3)
		tbDTF_IgnoreTimeCharacters.Text = timePreceedingChars
		tbDTF_IgnoreDateCharacters.Text = datePreceedingChars
		mbSkipChangeCode = False
	End Sub

	''' <summary>
	''' Every button reports here; the one being checked stores its number in the value it belongs to.
	''' </summary>
	Private Sub rbFormat_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _
		rbTimeFormat1.CheckedChanged, rbTimeFormat2.CheckedChanged, rbTimeFormat3.CheckedChanged, rbTimeFormat4.CheckedChanged, _
		rbTimeFormat5.CheckedChanged, rbTimeFormat6.CheckedChanged, rbTimeFormat7.CheckedChanged, rbTimeFormat8.CheckedChanged, _
		rbTimeFormat9.CheckedChanged, rbTimeFormat10.CheckedChanged, rbDateFormat1.CheckedChanged, rbDateFormat2.CheckedChanged, _
		rbDateFormat3.CheckedChanged, rbDateFormat4.CheckedChanged, rbDateFormat5.CheckedChanged, rbDateFormat6.CheckedChanged, _
		rbDTP_SameLine_DateFirst.CheckedChanged, rbDTP_sameLine_TimeFirst.CheckedChanged, rbDTP_NotOnSameLine.CheckedChanged
		If mbSkipChangeCode Or Not eventSender.Checked Then Exit Sub
		Dim sName As String = eventSender.Name
		If sName.StartsWith("rbTimeFormat") Then
			timeFormatSelection = CShort(Mid(sName, Len("rbTimeFormat") + 1))
		ElseIf sName.StartsWith("rbDateFormat") Then
			dateFormatSelection = CShort(Mid(sName, Len("rbDateFormat") + 1))
		ElseIf eventSender Is rbDTP_SameLine_DateFirst Then
			timeDateFormatPlacementSelection = 1
		ElseIf eventSender Is rbDTP_sameLine_TimeFirst Then
			timeDateFormatPlacementSelection = 2
		Else
			timeDateFormatPlacementSelection = 3
		End If
		frmMain.DefInstance.mbNotSaved = True
	End Sub

	Private Sub tbDTF_IgnoreTimeCharacters_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbDTF_IgnoreTimeCharacters.TextChanged
		If mbSkipChangeCode Then Exit Sub
		timePreceedingChars = tbDTF_IgnoreTimeCharacters.Text
		frmMain.DefInstance.mbNotSaved = True
	End Sub

	Private Sub tbDTF_IgnoreDateCharacters_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbDTF_IgnoreDateCharacters.TextChanged
		If mbSkipChangeCode Then Exit Sub
		datePreceedingChars = tbDTF_IgnoreDateCharacters.Text
		frmMain.DefInstance.mbNotSaved = True
	End Sub

	''' <summary>
	''' Closing the window, by its user or by code, only hides it, so the one instance can be shown
	''' again. Ending the program still closes it.
	''' </summary>
	Private Sub frmDateTimeFormat_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
		If eventArgs.CloseReason = System.Windows.Forms.CloseReason.UserClosing Or eventArgs.CloseReason = System.Windows.Forms.CloseReason.None Then
			eventArgs.Cancel = True
			Me.Hide()
		End If
	End Sub

End Class
