Imports DravaVik.ClassSFTool


''' <summary>
''' Lets the user edit the shared user table `benutzer` (name in column 0, password in column 1),
''' the per-user rights table `Rechte` and the program security level `prg.sicherheitsStufe`. Users
''' sit in rows from index 0 onward, and the first row with an empty name ends the list. Every
''' handler finds the selected user by scanning names until one equals `ListBox1.SelectedItem` or
''' that empty row is reached. The position of each item in `CheckedListBox1` is its column in
''' `Rechte`, so the order of the items added in Load must match the rights columns. Edits go
''' straight into the shared arrays while the form is open, and closing the form runs
''' `prg.setRechte`, resets `Teamwahl` and refills the combo.
''' </summary>
Public Class FrmSicherheit

    Private Sub Button1_Click(ByVal sender As Object, _
                                ByVal e As System.EventArgs) Handles Button1.Click
        ' Closing raises FormClosing, which is where the edits are handed on, so this button needs
        ' no save step of its own.
        Me.Close()
    End Sub


    Private Sub FrmSicherheit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' This runs on every close, whether by Button1 or by the window's close box, so
        ' `setRechte`, the reset of `Teamwahl` to 0 and `ComboFill` always happen in this order.
        prg.setRechte()
        prg.Teamwahl = 0
        prg.ComboFill()
    End Sub

    Private Sub FrmSicherheit_HelpButtonClicked(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked
        ' Opens the main form's help file at the keyword index entry "Sicherheit".
        Help.ShowHelp(Me, FrmMain.HelpProvider1.HelpNamespace, HelpNavigator.KeywordIndex, "Sicherheit")
    End Sub

    Private Sub FrmSicherheit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim counter As Integer

        'RadioButtonen initialisieren

        If prg.sicherheitsStufe = 0 Then
            ' Level 0 maps to RadioButton1, `Pinnummer` to RadioButton2 and 2 to RadioButton3, and
            ' any other stored level leaves all three unchecked. Setting Checked raises the
            ' CheckedChanged handlers, which write the same level back.
            RadioButton1.Checked = True

        ElseIf prg.sicherheitsStufe = ClassProgramm.MySicherheit.Pinnummer Then
            RadioButton2.Checked = True
        ElseIf prg.sicherheitsStufe = 2 Then
            RadioButton3.Checked = True
        End If

        ListBox1.Items.Clear()
        ' The list needs an empty name after the last user, because that empty row is what ends
        ' this loop.
        Do While Not benutzer(counter, 0) = ""
            ListBox1.Items.Add(benutzer(counter, 0))
            counter += 1
        Loop
        ' Row 0 is shown first, and its name and password are also copied into the text boxes
        ' directly.
        ListBox1.SelectedItem = benutzer(0, 0)
        TextName.Text = benutzer(0, 0)
        TextPW.Text = benutzer(0, 1)
        ' The item index is the `Rechte` column. For example, "Sicherheitsmenü" is column 0 and
        ' "Termine Anderer ohne Detail" is column 23, and there are 34 items in all, covering
        ' columns 0 to 33.
        With CheckedListBox1.Items
            .Clear()
            .Add("Sicherheitsmenü")
            .Add("Optionsmenü")
            .Add("Druckmenü")
            .Add("Feiertagseinstellungen")
            .Add("Mehrplatzmenü")
            .Add("Zeitkonto")
            .Add("Mitarbeiterverwaltung")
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
        ' The boxes start with row 0's rights, to match the user selected above.
        For i = 0 To CheckedListBox1.Items.Count - 1

            If Rechte(0, i) = 1 Then

                CheckedListBox1.SetItemChecked(i, True)
            Else
                CheckedListBox1.SetItemChecked(i, False)

            End If
        Next i

    End Sub


    Private Sub Button2_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles Button2.Click
        Dim counter As Integer
        Dim counter2 As Integer

        Dim neuer_Benutzer As String
        counter2 = 0
        neuer_Benutzer = ""

        ' Builds a name that no user has yet. "*Neuer Benutzer1" is tried first; if any row
        ' already holds it, the name is cleared and the next pass tries "*Neuer Benutzer2", and so
        ' on.
        counter = 1
        Do While neuer_Benutzer = ""
            neuer_Benutzer = "*Neuer Benutzer" & counter
            Do While Not benutzer(counter2, 0) = ""

                If neuer_Benutzer = benutzer(counter2, 0) Then neuer_Benutzer = ""
                counter2 = counter2 + 1
            Loop
            counter2 = 0
            counter = counter + 1
        Loop


        counter2 = 0

        ' The new user goes into the first empty row, which then becomes the new last user.
        Do While Not benutzer(counter2, 0) = ""
            counter2 = counter2 + 1
        Loop
        benutzer(counter2, 0) = neuer_Benutzer
        ' Each new user starts with the password "start".
        benutzer(counter2, 1) = "start"
        ' Columns 1 to 50 are set to 1. Column 0 ("Sicherheitsmenü") is not touched here, so it
        ' keeps whatever value that row already held.
        For counter = 1 To 50
            Rechte(counter2, counter) = 1
        Next counter
        ' Column 23 is "Termine Anderer ohne Detail", so a new user gets every granted right
        ' except that one.
        Rechte(counter2, 23) = 0
        ListBox1.Items.Add(neuer_Benutzer)
    End Sub

    Private Sub TextName_Leave(ByVal sender As Object, _
                                ByVal e As System.EventArgs) Handles TextName.Leave
        Dim counter As Integer
        Dim wiederholung As Boolean
        Dim index As Integer

        ' A name counts as rejected when it is empty or when another row already holds it. The
        ' selected user's own name does not count, because it still equals `SelectedItem`.
        index = ListBox1.SelectedIndex
        If TextName.Text = "" Then
            wiederholung = True
        Else
            Do While Not benutzer(counter, 0) = ""
                If benutzer(counter, 0) = TextName.Text And TextName.Text <> ListBox1.SelectedItem Then
                    wiederholung = True
                End If
                counter = counter + 1

            Loop


        End If
        If wiederholung = False Then
            counter = 0

            ' `SelectedItem` still holds the old name at this point, so it locates the row being
            ' renamed.
            Do While Not benutzer(counter, 0) = ""
                If benutzer(counter, 0) = ListBox1.SelectedItem Then
                    Exit Do
                End If
                counter = counter + 1
            Loop
            benutzer(counter, 0) = TextName.Text
            ' Clearing the list can clear the selection and with it the name box, so the new
            ' name is selected from the array.
            index = counter
            counter = 0
            ListBox1.Items.Clear()
            Do While Not benutzer(counter, 0) = ""
                ListBox1.Items.Add(benutzer(counter, 0))
                counter = counter + 1
            Loop
            ListBox1.SelectedItem = benutzer(index, 0)
        Else
            ' On rejection the box goes back to the old name taken from the list, and the array is
            ' left unchanged.
            TextName.Text = ListBox1.SelectedItem
            sf.MSG("Achtung", "Der Benutzername existiert schon!", MyMessageBox.Ok)
        End If
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged

        Dim index_curr_user As Integer
        Dim counter As Integer

        ' When no row matches, for example while the list has no selection, the scan stops on the
        ' empty end row and the fields show that empty row.
        index_curr_user = 0
        Do While Not benutzer(index_curr_user, 0) = ""
            If benutzer(index_curr_user, 0) = ListBox1.SelectedItem Then Exit Do
            index_curr_user = index_curr_user + 1

        Loop
        TextName.Text = benutzer(index_curr_user, 0)
        TextPW.Text = benutzer(index_curr_user, 1)
        ' The "Administrator" row cannot be deleted, renamed or given other rights here, but its
        ' password box stays editable.
        If ListBox1.SelectedItem = "Administrator" Then
            ButtonLöschen.Enabled = False
            TextName.Enabled = False
            CheckedListBox1.Enabled = False

        Else
            TextName.Enabled = True
            CheckedListBox1.Enabled = True
            ButtonLöschen.Enabled = True
        End If

        For counter = 0 To CheckedListBox1.Items.Count - 1
            If Rechte(index_curr_user, counter) = 1 Then
                CheckedListBox1.SetItemChecked(counter, True)
            Else
                CheckedListBox1.SetItemChecked(counter, False)

            End If
        Next counter

    End Sub

    ''' <summary>
    ''' Every change to the box, including assignments made in code, is written to the selected
    ''' user's password column.
    ''' </summary>
    Private Sub TextPW_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextPW.TextChanged
        Dim counter As Integer
        counter = 0
        Do While Not benutzer(counter, 0) = ""
            If benutzer(counter, 0) = ListBox1.SelectedItem Then Exit Do
            counter = counter + 1
        Loop
        ' When the list is empty, no password is written. The delete handler clears the list
        ' before it sets TextPW, and this check keeps that assignment out of the array.
        If ListBox1.Items.Count > 0 Then
            benutzer(counter, 1) = TextPW.Text
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonLöschen.Click
        Dim counter2 As Integer
        Dim counter As Integer

        ' Finds the row of the user to delete before the list is cleared and the selection is
        ' lost.
        Do While Not benutzer(counter2, 0) = ""
            If benutzer(counter2, 0) = ListBox1.SelectedItem Then Exit Do
            counter2 = counter2 + 1

        Loop
        ' Clearing first means the TextPW assignment below finds an empty list and writes nothing
        ' back into `benutzer`.
        ListBox1.Items.Clear()
        TextName.Text = benutzer(0, 0)
        TextPW.Text = benutzer(0, 1)
        For counter = 0 To CheckedListBox1.Items.Count - 1
            If Rechte(0, counter) = 1 Then
                CheckedListBox1.SetItemChecked(counter, True)
            Else
                CheckedListBox1.SetItemChecked(counter, False)
            End If
        Next counter


        ' Moves every later row up by one: name, password and rights columns 0 to 50. For example,
        ' with A, B, C and an empty end row, deleting B moves C into row 1 and the empty row into
        ' row 2, and the loop then stops.
        Do While Not benutzer(counter2, 0) = ""
            benutzer(counter2, 0) = benutzer(counter2 + 1, 0)
            benutzer(counter2, 1) = benutzer(counter2 + 1, 1)
            For counter = 0 To 50
                Rechte(counter2, counter) = Rechte(counter2 + 1, counter)
            Next counter
            counter2 = counter2 + 1
        Loop


        ' The list is rebuilt from the shifted array, and row 0 is selected.
        counter2 = 0
        Do While Not benutzer(counter2, 0) = ""
            ListBox1.Items.Add(benutzer(counter2, 0))
            counter2 = counter2 + 1
        Loop
        ListBox1.SelectedItem = benutzer(0, 0)
    End Sub

    ''' <summary>
    ''' Each radio handler writes its level only when its button becomes checked, because unchecking
    ''' the previous button also raises CheckedChanged.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked = True Then
            prg.sicherheitsStufe = ClassProgramm.MySicherheit.Pinnummer
        End If
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged

        If RadioButton1.Checked = True Then
            prg.sicherheitsStufe = 0
        End If

    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked = True Then
            prg.sicherheitsStufe = 2
        End If
    End Sub

    ''' <summary>
    ''' Copies the check state of the selected item into that item's column in the current user's
    ''' row.
    ''' </summary>
    Private Sub CheckedListBox1_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckedListBox1.SelectedValueChanged
        Dim counter As Integer


        counter = 0
        Do While Not benutzer(counter, 0) = ""
            If benutzer(counter, 0) = ListBox1.SelectedItem Then Exit Do
            counter = counter + 1
        Loop
        If CheckedListBox1.GetItemCheckState(CheckedListBox1.SelectedIndex) = CheckState.Checked Then
            Rechte(counter, CheckedListBox1.SelectedIndex) = 1
        Else
            Rechte(counter, CheckedListBox1.SelectedIndex) = 0
        End If
    End Sub

    ''' <summary>
    ''' Does the same copy as the SelectedValueChanged handler, so a change of selection also stores
    ''' that item's state.
    ''' </summary>
    Private Sub CheckedListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckedListBox1.SelectedIndexChanged
        Dim counter As Integer

        counter = 0
        Do While Not benutzer(counter, 0) = ""
            If benutzer(counter, 0) = ListBox1.SelectedItem Then Exit Do
            counter = counter + 1
        Loop
        If CheckedListBox1.GetItemCheckState(CheckedListBox1.SelectedIndex) = CheckState.Checked Then
            Rechte(counter, CheckedListBox1.SelectedIndex) = 1
        Else
            Rechte(counter, CheckedListBox1.SelectedIndex) = 0

        End If
    End Sub

    Private Sub FrmSicherheit_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        ' Redraws the main form's picture box once this form has closed.
        FrmMain.PictureBox1.Refresh()
    End Sub


    ''' <summary>
    ''' Writes every item's state into the user's row, so the whole row matches the boxes when focus
    ''' leaves the list.
    ''' </summary>
    Private Sub CheckedListBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckedListBox1.LostFocus

        Dim counter As Integer
        Dim counter2 As Integer

        counter = 0
        Do While Not benutzer(counter, 0) = ""
            If benutzer(counter, 0) = ListBox1.SelectedItem Then Exit Do
            counter = counter + 1
        Loop
        For counter2 = 0 To CheckedListBox1.Items.Count - 1
            If CheckedListBox1.GetItemCheckState(counter2) = CheckState.Checked Then
                Rechte(counter, counter2) = 1
            Else
                Rechte(counter, counter2) = 0
            End If
        Next counter2

    End Sub

    Private Sub Buttonkopieren_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Buttonkopieren.Click
        Dim i As Integer
        Dim counter As Integer
        Dim counter2 As Integer

        Dim neuer_Benutzer As String
        counter2 = 0
        neuer_Benutzer = ""


        ' Finds the row of the user being copied, which is the source for the rights below.
        i = 0
        Do While Not benutzer(i, 0) = ""
            If benutzer(i, 0) = ListBox1.SelectedItem Then Exit Do
            i = i + 1

        Loop

        ' Picks a free name in the same way as Button2 does.
        counter = 1
        Do While neuer_Benutzer = ""
            neuer_Benutzer = "*Neuer Benutzer" & counter
            Do While Not benutzer(counter2, 0) = ""

                If neuer_Benutzer = benutzer(counter2, 0) Then neuer_Benutzer = ""
                counter2 = counter2 + 1
            Loop
            counter2 = 0
            counter = counter + 1
        Loop


        counter2 = 0

        Do While Not benutzer(counter2, 0) = ""
            counter2 = counter2 + 1
        Loop
        benutzer(counter2, 0) = neuer_Benutzer
        benutzer(counter2, 1) = "start"
        ' Only the columns shown in the list (0 to item count minus 1) are copied from the source
        ' row. The password is not copied; it is set to "start".
        For counter = 0 To CheckedListBox1.Items.Count - 1
            Rechte(counter2, counter) = Rechte(i, counter)
        Next counter
        ListBox1.Items.Add(neuer_Benutzer)

    End Sub

End Class
