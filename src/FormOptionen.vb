''' <summary>
''' Options dialog that writes straight into shared program state: margins and appointment sizes,
''' print orientation, weekend and holiday flags, start month, minimum staffing per shift, the look
''' and names of each box entry, shift working times and the automatic entry patterns in automatik.
''' Form1_Load copies the values into the controls and builds boxen, which maps combo box positions
''' to box keys. Most handlers then write back as soon as a control changes or loses focus.
''' FormClosing saves the rest, relabels the main form's menus and redraws its view. Values set in
''' code fire other handlers, so assignment order matters.
''' </summary>
Public Class FormOptionen
    Dim boxen(100) As String
    Private Sub FormOptionen_HelpButtonClicked(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.HelpButtonClicked
        Help.ShowHelp(Me, My.Forms.FrmMain.HelpProvider1.HelpNamespace, HelpNavigator.KeywordIndex, "Optionen")
    End Sub
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckBoxExclusiv.Checked = prg.exclusiv
        TextBoxBackupverzeichnis.Text = My.Settings.BackupVerzeichnis

        ComboBoxSchicht.Items.Clear()
        ListBoxAuswahlBox.Items.Clear()
        ComboBoxAutoEintrag.Items.Clear()
        ' Löschen der vorhandenen Elemente
        If ComboBoxSchicht.Items.Count = 0 Then
            ' Auswahlboxen beschriften
            For Each Eintrag As KeyValuePair(Of String, ClassBox) In box
                ' Durchlaufen der Box und einfüllen in jeweils beide Comboboxen
                If Eintrag.Value.Bezeichnung <> "" Then
                    ListBoxAuswahlBox.Items.Add(Eintrag.Key)
                End If
            Next
            ListBoxAuswahlBox.SelectedIndex = 0 ' Erster Eintrag wird angezeigt

            ComboBoxMonat.SelectedIndex = prg.monatStart - 1


            NumericUpDownLinks.Text = seite.randlinks
            NumericUpDownOben.Text = seite.randoben
            NumericUpDownBreite.Text = w_termin
            NumericUpDownHoehe.Text = h_termin
            NumericUpDownNamen.Text = x_termin
            TextBoxVerzeichnis.Text = My.Settings.DateiDefault


            NumericUpDownBoxRahmenStärke.Value = ClassBox.BoxRahmenStärke

            Dim i As Integer
            i = 1
            boxen(0) = "Kein Eintrag"
            For j As Integer = 1 To 10
                boxen(i) = "Schicht" & j
                i = i + 1
            Next
            For j As Integer = 1 To 40
                boxen(i) = "Sonstiges" & j
                i = i + 1
            Next

            If prg.ausdruckDrehung = "hochformat" Then
                RadioButton2.Checked = True
            End If
            If eintragSamstag = 1 Then CheckBoxSamstag.Checked = True Else CheckBoxSamstag.Checked = False
            If eintragSonntag = 1 Then CheckBoxSonntag.Checked = True Else CheckBoxSonntag.Checked = False
            If eintragFeiertag = 1 Then CheckBoxFeiertag.Checked = True Else CheckBoxFeiertag.Checked = False

            If prg.schichtenBerechnung = True Then CheckBoxSchicht.Checked = True Else CheckBoxSchicht.Checked = False

            NumericUpDown1.Value() = prg.schichtMindestbesetzung(1, 1)
            NumericUpDown2.Value() = prg.schichtMindestbesetzung(1, 2)
            NumericUpDown3.Value() = prg.schichtMindestbesetzung(1, 3)
            NumericUpDown4.Value() = prg.schichtMindestbesetzung(1, 4)

            ComboBoxAutoEintrag.Items.Add("Kein Eintrag")
            For j As Integer = 1 To 10
                ComboBoxAutoEintrag.Items.Add(box("Schicht" & j).Bezeichnung)
                ComboBoxSchicht.Items.Add(box("Schicht" & j).Bezeichnung)
            Next
            For j As Integer = 1 To 40
                ComboBoxAutoEintrag.Items.Add(box("Sonstiges" & j).Bezeichnung)
                ComboBoxSchicht.Items.Add(box("Sonstiges" & j).Bezeichnung)
            Next
            ComboBoxSchicht.SelectedIndex = 0
            NumericUpDownAutoNummer.Value = 1
            For j As Integer = 0 To ComboBoxAutoEintrag.Items.Count - 1
                If boxen(j) = automatik(Convert.ToInt32(NumericUpDownAutoNummer.Value))(NumericUpDownAutoTagEintrag.Value) Then
                    ComboBoxAutoEintrag.SelectedIndex = j
                    Exit For
                End If
            Next
        End If
    End Sub

    Private Sub FormOptionen_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        seite.randlinks = NumericUpDownLinks.Text
        seite.randoben = NumericUpDownOben.Text
        x_termin = NumericUpDownNamen.Text
        w_termin = NumericUpDownBreite.Text
        h_termin = NumericUpDownHoehe.Text

        My.Settings.BackupVerzeichnis = TextBoxBackupverzeichnis.Text
        If RadioButton1.Checked = True Then
            prg.ausdruckDrehung = "querformat"
        Else
            prg.ausdruckDrehung = "hochformat"
        End If

        ' Bezeichnung der Einträge aktualisieren
        ' Menüeinträge aktualisieren
        With My.Forms.FrmMain
            .MenuItemUrlaub.Text = box("Urlaub").Bezeichnung
            .MenuItemUrlaubHalb.Text = box("UrlaubHalb").Bezeichnung
            .MenuItemDienstreise.Text = box("Dienstreise").Bezeichnung
            .MenuItemKrank.Text = box("Krank").Bezeichnung
            .MenuItemLehrgang.Text = box("Lehrgang").Bezeichnung
            .MenuItem31.Text = box("Überzeit").Bezeichnung
            .MenuItem34.Text = box("Gleittag").Bezeichnung
            .MenuItemSonstiges1.Text = box("Sonstiges1").Bezeichnung
            .MenuItemSonstiges2.Text = box("Sonstiges2").Bezeichnung
            .MenuItemSonstiges3.Text = box("Sonstiges3").Bezeichnung
            .MenuItemSonstiges4.Text = box("Sonstiges4").Bezeichnung
            .MenuItemSonstiges5.Text = box("Sonstiges5").Bezeichnung
            .MenuItemSonstiges6.Text = box("Sonstiges6").Bezeichnung
            .MenuItemSonstiges7.Text = box("Sonstiges7").Bezeichnung
            .MenuItemSonstiges8.Text = box("Sonstiges8").Bezeichnung
            .MenuItemSonstiges9.Text = box("Sonstiges9").Bezeichnung
            .MenuItemSonstiges10.Text = box("Sonstiges10").Bezeichnung
            .MenuItemSchicht1.Text = box("Schicht1").Bezeichnung
            .MenuItemSchicht2.Text = box("Schicht2").Bezeichnung
            .MenuItemSchicht3.Text = box("Schicht3").Bezeichnung
            .MenuItemSchicht4.Text = box("Schicht4").Bezeichnung
            .MenuItemSchicht5.Text = box("Schicht5").Bezeichnung
            .MenuItemSchicht6.Text = box("Schicht6").Bezeichnung
            .MenuItemSchicht7.Text = box("Schicht7").Bezeichnung
            .MenuItemSchicht8.Text = box("Schicht8").Bezeichnung
            .MenuItemschicht9.Text = box("Schicht9").Bezeichnung
            .MenuItemSchicht10.Text = box("Schicht10").Bezeichnung
            .MenuItemSonstiges11.Text = box("Sonstiges11").Bezeichnung
            .MenuItemSonstiges12.Text = box("Sonstiges12").Bezeichnung
            .MenuItemSonstiges13.Text = box("Sonstiges13").Bezeichnung
            .MenuItemSonstiges14.Text = box("Sonstiges14").Bezeichnung
            .MenuItemSonstiges15.Text = box("Sonstiges15").Bezeichnung
            .MenuItemSonstiges16.Text = box("Sonstiges16").Bezeichnung
            .MenuItemSonstiges17.Text = box("Sonstiges17").Bezeichnung
            .MenuItemSonstiges18.Text = box("Sonstiges18").Bezeichnung
            .MenuItemSonstiges19.Text = box("Sonstiges19").Bezeichnung
            .MenuItemSonstiges20.Text = box("Sonstiges20").Bezeichnung

            .MenuItemSonstiges21.Text = box("Sonstiges21").Bezeichnung
            .MenuItemSonstiges22.Text = box("Sonstiges22").Bezeichnung
            .MenuItemSonstiges23.Text = box("Sonstiges23").Bezeichnung
            .MenuItemSonstiges24.Text = box("Sonstiges24").Bezeichnung
            .MenuItemSonstiges25.Text = box("Sonstiges25").Bezeichnung
            .MenuItemSonstiges26.Text = box("Sonstiges26").Bezeichnung
            .MenuItemSonstiges27.Text = box("Sonstiges27").Bezeichnung
            .MenuItemSonstiges28.Text = box("Sonstiges28").Bezeichnung
            .MenuItemSonstiges29.Text = box("Sonstiges29").Bezeichnung
            .MenuItemSonstiges30.Text = box("Sonstiges30").Bezeichnung
            .MenuItemSonstiges31.Text = box("Sonstiges31").Bezeichnung
            .MenuItemSonstiges32.Text = box("Sonstiges32").Bezeichnung
            .MenuItemSonstiges33.Text = box("Sonstiges33").Bezeichnung
            .MenuItemSonstiges34.Text = box("Sonstiges34").Bezeichnung
            .MenuItemSonstiges35.Text = box("Sonstiges35").Bezeichnung
            .MenuItemSonstiges36.Text = box("Sonstiges36").Bezeichnung
            .MenuItemSonstiges37.Text = box("Sonstiges37").Bezeichnung
            .MenuItemSonstiges38.Text = box("Sonstiges38").Bezeichnung
            .MenuItemSonstiges39.Text = box("Sonstiges39").Bezeichnung
            .MenuItemSonstiges40.Text = box("Sonstiges40").Bezeichnung
        End With

        prg.exclusiv = CheckBoxExclusiv.Checked ' Einstellung Exclusiver Zugriff setzen wird mit dem Datenspeicherort gesetzt
        prg.setEinträge()
        prg.ComboFill()
        My.Forms.FrmMain.PictureBox1.Refresh()

        ' Übernehmen der persönlichen Einstellungen vom Benutzer
        My.Settings.DateiDefault = TextBoxVerzeichnis.Text ' Pfad und Name der Initialdatei
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOk.Click
        Me.Close()
    End Sub
    Private Sub CheckBoxSamstag_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxSamstag.CheckedChanged
        If CheckBoxSamstag.Checked = True Then
            eintragSamstag = 1
        Else
            eintragSamstag = 0
        End If
    End Sub
    Private Sub CheckBoxSonntag_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxSonntag.CheckedChanged
        If CheckBoxSonntag.Checked = True Then
            eintragSonntag = 1
        Else
            eintragSonntag = 0
        End If
    End Sub
    Private Sub CheckBoxFeiertag_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxFeiertag.CheckedChanged
        If CheckBoxFeiertag.Checked = True Then
            eintragFeiertag = 1
        Else
            eintragFeiertag = 0
        End If
    End Sub
    Private Sub ComboBoxMonat_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxMonat.SelectedIndexChanged
        prg.monatStart = ComboBoxMonat.SelectedIndex + 1
    End Sub
    Private Sub CheckBoxSchicht_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxSchicht.CheckedChanged
        If CheckBoxSchicht.Checked = True Then
            prg.schichtenBerechnung = True
        Else
            prg.schichtenBerechnung = False
        End If
    End Sub
    Private Sub ComboBoxSchicht_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxSchicht.SelectedIndexChanged
        NumericUpDown1.Value() = Val(prg.schichtMindestbesetzung(ComboBoxSchicht.SelectedIndex + 1, 1))
        NumericUpDown2.Value() = Val(prg.schichtMindestbesetzung(ComboBoxSchicht.SelectedIndex + 1, 2))
        NumericUpDown3.Value() = Val(prg.schichtMindestbesetzung(ComboBoxSchicht.SelectedIndex + 1, 3))
        NumericUpDown4.Value() = Val(prg.schichtMindestbesetzung(ComboBoxSchicht.SelectedIndex + 1, 4))
        DateTimePicker1.Value = Today.AddMinutes(box(boxen(ComboBoxSchicht.SelectedIndex + 1)).Arbeitszeit1.TotalMinutes)
        DateTimePicker2.Value = Today.AddMinutes(box(boxen(ComboBoxSchicht.SelectedIndex + 1)).Arbeitszeit2.TotalMinutes)
        DateTimePicker3.Value = Today.AddMinutes(box(boxen(ComboBoxSchicht.SelectedIndex + 1)).Arbeitszeit3.TotalMinutes)
        DateTimePicker4.Value = Today.AddMinutes(box(boxen(ComboBoxSchicht.SelectedIndex + 1)).Arbeitszeit4.TotalMinutes)
        DateTimePicker5.Value = Today.AddMinutes(box(boxen(ComboBoxSchicht.SelectedIndex + 1)).Arbeitszeit5.TotalMinutes)
        DateTimePicker6.Value = Today.AddMinutes(box(boxen(ComboBoxSchicht.SelectedIndex + 1)).Arbeitszeit6.TotalMinutes)
        DateTimePicker7.Value = Today.AddMinutes(box(boxen(ComboBoxSchicht.SelectedIndex + 1)).Arbeitszeit7.TotalMinutes)
        DateTimePicker8.Value = Today.AddMinutes(box(boxen(ComboBoxSchicht.SelectedIndex + 1)).Arbeitszeit8.TotalMinutes)
        TextBoxSchichtBezeichnung.Text = box(boxen(ComboBoxSchicht.SelectedIndex + 1)).Bezeichnung
        TextBoxSchichtKurzbezeichnung.Text = Strings.Left(box(boxen(ComboBoxSchicht.SelectedIndex + 1)).KurzBezeichnung, 4)

    End Sub
    Private Sub NumericUpDown1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        prg.schichtMindestbesetzung(ComboBoxSchicht.SelectedIndex + 1, 1) = Convert.ToInt32(NumericUpDown1.Value)
    End Sub
    Private Sub NumericUpDown2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown2.ValueChanged
        prg.schichtMindestbesetzung(ComboBoxSchicht.SelectedIndex + 1, 2) = Convert.ToInt32(NumericUpDown2.Value)
    End Sub
    Private Sub NumericUpDown3_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown3.ValueChanged
        prg.schichtMindestbesetzung(ComboBoxSchicht.SelectedIndex + 1, 3) = Convert.ToInt32(NumericUpDown3.Value)
    End Sub
    Private Sub NumericUpDown4_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown4.ValueChanged
        prg.schichtMindestbesetzung(ComboBoxSchicht.SelectedIndex + 1, 4) = Convert.ToInt32(NumericUpDown4.Value)
    End Sub
    Private Sub NumericUpDown1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown1.LostFocus
        prg.schichtMindestbesetzung(ComboBoxSchicht.SelectedIndex + 1, 1) = Convert.ToInt32(NumericUpDown1.Value)
    End Sub
    Private Sub NumericUpDown2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown2.LostFocus
        prg.schichtMindestbesetzung(ComboBoxSchicht.SelectedIndex + 1, 2) = Convert.ToInt32(NumericUpDown2.Value)
    End Sub
    Private Sub NumericUpDown3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown3.LostFocus
        prg.schichtMindestbesetzung(ComboBoxSchicht.SelectedIndex + 1, 3) = Convert.ToInt32(NumericUpDown3.Value)
    End Sub
    Private Sub NumericUpDown4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown4.LostFocus
        prg.schichtMindestbesetzung(ComboBoxSchicht.SelectedIndex + 1, 4) = Convert.ToInt32(NumericUpDown4.Value)
    End Sub

    Private Sub TextBoxBezeichnung_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxBezeichnung.LostFocus
        If TextBoxBezeichnung.Text <> "" Then
            box(ListBoxAuswahlBox.Text).Bezeichnung = TextBoxBezeichnung.Text
        End If
    End Sub
    Private Sub TextBoxKurz_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxKurzbezeichnung.LostFocus
        If TextBoxKurzbezeichnung.Text <> "" Then
            box(ListBoxAuswahlBox.Text).KurzBezeichnung = TextBoxKurzbezeichnung.Text
        End If
    End Sub
    Private Sub ButtonVerzeichnis_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVerzeichnis.Click
        OpenFileDialog1.Filter = My.Settings.Programmname & " (*.sfdpl)|*.sfdpl"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.RestoreDirectory = True
        OpenFileDialog1.DefaultExt = "*.sfdpl"

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso OpenFileDialog1.CheckPathExists = True Then
            ' Pfad- und Dateiname faenge ab
            TextBoxVerzeichnis.Text = OpenFileDialog1.FileName

        End If

    End Sub
    Private Sub ListBoxAuswahlBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBoxAuswahlBox.SelectedIndexChanged
        ' Daten der Auswahlbox anzeigen
        LabelBeschreibung.Text = box(ListBoxAuswahlBox.Text).Beschreibung
        TextBoxBezeichnung.Text = box(ListBoxAuswahlBox.Text).Bezeichnung
        TextBoxKurzbezeichnung.Text = box(ListBoxAuswahlBox.Text).KurzBezeichnung
        ButtonSchriftart.Text = box(ListBoxAuswahlBox.Text).Font.Name
        ButtonFarbeSchrift.BackColor = box(ListBoxAuswahlBox.Text).FontFarbe
        ButtonFarbeRahmen.BackColor = box(ListBoxAuswahlBox.Text).BoxFarbe
        ButtonFarbeRahmenlinie.BackColor = box(ListBoxAuswahlBox.Text).BoxRahmenFarbe
        CheckBoxAbwesenheit.Checked = box(ListBoxAuswahlBox.Text).Abwesenheit

        If ListBoxAuswahlBox.SelectedIndex < 3 Then
            If ListBoxAuswahlBox.SelectedIndex < 3 Then
                ButtonFarbeRahmen.Visible = False
                ButtonFarbeRahmenlinie.Visible = False
                LabelRahmenfarbe.Enabled = False
                LabelRahmenlinieFarbe.Enabled = False
            Else
                ButtonFarbeRahmen.Visible = True
                ButtonFarbeRahmenlinie.Visible = True
                LabelRahmenfarbe.Enabled = True
                LabelRahmenlinieFarbe.Enabled = True
            End If
            TextBoxBezeichnung.Enabled = False
            TextBoxKurzbezeichnung.Enabled = False
            LabelBezeichnung.Enabled = False
            LabelBezeichnungKurz.Enabled = False
            CheckBoxAbwesenheit.Visible = False
        Else
            ButtonFarbeRahmen.Visible = True
            ButtonFarbeRahmenlinie.Visible = True
            LabelRahmenfarbe.Enabled = True
            LabelRahmenlinieFarbe.Enabled = True
            TextBoxBezeichnung.Enabled = True
            TextBoxKurzbezeichnung.Enabled = True
            LabelBezeichnung.Enabled = True
            LabelBezeichnungKurz.Enabled = True
            CheckBoxAbwesenheit.Visible = True
        End If
        If (Strings.Left(ListBoxAuswahlBox.Text, 5) = "Termi") Or (Strings.Left(ListBoxAuswahlBox.Text, 5) = "Datum") Then
            CheckBoxAbwesenheit.Visible = False ' bei Terminen und Datum wird kein Abwesenheitseintrag vorgenommen
        End If

    End Sub

    Private Sub ButtonFarbeRahmen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFarbeRahmen.Click
        ' Bereich Ansicht
        ColorDialog1.Color = ButtonFarbeRahmen.BackColor
        If (ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            ButtonFarbeRahmen.BackColor = ColorDialog1.Color
            box(ListBoxAuswahlBox.Text).BoxFarbe = ColorDialog1.Color
        End If
    End Sub

    Private Sub ButtonFarbeSchrift_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFarbeSchrift.Click
        ' Bereich Ansicht
        ColorDialog1.Color = ButtonFarbeSchrift.BackColor
        If (ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            ButtonFarbeSchrift.BackColor = ColorDialog1.Color
            box(ListBoxAuswahlBox.Text).FontFarbe = ColorDialog1.Color
        End If
    End Sub

    Private Sub ButtonFarbeRahmenlinie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFarbeRahmenlinie.Click
        ' Bereich Ansicht
        ColorDialog1.Color = ButtonFarbeRahmenlinie.BackColor
        If (ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            ButtonFarbeRahmenlinie.BackColor = ColorDialog1.Color
            box(ListBoxAuswahlBox.Text).BoxRahmenFarbe = ColorDialog1.Color
        End If
    End Sub

    Private Sub ButtonSchriftart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSchriftart.Click
        FontDialog1.Font = box(ListBoxAuswahlBox.Text).Font
        If FontDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ButtonSchriftart.Text = FontDialog1.Font.Name
            box(ListBoxAuswahlBox.Text).Font = FontDialog1.Font
        End If

    End Sub

    Private Sub NumericUpDownBoxRahmenStärke_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownBoxRahmenStärke.ValueChanged

        ClassBox.BoxRahmenStärke = NumericUpDownBoxRahmenStärke.Value
    End Sub
    Private Sub ButtonÜbernehmen_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonÜbernehmen.Click
        ClassAnzeige.refresh()
    End Sub
    Private Sub TextBoxAutoVorschau_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxAutoVorschau.TextChanged

    End Sub

    Private Sub ComboBoxAutoEintrag_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxAutoEintrag.SelectedIndexChanged

        automatik(Convert.ToInt32(NumericUpDownAutoNummer.Value))(Convert.ToInt32(NumericUpDownAutoTagEintrag.Value)) = boxen(ComboBoxAutoEintrag.SelectedIndex)
        TextBoxAutoVorschau.Text = ""
        For i As Integer = 1 To Convert.ToInt32(NumericUpDownAutoAnzahlTage.Value)
            If automatik(Convert.ToInt32(NumericUpDownAutoNummer.Value))(i) = "Kein Eintrag" Then
                TextBoxAutoVorschau.Text &= "-" & vbNewLine
            Else
                TextBoxAutoVorschau.Text &= box(automatik(Convert.ToInt32(NumericUpDownAutoNummer.Value))(i)).Bezeichnung & vbNewLine
            End If
        Next i
    End Sub

    Private Sub NumericUpDownAutoNummer_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownAutoNummer.ValueChanged
        NumericUpDownAutoAnzahlTage.Value = automatik(Convert.ToInt32(NumericUpDownAutoNummer.Value)).AnzahlTage
        ComboBoxAutoEintrag.SelectedText = automatik(Convert.ToInt32(NumericUpDownAutoNummer.Value))(1)
        NumericUpDownAutoAnzahlTage.Value = automatik(Convert.ToInt32(NumericUpDownAutoNummer.Value)).AnzahlTage
        TextBoxAutoName.Text = automatik(Convert.ToInt32(NumericUpDownAutoNummer.Value)).Name
        NumericUpDownAutoTagEintrag.Value = 1
        NumericUpDownAutoTagEintrag.Maximum = NumericUpDownAutoAnzahlTage.Value
        For i As Integer = 0 To ComboBoxAutoEintrag.Items.Count - 1
            If boxen(i) = automatik(Convert.ToInt32(NumericUpDownAutoNummer.Value))(NumericUpDownAutoTagEintrag.Value) Then
                ComboBoxAutoEintrag.SelectedIndex = i
                Exit For
            End If
        Next

        TextBoxAutoVorschau.Text = ""
        For i As Integer = 1 To Convert.ToInt32(NumericUpDownAutoAnzahlTage.Value)
            If automatik(Convert.ToInt32(NumericUpDownAutoNummer.Value))(i) = "Kein Eintrag" Then
                TextBoxAutoVorschau.Text &= "-" & vbNewLine
            Else
                TextBoxAutoVorschau.Text &= box(automatik(Convert.ToInt32(NumericUpDownAutoNummer.Value))(i)).Bezeichnung & vbNewLine
            End If
        Next i

    End Sub

    Private Sub NumericUpDownAutoAnzahlTage_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownAutoAnzahlTage.ValueChanged
        NumericUpDownAutoTagEintrag.Value = 1
        NumericUpDownAutoTagEintrag.Maximum = NumericUpDownAutoAnzahlTage.Value
        automatik(Convert.ToInt32(NumericUpDownAutoNummer.Value)).AnzahlTage = Convert.ToInt32(NumericUpDownAutoAnzahlTage.Value)

    End Sub

    Private Sub NumericUpDownAutoTag_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownAutoTagEintrag.ValueChanged
        For i As Integer = 0 To ComboBoxAutoEintrag.Items.Count - 1
            If boxen(i) = automatik(Convert.ToInt32(NumericUpDownAutoNummer.Value))(NumericUpDownAutoTagEintrag.Value) Then
                ComboBoxAutoEintrag.SelectedIndex = i
                Exit For
            End If
        Next


    End Sub
    Private Sub TextBoxAutoName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxAutoName.LostFocus
        automatik(Convert.ToInt32(NumericUpDownAutoNummer.Value)).Name = TextBoxAutoName.Text
    End Sub

    Private Sub CheckBoxAbwesenheit_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxAbwesenheit.CheckedChanged
        box(ListBoxAuswahlBox.Text).Abwesenheit = CheckBoxAbwesenheit.Checked
    End Sub

    Private Sub DateTimePicker1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker1.LostFocus
        box(boxen(ComboBoxSchicht.SelectedIndex + 1)).Arbeitszeit1 = DateTimePicker1.Value.TimeOfDay
    End Sub
    Private Sub DateTimePicker2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker2.LostFocus
        box(boxen(ComboBoxSchicht.SelectedIndex + 1)).Arbeitszeit2() = DateTimePicker2.Value.TimeOfDay
    End Sub
    Private Sub DateTimePicker3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker3.LostFocus
        box(boxen(ComboBoxSchicht.SelectedIndex + 1)).Arbeitszeit3 = DateTimePicker3.Value.TimeOfDay
    End Sub
    Private Sub DateTimePicker4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker4.LostFocus
        box(boxen(ComboBoxSchicht.SelectedIndex + 1)).Arbeitszeit4 = DateTimePicker4.Value.TimeOfDay
    End Sub
    Private Sub DateTimePicker5_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker5.LostFocus
        box(boxen(ComboBoxSchicht.SelectedIndex + 1)).Arbeitszeit5 = DateTimePicker5.Value.TimeOfDay
    End Sub
    Private Sub DateTimePicker6_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker6.LostFocus
        box(boxen(ComboBoxSchicht.SelectedIndex + 1)).Arbeitszeit6 = DateTimePicker6.Value.TimeOfDay
    End Sub
    Private Sub DateTimePicker7_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker7.LostFocus
        box(boxen(ComboBoxSchicht.SelectedIndex + 1)).Arbeitszeit7 = DateTimePicker7.Value.TimeOfDay
    End Sub
    Private Sub DateTimePicker8_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker8.LostFocus
        box(boxen(ComboBoxSchicht.SelectedIndex + 1)).Arbeitszeit8 = DateTimePicker8.Value.TimeOfDay
    End Sub

    Private Sub DateTimePicker1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        If DateTimePicker1.Focused = True Then box(boxen(ComboBoxSchicht.SelectedIndex + 1)).Arbeitszeit1 = DateTimePicker1.Value.TimeOfDay
    End Sub
    Private Sub DateTimePicker2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker2.ValueChanged
        If DateTimePicker2.Focused = True Then box(boxen(ComboBoxSchicht.SelectedIndex + 1)).Arbeitszeit2() = DateTimePicker2.Value.TimeOfDay
    End Sub
    Private Sub DateTimePicker3_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker3.ValueChanged
        If DateTimePicker3.Focused = True Then box(boxen(ComboBoxSchicht.SelectedIndex + 1)).Arbeitszeit3 = DateTimePicker3.Value.TimeOfDay
    End Sub
    Private Sub DateTimePicker4_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker4.ValueChanged
        If DateTimePicker4.Focused = True Then box(boxen(ComboBoxSchicht.SelectedIndex + 1)).Arbeitszeit4 = DateTimePicker4.Value.TimeOfDay
    End Sub
    Private Sub DateTimePicker5_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker5.ValueChanged
        If DateTimePicker5.Focused = True Then box(boxen(ComboBoxSchicht.SelectedIndex + 1)).Arbeitszeit5 = DateTimePicker5.Value.TimeOfDay
    End Sub
    Private Sub DateTimePicker6_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker6.ValueChanged
        If DateTimePicker6.Focused = True Then box(boxen(ComboBoxSchicht.SelectedIndex + 1)).Arbeitszeit6 = DateTimePicker6.Value.TimeOfDay
    End Sub
    Private Sub DateTimePicker7_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker7.ValueChanged
        If DateTimePicker7.Focused = True Then box(boxen(ComboBoxSchicht.SelectedIndex + 1)).Arbeitszeit7 = DateTimePicker7.Value.TimeOfDay
    End Sub
    Private Sub DateTimePicker8_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker8.ValueChanged
        If DateTimePicker8.Focused = True Then box(boxen(ComboBoxSchicht.SelectedIndex + 1)).Arbeitszeit8 = DateTimePicker8.Value.TimeOfDay
    End Sub

    Private Sub TextBoxKurzbezeichnung_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxKurzbezeichnung.TextChanged

    End Sub

    Private Sub Label14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label14.Click

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged

    End Sub

    Private Sub CheckBoxBackupdatei_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxBackupdatei.CheckedChanged

    End Sub

    Private Sub ButtonBackupverzeichnis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBackupverzeichnis.Click
        Dim ordnerauswahl As New FolderBrowserDialog

        ' Beschreibung des Dialogs anzeigen
        ordnerauswahl.Description = "Bitte wählen Sie das Verzeichnis für die Backupdateien"

        ' Die Schaltfläche "Neuer Ordner" soll angezeigt werden.
        ordnerauswahl.ShowNewFolderButton = True

        ' Das Desktop-Verzeichnis als Ausgangswert festlegen
        ordnerauswahl.RootFolder = System.Environment.SpecialFolder.Desktop

        ' Eigene Dateien als Standardpfad festlegen.
        ordnerauswahl.SelectedPath = My.Computer.FileSystem.SpecialDirectories.MyDocuments

        ' Den Endergebnis des Dialogs überprüfen
        If (ordnerauswahl.ShowDialog = Windows.Forms.DialogResult.OK) Then
            ' Testen, ob das festgelegte Verzeichnis existiert.
            If System.IO.Directory.Exists(ordnerauswahl.SelectedPath) Then
                ' Das ausgewählte Verzeichnis in der TextBox anzeigen
                TextBoxBackupverzeichnis.Text = ordnerauswahl.SelectedPath
            End If
        End If
    End Sub

    Private Sub CheckBoxExclusiv_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxExclusiv.CheckedChanged

    End Sub

    Private Sub TextBoxBezeichnung_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxBezeichnung.TextChanged

    End Sub

    Private Sub TextBoxSchichtBezeichnung_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxSchichtBezeichnung.TextChanged

    End Sub

    Private Sub TextBoxSchichtBezeichnung_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxSchichtBezeichnung.LostFocus
        box(boxen(ComboBoxSchicht.SelectedIndex + 1)).Bezeichnung = TextBoxSchichtBezeichnung.Text
    End Sub

    Private Sub TextBoxSchichtKurzbezeichnung_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxSchichtKurzbezeichnung.TextChanged

    End Sub

    Private Sub TextBoxSchichtKurzbezeichnung_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxSchichtKurzbezeichnung.LostFocus
        box(boxen(ComboBoxSchicht.SelectedIndex + 1)).KurzBezeichnung = TextBoxSchichtKurzbezeichnung.Text
    End Sub
End Class
