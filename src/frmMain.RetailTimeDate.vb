' Event handlers for the Report Commentary tab's time/date options, each writing the user's choice
' into the rcgItem entry whose index is read from tbRCGIndex and setting mbNotSaved. Three radio
' buttons pick a mode stored as timeDateType (0 time, 1 every other day, 2 start-end) and enable
' only the matching inputs. The date buttons reveal a calendar, and its DateSelected handler
' formats, validates, stores and hides it again. Start and end picks are cross-checked through the
' shared stDate and eDate fields. A tab-change handler opens or disposes the receipt preview form.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    ''*************************************************************
    ''Report Commentary tab
    ''*************************************************************
    Private Sub chkRCGEnableTimeDate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRCGEnableTimeDate.CheckedChanged
        mbNotSaved = True ' We changed something
        If frmMain.DefInstance.chkRCGEnableTimeDate.Checked = True Then
            grpRCGDateTime.Enabled = True
            ' Val turns non-numeric index text into 0, so the edit then goes to rcgItem(0).
            rcgItem(Val(Me.tbRCGIndex.Text)).timeDateEnable = True
        Else
            grpRCGDateTime.Enabled = False
            rcgItem(Val(Me.tbRCGIndex.Text)).timeDateEnable = False
        End If
        ' The file path controls stay usable while either the total or the time/date option is on,
        ' and are disabled only when both are off.
        If (chkRCGEnableTotal.Checked = False) And (chkRCGEnableTimeDate.Checked = False) Then
            Me.tbRCGFile.Enabled = False
            Me.cmdGetRCGFile.Enabled = False

        Else
            Me.tbRCGFile.Enabled = True
            Me.cmdGetRCGFile.Enabled = True
        End If

    End Sub
    Private Sub rbRCGTimeDate_time_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbRCGTimeDate_time.CheckedChanged
        mbNotSaved = True ' We changed something
        ' CheckedChanged also fires on the button being unchecked, so this test keeps only the
        ' newly selected mode writing state and toggling controls.
        If rbRCGTimeDate_time.Checked = True Then
            grpRCGAmPm.Enabled = True
            calendarRCG1.Visible = False
            rcgItem(Val(Me.tbRCGIndex.Text)).timeDateType = 0 ' time 
            Me.tbRCGEveryOtherDay.Enabled = False
            Me.cmdGetRCGEveryOtherDay.Enabled = False
            Me.calendarRCG2.Visible = False
            Me.tbRCGStartDate.Enabled = False
            Me.tbRCGEndDate.Enabled = False
            Me.cmdGetRCGStartDate.Enabled = False
            Me.cmdGetRCGEndDate.Enabled = False
            Me.calendarRCG3.Visible = False
        End If

    End Sub

    Private Sub rbRCGTimeDate_everyOther_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbRCGTimeDate_everyOther.CheckedChanged
        mbNotSaved = True ' We changed something
        ' Enables only the every-other-day picker; start and end inputs and the AM/PM group are
        ' disabled.
        If rbRCGTimeDate_everyOther.Checked = True Then
            grpRCGAmPm.Enabled = False
            calendarRCG1.Visible = False
            rcgItem(Val(Me.tbRCGIndex.Text)).timeDateType = 1 ' every other
            Me.tbRCGEveryOtherDay.Enabled = True
            Me.cmdGetRCGEveryOtherDay.Enabled = True
            Me.tbRCGStartDate.Enabled = False
            Me.tbRCGEndDate.Enabled = False
            Me.cmdGetRCGStartDate.Enabled = False
            Me.cmdGetRCGEndDate.Enabled = False
            Me.calendarRCG3.Visible = False
        End If
    End Sub

    Private Sub rbRCGTimeDate_StartEnd_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbRCGTimeDate_StartEnd.CheckedChanged
        mbNotSaved = True ' We changed something
        ' Enables only the start and end date inputs.
        If rbRCGTimeDate_StartEnd.Checked = True Then
            grpRCGAmPm.Enabled = False
            calendarRCG1.Visible = False
            rcgItem(Val(Me.tbRCGIndex.Text)).timeDateType = 2 ' start-end
            Me.tbRCGEveryOtherDay.Enabled = False
            Me.cmdGetRCGEveryOtherDay.Enabled = False
            Me.calendarRCG2.Visible = False
            Me.tbRCGStartDate.Enabled = True
            Me.tbRCGEndDate.Enabled = True
            Me.cmdGetRCGStartDate.Enabled = True
            Me.cmdGetRCGEndDate.Enabled = True
        End If
    End Sub
    Private Sub btnRCGDateTimeFmt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRCGDateTimeFmt.Click
        ' Any error raised while opening the format form jumps to L0, so the handler ends quietly.
        On Error GoTo L0
        formDateTimeFormat.Show()
