''' <summary>
''' Prints, previews, saves as PDF or mails five reports: the duty or shift plan, time accounts,
''' points, statistics and a legend. ButtonDrucken_Click and Button2_Click bend the shared program
''' state (month, year, display mode, selected member and team, staff-mode setting) for the run,
''' then restore the values saved in the merk fields, as FormClosing also does. Each PrintPage
''' handler builds a Graphics transform, sets prg.monat from the shared page counter, draws through
''' anzeige, and sets HasMorePages from page against NumericUpDownBis, the member queue Q and
''' druck_neueseite. The PDF and mail buttons send the same documents to the printer named in
''' My.Settings.PDF by setting a flag and clicking the print button.
''' </summary>
Public Class FrmDruck
    ''' <summary>
    ''' Holds prg.Teamwahl as it was when the form was shown; FrmDruck_Closed writes it back after
    ''' the form is gone.
    ''' </summary>
    Dim merke_team As Integer

    ''' <summary>
    ''' Queries the device context that e.Graphics exposes; each PrintPage handler calls it for the
    ''' page offset when not previewing.
    ''' </summary>
    Private Declare Function GetDeviceCaps Lib "gdi32.dll" (ByVal hdc As IntPtr, ByVal nIndex As Integer) As Integer

    ''' <summary>
    ''' Members still to print in staff mode. The print and preview buttons fill it from the list
    ''' selection in list order, and the handlers take one member off the front per page series.
    ''' </summary>
    Dim Q As Queue(Of Class_Mitglieder) = New Queue(Of Class_Mitglieder)
    ''' <summary>
    ''' These initializers read the globals when the form object is built; FrmDruck_Shown reads them
    ''' again, so every restore uses the values from the last time the form was shown.
    ''' </summary>
    Dim merkMonat As Integer = prg.monat
    Dim merkAnzeigemitarbeiter As Boolean = My.Settings.AnzeigeMitarbeiter
    Dim merkMitarbeiterwahl As Class_Mitglieder = maSel
    Dim merkJahr As Integer = prg.jahr
    Dim merkAnzeige As ClassProgramm.MyAnzeige = prg.Anzeige
    Dim merkTeam As ClassTeam = teamSel
    ''' <summary>
    ''' Set by ButtonPDF_Click or ButtonMail_Click just before they click the print button, and
    ''' cleared at the end of ButtonDrucken_Click, so each flag lives for one run.
    ''' </summary>
    Dim isPDF As Boolean = False
    Dim isMail As Boolean = False


    ''' <summary>
    ''' Closing the form raises FormClosing, which puts the saved program state back.
    ''' </summary>
    Private Sub FrmDrucken_Click(sender As Object, e As EventArgs) Handles FrmDrucken.Click

        Me.Close()

    End Sub
    Private Sub ButtonDrucken_Click(sender As Object, e As EventArgs) Handles ButtonDrucken.Click
        ' Clears every member's selection marks (field 0), 12 months by 31 days, before any page
        ' is drawn.
        ' Preview does the same.
        drucken = True
        For monate = 1 To 12
            For tage = 1 To 31
                For Each maverw As Class_Mitglieder In ma.Values
                    maverw.tag(tage, monate, 0) = ""
                Next
            Next
        Next

        '##############################NEU
        Try
            ' page is the shared counter the handlers read and advance; it starts at the lower
            ' bound, a month (1–12) or a calendar week depending on the mode buttons.
            page = NumericUpDownVon.Value
            ' Emptied first so members left over from an earlier run that ended early are not
            ' printed again.
            Q.Clear()
            ' Team mode needs a team in ComboBox1. With no selection, Nothing compares equal to ""
            ' under VB's rules, so the run falls through to staff mode with the list selection.
            If RadioButtonTeam.Checked And Me.ComboBox1.SelectedItem <> "" Then

                ' false tells the PrintPage handlers this is a team print; the restore block puts
                ' the user's setting back afterwards.
                My.Settings.AnzeigeMitarbeiter = False
                teamSel = teams(Me.ComboBox1.SelectedItem)
                ' malist is read just below, so it has to be rebuilt after teamSel changes.
                Class_Mitglieder.createMalist()
                If isMail Then
                    If malist.Count > 0 Then
                        ' For a mail run the recipient chooser offers a placeholder entry, an
                        ' all-members entry and each member of malist with a mail address; members
                        ' without one are not listed.
                        FormMail.ComboBoxAuswahl.Visible = True

                        FormMail.ComboBoxAuswahl.Items.Clear()
                        FormMail.ComboBoxAuswahl.Items.Add("Empfänger")
                        FormMail.ComboBoxAuswahl.Items.Add("Alle Teammitglieder")
                        For Each person As Class_Mitglieder In malist
                            If person.Mail <> "" Then FormMail.ComboBoxAuswahl.Items.Add(person.name)
                        Next
                    End If
                Else
                    ' Only reached for non-mail team runs; a mail run with an empty malist leaves
                    ' the chooser as it was.
                    FormMail.ComboBoxAuswahl.Visible = False
                End If
            Else
                My.Settings.AnzeigeMitarbeiter = True
                Dim i As Integer
                ' Each selected list entry is looked up by name in ma and queued, so Q follows the
                ' list order, not the order of clicks.
                For i = 0 To Me.ListBoxMitarbeiter.Items.Count - 1
                    If Me.ListBoxMitarbeiter.GetSelected(i) Then
                        Q.Enqueue(ma(Me.ListBoxMitarbeiter.Items(i)))
                        If isMail Then
                            ' Each selected member with an address overwrites the stored
                            ' recipient, so the last one in list order wins: with A (address) and
                            ' B (no address) selected, A is used; with both addressed, B. The
                            ' chooser is hidden because the recipient is already fixed.
                            If ma(Me.ListBoxMitarbeiter.Items(i)).Mail <> "" Then
                                My.Settings.MailEmpfänger = ma(Me.ListBoxMitarbeiter.Items(i)).Mail
                                FormMail.TextBoxEmpfänger.Text = My.Settings.MailEmpfänger

                                FormMail.ComboBoxAuswahl.Visible = False
                            End If
                        End If
                    End If
                Next
            End If
            '##############################NEU
            If Me.RadioButtonDienstplan.Checked Or Me.RadioButtonSchicht.Checked Then

                ' Only the exact string "hochformat" gives portrait; any other value of
                ' prg.ausdruckDrehung prints landscape.
                If prg.ausdruckDrehung = "hochformat" Then
                    PrintDocumentDienstplan.DefaultPageSettings.Landscape = False
                Else
                    PrintDocumentDienstplan.DefaultPageSettings.Landscape = True
                End If

                ' PDF and mail runs skip the print dialog and go straight to the printer name
                ' saved by the PDF or mail button.
                If isPDF Or isMail Then
                    PrintDocumentDienstplan.PrinterSettings.PrinterName = My.Settings.PDF
                    If isMail Then
                        PrintDocumentDienstplan.PrinterSettings.PrintToFile = True
                        ' Mail output goes to a fixed file name in the user's temp folder, which
                        ' the mail form then works with.
                        PrintDocumentDienstplan.PrinterSettings.PrintFileName = IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.Temp, "DravaVik.pdf")
                        ' Without the status dialog, whose Mono version asks for a file name again
                        ' on each page.
                        PrintDocumentDienstplan.PrintController = New Printing.StandardPrintController
                    End If
                    PrintDocumentDienstplan.Print()
                Else

                    ' The interactive path copies the dialog's choice into both PrinterSettings
                    ' and the page defaults before printing; cancelling the dialog prints nothing
                    ' and goes straight to the restore block.
                    PrintDialog1.Document = PrintDocumentDienstplan
                    If (PrintDialog1.ShowDialog() = DialogResult.OK) Then
                        PrintDocumentDienstplan.PrinterSettings = PrintDialog1.PrinterSettings
                        PrintDocumentDienstplan.DefaultPageSettings.PrinterSettings = PrintDialog1.PrinterSettings
                        PrintDocumentDienstplan.Print()
                    Else
                    End If

                End If

            ElseIf Me.RadioButtonZeitkonten.Checked Then

                ' Time accounts always print landscape, whatever prg.ausdruckDrehung says.
                PrintDocumentZeitkonto.DefaultPageSettings.Landscape = True

                page = NumericUpDownVon.Value
                If isPDF Or isMail Then
                    PrintDocumentZeitkonto.PrinterSettings.PrinterName = My.Settings.PDF
                    If isMail Then
                        PrintDocumentZeitkonto.PrinterSettings.PrintToFile = True
                        PrintDocumentZeitkonto.PrinterSettings.PrintFileName = IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.Temp, "DravaVik.pdf")
                        ' Without the status dialog, whose Mono version asks for a file name again
                        ' on each page.
                        PrintDocumentZeitkonto.PrintController = New Printing.StandardPrintController
                    End If
                    PrintDocumentZeitkonto.Print()
                Else
                    PrintDialog1.Document = PrintDocumentZeitkonto
                    If (PrintDialog1.ShowDialog() = DialogResult.OK) Then
                        PrintDocumentZeitkonto.PrinterSettings = PrintDialog1.PrinterSettings
                        PrintDocumentZeitkonto.DefaultPageSettings.PrinterSettings = PrintDialog1.PrinterSettings
                        PrintDocumentZeitkonto.Print()
                    Else
                    End If

                End If

            ElseIf Me.RadioButtonPunkte.Checked Then

                ' Points always print landscape.
                PrintDocumentPunkte.DefaultPageSettings.Landscape = True
                If isPDF Or isMail Then
                    PrintDocumentPunkte.PrinterSettings.PrinterName = My.Settings.PDF
                    If isMail Then
                        PrintDocumentPunkte.PrinterSettings.PrintToFile = True
                        PrintDocumentPunkte.PrinterSettings.PrintFileName = IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.Temp, "DravaVik.pdf")
                        ' Without the status dialog, whose Mono version asks for a file name again
                        ' on each page.
                        PrintDocumentPunkte.PrintController = New Printing.StandardPrintController
                    End If
                    PrintDocumentPunkte.Print()
                Else
                    PrintDialog1.Document = PrintDocumentPunkte
                    If (PrintDialog1.ShowDialog() = DialogResult.OK) Then
                        page = NumericUpDownVon.Value
                        PrintDocumentPunkte.PrinterSettings = PrintDialog1.PrinterSettings
                        PrintDocumentPunkte.DefaultPageSettings.PrinterSettings = PrintDialog1.PrinterSettings
                        PrintDocumentPunkte.Print()
                    Else
                    End If

                End If

            ElseIf Me.RadioButtonStatistik.Checked Then

                ' Statistics always print landscape.
                PrintDocumentStatistik.DefaultPageSettings.Landscape = True
                If isPDF Or isMail Then
                    PrintDocumentStatistik.PrinterSettings.PrinterName = My.Settings.PDF
                    If isMail Then
                        PrintDocumentStatistik.PrinterSettings.PrintToFile = True
                        PrintDocumentStatistik.PrinterSettings.PrintFileName = IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.Temp, "DravaVik.pdf")
                        ' Without the status dialog, whose Mono version asks for a file name again
                        ' on each page.
                        PrintDocumentStatistik.PrintController = New Printing.StandardPrintController
                    End If
                    PrintDocumentStatistik.Print()
                Else

                    PrintDialog1.Document = PrintDocumentStatistik
                    If (PrintDialog1.ShowDialog() = DialogResult.OK) Then
                        page = NumericUpDownVon.Value
                        PrintDocumentStatistik.PrinterSettings = PrintDialog1.PrinterSettings
                        PrintDocumentStatistik.DefaultPageSettings.PrinterSettings = PrintDialog1.PrinterSettings
                        PrintDocumentStatistik.Print()
                    Else
                    End If

                End If

            ElseIf Me.RadioButtonLegende.Checked Then

                ' No orientation is set here; the legend's PrintPage handler sets portrait on the
                ' document's page defaults while printing.
                If isPDF Or isMail Then
                    PrintDocumentLegende.PrinterSettings.PrinterName = My.Settings.PDF
                    If isMail Then
                        PrintDocumentLegende.PrinterSettings.PrintToFile = True
                        PrintDocumentLegende.PrinterSettings.PrintFileName = IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.Temp, "DravaVik.pdf")
                        ' Without the status dialog, whose Mono version asks for a file name again
                        ' on each page.
                        PrintDocumentLegende.PrintController = New Printing.StandardPrintController
                    End If
                    PrintDocumentLegende.Print()
                Else

                    ' With Document set, the dialog works on this document's own PrinterSettings,
                    ' so no copy is made before Print here.
                    PrintDialog1.Document = PrintDocumentLegende
                    If (PrintDialog1.ShowDialog() = DialogResult.OK) Then

                        PrintDocumentLegende.Print()
                    Else
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any exception in queue building or printing ends in this one message; the restore
            ' block below still runs.
            sf.MSG("Fehlermeldung", "Fehler beim Drucken!", ClassSFTool.MyMessageBox.Ok)
        End Try

        ' Restore block: the globals get the values saved when the form was shown, malist is
        ' rebuilt for the restored team, and the main display is redrawn.
        druck_höhe = 0
        prg.monat = merkMonat
        My.Settings.AnzeigeMitarbeiter = merkAnzeigemitarbeiter
        maSel = merkMitarbeiterwahl
        prg.jahr = merkJahr
        prg.Anzeige = merkAnzeige
        teamSel = merkTeam
        drucken = False
        ' Must follow the teamSel restore so the member list matches the restored team.
        Class_Mitglieder.createMalist()
        ClassAnzeige.refresh()
        ' A PDF or mail run leaves the PDF printer and the file output on the documents; the next
        ' run starts again from the default printer.
        If isPDF Or isMail Then
            For Each dokument As Printing.PrintDocument In {PrintDocumentDienstplan, PrintDocumentZeitkonto, PrintDocumentPunkte, PrintDocumentStatistik, PrintDocumentLegende}
                dokument.PrinterSettings = New Printing.PrinterSettings
                ' Puts back the progress window that mail runs replace with a bare
                ' StandardPrintController.
                dokument.PrintController = New PrintControllerWithStatusDialog(New Printing.StandardPrintController)
            Next
        End If
        ' Cleared even after a failure, so a plain print after a PDF or mail run goes through the
        ' dialog again.
        isPDF = False
        isMail = False

    End Sub

    ''' <summary>
    ''' Restores the same globals as the end of a print run, but does not redraw the display;
    ''' FrmDruck_Closed then restores prg.Teamwahl.
    ''' </summary>
    Private Sub FrmDruck_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        prg.monat = merkMonat
        My.Settings.AnzeigeMitarbeiter = merkAnzeigemitarbeiter
        maSel = merkMitarbeiterwahl
        prg.jahr = merkJahr
        prg.Anzeige = merkAnzeige
        teamSel = merkTeam
        drucken = False
        Class_Mitglieder.createMalist()
    End Sub
    Private Sub FrmDruck_HelpButtonClicked(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.HelpButtonClicked
        ' Opens the main form's help file at the keyword-index entry for printing.
        Help.ShowHelp(Me, FrmMain.HelpProvider1.HelpNamespace, HelpNavigator.KeywordIndex, "Drucken")

    End Sub
    ''' <summary>
    ''' Fills the team box and member list and mirrors the stored print options into the controls;
    ''' FrmDruck_Shown fills the lists again after saving state.
    ''' </summary>
    Private Sub FrmDruck_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ComboBox1.Items.Clear()
        For Each ta In teams.Values
            ComboBox1.Items.Add(ta.name)
        Next
        ' The first team is preselected when any exist, so a team print has a team by default.
        If teams.Count > 0 Then ComboBox1.SelectedIndex = 0
        ListBoxMitarbeiter.Items.Clear()
        For Each maverw As Class_Mitglieder In ma.Values
            ListBoxMitarbeiter.Items.Add(maverw.name)
        Next
        ' Preselects the member shown in the main window, so staff mode prints that member unless
        ' the user changes the selection.
        If Not IsNothing(maSel) Then
            ListBoxMitarbeiter.SelectedItem = maSel.name
        End If
        ' The mode buttons start from the stored staff-mode setting.
        If My.Settings.AnzeigeMitarbeiter Then
            RadioButtonMitarbeiter.Checked = True
        Else
            RadioButtonTeam.Checked = True
        End If

        ' The range starts as a single month: the month currently shown, e.g. 5 to 5.
        NumericUpDownVon.Value = prg.monat
        NumericUpDownBis.Value = prg.monat
        If My.Settings.DruckDatum Then
            CheckBoxDatum.Checked = True
        Else
            CheckBoxDatum.Checked = False
        End If
        If My.Settings.DruckLeerzeile Then
            CheckboxLeerzeile.Checked = True
        Else
            CheckboxLeerzeile.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Keeps From ≤ To: raising From to 7 while To is 5 drags To up to 7. That assignment fires the
    ''' To handler, whose check is then false, so the two handlers do not loop.
    ''' </summary>
    Private Sub NumericUpDownVon_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownVon.ValueChanged
        If NumericUpDownVon.Value > NumericUpDownBis.Value Then
            NumericUpDownBis.Value = NumericUpDownVon.Value
        End If

    End Sub

    ''' <summary>
    ''' Mirror rule: lowering To below From drags From down to the same value.
    ''' </summary>
    Private Sub NumericUpDownBis_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownBis.ValueChanged
        If NumericUpDownBis.Value < NumericUpDownVon.Value Then
            NumericUpDownVon.Value = NumericUpDownBis.Value
        End If
    End Sub
    ''' <summary>
    ''' Month mode clamps To to 1..12 when leaving the field; week mode allows 0..53.
    ''' </summary>
    Private Sub NumericUpDownBis_LostFocus(sender As Object, e As EventArgs) Handles NumericUpDownBis.LostFocus
        If RadioButtonMonat.Checked Then
            If NumericUpDownBis.Value > 12 Then NumericUpDownBis.Value = 12
            If NumericUpDownBis.Value < 1 Then NumericUpDownBis.Value = 1
        Else
            If NumericUpDownBis.Value > 53 Then NumericUpDownBis.Value = 53
            If NumericUpDownBis.Value < 0 Then NumericUpDownBis.Value = 0
        End If
    End Sub
    Private Sub NumericUpDownVon_LostFocus(sender As Object, e As EventArgs) Handles NumericUpDownVon.LostFocus
        ' In month mode From is clamped to 1..12 when the field loses focus.
        If RadioButtonMonat.Checked Then
            If NumericUpDownVon.Value > 12 Then NumericUpDownVon.Value = 12
            If NumericUpDownVon.Value < 1 Then
                NumericUpDownVon.Value = 1
            End If
        Else
            If NumericUpDownBis.Value > 53 Then NumericUpDownBis.Value = 53
            If NumericUpDownBis.Value < 0 Then NumericUpDownBis.Value = 0
        End If
    End Sub

    ''' <summary>
    ''' Preview builds the queue like a print run, without the mail handling, and
    ''' PrintPreviewDialog1 renders its pages through the same PrintPage handlers.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' druckVorschau makes the PrintPage handlers skip the printer offset. It must be reset
        ' afterwards, or later real prints would skip it too.
        prg.druckVorschau = True

        ' Set before the clearing loop so the drawing code sees a print run for every preview
        ' page.
        drucken = True
        page = NumericUpDownVon.Value
        For monate = 1 To 12
            For tage = 1 To 31
                For Each maverw As Class_Mitglieder In ma.Values
                    maverw.tag(tage, monate, 0) = ""
                Next
            Next
        Next

        Try

            Q.Clear()
            ' Same choice between team and staff mode as in ButtonDrucken_Click, including the
            ' fall-through when no team is selected.
            If RadioButtonTeam.Checked And Me.ComboBox1.SelectedItem <> "" Then

                My.Settings.AnzeigeMitarbeiter = False
                teamSel = teams(Me.ComboBox1.SelectedItem)
                Class_Mitglieder.createMalist()
            Else

                My.Settings.AnzeigeMitarbeiter = True
                Dim i As Integer
                For i = 0 To Me.ListBoxMitarbeiter.Items.Count - 1
                    If Me.ListBoxMitarbeiter.GetSelected(i) Then
                        Q.Enqueue(ma(Me.ListBoxMitarbeiter.Items(i)))
                    End If
                Next
            End If

            If Me.RadioButtonDienstplan.Checked Or Me.RadioButtonSchicht.Checked Then
                ' Same orientation rule as the print path: only "hochformat" gives portrait.
                If prg.ausdruckDrehung = "hochformat" Then
                    PrintDocumentDienstplan.DefaultPageSettings.Landscape = False
                Else
                    PrintDocumentDienstplan.DefaultPageSettings.Landscape = True
                End If
                PrintPreviewDialog1.Document = PrintDocumentDienstplan
                PrintPreviewDialog1.ShowDialog()

            ElseIf Me.RadioButtonZeitkonten.Checked Then
                PrintDocumentZeitkonto.DefaultPageSettings.Landscape = True
                PrintPreviewDialog1.Document = PrintDocumentZeitkonto
                PrintPreviewDialog1.ShowDialog()

            ElseIf Me.RadioButtonPunkte.Checked Then
                PrintDocumentPunkte.DefaultPageSettings.Landscape = True

                PrintPreviewDialog1.Document = PrintDocumentPunkte
                PrintPreviewDialog1.ShowDialog()

            ElseIf Me.RadioButtonStatistik.Checked Then
                PrintDocumentStatistik.DefaultPageSettings.Landscape = True

                PrintPreviewDialog1.Document = PrintDocumentStatistik
                PrintPreviewDialog1.ShowDialog()

            ElseIf Me.RadioButtonLegende.Checked Then
                ' The legend is set to portrait before the preview because its handler sets
                ' orientation only while a page is being produced.
                PrintDocumentLegende.DefaultPageSettings.Landscape = False

                PrintPreviewDialog1.Document = PrintDocumentLegende
                PrintPreviewDialog1.ShowDialog()

            End If
        Catch ex As Exception
            sf.MSG("Fehlermeldung", "Fehler bei Druckvorschau!", ClassSFTool.MyMessageBox.Ok)
        End Try

        ' The restore runs after the Try, so even a failed preview leaves druckVorschau false for
        ' the next real print.
        drucken = False

        prg.druckVorschau = False
        prg.monat = merkMonat
        My.Settings.AnzeigeMitarbeiter = merkAnzeigemitarbeiter
        maSel = merkMitarbeiterwahl
        prg.jahr = merkJahr
        prg.Anzeige = merkAnzeige
        teamSel = merkTeam
        Class_Mitglieder.createMalist()
        ClassAnzeige.refresh()
    End Sub

    ''' <summary>
    ''' The setting follows CheckboxLeerzeile whichever box raised the event.
    ''' </summary>
    Private Sub CheckBoxLeerzeile_CheckedChanged(sender As Object, e As EventArgs) Handles CheckboxLeerzeile.CheckedChanged, CheckBox1.CheckedChanged
        If CheckboxLeerzeile.Checked Then
            My.Settings.DruckLeerzeile = True
        Else
            My.Settings.DruckLeerzeile = False
        End If
    End Sub
    ''' <summary>
    ''' Runs after the form has closed: restores the team choice saved at Shown and repaints the
    ''' main picture.
    ''' </summary>
    Private Sub FrmDruck_Closed(sender As Object, e As System.EventArgs) Handles MyBase.Closed
        prg.Teamwahl = merke_team
        FrmMain.PictureBox1.Refresh()
    End Sub

    ''' <summary>
    ''' The horizontal scale percentage is stored on every change and again on leaving the field;
    ''' each PrintPage handler reads it.
    ''' </summary>
    Private Sub NumericUpDownGroesse_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownX.ValueChanged
        My.Settings.DruckProzentX = NumericUpDownX.Value
    End Sub
    Private Sub NumericUpDownGroesse_LostFocus(sender As Object, e As EventArgs) Handles NumericUpDownX.LostFocus
        My.Settings.DruckProzentX = NumericUpDownX.Value
    End Sub
    ''' <summary>
    ''' Vertical scale percentage, stored like the horizontal one.
    ''' </summary>
    Private Sub NumericUpDownY_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownY.ValueChanged
        My.Settings.DruckProzentY = NumericUpDownY.Value
    End Sub
    Private Sub NumericUpDownY_LostFocus(sender As Object, e As EventArgs) Handles NumericUpDownY.LostFocus
        My.Settings.DruckProzentY = NumericUpDownY.Value
    End Sub
    ''' <summary>
    ''' Horizontal adjustment, applied by the PrintPage handlers as a translation after scaling.
    ''' </summary>
    Private Sub NumericUpDownPosx_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownPosx.ValueChanged
        My.Settings.DruckJustierungX = NumericUpDownPosx.Value
    End Sub
    Private Sub NumericUpDownPosx_LostFocus(sender As Object, e As EventArgs) Handles NumericUpDownPosx.LostFocus
        My.Settings.DruckJustierungX = NumericUpDownPosx.Value
    End Sub
    ''' <summary>
    ''' Vertical adjustment, stored and applied like the horizontal one.
    ''' </summary>
    Private Sub NumericUpDownPosy_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDownPosy.ValueChanged
        My.Settings.DruckJustierungY = NumericUpDownPosy.Value
    End Sub
    Private Sub NumericUpDownPosy_LostFocus(sender As Object, e As EventArgs) Handles NumericUpDownPosy.LostFocus
        My.Settings.DruckJustierungY = NumericUpDownPosy.Value
    End Sub
    ''' <summary>
    ''' Draws one duty or shift plan page per call; the printing framework calls it again while
    ''' HasMorePages is true.
    ''' </summary>
    Private Sub PrintDocumentDienstplan_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocumentDienstplan.PrintPage
        ' Locals, not the form fields: the globals changed for this page are put back at the end,
        ' so each page starts from the state the caller set up.
        Dim merkMonat As Integer = prg.monat
        Dim merkJahr As Integer = prg.jahr
        Dim merkAnzeige As ClassProgramm.MyAnzeige = prg.Anzeige
        ' In staff mode the next member is taken only at the start of a fresh page. While
        ' druck_neueseite is nonzero, the same member continues on another page. A run that starts
        ' with an empty queue, as a print from the preview window does, takes the list selection
        ' again. With nothing selected, maSel stays as it is.
        If My.Settings.AnzeigeMitarbeiter AndAlso druck_neueseite = 0 Then
            If Q.Count = 0 Then
                For i As Integer = 0 To Me.ListBoxMitarbeiter.Items.Count - 1
                    If Me.ListBoxMitarbeiter.GetSelected(i) Then Q.Enqueue(ma(Me.ListBoxMitarbeiter.Items(i)))
                Next
            End If
            If Q.Count > 0 Then maSel = Q.Dequeue
            Class_Mitglieder.createMalist()
        End If

        ' Starts from the identity so the transforms compose in a fixed order: hardware offset,
        ' then scale, then adjustment.
        e.Graphics.ResetTransform()
        ' Preview skips the hardware offset. Only real printing and PDF or mail output get it;
        ' the scale and adjustment below apply to both, so preview and paper agree.
        If Not prg.druckVorschau Then
            Try

                Dim dChangeUnitsX As Integer
                Dim dChangeUnitsY As Integer

                Dim dHdc As IntPtr
                ' While the HDC is held the Graphics cannot draw, so it is released in Finally
                ' before any transform is applied.
                dHdc = e.Graphics.GetHdc()
                Try

                    ' get the amount of horizontal and vertical adjustment
                    dChangeUnitsX = GetDeviceCaps(dHdc, 112)
                    dChangeUnitsY = GetDeviceCaps(dHdc, 113)
                    ' translate all co-ordinates 
                Finally
                    e.Graphics.ReleaseHdc(dHdc)
                End Try
                ' The device values are divided by Dpi/25.4 and applied negatively: 100 units at
                ' DpiX 600 give 100 / 23.62 ≈ 4.23, a shift of −4.23 on x.
                e.Graphics.TranslateTransform(-dChangeUnitsX / (e.Graphics.DpiX / 25.4), -dChangeUnitsY / (e.Graphics.DpiY / 25.4))

            Catch ex As Exception
                ' A failure is only logged; the page is then drawn without the offset.
                sf.fehlerLog("getdc - " + ex.Message)
            End Try
        End If
        If My.Settings.DruckProzentX <> 100 Or My.Settings.DruckProzentY <> 100 Then
            ' VB's / divides in floating point: 95 and 100 give factors 0.95 and 1.0.
            e.Graphics.ScaleTransform(My.Settings.DruckProzentX / 100, My.Settings.DruckProzentY / 100)
        End If

        If My.Settings.DruckJustierungX <> 0 Or My.Settings.DruckJustierungY <> 0 Then
            ' TranslateTransform prepends, so the shift is in scaled units: an adjustment of 20 at
            ' 95 % moves the output by 19.
            e.Graphics.TranslateTransform(My.Settings.DruckJustierungX, My.Settings.DruckJustierungY)
        End If
        ' In month mode page is the month number; week mode overwrites prg.monat below with the
        ' month the week starts in.
        prg.monat = page
        prg.wochendruckTag = 0
        prg.wochendruckMonat = 0
        ' Week mode searches from prg.monatStart through December of prg.jahr for the first day
        ' whose calendar week equals page, recording its month and day.
        If RadioButtonWoche.Checked Then

            For i = prg.monatStart To 12

                For j = 1 To DateTime.DaysInMonth(prg.jahr, i)
                    Dim datumTest1 As Date = New Date(prg.jahr, i, j)

                    If (ClassSFTool.GetCalendarWeek(datumTest1).Week = page) Then
                        prg.wochendruckMonat = i
                        prg.wochendruckTag = j
                        prg.monat = i
                        ' Exit For leaves only the day loop; the test after it ends the month
                        ' loop.
                        Exit For
                    End If
                Next

                If prg.wochendruckTag > 0 Then Exit For
            Next
            ' Only when the year starts after January: the months before monatStart are searched
            ' in the following year, e.g. with monatStart 9 a week not found from September to
            ' December is looked up from January of prg.jahr + 1.
            If prg.wochendruckTag = 0 And prg.monatStart > 1 Then
                For i = 1 To prg.monatStart - 1

                    For j = 1 To DateTime.DaysInMonth(prg.jahr + 1, i)
                        Dim datumTest1 As Date = New Date(prg.jahr + 1, i, j)

                        If (ClassSFTool.GetCalendarWeek(datumTest1).Week = page) Then
                            prg.wochendruckMonat = i
                            prg.wochendruckTag = j
                            prg.monat = i
                            Exit For
                        End If
                    Next

                    If prg.wochendruckTag > 0 Then Exit For
                Next

            End If
        End If
        ' Prints in month mode or when the week was found; otherwise a message is shown,
        ' HasMorePages stays false and the run ends.
        If RadioButtonMonat.Checked Or prg.wochendruckTag > 0 Then
            drucken = True

            ' druck_höhe is set to 0.256 of the page bounds height, e.g. 1100 gives 281.6.
            druck_höhe = PrintDocument1.DefaultPageSettings.Bounds.Height * 0.256
            If RadioButtonSchicht.Checked Then
                prg.Anzeige = ClassProgramm.MyAnzeige.Schichtplan
            Else
                prg.Anzeige = ClassProgramm.MyAnzeige.Dienstplan
            End If

            ' druck_neueseite is tested after this call, so the page decision uses whatever state
            ' the drawing left behind.
            anzeige.paint(e.Graphics, 1.0)

            ' Team mode walks page from From to To: with 3 to 4, page 3 asks for more and becomes
            ' 4; page 4 stops, unless a continuation is pending, in which case page stays put.
            If (page < NumericUpDownBis.Value Or druck_neueseite > 0) And Not My.Settings.AnzeigeMitarbeiter Then
                e.HasMorePages = True
                If druck_neueseite = 0 Then page = page + 1
            Else
                ' Staff mode never advances page, so every member gets the month in page; more
                ' pages follow while members remain queued or a continuation is pending.
                If My.Settings.AnzeigeMitarbeiter And (Q.Count > 0 Or druck_neueseite > 0) Then
                    e.HasMorePages = True

                Else
                    e.HasMorePages = False

                End If

            End If
        Else
            MessageBox.Show("Die Woche " & page & " konnte nicht gefunden werden.")
        End If

        ' At the end of a run page returns to From, so a repeat, as from the preview window,
        ' starts at the beginning.
        If Not e.HasMorePages Then
            page = NumericUpDownVon.Value
        End If


        drucken = False
        prg.monat = merkMonat
        prg.jahr = merkJahr
        prg.Anzeige = merkAnzeige
        prg.wochendruckTag = 0
        prg.wochendruckMonat = 0

    End Sub

    ''' <summary>
    ''' Prints each queued member's time account for one month per page, then refills the queue for
    ''' the next month. With A and B selected and months 1 to 2: A/1, B/1, A/2, B/2.
    ''' </summary>
    Private Sub PrintDocumentZeitkonto_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocumentZeitkonto.PrintPage

        Dim merkMonat As Integer = prg.monat
        Dim merkAnzeigemitarbeiter As Boolean = My.Settings.AnzeigeMitarbeiter
        Dim merkMitarbeiterwahl As Class_Mitglieder = maSel
        Dim merkJahr As Integer = prg.jahr
        Dim merkAnzeige As ClassProgramm.MyAnzeige = prg.Anzeige

        e.Graphics.ResetTransform()
        If Not prg.druckVorschau Then
            Try

                Dim dChangeUnitsX As Integer
                Dim dChangeUnitsY As Integer

                Dim dHdc As IntPtr
                dHdc = e.Graphics.GetHdc()
                Try

                    ' get the amount of horizontal and vertical adjustment
                    dChangeUnitsX = GetDeviceCaps(dHdc, 112)
                    dChangeUnitsY = GetDeviceCaps(dHdc, 113)
                    ' translate all co-ordinates 
                Finally
                    e.Graphics.ReleaseHdc(dHdc)
                End Try
                e.Graphics.TranslateTransform(-dChangeUnitsX / (e.Graphics.DpiX / 25.4), -dChangeUnitsY / (e.Graphics.DpiY / 25.4))

            Catch ex As Exception
                sf.fehlerLog("getdc - " + ex.Message)
            End Try
        End If
        If My.Settings.DruckProzentX <> 100 Or My.Settings.DruckProzentY <> 100 Then
            e.Graphics.ScaleTransform(My.Settings.DruckProzentX / 100, My.Settings.DruckProzentY / 100)
        End If

        If My.Settings.DruckJustierungX <> 0 Or My.Settings.DruckJustierungY <> 0 Then
            e.Graphics.TranslateTransform(My.Settings.DruckJustierungX, My.Settings.DruckJustierungY)
        End If
        If Q.Count > 0 Then
            maSel = Q.Dequeue
            Class_Mitglieder.createMalist()
            ' Staff mode is forced on while painting, since a time account belongs to one member.
            My.Settings.AnzeigeMitarbeiter = True
            prg.monat = page
            drucken = True
            druck_höhe = PrintDocument1.DefaultPageSettings.Bounds.Height * 0.256
            prg.Anzeige = ClassProgramm.MyAnzeige.Zeiten

            anzeige.paint(e.Graphics, 1.0)
        End If
        ' Checked after the dequeue: members still waiting mean another page for the same month.
        If Q.Count > 0 Then
            e.HasMorePages = True
        Else
            ' The queue is empty; below the upper month the selection is queued again and page
            ' moves on to the next month.
            If page < NumericUpDownBis.Value Then
                Dim i As Integer
                For i = 0 To Me.ListBoxMitarbeiter.Items.Count - 1
                    If Me.ListBoxMitarbeiter.GetSelected(i) Then
                        Q.Enqueue(ma(Me.ListBoxMitarbeiter.Items(i)))
                    End If
                Next
                e.HasMorePages = True
                page = page + 1

            Else
                e.HasMorePages = False
                ' maSel is restored only on the last page; earlier pages leave the member just
                ' printed selected.
                maSel = merkMitarbeiterwahl
            End If
        End If

        If Not e.HasMorePages Then
            page = NumericUpDownVon.Value
        End If
        drucken = False
        prg.monat = merkMonat
        prg.jahr = merkJahr
        prg.Anzeige = merkAnzeige
        ' The staff-mode setting is put back after every page, since the next page forces it
        ' again.
        My.Settings.AnzeigeMitarbeiter = merkAnzeigemitarbeiter

    End Sub

    ''' <summary>
    ''' Points print for the team only: one page per month from From to To, with druck_neueseite
    ''' adding continuation pages.
    ''' </summary>
    Private Sub PrintDocumentPunkte_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocumentPunkte.PrintPage
        Dim merkMonat As Integer = prg.monat
        Dim merkAnzeigemitarbeiter As Boolean = My.Settings.AnzeigeMitarbeiter
        Dim merkMitarbeiterwahl As Class_Mitglieder = maSel
        Dim merkJahr As Integer = prg.jahr
        Dim merkAnzeige As ClassProgramm.MyAnzeige = prg.Anzeige

        e.Graphics.ResetTransform()
        If Not prg.druckVorschau Then
            Try

                Dim dChangeUnitsX As Integer
                Dim dChangeUnitsY As Integer

                Dim dHdc As IntPtr
                dHdc = e.Graphics.GetHdc()
                Try

                    ' get the amount of horizontal and vertical adjustment
                    dChangeUnitsX = GetDeviceCaps(dHdc, 112)
                    dChangeUnitsY = GetDeviceCaps(dHdc, 113)
                    ' translate all co-ordinates 
                Finally
                    e.Graphics.ReleaseHdc(dHdc)
                End Try
                e.Graphics.TranslateTransform(-dChangeUnitsX / (e.Graphics.DpiX / 25.4), -dChangeUnitsY / (e.Graphics.DpiY / 25.4))

            Catch ex As Exception
                sf.fehlerLog("getdc - " + ex.Message)
            End Try
        End If
        If My.Settings.DruckProzentX <> 100 Or My.Settings.DruckProzentY <> 100 Then
            e.Graphics.ScaleTransform(My.Settings.DruckProzentX / 100, My.Settings.DruckProzentY / 100)
        End If

        If My.Settings.DruckJustierungX <> 0 Or My.Settings.DruckJustierungY <> 0 Then
            e.Graphics.TranslateTransform(My.Settings.DruckJustierungX, My.Settings.DruckJustierungY)
        End If
        ' Forced false, so the staff test in the page decision below never blocks more pages.
        My.Settings.AnzeigeMitarbeiter = False

        prg.monat = page
        drucken = True
        druck_höhe = PrintDocument1.DefaultPageSettings.Bounds.Height * 0.256
        prg.Anzeige = ClassProgramm.MyAnzeige.Punkte

        anzeige.paint(e.Graphics, 1.0)
        If (page < NumericUpDownBis.Value Or druck_neueseite > 0) And Not My.Settings.AnzeigeMitarbeiter Then
            e.HasMorePages = True
            ' page advances only when no continuation is pending, so a month spread over two pages
            ' keeps its number.
            If druck_neueseite = 0 Then page = page + 1
        Else
            e.HasMorePages = False

        End If

        If Not e.HasMorePages Then
            page = NumericUpDownVon.Value
        End If

        drucken = False
        prg.monat = merkMonat
        prg.jahr = merkJahr
        prg.Anzeige = merkAnzeige
        My.Settings.AnzeigeMitarbeiter = merkAnzeigemitarbeiter
        maSel = merkMitarbeiterwahl
    End Sub

    ''' <summary>
    ''' Statistics print one page series per queued member in staff mode, or a single team page for
    ''' the month in page when the queue is empty.
    ''' </summary>
    Private Sub PrintDocumentStatistik_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocumentStatistik.PrintPage
        Dim merkMonat As Integer = prg.monat
        Dim merkAnzeigemitarbeiter As Boolean = My.Settings.AnzeigeMitarbeiter
        Dim merkMitarbeiterwahl As Class_Mitglieder = maSel
        Dim merkJahr As Integer = prg.jahr
        Dim merkAnzeige As ClassProgramm.MyAnzeige = prg.Anzeige

        e.Graphics.ResetTransform()
        If Not prg.druckVorschau Then
            Try

                Dim dChangeUnitsX As Integer
                Dim dChangeUnitsY As Integer

                Dim dHdc As IntPtr
                dHdc = e.Graphics.GetHdc()
                Try

                    ' get the amount of horizontal and vertical adjustment
                    dChangeUnitsX = GetDeviceCaps(dHdc, 112)
                    dChangeUnitsY = GetDeviceCaps(dHdc, 113)
                    ' translate all co-ordinates 
                Finally
                    e.Graphics.ReleaseHdc(dHdc)
                End Try
                e.Graphics.TranslateTransform(-dChangeUnitsX / (e.Graphics.DpiX / 25.4), -dChangeUnitsY / (e.Graphics.DpiY / 25.4))

            Catch ex As Exception
                sf.fehlerLog("getdc - " + ex.Message)
            End Try
        End If
        If My.Settings.DruckProzentX <> 100 Or My.Settings.DruckProzentY <> 100 Then
            e.Graphics.ScaleTransform(My.Settings.DruckProzentX / 100, My.Settings.DruckProzentY / 100)
        End If

        If My.Settings.DruckJustierungX <> 0 Or My.Settings.DruckJustierungY <> 0 Then
            e.Graphics.TranslateTransform(My.Settings.DruckJustierungX, My.Settings.DruckJustierungY)
        End If
        ' A new member or mode is chosen only at the start of a fresh page; during a continuation
        ' the previous page's member and mode stay.
        If Q.Count > 0 And druck_neueseite = 0 Then
            My.Settings.AnzeigeMitarbeiter = True
            maSel = Q.Dequeue
            Class_Mitglieder.createMalist()
        ElseIf druck_neueseite = 0 Then
            My.Settings.AnzeigeMitarbeiter = False
        End If
        prg.monat = page
        drucken = True
        druck_höhe = PrintDocument1.DefaultPageSettings.Bounds.Height * 0.256
        prg.Anzeige = ClassProgramm.MyAnzeige.Statistik

        anzeige.paint(e.Graphics, 1.0)
        ' More pages while staff mode still has members queued or a continuation is pending; team
        ' mode ends after the month in page.
        If (My.Settings.AnzeigeMitarbeiter And Q.Count > 0) Or druck_neueseite > 0 Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
        ' Display mode, staff setting and member are restored only at the end, because a
        ' continuation page relies on the values the previous page set.
        If Not e.HasMorePages Then
            page = NumericUpDownVon.Value
            prg.Anzeige = merkAnzeige
            My.Settings.AnzeigeMitarbeiter = merkAnzeigemitarbeiter
            maSel = merkMitarbeiterwahl
        End If

        drucken = False
        prg.monat = merkMonat
        prg.jahr = merkJahr
    End Sub

    ''' <summary>
    ''' The duty plan allows both selection modes; the week option appears only with team mode.
    ''' Leaving the duty plan hides it and switches back to month mode.
    ''' </summary>
    Private Sub RadioButtonDienstplan_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonDienstplan.CheckedChanged

        If Me.RadioButtonDienstplan.Checked Then
            RadioButtonTeam.Enabled = True
            RadioButtonMitarbeiter.Enabled = True
            If RadioButtonTeam.Checked Then
                RadioButtonWoche.Visible = True
            Else
                RadioButtonWoche.Visible = False

            End If
        Else
            RadioButtonWoche.Visible = False
            RadioButtonMonat.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Time accounts are per member only, so staff mode is forced and team mode disabled.
    ''' </summary>
    Private Sub RadioButtonZeitkonten_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonZeitkonten.CheckedChanged
        If Me.RadioButtonZeitkonten.Checked Then
            RadioButtonMitarbeiter.Checked = True
            RadioButtonTeam.Enabled = False
            RadioButtonMitarbeiter.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Points are per team only, so team mode is forced and staff mode disabled.
    ''' </summary>
    Private Sub RadioButtonPunkte_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonPunkte.CheckedChanged
        If Me.RadioButtonPunkte.Checked Then
            RadioButtonTeam.Enabled = True
            RadioButtonMitarbeiter.Enabled = False
            RadioButtonTeam.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Statistics allow both team and staff mode.
    ''' </summary>
    Private Sub RadioButtonStatistik_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonStatistik.CheckedChanged
        If Me.RadioButtonStatistik.Checked Then
            RadioButtonTeam.Enabled = True
            RadioButtonMitarbeiter.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Switches which selector is active. Week printing is offered only for the duty plan in team
    ''' mode; switching to staff mode under the duty plan forces month mode.
    ''' </summary>
    Private Sub RadioButtonTeam_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonTeam.CheckedChanged
        If Me.RadioButtonTeam.Checked Then
            ComboBox1.Enabled = True
            ListBoxMitarbeiter.Enabled = False
            If Me.RadioButtonDienstplan.Checked Then
                RadioButtonWoche.Visible = True
            End If
        Else
            ComboBox1.Enabled = False
            ListBoxMitarbeiter.Enabled = True
            If Me.RadioButtonDienstplan.Checked Then
                RadioButtonMonat.Checked = True
                RadioButtonWoche.Visible = False
            End If
        End If

    End Sub

    Private Sub FrmDruck_Scroll(sender As Object, e As ScrollEventArgs) Handles MyBase.Scroll


    End Sub

    ''' <summary>
    ''' Saves the program state each time the form is shown, so a reused form restores the values
    ''' current at this showing; prg.Teamwahl is saved only here.
    ''' </summary>
    Private Sub FrmDruck_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        merkMonat = prg.monat
        merkAnzeigemitarbeiter = My.Settings.AnzeigeMitarbeiter
        merkMitarbeiterwahl = maSel
        merkJahr = prg.jahr
        merkAnzeige = prg.Anzeige
        merkTeam = teamSel
        merke_team = prg.Teamwahl

        ' The lists are rebuilt here as in Load, so they show the teams and members present at
        ' showing time.
        ComboBox1.Items.Clear()
        For Each ta In teams.Values
            ComboBox1.Items.Add(ta.name)
        Next
        If teams.Count > 0 Then ComboBox1.SelectedIndex = 0
        ListBoxMitarbeiter.Items.Clear()
        For Each maverw As Class_Mitglieder In ma.Values
            ListBoxMitarbeiter.Items.Add(maverw.name)
        Next
        If Not IsNothing(maSel) Then
            ListBoxMitarbeiter.SelectedItem = maSel.name
        End If
        If My.Settings.AnzeigeMitarbeiter Then
            RadioButtonMitarbeiter.Checked = True
        Else
            RadioButtonTeam.Checked = True

        End If
    End Sub

    ''' <summary>
    ''' The date option is stored directly in the settings.
    ''' </summary>
    Private Sub CheckBoxDatum_CheckedChanged_1(sender As Object, e As EventArgs) Handles CheckBoxDatum.CheckedChanged
        If CheckBoxDatum.Checked Then
            My.Settings.DruckDatum = True
        Else
            My.Settings.DruckDatum = False
        End If

    End Sub

    ''' <summary>
    ''' Prints the legend on a single page with the same offset, scale and adjustment as the other
    ''' reports.
    ''' </summary>
    Private Sub PrintDocumentLegende_PrintPage_1(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocumentLegende.PrintPage
        e.Graphics.ResetTransform()
        If Not prg.druckVorschau Then
            Try

                Dim dChangeUnitsX As Integer
                Dim dChangeUnitsY As Integer

                Dim dHdc As IntPtr
                dHdc = e.Graphics.GetHdc()
                Try

                    ' get the amount of horizontal and vertical adjustment
                    dChangeUnitsX = GetDeviceCaps(dHdc, 112)
                    dChangeUnitsY = GetDeviceCaps(dHdc, 113)
                    ' translate all co-ordinates 
                Finally
                    e.Graphics.ReleaseHdc(dHdc)
                End Try
                e.Graphics.TranslateTransform(-dChangeUnitsX / (e.Graphics.DpiX / 25.4), -dChangeUnitsY / (e.Graphics.DpiY / 25.4))

            Catch ex As Exception
                sf.fehlerLog("getdc - " + ex.Message)
            End Try
        End If
        If My.Settings.DruckProzentX <> 100 Or My.Settings.DruckProzentY <> 100 Then
            e.Graphics.ScaleTransform(My.Settings.DruckProzentX / 100, My.Settings.DruckProzentY / 100)
        End If

        If My.Settings.DruckJustierungX <> 0 Or My.Settings.DruckJustierungY <> 0 Then
            e.Graphics.TranslateTransform(My.Settings.DruckJustierungX, My.Settings.DruckJustierungY)
        End If
        drucken = True
        ' The height comes from the legend document's own page bounds, at the same 0.256 factor as
        ' the other handlers.
        druck_höhe = PrintDocumentLegende.DefaultPageSettings.Bounds.Height * 0.256
        PrintDocumentLegende.DefaultPageSettings.Landscape = False
        anzeige.paintLegende(e.Graphics, 1.0)

        e.HasMorePages = False
    End Sub

    ''' <summary>
    ''' Month mode limits both fields to 12. Week mode uses the week of 31 December of prg.jahr as
    ''' the limit; when that is below 2, the date belongs to week 1 of the next year and 24 December
    ''' is used instead.
    ''' </summary>
    Private Sub RadioButtonMonat_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonMonat.CheckedChanged
        If RadioButtonMonat.Checked Then
            NumericUpDownVon.Minimum = 1
            NumericUpDownVon.Maximum = 12


            NumericUpDownBis.Maximum = 12
        Else
            NumericUpDownVon.Maximum = ClassSFTool.GetCalendarWeek(New Date(prg.jahr, 12, 31)).Week
            NumericUpDownBis.Maximum = ClassSFTool.GetCalendarWeek(New Date(prg.jahr, 12, 31)).Week
            If NumericUpDownVon.Maximum < 2 Then NumericUpDownVon.Maximum = ClassSFTool.GetCalendarWeek(New Date(prg.jahr, 12, 24)).Week
            If NumericUpDownBis.Maximum < 2 Then NumericUpDownBis.Maximum = ClassSFTool.GetCalendarWeek(New Date(prg.jahr, 12, 24)).Week
            ' Today's day is capped to the month length in prg.jahr, so 29 February becomes 28 in
            ' a non-leap year; both fields then show that week, limited to the maximum.
            Dim heuteWoche As Decimal = ClassSFTool.GetCalendarWeek(New Date(prg.jahr, Today.Month, Math.Min(Today.Day, Date.DaysInMonth(prg.jahr, Today.Month)))).Week
            NumericUpDownBis.Value = Math.Min(heuteWoche, NumericUpDownBis.Maximum)
            NumericUpDownVon.Value = Math.Min(heuteWoche, NumericUpDownVon.Maximum)


        End If

    End Sub

    Private Sub RadioButtonWoche_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonWoche.CheckedChanged

    End Sub

    ''' <summary>
    ''' Selects the stored PDF printer if it is installed. If the dialog's printer name then differs
    ''' from the setting, a message and the print dialog follow, and the chosen printer becomes the
    ''' new setting. On success the print button's handler runs with isPDF set.
    ''' </summary>
    Private Sub ButtonPDF_Click(sender As Object, e As EventArgs) Handles ButtonPDF.Click

        Dim isOkay As Boolean = False
        If My.Settings.PDF <> "" Then
            For Each printer As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
                If printer = My.Settings.PDF Then
                    PrintDialog1.PrinterSettings.PrinterName = My.Settings.PDF
                    PrintDocument1.PrinterSettings.PrintToFile = True
                    Exit For
                End If
            Next
        End If

        If PrintDialog1.PrinterSettings.PrinterName <> My.Settings.PDF Then
            MsgBox("Es konnte kein PDF-Drucker gefunden werden. Installieren Sie einen PDF-Druckertreiber und wählen Sie diesen danach hier aus!")
        Else
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            isOkay = True
        End If

        If Not isOkay Then

            If (PrintDialog1.ShowDialog() = DialogResult.OK) Then
                PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
                My.Settings.PDF = PrintDialog1.PrinterSettings.PrinterName
                isOkay = True
            Else
            End If
        End If
        If isOkay Then
            isPDF = True
            ' PerformClick runs ButtonDrucken_Click, which reads isPDF and clears it at its end.
            ButtonDrucken.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Same printer lookup and fallback dialog as ButtonPDF_Click, then a print run with isMail set
    ''' followed by the mail form.
    ''' </summary>
    Private Sub ButtonMail_Click(sender As Object, e As EventArgs) Handles ButtonMail.Click
        Dim isOkay As Boolean = False
        If My.Settings.PDF <> "" Then
            For Each printer As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
                If printer = My.Settings.PDF Then
                    PrintDialog1.PrinterSettings.PrinterName = My.Settings.PDF
                    PrintDocument1.PrinterSettings.PrintToFile = True
                    Exit For
                End If
            Next
        End If

        If PrintDialog1.PrinterSettings.PrinterName <> My.Settings.PDF Then
            MsgBox("Es konnte kein PDF-Drucker gefunden werden. Installieren Sie einen PDF-Druckertreiber und wählen Sie diesen danach hier aus!")
        Else
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings

            isOkay = True
        End If

        If Not isOkay Then

            If (PrintDialog1.ShowDialog() = DialogResult.OK) Then
                PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
                My.Settings.PDF = PrintDialog1.PrinterSettings.PrinterName
                isOkay = True
            Else
            End If
        End If
        If isOkay Then
            ' The recipient starts empty; a staff mail fills it in while printing.
            FormMail.TextBoxEmpfänger.Text = ""
            ' The mail form opens modally only after the print run has written the temp file.
            isMail = True
            ButtonDrucken.PerformClick()
            FormMail.ShowDialog()

        End If
    End Sub

    ''' <summary>
    ''' Shift plans print per team and per month only, so staff mode is disabled and the week option
    ''' hidden.
    ''' </summary>
    Private Sub RadioButtonSchicht_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonSchicht.CheckedChanged
        If RadioButtonSchicht.Checked Then
            Me.RadioButtonTeam.Enabled = True
            Me.RadioButtonTeam.Checked = True
            Me.RadioButtonMitarbeiter.Enabled = False
            Me.RadioButtonMonat.Checked = True

            Me.RadioButtonWoche.Visible = False

        Else

            RadioButtonWoche.Visible = False
            RadioButtonMonat.Checked = True

        End If
    End Sub
End Class
