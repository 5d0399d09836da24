' Handles the main form's menus, toolbar buttons and side controls. It opens help, web and dialog
' windows, forwards toolbar clicks to the matching menu items, and keeps the team/employee
' selection in step through prg.setTeamMitarbeiterButtons and My.Settings. It fills or clears the
' selected employee's time slots for the current month, and it exports the current view as an
' image, as a mail attachment or as a CSV of all members. All of this shares the state in prg
' (jahr, monat, monatStart, Anzeige) and the collections ma, maSel and box. Each handler that
' edits time data ends with ClassAnzeige.refresh() so the display shows the change.
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form


    Private Sub ToolStripMenuItemLernvideo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemLernvideo.Click
        ' The video is first looked for next to the executable. If it is not there, the code falls
        ' back to a per-version folder under the common application data directory, and only then
        ' offers to download it.
        If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\" & My.Settings.Programmname & ".wmv") Then
            Try
                ' Any failure to start the associated player is swallowed, so the click simply
                ' does nothing.
                Process.Start(My.Application.Info.DirectoryPath & "\" & My.Settings.Programmname & ".wmv")
            Catch
            End Try
        Else
            ' The folder name takes the text of Programmversion before its first dot. For "7.2" it
            ' becomes ...\DP\<Programmname>7\<Programmname>.wmv. Programmversion must contain a
            ' dot, because InStr would return 0 and Strings.Left would then get a length of -1.
            Dim dateiname As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\DP\" & My.Settings.Programmname & Strings.Left(My.Settings.Programmversion, InStr(My.Settings.Programmversion, ".") - 1) & "\" & My.Settings.Programmname & ".wmv"
            If System.IO.File.Exists(dateiname) Then
                Try
                    Process.Start(dateiname)
                Catch
                End Try
            Else
                If MessageBox.Show("Das Video muss erst vom Internet geladen werden. Das kann mehrere Minuten dauern. Wollen Sie dies?", "Lernvideo laden", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                    Try
                        ' showUI True displays a progress dialog with a 500 ms connection timeout,
                        ' and overwrite True replaces an existing file. With
                        ' UICancelOption.ThrowException, a user cancel also lands in the Catch
                        ' below.
                        My.Computer.Network.DownloadFile("http://www.vendor.example/download/Cast/" & My.Settings.Programmname & ".wmv", dateiname, "", "", True, 500, True, FileIO.UICancelOption.ThrowException)
                        Process.Start(dateiname)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "Fehler beim Download", MessageBoxButtons.OK)
                        ' The partly written file is removed; otherwise the Exists check above
                        ' would find it on the next click and try to play an incomplete video.
                        If System.IO.File.Exists(dateiname) Then System.IO.File.Delete(dateiname)
                    End Try
                End If
            End If
        End If
    End Sub

    Private Sub ToolStripMenuItemHomepage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemHomepage.Click
        Try
            Process.Start("http://www.vendor.example")
        Catch
        End Try
    End Sub

    Private Sub ToolStripMenuItemSupport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemSupport.Click
        Try
            Process.Start("http://www.vendor.example/support/dienstplan.aspx")
        Catch
        End Try
    End Sub

    Private Sub ToolStripMenuItemUpdates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemUpdates.Click
        ' When prg.GetUpdate is set, the built-in update dialog is shown. Otherwise a web page is
        ' opened, with the product name and the current version passed as query parameters.
        If prg.GetUpdate = True Then
            Dim Update As New FormUpdate
            Update.ShowDialog()
        Else
            Try
                Process.Start("http://www.vendor.example/steuerung.aspx?seite=update&programm=" & My.Application.Info.ProductName & "&version=" & My.Settings.Programmversion)
            Catch
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The order item and the unlock item below open the same FormBestellen dialog.
    ''' </summary>
    Private Sub ToolStripMenuItemBestellen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemBestellen.Click
        FormBestellen.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItemFreischalten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemFreischalten.Click
        FormBestellen.ShowDialog()
    End Sub


    Private Sub ToolStripMenuItemInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemInfo.Click
        FormInfo.ShowDialog()
    End Sub


    ''' <summary>
    ''' Each toolbar button delegates to its menu item through PerformClick, so the actual logic
    ''' exists once, in the menu handlers.
    ''' </summary>
    Private Sub ToolStripButtonNeu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonNeu.Click
        ToolStripMenuItemNeu.PerformClick()
    End Sub

    Private Sub ToolStripButtonÖffnen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonÖffnen.Click
        ToolStripMenuItemÖffnen.PerformClick()
    End Sub

    Private Sub ToolStripButtonSpeichern_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonSpeichern.Click
        ToolStripMenuItemSpeichern.PerformClick()
    End Sub

    Private Sub ToolStripButtonDrucken_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonDrucken.Click
        ToolStripMenuItemDrucken.PerformClick()
    End Sub

    Private Sub ToolStripButtonSchnelldruck_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonSchnelldruck.Click
        ' Quick print runs only when ma has at least one entry. The page is landscape by default
        ' and switches to portrait only in the Dienstplan view when ausdruckDrehung is exactly
        ' "hochformat", a case-sensitive match.
        If ma.Count > 0 Then
            PrintDocumentSchnelldruck.DefaultPageSettings.Landscape = True
            If prg.Anzeige = ClassProgramm.MyAnzeige.Dienstplan And prg.ausdruckDrehung = "hochformat" Then PrintDocumentSchnelldruck.DefaultPageSettings.Landscape = False
            PrintDocumentSchnelldruck.Print()
        End If
    End Sub

    Private Sub ToolStripButtonHilfe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonHilfe.Click
        ToolStripMenuItemHilfeAnzeigen.PerformClick()
    End Sub

    Private Sub ToolStripButtonMitarbeiter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonMitarbeiter.Click
        ToolStripMenuItemMitarbeiter.PerformClick()
    End Sub

    Private Sub ToolStripButtonOptionen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonOptionen.Click
        ToolStripMenuItemOptionen.PerformClick()
    End Sub

    Private Sub ToolStripButtonNotizen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonNotizen.Click
        ' notizen_an stops FrmNotizen from being shown again while the flag is set; this handler
        ' never sets it back to False.
        If notizen_an = False Then
            FrmNotizen.Show()
            notizen_an = True
        End If
    End Sub


    Private Sub ToolStripButtonSicherheit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonSicherheit.Click
        ToolStripMenuItemSicherheit.PerformClick()
    End Sub

    Private Sub ToolStripButtonBestellen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonBestellen.Click
        ToolStripMenuItemBestellen.PerformClick()
    End Sub

    Private Sub MenuItemUrlaubHalb_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemUrlaubHalb.Click
        setze_termin("UrlaubHalb")
        PictureBox1.Refresh()
    End Sub


    Private Sub MenuItemSchichtautomatik_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSchichtautomatik.Click
        FormAutomatik.ShowDialog()  ' ab hier Schichtautomatik
        PictureBox1.Refresh()
    End Sub

    Private Sub ListBoxMitarbeiter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBoxMitarbeiter.SelectedIndexChanged
        ' The Focused checks here and in the handlers below let only user-driven changes react.
        ' When another handler sets ListBoxMitarbeiter.SelectedIndex in code, this list is not
        ' focused, so its body is skipped.
        If ListBoxMitarbeiter.Focused Then
            prg.setTeamMitarbeiterButtons(True)
            ' The chosen mode is persisted as a Boolean that is true only when the team radio
            ' button is checked.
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
            ' The team button's state is stored, not this button's, so the setting keeps the same
            ' meaning in every handler.
            My.Settings.DienstplanTeamGewählt = RadioButtonTeam.Checked
            prg.setTeamMitarbeiterButtons(True)
        End If
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Clicking the plan moves focus to Panel1, so none of the focus-guarded selection controls
        ' keep focus.
        Panel1.Focus()
    End Sub

    Private Sub ListBoxMitarbeiterZeitkonten_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBoxMitarbeiterZeitkonten.SelectedIndexChanged
        If ListBoxMitarbeiterZeitkonten.Focused Then
            ' Copying the index assumes both lists list the employees in the same order.
            ListBoxMitarbeiter.SelectedIndex = ListBoxMitarbeiterZeitkonten.SelectedIndex
            prg.setTeamMitarbeiterButtons(True)
        End If
    End Sub

    Private Sub ListBoxStatistikMitarbeiter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBoxStatistikMitarbeiter.SelectedIndexChanged
        If ListBoxStatistikMitarbeiter.Focused Then
            ListBoxMitarbeiter.SelectedIndex = ListBoxStatistikMitarbeiter.SelectedIndex
            prg.setTeamMitarbeiterButtons(True)
        End If
    End Sub


    Private Sub ComboBoxStatistikTeam_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ComboBoxStatistikTeam.MouseClick
        ' Team mode is only switched on when the combo box has at least one team to choose from.
        If ComboBoxStatistikTeam.Items.Count > 0 Then prg.setTeamMitarbeiterButtons(False)
    End Sub

    ''' <summary>
    ''' There is no Focused guard here, so changes made in code also reach ComboBoxTeamwahl and
    ''' switch to team mode.
    ''' </summary>
    Private Sub ComboBoxStatistikTeam_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxStatistikTeam.SelectedIndexChanged        ' muss für alle Anzeigeformate aktiviert sein!
        ComboBoxTeamwahl.SelectedIndex = ComboBoxStatistikTeam.SelectedIndex
        prg.setTeamMitarbeiterButtons(False)
    End Sub


    Private Sub RadioButtonStatistikTeam_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonStatistikTeam.CheckedChanged
        If RadioButtonStatistikTeam.Focused Then
            prg.setTeamMitarbeiterButtons(False)
        End If
    End Sub

    Private Sub RadioButtonStatistikMitarbeiter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonStatistikMitarbeiter.CheckedChanged
        If RadioButtonStatistikMitarbeiter.Focused Then
            prg.setTeamMitarbeiterButtons(True)
        End If
    End Sub


    Private Sub ButtonAutofillZeitkonto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAutofillZeitkonto.Click
        If IsNothing(maSel) = False Then
            If MessageBox.Show("Sollen alle Zeilen des Monats nach den Mitarbeiterarbeitszeiten und Schichteintragungen automatisch gefüllt werden?", "Automatische Zeiteintragung", MessageBoxButtons.YesNo) = DialogResult.Yes Then

                ' Months before prg.monatStart belong to the next calendar year. With jahr 2010
                ' and monatStart 4, month 2 resolves to 2011, while month 5 stays in 2010.
                Dim jahr As Integer = prg.jahr
                Dim monat As Integer = prg.monat
                If monat < prg.monatStart Then
                    jahr += 1
                End If

                Dim wochentag, tage As Integer
                tage = DateTime.DaysInMonth(jahr, monat)

                For tag As Integer = 1 To tage
                    ' Only days whose first start and end are both zero get filled, so any
                    ' existing manual entry for the day is kept.
                    If maSel.zeiten(tag, monat, 1).TotalMinutes = 0 And maSel.zeiten(tag, monat, 2).TotalMinutes = 0 Then
                        ' Days whose entry begins with "Schicht" or "Sonstig" copy all four
                        ' from/to pairs from the box entry keyed by that day's entry text.
                        If Strings.Left(maSel.tag(tag, monat, 1), 7) = "Schicht" Or Strings.Left(maSel.tag(tag, monat, 1), 7) = "Sonstig" Then ' -- Schichten oder sonstige Dienste
                            maSel.zeiten(tag, monat, 1) = box(maSel.tag(tag, monat, 1)).Arbeitszeit1
                            maSel.zeiten(tag, monat, 2) = box(maSel.tag(tag, monat, 1)).Arbeitszeit2
                            ' A pair with a start but an end of 0:00 is set to end at 24:00, so
                            ' the difference stays positive. For example, 22:00 to 24:00 gives
                            ' 1440 - 1320 = 120 minutes instead of -1320.
                            If maSel.zeiten(tag, monat, 1).TotalMinutes > 0 And maSel.zeiten(tag, monat, 2).TotalMinutes = 0 Then
                                maSel.zeiten(tag, monat, 2) = New TimeSpan(24, 0, 0)        ' über Mitternacht
                            End If
                            maSel.zeiten(tag, monat, 3) = box(maSel.tag(tag, monat, 1)).Arbeitszeit3
                            maSel.zeiten(tag, monat, 4) = box(maSel.tag(tag, monat, 1)).Arbeitszeit4
                            If maSel.zeiten(tag, monat, 3).TotalMinutes > 0 And maSel.zeiten(tag, monat, 4).TotalMinutes = 0 Then
                                maSel.zeiten(tag, monat, 4) = New TimeSpan(24, 0, 0)    ' über Mitternacht
                            End If
                            maSel.zeiten(tag, monat, 5) = box(maSel.tag(tag, monat, 1)).Arbeitszeit5
                            maSel.zeiten(tag, monat, 6) = box(maSel.tag(tag, monat, 1)).Arbeitszeit6
                            If maSel.zeiten(tag, monat, 5).TotalMinutes > 0 And maSel.zeiten(tag, monat, 6).TotalMinutes = 0 Then
                                maSel.zeiten(tag, monat, 6) = New TimeSpan(24, 0, 0)    ' über Mitternacht
                            End If
                            maSel.zeiten(tag, monat, 7) = box(maSel.tag(tag, monat, 1)).Arbeitszeit7
                            maSel.zeiten(tag, monat, 8) = box(maSel.tag(tag, monat, 1)).Arbeitszeit8
                            If maSel.zeiten(tag, monat, 7).TotalMinutes > 0 And maSel.zeiten(tag, monat, 8).TotalMinutes = 0 Then
                                ' prg.monat has the same value as monat here, so this writes the
                                ' same slot as the checks above.
                                maSel.zeiten(tag, prg.monat, 8) = New TimeSpan(24, 0, 0)    ' über Mitternacht
                            End If
                        ElseIf Strings.Left(maSel.tag(tag, monat, 1), 7) = "" And (Not prg.IsFeiertag(jahr, monat, tag) Or maSel.Arbeitstage(8)) Then
                            ' Arbeitszeit und pause von Standard-Arbeitstag übernehmen
                            wochentag = Weekday(New DateTime(jahr, monat, tag), FirstDayOfWeek.Monday)
                            ' Other days take the standard week stored in row 0 of zeiten, indexed
                            ' by weekday (Monday = 1 to Sunday = 7), but only when Arbeitstage
                            ' marks that weekday as a working day. They are considered only when
                            ' their entry is empty and the day is not a holiday, unless
                            ' Arbeitstage(8) is set.
                            If maSel.Arbeitstage(wochentag) = True Then
                                maSel.zeiten(tag, monat, 1) = maSel.zeiten(0, wochentag, 1)
                                maSel.zeiten(tag, monat, 2) = maSel.zeiten(0, wochentag, 2)
                                maSel.zeiten(tag, monat, 3) = maSel.zeiten(0, wochentag, 3)
                                maSel.zeiten(tag, monat, 4) = maSel.zeiten(0, wochentag, 4)
                                maSel.zeiten(tag, monat, 5) = maSel.zeiten(0, wochentag, 5)
                                maSel.zeiten(tag, monat, 6) = maSel.zeiten(0, wochentag, 6)
                                maSel.zeiten(tag, monat, 7) = maSel.zeiten(0, wochentag, 7)
                                maSel.zeiten(tag, monat, 8) = maSel.zeiten(0, wochentag, 8)
                            End If
                        End If
                    End If
                Next
            End If
        End If
        ' The refresh also runs when nothing is selected or the user answered No.
        ClassAnzeige.refresh()
    End Sub


    Private Sub ToolStripButtonLernvideo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonLernvideo.Click
        ToolStripMenuItemLernvideo.PerformClick()
    End Sub

    Private Sub PictureBoxTabPageLinks1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBoxTabPageLinks1.Click
    End Sub

    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint
    End Sub

    Private Sub PictureBoxTabPageLinks6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBoxTabPageLinks6.Click
        ' Index 5 addresses the sixth left-hand tab button, matching the control's number.
        tab.selectButtonLinks(5)
    End Sub

    Private Sub PictureBoxTabPageLinks6_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBoxTabPageLinks6.Paint
        tab.TabButtonLinksPaint(e.Graphics, e.ClipRectangle.Size, 5)
    End Sub

    Private Sub ButtonZeitenLöschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonZeitenLöschen.Click
        ' Only slots 1 to 8 (the four from/to pairs) and 19 and 20 are reset; slots such as 13 and
        ' 14 keep their values.
        If IsNothing(maSel) = False Then
            If MessageBox.Show("Sollen alle Zeiteinträge des Monats gelöscht werden?", "Löschen aller Zeitangaben des Monats", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                Dim jahr As Integer = prg.jahr
                Dim monat As Integer = prg.monat
                If monat < prg.monatStart Then
                    jahr += 1 ' Datum entspricht dem Beginn des neuen Jahres. Beispiel: Auswahl im Januar 2011 entspricht 22.12.2010 - 21.01.2011. Gesucht ist aber Datum.Monat=12 und Datum.Jahr = 2010
                End If

                Dim tage As Integer = DateTime.DaysInMonth(jahr, monat)
                Dim tag As Integer
                For tag = 1 To tage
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

    Private Sub ExportAlsBilddateiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportAlsBilddateiToolStripMenuItem.Click
        ' -----------------------------------------------------------------------------
        ' Arial 3.5 Pixel--> 1310 pixel unbreit
        ' Arial 4.0 Pixel--> 1485 pixel unbreit
        Try
            Dim hoehe As Integer
            ' Width and height are in the page millimetre units the plan is drawn in, because the
            ' Graphics below uses PageUnit Millimeter.
            Dim breite As Integer = CInt(seite.breite)

            If prg.Anzeige = ClassProgramm.MyAnzeige.Dienstplan Then
                If My.Settings.AnzeigeMitarbeiter = True Then
                    ' With AnzeigeMitarbeiter set, the Dienstplan image uses a fixed height of
                    ' 200. Otherwise it grows by h_termin for each entry in malist, on top of the
                    ' top margin plus 100.
                    hoehe = 200
                Else
                    hoehe = CInt(seite.randoben + 100 + h_termin * malist.Count)
                End If
            ElseIf prg.Anzeige = ClassProgramm.MyAnzeige.Schichtplan Then
                hoehe = 420
            Else
                hoehe = 210
            End If

            ' drpi is the target resolution of the exported image. The throwaway 100×100 bitmap
            ' exists only to read the default DPI of a new bitmap.
            Dim drpi As Integer = 150
            Dim bm As New Bitmap(100, 100, Imaging.PixelFormat.Format24bppRgb)
            Dim g As Graphics = Graphics.FromImage(bm)
            Dim dpix, dpiy As Integer
            dpix = CInt(g.DpiX)
            dpiy = CInt(g.DpiY)
            g.Dispose()
            bm.Dispose()

            Me.Cursor = Cursors.WaitCursor
            ' In dpix * (drpi / dpix) the DPI cancels out, so each side is sf.MMinZoll(value) ×
            ' 150 pixels, whatever the system DPI.
            Using bm1 As New Bitmap(CInt(sf.MMinZoll(breite) * dpix * (drpi / dpix)), CInt(sf.MMinZoll(hoehe) * dpiy * (drpi / dpiy)), Imaging.PixelFormat.Format24bppRgb)
                Using gr As Graphics = Graphics.FromImage(bm1)


                    gr.Clear(Drawing.Color.White)
                    gr.PageUnit = GraphicsUnit.Millimeter

                    gr.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAliasGridFit
                    gr.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

                    ' GDI+ maps millimetres through the bitmap's own DPI, and scaling by 150/DPI
                    ' makes the drawing fill the 150-per-unit pixel grid. At 96 DPI the scale
                    ' factor is 1.5625.
                    gr.ScaleTransform(CSng(drpi / dpix), CSng(drpi / dpiy))

                    ' Dienstplan anzeigen:
                    SaveFileDialog1.InitialDirectory = sf.PfadEigeneDateien
                    SaveFileDialog1.Filter = "JPEG-Bilddatei (*.jpg)|*.jpg|Bitmap-Bilddatei (*.bmp)|*.bmp"
                    SaveFileDialog1.FilterIndex = 1
                    SaveFileDialog1.RestoreDirectory = True
                    SaveFileDialog1.FileName = "DPBildExport"
                    SaveFileDialog1.DefaultExt = "*.jpg"

                    ' FileName > "" is a string comparison that is true for any non-empty name.
                    If (SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) And SaveFileDialog1.FileName > "" Then
                        ' The format comes from the last three characters, lowercased. A name
                        ' ending in ".jpeg" yields "peg", so nothing is painted or saved and no
                        ' message is shown.
                        Dim format As String = LCase(Strings.Right(SaveFileDialog1.FileName, 3))
                        If format = "jpg" Or format = "bmp" Then
                            ' The plan is painted only after the user confirms a valid file name,
                            ' at scale 1.0 into the prepared Graphics.
                            anzeige.paint(gr, 1.0)
                            If format = "jpg" Then
                                bm1.Save(SaveFileDialog1.FileName, Imaging.ImageFormat.Jpeg)
                            ElseIf format = "bmp" Then
                                bm1.Save(SaveFileDialog1.FileName, Imaging.ImageFormat.Bmp)
                            End If
                        End If
                    End If
                    ' The cursor is reset both on normal exit and in the Catch, so it is not left
                    ' as the wait cursor.
                    Me.Cursor = Cursors.Default
                End Using
            End Using
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show("Fehler beim Bildexport: " & ex.Message)
        End Try
    End Sub

    Private Sub MenuItemBemerkung_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemBemerkung.Click
        setze_termin("Bemerkung")
        PictureBox1.Refresh()
    End Sub


    Private Sub TextBoxLegende_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextFußzeile.LostFocus
        ' The LostFocus and TextChanged handlers both listen to TextFußzeile. Focus loss copies
        ' the text into prg.legende, while every keystroke copies it into prg.fußzeile and
        ' redraws.
        prg.legende = TextFußzeile.Text
        ClassAnzeige.refresh()
    End Sub

    Private Sub TextFußzeile_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextFußzeile.TextChanged
        prg.fußzeile = TextFußzeile.Text
        ClassAnzeige.refresh()
    End Sub

    Private Sub ExportAlsExcelCSVToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportAlsExcelCSVToolStripMenuItem.Click
        SaveFileDialog1.InitialDirectory = My.Settings.Verzeichnis
        SaveFileDialog1.Filter = "Excel (*.csv)|*.csv"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.RestoreDirectory = True
        ' The suggested name is prg.dateiSelect with its last six characters cut off; it must be
        ' at least six characters long, or Strings.Left gets a negative length.
        SaveFileDialog1.FileName = Strings.Left(prg.dateiSelect, Len(prg.dateiSelect) - 6)
        SaveFileDialog1.DefaultExt = "*.csv"

        ' There are 18 header columns, and each data row below writes the same 18 fields in the
        ' same order.
        Dim CSV As String = "Name;Datum;Wochentag;Eintrag;Bemerkung;Zeit von;Zeit bis;Zeit von;Zeit bis;Zeit von;Zeit bis;Zeit von;Zeit bis;Arbeitszeit;Ueberzeitaufbau;Ueberzeitabbau;AusgleichZuwachs;AusgleichAbzug" & vbCrLf
        Dim reader As IO.StreamWriter
        Dim Arbeitszeit As Integer
        Dim minuten, stunden As Integer

        If (SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            Try
                ' One row is written per member, per month 1 to 12, per valid day, all collected
                ' in memory before the file is opened.
                For Each ok As Class_Mitglieder In ma.Values

                    ' ---- Zeiten Mitarbeiter
                    With ok
                        For monat As Integer = 1 To 12

                            Dim jahr As Integer = prg.jahr
                            ' The same year shift as in the fill and clear handlers applies, so
                            ' every row carries the calendar year of its month.
                            If monat < prg.monatStart Then
                                jahr += 1 ' Datum entspricht dem Beginn des neuen Jahres. Beispiel: Auswahl im Januar 2011 entspricht 22.12.2010 - 21.01.2011. Gesucht ist aber Datum.Monat=12 und Datum.Jahr = 2010
                            End If

                            For tag As Integer = 1 To 31
                                ' The loop always runs to 31 and skips days beyond the month's
                                ' length, for example 29 to 31 in a 28-day February.
                                If DateTime.DaysInMonth(jahr, monat) >= tag Then
                                    Dim Zeitzeile As String = CsvFeld(.name)
                                    ' The date is unpadded in day.month.year order, for example
                                    ' 5.3.2011.
                                    Zeitzeile &= ";" & tag & "." & monat & "." & jahr
                                    Zeitzeile &= ";" & prg.getWochentag(jahr, monat, tag)
                                    If .tag(tag, monat, 1) <> "" Then    ' Dienst
                                        ' The shift description is written without CsvFeld, while
                                        ' the name and the remark are escaped.
                                        Zeitzeile &= ";" & box(.tag(tag, monat, 1)).Bezeichnung
                                    Else
                                        Zeitzeile &= ";"
                                    End If
                                    Zeitzeile &= ";" & CsvFeld(.tag(tag, monat, 3))
                                    Dim i As Integer
                                    Dim azs As String
                                    For i = 1 To 8
                                        ' Only the Hours and Minutes components are printed, so a
                                        ' 24:00 end, which is one whole day, appears as "00:00".
                                        azs = .zeiten(tag, monat, i).Hours.ToString("00") & ":" & .zeiten(tag, monat, i).Minutes.ToString("00")
                                        Zeitzeile &= ";" & azs
                                    Next

                                    ' ---- Der Tag
                                    Arbeitszeit = .zeiten(tag, monat, 2).TotalMinutes - .zeiten(tag, monat, 1).TotalMinutes
                                    Arbeitszeit += .zeiten(tag, monat, 4).TotalMinutes - .zeiten(tag, monat, 3).TotalMinutes
                                    Arbeitszeit += .zeiten(tag, monat, 6).TotalMinutes - .zeiten(tag, monat, 5).TotalMinutes
                                    Arbeitszeit += .zeiten(tag, monat, 8).TotalMinutes - .zeiten(tag, monat, 7).TotalMinutes
                                    ' The day's working time is the sum of end minus start over
                                    ' the four pairs, where a 24:00 end counts as 1440. For
                                    ' example, 08:00–12:00 plus 13:00–17:00 gives 240 + 240 = 480
                                    ' minutes, written as "08:00".
                                    stunden = Arbeitszeit \ 60
                                    minuten = Arbeitszeit - stunden * 60
                                    Zeitzeile &= ";" & stunden.ToString("00") & ":" & minuten.ToString("00")    ' Arbeitszeit in Stunden / Minuten

                                    ' Slots 13 and 14 supply the overtime build-up and reduction
                                    ' columns, and slots 19 and 20 the compensation gain and
                                    ' deduction columns.
                                    For i = 13 To 14    ' Überstunden
                                        azs = .zeiten(tag, monat, i).Hours.ToString("00") & ":" & .zeiten(tag, monat, i).Minutes.ToString("00")
                                        Zeitzeile &= ";" & azs
                                    Next

                                    For i = 19 To 20    ' Bezug Zuwachs u. Abzug
                                        azs = .zeiten(tag, monat, i).Hours.ToString("00") & ":" & .zeiten(tag, monat, i).Minutes.ToString("00")
                                        Zeitzeile &= ";" & azs
                                    Next

                                    CSV &= Zeitzeile & vbCrLf
                                End If
                            Next

                        Next
                    End With


                Next
                ' Encoding.Default writes the system ANSI code page, and append False replaces any
                ' existing file. WriteLine adds one more line break after the final row, which
                ' already ends in vbCrLf.
                reader = New IO.StreamWriter(SaveFileDialog1.FileName, False, System.Text.Encoding.Default)
                Try
                    reader.WriteLine(CSV)
                Finally
                    ' Finally closes the writer even if the write throws; the exception still
                    ' reaches the outer Catch, which reports it through sf.MSG.
                    reader.Close()
                End Try

            Catch ex As Exception
                sf.MSG("Fehler beim Export", ex.Message, ClassSFTool.MyMessageBox.Ok)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' A value is quoted only when it contains a semicolon, a quote, CR or LF, and inner quotes are
    ''' doubled. For example, Müller;Jan becomes "Müller;Jan", a plain value is returned unchanged,
    ''' and Nothing becomes an empty field.
    ''' </summary>
    Private Function CsvFeld(ByVal wert As String) As String
        If wert Is Nothing Then Return ""
        If wert.IndexOfAny(New Char() {";"c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then
            Return """" & wert.Replace("""", """""") & """"
        End If
        Return wert
    End Function

    Private Sub MailSendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MailSendenToolStripMenuItem.Click
        ' -----------------------------------------------------------------------------
        ' Arial 3.5 Pixel--> 1310 pixel unbreit
        ' Arial 4.0 Pixel--> 1485 pixel unbreit
        Try
            Dim hoehe As Integer
            Dim breite As Integer = CInt(seite.breite)

            If prg.Anzeige = ClassProgramm.MyAnzeige.Dienstplan Then
                ' Unlike the image export, the Dienstplan height here always grows with malist and
                ' ignores AnzeigeMitarbeiter.
                hoehe = CInt(seite.randoben + 100 + h_termin * malist.Count)
            ElseIf prg.Anzeige = ClassProgramm.MyAnzeige.Schichtplan Then
                hoehe = 420
            Else
                hoehe = 210
            End If

            Dim drpi As Integer = 150
            Dim bm As New Bitmap(100, 100, Imaging.PixelFormat.Format24bppRgb)
            Dim g As Graphics = Graphics.FromImage(bm)
            Dim dpix, dpiy As Integer
            dpix = CInt(g.DpiX)
            dpiy = CInt(g.DpiY)
            g.Dispose()
            bm.Dispose()

            Me.Cursor = Cursors.WaitCursor
            Using bm1 As New Bitmap(CInt(sf.MMinZoll(breite) * dpix * (drpi / dpix)), CInt(sf.MMinZoll(hoehe) * dpiy * (drpi / dpiy)), Imaging.PixelFormat.Format24bppRgb)
                Using gr As Graphics = Graphics.FromImage(bm1)


                    gr.Clear(Drawing.Color.White)
                    gr.PageUnit = GraphicsUnit.Millimeter

                    gr.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAliasGridFit
                    gr.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

                    gr.ScaleTransform(CSng(drpi / dpix), CSng(drpi / dpiy))

                    ' Dienstplan anzeigen:
                    anzeige.paint(gr, 1.0)
                    ' The image goes to a fixed name in the temp folder and is overwritten on
                    ' every send. GetTempPath already ends with a separator, so the path contains
                    ' a doubled backslash, which Windows accepts.
                    bm1.Save(System.IO.Path.GetTempPath & "\DP_Dienstplan.jpg", Imaging.ImageFormat.Jpeg)
                    Me.Cursor = Cursors.Default
                End Using
            End Using

            ' The mail dialog opens only after both Using blocks have disposed the bitmap, so the
            ' saved JPEG is fully written and closed by then.
            FormMail.ShowDialog()   ' nur die Bilddatei erzeugen und dann email formular starten
        Catch ex As Exception
            MessageBox.Show("Fehler beim Bildexport: " & ex.Message)
        End Try
    End Sub

End Class
