' Handles the main form's menu, toolbar and selection events: help, the tutorial video, web pages,
' updates, the FormBestellen and FormInfo dialogs, a quick print, monthly time-slot autofill and
' clearing for the selected employee, and image and CSV export. Toolbar buttons mostly forward to
' a menu item through PerformClick, so each action's logic lives in one handler. Most handlers
' change state on prg, maSel or My.Settings and then call ClassAnzeige.refresh or
' PictureBox1.Refresh so the view redraws. Selection handlers keep parallel list boxes and combo
' boxes in step and tell prg.setTeamMitarbeiterButtons which button set applies, guarding with
' Focused so changes made by code are ignored. The time slots zeiten(day, month, k) are treated as
' four from/to pairs in k = 1 to 8, with further values kept at 13, 14, 19 and 20.
Imports System.Drawing.Drawing2D
Imports System.IO
Imports System.Drawing.Printing
Imports System.Text

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form


    Private Sub ToolStripMenuItemHilfeAnzeigen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemHilfeAnzeigen.Click
        'Hilfe aufrufen
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
    End Sub

    ''' <summary>
    ''' Looks for the video in two places before offering a download: first next to the executable,
    ''' then in a per-version folder under the common application data directory.
    ''' </summary>
    Private Sub ToolStripMenuItemLernvideo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemLernvideo.Click
        'WMV 
        If IO.File.Exists(My.Application.Info.DirectoryPath & "\" & My.Settings.Programmname & ".wmv") Then
            ' A file that exists but cannot be launched, for example because no player is
            ' associated, is ignored without a message.
            Try
                Process.Start(My.Application.Info.DirectoryPath & "\" & My.Settings.Programmname & ".wmv")
            Catch
            End Try
        Else
            ' The folder name is the program name plus the version text before its first dot, so a
            ' Programmversion of "3.1" gives Programmname & "3".
            Dim filePath As String = System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\ExampleSoft\" & My.Settings.Programmname & Microsoft.VisualBasic.Left(My.Settings.Programmversion, InStr(My.Settings.Programmversion, ".") - 1) & "\" & My.Settings.Programmname & ".wmv"
            If IO.File.Exists(filePath) Then
                Try
                    Process.Start(filePath)
                Catch
                End Try
            ElseIf MessageBox.Show("Das Video muss erst vom Internet geladen werden. Das kann mehrere Minuten dauern. Wollen Sie dies?", "Lernvideo laden", System.Windows.Forms.MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                Try
                    ' Shows the download progress UI, waits up to 500 ms for a connection,
                    ' overwrites an existing file, and throws if the user cancels, so a cancelled
                    ' download ends in the Catch below like any other failure.
                    My.Computer.Network.DownloadFile("http://www.examplesoft.example/download/Cast/" & My.Settings.Programmname & ".wmv", filePath, "", "", True, 500, True, FileIO.UICancelOption.ThrowException)
                    Process.Start(filePath)
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Fehler beim Download")
                    ' A cancelled or broken download can leave a partial file; deleting it keeps
                    ' the File.Exists check above from launching an incomplete video on the next
                    ' click.
                    If IO.File.Exists(filePath) Then
                        IO.File.Delete(filePath)
                    End If
                End Try
            End If
        End If
    End Sub

    Private Sub ToolStripMenuItemHomepage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemHomepage.Click
        'Homepage aufrufen
        Try
            Process.Start("http://www.examplesoft.example")
        Catch
        End Try
    End Sub

    Private Sub ToolStripMenuItemSupport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemSupport.Click
        'Supportseite aufrufen
        Try
            Process.Start("http://www.examplesoft.example/support/dienstplan.aspx")
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' When prg.GetUpdate returns True the FormUpdate dialog handles the update; otherwise a web
    ''' page is opened with the product name and current version passed in the query string.
    ''' </summary>
    Private Sub ToolStripMenuItemUpdates_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemUpdates.Click
        'Update prüfen und installieren
        If prg.GetUpdate() Then
            Dim F As New FormUpdate
            F.ShowDialog()
        Else
            Try
                Process.Start("http://www.examplesoft.example/steuerung.aspx?seite=update&programm=" & My.Application.Info.ProductName & "&version=" & My.Settings.Programmversion)
            Catch
            End Try
        End If
    End Sub

    Private Sub ToolStripMenuItemBestellen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemBestellen.Click
        'Lizenzeinstellungen
        FormBestellen.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItemFreischalten_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemFreischalten.Click
        'Lizenzeinstellungen
        FormBestellen.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItemInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemInfo.Click
        'Info ausgeben
        FormInfo.ShowDialog()
    End Sub

    Private Sub ToolStripButtonNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonNeu.Click
        'Button Neue Datei implementieren
        ToolStripMenuItemNeu.PerformClick()
    End Sub

    Private Sub ToolStripButtonÖffnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonÖffnen.Click
        'Datei öffnen
        ToolStripMenuItemÖffnen.PerformClick()
    End Sub

    Private Sub ToolStripButtonSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonSpeichern.Click
        'Datei speichern
        ToolStripMenuItemSpeichern.PerformClick()
    End Sub

    Private Sub ToolStripButtonDrucken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonDrucken.Click
        'Button Drucken implementieren
        ToolStripMenuItemDrucken.PerformClick()
    End Sub

    ''' <summary>
    ''' Prints straight to PrintDocumentSchnelldruck without a dialog, and only when ma has entries.
    ''' </summary>
    Private Sub ToolStripButtonSchnelldruck_Click(sender As Object, e As EventArgs) Handles ToolStripButtonSchnelldruck.Click
        'Schnelldruck
        If ma.Count > 0 Then

            ' DefaultPageSettings persists between prints, so the orientation is reset to
            ' landscape each time before the single portrait case is applied.
            PrintDocumentSchnelldruck.DefaultPageSettings.Landscape = True
            ' Portrait is used only when the Dienstplan view is shown and prg.ausdruckDrehung is
            ' exactly "hochformat"; every other view or value prints in landscape.
            If prg.Anzeige = ClassProgramm.MyAnzeige.Dienstplan And prg.ausdruckDrehung = "hochformat" Then
                PrintDocumentSchnelldruck.DefaultPageSettings.Landscape = False
            End If

            PrintDocumentSchnelldruck.Print()
        End If
    End Sub

    Private Sub ToolStripButtonHilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonHilfe.Click
        ToolStripMenuItemHilfeAnzeigen.PerformClick()
    End Sub

    Private Sub ToolStripButtonMitarbeiter_Click(sender As Object, e As EventArgs) Handles ToolStripButtonMitarbeiter.Click
        'Button Mitarbeiter
        ToolStripMenuItemMitarbeiter.PerformClick()
    End Sub

    Private Sub ToolStripButtonOptionen_Click(sender As Object, e As EventArgs) Handles ToolStripButtonOptionen.Click
        'Button Optionen
        ToolStripMenuItemOptionen.PerformClick()
    End Sub

    ''' <summary>
    ''' notizen_an keeps a second click from calling Show again; it is set to True even when the
    ''' form was already open.
    ''' </summary>
    Private Sub ToolStripButtonNotizen_Click(sender As Object, e As EventArgs) Handles ToolStripButtonNotizen.Click
        'Button Notizen
        If Not notizen_an Then FrmNotizen.Show()
        notizen_an = True
    End Sub

    Private Sub ToolStripButtonSicherheit_Click(sender As Object, e As EventArgs) Handles ToolStripButtonSicherheit.Click
        'Button Sicherheit
        ToolStripMenuItemSicherheit.PerformClick()
    End Sub

    Private Sub ToolStripButtonBestellen_Click(sender As Object, e As EventArgs) Handles ToolStripButtonBestellen.Click
        'Button Bestellen
        ToolStripMenuItemBestellen.PerformClick()
    End Sub

    ''' <summary>
    ''' setze_termin changes the plan data; Refresh redraws PictureBox1 at once instead of waiting
    ''' for the next paint.
    ''' </summary>
    Private Sub MenuItemUrlaubHalb_Click(sender As Object, e As EventArgs) Handles MenuItemUrlaubHalb.Click
        'Termin
        setze_termin("UrlaubHalb")
        PictureBox1.Refresh()
    End Sub


    ''' <summary>
    ''' The dialog is modal, so the redraw runs only after FormAutomatik has closed and any
    ''' generated shifts are in place.
    ''' </summary>
    Private Sub MenuItemSchichtautomatik_Click(sender As Object, e As EventArgs) Handles MenuItemSchichtautomatik.Click
        FormAutomatik.ShowDialog()
        PictureBox1.Refresh()
    End Sub


    Private Sub ListBoxMitarbeiter_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBoxMitarbeiter.SelectedIndexChanged
        ' SelectedIndexChanged also fires when code sets the index, as the Zeitkonten and
        ' Statistik handlers below do; the Focused check limits this to a user's own selection.
        If ListBoxMitarbeiter.Focused Then
            prg.setTeamMitarbeiterButtons(True)
            My.Settings.DienstplanTeamGewählt = RadioButtonTeam.Checked
        End If
    End Sub

    Private Sub RadioButtonTeam_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonTeam.CheckedChanged
        If RadioButtonTeam.Focused Then
            My.Settings.DienstplanTeamGewählt = RadioButtonTeam.Checked
            prg.setTeamMitarbeiterButtons(False)
        End If
    End Sub

    Private Sub RadioButtonMitarbeiter_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonMitarbeiter.CheckedChanged
        If RadioButtonMitarbeiter.Focused Then
            ' Both radio handlers store RadioButtonTeam.Checked, so the setting always means "team
            ' selected", and here it is False once the employee button is checked.
            My.Settings.DienstplanTeamGewählt = RadioButtonTeam.Checked
            prg.setTeamMitarbeiterButtons(True)
        End If
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Clicking the picture moves keyboard focus to Panel1, away from whichever list or button
        ' held it, so the Focused guards in these handlers no longer see that control as active.
        Panel1.Focus()
    End Sub

    Private Sub ListBoxMitarbeiterZeitkonten_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBoxMitarbeiterZeitkonten.SelectedIndexChanged
        If ListBoxMitarbeiterZeitkonten.Focused Then
            ' Mirrors the selection into ListBoxMitarbeiter; that list is not focused, so its own
            ' handler skips its settings write and only this handler updates the buttons.
            ListBoxMitarbeiter.SelectedIndex = ListBoxMitarbeiterZeitkonten.SelectedIndex
            prg.setTeamMitarbeiterButtons(True)
        End If
    End Sub

    Private Sub ListBoxStatistikMitarbeiter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBoxStatistikMitarbeiter.SelectedIndexChanged
        If ListBoxStatistikMitarbeiter.Focused Then
            ListBoxMitarbeiter.SelectedIndex = ListBoxStatistikMitarbeiter.SelectedIndex
            prg.setTeamMitarbeiterButtons(True)
        End If
    End Sub

    Private Sub ComboBoxStatistikTeam_MouseClick(sender As Object, e As MouseEventArgs) Handles ComboBoxStatistikTeam.MouseClick
        ' Only reacts when the combo box has items, so clicking an empty list does not switch the
        ' buttons to the team set.
        If ComboBoxStatistikTeam.Items.Count > 0 Then
            prg.setTeamMitarbeiterButtons(False)
        End If
    End Sub

    ''' <summary>
    ''' No Focused guard here, so any index change, including one made by code, is copied to
    ''' ComboBoxTeamwahl and switches the buttons to the team set.
    ''' </summary>
    Private Sub ComboBoxStatistikTeam_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxStatistikTeam.SelectedIndexChanged
        ComboBoxTeamwahl.SelectedIndex = ComboBoxStatistikTeam.SelectedIndex
        prg.setTeamMitarbeiterButtons(False)
    End Sub

    Private Sub RadioButtonStatistikTeam_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonStatistikTeam.CheckedChanged
        If RadioButtonStatistikTeam.Focused Then
            prg.setTeamMitarbeiterButtons(False)
        End If
    End Sub

    Private Sub RadioButtonStatistikMitarbeiter_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonStatistikMitarbeiter.CheckedChanged
        If RadioButtonStatistikMitarbeiter.Focused Then
            prg.setTeamMitarbeiterButtons(True)
        End If
    End Sub

    ''' <summary>
    ''' Fills empty days of the shown month for maSel from either the shift box assigned to the day
    ''' or the employee's weekday template; days that already have a start or end in the first pair
    ''' are left alone.
    ''' </summary>
    Private Sub ButtonAutofillZeitkonto_Click(sender As Object, e As EventArgs) Handles ButtonAutofillZeitkonto.Click
        'Automatische Eintragung
        If Not IsNothing(maSel) Then
            If MessageBox.Show("Sollen alle Zeilen des Monats nach den Mitarbeiterarbeitszeiten und Schichteintragungen automatisch gefüllt werden?", "Automatische Zeiteintragung", System.Windows.Forms.MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                Dim jahr As Integer = prg.jahr
                Dim monat As Integer = prg.monat
                ' The plan year starts at prg.monatStart, so earlier months belong to the next
                ' calendar year: with monatStart 9, month 2 of plan year N is looked up in year N
                ' + 1.
                If monat < prg.monatStart Then jahr += 1
                For i = 1 To DateTime.DaysInMonth(jahr, monat)

                    ' A day counts as empty only when both the first from and to slots are zero,
                    ' so a day with only later pairs filled is also skipped.
                    If maSel.zeiten(i, monat, 1).TotalMinutes = 0 And maSel.zeiten(i, monat, 2).TotalMinutes = 0 Then

                        ' Entries whose tag text starts with "Schicht" or "Sonstig" take their
                        ' four time pairs from the box entry with that key.
                        If Microsoft.VisualBasic.Left(maSel.tag(i, monat), 7) = "Schicht" Or Microsoft.VisualBasic.Left(maSel.tag(i, monat), 7) = "Sonstig" Then
                            maSel.zeiten(i, monat, 1) = box(maSel.tag(i, monat)).Arbeitszeit1
                            maSel.zeiten(i, monat, 2) = box(maSel.tag(i, monat)).Arbeitszeit2
                            ' An end of zero with a start set means the shift runs to midnight, so
                            ' the end becomes 24:00; a 22:00 start then counts 1440 - 1320 = 120
                            ' minutes rather than a negative span.
                            If maSel.zeiten(i, monat, 1).TotalMinutes > 0 And maSel.zeiten(i, monat, 2).TotalMinutes = 0 Then maSel.zeiten(i, monat, 2) = New TimeSpan(24, 0, 0)
                            maSel.zeiten(i, monat, 3) = box(maSel.tag(i, monat)).Arbeitszeit3
                            maSel.zeiten(i, monat, 4) = box(maSel.tag(i, monat)).Arbeitszeit4
                            If maSel.zeiten(i, monat, 3).TotalMinutes > 0 And maSel.zeiten(i, monat, 4).TotalMinutes = 0 Then maSel.zeiten(i, monat, 4) = New TimeSpan(24, 0, 0)
                            maSel.zeiten(i, monat, 5) = box(maSel.tag(i, monat)).Arbeitszeit5
                            maSel.zeiten(i, monat, 6) = box(maSel.tag(i, monat)).Arbeitszeit6
                            If maSel.zeiten(i, monat, 5).TotalMinutes > 0 And maSel.zeiten(i, monat, 6).TotalMinutes = 0 Then maSel.zeiten(i, monat, 6) = New TimeSpan(24, 0, 0)
                            maSel.zeiten(i, monat, 7) = box(maSel.tag(i, monat)).Arbeitszeit7
                            maSel.zeiten(i, monat, 8) = box(maSel.tag(i, monat)).Arbeitszeit8
                            If maSel.zeiten(i, monat, 7).TotalMinutes > 0 And maSel.zeiten(i, monat, 8).TotalMinutes = 0 Then maSel.zeiten(i, prg.monat, 8) = New TimeSpan(24, 0, 0)

                        ElseIf Microsoft.VisualBasic.Left(maSel.tag(i, monat), 7) = "" And (Not prg.IsFeiertag(jahr, monat, i) Or maSel.arbeitstage(8)) Then

                            ' Weekday with Monday as first day gives 1 for Monday to 7 for Sunday,
                            ' which indexes both arbeitstage and the template row zeiten(0, wotag,
                            ' k).
                            Dim wotag As Integer = Weekday(New DateTime(jahr, monat, i), FirstDayOfWeek.Monday)
                            If maSel.arbeitstage(wotag) Then
                                maSel.zeiten(i, monat, 1) = maSel.zeiten(0, wotag, 1)
                                maSel.zeiten(i, monat, 2) = maSel.zeiten(0, wotag, 2)
                                maSel.zeiten(i, monat, 3) = maSel.zeiten(0, wotag, 3)
                                maSel.zeiten(i, monat, 4) = maSel.zeiten(0, wotag, 4)
                                maSel.zeiten(i, monat, 5) = maSel.zeiten(0, wotag, 5)
                                maSel.zeiten(i, monat, 6) = maSel.zeiten(0, wotag, 6)
                                maSel.zeiten(i, monat, 7) = maSel.zeiten(0, wotag, 7)
                                maSel.zeiten(i, monat, 8) = maSel.zeiten(0, wotag, 8)
                            End If
                        End If
                    End If
                Next
            End If
        End If
        ' Runs even if no employee was selected or the user answered No, so the view is redrawn in
        ' every case.
        ClassAnzeige.refresh()
    End Sub

  
    Private Sub ToolStripButtonLernvideo_Click(sender As Object, e As EventArgs) Handles ToolStripButtonLernvideo.Click
        ToolStripMenuItemLernvideo.PerformClick()
    End Sub


    Private Sub PictureBoxTabPageLinks1_Click(sender As Object, e As EventArgs) Handles PictureBoxTabPageLinks1.Click

    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint

    End Sub


    Private Sub PictureBoxTabPageLinks6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxTabPageLinks6.Click
        tab.selectButtonLinks(5)
    End Sub

    Private Sub PictureBoxTabPageLinks6_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBoxTabPageLinks6.Paint
        tab.TabButtonLinksPaint(e.Graphics, e.ClipRectangle.Size, 5)
    End Sub


    ''' <summary>
    ''' Clears the eight from/to slots and slots 19 and 20 for every day of the shown month; slots
    ''' 13 and 14 are kept.
    ''' </summary>
    Private Sub ButtonZeitenLöschen_Click(sender As Object, e As EventArgs) Handles ButtonZeitenLöschen.Click
        If Not IsNothing(maSel) Then
            If MessageBox.Show("Sollen alle Zeiteinträge des Monats gelöscht werden?", "Löschen aller Zeitangaben des Monats", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                Dim jahr As Integer = prg.jahr
                Dim monat As Integer = prg.monat
                ' Same plan-year rule as in the autofill: months before prg.monatStart use the
                ' following calendar year, which matters for February's day count.
                If monat < prg.monatStart Then jahr += 1
                Dim tage As Integer = DateTime.DaysInMonth(jahr, monat)
                For tag As Integer = 1 To tage
                    maSel.zeiten(tag, monat, 1) = New TimeSpan(0, 0, 0)
                    maSel.zeiten(tag, monat, 2) = New TimeSpan(0, 0, 0)
                    maSel.zeiten(tag, monat, 3) = New TimeSpan(0, 0, 0)
                    maSel.zeiten(tag, monat, 4) = New TimeSpan(0, 0, 0)
                    maSel.zeiten(tag, monat, 5) = New TimeSpan(0, 0, 0)
                    maSel.zeiten(tag, monat, 6) = New TimeSpan(0, 0, 0)
                    maSel.zeiten(tag, monat, 7) = New TimeSpan(0, 0, 0)
                    maSel.zeiten(tag, monat, 8) = New TimeSpan(0, 0, 0)
                    maSel.zeiten(tag, monat, 19) = New TimeSpan(0, 0, 0)
                    maSel.zeiten(tag, monat, 20) = New TimeSpan(0, 0, 0)
                Next
            End If
        End If
        ClassAnzeige.refresh()
    End Sub


    ''' <summary>
    ''' Renders the current view into a 150 dpi bitmap and saves it as JPEG or BMP; the page height
    ''' depends on which view is shown.
    ''' </summary>
    Private Sub ExportAlsBilddateiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportAlsBilddateiToolStripMenuItem.Click
        Try
            Dim breit As Integer = seite.breite
            Dim hoch As Integer
            If prg.Anzeige = ClassProgramm.MyAnzeige.Dienstplan Then
                If My.Settings.AnzeigeMitarbeiter Then
                    hoch = 200
                Else
                    ' In the Dienstplan view without the employee display, the height grows with
                    ' the number of rows: seite.randoben plus 100 plus h_termin for each entry in
                    ' malist.
                    hoch = seite.randoben + 100 + h_termin * malist.Count
                End If
            ElseIf prg.Anzeige = ClassProgramm.MyAnzeige.Schichtplan Then
                hoch = 420
            Else
                hoch = 210
            End If
            Dim DPI_DST As Integer = 150
            ' A throwaway bitmap is created only to read the resolution its Graphics reports,
            ' which is used to convert from that resolution to the fixed 150 dpi target.
            Dim bmp_schirm As New Bitmap(100, 100, Imaging.PixelFormat.Format24bppRgb)
            Dim g_schirm As Graphics = System.Drawing.Graphics.FromImage(bmp_schirm)
            Dim DPI_x As Integer = g_schirm.DpiX
            Dim DPI_y As Integer = g_schirm.DpiY
            g_schirm.Dispose()
            bmp_schirm.Dispose()

            Me.Cursor = Cursors.WaitCursor
            ' The DPI factors cancel, so each side is the sf.MMinZoll result times 150 pixels;
            ' with a reported DPI of 96 the width is value × 96 × 1.5625.
            Dim bmp_ziel As New Bitmap(sf.MMinZoll(breit) * DPI_x * (DPI_DST / DPI_x), sf.MMinZoll(hoch) * DPI_y * (DPI_DST / DPI_y), Imaging.PixelFormat.Format24bppRgb)
            Dim g_Ziel As Graphics = System.Drawing.Graphics.FromImage(bmp_ziel)
            Try
                g_Ziel.Clear(Color.White)
                ' With millimetre page units the Graphics converts using the bitmap's own
                ' resolution; the ScaleTransform below then enlarges the drawing by 150 / DPI so
                ' it fills the larger bitmap.
                g_Ziel.PageUnit = GraphicsUnit.Millimeter
                g_Ziel.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAliasGridFit
                g_Ziel.SmoothingMode = SmoothingMode.HighQuality
                ' For a reported DPI of 96 both scale factors are 150 / 96 = 1.5625, because VB's
                ' / operator divides in floating point.
                g_Ziel.ScaleTransform(DPI_DST / DPI_x, DPI_DST / DPI_y)
                SaveFileDialog1.InitialDirectory = sf.PfadEigeneDateien
                SaveFileDialog1.Filter = "JPEG-Bilddatei (*.jpg)|*.jpg|Bitmap-Bilddatei (*.bmp)|*.bmp"
                SaveFileDialog1.FilterIndex = 1
                SaveFileDialog1.RestoreDirectory = True
                SaveFileDialog1.FileName = "DravaRa"
                SaveFileDialog1.DefaultExt = "*.jpg"
                ' The bitmap is allocated before the dialog opens; if the user cancels, the
                ' Finally block still disposes it.
                If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK And SaveFileDialog1.FileName > "" Then
                    ' Only the last three characters are compared, lower-cased, so "Plan.JPG" is
                    ' saved as JPEG; a name with any other ending is not written at all.
                    Dim ext As String = LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 3))
                    If ext = "jpg" Or ext = "bmp" Then
                        ' Drawing happens only after a valid file name is chosen, so a cancelled
                        ' dialog costs no rendering.
                        anzeige.paint(g_Ziel, 1)
                        If ext = "jpg" Then
                            bmp_ziel.Save(SaveFileDialog1.FileName, Imaging.ImageFormat.Jpeg)
                        ElseIf ext = "bmp" Then
                            bmp_ziel.Save(SaveFileDialog1.FileName, Imaging.ImageFormat.Bmp)
                        End If
                    End If
                End If
            Finally
                ' The Finally restores the cursor and frees the Graphics and bitmap; the outer
                ' Catch restores the cursor again for errors raised before this Try was entered.
                Me.Cursor = Cursors.Default
                g_Ziel.Dispose()
                bmp_ziel.Dispose()
            End Try
        Catch f As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show("Fehler beim Bildexport: " & f.Message)
        End Try
    End Sub

    Private Sub MenuItemBemerkung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemBemerkung.Click
        setze_termin("Bemerkung")
        PictureBox1.Refresh()
    End Sub

    ''' <summary>
    ''' When the footer text box loses focus its text is also stored in prg.legende, in addition to
    ''' prg.fußzeile set on every keystroke below.
    ''' </summary>
    Private Sub TextBoxLegende_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextFußzeile.LostFocus
        prg.legende = TextFußzeile.Text
        ClassAnzeige.refresh()
    End Sub

    ''' <summary>
    ''' Stores the footer and redraws on every keystroke, so the preview follows typing.
    ''' </summary>
    Private Sub TextFußzeile_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextFußzeile.TextChanged
        prg.fußzeile = TextFußzeile.Text
        ClassAnzeige.refresh()
    End Sub


    ''' <summary>
    ''' Writes one row per employee and calendar day of the plan year, covering every employee in ma
    ''' and months 1 to 12, with the header line listing the 18 columns in row order.
    ''' </summary>
    Private Sub ExportAlsExcelCSVToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportAlsExcelCSVToolStripMenuItem.Click
        SaveFileDialog1.InitialDirectory = My.Settings.Verzeichnis
        SaveFileDialog1.Filter = "Excel (*.csv)|*.csv"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.RestoreDirectory = True
        ' Drops the last six characters of the selected file name, so "Plan.sfdpl" is offered as
        ' "Plan".
        SaveFileDialog1.FileName = Microsoft.VisualBasic.Left(prg.dateiSelect, Len(prg.dateiSelect) - 6)
        SaveFileDialog1.DefaultExt = "*.csv"
        Dim str As String = "Name;Datum;Wochentag;Eintrag;Bemerkung;Zeit von;Zeit bis;Zeit von;Zeit bis;Zeit von;Zeit bis;Zeit von;Zeit bis;Arbeitszeit;Ueberzeitaufbau;Ueberzeitabbau;AusgleichZuwachs;AusgleichAbzug" & vbCrLf
        If SaveFileDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Try
                For Each maa In ma.Values
                    For monat = 1 To 12
                        Dim jahr As Integer = prg.jahr
                        ' Months before prg.monatStart belong to the next calendar year, so a plan
                        ' starting in month 9 writes January to August with year N + 1, while rows
                        ' still run from month 1 upward.
                        If monat < prg.monatStart Then jahr += 1
                        For tag As Integer = 1 To 31
                            ' Looping to 31 and skipping days past the month's length keeps
                            ' invalid dates such as 30.2 out of the file.
                            If DateTime.DaysInMonth(jahr, monat) >= tag Then
                                Dim strT As String = CsvFeld(maa.name)
                                ' The date is written without leading zeros, for example 5.3.N.
                                strT += ";" & tag & "." & monat & "." & jahr
                                strT += ";" & prg.getWochentag(jahr, monat, tag)
                                If maa.tag(tag, monat) <> "" Then
                                    strT += ";" & box(maa.tag(tag, monat)).Bezeichnung
                                Else
                                    strT += ";"
                                End If
                                ' Only the name and the remark pass through CsvFeld; the other
                                ' fields are written as they are.
                                strT += ";" & CsvFeld(maa.tag(tag, monat, 3))
                                Dim dif As Integer
                                Dim tzeitX As String
                                Dim mint As Integer
                                For i = 1 To 8
                                    ' Hours and Minutes are the time-of-day components, so an end
                                    ' slot of 24:00 is written as "00:00" while the totals below
                                    ' still use the full TotalMinutes.
                                    tzeitX = maa.zeiten(tag, monat, i).Hours.ToString("00") & ":" & maa.zeiten(tag, monat, i).Minutes.ToString("00")
                                    strT += ";" & tzeitX
                                Next
                                ' Working time is the sum of end minus start over the four pairs,
                                ' using TotalMinutes so a 24:00 end counts as 1440.
                                dif = maa.zeiten(tag, monat, 2).TotalMinutes - maa.zeiten(tag, monat, 1).TotalMinutes
                                dif += maa.zeiten(tag, monat, 4).TotalMinutes - maa.zeiten(tag, monat, 3).TotalMinutes
                                dif += maa.zeiten(tag, monat, 6).TotalMinutes - maa.zeiten(tag, monat, 5).TotalMinutes
                                dif += maa.zeiten(tag, monat, 8).TotalMinutes - maa.zeiten(tag, monat, 7).TotalMinutes
                                mint = dif \ 60
                                ' dif is split with integer division: 450 minutes gives mint = 7
                                ' and 450 - 420 = 30, written as "07:30".
                                strT += ";" & mint.ToString("00") & ":" & CType(dif - mint * 60, Integer).ToString("00")
                                For i = 13 To 14
                                    tzeitX = maa.zeiten(tag, monat, i).Hours.ToString("00") & ":" & maa.zeiten(tag, monat, i).Minutes.ToString("00")
                                    strT += ";" & tzeitX
                                Next
                                For i = 19 To 20
                                    tzeitX = maa.zeiten(tag, monat, i).Hours.ToString("00") & ":" & maa.zeiten(tag, monat, i).Minutes.ToString("00")
                                    strT += ";" & tzeitX
                                Next
                                str += strT & vbCrLf
                            End If
                        Next
                    Next
                Next
                ' The whole file is built in memory first and written in one step with the
                ' system's default ANSI code page; the Using block closes the file even if writing
                ' fails.
                Using sw As New IO.StreamWriter(SaveFileDialog1.FileName, False, Encoding.Default)
                    sw.WriteLine(str)
                End Using
            Catch ex As Exception
                ' Any error while building or writing the rows is shown through sf.MSG, and no
                ' partial-export message is given beyond that.
                sf.MSG("Fehler beim Export", ex.Message, ClassSFTool.MyMessageBox.Ok)
            End Try
        End If
    End Sub


    ' A field with a semicolon, quote or line break is quoted, with its quotes doubled, so the
    ' columns stay in line.
    Private Function CsvFeld(ByVal wert As String) As String
        ' A missing value becomes an empty field rather than raising an error in IndexOfAny.
        If wert Is Nothing Then Return ""
        If wert.IndexOfAny(New Char() {";"c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then
            ' For example a"b;c becomes "a""b;c", so the semicolon stays inside one column.
            Return """" & wert.Replace("""", """""") & """"
        End If
        Return wert
    End Function

    Private Sub MailSendenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MailSendenToolStripMenuItem.Click
        ' Goes through the print toolbar button, which in turn clicks the print menu item.
        ToolStripButtonDrucken.PerformClick()
    End Sub

    Private Sub VorjahresdatenÜbernehmenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VorjahresdatenÜbernehmenToolStripMenuItem.Click
        ' The explanation is shown before the file dialog, so the user sees which values are taken
        ' over even if they then cancel.
        sf.MSG("Datenübernahme", "Wählen Sie die *.sfdpl vom Vorjahr aus. Damit werden Resturlaub, Restzeiten, Restüberzeiten und die Punkte der einzelnen Mitarbeiter von der ausgewählten Datei übernommen. Für ein neues Jahr müssen Sie aber zuerst mit Neu eine neue Datei anlegen.", ClassSFTool.MyMessageBox.Ok)
        OpenFileDialog1.InitialDirectory = My.Settings.Verzeichnis
        OpenFileDialog1.Filter = "DravaVik|*.sfdpl;*.dpl|DravaVik V 1 -2 (*.dpl)|*.dpl"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.RestoreDirectory = True
        OpenFileDialog1.DefaultExt = "*.sfdpl"
        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' Only runs when the user confirms the dialog; the chosen path is passed unchanged to
            ' daten_vomVorjahrübernehmen.
            daten_vomVorjahrübernehmen(OpenFileDialog1.FileName)
        End If
    End Sub

    Private Sub PictureBoxHilfeZeitkonten_Click(sender As Object, e As EventArgs) Handles PictureBoxHilfeZeitkonten.Click
        ' Opens the help file at the keyword index entry for this topic instead of the start page.
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.KeywordIndex, "Zeitkonten")
    End Sub

    Private Sub PictureBoxHilfeDienstplan_Click(sender As Object, e As EventArgs) Handles PictureBoxHilfeDienstplan.Click
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.KeywordIndex, "Dienstplan")
    End Sub
End Class
