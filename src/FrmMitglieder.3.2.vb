' Edits the employee and team records held in the shared dictionaries ModInit.ma and teams, both
' keyed by name, through list boxes and a tab page of detail controls. Load fills the lists, and
' selecting an employee sets maSel and copies its values into the controls. The LostFocus,
' TextChanged and SelectedIndexChanged handlers write control values straight back into maSel, so
' there is no separate save step, and they need an employee to have been selected first.
' TabControl1 starts disabled and is enabled only once an employee is selected. On close the team
' "Alle Mitarbeiter" is rebuilt from the employee list and FrmMain's team combo and picture are
' refreshed.
Partial Public Class FrmMitglieder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When the dictionary is empty on close, a placeholder "Neuer Mitarbeiter" is created, so at
    ''' least one employee always remains. Team "Alle Mitarbeiter" is then rebuilt to hold exactly
    ''' the names in ListBoxMitarbeiter, in list order; the lookup assumes teams contains that key.
    ''' </summary>
    Private Sub FrmMitglieder_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim maName As String

        If ModInit.ma.Count = 0 Then
            Class_Mitglieder.AddMitarbeiter("Neuer Mitarbeiter")
            ListBoxMitarbeiter.Items.Add("Neuer Mitarbeiter")
            ' Setting SelectedItem raises ListBoxMitarbeiter_SelectedIndexChanged, which sets
            ' maSel to the placeholder before ZeitKontrolle runs.
            ListBoxMitarbeiter.SelectedItem = "Neuer Mitarbeiter"
            ComboBoxPunkte.SelectedItem = "keine"
        End If
        ZeitKontrolle()
        ' Clearing before re-adding means names deleted or renamed in this session do not linger,
        ' and the team's order follows the list box.
        teams("Alle Mitarbeiter").Mitarbeiter.Clear()
        For Each maName In ListBoxMitarbeiter.Items
            teams("Alle Mitarbeiter").AddMitarbeiter(maName)
        Next

        ' FrmMain's team choice goes back to index 0, and its combo is emptied so ComboFill starts
        ' from an empty list.
        prg.Teamwahl = 0
        FrmMain.ComboBoxTeamwahl.Items.Clear()
        prg.ComboFill()
        FrmMain.PictureBox1.Refresh()
    End Sub

    Private Sub FrmMitglieder_HelpButtonClicked(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked
        ' Opens FrmMain's help file at the keyword index entry "Mitarbeiter".
        Help.ShowHelp(Me, FrmMain.HelpProvider1.HelpNamespace, HelpNavigator.KeywordIndex, "Mitarbeiter")
    End Sub

    Private Sub FrmMitglieder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim team As ClassTeam
        Dim ma As Class_Mitglieder
        'Laden der Kontrollen

        ComboBoxWochentag.SelectedIndex = 0
        ListBoxTeams.Items.Clear()
        ListBoxTeamMitarbeiter.Items.Clear()
        ListBoxMitarbeiter.Items.Clear()

        'Laden der ComboBoxen
        ComboBoxPunkte.Items.Clear()
        ' Item k-1 is "Punkte k", so SelectedIndex 0..4 stands for ratings 1..5, the mapping used
        ' when reading and writing punktebewertung.
        For i = 1 To 5
            ComboBoxPunkte.Items.Add("Punkte " & i)
        Next
        For Each ma In ModInit.ma.Values
            ListBoxMitarbeiter.Items.Add(ma.name)
        Next

        ' "Alle Mitarbeiter" is left out because FormClosing rebuilds it automatically, so it
        ' cannot be selected or deleted here.
        For Each team In teams.Values
            If team.name <> "Alle Mitarbeiter" Then ListBoxTeams.Items.Add(team.name)
        Next

        TabControl1.Enabled = False

        ' Mirrors FrmMain's selection by index, which relies on both lists holding the same names
        ' in the same order. SetSelected raises SelectedIndexChanged, which loads the values and
        ' enables the tabs.
        If IsNothing(ModInit.maSel) = False Then ListBoxMitarbeiter.SetSelected(FrmMain.ListBoxMitarbeiter.SelectedIndex, True)
    End Sub


    Private Sub ButtonOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOk.Click
        Close()
    End Sub

    ''' <summary>
    ''' Blank input does nothing. A name matching any existing team, "Alle Mitarbeiter" included,
    ''' shows a warning and blanks NewName, so the add below is skipped.
    ''' </summary>
    Private Sub ButtonNewTeam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNewTeam.Click
        Dim NewName As String = sf.MSG("Teamverwaltung", "Bitte geben Sie den Namen des neuen Teams ein!", ClassSFTool.MyMessageBox.Input)
        Dim team As ClassTeam

        If NewName <> "" Then
            If teams.Count > 0 Then
                For Each team In teams.Values

                    If team.name = NewName Then
                        sf.MSG("Teamverwaltung", "Dieses Team existiert schon!", ClassSFTool.MyMessageBox.Ok)
                        NewName = ""
                    End If
                Next
            End If
            ' For strings, > "" is true for any non-empty value, so this tests whether the
            ' duplicate check left the name intact.
            If NewName > "" Then
                ClassTeam.AddTeam(NewName)
                ListBoxTeams.Items.Add(NewName)
                ' Selecting the new name raises ListBoxTeams_SelectedIndexChanged, which looks the
                ' name up in teams.
                ListBoxTeams.SelectedItem = NewName
            End If
            If teams.Count > 0 Then ButtonDeleteTeam.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Only the team entry is removed; its employees stay in ModInit.ma. With no team selected,
    ''' confirming does nothing.
    ''' </summary>
    Private Sub ButtonDeleteTeam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDeleteTeam.Click
        If MessageBox.Show("Soll dieses Team mit all seinen Daten wirklich gelöscht werden (Die Mitarbeiter bleiben erhalten)?", "Team löschen", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            If ListBoxTeams.SelectedIndex > -1 Then
                teams.Remove(ListBoxTeams.SelectedItem)
                ListBoxTeams.Items.RemoveAt(ListBoxTeams.SelectedIndex)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as ButtonNewTeam_Click. Exist acts as a flag, and every existing name is
    ''' compared before anything is added.
    ''' </summary>
    Private Sub ButtonNewMitglied_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNewMitglied.Click
        Dim NewName As String = sf.MSG("Mitarbeiterverwaltung", "Bitte geben Sie den Namen des neuen Mitarbeiters ein!", ClassSFTool.MyMessageBox.Input)
        Dim Exist As Integer
        Dim ma As Class_Mitglieder

        If NewName > "" Then
            Exist = 0
            For Each ma In ModInit.ma.Values
                If ma.name = NewName Then
                    Exist = 1
                    sf.MSG("Warnung", "Dieser Mitarbeiter existiert schon. Bitte wählen Sie einen anderen Namen!", ClassSFTool.MyMessageBox.Ok)
                End If
            Next
            If Exist = 0 Then
                Class_Mitglieder.AddMitarbeiter(NewName)
                ListBoxMitarbeiter.Items.Add(NewName)
                ListBoxMitarbeiter.SelectedItem = NewName
                ComboBoxPunkte.SelectedItem = "keine"
            End If
        End If
        ' Enabled whenever the list is non-empty, even if the input was cancelled.
        If ListBoxMitarbeiter.Items.Count > 0 Then ButtonDeleteMitglied.Enabled = True

    End Sub

    Private Sub FrmMitglieder_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    End Sub

    ''' <summary>
    ''' Shows the selected team's members in their stored order, which the up and down buttons
    ''' rearrange. Without a selection both team buttons are disabled.
    ''' </summary>
    Private Sub ListBoxTeams_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBoxTeams.SelectedIndexChanged

        ListBoxTeamMitarbeiter.Items.Clear()
        If ListBoxTeams.SelectedIndex > -1 And teams.Count > 0 Then

            Dim ma As String

            For Each ma In (teams.Item(ListBoxTeams.SelectedItem).Mitarbeiter)
                ListBoxTeamMitarbeiter.Items.Add(ma)
            Next
            ButtonDeleteTeam.Enabled = True
            ButtonTeamMitarbeiterAdd.Enabled = True
        Else
            ButtonDeleteTeam.Enabled = False
            ButtonTeamMitarbeiterAdd.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' The selected name is read before the list boxes are cleared, because clearing drops the
    ''' selection and SelectedItem would become Nothing. The name is removed from every team, "Alle
    ''' Mitarbeiter" included, and then from ModInit.ma. Both lists are then rebuilt from the
    ''' dictionaries.
    ''' </summary>
    Private Sub ButtonDeleteMitglied_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDeleteMitglied.Click
        If MessageBox.Show("Soll dieser Mitarbeiter mit all seinen Daten wirklich gelöscht werden?", "Mitarbeiter löschen", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            Dim team As ClassTeam
            Dim ma As Class_Mitglieder

            For Each team In teams.Values
                team.Mitarbeiter.Remove(ListBoxMitarbeiter.SelectedItem)
            Next
            ModInit.ma.Remove(ListBoxMitarbeiter.SelectedItem)

            ListBoxTeams.Items.Clear()
            ListBoxTeamMitarbeiter.Items.Clear()
            ListBoxMitarbeiter.Items.Clear()

            For Each ma In ModInit.ma.Values
                ListBoxMitarbeiter.Items.Add(ma.name)
            Next

            For Each team In teams.Values
                If team.name <> "Alle Mitarbeiter" Then ListBoxTeams.Items.Add(team.name)
            Next
            ' The delete button and the tabs stay off until an employee is selected again.
            ButtonDeleteMitglied.Enabled = False
            TabControl1.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' maSel is set only here, by looking the selected text up in ModInit.ma, so the list text must
    ''' equal the dictionary key. Every detail control is then loaded from maSel.
    ''' </summary>
    Private Sub ListBoxMitarbeiter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBoxMitarbeiter.SelectedIndexChanged
        Dim i As Integer

        If ModInit.ma.Count > 0 And ListBoxMitarbeiter.SelectedIndex <> -1 Then
            maSel = ModInit.ma.Item(ListBoxMitarbeiter.SelectedItem)

            ButtonDeleteMitglied.Enabled = True
            ZeitKontrolle()
            If TabControl1.Enabled = False Then TabControl1.Enabled = True

            NumericUpDownRestPunkte.Value = maSel.punkte
            NumericUpDownJahresurlaub.Value = maSel.urlaubstage
            NumericUpDownResturlaub.Value = maSel.resturlaub
            ' Integer division truncates toward zero, and the minutes are the absolute remainder.
            ' For -135 that gives -2 h and 135 - 120 = 15 min. A balance from -59 to -1 shows 0
            ' hours, with the sign not carried into the minutes.
            NumericUpDownRestZeitStd.Value = (maSel.RestZeitkonto) \ 60
            NumericUpDownRestZeitMin.Value = Math.Abs(maSel.RestZeitkonto) - (Math.Abs(maSel.RestZeitkonto) \ 60 * 60)

            ' Same hours-and-minutes split for the overtime balance.
            NumericUpDownRestÜZeitStd.Value = (maSel.RestÜberzeit) \ 60
            NumericUpDownRestÜZeitMin.Value = Math.Abs(maSel.RestÜberzeit) - (Math.Abs(maSel.RestÜberzeit) \ 60 * 60)
            TextBoxBemerkung.Text = maSel.Bemerkung
            TextBoxKürzel.Text = maSel.NameKurz

            DateTimePickerGeb.Value = maSel.Geburtstag
            TextBoxName.Text = maSel.name

            ' Ratings 1..5 map to indexes 0..4. Setting the index raises
            ' ComboBoxPunkte_SelectedIndexChanged, which writes the same rating back.
            ComboBoxPunkte.SelectedIndex = maSel.punktebewertung - 1

            ' Arbeitstage uses indexes 1..8, while the checklist items are 0..7.
            For i = 1 To 8
                If maSel.Arbeitstage(i) = True Then
                    CheckedListBoxArbeitstage.SetItemChecked(i - 1, True)
                Else

                    CheckedListBoxArbeitstage.SetItemChecked(i - 1, False)
                End If
            Next

            ' Stored time spans are shown as Today plus the span. The LostFocus handlers read back
            ' only TimeOfDay, so 08:30 comes back as 08:30, but a span of 24 hours or more would
            ' come back without its whole days.
            DateTimePickerMo.Value = Today
            DateTimePickerMo.Value = Today.Add(maSel.ArbeitszeitMontag)
            DateTimePickerDi.Value = Today
            DateTimePickerDi.Value = Today.Add(maSel.ArbeitszeitDienstag)
            DateTimePickerMi.Value = Today
            DateTimePickerMi.Value = Today.Add(maSel.ArbeitszeitMittwoch)
            DateTimePickerDo.Value = Today
            DateTimePickerDo.Value = Today.Add(maSel.ArbeitszeitDonnerstag)
            DateTimePickerFr.Value = Today
            DateTimePickerFr.Value = Today.Add(maSel.ArbeitszeitFreitag)
            DateTimePickerSa.Value = Today
            DateTimePickerSa.Value = Today.Add(maSel.ArbeitszeitSamstag)
            DateTimePickerSo.Value = Today
            DateTimePickerSo.Value = Today.Add(maSel.ArbeitszeitSonntag)

            ' First index fixed at 0, second the weekday as combo index + 1, and third the slot
            ' 1..8 for the eight pickers.
            DateTimePicker1.Value = Today.Add(maSel.Zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 1))
            DateTimePicker2.Value = Today.Add(maSel.Zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 2))
            DateTimePicker3.Value = Today.Add(maSel.Zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 3))
            DateTimePicker4.Value = Today.Add(maSel.Zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 4))
            DateTimePicker5.Value = Today.Add(maSel.Zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 5))
            DateTimePicker6.Value = Today.Add(maSel.Zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 6))
            DateTimePicker7.Value = Today.Add(maSel.Zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 7))
            DateTimePicker8.Value = Today.Add(maSel.Zeiten(0, ComboBoxWochentag.SelectedIndex + 1, 8))

            ' Shows the selected weekday's work time; combo indexes 6 and 7 both use the Sunday
            ' value.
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

            ' Fix(TotalHours) keeps whole hours beyond 24, and Minutes is the minute component.
            ' For 38 h 30 min the boxes show 38 and 30.
            NumericUpDownStunden1.Value = Fix(maSel.ArbeitszeitMonat(1).TotalHours)
            NumericUpDownMinunten1.Value = maSel.ArbeitszeitMonat(1).Minutes

            NumericUpDownStunden2.Value = Fix(maSel.ArbeitszeitMonat(2).TotalHours)
            NumericUpDownMinunten2.Value = maSel.ArbeitszeitMonat(2).Minutes

            NumericUpDownStunden3.Value = Fix(maSel.ArbeitszeitMonat(3).TotalHours)
            NumericUpDownMinunten3.Value = maSel.ArbeitszeitMonat(3).Minutes

            NumericUpDownStunden4.Value = Fix(maSel.ArbeitszeitMonat(4).TotalHours)
            NumericUpDownMinunten4.Value = maSel.ArbeitszeitMonat(4).Minutes

            NumericUpDownStunden5.Value = Fix(maSel.ArbeitszeitMonat(5).TotalHours)
            NumericUpDownMinunten5.Value = maSel.ArbeitszeitMonat(5).Minutes

            NumericUpDownStunden6.Value = Fix(maSel.ArbeitszeitMonat(6).TotalHours)
            NumericUpDownMinunten6.Value = maSel.ArbeitszeitMonat(6).Minutes

            NumericUpDownStunden7.Value = Fix(maSel.ArbeitszeitMonat(7).TotalHours)
            NumericUpDownMinunten7.Value = maSel.ArbeitszeitMonat(7).Minutes

            NumericUpDownStunden8.Value = Fix(maSel.ArbeitszeitMonat(8).TotalHours)
            NumericUpDownMinunten8.Value = maSel.ArbeitszeitMonat(8).Minutes

            NumericUpDownStunden9.Value = Fix(maSel.ArbeitszeitMonat(9).TotalHours)
            NumericUpDownMinunten9.Value = maSel.ArbeitszeitMonat(9).Minutes

            NumericUpDownStunden10.Value = Fix(maSel.ArbeitszeitMonat(10).TotalHours)
            NumericUpDownMinunten10.Value = maSel.ArbeitszeitMonat(10).Minutes

            NumericUpDownStunden11.Value = Fix(maSel.ArbeitszeitMonat(11).TotalHours)
            NumericUpDownMinunten11.Value = maSel.ArbeitszeitMonat(11).Minutes

            NumericUpDownStunden12.Value = Fix(maSel.ArbeitszeitMonat(12).TotalHours)
            NumericUpDownMinunten12.Value = maSel.ArbeitszeitMonat(12).Minutes

            ' In VB, Int(True) is -1 and Math.Abs makes it 1, which is CheckState.Checked. False
            ' gives 0, Unchecked.
            For i = 1 To 12
                CheckedListBox1.SetItemCheckState(i - 1, Math.Abs(Int(maSel.MonatAktiv(i))))
            Next

            ' RadioButtonMonat_CheckedChanged writes only while the button has focus, so setting
            ' the buttons here does not write back.
            If maSel.Monatsarbeitszeit = True Then
                RadioButtonMonat.Checked = True
                RadioButtonWoche.Checked = False
            Else
                RadioButtonMonat.Checked = False
                RadioButtonWoche.Checked = True
            End If

        Else

        End If
        ' Enabled only when both an employee and a team are selected; it is not disabled here
        ' otherwise.
        If ListBoxMitarbeiter.SelectedIndex > -1 And ListBoxTeams.SelectedIndex > -1 Then ButtonTeamMitarbeiterAdd.Enabled = True


    End Sub

    ''' <summary>
    ''' Writes on every keystroke. Loading the text in the selection handler also raises this and
    ''' writes the same value back.
    ''' </summary>
    Private Sub TextBoxBemerkung_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxBemerkung.TextChanged
        If TextBoxBemerkung.Enabled = True Then maSel.Bemerkung = TextBoxBemerkung.Text
    End Sub

    ''' <summary>
    ''' Index to rating: "Punkte 3" at index 2 becomes rating 3.
    ''' </summary>
    Private Sub ComboBoxPunkte_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxPunkte.SelectedIndexChanged
        If ComboBoxPunkte.Enabled = True Then
            maSel.punktebewertung = ComboBoxPunkte.SelectedIndex + 1
        End If
    End Sub

    Private Sub TextBoxGeburtstag_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub CheckedListBoxArbeitstage_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' VB compares Nothing as equal to "", so this also rejects a missing selection. The selected
    ''' member is swapped with the next one by writing both positions. The second write reads the
    ''' list box, which still has the old order, so no temporary variable is needed. For [A,B,C]
    ''' with B selected, the list becomes [A,C,B] and C's new slot, index 2, is selected.
    ''' </summary>
    Private Sub ButtonMUnten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMUnten.Click
        Dim i As Integer
        Dim ma As String
        If ListBoxTeamMitarbeiter.SelectedItem <> "" And ListBoxTeams.SelectedItem <> "" Then
            If ListBoxTeamMitarbeiter.SelectedIndex < ListBoxTeamMitarbeiter.Items.Count - 1 Then
                i = ListBoxTeamMitarbeiter.SelectedIndex
                teams(ListBoxTeams.SelectedItem).Mitarbeiter(ListBoxTeamMitarbeiter.SelectedIndex + 1) = ListBoxTeamMitarbeiter.SelectedItem

                teams(ListBoxTeams.SelectedItem).Mitarbeiter(ListBoxTeamMitarbeiter.SelectedIndex) = ListBoxTeamMitarbeiter.Items(ListBoxTeamMitarbeiter.SelectedIndex + 1)

                ListBoxTeamMitarbeiter.Items.Clear()
                For Each ma In (teams.Item(ListBoxTeams.SelectedItem).Mitarbeiter)
                    ListBoxTeamMitarbeiter.Items.Add(ma)
                Next
                ListBoxTeamMitarbeiter.SelectedIndex = i + 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirror of ButtonMUnten_Click, guarded against the first position. For [A,B,C] with C
    ''' selected, the list becomes [A,C,B] and index 1 is selected.
    ''' </summary>
    Private Sub ButtonMOben_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMOben.Click
        Dim ma As String
        Dim i As Integer
        If ListBoxTeamMitarbeiter.SelectedItem <> "" And ListBoxTeams.SelectedItem <> "" Then
            If ListBoxTeamMitarbeiter.SelectedIndex > 0 Then
                i = ListBoxTeamMitarbeiter.SelectedIndex
                teams(ListBoxTeams.SelectedItem).Mitarbeiter(ListBoxTeamMitarbeiter.SelectedIndex - 1) = ListBoxTeamMitarbeiter.SelectedItem

                teams(ListBoxTeams.SelectedItem).Mitarbeiter(ListBoxTeamMitarbeiter.SelectedIndex) = ListBoxTeamMitarbeiter.Items(ListBoxTeamMitarbeiter.SelectedIndex - 1)

                ListBoxTeamMitarbeiter.Items.Clear()
                For Each ma In (teams.Item(ListBoxTeams.SelectedItem).Mitarbeiter)
                    ListBoxTeamMitarbeiter.Items.Add(ma)
                Next
                ListBoxTeamMitarbeiter.SelectedIndex = i - 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checked on leaving the name box. A name held by another employee is rejected; the Is maSel
    ''' test lets an employee keep its own name. On success the name is replaced in every team list
    ''' and the dictionary entry is re-keyed. Removal must use the old name, before maSel.name
    ''' changes.
    ''' </summary>
    Private Sub TextBoxName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxName.LostFocus
        Dim ind As Integer
        Dim Exist As Integer = 0
        Dim Mitarbeiter As Class_Mitglieder

        For Each Mitarbeiter In ma.Values

            If Mitarbeiter.name = TextBoxName.Text And Mitarbeiter Is maSel = False Then
                Exist = 1
                sf.MSG("Warnung", "Dieser Name existiert schon. Bitte wählen Sie einen anderen Namen!", ClassSFTool.MyMessageBox.Ok)
            End If
        Next

        If Exist = 0 Then
            Dim team As ClassTeam
            Dim i As Integer
            For Each team In teams.Values
                For i = 0 To team.Mitarbeiter.Count - 1
                    If team.Mitarbeiter(i) = maSel.name Then
                        team.Mitarbeiter(i) = TextBoxName.Text
                    End If
                Next
            Next
            ma.Remove(maSel.name)
            maSel.name = TextBoxName.Text
            ma.Add(maSel.name, maSel)

            ' The list is rebuilt from the dictionary, and restoring the old index raises
            ' SelectedIndexChanged, which reloads the controls.
            ind = ListBoxMitarbeiter.SelectedIndex
            ListBoxMitarbeiter.Items.Clear()
            Dim str As Class_Mitglieder
            For Each str In ModInit.ma.Values
                ListBoxMitarbeiter.Items.Add(str.name)
            Next
            ListBoxMitarbeiter.SelectedIndex = ind
        End If


    End Sub

    ''' <summary>
    ''' Each weekday picker saves only its time of day, and only when it loses focus.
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
    ''' The Focused test stops the programmatic changes in the selection handler from writing to
    ''' maSel.
    ''' </summary>
    Private Sub RadioButtonMonat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonMonat.CheckedChanged
        If RadioButtonMonat.Focused = True Then
            maSel.Monatsarbeitszeit = RadioButtonMonat.Checked
        End If
    End Sub
    ''' <summary>
    ''' Numeric values reach maSel only when the box loses focus.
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
    ''' Hide does not raise FormClosing, so "Alle Mitarbeiter" is not rebuilt. Only FrmMain's team
    ''' combo and picture are refreshed.
    ''' </summary>
    Private Sub ButtonAbbruch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Hide()
        prg.Teamwahl = 0
        FrmMain.ComboBoxTeamwahl.Items.Clear()
        prg.ComboFill()
        FrmMain.PictureBox1.Refresh()
    End Sub

    ''' <summary>
    ''' Stores the full picker value, date and time.
    ''' </summary>
    Private Sub DateTimePickerGeb_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePickerGeb.LostFocus
        maSel.Geburtstag = DateTimePickerGeb.Value
    End Sub

End Class
