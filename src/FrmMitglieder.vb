' A dialog for editing the shared employee collection `ma` and the team collection `teams`, both
' looked up by name, and for editing the selected employee `maSel`. Load fills the lists from the
' two collections. Selecting an employee makes that employee `maSel` and copies its fields into
' the editors. Change handlers write back into `maSel` only while their control is enabled. On
' closing, the form makes sure at least one employee exists, rebuilds the "Alle Mitarbeiter" team
' from the employee list, and refills the main form's team combo box.
Imports System.ComponentModel

Partial Public Class FrmMitglieder
    Inherits Form

    Private Sub FrmMitglieder_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' If the user deleted every employee, a placeholder named "Neuer Mitarbeiter" is created
        ' and selected. Selecting it fires ListBoxMitarbeiter_SelectedIndexChanged, which sets
        ' `maSel` before the points rating is set to "Punkte 1".
        If ma.Count = 0 Then
            Class_Mitglieder.AddMitarbeiter("Neuer Mitarbeiter")
            ListBoxMitarbeiter.Items.Add("Neuer Mitarbeiter")
            ListBoxMitarbeiter.SelectedItem = "Neuer Mitarbeiter"
            ComboBoxPunkte.SelectedItem = "Punkte 1"
        End If

        ZeitKontrolle()

        ' "Alle Mitarbeiter" is emptied and refilled in list box order, so its members match the
        ' employee list exactly, including additions and deletions made in this dialog.
        teams.Item("Alle Mitarbeiter").Mitarbeiter.Clear()
        For Each s As String In ListBoxMitarbeiter.Items
            teams.Item("Alle Mitarbeiter").AddMitarbeiter(s)
        Next

        ' The team choice is reset to 0, and the main combo box is cleared before ComboFill
        ' refills it, so team names added or removed here show up there.
        prg.Teamwahl = 0
        FrmMain.ComboBoxTeamwahl.Items.Clear()
        prg.ComboFill()

        FrmMain.PictureBox1.Refresh()
    End Sub


    Private Sub FrmMitglieder_HelpButtonClicked(sender As Object, e As CancelEventArgs) Handles Me.HelpButtonClicked
        ' Opens the help file named by the main form's HelpProvider at the keyword index entry
        ' "Mitarbeiter".
        Help.ShowHelp(Me, FrmMain.HelpProvider1.HelpNamespace, HelpNavigator.KeywordIndex, "Mitarbeiter")
    End Sub

    Private Sub FrmMitglieder_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A weekday is selected before any employee can be, so the
        ' `ComboBoxWochentag.SelectedIndex + 1` lookups in the selection handler always get a
        ' valid index.
        ComboBoxWochentag.SelectedIndex = 0
        Me.ListBoxTeams.Items.Clear()
        Me.ListBoxTeamMitarbeiter.Items.Clear()
        Me.ListBoxMitarbeiter.Items.Clear()
        Me.ComboBoxPunkte.Items.Clear()
        ' Builds the items "Punkte 1" to "Punkte 5". Item index i-1 stands for rating i, which the
        ' selection handler and ComboBoxPunkte_SelectedIndexChanged both rely on.
        For i As Integer = 1 To 5
            Me.ComboBoxPunkte.Items.Add("Punkte " & i)
        Next

        For Each m As Class_Mitglieder In ma.Values
            Me.ListBoxMitarbeiter.Items.Add(m.name)
        Next
        For Each t As ClassTeam In teams.Values
            ' "Alle Mitarbeiter" is left out of the team list, so it can never be selected,
            ' reordered or deleted from here.
            If t.name <> "Alle Mitarbeiter" Then
                Me.ListBoxTeams.Items.Add(t.name)
            End If
        Next

        ' The editor tabs stay disabled until an employee is selected. That also disables the
        ' write-back handlers, because their controls then report `Enabled` as False.
        Me.TabControl1.Enabled = False

        If Not IsNothing(maSel) Then
            ' Selects the row at the main form's selected index. This only picks the right
            ' employee if the main form's list holds the names in the same order as `ma.Values`.
            ListBoxMitarbeiter.SetSelected(FrmMain.ListBoxMitarbeiter.SelectedIndex, True)
        End If

    End Sub

    Private Sub ButtonOk_Click(sender As Object, e As EventArgs) Handles ButtonOk.Click
        ' Closing runs FrmMitglieder_FormClosing, where the team and main-form synchronisation
        ' happens.
        Me.Close()
    End Sub

    Private Sub ButtonNewTeam_Click(sender As Object, e As EventArgs) Handles ButtonNewTeam.Click
        Dim teamname As String

        teamname = sf.MSG("Teamverwaltung", "Bitte geben Sie den Namen des neuen Teams ein!", ClassSFTool.MyMessageBox.Input)
        ' An empty name means the input was cancelled or left blank. A duplicate name is turned
        ' into "" inside the loop, so the check on the next test skips creating the team.
        If teamname <> "" Then
            If teams.Count > 0 Then
                For Each t As ClassTeam In teams.Values
                    If t.name = teamname Then
                        sf.MSG("Teamverwaltung", "Dieses Team existiert schon!", ClassSFTool.MyMessageBox.Ok)
                        teamname = ""
                    End If
                Next
            End If
            If teamname > "" Then
                Call ClassTeam.AddTeam(teamname)
                Me.ListBoxTeams.Items.Add(teamname)
                Me.ListBoxTeams.SelectedItem = teamname
            End If
            ' After a team is created, at least one exists, so the delete button is enabled.
            If teams.Count > 0 Then ButtonDeleteTeam.Enabled = True
        End If
    End Sub

    Private Sub ButtonDeleteTeam_Click(sender As Object, e As EventArgs) Handles ButtonDeleteTeam.Click
        If MessageBox.Show("Soll dieses Team mit all seinen Daten wirklich gelöscht werden " &
                           "(Die Mitarbeiter bleiben erhalten)?", "Team löschen", MessageBoxButtons.YesNo) = DialogResult.Yes _
        Then
            ' The selected team name is the key into `teams`. The team is removed from the
            ' collection first, then its row is removed from the list by index.
            If ListBoxTeams.SelectedIndex > -1 Then
                teams.Remove(ListBoxTeams.SelectedItem)
                ListBoxTeams.Items.RemoveAt(ListBoxTeams.SelectedIndex)
            End If
        End If
    End Sub

    Private Sub ButtonNewMitglied_Click(sender As Object, e As EventArgs) Handles ButtonNewMitglied.Click
        Dim name As String
        Dim doppelt As Integer
        name = sf.MSG("Mitarbeiterverwaltung", "Bitte geben Sie den Namen des neuen Mitarbeiters ein!", ClassSFTool.MyMessageBox.Input)
        ' The name is checked against every existing employee name. If any match is found,
        ' `doppelt` becomes 1 and nothing is created.
        If name > "" Then
            doppelt = 0
            For Each m As Class_Mitglieder In ma.Values
                If m.name = name Then
                    doppelt = 1
                    sf.MSG("Warnung", "Dieser Mitarbeiter existiert schon. Bitte wählen Sie einen anderen Namen!", ClassSFTool.MyMessageBox.Ok)
                End If
            Next
            If doppelt = 0 Then
                Call Class_Mitglieder.AddMitarbeiter(name)
                Me.ListBoxMitarbeiter.Items.Add(name)
                Me.ListBoxMitarbeiter.SelectedItem = name
                Me.ComboBoxPunkte.SelectedItem = "Punkte 1"
            End If
        End If
        ' Deletion is enabled whenever the list has at least one entry, whether or not a new name
        ' was added.
        If Me.ListBoxMitarbeiter.Items.Count > 0 Then ButtonDeleteMitglied.Enabled = True

    End Sub

    Private Sub FrmMitglieder_Activated(sender As Object, e As EventArgs) Handles Me.Activated
    End Sub

    Private Sub ListBoxTeams_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBoxTeams.SelectedIndexChanged
        Me.ListBoxTeamMitarbeiter.Items.Clear()
        If Me.ListBoxTeams.SelectedIndex > -1 And teams.Count > 0 Then
            ' Shows the selected team's members in their stored order. That order is what
            ' ButtonMOben and ButtonMUnten rearrange.
            For Each s As String In teams(Me.ListBoxTeams.SelectedItem).Mitarbeiter
                Me.ListBoxTeamMitarbeiter.Items.Add(s)
            Next
            Me.ButtonDeleteTeam.Enabled = True
            Me.ButtonTeamMitarbeiterAdd.Enabled = True
        Else
            Me.ButtonDeleteTeam.Enabled = False
            Me.ButtonTeamMitarbeiterAdd.Enabled = False
        End If
    End Sub

    Private Sub ButtonDeleteMitglied_Click(sender As Object, e As EventArgs) Handles ButtonDeleteMitglied.Click
        ' Nothing happens without a selected employee or without a Yes confirmation.
        If ListBoxMitarbeiter.SelectedIndex = -1 Then Exit Sub
        If MessageBox.Show("Soll dieser Mitarbeiter mit all seinen Daten wirklich gelöscht werden?",
                           "Mitarbeiter löschen", MessageBoxButtons.YesNo) <>
            DialogResult.Yes Then Exit Sub
        ' The name is removed from every team, "Alle Mitarbeiter" included, before the employee
        ' leaves `ma`, so no team keeps a name that no longer exists.
        For Each t As ClassTeam In teams.Values
            t.Mitarbeiter.Remove(ListBoxMitarbeiter.SelectedItem)
        Next
        ma.Remove(ListBoxMitarbeiter.SelectedItem)
        ' All three lists are rebuilt from the collections. Afterwards no team or employee is
        ' selected, so the team member list stays empty.
        Me.ListBoxTeams.Items.Clear()
        Me.ListBoxTeamMitarbeiter.Items.Clear()
        Me.ListBoxMitarbeiter.Items.Clear()
        For Each m As Class_Mitglieder In ma.Values
            Me.ListBoxMitarbeiter.Items.Add(m.name)
        Next
        For Each t As ClassTeam In teams.Values
            If t.name <> "Alle Mitarbeiter" Then
                Me.ListBoxTeams.Items.Add(t.name)
            End If
        Next
        ' No employee is selected after the rebuild, and maSel still holds the deleted one, so the
        ' delete button and the tabs stay off until an employee is selected again.
        ButtonDeleteMitglied.Enabled = False
        Me.TabControl1.Enabled = False
    End Sub

    Private Sub ListBoxMitarbeiter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBoxMitarbeiter.SelectedIndexChanged
        ' Runs only when the selection points to a real row. The selected name is the key into
        ' `ma`.
        If ma.Count > 0 And ListBoxMitarbeiter.SelectedIndex <> -1 Then
            maSel = ma.Item(ListBoxMitarbeiter.SelectedItem)

            ButtonDeleteMitglied.Enabled = True

            ' ZeitKontrolle runs for the newly selected `maSel` before its account values are
            ' copied into the controls.
            ZeitKontrolle()

            If Not Me.TabControl1.Enabled Then Me.TabControl1.Enabled = True


            NumericUpDownRestPunkte.Value = maSel.punkte
            NumericUpDownJahresurlaub.Value = maSel.urlaubstage
            ' The remaining leave is clamped to the range -9999 to 9999 before it is shown. For
            ' example, 12000 shows as 9999.
            NumericUpDownResturlaub.Value = Math.Max(Math.Min(maSel.resturlaub, 9999), -9999)
            ' The time accounts hold minutes. Hours come from integer division, which truncates
            ' toward zero. Minutes come from the absolute value, so the sign appears only in the
            ' hours field. For example, -135 gives -2 hours and 15 minutes.
            NumericUpDownRestZeitStd.Value = maSel.RestZeitkonto \ 60
            NumericUpDownRestZeitMin.Value = Math.Abs(maSel.RestZeitkonto) - (Math.Abs(maSel.RestZeitkonto) \ 60) * 60
            NumericUpDownRestÜZeitStd.Value = maSel.RestÜberzeit \ 60
            NumericUpDownRestÜZeitMin.Value = Math.Abs(maSel.RestÜberzeit) - (Math.Abs(maSel.RestÜberzeit) \ 60) * 60

            'Allgemein
            TextBoxBemerkung.Text = maSel.Bemerkung
            TextBoxKürzel.Text = maSel.NameKurz
            TextBoxMail.Text = maSel.Mail
            DateTimePickerGeb.Value = maSel.Geburtstag
            TextBoxName.Text = maSel.name
            ' Ratings 1 to 5 map to combo indices 0 to 4.
            ComboBoxPunkte.SelectedIndex = maSel.punktebewertung - 1

            'Arbeitszeiten
            For i As Integer = 1 To 8
                ' Work days are stored at indices 1 to 8 and shown in list rows 0 to 7.
                If maSel.Arbeitstage(i) Then
                    CheckedListBoxArbeitstage.SetItemChecked(i - 1, True)
                Else
                    CheckedListBoxArbeitstage.SetItemChecked(i - 1, False)
                End If
            Next

            'Arbeitszeit-Start/Endezeit
            DateTimePickerMo.Value = Today.Add(maSel.ArbeitszeitMontag)
            DateTimePickerDi.Value = Today.Add(maSel.ArbeitszeitDienstag)
            DateTimePickerMi.Value = Today.Add(maSel.ArbeitszeitMittwoch)
            DateTimePickerDo.Value = Today.Add(maSel.ArbeitszeitDonnerstag)
            DateTimePickerFr.Value = Today.Add(maSel.ArbeitszeitFreitag)
            DateTimePickerSa.Value = Today.Add(maSel.ArbeitszeitSamstag)
            DateTimePickerSo.Value = Today.Add(maSel.ArbeitszeitSonntag)
            ' The eight time slots come from `zeiten` for the weekday chosen in ComboBoxWochentag.
            ' Combo index 0 maps to weekday 1. Each TimeSpan is added to today's date so a
            ' DateTimePicker can display it.
            DateTimePicker1.Value = Today.Add(maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 1))
            DateTimePicker2.Value = Today.Add(maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 2))
            DateTimePicker3.Value = Today.Add(maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 3))
            DateTimePicker4.Value = Today.Add(maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 4))
            DateTimePicker5.Value = Today.Add(maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 5))
            DateTimePicker6.Value = Today.Add(maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 6))
            DateTimePicker7.Value = Today.Add(maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 7))
            DateTimePicker8.Value = Today.Add(maSel.zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 8))
            ' Picks the daily working time for the chosen weekday. Indices 6 and 7 both use
            ' Sunday's value.
            Select Case ComboBoxWochentag.SelectedIndex
                Case 0
                    Me.DateTimePickerUrlaubZeit.Value = Today.Add(maSel.ArbeitszeitMontag)
                Case 1
                    Me.DateTimePickerUrlaubZeit.Value = Today.Add(maSel.ArbeitszeitDienstag)
                Case 2
                    Me.DateTimePickerUrlaubZeit.Value = Today.Add(maSel.ArbeitszeitMittwoch)
                Case 3
                    Me.DateTimePickerUrlaubZeit.Value = Today.Add(maSel.ArbeitszeitDonnerstag)
                Case 4
                    Me.DateTimePickerUrlaubZeit.Value = Today.Add(maSel.ArbeitszeitFreitag)
                Case 5
                    Me.DateTimePickerUrlaubZeit.Value = Today.Add(maSel.ArbeitszeitSamstag)
                Case 6
                    Me.DateTimePickerUrlaubZeit.Value = Today.Add(maSel.ArbeitszeitSonntag)
                Case 7
                    Me.DateTimePickerUrlaubZeit.Value = Today.Add(maSel.ArbeitszeitSonntag)
            End Select


            'Monatsstunden
            Me.NumericUpDownStunden1.Value = Fix(maSel.ArbeitszeitMonat(1).TotalHours)
            ' Each month shows whole hours from TotalHours and the minutes component. For example,
            ' 160 h 30 min gives 160 and 30, and a span of 1 day 2 h gives 26 hours, not 2.
            Me.NumericUpDownMinunten1.Value = maSel.ArbeitszeitMonat(1).Minutes
            Me.NumericUpDownStunden2.Value = Fix(maSel.ArbeitszeitMonat(2).TotalHours)
            Me.NumericUpDownMinunten2.Value = maSel.ArbeitszeitMonat(2).Minutes
            Me.NumericUpDownStunden3.Value = Fix(maSel.ArbeitszeitMonat(3).TotalHours)
            Me.NumericUpDownMinunten3.Value = maSel.ArbeitszeitMonat(3).Minutes
            Me.NumericUpDownStunden4.Value = Fix(maSel.ArbeitszeitMonat(4).TotalHours)
            Me.NumericUpDownMinunten4.Value = maSel.ArbeitszeitMonat(4).Minutes
            Me.NumericUpDownStunden5.Value = Fix(maSel.ArbeitszeitMonat(5).TotalHours)
            Me.NumericUpDownMinunten5.Value = maSel.ArbeitszeitMonat(5).Minutes
            Me.NumericUpDownStunden6.Value = Fix(maSel.ArbeitszeitMonat(6).TotalHours)
            Me.NumericUpDownMinunten6.Value = maSel.ArbeitszeitMonat(6).Minutes
            Me.NumericUpDownStunden7.Value = Fix(maSel.ArbeitszeitMonat(7).TotalHours)
            Me.NumericUpDownMinunten7.Value = maSel.ArbeitszeitMonat(7).Minutes
            Me.NumericUpDownStunden8.Value = Fix(maSel.ArbeitszeitMonat(8).TotalHours)
            Me.NumericUpDownMinunten8.Value = maSel.ArbeitszeitMonat(8).Minutes
            Me.NumericUpDownStunden9.Value = Fix(maSel.ArbeitszeitMonat(9).TotalHours)
            Me.NumericUpDownMinunten9.Value = maSel.ArbeitszeitMonat(9).Minutes
            Me.NumericUpDownStunden10.Value = Fix(maSel.ArbeitszeitMonat(10).TotalHours)
            Me.NumericUpDownMinunten10.Value = maSel.ArbeitszeitMonat(10).Minutes
            Me.NumericUpDownStunden11.Value = Fix(maSel.ArbeitszeitMonat(11).TotalHours)
            Me.NumericUpDownMinunten11.Value = maSel.ArbeitszeitMonat(11).Minutes
            Me.NumericUpDownStunden12.Value = Fix(maSel.ArbeitszeitMonat(12).TotalHours)
            Me.NumericUpDownMinunten12.Value = maSel.ArbeitszeitMonat(12).Minutes

            For i As Integer = 1 To 12
                ' `Abs(Int(...))` turns -1 or 1 into 1, which is Checked, and 0 into 0, which is
                ' Unchecked. Months 1 to 12 map to rows 0 to 11.
                Me.CheckedListBox1.SetItemCheckState(i - 1, Math.Abs(Int(maSel.MonatAktiv(i))))
            Next

            If maSel.Monatsarbeitszeit Then
                Me.RadioButtonMonat.Checked = True
                Me.RadioButtonWoche.Checked = False
            Else
                Me.RadioButtonMonat.Checked = False
                Me.RadioButtonWoche.Checked = True
            End If

        End If
        ' Adding an employee to a team needs both an employee and a team to be selected.
        If ListBoxMitarbeiter.SelectedIndex > -1 And ListBoxTeams.SelectedIndex > -1 Then ButtonTeamMitarbeiterAdd.Enabled = True
    End Sub


    Private Sub TextBoxBemerkung_TextChanged(sender As Object, e As EventArgs) Handles TextBoxBemerkung.TextChanged
        ' While the control is disabled, for example when its container is off, text changes are
        ' not written into `maSel`.
        If Me.TextBoxBemerkung.Enabled Then
            maSel.Bemerkung = TextBoxBemerkung.Text
        End If
    End Sub

    Private Sub ComboBoxPunkte_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxPunkte.SelectedIndexChanged
        If Me.ComboBoxPunkte.Enabled Then
            ' Turns the combo index back into a rating from 1 to 5. This is the inverse of the
            ' mapping in the selection handler.
            maSel.punktebewertung = ComboBoxPunkte.SelectedIndex + 1
        End If
    End Sub


    Private Sub TextBoxGeburtstag_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub CheckedListBoxArbeitstage_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub ButtonMUnten_Click(sender As Object, e As EventArgs) Handles ButtonMUnten.Click
        Dim x As Integer
        ' In VB, a SelectedItem of Nothing compares equal to "". So this test also blocks the move
        ' when no member or no team is selected.
        If Me.ListBoxTeamMitarbeiter.SelectedItem <> "" And Me.ListBoxTeams.SelectedItem <> "" Then
            If Me.ListBoxTeamMitarbeiter.SelectedIndex < Me.ListBoxTeamMitarbeiter.Items.Count - 1 Then
                x = ListBoxTeamMitarbeiter.SelectedIndex
                ' Swaps the selected member with the one below it in the team's list. The second
                ' assignment reads the lower neighbour from the list box, which still shows the
                ' old order, so that value is not lost. The list is then rebuilt and the moved
                ' member is selected again at x + 1.
                teams.Item(ListBoxTeams.SelectedItem).Mitarbeiter(ListBoxTeamMitarbeiter.SelectedIndex + 1) = ListBoxTeamMitarbeiter.SelectedItem
                teams.Item(ListBoxTeams.SelectedItem).Mitarbeiter(ListBoxTeamMitarbeiter.SelectedIndex) = ListBoxTeamMitarbeiter.Items(ListBoxTeamMitarbeiter.SelectedIndex + 1)
                Me.ListBoxTeamMitarbeiter.Items.Clear()
                For Each s As String In teams.Item(ListBoxTeams.SelectedItem).Mitarbeiter
                    Me.ListBoxTeamMitarbeiter.Items.Add(s)
                Next
                Me.ListBoxTeamMitarbeiter.SelectedIndex = x + 1
            End If
        End If

    End Sub

    Private Sub ButtonMOben_Click(sender As Object, e As EventArgs) Handles ButtonMOben.Click
        Dim x As Integer
        If Me.ListBoxTeamMitarbeiter.SelectedItem <> "" And Me.ListBoxTeams.SelectedItem <> "" Then
            ' Row 0 has nothing above it, so only members from row 1 down can move up.
            If Me.ListBoxTeamMitarbeiter.SelectedIndex > 0 Then
                x = ListBoxTeamMitarbeiter.SelectedIndex
                ' Does the same swap as ButtonMUnten, but with the neighbour above. The list box
                ' still holds the old value at SelectedIndex - 1 when it is read, and the moved
                ' member is reselected at x - 1.
                teams.Item(ListBoxTeams.SelectedItem).Mitarbeiter(ListBoxTeamMitarbeiter.SelectedIndex - 1) = ListBoxTeamMitarbeiter.SelectedItem
                teams.Item(ListBoxTeams.SelectedItem).Mitarbeiter(ListBoxTeamMitarbeiter.SelectedIndex) = ListBoxTeamMitarbeiter.Items(ListBoxTeamMitarbeiter.SelectedIndex - 1)
                Me.ListBoxTeamMitarbeiter.Items.Clear()
                For Each s As String In teams.Item(ListBoxTeams.SelectedItem).Mitarbeiter
                    Me.ListBoxTeamMitarbeiter.Items.Add(s)
                Next
                Me.ListBoxTeamMitarbeiter.SelectedIndex = x - 1
            End If
        End If

    End Sub

End Class
