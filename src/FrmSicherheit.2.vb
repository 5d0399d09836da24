Option Explicit On 

''' <summary>
''' Lets the user edit user accounts, their rights and the global security level directly in the
''' shared arrays benutzer (column 0 name, column 1 password) and Rechte (one row per user, one 0/1
''' column per checklist entry), and in prg.sicherheitsStufe. Both arrays are scanned from row 0 up
''' to the first empty name, so user rows must stay contiguous: adding writes at that first empty
''' row, and deleting shifts later rows up. Handlers find the current user by matching
''' ListBox1.SelectedItem against the names. Closing the form hands the edited state back to prg and
''' refreshes the main window.
''' </summary>
Public Class FrmSicherheit

#Region "Member und EventArgs"
    '
    '
    '
#End Region

#Region "Form Handling"

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closing raises FormClosing, which is where the edited rights are applied.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on every way of closing the form, so edits are applied even without Button1; rights are
    ''' re-applied first, then the team selection is reset to 0 and the team dropdown is refilled.
    ''' </summary>
    Private Sub FrmSicherheit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Rechteeinstellungen aktualisieren

        prg.setRechte()

        ' Teamauswahl zurücksetzen

        prg.Teamwahl = 0

        prg.ComboFill()  ' Dropdown-Liste der Teams aktualisieren

    End Sub

    Private Sub FrmSicherheit_HelpButtonClicked(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked
        ' Opens the help file registered on FrmMain's HelpProvider1 at the keyword index entry
        ' "Sicherheit".
        Help.ShowHelp(Me, FrmMain.HelpProvider1.HelpNamespace, HelpNavigator.KeywordIndex, "Sicherheit")
    End Sub

    Private Sub FrmSicherheit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer

        ' Only levels 0, 1 and 2 map to a radio button; any other value leaves all three
        ' unchecked. Checking a button raises its CheckedChanged, which writes the same level
        ' back.
        If prg.sicherheitsStufe = 0 Then
            RadioButton1.Checked = True
        ElseIf prg.sicherheitsStufe = 1 Then
            RadioButton2.Checked = True
        ElseIf prg.sicherheitsStufe = 2 Then
            RadioButton3.Checked = True
        End If

        ' alle einträge löschen

        ListBox1.Items.Clear()

        'alle Benutzer eintragen

        While benutzer(i, 0) > ""
            ' A VB string compare treats Nothing as "", so the loop stops at the first row whose
            ' name is empty or Nothing.
            ListBox1.Items.Add(benutzer(i, 0))
            i = i + 1
        End While

        'aktuellen benutzer selektieren und textfelder fühlen

        ListBox1.SelectedItem = benutzer(0, 0)

        ' Row 0 is shown as the initially selected user.
        TextName.Text = benutzer(0, 0)
        TextPW.Text = benutzer(0, 1)



        ' The position of each entry here is its column index in Rechte, so the order must not
        ' change without remapping stored rights; for example, Sicherheitsmenü is column 0 and
        ' "Termine Anderer ohne Detail" is column 23.
        With CheckedListBox1.Items

            ' liste leeren
            .Clear()

            ' checklist füllen

            .Add("Sicherheitsmenü") ' 0
            .Add("Optionsmenü") ' 1
            .Add("Druckmenü") ' 2
            .Add("Feiertagseinstellungen") ' 3

            .Add("Mehrplatzmenü") ' 4

            .Add("Zeitkonto") ' 5
            .Add("Mitarbeiterverwaltung") ' 6

            .Add("Speichern")
            .Add("Speichern unter")
            .Add("Öffnen")
            .Add("Neu")

            .Add("eigene Termine sehen")
            .Add("eigene Termine genehmigen")
            .Add("eigene Termine eingeben")
            .Add("eigene Termine planen")

            .Add("Termine im Team sehen")
            .Add("Termine im Team genehmigen")
            .Add("Termine im Team eingeben")
            .Add("Termine im Team planen")

            .Add("alle Termine sehen")
            .Add("alle Termine genehmigen")
            .Add("alle Termine eingeben")
            .Add("alle Termine planen")

            .Add("Termine Anderer ohne Detail")

            .Add("Statistiken sichtbar")
            .Add("Mitarbeiterstatistiken sichtbar")
            .Add("Teamstatistik sichtbar")
            .Add("eigene Statistik sichtbar")
            .Add("Anwesenheitsstatistik sichtbar")

            .Add("Notizen lesen")
            .Add("Notizen verändern")

            .Add("Punktebewertung sichtbar")
            .Add("Punktebewertung ändern")

            .Add("alle Zeitkonten sichtbar")

        End With

        ' richtige checkboxen selektieren für den selektierten Benutzer
        For i = 0 To CheckedListBox1.Items.Count - 1

            ' Only the value 1 counts as granted; any other stored value shows as unchecked.
            If Rechte(0, i) = 1 Then
                CheckedListBox1.SetItemChecked(i, True)
            Else
                CheckedListBox1.SetItemChecked(i, False)
            End If
        Next i

    End Sub

#End Region

#Region "Element Handling"

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim i As Integer
        Dim z As Integer = 0
        Dim neu As String = ""

        'neuesten benutzer ermitteln
        Do While neu = ""

            ' & binds looser than +, so z + 1 is added first: with z = 0 the first candidate is
            ' "*Neuer Benutzer1". If that name exists, neu is cleared, z becomes 1 and the next
            ' pass tries "*Neuer Benutzer2".
            neu = "*Neuer Benutzer" & z + 1

            While benutzer(i, 0) > ""

                If neu = benutzer(i, 0) Then
                    neu = ""
                End If

                i = i + 1

            End While

            i = 0
            z = z + 1
        Loop

        Dim letzteLeer As Integer = 0

        ' The new user goes into the first row with an empty name, which is the row right after
        ' the last user.
        While benutzer(letzteLeer, 0) > ""
            letzteLeer = letzteLeer + 1
        End While

        benutzer(letzteLeer, 0) = neu
        ' New accounts start with the password "start".
        benutzer(letzteLeer, 1) = "start"

        ' alles außer sicherheitsmenu sichtbar

        For i = 1 To 50

            ' The loop starts at 1, so column 0 (Sicherheitsmenü) is not written here, while
            ' columns 1 to 50 are set to 1.
            Rechte(letzteLeer, i) = 1

        Next i

        ' Column 23 is "Termine Anderer ohne Detail" in the checklist built in Load.
        Rechte(letzteLeer, 23) = 0

        ListBox1.Items.Add(neu)

    End Sub

    Private Sub TextName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextName.Leave

        Dim i As Integer
        Dim tmp As Integer = ListBox1.SelectedIndex


        'überprüfen ob name schon existiert
        Dim tmpBool As Boolean

        ' An empty name is rejected, and the displayed name is reset to the list selection further
        ' down.
        If TextName.Text = "" Then
            tmpBool = True ' namen nicht übernehmen, da keiner angegeben wurde
        End If

        While benutzer(i, 0) > ""

            ' The second condition lets a user keep their own current name; only a clash with a
            ' different user is rejected.
            If benutzer(i, 0) = TextName.Text And TextName.Text <> ListBox1.SelectedItem Then

                tmpBool = True

            End If


            i = i + 1
        End While

        If tmpBool = False Then

            i = 0
            ' namen anpassen
            Do While benutzer(i, 0) > ""

                ' If no row matches, the loop stops at the first empty row, and the rename below
                ' would write there.
                If benutzer(i, 0) = ListBox1.SelectedItem Then Exit Do

                i = i + 1

            Loop

            benutzer(i, 0) = TextName.Text


            'inhalt der listbox löschen und neu aufbauen

            i = 0

            ' The list is rebuilt from the array rather than patched, so the edited entry appears
            ' at its array position.
            ListBox1.Items.Clear()


            Do Until benutzer(i, 0) = ""

                ListBox1.Items.Add(benutzer(i, 0))

                i = i + 1

            Loop

            ' Reselecting the new name keeps SelectedItem matching the array, which later lookups
            ' rely on.
            ListBox1.SelectedItem = TextName.Text

        Else

            ' Restores the old name before showing the warning, so the array and the text box stay
            ' consistent.
            TextName.Text = CStr(ListBox1.SelectedItem)

            sf.MSG("Achtung", "Der Benutzername existiert schon!", ClassSFTool.MyMessageBox.Ok)

        End If

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        Dim i As Integer = 0


        'selektiert die checkbox markiert für den Benutzer.

        ' index ermitteln für den benutzer
        Do While benutzer(i, 0) > ""

            ' If no name matches, for example when SelectedItem is Nothing, i ends at the first
            ' empty row.
            If benutzer(i, 0) = ListBox1.SelectedItem Then Exit Do

            i = i + 1

        Loop

        ' Text der Textboxen für Namen und PW überschreiben

        TextName.Text = benutzer(i, 0)
        TextPW.Text = benutzer(i, 1)

        ' The account named exactly "Administrator" cannot be renamed, deleted or have its rights
        ' changed here.
        If ListBox1.SelectedItem = "Administrator" Then
            ButtonLöschen.Enabled = False
            TextName.Enabled = False
            CheckedListBox1.Enabled = False
        Else
            TextName.Enabled = True
            CheckedListBox1.Enabled = True
            ButtonLöschen.Enabled = True
        End If

        ' richtige checkboxen selektieren für den selektierten Benutzer
        For x As Integer = 0 To CheckedListBox1.Items.Count - 1

            If Rechte(i, x) = 1 Then
                CheckedListBox1.SetItemChecked(x, True)
            Else
                CheckedListBox1.SetItemChecked(x, False)
            End If
        Next x

    End Sub

    Private Sub TextPW_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextPW.TextChanged
        Dim i As Integer = 0

        ' Aktueller Benutzer finden
        Do While benutzer(i, 0) > ""
            If benutzer(i, 0) = ListBox1.SelectedItem Then Exit Do
            i = i + 1
        Loop

        ' Delete clears the list before setting TextPW to row 0's password; this guard stops that
        ' change from being written into some user's row while the list is empty.
        If ListBox1.Items.Count > 0 Then
            benutzer(i, 1) = TextPW.Text
        End If

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLöschen.Click
        Dim i As Integer
        ' Index des zu löschenden Benutzers ermitteln 
        Do While benutzer(i, 0) > ""
            ' The index is found before the list is cleared, because clearing removes the
            ' selection used for matching.
            If benutzer(i, 0) = ListBox1.SelectedItem Then Exit Do
            i = i + 1
        Loop

        ' Auswahl aufheben
        ListBox1.Items.Clear()

        'Inhalt der Textfelder für den ersten user eintragen
        TextName.Text = benutzer(0, 0)
        TextPW.Text = benutzer(0, 1)

        ' richtige checkboxen selektieren für den selektierten Benutzer
        For j As Integer = 0 To CheckedListBox1.Items.Count - 1

            If Rechte(0, j) = 1 Then
                CheckedListBox1.SetItemChecked(j, True)
            Else
                CheckedListBox1.SetItemChecked(j, False)
            End If

        Next j

        ' user nach oben einrücken

        While benutzer(i, 0) > ""
            ' Each row takes the values of the row after it, so the old last user row receives the
            ' following empty row; that empty name ends the loop. Rights columns 0 to 50 are
            ' shifted together with the name and password.
            benutzer(i, 0) = benutzer(i + 1, 0)
            benutzer(i, 1) = benutzer(i + 1, 1)
            For x As Integer = 0 To 50
                Rechte(i, x) = Rechte(i + 1, x)
            Next x
            i = i + 1
        End While

        ' Listbox neu bestücken

        i = 0

        While benutzer(i, 0) > ""
            ListBox1.Items.Add(benutzer(i, 0))
            i = i + 1
        End While
        ' After a delete, row 0 is selected again, matching the text boxes and checks set above.
        ListBox1.SelectedItem = benutzer(0, 0)
    End Sub


#End Region

#Region "Sicherheitsstufe Evenets"

    Private Sub RadioButton2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        ' Unchecking the previous button also raises CheckedChanged, so each handler writes the
        ' level only when its button becomes checked.
        If RadioButton2.Checked = True Then prg.sicherheitsStufe = 1

    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked = True Then prg.sicherheitsStufe = 0
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked = True Then prg.sicherheitsStufe = 2
    End Sub

#End Region

#Region "Recht Setzen"


    Private Sub CheckedListBox1_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles CheckedListBox1.SelectedValueChanged

        'prüft ob rechte zugewiesen werden müssen
        Dim i As Integer = 0

        Do While benutzer(i, 0) > ""
            If benutzer(i, 0) = ListBox1.SelectedItem Then Exit Do
            i = i + 1
        Loop

        ' Copies the selected entry's check state into the current user's Rechte row: 1 for
        ' checked, 0 otherwise.
        If CheckedListBox1.GetItemCheckState(CheckedListBox1.SelectedIndex) = CheckState.Checked Then
            Rechte(i, CheckedListBox1.SelectedIndex) = 1
        Else
            Rechte(i, CheckedListBox1.SelectedIndex) = 0
        End If

    End Sub

    Private Sub CheckedListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles CheckedListBox1.SelectedIndexChanged

        'prüft ob rechte zugewiesen werden müssen
        Dim i As Integer = 0

        Do While benutzer(i, 0) > ""
            If benutzer(i, 0) = ListBox1.SelectedItem Then Exit Do
            i = i + 1
        Loop

        ' Does the same as the SelectedValueChanged handler, so a selection change writes the
        ' current check state whichever event fires.
        If CheckedListBox1.GetItemCheckState(CheckedListBox1.SelectedIndex) = CheckState.Checked Then
            Rechte(i, CheckedListBox1.SelectedIndex) = 1
        Else
            Rechte(i, CheckedListBox1.SelectedIndex) = 0
        End If

    End Sub

    Private Sub FrmSicherheit_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed

        ' Repaints the main window's picture so it reflects the rights and team changes applied
        ' during closing.
        FrmMain.PictureBox1.Refresh()

    End Sub

    Private Sub CheckedListBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckedListBox1.LostFocus

        'speichert aktuelle rechte

        Dim i As Integer = 0

        Do While benutzer(i, 0) > ""
            If benutzer(i, 0) = ListBox1.SelectedItem Then Exit Do
            i = i + 1
        Loop

        For x As Integer = 0 To CheckedListBox1.Items.Count - 1


            ' Writes every checklist entry back for the current user when focus leaves, so all
            ' check states are saved, not only the one for the selected entry.
            If CheckedListBox1.GetItemCheckState(x) = CheckState.Checked Then
                Rechte(i, x) = 1
            Else
                Rechte(i, x) = 0
            End If
        Next x


    End Sub

    Private Sub Buttonkopieren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonkopieren.Click

        'Rechte des angeklickten Benutzers aufzeichnen
        Dim i As Integer = 0
        Do While benutzer(i, 0) > ""
            If benutzer(i, 0) = ListBox1.SelectedItem Then Exit Do
            i = i + 1
        Loop

        '---------------Neuer Benutzer---------------------------------------------------------
        ' Neuen Benutzernamen ermitteln
        Dim x As Integer = 0
        Dim z As Integer
        Dim neu As String = ""

        'neuesten benutzer ermitteln
        z = 1
        Do While neu = ""

            ' Starts at 1, so the first candidate is "*Neuer Benutzer1", the same sequence as
            ' Button2.
            neu = "*Neuer Benutzer" & z

            While benutzer(x, 0) > ""
                ' Wenn Benutzername schon vergeben ist
                If neu = benutzer(x, 0) Then
                    ' Wenn Benutzername schon vergeben ist, String leeren und Schleife erneut starten
                    neu = ""

                End If
                x = x + 1

            End While

            x = 0
            z = z + 1  ' z Zählvariable für den neuen Benutzernamen

        Loop

        ' Temporäre "letzte Stelle" ermitteln

        Dim letzteLeer As Integer = 0

        While benutzer(letzteLeer, 0) > ""
            letzteLeer = letzteLeer + 1
        End While

        'Anmeldename und PW anlegen

        benutzer(letzteLeer, 0) = neu
        benutzer(letzteLeer, 1) = "start"

        ' neue rechte setzen nach vorbild des aktuelen nutzers
        For z = 0 To CheckedListBox1.Items.Count - 1

            ' Only the columns that have a checklist entry are copied from the selected user's
            ' row. The new user gets the password "start" above.
            Rechte(letzteLeer, z) = Rechte(i, z)

        Next z

        ListBox1.Items.Add(neu)

    End Sub

#End Region

End Class
