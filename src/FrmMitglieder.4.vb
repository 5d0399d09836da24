' Edits the selected member in maSel and the team membership in teams. Each control writes its
' value into the model when it loses focus, not on every change. Weekday shift times live in
' maSel.zeiten, addressed by the weekday combo's index plus one. Choosing a weekday loads eight
' time pickers and the per-weekday time from that row, the pickers write back on LostFocus, and
' ZeitKontrolle tidies the row when the combo regains focus, before the day can change. Monthly
' targets, balances and flags are also written on focus loss or check change, and one button
' copies the on-screen targets to every member in ma.
Partial Public Class FrmMitglieder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds the chosen member to the chosen team, updating both the team object and the visible
    ''' team list so the two stay in step; nothing happens unless a member and a team are both
    ''' selected.
    ''' </summary>
    Private Sub ButtonTeamMitarbeiterAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTeamMitarbeiterAdd.Click
        Dim vorhanden As Boolean
        if ListBoxMitarbeiter.SelectedItem <> "" And ListBoxTeams.SelectedItem <> "" then
            vorhanden = False
            ' Duplicate check by string comparison against the team's current names; the loop runs
            ' to the end even after a match, which only costs time.
            For Each Mitarbeiter As String In teams(ListBoxTeams.SelectedItem).Mitarbeiter
                If Mitarbeiter = ListBoxMitarbeiter.SelectedItem.ToString Then vorhanden = True
            Next
            ' Only a name not yet in the team is added, so clicking the button twice for the same
            ' person leaves one entry in the model and one in the list box.
            If Not vorhanden then
                teams(ListBoxTeams.SelectedItem).AddMitarbeiter(ListBoxMitarbeiter.SelectedItem.ToString)
                ListBoxTeamMitarbeiter.Items.Add(ListBoxMitarbeiter.SelectedItem.ToString)
            End if
        End if
    End Sub

    ''' <summary>
    ''' The delete button is enabled only while an entry of the team list is selected, so
    ''' ButtonTeamMitarbeiterDelete_Click normally finds a selection to remove.
    ''' </summary>
    Private Sub ListBoxTeamMitarbeiter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBoxTeamMitarbeiter.SelectedIndexChanged
        If ListBoxTeamMitarbeiter.SelectedItem <> "" Then
            ButtonTeamMitarbeiterDelete.Enabled = True
        Else
            ButtonTeamMitarbeiterDelete.Enabled = False
        End if
    End Sub

    Private Sub CheckedListBoxArbeitstage_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The eight checklist items map to Arbeitstage(1) through Arbeitstage(8), with item j - 1
        ' feeding slot j, so the list must hold at least eight items.
        For j As Integer = 1 To 8
            maSel.Arbeitstage(j) = CheckedListBoxArbeitstage.GetItemCheckState(j - 1)
        Next
    End Sub

    Private Sub CheckedListBoxArbeitstage_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Monthly target for month 1 is built from the hour and minute spinners together;
    ''' Convert.ToInt32 rounds a Decimal to the nearest whole number, halves to the even one. Hours
    ''' above 23 roll into days, so 38 hours 30 minutes becomes TimeSpan(38, 30, 0), one day 14:30,
    ''' and the total is kept.
    ''' </summary>
    Private Sub NumericUpDownStunden1_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownStunden1.LostFocus
        maSel.ArbeitszeitMonat(1) = New TimeSpan(Convert.toInt32(NumericUpDownStunden1.Value), Convert.toInt32(NumericUpDownMinunten1.Value), 0)
    End Sub

    ''' <summary>
    ''' The minute spinner rebuilds the same pair as the hour spinner, so whichever of the two loses
    ''' focus last decides the stored value; the same holds for months 2 to 12 below.
    ''' </summary>
    Private Sub NumericUpDownMinunten1_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownMinunten1.LostFocus
        maSel.ArbeitszeitMonat(1) = New TimeSpan(Convert.toInt32(NumericUpDownStunden1.Value), Convert.toInt32(NumericUpDownMinunten1.Value), 0)

    End Sub

    Private Sub NumericUpDownStunden2_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownStunden2.LostFocus
        maSel.ArbeitszeitMonat(2) = New TimeSpan(Convert.toInt32(NumericUpDownStunden2.Value), Convert.toInt32(NumericUpDownMinunten2.Value), 0)
    End Sub

    Private Sub NumericUpDownMinunten2_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownMinunten2.LostFocus
        maSel.ArbeitszeitMonat(2) = New TimeSpan(Convert.toInt32(NumericUpDownStunden2.Value), Convert.toInt32(NumericUpDownMinunten2.Value), 0)
    End Sub

    Private Sub NumericUpDownStunden3_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownStunden3.LostFocus
        maSel.ArbeitszeitMonat(3) = New TimeSpan(Convert.toInt32(NumericUpDownStunden3.Value), Convert.toInt32(NumericUpDownMinunten3.Value), 0)
    End Sub

    Private Sub NumericUpDownMinunten3_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownMinunten3.LostFocus
        maSel.ArbeitszeitMonat(3) = New TimeSpan(Convert.toInt32(NumericUpDownStunden3.Value), Convert.toInt32(NumericUpDownMinunten3.Value), 0)
    End Sub

    Private Sub NumericUpDownStunden4_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownStunden4.LostFocus
        maSel.ArbeitszeitMonat(4) = New TimeSpan(Convert.toInt32(NumericUpDownStunden4.Value), Convert.toInt32(NumericUpDownMinunten4.Value), 0)
    End Sub

    Private Sub NumericUpDownMinunten4_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownMinunten4.LostFocus
        maSel.ArbeitszeitMonat(4) = New TimeSpan(Convert.toInt32(NumericUpDownStunden4.Value), Convert.toInt32(NumericUpDownMinunten4.Value), 0)
    End Sub

    Private Sub NumericUpDownStunden5_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownStunden5.LostFocus
        maSel.ArbeitszeitMonat(5) = New TimeSpan(Convert.toInt32(NumericUpDownStunden5.Value), Convert.toInt32(NumericUpDownMinunten5.Value), 0)
    End Sub

    Private Sub NumericUpDownMinunten5_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownMinunten5.LostFocus
        maSel.ArbeitszeitMonat(5) = New TimeSpan(Convert.toInt32(NumericUpDownStunden5.Value), Convert.toInt32(NumericUpDownMinunten5.Value), 0)
    End Sub

    Private Sub NumericUpDownStunden6_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownStunden6.LostFocus
        maSel.ArbeitszeitMonat(6) = New TimeSpan(Convert.toInt32(NumericUpDownStunden6.Value), Convert.toInt32(NumericUpDownMinunten6.Value), 0)
    End Sub

    Private Sub NumericUpDownMinunten6_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownMinunten6.LostFocus
        maSel.ArbeitszeitMonat(6) = New TimeSpan(Convert.toInt32(NumericUpDownStunden6.Value), Convert.toInt32(NumericUpDownMinunten6.Value), 0)
    End Sub

    Private Sub NumericUpDownStunden7_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownStunden7.LostFocus
        maSel.ArbeitszeitMonat(7) = New TimeSpan(Convert.toInt32(NumericUpDownStunden7.Value), Convert.toInt32(NumericUpDownMinunten7.Value), 0)
    End Sub

    Private Sub NumericUpDownMinunten7_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownMinunten7.LostFocus
        maSel.ArbeitszeitMonat(7) = New TimeSpan(Convert.toInt32(NumericUpDownStunden7.Value), Convert.toInt32(NumericUpDownMinunten7.Value), 0)
    End Sub

    Private Sub NumericUpDownStunden8_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownStunden8.LostFocus
        maSel.ArbeitszeitMonat(8) = New TimeSpan(Convert.toInt32(NumericUpDownStunden8.Value), Convert.toInt32(NumericUpDownMinunten8.Value), 0)
    End Sub

    Private Sub NumericUpDownMinunten8_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownMinunten8.LostFocus
        maSel.ArbeitszeitMonat(8) = New TimeSpan(Convert.toInt32(NumericUpDownStunden8.Value), Convert.toInt32(NumericUpDownMinunten8.Value), 0)
    End Sub

    Private Sub NumericUpDownStunden9_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownStunden9.LostFocus
        maSel.ArbeitszeitMonat(9) = New TimeSpan(Convert.toInt32(NumericUpDownStunden9.Value), Convert.toInt32(NumericUpDownMinunten9.Value), 0)
    End Sub

    Private Sub NumericUpDownMinunten9_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownMinunten9.LostFocus
        maSel.ArbeitszeitMonat(9) = New TimeSpan(Convert.toInt32(NumericUpDownStunden9.Value), Convert.toInt32(NumericUpDownMinunten9.Value), 0)
    End Sub

    Private Sub NumericUpDownStunden10_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownStunden10.LostFocus
        maSel.ArbeitszeitMonat(10) = New TimeSpan(Convert.toInt32(NumericUpDownStunden10.Value), Convert.toInt32(NumericUpDownMinunten10.Value), 0)
    End Sub

    Private Sub NumericUpDownMinunten10_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownMinunten10.LostFocus
        maSel.ArbeitszeitMonat(10) = New TimeSpan(Convert.toInt32(NumericUpDownStunden10.Value), Convert.toInt32(NumericUpDownMinunten10.Value), 0)
    End Sub

    Private Sub NumericUpDownStunden11_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownStunden11.LostFocus
        maSel.ArbeitszeitMonat(11) = New TimeSpan(Convert.toInt32(NumericUpDownStunden11.Value), Convert.toInt32(NumericUpDownMinunten11.Value), 0)
    End Sub

    Private Sub NumericUpDownMinunten11_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownMinunten11.LostFocus
        maSel.ArbeitszeitMonat(11) = New TimeSpan(Convert.toInt32(NumericUpDownStunden11.Value), Convert.toInt32(NumericUpDownMinunten11.Value), 0)
    End Sub

    Private Sub NumericUpDownStunden12_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownStunden12.LostFocus
        maSel.ArbeitszeitMonat(12) = New TimeSpan(Convert.toInt32(NumericUpDownStunden12.Value), Convert.toInt32(NumericUpDownMinunten12.Value), 0)
    End Sub

    Private Sub NumericUpDownMinunten12_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownMinunten12.LostFocus
        maSel.ArbeitszeitMonat(12) = New TimeSpan(Convert.toInt32(NumericUpDownStunden12.Value), Convert.toInt32(NumericUpDownMinunten12.Value), 0)
    End Sub
    ''' <summary>
    ''' Runs the tidy-up on the weekday row still selected before the user can pick another day, so
    ''' the row being left is normalised while the combo's index still points at it.
    ''' </summary>
    Private Sub ComboBoxWochentag_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxWochentag.GotFocus
        ZeitKontrolle()

    End Sub

    ''' <summary>
    ''' Reloads the eight shift pickers and the per-weekday time for the newly chosen weekday. The
    ''' Focused test means selection changes made while the combo lacks focus leave the pickers and
    ''' the model alone.
    ''' </summary>
    Private Sub ComboBoxSchicht_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxWochentag.SelectedIndexChanged
        If ComboBoxWochentag.Focused  then
            ' Slots 1 to 8 of row SelectedIndex + 1 are shown as times of today, since a picker
            ' needs a DateTime. An end slot of 24:00, as set by ZeitKontrolle, shows as tomorrow
            ' 00:00, and if that picker later loses focus its TimeOfDay of 00:00 is written back.
            DateTimePicker1.Value = Today.Add(maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 1))
            DateTimePicker2.Value = Today.Add(maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 2))
            DateTimePicker3.Value = Today.Add(maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 3))
            DateTimePicker4.Value = Today.Add(maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 4))
            DateTimePicker5.Value = Today.Add(maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 5))
            DateTimePicker6.Value = Today.Add(maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 6))
            DateTimePicker7.Value = Today.Add(maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 7))
            DateTimePicker8.Value = Today.Add(maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 8))
       
            ' The same weekday index selects which weekday property of maSel feeds the single
            ' per-weekday picker, which DateTimePickerUrlaubZeit_LostFocus writes back through the
            ' same mapping.
            Select Case ComboBoxWochentag.SelectedIndex
                Case 0
                    DateTimePickerUrlaubZeit.Value = Today.Add(maSel.ArbeitszeitMontag)
                Case 1
                    DateTimePickerUrlaubZeit.Value = Today.Add(maSel.ArbeitszeitDienstag)
                Case 2
                    DateTimePickerUrlaubZeit.Value = Today.Add(maSel.ArbeitszeitMittwoch)
                Case 3
                    DateTimePickerUrlaubZeit.Value = Today.Add(maSel.ArbeitszeitDonnerstag)
                Case 4
                    DateTimePickerUrlaubZeit.Value = Today.Add(maSel.ArbeitszeitFreitag)
                Case 5
                    DateTimePickerUrlaubZeit.Value = Today.Add(maSel.ArbeitszeitSamstag)
                Case 6
                    DateTimePickerUrlaubZeit.Value = Today.Add(maSel.ArbeitszeitSonntag)
                Case 7
                    DateTimePickerUrlaubZeit.Value = Today.Add(maSel.ArbeitszeitSonntag)

            End Select
        End if
    End Sub

    Private Sub DateTimePicker1_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.LostFocus
        ' Only the time of day is kept and the picker's date is dropped; the row is taken from the
        ' combo's current index at the moment focus leaves, so the value lands in whichever
        ' weekday is selected then.
        maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 1) = DateTimePicker1.Value.TimeOfDay
    End Sub

    Private Sub DateTimePicker2_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker2.LostFocus
        maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 2) = DateTimePicker2.Value.TimeOfDay
    End Sub

    Private Sub DateTimePicker3_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker3.LostFocus
        maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 3) = DateTimePicker3.Value.TimeOfDay
    End Sub

    Private Sub DateTimePicker4_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker4.LostFocus
        maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 4) = DateTimePicker4.Value.TimeOfDay
    End Sub

    Private Sub DateTimePicker5_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker5.LostFocus
        maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 5) = DateTimePicker5.Value.TimeOfDay
    End Sub

    Private Sub DateTimePicker6_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker6.LostFocus
        maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 6) = DateTimePicker6.Value.TimeOfDay
    End Sub

    Private Sub DateTimePicker7_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker7.LostFocus
        maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 7) = DateTimePicker7.Value.TimeOfDay
    End Sub

    Private Sub DateTimePicker8_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker8.LostFocus
        maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 8) = DateTimePicker8.Value.TimeOfDay
    End Sub

    ''' <summary>
    ''' Cleans up the four start/end pairs (1,2), (3,4), (5,6) and (7,8) in the selected weekday's
    ''' row of maSel.zeiten. Every pair is first given an end and only then checked for equal
    ''' values.
    ''' </summary>
    Private Sub ZeitKontrolle()
        ' With no member selected there is nothing to tidy, so the whole routine does nothing.
        If Not IsNothing(maSel) Then
            ' A pair with a start but an end of zero gets an end of 24:00. For example, start
            ' 22:00 with end 00:00 becomes 22:00 to 24:00, a shift running to midnight.
            If maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 1).TotalMinutes > 0 And maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 2).TotalMinutes = 0 Then
                maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 2) = New TimeSpan(24, 0, 0)
            End If

            If maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 3).TotalMinutes > 0 And maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 4).TotalMinutes = 0 Then
                maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 4) = New TimeSpan(24, 0, 0)
            End If

            If maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 5).TotalMinutes > 0 And maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 6).TotalMinutes = 0 Then
                maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 6) = New TimeSpan(24, 0, 0)
            End If

            If maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 7).TotalMinutes > 0 And maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 8).TotalMinutes = 0 Then
                maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 8) = New TimeSpan(24, 0, 0)
            End If


            ' A pair whose start equals its end is cleared to zero. For example, 08:00 to 08:00
            ' becomes 00:00 to 00:00, and a pair that was already all zero stays so. Because the
            ' 24:00 step runs first, a start of 22:00 with a zero end is no longer equal here and
            ' survives.
            If maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 1).TotalMinutes = maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 2).TotalMinutes Then
                maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 1) = New TimeSpan(0, 0, 0)
                maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 2) = New TimeSpan(0, 0, 0)
            End If

            If maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 3).TotalMinutes = maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 4).TotalMinutes Then
                maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 3) = New TimeSpan(0, 0, 0)
                maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 4) = New TimeSpan(0, 0, 0)
            End If

            If maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 5).TotalMinutes = maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 6).TotalMinutes Then
                maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 5) = New TimeSpan(0, 0, 0)
                maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 6) = New TimeSpan(0, 0, 0)
            End If

            If maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 7).TotalMinutes = maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 8).TotalMinutes Then
                maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 7) = New TimeSpan(0, 0, 0)
                maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 8) = New TimeSpan(0, 0, 0)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Writes all eight weekday check states into Arbeitstage(1..8) whenever the selection in the
    ''' list changes, copying the whole list rather than just the item that was clicked.
    ''' </summary>
    Private Sub CheckedListBoxArbeitstage_SelectedIndexChanged_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBoxArbeitstage.SelectedIndexChanged
        For j As Integer = 1 To 8
            maSel.Arbeitstage(j) = CheckedListBoxArbeitstage.GetItemChecked(j - 1)
        Next
    End Sub

    ''' <summary>
    ''' Stores the balance as a signed count of minutes. The minutes share the sign of the hours, so
    ''' 2 h 30 min gives 150 and -2 h 30 min gives -150. With 0 hours the minutes always count as
    ''' positive, so a negative balance under one hour cannot be entered this way.
    ''' </summary>
    Private Sub NumericUpDownRestZeitStd_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownRestZeitStd.LostFocus
        If NumericUpDownRestZeitStd.Value >= 0 Then
            maSel.RestZeitkonto = NumericUpDownRestZeitStd.Value * 60 + NumericUpDownRestZeitMin.Value
        Else
            maSel.RestZeitkonto = NumericUpDownRestZeitStd.Value * 60 - NumericUpDownRestZeitMin.Value

        End If

    End Sub

    ''' <summary>
    ''' Same formula as the hour spinner, so either control losing focus stores the combined value
    ''' from both.
    ''' </summary>
    Private Sub NumericUpDownRestZeitMin_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownRestZeitMin.LostFocus
        If NumericUpDownRestZeitStd.Value >= 0 Then
            maSel.RestZeitkonto = NumericUpDownRestZeitStd.Value * 60 + NumericUpDownRestZeitMin.Value
        Else
            maSel.RestZeitkonto = NumericUpDownRestZeitStd.Value * 60 - NumericUpDownRestZeitMin.Value

        End If
    End Sub

    ''' <summary>
    ''' Overtime balance is kept in minutes with the same sign rule as the time balance: -1 h 15 min
    ''' gives -75 and 1 h 15 min gives 75.
    ''' </summary>
    Private Sub NumericUpDownRestÜZeitStd_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownRestÜZeitStd.LostFocus
        If NumericUpDownRestÜZeitStd.Value >= 0 Then
            maSel.RestÜberzeit = NumericUpDownRestÜZeitStd.Value * 60 + NumericUpDownRestÜZeitMin.Value
        Else
            maSel.RestÜberzeit = NumericUpDownRestÜZeitStd.Value * 60 - NumericUpDownRestÜZeitMin.Value

        End If
    End Sub

    ''' <summary>
    ''' Mirrors the hour handler so the minute spinner alone also updates the stored overtime total.
    ''' </summary>
    Private Sub NumericUpDownRestÜZeitMin_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownRestÜZeitMin.LostFocus
        If NumericUpDownRestÜZeitStd.Value >= 0 Then
            maSel.RestÜberzeit = NumericUpDownRestÜZeitStd.Value * 60 + NumericUpDownRestÜZeitMin.Value
        Else
            maSel.RestÜberzeit = NumericUpDownRestÜZeitStd.Value * 60 - NumericUpDownRestÜZeitMin.Value

        End If
    End Sub

    ''' <summary>
    ''' Removes the selected name from the selected team's member collection and from the team list
    ''' box. The two index checks guard the SelectedItem lookups; VB's And evaluates both sides
    ''' either way.
    ''' </summary>
    Private Sub ButtonTeamMitarbeiterDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTeamMitarbeiterDelete.Click
        If ListBoxTeamMitarbeiter.SelectedIndex > -1 And ListBoxTeams.SelectedIndex > -1 Then
            teams(ListBoxTeams.SelectedItem).Mitarbeiter.Remove(ListBoxTeamMitarbeiter.SelectedItem)
            ListBoxTeamMitarbeiter.Items.Remove(ListBoxTeamMitarbeiter.SelectedItem)
            ' After the removal no entry is selected, so the button is switched off to match the
            ' rule kept by the selection handler.
            ButtonTeamMitarbeiterDelete.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Records whether targets are monthly from the state of the month button. Only a change that
    ''' happens while the week button itself has focus is written, so changes caused while loading a
    ''' member do not overwrite the model.
    ''' </summary>
    Private Sub RadioButtonWoche_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonWoche.CheckedChanged
        If RadioButtonWoche.Focused Then
            maSel.Monatsarbeitszeit = RadioButtonMonat.Checked
        End If

    End Sub

    Private Sub TextBoxName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxName.TextChanged

    End Sub

    Private Sub NumericUpDownStunden1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownStunden1.ValueChanged

    End Sub

    ''' <summary>
    ''' After a yes/no confirmation, copies the on-screen targets to every member in ma. The values
    ''' come from the controls, not from maSel, so values typed but not yet committed by a LostFocus
    ''' are copied too.
    ''' </summary>
    Private Sub ButtonSollzeitenÜbertragen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSollzeitenÜbertragen.Click
        If System.Windows.Forms.MessageBox.Show("Wollen Sie wirklich diese Sollzeiten auf alle Mitarbeiter übertragen?", "Sollzeiten", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            ' Each member gets all twelve monthly targets, each built from its hour and minute
            ' spinner with the same rounding as the single-month handlers.
            For Each mitarbeiter As Class_Mitglieder In ma.Values
                mitarbeiter.ArbeitszeitMonat(1) = New TimeSpan(Convert.toInt32(NumericUpDownStunden1.Value), Convert.toInt32(NumericUpDownMinunten1.Value), 0)
                mitarbeiter.ArbeitszeitMonat(2) = New TimeSpan(Convert.toInt32(NumericUpDownStunden2.Value), Convert.toInt32(NumericUpDownMinunten2.Value), 0)
                mitarbeiter.ArbeitszeitMonat(3) = New TimeSpan(Convert.toInt32(NumericUpDownStunden3.Value), Convert.toInt32(NumericUpDownMinunten3.Value), 0)
                mitarbeiter.ArbeitszeitMonat(4) = New TimeSpan(Convert.toInt32(NumericUpDownStunden4.Value), Convert.toInt32(NumericUpDownMinunten4.Value), 0)
                mitarbeiter.ArbeitszeitMonat(5) = New TimeSpan(Convert.toInt32(NumericUpDownStunden5.Value), Convert.toInt32(NumericUpDownMinunten5.Value), 0)
                mitarbeiter.ArbeitszeitMonat(6) = New TimeSpan(Convert.toInt32(NumericUpDownStunden6.Value), Convert.toInt32(NumericUpDownMinunten6.Value), 0)
                mitarbeiter.ArbeitszeitMonat(7) = New TimeSpan(Convert.toInt32(NumericUpDownStunden7.Value), Convert.toInt32(NumericUpDownMinunten7.Value), 0)
                mitarbeiter.ArbeitszeitMonat(8) = New TimeSpan(Convert.toInt32(NumericUpDownStunden8.Value), Convert.toInt32(NumericUpDownMinunten8.Value), 0)
                mitarbeiter.ArbeitszeitMonat(9) = New TimeSpan(Convert.toInt32(NumericUpDownStunden9.Value), Convert.toInt32(NumericUpDownMinunten9.Value), 0)
                mitarbeiter.ArbeitszeitMonat(10) = New TimeSpan(Convert.toInt32(NumericUpDownStunden10.Value), Convert.toInt32(NumericUpDownMinunten10.Value), 0)
                mitarbeiter.ArbeitszeitMonat(11) = New TimeSpan(Convert.toInt32(NumericUpDownStunden11.Value), Convert.toInt32(NumericUpDownMinunten11.Value), 0)
                mitarbeiter.ArbeitszeitMonat(12) = New TimeSpan(Convert.toInt32(NumericUpDownStunden12.Value), Convert.toInt32(NumericUpDownMinunten12.Value), 0)

                ' The seven weekday times come from the dedicated Mo to So pickers, and only their
                ' time of day is stored.
                mitarbeiter.ArbeitszeitMontag = DateTimePickerMo.Value.TimeOfDay
                mitarbeiter.ArbeitszeitDienstag = DateTimePickerDi.Value.TimeOfDay
                mitarbeiter.ArbeitszeitMittwoch = DateTimePickerMi.Value.TimeOfDay
                mitarbeiter.ArbeitszeitDonnerstag = DateTimePickerDo.Value.TimeOfDay
                mitarbeiter.ArbeitszeitFreitag = DateTimePickerFr.Value.TimeOfDay
                mitarbeiter.ArbeitszeitSamstag = DateTimePickerSa.Value.TimeOfDay
                mitarbeiter.ArbeitszeitSonntag = DateTimePickerSo.Value.TimeOfDay

            Next
        End If
    End Sub

    Private Sub DateTimePickerMo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePickerMo.ValueChanged

    End Sub


    Private Sub NumericUpDownRestZeitStd_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownRestZeitStd.ValueChanged

    End Sub

    Private Sub NumericUpDownRestÜZeitStd_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownRestÜZeitStd.ValueChanged

    End Sub



    ''' <summary>
    ''' Writes the picker's time into the weekday property chosen by the combo's current index; this
    ''' is the reverse of the load in ComboBoxSchicht_SelectedIndexChanged. An index outside 0 to 7,
    ''' such as -1 with no weekday selected, matches no case, and nothing is stored.
    ''' </summary>
    Private Sub DateTimePickerUrlaubZeit_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePickerUrlaubZeit.LostFocus
        Select Case ComboBoxWochentag.SelectedIndex
            Case 0
                maSel.ArbeitszeitMontag = DateTimePickerUrlaubZeit.Value.TimeOfDay
            Case 1
                maSel.ArbeitszeitDienstag = DateTimePickerUrlaubZeit.Value.TimeOfDay
            Case 2
                maSel.ArbeitszeitMittwoch = DateTimePickerUrlaubZeit.Value.TimeOfDay
            Case 3
                maSel.ArbeitszeitDonnerstag = DateTimePickerUrlaubZeit.Value.TimeOfDay
            Case 4
                maSel.ArbeitszeitFreitag = DateTimePickerUrlaubZeit.Value.TimeOfDay
            Case 5
                maSel.ArbeitszeitSamstag = DateTimePickerUrlaubZeit.Value.TimeOfDay
            Case 6
                maSel.ArbeitszeitSonntag = DateTimePickerUrlaubZeit.Value.TimeOfDay
            Case 7
                maSel.ArbeitszeitSonntag = DateTimePickerUrlaubZeit.Value.TimeOfDay

        End Select
    End Sub

    Private Sub DateTimePickerUrlaubZeit_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePickerUrlaubZeit.ValueChanged

    End Sub

    Private Sub NumericUpDownRestPunkte_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownRestPunkte.ValueChanged

    End Sub

    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged

    End Sub

    Private Sub CheckedListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBox1.SelectedIndexChanged
        ' Twelve checklist items map to MonatAktiv(1) through MonatAktiv(12), item j - 1 to month
        ' j, and all twelve are rewritten on each selection change.
        For j As Integer = 1 To 12
            maSel.MonatAktiv(j) = CheckedListBox1.GetItemChecked(j - 1)
        Next

    End Sub

    Private Sub TextBoxKürzel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxKürzel.TextChanged

    End Sub

    Private Sub TextBoxKürzel_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxKürzel.LostFocus
        ' The short name is stored only while its text box is enabled, so a disabled box never
        ' overwrites NameKurz with whatever text it shows.
        If TextBoxKürzel.Enabled Then maSel.NameKurz = TextBoxKürzel.Text
    End Sub
End Class
