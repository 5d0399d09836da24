' Edits the member held in maSel through a form with a staff tab and a teams tab. Each control
' writes its value straight into that object when it loses focus, with no separate save step.
' Names must be unique across the shared ma collection, and a rename is carried into every team's
' member list so that team membership follows the new name. Per-weekday time slots live in
' maSel.zeiten, indexed by the weekday combo box position plus one; choosing a weekday loads them
' into eight pickers, and ZeitKontrolle normalizes them when the combo box gains focus. Several
' handlers check Focused so that values set by code are not written back into maSel, and only
' ZeitKontrolle checks maSel for Nothing.
Partial Public Class FrmMitglieder
    Inherits System.Windows.Forms.Form

#Region "Mitarbeiter Tab"

    ''' <summary>
    ''' Checks and applies a rename when the name box loses focus. Every member except maSel itself
    ''' is compared with the typed name. Any match shows a warning and leaves maSel, ma and the
    ''' teams unchanged, while the typed text stays in the box. Leaving maSel out of the scan lets
    ''' an unchanged name pass, so it is simply re-keyed under itself.
    ''' </summary>
    Private Sub TextBoxName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxName.LostFocus
        ' ok acts as a flag: 0 means no clash was found, 1 means at least one was.
        Dim ok, u As Integer
        ok = 0
        For Each ma1 As Class_Mitglieder In ma.Values
            If ma1.name = TextBoxName.Text And ma1 IsNot maSel Then
                ok = 1
                ' The warning sits inside the loop, so it is shown once for each clashing member.
                sf.MSG("Warnung", "Dieser Name existiert schon. Bitte wählen Sie einen anderen Namen!", ClassSFTool.MyMessageBox.Ok)
            End If
        Next

        If ok = 0 Then
            ' Name im Team auch ändern
            For Each team1 As ClassTeam In teams.Values
                For w As Integer = 0 To team1.Mitarbeiter.Count - 1
                    If team1.Mitarbeiter.Item(w) = maSel.name Then
                        team1.Mitarbeiter.Item(w) = TextBoxName.Text
                    End If
                Next
            Next

            ' ma is keyed by name, so the entry is removed under the old key before the name
            ' changes and added again under the new key. Example: renaming "A" to "B" removes key
            ' "A", sets the name to "B", then adds key "B".
            ma.Remove(maSel.name)
            maSel.name = TextBoxName.Text
            ma.Add(maSel.name, maSel)


            'Listbox FrmMitarbeiter refreshen

            ListBoxMitarbeiter.Items.Clear()
            ' The list is rebuilt from ma so that the new name replaces the old one.
            For Each ma11 As Class_Mitglieder In ma.Values
                ListBoxMitarbeiter.Items.Add(ma11.name)
            Next
            ' The list is sorted, so the renamed entry is selected by its name.
            ListBoxMitarbeiter.SelectedItem = maSel.name

        End If
    End Sub

    ''' <summary>
    ''' Each weekday picker stores only the time part of its value as that day's working time; the
    ''' date part is dropped.
    ''' </summary>
    Private Sub DateTimePickerMo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePickerMo.LostFocus
        maSel.ArbeitszeitMontag = DateTimePickerMo.Value.TimeOfDay
    End Sub
    Private Sub DateTimePickerDi_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePickerDi.LostFocus
        maSel.ArbeitszeitDienstag = DateTimePickerDi.Value.TimeOfDay
    End Sub
    Private Sub DateTimePickerMi_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePickerMi.LostFocus
        maSel.ArbeitszeitMittwoch = DateTimePickerMi.Value.TimeOfDay
    End Sub
    Private Sub DateTimePickerDo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePickerDo.LostFocus
        maSel.ArbeitszeitDonnerstag = DateTimePickerDo.Value.TimeOfDay
    End Sub
    Private Sub DateTimePickerFr_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePickerFr.LostFocus
        maSel.ArbeitszeitFreitag = DateTimePickerFr.Value.TimeOfDay
    End Sub
    Private Sub DateTimePickerSa_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePickerSa.LostFocus
        maSel.ArbeitszeitSamstag = DateTimePickerSa.Value.TimeOfDay
    End Sub
    Private Sub DateTimePickerSo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePickerSo.LostFocus
        maSel.ArbeitszeitSonntag = DateTimePickerSo.Value.TimeOfDay
    End Sub
    ''' <summary>
    ''' CheckedChanged also fires when code sets Checked while a member is loaded, so only a change
    ''' made while the user has focus is written to maSel.
    ''' </summary>
    Private Sub RadioButtonMonat_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonMonat.CheckedChanged
        If RadioButtonMonat.Focused = True Then
            maSel.Monatsarbeitszeit = RadioButtonMonat.Checked
        End If

    End Sub
    ''' <summary>
    ''' The remaining-leave, points and yearly-leave controls copy their Value into maSel unchanged
    ''' when they lose focus.
    ''' </summary>
    Private Sub NumericUpDownResturlaub_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownResturlaub.LostFocus
        maSel.resturlaub = NumericUpDownResturlaub.Value
    End Sub

    Private Sub NumericUpDownRestPunkte_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownRestPunkte.LostFocus
        maSel.punkte = NumericUpDownRestPunkte.Value
    End Sub
    Private Sub NumericUpDownJahresurlaub_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownJahresurlaub.LostFocus
        maSel.urlaubstage = NumericUpDownJahresurlaub.Value
    End Sub
    ''' <summary>
    ''' Closes the editor by hiding it, so the instance stays alive. It then resets prg.Teamwahl to
    ''' 0, empties the main form's team combo box, refills it through prg.ComboFill and redraws the
    ''' main picture box so that edits made here appear there.
    ''' </summary>
    Private Sub ButtonAbbruch_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Hide()
        prg.Teamwahl = 0
        FrmMain.ComboBoxTeamwahl.Items.Clear()
        prg.ComboFill()
        FrmMain.PictureBox1.Refresh()
    End Sub
    Private Sub DateTimePickerGeb_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePickerGeb.LostFocus
        maSel.Geburtstag = DateTimePickerGeb.Value
    End Sub

#End Region

#Region "Teams Tab"

    ''' <summary>
    ''' Adds the selected member's name to the selected team, both in the team object and in the
    ''' team member list box. Comparing a selected item with "" treats no selection (Nothing) as
    ''' empty, so nothing happens unless both lists have a selection.
    ''' </summary>
    Private Sub ButtonTeamMitarbeiterAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonTeamMitarbeiterAdd.Click
        Dim vorhanden As Boolean
        If ListBoxMitarbeiter.SelectedItem <> "" And ListBoxTeams.SelectedItem <> "" Then
            vorhanden = False
            ' teams is looked up by the selected team's name. The scan turns the add into a no-op
            ' when the name is already in that team.
            For Each m As String In teams.Item(ListBoxTeams.SelectedItem).Mitarbeiter
                If m = ListBoxMitarbeiter.SelectedItem.ToString Then vorhanden = True
            Next
            If vorhanden = False Then
                teams.Item(ListBoxTeams.SelectedItem).AddMitarbeiter(ListBoxMitarbeiter.SelectedItem.ToString)
                ListBoxTeamMitarbeiter.Items.Add(ListBoxMitarbeiter.SelectedItem.ToString)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The delete button is enabled only while a team member is selected; no selection compares
    ''' equal to "".
    ''' </summary>
    Private Sub ListBoxTeamMitarbeiter_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBoxTeamMitarbeiter.SelectedIndexChanged
        If ListBoxTeamMitarbeiter.SelectedItem <> "" Then
            ButtonTeamMitarbeiterDelete.Enabled = True
        Else
            ButtonTeamMitarbeiterDelete.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Checked-list items 0 to 7 map to Arbeitstage(1) to Arbeitstage(8), hence the i - 1 offset.
    ''' </summary>
    Private Sub CheckedListBoxArbeitstage_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckedListBoxArbeitstage.LostFocus
        For i As Integer = 1 To 8
            maSel.Arbeitstage(i) = CheckedListBoxArbeitstage.GetItemCheckState(i - 1)
        Next
    End Sub

    Private Sub CheckedListBoxArbeitstage_SelectedIndexChanged_1(sender As Object, e As EventArgs)
    End Sub

    Private Sub NumericUpDownStunden1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownStunden1.LostFocus
        ' Each month's hour and minute controls rebuild ArbeitszeitMonat for that month from both
        ' values, so leaving either control stores the current pair. Months 1 to 12 use indices 1
        ' to 12. Example: 38 hours and 30 minutes give TimeSpan 1.14:30:00, and minutes above 59
        ' roll over into hours.
        maSel.ArbeitszeitMonat(1) = New TimeSpan(Convert.ToInt32(NumericUpDownStunden1.Value), Convert.ToInt32(NumericUpDownMinunten1.Value), 0)
    End Sub
    Private Sub NumericUpDownMinunten1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownMinunten1.LostFocus
        maSel.ArbeitszeitMonat(1) = New TimeSpan(Convert.ToInt32(NumericUpDownStunden1.Value), Convert.ToInt32(NumericUpDownMinunten1.Value), 0)
    End Sub
    Private Sub NumericUpDownStunden2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownStunden2.LostFocus
        maSel.ArbeitszeitMonat(2) = New TimeSpan(Convert.ToInt32(NumericUpDownStunden2.Value), Convert.ToInt32(NumericUpDownMinunten2.Value), 0)
    End Sub
    Private Sub NumericUpDownMinunten2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownMinunten2.LostFocus
        maSel.ArbeitszeitMonat(2) = New TimeSpan(Convert.ToInt32(NumericUpDownStunden2.Value), Convert.ToInt32(NumericUpDownMinunten2.Value), 0)
    End Sub
    Private Sub NumericUpDownStunden3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownStunden3.LostFocus
        maSel.ArbeitszeitMonat(3) = New TimeSpan(Convert.ToInt32(NumericUpDownStunden3.Value), Convert.ToInt32(NumericUpDownMinunten3.Value), 0)
    End Sub
    Private Sub NumericUpDownMinunten3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownMinunten3.LostFocus
        maSel.ArbeitszeitMonat(3) = New TimeSpan(Convert.ToInt32(NumericUpDownStunden3.Value), Convert.ToInt32(NumericUpDownMinunten3.Value), 0)
    End Sub
    Private Sub NumericUpDownStunden4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownStunden4.LostFocus
        maSel.ArbeitszeitMonat(4) = New TimeSpan(Convert.ToInt32(NumericUpDownStunden4.Value), Convert.ToInt32(NumericUpDownMinunten4.Value), 0)
    End Sub
    Private Sub NumericUpDownMinunten4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownMinunten4.LostFocus
        maSel.ArbeitszeitMonat(4) = New TimeSpan(Convert.ToInt32(NumericUpDownStunden4.Value), Convert.ToInt32(NumericUpDownMinunten4.Value), 0)
    End Sub
    Private Sub NumericUpDownStunden5_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownStunden5.LostFocus
        maSel.ArbeitszeitMonat(5) = New TimeSpan(Convert.ToInt32(NumericUpDownStunden5.Value), Convert.ToInt32(NumericUpDownMinunten5.Value), 0)
    End Sub
    Private Sub NumericUpDownMinunten5_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownMinunten5.LostFocus
        maSel.ArbeitszeitMonat(5) = New TimeSpan(Convert.ToInt32(NumericUpDownStunden5.Value), Convert.ToInt32(NumericUpDownMinunten5.Value), 0)
    End Sub
    Private Sub NumericUpDownStunden6_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownStunden6.LostFocus
        maSel.ArbeitszeitMonat(6) = New TimeSpan(Convert.ToInt32(NumericUpDownStunden6.Value), Convert.ToInt32(NumericUpDownMinunten6.Value), 0)
    End Sub
    Private Sub NumericUpDownMinunten6_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownMinunten6.LostFocus
        maSel.ArbeitszeitMonat(6) = New TimeSpan(Convert.ToInt32(NumericUpDownStunden6.Value), Convert.ToInt32(NumericUpDownMinunten6.Value), 0)
    End Sub
    Private Sub NumericUpDownStunden7_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownStunden7.LostFocus
        maSel.ArbeitszeitMonat(7) = New TimeSpan(Convert.ToInt32(NumericUpDownStunden7.Value), Convert.ToInt32(NumericUpDownMinunten7.Value), 0)
    End Sub
    Private Sub NumericUpDownMinunten7_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownMinunten7.LostFocus
        maSel.ArbeitszeitMonat(7) = New TimeSpan(Convert.ToInt32(NumericUpDownStunden7.Value), Convert.ToInt32(NumericUpDownMinunten7.Value), 0)
    End Sub
    Private Sub NumericUpDownStunden8_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownStunden8.LostFocus
        maSel.ArbeitszeitMonat(8) = New TimeSpan(Convert.ToInt32(NumericUpDownStunden8.Value), Convert.ToInt32(NumericUpDownMinunten8.Value), 0)
    End Sub
    Private Sub NumericUpDownMinunten8_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownMinunten8.LostFocus
        maSel.ArbeitszeitMonat(8) = New TimeSpan(Convert.ToInt32(NumericUpDownStunden8.Value), Convert.ToInt32(NumericUpDownMinunten8.Value), 0)
    End Sub
    Private Sub NumericUpDownStunden9_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownStunden9.LostFocus
        maSel.ArbeitszeitMonat(9) = New TimeSpan(Convert.ToInt32(NumericUpDownStunden9.Value), Convert.ToInt32(NumericUpDownMinunten9.Value), 0)
    End Sub
    Private Sub NumericUpDownMinunten9_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownMinunten9.LostFocus
        maSel.ArbeitszeitMonat(9) = New TimeSpan(Convert.ToInt32(NumericUpDownStunden9.Value), Convert.ToInt32(NumericUpDownMinunten9.Value), 0)
    End Sub
    Private Sub NumericUpDownStunden10_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownStunden10.LostFocus
        maSel.ArbeitszeitMonat(10) = New TimeSpan(Convert.ToInt32(NumericUpDownStunden10.Value), Convert.ToInt32(NumericUpDownMinunten10.Value), 0)
    End Sub
    Private Sub NumericUpDownMinunten10_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownMinunten10.LostFocus
        maSel.ArbeitszeitMonat(10) = New TimeSpan(Convert.ToInt32(NumericUpDownStunden10.Value), Convert.ToInt32(NumericUpDownMinunten10.Value), 0)
    End Sub
    Private Sub NumericUpDownStunden11_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownStunden11.LostFocus
        maSel.ArbeitszeitMonat(11) = New TimeSpan(Convert.ToInt32(NumericUpDownStunden11.Value), Convert.ToInt32(NumericUpDownMinunten11.Value), 0)
    End Sub
    Private Sub NumericUpDownMinunten11_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownMinunten11.LostFocus
        maSel.ArbeitszeitMonat(11) = New TimeSpan(Convert.ToInt32(NumericUpDownStunden11.Value), Convert.ToInt32(NumericUpDownMinunten11.Value), 0)
    End Sub
    Private Sub NumericUpDownStunden12_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownStunden12.LostFocus
        maSel.ArbeitszeitMonat(12) = New TimeSpan(Convert.ToInt32(NumericUpDownStunden12.Value), Convert.ToInt32(NumericUpDownMinunten12.Value), 0)
    End Sub
    Private Sub NumericUpDownMinunten12_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownMinunten12.LostFocus
        maSel.ArbeitszeitMonat(12) = New TimeSpan(Convert.ToInt32(NumericUpDownStunden12.Value), Convert.ToInt32(NumericUpDownMinunten12.Value), 0)
    End Sub
    ''' <summary>
    ''' Normalizes the slots of the weekday still shown before the user can pick another one,
    ''' because SelectedIndex has not changed yet when focus arrives.
    ''' </summary>
    Private Sub ComboBoxWochentag_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxWochentag.GotFocus
        ZeitKontrolle()
    End Sub

    ''' <summary>
    ''' Loads the eight slots for the chosen weekday, zeiten(0, index + 1, slot), into pickers 1 to
    ''' 8, and loads that weekday's working time into DateTimePickerUrlaubZeit. Today.Add turns a
    ''' TimeSpan into a time on today's date, so 07:45 shows as today at 07:45. A 24:00 value set by
    ''' ZeitKontrolle shows as midnight of the next day.
    ''' </summary>
    Private Sub ComboBoxSchicht_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxWochentag.SelectedIndexChanged
        ' Values are loaded only when the user makes the choice; index changes made by code are
        ' ignored.
        If ComboBoxWochentag.Focused = True Then
            DateTimePicker1.Value = Today.Add(maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 1))
            DateTimePicker2.Value = Today.Add(maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 2))
            DateTimePicker3.Value = Today.Add(maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 3))
            DateTimePicker4.Value = Today.Add(maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 4))
            DateTimePicker5.Value = Today.Add(maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 5))
            DateTimePicker6.Value = Today.Add(maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 6))
            DateTimePicker7.Value = Today.Add(maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 7))
            DateTimePicker8.Value = Today.Add(maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 8))

            ' Indices 0 to 6 follow the Monday-to-Sunday properties, and index 7 reads
            ' ArbeitszeitSonntag as well.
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
        End If
    End Sub

    ''' <summary>
    ''' Each slot picker writes back into the weekday currently selected in the combo box, so
    ''' switching the day first and then editing a picker targets the new day. TimeOfDay keeps only
    ''' the time, so a picker showing next-day midnight stores 00:00.
    ''' </summary>
    Private Sub DateTimePicker1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker1.LostFocus
        maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 1) = DateTimePicker1.Value.TimeOfDay
    End Sub
    Private Sub DateTimePicker2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker2.LostFocus
        maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 2) = DateTimePicker2.Value.TimeOfDay
    End Sub
    Private Sub DateTimePicker3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker3.LostFocus
        maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 3) = DateTimePicker3.Value.TimeOfDay
    End Sub
    Private Sub DateTimePicker4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker4.LostFocus
        maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 4) = DateTimePicker4.Value.TimeOfDay
    End Sub
    Private Sub DateTimePicker5_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker5.LostFocus
        maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 5) = DateTimePicker5.Value.TimeOfDay
    End Sub
    Private Sub DateTimePicker6_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker6.LostFocus
        maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 6) = DateTimePicker6.Value.TimeOfDay
    End Sub
    Private Sub DateTimePicker7_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker7.LostFocus
        maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 7) = DateTimePicker7.Value.TimeOfDay
    End Sub
    Private Sub DateTimePicker8_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker8.LostFocus
        maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 8) = DateTimePicker8.Value.TimeOfDay
    End Sub

    ''' <summary>
    ''' Cleans up the four slot pairs (1,2), (3,4), (5,6) and (7,8) of the selected weekday in two
    ''' passes. The first pass gives any pair with a nonzero first value and a zero second value a
    ''' second value of 24:00. The second pass zeroes any pair whose two values are equal. The order
    ''' matters: 22:00 with 0 becomes 22:00 to 24:00 instead of being cleared, while 08:00 with
    ''' 08:00 becomes 0 and 0.
    ''' </summary>
    Private Sub ZeitKontrolle()
        ' This runs on focus, so it must cope with no member being selected.
        If IsNothing(maSel) = False Then
            ' With no weekday selected, SelectedIndex + 1 is 0, so row 0 of the second dimension
            ' is read and written.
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

            ' Equality is compared through TotalMinutes; a pair that is already 0 and 0 passes
            ' through unchanged.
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
    ''' Whenever the list selection changes, all eight checked states are copied as Booleans into
    ''' Arbeitstage(1) to Arbeitstage(8).
    ''' </summary>
    Private Sub CheckedListBoxArbeitstage_SelectedIndexChanged_2(sender As Object, e As EventArgs) Handles CheckedListBoxArbeitstage.SelectedIndexChanged
        For i As Integer = 1 To 8
            maSel.Arbeitstage(i) = CheckedListBoxArbeitstage.GetItemChecked(i - 1)
        Next
    End Sub
    ''' <summary>
    ''' Stores the time balance in minutes, built from the hour and minute controls. A negative hour
    ''' value subtracts the minutes so that both parts share its sign: 2 h 30 gives 150 and -2 h 30
    ''' gives -150. With 0 hours, the minutes are always counted as positive.
    ''' </summary>
    Private Sub NumericUpDownRestZeitStd_LostFocus(sender As Object, e As EventArgs) Handles NumericUpDownRestZeitStd.LostFocus
        If NumericUpDownRestZeitStd.Value >= 0 Then
            maSel.RestZeitkonto = NumericUpDownRestZeitStd.Value * 60 + NumericUpDownRestZeitMin.Value
        Else
            maSel.RestZeitkonto = NumericUpDownRestZeitStd.Value * 60 - NumericUpDownRestZeitMin.Value
        End If
    End Sub
    ''' <summary>
    ''' Uses the same computation as the hours handler, so leaving either control stores the current
    ''' pair.
    ''' </summary>
    Private Sub NumericUpDownRestZeitMin_LostFocus(sender As Object, e As EventArgs) Handles NumericUpDownRestZeitMin.LostFocus
        If NumericUpDownRestZeitStd.Value >= 0 Then
            maSel.RestZeitkonto = NumericUpDownRestZeitStd.Value * 60 + NumericUpDownRestZeitMin.Value
        Else
            maSel.RestZeitkonto = NumericUpDownRestZeitStd.Value * 60 - NumericUpDownRestZeitMin.Value
        End If
    End Sub
    ''' <summary>
    ''' RestÜberzeit follows the same sign rule in minutes: 1 h 15 gives 75 and -1 h 15 gives -75.
    ''' </summary>
    Private Sub NumericUpDownRestÜZeitStd_LostFocus(sender As Object, e As EventArgs) Handles NumericUpDownRestÜZeitStd.LostFocus
        If NumericUpDownRestÜZeitStd.Value >= 0 Then
            maSel.RestÜberzeit = NumericUpDownRestÜZeitStd.Value * 60 + NumericUpDownRestÜZeitMin.Value
        Else
            maSel.RestÜberzeit = NumericUpDownRestÜZeitStd.Value * 60 - NumericUpDownRestÜZeitMin.Value
        End If
    End Sub
    ''' <summary>
    ''' Mirrors the hours handler so that leaving either overtime control stores the current pair.
    ''' </summary>
    Private Sub NumericUpDownRestÜZeitMin_LostFocus(sender As Object, e As EventArgs) Handles NumericUpDownRestÜZeitMin.LostFocus
        If NumericUpDownRestÜZeitStd.Value >= 0 Then
            maSel.RestÜberzeit = NumericUpDownRestÜZeitStd.Value * 60 + NumericUpDownRestÜZeitMin.Value
        Else
            maSel.RestÜberzeit = NumericUpDownRestÜZeitStd.Value * 60 - NumericUpDownRestÜZeitMin.Value
        End If
    End Sub


#End Region

    ''' <summary>
    ''' Removes the selected name from the selected team's list and from the list box, then disables
    ''' the button because the selection is gone.
    ''' </summary>
    Private Sub ButtonTeamMitarbeiterDelete_Click(sender As Object, e As EventArgs) Handles ButtonTeamMitarbeiterDelete.Click
        If ListBoxTeamMitarbeiter.SelectedIndex > -1 And ListBoxTeams.SelectedIndex > -1 Then
            teams(ListBoxTeams.SelectedItem).Mitarbeiter.Remove(ListBoxTeamMitarbeiter.SelectedItem)
            ListBoxTeamMitarbeiter.Items.Remove(ListBoxTeamMitarbeiter.SelectedItem)
            ButtonTeamMitarbeiterDelete.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Both radio buttons store RadioButtonMonat.Checked, so Monatsarbeitszeit is True exactly when
    ''' the month option is chosen, whichever button the user clicked.
    ''' </summary>
    Private Sub RadioButtonWoche_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonWoche.CheckedChanged
        If RadioButtonWoche.Focused = True Then
            maSel.Monatsarbeitszeit = RadioButtonMonat.Checked
        End If
    End Sub


    Private Sub TextBoxName_TextChanged(sender As Object, e As EventArgs) Handles TextBoxName.TextChanged

    End Sub

    Private Sub NumericUpDownStunden1_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownStunden1.ValueChanged

    End Sub
End Class
