' Provides the options dialog that edits shared program state in place: the prg settings, the page
' margins in seite, the box dictionary, the automatik patterns, the weekend and holiday flags, and
' My.Settings. Load copies the current values into the controls. Most handlers then write each
' edit back at once, so there is nothing to undo. FormClosing commits the remaining layout,
' orientation, backup-folder, default-file and exclusive values, then pushes box labels into
' FrmMain's menu items and calls prg.setEinträge, prg.ComboFill and a repaint. The private boxen
' array links combo-box indexes to box keys, and both combo boxes rely on its fixed order.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Public Class FormOptionen
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds 101 slots but uses only 0..50: index 0 is "Kein Eintrag", 1..10 are
    ''' "Schicht1".."Schicht10", and 11..50 are "Sonstiges1".."Sonstiges40". ComboBoxAutoEintrag
    ''' uses the same order, so its index maps directly, while ComboBoxSchicht has no "Kein Eintrag"
    ''' entry and maps to index + 1.
    ''' </summary>
    Dim boxen(100) As String

    Private Sub FormOptionen_HelpButtonClicked(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked
        ' Opens the help file named by the main form's HelpProvider at the keyword index,
        ' positioned on the "Optionen" keyword.
        Help.ShowHelp(Me, FrmMain.HelpProvider1.HelpNamespace, System.Windows.Forms.HelpNavigator.KeywordIndex, "Optionen")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Order matters here, because many control assignments below raise the change handlers of this
    ''' form, and those handlers read or write shared state through other controls that must already
    ''' be filled.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim k As Integer

        ' CheckBoxExclusiv has no effect while the dialog is open; prg.exclusiv is read back from
        ' it only in FormClosing.
        CheckBoxExclusiv.Checked = prg.exclusiv
        TextBoxBackupverzeichnis.Text = My.Settings.BackupVerzeichnis
        ComboBoxSchicht.Items.Clear()

        ' ComboBoxSchicht was cleared just above, so this test always passes and the whole block
        ' runs on each load.
        If ComboBoxSchicht.Items.Count = 0 Then
            ' Only boxes with a non-empty Bezeichnung are listed. The list items are the
            ' dictionary keys themselves, so later handlers pass ListBoxAuswahlBox.Text straight
            ' to box(...) as a key.
            For Each eintrag As KeyValuePair(Of String, ClassBox) In box
                If eintrag.Value.Bezeichnung <> "" Then
                    ListBoxAuswahlBox.Items.Add(eintrag.Key)
                End If
            Next
            ' Selecting the first entry raises SelectedIndexChanged, which fills the label, font,
            ' colour and absence controls for that box; if no box was listed, index 0 is out of
            ' range and the assignment throws.
            ListBoxAuswahlBox.SelectedIndex = 0

            ' prg.monatStart is 1-based and the combo is 0-based, so a start month of 1 selects
            ' index 0; the resulting SelectedIndexChanged writes the same value back.
            ComboBoxMonat.SelectedIndex = prg.monatStart - 1
            ' These values are written as text and read back with CSng in FormClosing, so both
            ' conversions use the current culture and round-trip.
            NumericUpDownLinks.Text = CStr(seite.randlinks)
            NumericUpDownOben.Text = CStr(seite.randoben)
            NumericUpDownBreite.Text = CStr(w_termin)
            NumericUpDownHoehe.Text = CStr(h_termin)
            NumericUpDownNamen.Text = CStr(x_termin)
            TextBoxVerzeichnis.Text = My.Settings.DateiDefault
            ' BoxRahmenStärke is reached through the type name, so it is one value shared by all
            ' boxes; setting the control raises its ValueChanged handler, which stores the same
            ' value back.
            NumericUpDownBoxRahmenStärke.Value = ClassBox.BoxRahmenStärke
            ' Fills boxen before ComboBoxSchicht gets a selection below, because that selection's
            ' handler looks up box(boxen(1)).
            k = 1
            boxen(0) = "Kein Eintrag"
            For i = 1 To 10
                boxen(k) = "Schicht" & CStr(i)
                k = k + 1
            Next i
            For i = 1 To 40
                boxen(k) = "Sonstiges" & CStr(i)
                k = k + 1
            Next i

            ' Only "hochformat" is mapped to a control here; any other stored value leaves the
            ' designer default, and FormClosing turns RadioButton1 back into "querformat" and
            ' anything else into "hochformat".
            If prg.ausdruckDrehung = "hochformat" Then RadioButton2.Checked = True

            ' The globals use 1 for set and 0 for not set; each Checked assignment raises the
            ' matching CheckedChanged handler, which writes the same 1 or 0 back.
            If eintragSamstag = 1 Then CheckBoxSamstag.Checked = True Else CheckBoxSamstag.Checked = False
            If eintragSonntag = 1 Then CheckBoxSonntag.Checked = True Else CheckBoxSonntag.Checked = False
            If eintragFeiertag = 1 Then CheckBoxFeiertag.Checked = True Else CheckBoxFeiertag.Checked = False
            If prg.schichtenBerechnung = True Then CheckBoxSchicht.Checked = True Else CheckBoxSchicht.Checked = False
            ' ComboBoxSchicht is still empty at this point, so any ValueChanged handler raised
            ' here indexes row SelectedIndex + 1 = 0. The controls are reloaded from row 1 when
            ' ComboBoxSchicht selects index 0 below.
            NumericUpDown1.Value = prg.schichtMindestbesetzung(1, 1)
            NumericUpDown2.Value = prg.schichtMindestbesetzung(1, 2)
            NumericUpDown3.Value = prg.schichtMindestbesetzung(1, 3)
            NumericUpDown4.Value = prg.schichtMindestbesetzung(1, 4)

            'Automatik
            ComboBoxAutoEintrag.Items.Add("Kein Eintrag")
            For i = 1 To 10
                ComboBoxAutoEintrag.Items.Add(box("Schicht" & CStr(i)).Bezeichnung)
                ComboBoxSchicht.Items.Add(box("Schicht" & CStr(i)).Bezeichnung)
            Next i
            For i = 1 To 40
                ComboBoxAutoEintrag.Items.Add(box("Sonstiges" & CStr(i)).Bezeichnung)
                ComboBoxSchicht.Items.Add(box("Sonstiges" & CStr(i)).Bezeichnung)
            Next
            ' Raises ComboBoxSchicht's handler, which loads row 1 of the minimum staffing and the
            ' eight working times of "Schicht1" into the editors.
            ComboBoxSchicht.SelectedIndex = 0
            ' Starts the pattern editor on pattern 1; if the value changes,
            ' NumericUpDownAutoNummer's handler loads that pattern's day count, name and preview.
            NumericUpDownAutoNummer.Value = 1
            ' Finds which boxen key is stored for the current pattern and day and selects that
            ' combo entry; if the stored key is not among boxen 0..50, the selection stays as it
            ' is.
            For i = 0 To ComboBoxAutoEintrag.Items.Count - 1
                'zum ersten Aufrufen der aktuellen werte
                If boxen(i) = automatik(NumericUpDownAutoNummer.Value)(NumericUpDownAutoTagEintrag.Value) Then
                    ComboBoxAutoEintrag.SelectedIndex = i
                    Exit For
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Runs on every close, whether through ButtonOk or the window's close box, and e.Cancel is
    ''' never set, so all edits are committed whichever way the dialog is left.
    ''' </summary>
    Private Sub FormOptionen_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Margins and the three termin sizes are stored only here, not while editing, so changes
        ' to these five fields reach the shared values only when the dialog closes.
        seite.randlinks = CSng(NumericUpDownLinks.Text)
        seite.randoben = CSng(NumericUpDownOben.Text)
        x_termin = CSng(NumericUpDownNamen.Text)
        w_termin = CSng(NumericUpDownBreite.Text)
        h_termin = CSng(NumericUpDownHoehe.Text)
        My.Settings.BackupVerzeichnis = TextBoxBackupverzeichnis.Text
        If RadioButton1.Checked = True Then prg.ausdruckDrehung = "querformat" Else prg.ausdruckDrehung = "hochformat"

        ' Copies each box's current Bezeichnung into the main menu, so labels renamed in this
        ' dialog appear there: seven fixed boxes, Schicht1..10 and Sonstiges1..40.
        With FrmMain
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
        ' The exclusive flag and the default file path are written last. prg.setEinträge and
        ' prg.ComboFill run after all labels and flags are written, and the main picture box is
        ' repainted after them.
        prg.exclusiv = CheckBoxExclusiv.Checked
        prg.setEinträge()
        prg.ComboFill()
        FrmMain.PictureBox1.Refresh()
        My.Settings.DateiDefault = TextBoxVerzeichnis.Text
    End Sub

    ''' <summary>
    ''' Close raises FormClosing, which commits the values.
    ''' </summary>
    Private Sub Button1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ButtonOk.Click
        Close()
    End Sub
    ''' <summary>
    ''' Writes the weekend and holiday flags straight into the globals on each change, as 1 or 0.
    ''' </summary>
    Private Sub CheckBoxSamstag_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CheckBoxSamstag.CheckedChanged
        If CheckBoxSamstag.Checked = True Then eintragSamstag = 1 Else eintragSamstag = 0
    End Sub
    Private Sub CheckBoxSonntag_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CheckBoxSonntag.CheckedChanged
        If CheckBoxSonntag.Checked = True Then eintragSonntag = 1 Else eintragSonntag = 0
    End Sub
    Private Sub CheckBoxFeiertag_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CheckBoxFeiertag.CheckedChanged
        If CheckBoxFeiertag.Checked = True Then eintragFeiertag = 1 Else eintragFeiertag = 0
    End Sub
    ''' <summary>
    ''' The inverse of the mapping in Load: the third month entry, index 2, stores 3.
    ''' </summary>
    Private Sub ComboBoxMonat_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ComboBoxMonat.SelectedIndexChanged
        prg.monatStart = ComboBoxMonat.SelectedIndex + 1
    End Sub
    Private Sub CheckBoxSchicht_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CheckBoxSchicht.CheckedChanged
        If CheckBoxSchicht.Checked = True Then prg.schichtenBerechnung = True Else prg.schichtenBerechnung = False
    End Sub
    ''' <summary>
    ''' Loads the editors for the chosen shift. The staffing row is SelectedIndex + 1, and the box
    ''' key is boxen(SelectedIndex + 1), so index 0 gives row 1 and "Schicht1".
    ''' </summary>
    Private Sub ComboBoxSchicht_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ComboBoxSchicht.SelectedIndexChanged
        ' Setting each Value raises that control's ValueChanged handler, which writes the value
        ' back to the same row, since SelectedIndex has already changed.
        NumericUpDown1.Value = CDec(Val(prg.schichtMindestbesetzung(ComboBoxSchicht.SelectedIndex + 1, 1)))
        NumericUpDown2.Value = CDec(Val(prg.schichtMindestbesetzung(ComboBoxSchicht.SelectedIndex + 1, 2)))
        NumericUpDown3.Value = CDec(Val(prg.schichtMindestbesetzung(ComboBoxSchicht.SelectedIndex + 1, 3)))
        NumericUpDown4.Value = CDec(Val(prg.schichtMindestbesetzung(ComboBoxSchicht.SelectedIndex + 1, 4)))
        ' Shows a stored TimeSpan as a time today; for example, a span of 6:30 is 390 minutes and
        ' gives today at 06:30. The pickers save only while focused, so this load does not write
        ' back.
        DateTimePicker1.Value = Today.AddMinutes(box(boxen(ComboBoxSchicht.SelectedIndex + 1)).Arbeitszeit1.TotalMinutes)
        DateTimePicker2.Value = Today.AddMinutes(box(boxen(ComboBoxSchicht.SelectedIndex + 1)).Arbeitszeit2.TotalMinutes)
        DateTimePicker3.Value = Today.AddMinutes(box(boxen(ComboBoxSchicht.SelectedIndex + 1)).Arbeitszeit3.TotalMinutes)
        DateTimePicker4.Value = Today.AddMinutes(box(boxen(ComboBoxSchicht.SelectedIndex + 1)).Arbeitszeit4.TotalMinutes)
        DateTimePicker5.Value = Today.AddMinutes(box(boxen(ComboBoxSchicht.SelectedIndex + 1)).Arbeitszeit5.TotalMinutes)
        DateTimePicker6.Value = Today.AddMinutes(box(boxen(ComboBoxSchicht.SelectedIndex + 1)).Arbeitszeit6.TotalMinutes)
        DateTimePicker7.Value = Today.AddMinutes(box(boxen(ComboBoxSchicht.SelectedIndex + 1)).Arbeitszeit7.TotalMinutes)
        DateTimePicker8.Value = Today.AddMinutes(box(boxen(ComboBoxSchicht.SelectedIndex + 1)).Arbeitszeit8.TotalMinutes)

        Exit Sub
    End Sub
    ''' <summary>
    ''' ValueChanged stores the changes made with the spin buttons, and the LostFocus handlers below
    ''' store typed text once the control commits it. CInt rounds halves to even, so 2.5 becomes 2.
    ''' </summary>
    Private Sub NumericUpDown1_ValueChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NumericUpDown1.ValueChanged
        prg.schichtMindestbesetzung(ComboBoxSchicht.SelectedIndex + 1, 1) = CInt(NumericUpDown1.Value)
    End Sub
    Private Sub NumericUpDown2_ValueChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NumericUpDown2.ValueChanged
        prg.schichtMindestbesetzung(ComboBoxSchicht.SelectedIndex + 1, 2) = CInt(NumericUpDown2.Value)
    End Sub
    Private Sub NumericUpDown3_ValueChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NumericUpDown3.ValueChanged
        prg.schichtMindestbesetzung(ComboBoxSchicht.SelectedIndex + 1, 3) = CInt(NumericUpDown3.Value)
    End Sub
    Private Sub NumericUpDown4_ValueChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NumericUpDown4.ValueChanged
        prg.schichtMindestbesetzung(ComboBoxSchicht.SelectedIndex + 1, 4) = CInt(NumericUpDown4.Value)
    End Sub
    ''' <summary>
    ''' Repeats the ValueChanged store, so a value typed into the box is saved to the current
    ''' shift's row when focus leaves.
    ''' </summary>
    Private Sub NumericUpDown1_LostFocus(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles NumericUpDown1.LostFocus
        prg.schichtMindestbesetzung(ComboBoxSchicht.SelectedIndex + 1, 1) = CInt(NumericUpDown1.Value)
    End Sub
    Private Sub NumericUpDown2_LostFocus(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles NumericUpDown2.LostFocus
        prg.schichtMindestbesetzung(ComboBoxSchicht.SelectedIndex + 1, 2) = CInt(NumericUpDown2.Value)
    End Sub
    Private Sub NumericUpDown3_LostFocus(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles NumericUpDown3.LostFocus
        prg.schichtMindestbesetzung(ComboBoxSchicht.SelectedIndex + 1, 3) = CInt(NumericUpDown3.Value)
    End Sub
    Private Sub NumericUpDown4_LostFocus(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles NumericUpDown4.LostFocus
        prg.schichtMindestbesetzung(ComboBoxSchicht.SelectedIndex + 1, 4) = CInt(NumericUpDown4.Value)
    End Sub
    ''' <summary>
    ''' An empty text is ignored, so a box keeps a label; Load lists only boxes whose Bezeichnung is
    ''' non-empty.
    ''' </summary>
    Private Sub TextBoxBezeichnung_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TextBoxBezeichnung.LostFocus
        If TextBoxBezeichnung.Text <> "" Then box(ListBoxAuswahlBox.Text).Bezeichnung = TextBoxBezeichnung.Text
    End Sub
    Private Sub TextBoxKurz_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TextBoxKurzbezeichnung.LostFocus
        ' The same rule applies to the short label: blank input leaves the stored KurzBezeichnung
        ' unchanged.
        If TextBoxKurzbezeichnung.Text <> "" Then box(ListBoxAuswahlBox.Text).KurzBezeichnung = TextBoxKurzbezeichnung.Text
    End Sub
    Private Sub ButtonVerzeichnis_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ButtonVerzeichnis.Click
        ' Limits the picker to *.sfdpl files under the program's name; the chosen path stays in
        ' the text box until FormClosing saves it as My.Settings.DateiDefault.
        OpenFileDialog1.Filter = My.Settings.Programmname & " (*.sfdpl)|*.sfdpl"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.RestoreDirectory = True
        OpenFileDialog1.DefaultExt = ("*.sfdpl")
        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            If OpenFileDialog1.CheckPathExists Then TextBoxVerzeichnis.Text = OpenFileDialog1.FileName
        End If
    End Sub
    ''' <summary>
    ''' Fills the editors from the selected box, using the list text as its dictionary key. The
    ''' first three list positions get restricted editing, and keys starting with "Termi" or "Datum"
    ''' hide the absence check box.
    ''' </summary>
    Private Sub ListBoxAuswahlBox_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ListBoxAuswahlBox.SelectedIndexChanged
        LabelBeschreibung.Text = box(ListBoxAuswahlBox.Text).Beschreibung
        TextBoxBezeichnung.Text = box(ListBoxAuswahlBox.Text).Bezeichnung
        TextBoxKurzbezeichnung.Text = box(ListBoxAuswahlBox.Text).KurzBezeichnung
        ButtonSchriftart.Text = box(ListBoxAuswahlBox.Text).Font.Name
        ButtonFarbeSchrift.BackColor = box(ListBoxAuswahlBox.Text).FontFarbe
        ButtonFarbeRahmen.BackColor = box(ListBoxAuswahlBox.Text).BoxFarbe
        ButtonFarbeRahmenlinie.BackColor = box(ListBoxAuswahlBox.Text).BoxRahmenFarbe
        CheckBoxAbwesenheit.Checked = box(ListBoxAuswahlBox.Text).Abwesenheit
        ' For the first three listed entries, whichever keys the dictionary yields first, the
        ' frame colour buttons are hidden and the label fields and absence box are locked or
        ' hidden. All later entries get every editor enabled.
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
        ' VB.Left returns the whole string when the text is shorter than five characters, so short
        ' keys never match here.
        If VB.Left(ListBoxAuswahlBox.Text, 5) = "Termi" Or VB.Left(ListBoxAuswahlBox.Text, 5) = "Datum" Then CheckBoxAbwesenheit.Visible = False
    End Sub
    Private Sub ButtonFarbeRahmen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ButtonFarbeRahmen.Click
        ' Seeding the dialog with the button's colour means Cancel leaves both the button and the
        ' box unchanged, while OK updates both at once.
        ColorDialog1.Color = ButtonFarbeRahmen.BackColor
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ButtonFarbeRahmen.BackColor = ColorDialog1.Color
            box(ListBoxAuswahlBox.Text).BoxFarbe = ColorDialog1.Color
        End If
    End Sub
    Private Sub ButtonFarbeSchrift_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ButtonFarbeSchrift.Click
        ColorDialog1.Color = ButtonFarbeSchrift.BackColor
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ButtonFarbeSchrift.BackColor = ColorDialog1.Color
            box(ListBoxAuswahlBox.Text).FontFarbe = ColorDialog1.Color
        End If
    End Sub
    Private Sub ButtonFarbeRahmenlinie_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ButtonFarbeRahmenlinie.Click
        ColorDialog1.Color = ButtonFarbeRahmenlinie.BackColor
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ButtonFarbeRahmenlinie.BackColor = ColorDialog1.Color
            box(ListBoxAuswahlBox.Text).BoxRahmenFarbe = ColorDialog1.Color
        End If
    End Sub
    Private Sub ButtonSchriftart_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ButtonSchriftart.Click
        ' The font dialog starts from the box's current font, and the button caption shows the
        ' chosen font's name.
        FontDialog1.Font = box(ListBoxAuswahlBox.Text).Font
        If FontDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ButtonSchriftart.Text = FontDialog1.Font.Name
            box(ListBoxAuswahlBox.Text).Font = FontDialog1.Font
        End If
    End Sub
    ''' <summary>
    ''' Converts the Decimal control value to Single for the shared frame thickness, which is stored
    ''' at once.
    ''' </summary>
    Private Sub NumericUpDownBoxRahmenStärke_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownBoxRahmenStärke.ValueChanged
        ClassBox.BoxRahmenStärke = CSng(NumericUpDownBoxRahmenStärke.Value)
    End Sub
    ''' <summary>
    ''' Calls ClassAnzeige.refresh while the dialog stays open; the menu update, setEinträge and
    ''' ComboFill from FormClosing are not run here.
    ''' </summary>
    Private Sub ButtonÜbernehmen_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonÜbernehmen.Click
        ClassAnzeige.refresh()
    End Sub
    Private Sub TextBoxAutoVorschau_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxAutoVorschau.TextChanged

    End Sub
    ''' <summary>
    ''' Stores the chosen boxen key for the current pattern and day, then rebuilds the preview with
    ''' one line per day. For example, a three-day pattern of Schicht1, Kein Eintrag, Schicht2 shows
    ''' the Schicht1 label, a dash, and the Schicht2 label.
    ''' </summary>
    Private Sub ComboBoxAutoEintrag_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxAutoEintrag.SelectedIndexChanged
        ' The combo index maps directly to boxen, so index 0 stores "Kein Eintrag" and index 11
        ' stores "Sonstiges1".
        automatik(NumericUpDownAutoNummer.Value)(NumericUpDownAutoTagEintrag.Value) = boxen(ComboBoxAutoEintrag.SelectedIndex)
        TextBoxAutoVorschau.Text = ""
        ' Only days 1..AnzahlTage appear; a day holding "Kein Eintrag" shows as "-", and any other
        ' key shows that box's Bezeichnung.
        For i As Integer = 1 To (NumericUpDownAutoAnzahlTage.Value)
            If automatik(NumericUpDownAutoNummer.Value)(i) = "Kein Eintrag" Then
                TextBoxAutoVorschau.Text &= "-" & vbCrLf
            Else
                TextBoxAutoVorschau.Text &= box(automatik(NumericUpDownAutoNummer.Value)(i)).Bezeichnung & vbCrLf
            End If
        Next
    End Sub
    ''' <summary>
    ''' Switches the editor to another pattern. It loads the day count and name, goes back to day 1,
    ''' selects the combo entry for day 1 and rebuilds the preview.
    ''' </summary>
    Private Sub NumericUpDownAutoNummer_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownAutoNummer.ValueChanged
        ' Setting the day count raises NumericUpDownAutoAnzahlTage's handler, which resets the day
        ' to 1 and writes the same count back into the pattern.
        NumericUpDownAutoAnzahlTage.Value = automatik(NumericUpDownAutoNummer.Value).AnzahlTage
        ComboBoxAutoEintrag.SelectedText = automatik(NumericUpDownAutoNummer.Value)(1)
        NumericUpDownAutoAnzahlTage.Value = automatik(NumericUpDownAutoNummer.Value).AnzahlTage
        TextBoxAutoName.Text = automatik(NumericUpDownAutoNummer.Value).Name
        ' The day goes to 1 before the maximum is lowered, so the current day always stays within
        ' the new range.
        NumericUpDownAutoTagEintrag.Value = 1
        NumericUpDownAutoTagEintrag.Maximum = NumericUpDownAutoAnzahlTage.Value

        ' Selecting the matching entry raises ComboBoxAutoEintrag's handler, which writes the same
        ' key back and fills the preview.
        For i As Integer = 0 To ComboBoxAutoEintrag.Items.Count - 1
            'zum ersten Aufrufen der aktuellen werte
            If boxen(i) = automatik(NumericUpDownAutoNummer.Value)(NumericUpDownAutoTagEintrag.Value) Then
                ComboBoxAutoEintrag.SelectedIndex = i
                Exit For
            End If
        Next

        ' The preview is rebuilt here as well, because the combo handler does not run when the
        ' matching entry was already selected.
        TextBoxAutoVorschau.Text = ""
        For i As Integer = 1 To (NumericUpDownAutoAnzahlTage.Value)
            If automatik(NumericUpDownAutoNummer.Value)(i) = "Kein Eintrag" Then
                TextBoxAutoVorschau.Text &= "-" & vbCrLf
            Else
                TextBoxAutoVorschau.Text &= box(automatik(NumericUpDownAutoNummer.Value)(i)).Bezeichnung & vbCrLf
            End If
        Next
    End Sub
    ''' <summary>
    ''' Storing the new day count in the pattern immediately changes how many days the preview lists
    ''' and which days can be edited.
    ''' </summary>
    Private Sub NumericUpDownAutoAnzahlTage_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownAutoAnzahlTage.ValueChanged
        ' Going back to day 1 before setting the maximum keeps Value within range when the count
        ' shrinks; for example, from day 5 of 7 to a count of 3.
        NumericUpDownAutoTagEintrag.Value = 1
        NumericUpDownAutoTagEintrag.Maximum = NumericUpDownAutoAnzahlTage.Value
        automatik(NumericUpDownAutoNummer.Value).AnzahlTage = NumericUpDownAutoAnzahlTage.Value
    End Sub
    ''' <summary>
    ''' Shows the stored entry of the chosen day by selecting its combo index. The write-back that
    ''' this selection triggers stores the same key, so moving between days changes nothing.
    ''' </summary>
    Private Sub NumericUpDownAutoTag_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownAutoTagEintrag.ValueChanged
        For i As Integer = 0 To ComboBoxAutoEintrag.Items.Count - 1
            'zum ersten Aufrufen der aktuellen werte
            If boxen(i) = automatik(NumericUpDownAutoNummer.Value)(NumericUpDownAutoTagEintrag.Value) Then
                ComboBoxAutoEintrag.SelectedIndex = i
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' The pattern name is stored only when the text box loses focus.
    ''' </summary>
    Private Sub TextBoxAutoName_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxAutoName.LostFocus
        automatik(NumericUpDownAutoNummer.Value).Name = TextBoxAutoName.Text
    End Sub
    ''' <summary>
    ''' This also fires when the list handler sets Checked for a new box; ListBoxAuswahlBox.Text
    ''' already names that box, so the same value is written back to it.
    ''' </summary>
    Private Sub CheckBoxAbwesenheit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAbwesenheit.CheckedChanged
        box(ListBoxAuswahlBox.Text).Abwesenheit = CheckBoxAbwesenheit.Checked
    End Sub
    ''' <summary>
    ''' Stores only the time-of-day part for the shift chosen in ComboBoxSchicht, under key
    ''' boxen(SelectedIndex + 1); for example, index 0 stores into "Schicht1".
    ''' </summary>
    Private Sub DateTimePicker1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker1.LostFocus
        box(boxen(ComboBoxSchicht.SelectedIndex + 1)).Arbeitszeit1 = DateTimePicker1.Value.TimeOfDay
    End Sub
    Private Sub DateTimePicker2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker2.LostFocus
        box(boxen(ComboBoxSchicht.SelectedIndex + 1)).Arbeitszeit2 = DateTimePicker2.Value.TimeOfDay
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
    ''' <summary>
    ''' The Focused test lets user edits save at once while ignoring the values that
    ''' ComboBoxSchicht's handler loads into the pickers, which would otherwise be written straight
    ''' back.
    ''' </summary>
    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        If DateTimePicker1.Focused = True Then box(boxen(ComboBoxSchicht.SelectedIndex + 1)).Arbeitszeit1 = DateTimePicker1.Value.TimeOfDay
    End Sub
    Private Sub DateTimePicker2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker2.ValueChanged
        If DateTimePicker2.Focused = True Then box(boxen(ComboBoxSchicht.SelectedIndex + 1)).Arbeitszeit2 = DateTimePicker2.Value.TimeOfDay
    End Sub
    Private Sub DateTimePicker3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker3.ValueChanged
        If DateTimePicker3.Focused = True Then box(boxen(ComboBoxSchicht.SelectedIndex + 1)).Arbeitszeit3 = DateTimePicker3.Value.TimeOfDay
    End Sub
    Private Sub DateTimePicker4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker4.ValueChanged
        If DateTimePicker4.Focused = True Then box(boxen(ComboBoxSchicht.SelectedIndex + 1)).Arbeitszeit4 = DateTimePicker4.Value.TimeOfDay
    End Sub
    Private Sub DateTimePicker5_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker5.ValueChanged
        If DateTimePicker5.Focused = True Then box(boxen(ComboBoxSchicht.SelectedIndex + 1)).Arbeitszeit5 = DateTimePicker5.Value.TimeOfDay
    End Sub
    Private Sub DateTimePicker6_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker6.ValueChanged
        If DateTimePicker6.Focused = True Then box(boxen(ComboBoxSchicht.SelectedIndex + 1)).Arbeitszeit6 = DateTimePicker6.Value.TimeOfDay
    End Sub
    Private Sub DateTimePicker7_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker7.ValueChanged
        If DateTimePicker7.Focused = True Then box(boxen(ComboBoxSchicht.SelectedIndex + 1)).Arbeitszeit7 = DateTimePicker7.Value.TimeOfDay
    End Sub
    Private Sub DateTimePicker8_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker8.ValueChanged
        If DateTimePicker8.Focused = True Then box(boxen(ComboBoxSchicht.SelectedIndex + 1)).Arbeitszeit8 = DateTimePicker8.Value.TimeOfDay
    End Sub

    Private Sub TextBoxKurzbezeichnung_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxKurzbezeichnung.TextChanged

    End Sub

    Private Sub Label14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label14.Click

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged

    End Sub

    Private Sub CheckBoxBackupdatei_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxBackupdatei.CheckedChanged

    End Sub

    Private Sub ButtonBackupverzeichnis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBackupverzeichnis.Click
        ' Opens the folder browser in My Documents under the Desktop root and lets the user create
        ' a new folder.
        Dim fbd As New FolderBrowserDialog()
        fbd.Description = "Bitte wählen Sie das Verzeichnis für die Backupdateien"
        fbd.ShowNewFolderButton = True
        fbd.RootFolder = Environment.SpecialFolder.Desktop
        fbd.SelectedPath = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        If (fbd.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            ' A folder is accepted only if it exists; it is written to
            ' My.Settings.BackupVerzeichnis in FormClosing.
            If System.IO.Directory.Exists(fbd.SelectedPath) = True Then
                TextBoxBackupverzeichnis.Text = fbd.SelectedPath
            End If
        End If
    End Sub

    Private Sub CheckBoxExclusiv_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxExclusiv.CheckedChanged

    End Sub
End Class