L0: 

    End Sub
    Private Sub rbRCGTime_AM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbRCGTime_AM.Click
        mbNotSaved = True ' We changed something
        rcgItem(Val(Me.tbRCGIndex.Text)).timeAM_PM = False    'false for am
    End Sub

    Private Sub rbRCGTime_PM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbRCGTime_PM.Click
        mbNotSaved = True ' We changed something
        rcgItem(Val(Me.tbRCGIndex.Text)).timeAM_PM = True    'true for pm
    End Sub

    Private Sub cmdGetRCGEveryOtherDay_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdGetRCGEveryOtherDay.Click
        calendarRCG1.Visible = True
    End Sub

    Private Sub cmdGetRCGStartDate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdGetRCGStartDate.Click
        calendarRCG2.Visible = True

    End Sub

    Private Sub cmdGetRCGEndDate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdGetRCGEndDate.Click
        calendarRCG3.Visible = True
    End Sub

    Private Sub calendarRCG1_DateSelected(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles calendarRCG1.DateSelected
        mbNotSaved = True ' We changed something
        ' SelectionEnd is the last day of the picked range; it is stored as text such as 03/07
        ' followed by the four-digit year.
        tbRCGEveryOtherDay.Text = VB.Format(calendarRCG1.SelectionEnd, "MM/dd/yyyy")
        rcgItem(Val(Me.tbRCGIndex.Text)).everyOtherDayTxt = tbRCGEveryOtherDay.Text

        ' Parity of the day number within its year decides the flag, e.g. the 1st of February is
        ' day 32, so 32 Mod 2 = 0 marks an even day.
        If ((calendarRCG1.SelectionEnd.DayOfYear Mod 2) > 0) Then
            rcgItem(Val(Me.tbRCGIndex.Text)).eod_oddDay = True  ' OOK odd day was selected
        Else
            rcgItem(Val(Me.tbRCGIndex.Text)).eod_oddDay = False ' an even day was selected
        End If 
        calendarRCG1.Visible = False

    End Sub
    Private Sub calendarRCG2_DateSelected(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles calendarRCG2.DateSelected
        mbNotSaved = True ' We changed something

        Dim newStDate As Date = calendarRCG2.SelectionEnd()    ' we need to validate that the stDate is not later than the end date if
        ' Today itself passes, since a picked date carries no time of day and is not earlier than
        ' Date.Today.
        If newStDate < Date.Today Then
            MsgBox("Start date cannot be before today's date.", 48)
            calendarRCG2.Visible = False
            Exit Sub
        End If
        ' The end-date check applies only once an end date has been chosen; on any rejection the
        ' field, stDate and the item are left unchanged.
        If tbRCGEndDate.Text <> "" And newStDate > eDate Then
            MsgBox("Start date cannot be greater than end date.", 48)
            calendarRCG2.Visible = False
            Exit Sub
        End If
        stDate = newStDate
        tbRCGStartDate.Text = VB.Format(calendarRCG2.SelectionEnd, "MM/dd/yyyy")
        rcgItem(Val(Me.tbRCGIndex.Text)).startDateTxt = tbRCGStartDate.Text
        calendarRCG2.Visible = False


    End Sub
    Private Sub calendarRCG3_DateSelected(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles calendarRCG3.DateSelected
        mbNotSaved = True ' We changed something

        Dim newEDate As Date = calendarRCG3.SelectionEnd    ' we need to validate that the stDate is not later than the end date if
        If newEDate < Date.Today Then
            MsgBox("End date cannot be before today's date.", 48)
            calendarRCG3.Visible = False
            Exit Sub
        End If
        ' Mirrors the start-date check: compared against stDate only when a start date is already
        ' shown.
        If tbRCGStartDate.Text <> "" And stDate > newEDate Then
            MsgBox("Start date cannot be greater than end date.", 48)
            calendarRCG3.Visible = False
            Exit Sub
        End If
        ' eDate is set only after both checks pass, so later start picks compare against an
        ' accepted end date.
        eDate = newEDate
        tbRCGEndDate.Text = VB.Format(calendarRCG3.SelectionEnd, "MM/dd/yyyy")
        rcgItem(Val(Me.tbRCGIndex.Text)).endDateTxt = tbRCGEndDate.Text
        calendarRCG3.Visible = False
    End Sub
    Private Sub TabControl2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl2.SelectedIndexChanged

        ' A Static local keeps its value between calls and its initializer runs only on the first
        ' call, using the index current at that moment.
        Static previousTab As Int16 = TabControl2.SelectedIndex

        ' Leaving the Basic tab disposes the preview, except while SSTab1 is on its bottom-logos
        ' tab.
        If (TabControl2.TabPages(previousTab).Text = "Basic") And (Not (SSTab1.SelectedTab.Text = "1. Bottom Logos 6-10")) Then
            frmReceiptPreview.DefInstance.Dispose()
        End If
        If TabControl2.SelectedTab.Text = "Basic" Then
            ' Entering the Basic tab shows the preview through DefInstance and then calls its
            ' reload explicitly.
            frmReceiptPreview.DefInstance.Show()
            'This is a HACK - Show event for form is not being entered the 2nd time.
            frmReceiptPreview.DefInstance.Form_Reload_Preview()

        End If

        ' Remembers the tab now showing so the next change knows which tab is being left.
        previousTab = TabControl2.SelectedIndex

    End Sub

End Class
