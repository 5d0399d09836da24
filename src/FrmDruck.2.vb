''' <summary>
''' Prints or previews the Dienstplan, Zeitkonto, Punkte, Statistik and Legende documents by
''' steering shared program state (prg.monat, prg.jahr, prg.Anzeige, maSel, teamSel,
''' My.Settings.AnzeigeMitarbeiter and the drucken flag) to one month or week and one employee at a
''' time, then letting anzeige.paint draw into the page's Graphics. The two buttons clear every
''' employee's day cells, pick team or employee mode, fill the queue Q with the selected employees
''' and start one PrintDocument through a print or preview dialog. Each PrintPage handler applies
''' printer offset, scale and position corrections outside preview, takes the next employee from Q
''' or advances page, paints, and sets HasMorePages from Q, page against the Bis value and
''' druck_neueseite. The state captured in Shown is written back after printing, after preview and
''' on closing, so the main view ends up where it started.
''' </summary>
Public Class FrmDruck
    ''' <summary>
    ''' Written into prg.Teamwahl when the form has closed.
    ''' </summary>
    Private merke_team As Integer
    ''' <summary>
    ''' Win32 GDI call that the PrintPage handlers use to read the printer's physical offsets,
    ''' indexes 112 and 113, from the page's device context.
    ''' </summary>
    Private Declare Function GetDeviceCaps Lib "gdi32.dll" (ByVal hdc As IntPtr, ByVal nIndex As Integer) As Integer

    ''' <summary>
    ''' Closing raises FormClosing, which puts the saved program state back.
    ''' </summary>
    Sub FrmDrucken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrmDrucken.Click
        Me.Close()

    End Sub
    ''' <summary>
    ''' Runs the chosen report to a printer picked in PrintDialog1. Whether the dialog is confirmed,
    ''' cancelled or throws, the code after the Try block restores the saved state and refreshes the
    ''' main display.
    ''' </summary>
    Sub ButtonDrucken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDrucken.Click
        ' Shared flag read by the drawing code. The PrintPage handlers clear it at the end of
        ' every page and set it again before painting.
        drucken = True
        ' Empties day cells 1 to 31 of months 1 to 12 for every employee, 372 cells each,
        ' including dates that do not exist such as 31 February. With 5 employees that makes 1860
        ' assignments before anything is painted.
        Dim monat As Integer = 1
        Dim tag As Integer
        Do
            tag = 1
            Do
                For Each mitarbeiter As Class_Mitglieder In ma.Values
                    mitarbeiter.tag(tag, monat) = ""
                Next
                tag += 1
            Loop Until tag > 31
            monat += 1
        Loop Until monat > 12
        Try
            ' First month or week to print. The PrintPage handlers read and advance this shared
            ' counter.
            page = NumericUpDownVon.Value
            ' Drops employees left over from an earlier run, so they are not printed again.
            Q.Clear()

            ' Team mode needs both the team radio and a team name in the combo box. In every other
            ' case the selected list entries are queued and employee mode is used.
            If RadioButtonTeam.Checked And ComboBox1.SelectedItem <> "" Then
                My.Settings.AnzeigeMitarbeiter = False
                ' teams is looked up by the same names that Load and Shown put into the combo box.
                ' teamSel has to be set before createMalist is called.
                teamSel = teams.Item(ComboBox1.SelectedItem)
                Class_Mitglieder.createMalist()
            Else
                My.Settings.AnzeigeMitarbeiter = True
                ' The displayed name is used as the key into ma, and the queue follows list order.
                ' With items 0 and 2 selected, Q holds those two employees in that order.
                For mitarbeiterSetrings As Integer = 0 To ListBoxMitarbeiter.Items.Count - 1
                    If ListBoxMitarbeiter.GetSelected(mitarbeiterSetrings) Then
                        Q.Enqueue(ma.Item(ListBoxMitarbeiter.Items(mitarbeiterSetrings)))
                    End If
                Next
            End If

            If RadioButtonDienstplan.Checked Then
                ' Only the exact value "hochformat" gives portrait. Any other value prints
                ' landscape.
                If prg.ausdruckDrehung = "hochformat" Then
                    PrintDocumentDienstplan.DefaultPageSettings.Landscape = False
                Else
                    PrintDocumentDienstplan.DefaultPageSettings.Landscape = True
                End If

                ' The document is assigned before ShowDialog so the dialog edits that document's
                ' printer settings.
                PrintDialog1.Document = PrintDocumentDienstplan
                If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' After OK the chosen settings are copied to the document and to its default
                    ' page settings. Print raises PrintPage for every page before it returns, so
                    ' the restore below runs after the whole job.
                    PrintDocumentDienstplan.PrinterSettings = PrintDialog1.PrinterSettings
                    PrintDocumentDienstplan.DefaultPageSettings.PrinterSettings = PrintDialog1.PrinterSettings
                    PrintDocumentDienstplan.Print()
                End If

            ElseIf RadioButtonZeitkonten.Checked Then
                PrintDocumentZeitkonto.DefaultPageSettings.Landscape = True
                ' The Zeitkonto run counts pages from the Von value again, set before the dialog
                ' opens.
                page = NumericUpDownVon.Value
                PrintDialog1.Document = PrintDocumentZeitkonto
                Dim drr As Windows.Forms.DialogResult = PrintDialog1.ShowDialog
                If drr = Windows.Forms.DialogResult.OK Then
                    PrintDocumentZeitkonto.PrinterSettings = PrintDialog1.PrinterSettings
                    PrintDocumentZeitkonto.DefaultPageSettings.PrinterSettings = PrintDialog1.PrinterSettings
                    PrintDocumentZeitkonto.Print()
                End If

            ElseIf RadioButtonPunkte.Checked Then
                PrintDocumentPunkte.DefaultPageSettings.Landscape = True
                PrintDialog1.Document = PrintDocumentPunkte

                Dim dr As Windows.Forms.DialogResult = PrintDialog1.ShowDialog
                If dr = Windows.Forms.DialogResult.OK Then
                    ' For Punkte and Statistik, page is reset only once the user has confirmed the
                    ' dialog.
                    page = NumericUpDownVon.Value
                    PrintDocumentPunkte.PrinterSettings = PrintDialog1.PrinterSettings
                    PrintDocumentPunkte.DefaultPageSettings.PrinterSettings = PrintDialog1.PrinterSettings
                    PrintDocumentPunkte.Print()
                End If

            ElseIf RadioButtonStatistik.Checked Then
                PrintDocumentStatistik.DefaultPageSettings.Landscape = True
                PrintDialog1.Document = PrintDocumentStatistik

                Dim dr As Windows.Forms.DialogResult = PrintDialog1.ShowDialog
                If dr = Windows.Forms.DialogResult.OK Then
                    page = NumericUpDownVon.Value
                    PrintDocumentStatistik.PrinterSettings = PrintDialog1.PrinterSettings
                    PrintDocumentStatistik.DefaultPageSettings.PrinterSettings = PrintDialog1.PrinterSettings
                    PrintDocumentStatistik.Print()
                End If
            ElseIf RadioButtonLegende.Checked Then
                ' No settings are copied here. Because Document is assigned, the dialog edits
                ' PrintDocumentLegende's own PrinterSettings directly.
                PrintDialog1.Document = PrintDocumentLegende

                Dim dr As Windows.Forms.DialogResult = PrintDialog1.ShowDialog
                If dr = Windows.Forms.DialogResult.OK Then

                    PrintDocumentLegende.Print()
                End If

            End If
        Catch
            ' Any exception from queue building, the dialogs or the printing itself ends up in
            ' this single message. The restore after the block still runs.
            sf.MSG("Fehlermeldung", "Fehler beim Drucken!", ClassSFTool.MyMessageBox.Ok)
        End Try
        ' Cleared after the run. The PrintPage handlers set it again per page.
        druck_höhe = 0

        'Settings und Programm wieder auf Anfang setzen.
        prg.monat = merkMonat
        ' The values come from the snapshot taken in Shown, so the main view returns to the month,
        ' year, view, employee and team it showed before.
        My.Settings.AnzeigeMitarbeiter = merkAnzeigemitarbeiter
        maSel = merkMitarbeiterwahl
        prg.jahr = merkJahr
        prg.Anzeige = merkAnzeige
        teamSel = merkTeam

        drucken = False
        ' Called after maSel and teamSel are back, so it works from the restored selection, not
        ' the last printed one.
        Class_Mitglieder.createMalist()
        ClassAnzeige.refresh()

    End Sub
    ''' <summary>
    ''' These initial values are replaced in Shown. The restores therefore use the state at the
    ''' moment the form became visible.
    ''' </summary>
    Private merkMonat As Integer = prg.monat
    Private merkAnzeigemitarbeiter As Boolean = My.Settings.AnzeigeMitarbeiter
    Private merkMitarbeiterwahl As Class_Mitglieder = ModInit.maSel
    Private merkJahr As Integer = ModInit.prg.jahr
    Private merkAnzeige As ClassProgramm.MyAnzeige = prg.Anzeige
    Private merkTeam As ClassTeam = ModInit.teamSel

    ''' <summary>
    ''' Employees still to be printed. The buttons fill it, the Dienstplan and Zeitkonto handlers
    ''' refill it from the list, and the Dienstplan, Zeitkonto and Statistik handlers dequeue from
    ''' it.
    ''' </summary>
    Private Q As System.Collections.Generic.Queue(Of Class_Mitglieder) = New Queue(Of Class_Mitglieder)


    ''' <summary>
    ''' Puts back the same values as after a print run, so closing without printing also leaves the
    ''' main view unchanged. Unlike the buttons, it does not call ClassAnzeige.refresh.
    ''' </summary>
    Private Sub FrmDruck_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        prg.monat = merkMonat
        My.Settings.AnzeigeMitarbeiter = merkAnzeigemitarbeiter
        maSel = merkMitarbeiterwahl
        prg.jahr = merkJahr
        ModInit.prg.Anzeige = merkAnzeige
        teamSel = merkTeam
        drucken = False
        Class_Mitglieder.createMalist()
    End Sub

    Private Sub FrmDruck_HelpButtonClicked(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked
        ' Opens the main form's help file at the "Drucken" index keyword.
        Help.ShowHelp(Me, FrmMain.HelpProvider1.HelpNamespace, HelpNavigator.KeywordIndex, "Drucken")
    End Sub

    Private Sub FrmDruck_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Teams auflisten
        ComboBox1.Items.Clear()
        For Each tems As ClassTeam In teams.Values
            ComboBox1.Items.Add(tems.name)
        Next

        If teams.Count > 0 Then
            ' Preselects the first team, so team mode has a name to use whenever any team exists.
            ' With no teams the combo box stays empty, and both buttons fall back to employee
            ' mode.
            ComboBox1.SelectedIndex = 0
        End If

        'Mitarbeiter auflisten
        ListBoxMitarbeiter.Items.Clear()
        For Each MITARBEI As Class_Mitglieder In ma.Values
            ListBoxMitarbeiter.Items.Add(MITARBEI.name)
        Next

        If Not IsNothing(maSel) Then
            ' Preselects the employee currently shown in the main view by name.
            ListBoxMitarbeiter.SelectedItem = maSel.name
        End If

        ' Starts in the same team or employee mode the main view is using.
        If My.Settings.AnzeigeMitarbeiter = True Then
            RadioButtonMitarbeiter.Checked = True
        Else
            RadioButtonTeam.Checked = True
        End If

        ' Von and Bis both start at the current month, so the default is a single page.
        NumericUpDownVon.Value = prg.monat
        NumericUpDownBis.Value = prg.monat

        ' Mirrors the stored setting. The CheckedChanged handler writes any later change back.
        If My.Settings.DruckDatum = True Then
            CheckBoxDatum.Checked = True
        Else
            CheckBoxDatum.Checked = False
        End If

        If My.Settings.DruckLeerzeile = True Then
            CheckboxLeerzeile.Checked = True
        Else
            CheckboxLeerzeile.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Keeps Von no greater than Bis by pulling Bis up. For example, Von 3 with Bis 2 makes Bis 3,
    ''' and Bis's own handler then finds nothing to correct.
    ''' </summary>
    Private Sub NumericUpDownVon_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownVon.ValueChanged
        'Grenzen für die Up-Downs Bis und Von vorgeben.
        If NumericUpDownVon.Value > NumericUpDownBis.Value Then
            NumericUpDownBis.Value = NumericUpDownVon.Value
        End If
    End Sub
    ''' <summary>
    ''' Mirror of the Von rule: lowering Bis below Von pulls Von down to the same value.
    ''' </summary>
    Private Sub NumericUpDownBis_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownBis.ValueChanged
        'Grenzen für die Up-Downs Bis und Von vorgeben.
        If NumericUpDownBis.Value < NumericUpDownVon.Value Then
            NumericUpDownVon.Value = NumericUpDownBis.Value
        End If

    End Sub
    ''' <summary>
    ''' When Bis loses focus it is clamped to 1–12 in month mode, or to 0–53 in week mode.
    ''' </summary>
    Private Sub NumericUpDownBis_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownBis.LostFocus
        'Grenzen für die Up-Downs Bis und Von vorgeben.
        If RadioButtonMonat.Checked Then
            If NumericUpDownBis.Value > 12 Then
                NumericUpDownBis.Value = 12
            End If

            If NumericUpDownBis.Value < 1 Then
                NumericUpDownBis.Value = 1
            End If
        Else
            If NumericUpDownBis.Value > 53 Then
                NumericUpDownBis.Value = 53
            End If

            If NumericUpDownBis.Value < 0 Then
                NumericUpDownBis.Value = 0
            End If
        End If

    End Sub
    ''' <summary>
    ''' In month mode, Von is clamped to 1–12 when it loses focus.
    ''' </summary>
    Private Sub NumericUpDownVon_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownVon.LostFocus
        'Grenzen für die Up-Downs Bis und Von vorgeben.
        If RadioButtonMonat.Checked Then
            If NumericUpDownVon.Value > 12 Then
                NumericUpDownVon.Value = 12
            End If

            If NumericUpDownVon.Value < 1 Then
                NumericUpDownVon.Value = 1
            End If
        Else
            If NumericUpDownBis.Value > 53 Then
                NumericUpDownBis.Value = 53
            End If

            If NumericUpDownBis.Value < 0 Then
                NumericUpDownBis.Value = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same preparation as the print button, but the report goes to PrintPreviewDialog1. With
    ''' prg.druckVorschau set, every PrintPage handler skips the printer offset, scaling and
    ''' position corrections, so they never show in the preview.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        prg.druckVorschau = True
        drucken = True
        ' Here page is set before the day cells are cleared and the queue is built. There is no
        ' confirmation step, so it is set unconditionally.
        page = NumericUpDownVon.Value
        ' Clears all 372 day cells per employee, the same as the print button.
        Dim monat As Integer = 1
        Dim tag As Integer
        Do
            tag = 1
            Do
                For Each mitarbeiter As Class_Mitglieder In ma.Values
                    mitarbeiter.tag(tag, monat) = ""
                Next
                tag += 1
            Loop Until tag > 31
            monat += 1
        Loop Until monat > 12

        Try
            Q.Clear()

            If RadioButtonTeam.Checked And ComboBox1.SelectedItem <> "" Then
                My.Settings.AnzeigeMitarbeiter = False
                teamSel = teams.Item(ComboBox1.SelectedItem)
                Class_Mitglieder.createMalist()
            Else
                My.Settings.AnzeigeMitarbeiter = True
                For mitarbeiterSetrings As Integer = 0 To ListBoxMitarbeiter.Items.Count - 1
                    If ListBoxMitarbeiter.GetSelected(mitarbeiterSetrings) Then
                        Q.Enqueue(ma.Item(ListBoxMitarbeiter.Items(mitarbeiterSetrings)))
                    End If
                Next
            End If

            If RadioButtonDienstplan.Checked Then
                If prg.ausdruckDrehung = "hochformat" Then
                    PrintDocumentDienstplan.DefaultPageSettings.Landscape = False
                Else
                    PrintDocumentDienstplan.DefaultPageSettings.Landscape = True
                End If

                PrintPreviewDialog1.Document = PrintDocumentDienstplan
                ' ShowDialog renders the pages through the PrintPage handlers and returns when the
                ' preview window closes. The restore below runs only after that.
                PrintPreviewDialog1.ShowDialog()

            ElseIf RadioButtonZeitkonten.Checked Then
                PrintDocumentZeitkonto.DefaultPageSettings.Landscape = True
                PrintPreviewDialog1.Document = PrintDocumentZeitkonto
                PrintPreviewDialog1.ShowDialog()

            ElseIf RadioButtonPunkte.Checked Then
                PrintDocumentPunkte.DefaultPageSettings.Landscape = True
                PrintPreviewDialog1.Document = PrintDocumentPunkte
                PrintPreviewDialog1.ShowDialog()

            ElseIf RadioButtonStatistik.Checked Then
                PrintDocumentStatistik.DefaultPageSettings.Landscape = True
                PrintPreviewDialog1.Document = PrintDocumentStatistik
                PrintPreviewDialog1.ShowDialog()
            ElseIf RadioButtonLegende.Checked Then
                ' The legend is previewed in portrait, unlike the other landscape documents.
                PrintDocumentLegende.DefaultPageSettings.Landscape = False
                PrintPreviewDialog1.Document = PrintDocumentLegende
                PrintPreviewDialog1.ShowDialog()
            End If
        Catch
            sf.MSG("Fehlermeldung", "Fehler bei Druckvorschau!", ClassSFTool.MyMessageBox.Ok)
        End Try

        ' Both flags are cleared before the state restore, so the refresh below draws the normal
        ' screen view.
        drucken = False
        prg.druckVorschau = False

        'Settings und Programm wieder auf Anfang setzen.
        prg.monat = merkMonat
        My.Settings.AnzeigeMitarbeiter = merkAnzeigemitarbeiter
        maSel = merkMitarbeiterwahl
        prg.jahr = merkJahr
        ModInit.prg.Anzeige = merkAnzeige
        teamSel = merkTeam
        ' Rebuilt from the restored maSel and teamSel, then the main display is redrawn.
        Class_Mitglieder.createMalist()
        ClassAnzeige.refresh()

    End Sub

    ''' <summary>
    ''' Stores whether CheckboxLeerzeile is ticked. This also runs when CheckBox1 changes, but it
    ''' reads CheckboxLeerzeile either way.
    ''' </summary>
    Private Sub CheckBoxLeerzeile_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckboxLeerzeile.CheckedChanged, CheckBox1.CheckedChanged

        If CheckboxLeerzeile.Checked Then
            My.Settings.DruckLeerzeile = True
        Else
            My.Settings.DruckLeerzeile = False
        End If

    End Sub

    Private Sub FrmDruck_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        'team des Mainfensters wieder als voreingestellt einstellen!! 28.02.08
        prg.Teamwahl = merke_team
        ' Redraws the main window's picture so it shows the team written back into prg.Teamwahl.
        FrmMain.PictureBox1.Refresh()

    End Sub

    Private Sub NumericUpDownGroesse_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownX.ValueChanged
        ' Percentage scale for printed output, read by every PrintPage handler outside preview. At
        ' 100 nothing is scaled; 90 gives a factor of 0.9.
        My.Settings.DruckProzentX = NumericUpDownX.Value
    End Sub

    Private Sub NumericUpDownGroesse_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownX.LostFocus
        ' Also stored on LostFocus, so a typed value that did not raise ValueChanged is still
        ' saved.
        My.Settings.DruckProzentX = NumericUpDownX.Value
    End Sub

    Private Sub NumericUpDownY_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownY.ValueChanged
        My.Settings.DruckProzentY = NumericUpDownY.Value
    End Sub
    Private Sub NumericUpDownY_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownY.LostFocus
        My.Settings.DruckProzentY = NumericUpDownY.Value
    End Sub
    Private Sub NumericUpDownPosx_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownPosx.ValueChanged
        ' Shift applied to printed output in drawing units, outside preview. A value of 0 on both
        ' axes means no shift.
        My.Settings.DruckJustierungX = NumericUpDownPosx.Value
    End Sub
    Private Sub NumericUpDownPosx_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownPosx.LostFocus
        My.Settings.DruckJustierungX = NumericUpDownPosx.Value
    End Sub
    Private Sub NumericUpDownPosy_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownPosy.ValueChanged
        My.Settings.DruckJustierungY = NumericUpDownPosy.Value
    End Sub
    Private Sub NumericUpDownPosy_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownPosy.LostFocus
        My.Settings.DruckJustierungY = NumericUpDownPosy.Value
    End Sub

    ''' <summary>
    ''' Prints one Dienstplan sheet per call. In team mode it walks months or weeks from Von to Bis.
    ''' In employee mode it prints the page month once per queued employee. Sheets marked by
    ''' druck_neueseite, which this handler only reads, repeat the same month or employee.
    ''' </summary>
    Private Sub PrintDocumentDienstplan_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocumentDienstplan.PrintPage

        ' These locals capture prg's values at the start of each page and are written back at the
        ' end, so the screen state between pages is unchanged. They hide the form fields of the
        ' same names.
        Dim merkMonat As Integer = prg.monat
        Dim merkJahr As Integer = prg.jahr
        Dim merkAnzeige As ClassProgramm.MyAnzeige = prg.Anzeige
        If My.Settings.AnzeigeMitarbeiter = True Then
            ' A new employee is taken from the queue only when druck_neueseite is 0. Otherwise the
            ' current maSel keeps going on a further sheet. An empty queue at the start of a run is
            ' filled again from the list selection. With nothing selected, maSel stays as it is.
            If druck_neueseite = 0 Then
                If Q.Count = 0 Then
                    For mitarbeiterSetrings As Integer = 0 To ListBoxMitarbeiter.Items.Count - 1
                        If ListBoxMitarbeiter.GetSelected(mitarbeiterSetrings) Then
                            Q.Enqueue(ma.Item(ListBoxMitarbeiter.Items(mitarbeiterSetrings)))
                        End If
                    Next
                End If
                If Q.Count > 0 Then maSel = Q.Dequeue
                ' Called after maSel changes so the painted list matches the dequeued employee.
                Class_Mitglieder.createMalist()
            End If
        End If

        ' Each page starts from the identity transform. Corrections from the previous page do not
        ' pile up.
        e.Graphics.ResetTransform()
        'Druckjustierung auf drucken umschalten, damit sie nicht im Vorschaufenster erscheinen
        If prg.druckVorschau = False Then
            Try
                ' The HDC has to be released before the Graphics object draws again. If reading it
                ' fails, the error is logged and the page prints without offset correction.
                Dim hdc As IntPtr = e.Graphics.GetHdc()
                Dim iPhysicalOffsetX As Integer = GetDeviceCaps(hdc, 112)   '112 repräsentiert PHYSICALOFFSETX
                Dim iPhysicalOffsetY As Integer = GetDeviceCaps(hdc, 113)   '113 repräsentiert PHYSICALOFFSETY
                e.Graphics.ReleaseHdc(hdc)
                ' Divides the device-unit offset by dots per millimetre and shifts the drawing up
                ' and left. For example, offset 75 at 600 dpi gives 75 / (600 / 25.4) ≈ 3.18.
                e.Graphics.TranslateTransform(-iPhysicalOffsetX / (e.Graphics.DpiX / 25.4), -iPhysicalOffsetY / (e.Graphics.DpiY / 25.4))
            Catch ex As Exception
                sf.fehlerLog("getdc - " & ex.Message)
            End Try
            'Drucken mit anderer Skalierung.
            If Not My.Settings.DruckProzentX = 100 Or Not My.Settings.DruckProzentY = 100 Then
                ' Graphics transforms prepend by default, so the scale acts inside the offset
                ' shift already set. The offset itself is not scaled.
                e.Graphics.ScaleTransform(My.Settings.DruckProzentX / 100, My.Settings.DruckProzentY / 100)
            End If
            'Druckposition justieren
            If My.Settings.DruckJustierungX <> 0 Or My.Settings.DruckJustierungY <> 0 Then
                ' Prepended after the scale, so this shift is scaled too. DruckJustierungX 10 with
                ' DruckProzentX 80 moves the output by 8 units.
                e.Graphics.TranslateTransform(My.Settings.DruckJustierungX, My.Settings.DruckJustierungY)
            End If
        End If

        ' In month mode, page is the month number itself.
        prg.monat = page
        ' Both week markers start at 0. A non-zero wochendruckTag afterwards means the week in
        ' page was found.
        prg.wochendruckTag = 0
        prg.wochendruckMonat = 0
        If RadioButtonWoche.Checked Then
            ' Searches the days from prg.monatStart through December of prg.jahr for the first one
            ' whose calendar week equals page. The inner Exit For only leaves the day loop, so the
            ' check below ends the month loop.
            For monat As Integer = prg.monatStart To 12
                For tageszahl As Integer = 1 To Date.DaysInMonth(prg.jahr, monat)
                    If ClassSFTool.GetCalendarWeek(New Date(prg.jahr, monat, tageszahl)).Week = page Then
                        prg.wochendruckMonat = monat
                        prg.wochendruckTag = tageszahl
                        prg.monat = monat
                        Exit For
                    End If
                Next
                If prg.wochendruckTag > 0 Then
                    Exit For
                End If
            Next
            ' When nothing matched and the year starts after January, the search goes on from
            ' January of prg.jahr + 1 up to the month before prg.monatStart. For example, with
            ' monatStart 9 and no day from September to December in week 2, the first January day
            ' in week 2 is taken. prg.jahr itself is not changed.
            If prg.wochendruckTag = 0 And prg.monatStart > 1 Then
                For monat As Integer = 1 To prg.monatStart - 1
                    For tageszahl As Integer = 1 To Date.DaysInMonth(prg.jahr + 1, monat)
                        If ClassSFTool.GetCalendarWeek(New Date(prg.jahr + 1, monat, tageszahl)).Week = page Then
                            prg.wochendruckMonat = monat
                            prg.wochendruckTag = tageszahl
                            prg.monat = monat
                            Exit For
                        End If
                    Next
                    If prg.wochendruckTag > 0 Then
                        Exit For
                    End If
                Next
            End If
        End If

        ' A page is painted only in month mode or when the week was found. Otherwise a message is
        ' shown and HasMorePages keeps its default of False, which ends the run.
        If RadioButtonMonat.Checked Or prg.wochendruckTag > 0 Then

            drucken = True
            ' Derived from PrintDocument1's default page height, not from the document being
            ' printed. A height of 1169 gives CInt(299.264) = 299.
            druck_höhe = CInt(PrintDocument1.DefaultPageSettings.Bounds.Height * 0.256)
            prg.Anzeige = ClassProgramm.MyAnzeige.Dienstplan
            anzeige.paint(e.Graphics, 1)

            'Wenn Monatsvorschau und alle Monate noch nicht gedruckt dann Page erhöhen
            If (page < NumericUpDownBis.Value Or druck_neueseite > 0) And Not My.Settings.AnzeigeMitarbeiter Then
                e.HasMorePages = True
                If druck_neueseite = 0 Then page += 1

            ElseIf My.Settings.AnzeigeMitarbeiter = True And (Q.Count > 0 Or druck_neueseite > 0) Then
                e.HasMorePages = True
                'ansonsten aufhören
            Else
                e.HasMorePages = False
            End If
        Else
            MessageBox.Show("Die Woche " & page & " konnte nicht gefunden werden.")

        End If

        If e.HasMorePages = False Then
            ' Once the run ends, page goes back to Von so the next print or preview starts at the
            ' beginning.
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
    ''' Prints one Zeitkonto page per selected employee for each month from Von to Bis. For example,
    ''' with Von 1, Bis 2 and A and B queued, the pages are A and B for month 1, then a refill, then
    ''' A and B for month 2.
    ''' </summary>
    Private Sub PrintDocumentZeitkonto_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocumentZeitkonto.PrintPage


        Dim merkMonat As Integer = prg.monat
        Dim merkAnzeigemitarbeiter As Boolean = My.Settings.AnzeigeMitarbeiter
        Dim merkMitarbeiterwahl As Class_Mitglieder = ModInit.maSel
        Dim merkJahr As Integer = ModInit.prg.jahr
        Dim merkAnzeige As ClassProgramm.MyAnzeige = prg.Anzeige

        e.Graphics.ResetTransform()
        'Druckjustierung auf drucken umschalten, damit sie nicht im Vorschaufenster erscheinen
        If prg.druckVorschau = False Then
            Try
                Dim hdc As IntPtr = e.Graphics.GetHdc()
                Dim iPhysicalOffsetX As Integer = GetDeviceCaps(hdc, 112)   '112 repräsentiert PHYSICALOFFSETX
                Dim iPhysicalOffsetY As Integer = GetDeviceCaps(hdc, 113)   '113 repräsentiert PHYSICALOFFSETY
                e.Graphics.ReleaseHdc(hdc)
                e.Graphics.TranslateTransform(-iPhysicalOffsetX / (e.Graphics.DpiX / 25.4), -iPhysicalOffsetY / (e.Graphics.DpiY / 25.4))
            Catch ex As Exception
                sf.fehlerLog("getdc - " & ex.Message)
            End Try
            'Drucken mit anderer Skalierung.
            If Not My.Settings.DruckProzentX = 100 Or Not My.Settings.DruckProzentY = 100 Then
                e.Graphics.ScaleTransform(My.Settings.DruckProzentX / 100, My.Settings.DruckProzentY / 100)
            End If
            'Druckposition justieren
            If My.Settings.DruckJustierungX <> 0 Or My.Settings.DruckJustierungY <> 0 Then
                e.Graphics.TranslateTransform(My.Settings.DruckJustierungX, My.Settings.DruckJustierungY)
            End If
        End If

        ' With an empty queue nothing is painted on this call. If nothing is selected, blank pages
        ' follow while page climbs to Bis.
        If Q.Count > 0 Then
            maSel = Q.Dequeue
            Class_Mitglieder.createMalist()
            ' Employee mode and the Zeiten view are set only for this paint call. Both are put
            ' back at the end of the handler.
            My.Settings.AnzeigeMitarbeiter = True
            prg.monat = page
            drucken = True
            druck_höhe = CInt(PrintDocument1.DefaultPageSettings.Bounds.Height * 0.256)
            prg.Anzeige = ClassProgramm.MyAnzeige.Zeiten
            anzeige.paint(e.Graphics, 1)
        End If

        ' If the queue still holds employees, the same month continues. Otherwise, while page is
        ' below Bis, the list selection is queued again and the next month begins.
        If Q.Count > 0 Then
            e.HasMorePages = True

        ElseIf page < NumericUpDownBis.Value Then
            For mitarbeiterSetrings As Integer = 0 To ListBoxMitarbeiter.Items.Count - 1
                If ListBoxMitarbeiter.GetSelected(mitarbeiterSetrings) Then
                    Q.Enqueue(ma.Item(ListBoxMitarbeiter.Items(mitarbeiterSetrings)))
                End If
            Next
            e.HasMorePages = True
            page += 1
        Else
            e.HasMorePages = False
            ' The button handlers set maSel again from the form's snapshot after the run.
            maSel = merkMitarbeiterwahl
        End If

        If e.HasMorePages = False Then
            page = NumericUpDownVon.Value
        End If

        drucken = False
        prg.monat = merkMonat
        prg.jahr = merkJahr
        prg.Anzeige = merkAnzeige
        My.Settings.AnzeigeMitarbeiter = merkAnzeigemitarbeiter

    End Sub

    ''' <summary>
    ''' Prints one Punkte page per month from Von to Bis. For example, Von 4 and Bis 6 give months
    ''' 4, 5 and 6; a continuation sheet repeats the month.
    ''' </summary>
    Private Sub PrintDocumentPunkte_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocumentPunkte.PrintPage

        Dim merkMonat As Integer = prg.monat
        Dim merkAnzeigemitarbeiter As Boolean = My.Settings.AnzeigeMitarbeiter
        Dim merkMitarbeiterwahl As Class_Mitglieder = ModInit.maSel
        Dim merkJahr As Integer = ModInit.prg.jahr
        Dim merkAnzeige As ClassProgramm.MyAnzeige = prg.Anzeige

        e.Graphics.ResetTransform()
        'Druckjustierung auf drucken umschalten, damit sie nicht im Vorschaufenster erscheinen
        If prg.druckVorschau = False Then
            Try
                Dim hdc As IntPtr = e.Graphics.GetHdc()
                Dim iPhysicalOffsetX As Integer = GetDeviceCaps(hdc, 112)   '112 repräsentiert PHYSICALOFFSETX
                Dim iPhysicalOffsetY As Integer = GetDeviceCaps(hdc, 113)   '113 repräsentiert PHYSICALOFFSETY
                e.Graphics.ReleaseHdc(hdc)
                e.Graphics.TranslateTransform(-iPhysicalOffsetX / (e.Graphics.DpiX / 25.4), -iPhysicalOffsetY / (e.Graphics.DpiY / 25.4))
            Catch ex As Exception
                sf.fehlerLog("getdc - " & ex.Message)
            End Try
            'Drucken mit anderer Skalierung.
            If Not My.Settings.DruckProzentX = 100 Or Not My.Settings.DruckProzentY = 100 Then
                e.Graphics.ScaleTransform(My.Settings.DruckProzentX / 100, My.Settings.DruckProzentY / 100)
            End If
            'Druckposition justieren
            If My.Settings.DruckJustierungX <> 0 Or My.Settings.DruckJustierungY <> 0 Then
                e.Graphics.TranslateTransform(My.Settings.DruckJustierungX, My.Settings.DruckJustierungY)
            End If
        End If


        ' Forced to team mode for painting. This also makes the Not AnzeigeMitarbeiter test below
        ' true.
        My.Settings.AnzeigeMitarbeiter = False
        prg.monat = page
        drucken = True
        druck_höhe = CInt(PrintDocument1.DefaultPageSettings.Bounds.Height * 0.256)
        prg.Anzeige = ClassProgramm.MyAnzeige.Punkte
        anzeige.paint(e.Graphics, 1)
        'Wenn Monatsvorschau und alle Monate noch nicht gedruckt dann Page erhöhen
        If (page < NumericUpDownBis.Value Or druck_neueseite > 0) And Not My.Settings.AnzeigeMitarbeiter Then
            e.HasMorePages = True
            If druck_neueseite = 0 Then
                page += 1
            End If
        Else
            e.HasMorePages = False
        End If

        If e.HasMorePages = False Then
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
    ''' Prints one Statistik page per queued employee, all for the month in page, which this handler
    ''' never advances. With an empty queue, as in team mode, it prints exactly one page in team
    ''' mode.
    ''' </summary>
    Private Sub PrintDocumentStatistik_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocumentStatistik.PrintPage


        Dim merkMonat As Integer = prg.monat
        Dim merkAnzeigemitarbeiter As Boolean = My.Settings.AnzeigeMitarbeiter
        Dim merkMitarbeiterwahl As Class_Mitglieder = ModInit.maSel
        Dim merkJahr As Integer = ModInit.prg.jahr
        Dim merkAnzeige As ClassProgramm.MyAnzeige = prg.Anzeige

        e.Graphics.ResetTransform()
        'Druckjustierung auf drucken umschalten, damit sie nicht im Vorschaufenster erscheinen
        If prg.druckVorschau = False Then
            Try
                Dim hdc As IntPtr = e.Graphics.GetHdc()
                Dim iPhysicalOffsetX As Integer = GetDeviceCaps(hdc, 112)   '112 repräsentiert PHYSICALOFFSETX
                Dim iPhysicalOffsetY As Integer = GetDeviceCaps(hdc, 113)   '113 repräsentiert PHYSICALOFFSETY
                e.Graphics.ReleaseHdc(hdc)
                e.Graphics.TranslateTransform(-iPhysicalOffsetX / (e.Graphics.DpiX / 25.4), -iPhysicalOffsetY / (e.Graphics.DpiY / 25.4))
            Catch ex As Exception
                sf.fehlerLog("getdc - " & ex.Message)
            End Try
            'Drucken mit anderer Skalierung.
            If Not My.Settings.DruckProzentX = 100 Or Not My.Settings.DruckProzentY = 100 Then
                e.Graphics.ScaleTransform(My.Settings.DruckProzentX / 100, My.Settings.DruckProzentY / 100)
            End If
            'Druckposition justieren
            If My.Settings.DruckJustierungX <> 0 Or My.Settings.DruckJustierungY <> 0 Then
                e.Graphics.TranslateTransform(My.Settings.DruckJustierungX, My.Settings.DruckJustierungY)
            End If
        End If

        ' Each page takes the next employee and switches to employee mode. An empty queue switches
        ' to team mode instead.
        If Q.Count > 0 Then
            My.Settings.AnzeigeMitarbeiter = True
            maSel = Q.Dequeue
            Class_Mitglieder.createMalist()
        Else
            My.Settings.AnzeigeMitarbeiter = False
        End If


        prg.monat = page
        drucken = True
        druck_höhe = CInt(PrintDocument1.DefaultPageSettings.Bounds.Height * 0.256)
        prg.Anzeige = ClassProgramm.MyAnzeige.Statistik
        anzeige.paint(e.Graphics, 1)

        ' Stops as soon as the queue is empty after painting. Three queued employees give three
        ' pages.
        If My.Settings.AnzeigeMitarbeiter = True And Q.Count > 0 Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If

        If e.HasMorePages = False Then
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
    ''' Dienstplan allows both modes, and offers the week option only in team mode. Leaving
    ''' Dienstplan hides that option and switches back to month mode, which restores the 1–12
    ''' limits.
    ''' </summary>
    Private Sub RadioButtonDienstplan_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonDienstplan.CheckedChanged
        If RadioButtonDienstplan.Checked Then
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

    Private Sub RadioButtonZeitkonten_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonZeitkonten.CheckedChanged
        If RadioButtonZeitkonten.Checked Then
            ' Zeitkonto is employee-only. Checking the employee radio unchecks the team radio,
            ' whose handler then enables the list.
            RadioButtonMitarbeiter.Checked = True
            RadioButtonTeam.Enabled = False
            RadioButtonMitarbeiter.Enabled = True
        End If
    End Sub

    Private Sub RadioButtonPunkte_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonPunkte.CheckedChanged
        If RadioButtonPunkte.Checked Then
            RadioButtonTeam.Enabled = True
            RadioButtonMitarbeiter.Enabled = False
            ' Punkte is team-only, so the team radio is checked and the employee radio disabled.
            RadioButtonTeam.Checked = True
        End If
    End Sub

    Private Sub RadioButtonStatistik_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonStatistik.CheckedChanged
        If RadioButtonStatistik.Checked Then
            RadioButtonTeam.Enabled = True
            RadioButtonMitarbeiter.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Team mode enables the combo box and disables the list, and employee mode does the reverse.
    ''' In Dienstplan, leaving team mode also returns to month mode.
    ''' </summary>
    Private Sub RadioButtonTeam_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonTeam.CheckedChanged
        If RadioButtonTeam.Checked = True Then
            ComboBox1.Enabled = True
            ListBoxMitarbeiter.Enabled = False
            If RadioButtonDienstplan.Checked Then
                RadioButtonWoche.Visible = True
            End If
        Else
            ComboBox1.Enabled = False
            ListBoxMitarbeiter.Enabled = True
            If RadioButtonDienstplan.Checked Then
                RadioButtonMonat.Checked = True
                RadioButtonWoche.Visible = False
            End If
        End If

    End Sub

    Private Sub FrmDruck_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles Me.Scroll

    End Sub

    ''' <summary>
    ''' Shown runs after Load, so this snapshot overwrites the field initializers. It is the state
    ''' every restore puts back.
    ''' </summary>
    Private Sub FrmDruck_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        merkMonat = prg.monat
        merkAnzeigemitarbeiter = My.Settings.AnzeigeMitarbeiter
        merkMitarbeiterwahl = maSel
        merkJahr = prg.jahr
        merkAnzeige = prg.Anzeige
        merkTeam = teamSel

        'Teams auflisten
        ComboBox1.Items.Clear()
        For Each tems As ClassTeam In teams.Values
            ComboBox1.Items.Add(tems.name)
        Next

        If teams.Count > 0 Then
            ComboBox1.SelectedIndex = 0
        End If

        'Mitarbeiter auflisten
        ListBoxMitarbeiter.Items.Clear()
        For Each MITARBEI As Class_Mitglieder In ma.Values
            ListBoxMitarbeiter.Items.Add(MITARBEI.name)
        Next

        If Not IsNothing(maSel) Then
            ListBoxMitarbeiter.SelectedItem = maSel.name
        End If

        If My.Settings.AnzeigeMitarbeiter = True Then
            RadioButtonMitarbeiter.Checked = True
        Else
            RadioButtonTeam.Checked = True
        End If
    End Sub

    Private Sub CheckBoxDatum_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxDatum.CheckedChanged

        ' Stores the tick state in My.Settings.DruckDatum. Load sets the box from this setting.
        If CheckBoxDatum.Checked Then
            My.Settings.DruckDatum = True
        Else
            My.Settings.DruckDatum = False
        End If

    End Sub

    ''' <summary>
    ''' Prints the legend on a single page. The Dienstplan offset, scale and position corrections
    ''' are applied the same way outside preview.
    ''' </summary>
    Private Sub PrintDocumentLegende_PrintPage_1(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocumentLegende.PrintPage
        e.Graphics.ResetTransform()
        'Druckjustierung auf drucken umschalten, damit sie nicht im Vorschaufenster erscheinen
        If prg.druckVorschau = False Then
            Try
                Dim hdc As IntPtr = e.Graphics.GetHdc()
                Dim iPhysicalOffsetX As Integer = GetDeviceCaps(hdc, 112)   '112 repräsentiert PHYSICALOFFSETX
                Dim iPhysicalOffsetY As Integer = GetDeviceCaps(hdc, 113)   '113 repräsentiert PHYSICALOFFSETY
                e.Graphics.ReleaseHdc(hdc)
                e.Graphics.TranslateTransform(-iPhysicalOffsetX / (e.Graphics.DpiX / 25.4), -iPhysicalOffsetY / (e.Graphics.DpiY / 25.4))
            Catch ex As Exception
                sf.fehlerLog("getdc - " & ex.Message)
            End Try
            'Drucken mit anderer Skalierung.
            If Not My.Settings.DruckProzentX = 100 Or Not My.Settings.DruckProzentY = 100 Then
                e.Graphics.ScaleTransform(My.Settings.DruckProzentX / 100, My.Settings.DruckProzentY / 100)
            End If
            'Druckposition justieren
            If My.Settings.DruckJustierungX <> 0 Or My.Settings.DruckJustierungY <> 0 Then
                e.Graphics.TranslateTransform(My.Settings.DruckJustierungX, My.Settings.DruckJustierungY)
            End If
        End If
        ' drucken stays set after this page. The button handlers clear it after the run.
        drucken = True
        ' Unlike the other handlers, this uses the Legende document's own page height. A height of
        ' 1169 gives 299.
        druck_höhe = CInt(PrintDocumentLegende.DefaultPageSettings.Bounds.Height * 0.256)
        PrintDocumentLegende.DefaultPageSettings.Landscape = False
        anzeige.paintLegende(e.Graphics, 1)
        e.HasMorePages = False

    End Sub
    ''' <summary>
    ''' Month mode limits Von to 1–12 and Bis to at most 12. Lowering Maximum below the current
    ''' value pulls the value down to 12.
    ''' </summary>
    Private Sub RadioButtonMonat_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonMonat.CheckedChanged
        If RadioButtonMonat.Checked Then
            NumericUpDownVon.Minimum = 1
            NumericUpDownVon.Maximum = 12
            NumericUpDownBis.Maximum = 12
        Else
            ' In week mode the maximum is the calendar week of 31 December in prg.jahr. If that is
            ' below 2, meaning the date already falls in week 1, the week of 24 December is used
            ' instead.
            NumericUpDownVon.Maximum = ClassSFTool.GetCalendarWeek(New Date(prg.jahr, 12, 31)).Week
            NumericUpDownBis.Maximum = ClassSFTool.GetCalendarWeek(New Date(prg.jahr, 12, 31)).Week
            If NumericUpDownVon.Maximum < 2 Then
                NumericUpDownVon.Maximum = ClassSFTool.GetCalendarWeek(New Date(prg.jahr, 12, 24)).Week
            End If
            If NumericUpDownBis.Maximum < 2 Then
                NumericUpDownBis.Maximum = ClassSFTool.GetCalendarWeek(New Date(prg.jahr, 12, 24)).Week
            End If
            ' Today's week within prg.jahr, with the day capped at the month length. If prg.jahr
            ' is not a leap year, 29 February becomes 28 February.
            Dim heuteWoche As Decimal = ClassSFTool.GetCalendarWeek(New Date(prg.jahr, Today.Month, Math.Min(Today.Day, Date.DaysInMonth(prg.jahr, Today.Month)))).Week
            ' Both values jump to today's week, capped at the maximum. For example, week 53 with a
            ' maximum of 52 becomes 52.
            NumericUpDownBis.Value = Math.Min(heuteWoche, NumericUpDownBis.Maximum)
            NumericUpDownVon.Value = Math.Min(heuteWoche, NumericUpDownVon.Maximum)
        End If
    End Sub

    Private Sub RadioButtonWoche_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonWoche.CheckedChanged
    End Sub
End Class
