' Event handlers of the main schedule window: menu and toolbar commands, combo-box shortcuts,
' option switches, print-page rendering and a timer that reloads the open plan file when it
' changes on disk. Most handlers change shared program state (prg, My.Settings, the member list
' ma, maSel) and then repaint the view through ClassAnzeige.refresh, ClassAnzeige.InitAnzeige or
' PictureBox1.Refresh. Combo-box shortcuts do no work of their own and only call PerformClick on
' the matching menu item, so each action is coded once in the menu handler. File commands route
' through daten_laden and daten_speichern, and the status bar shows prg.dateiSelect afterwards.
' Printing sets the shared drucken flag around the shared paint routine, which is also used for
' the screen.
Imports System.IO

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    '''''''''''''''''''''''''''''''''''''''''''''''''
    '      Menüpunkte
    '''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub ComboBoxTeamwahl_SelectedIndexChanged_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxTeamwahl.SelectedIndexChanged
        ' Runs on every index change, including ones made by code.
        prg.setTeamMitarbeiterButtons(False)
        ' The Focused check saves the setting only when the user changed the combo box, not when
        ' code set the selection while the form was being filled. The value stored is the team
        ' radio button's state, not the combo box entry.
        If ComboBoxTeamwahl.Focused Then My.Settings.DienstplanTeamGewählt = RadioButtonTeam.Checked
    End Sub

    ''' <summary>
    ''' Reloads the open plan when its file on disk has a newer write time than the one recorded at
    ''' the last load, so changes written by another instance show up here.
    ''' </summary>
    Private Sub TimerÜberwachung_Tick(sender As Object, e As EventArgs) Handles TimerÜberwachung.Tick
        Dim stPufferDateiSelect As String = ""
        ' A string comparison with "" that is true only for a non-empty path; with no file
        ' selected the tick does nothing.
        If prg.dateiSelect > "" Then
            ' The timer is stopped while the reload runs so another tick cannot start a second
            ' reload before this one has finished. It is switched back on after the Try block on
            ' both the success and error paths.
            TimerÜberwachung.Enabled = False
            Try
                If File.Exists(prg.dateiSelect) Then
                    ' Only a write time later than file_lasttime counts as a change. The new time
                    ' is stored before loading, so a failed load is not retried until the file
                    ' changes again.
                    If File.GetLastWriteTime(prg.dateiSelect) > file_lasttime Then
                        StatusBar1.Refresh()
                        ' Stops the network save timer while an outside change is being loaded, so
                        ' it does not save over the file during the reload.
                        If file_netzfilename > "" Then TimerNetzSpeichern.Enabled = False
                        file_lasttime = File.GetLastWriteTime(prg.dateiSelect)
                        ' The plan is read from a copy in the temp folder, not from the shared
                        ' file. Example: for a selected file team.sfdpl the copy is written to the
                        ' temp folder as team.sfdpl, and any earlier copy there is overwritten.
                        File.Copy(prg.dateiSelect, Path.GetTempPath & Path.GetFileName(prg.dateiSelect), True)
                        ' The real path is kept so it can be restored after daten_laden has run
                        ' against the temp copy.
                        stPufferDateiSelect = prg.dateiSelect
                        prg.dateiSelect = Path.GetTempPath & Path.GetFileName(prg.dateiSelect)
                        daten_laden(prg.dateiSelect, My.Settings.NurLesen)
                        ' Removes the temp copy. The path is rebuilt from prg.dateiSelect, which
                        ' at this point still names the copy.
                        File.Delete(Path.GetTempPath & Path.GetFileName(prg.dateiSelect))
                        ' Restores the real path so the status bar and later saves through
                        ' ToolStripMenuItemSpeichern use the shared file, not the deleted temp
                        ' copy.
                        prg.dateiSelect = stPufferDateiSelect
                        StatusBarPanel1.Text = "Aktuelle Datei: " & prg.dateiSelect
                    End If
                Else
                    StatusBar1.Refresh()
                End If
            Catch ex As Exception
                ' If the failure happened after the path was switched to the temp copy, the real
                ' path is put back. A failure before that leaves stPufferDateiSelect empty and
                ' prg.dateiSelect unchanged.
                If stPufferDateiSelect > "" Then prg.dateiSelect = stPufferDateiSelect
                StatusBar1.Refresh()
            End Try
            TimerÜberwachung.Enabled = True
        End If
    End Sub
    '----------------------------------------------------------------------------------
    '        Zeichnen der Buttons auf den Register - Karteikarten
    '----------------------------------------------------------------------------------
    Private Sub PictureBoxButtonLinks1_Paint(sender As Object, e As PaintEventArgs) Handles PictureBoxTabPageLinks1.Paint
        ' Each tab picture box passes its own index (0 to 4) to the shared painter, which draws
        ' the left-side tab buttons for the area being repainted.
        tab.TabButtonLinksPaint(e.Graphics, e.ClipRectangle.Size, 0)
    End Sub
    Private Sub PictureBoxTabPageLinks2_Click(sender As Object, e As EventArgs) Handles PictureBoxTabPageLinks2.Click
        ' Boxes 2 to 5 select tab buttons 1 to 4, so a box's index is its number minus one.
        tab.selectButtonLinks(1)
    End Sub
    Private Sub PictureBoxTabPageLinks2_Paint(sender As Object, e As PaintEventArgs) Handles PictureBoxTabPageLinks2.Paint
        tab.TabButtonLinksPaint(e.Graphics, e.ClipRectangle.Size, 1)
    End Sub
    Private Sub PictureBoxTabPageLinks3_Click(sender As Object, e As EventArgs) Handles PictureBoxTabPageLinks3.Click
        tab.selectButtonLinks(2)
    End Sub
    Private Sub PictureBoxTabPageLinks3_Paint(sender As Object, e As PaintEventArgs) Handles PictureBoxTabPageLinks3.Paint
        tab.TabButtonLinksPaint(e.Graphics, e.ClipRectangle.Size, 2)
    End Sub
    Private Sub PictureBoxTabPageLinks4_Click(sender As Object, e As EventArgs) Handles PictureBoxTabPageLinks4.Click
        tab.selectButtonLinks(3)
    End Sub
    Private Sub PictureBoxTabPageLinks4_Paint(sender As Object, e As PaintEventArgs) Handles PictureBoxTabPageLinks4.Paint
        tab.TabButtonLinksPaint(e.Graphics, e.ClipRectangle.Size, 3)
    End Sub
    Private Sub PictureBoxTabPageLinks5_Click(sender As Object, e As EventArgs) Handles PictureBoxTabPageLinks5.Click
        tab.selectButtonLinks(4)
    End Sub
    Private Sub PictureBoxTabPageLinks5_Paint(sender As Object, e As PaintEventArgs) Handles PictureBoxTabPageLinks5.Paint
        tab.TabButtonLinksPaint(e.Graphics, e.ClipRectangle.Size, 4)
    End Sub
    '----------------------------------------------------------------------------------
    '        Eingabe per Klick auf die Schaltflächen
    '----------------------------------------------------------------------------------
    Private Sub ComboBoxEintrag_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEintrag.SelectedIndexChanged
        ' Focused tells a user pick apart from the reset to 0 further down. The reset raises this
        ' event again, but index 0 matches no case and setting 0 again causes no further change.
        If ComboBoxEintrag.Focused Then
            ' Indices map to menu items with gaps: 1 to 8 are absence entries, 12 to 21 are
            ' Schicht1 to Schicht10, and 25 to 64 are Sonstiges1 to Sonstiges40, so Sonstiges n is
            ' index n + 24 (index 25 gives Sonstiges1, index 64 gives Sonstiges40). Indices 0, 9
            ' to 11 and 22 to 24 do nothing.
            Select Case ComboBoxEintrag.SelectedIndex
                Case 1 : MenuItemLeer.PerformClick()
                Case 2 : MenuItemUrlaub.PerformClick()
                Case 3 : MenuItemUrlaubHalb.PerformClick()
                Case 4 : MenuItemKrank.PerformClick()
                Case 5 : MenuItemDienstreise.PerformClick()
                Case 6 : MenuItemLehrgang.PerformClick()
                Case 7 : MenuItem31.PerformClick()
                Case 8 : MenuItem34.PerformClick()
                Case 12 : MenuItemSchicht1.PerformClick()
                Case 13 : MenuItemSchicht2.PerformClick()
                Case 14 : MenuItemSchicht3.PerformClick()
                Case 15 : MenuItemSchicht4.PerformClick()
                Case 16 : MenuItemSchicht5.PerformClick()
                Case 17 : MenuItemSchicht6.PerformClick()
                Case 18 : MenuItemSchicht7.PerformClick()
                Case 19 : MenuItemSchicht8.PerformClick()
                Case 20 : MenuItemschicht9.PerformClick()
                Case 21 : MenuItemSchicht10.PerformClick()
                Case 25 : MenuItemSonstiges1.PerformClick()
                Case 26 : MenuItemSonstiges2.PerformClick()
                Case 27 : MenuItemSonstiges3.PerformClick()
                Case 28 : MenuItemSonstiges4.PerformClick()
                Case 29 : MenuItemSonstiges5.PerformClick()
                Case 30 : MenuItemSonstiges6.PerformClick()
                Case 31 : MenuItemSonstiges7.PerformClick()
                Case 32 : MenuItemSonstiges8.PerformClick()
                Case 33 : MenuItemSonstiges9.PerformClick()
                Case 34 : MenuItemSonstiges10.PerformClick()
                Case 35 : MenuItemSonstiges11.PerformClick()
                Case 36 : MenuItemSonstiges12.PerformClick()
                Case 37 : MenuItemSonstiges13.PerformClick()
                Case 38 : MenuItemSonstiges14.PerformClick()
                Case 39 : MenuItemSonstiges15.PerformClick()
                Case 40 : MenuItemSonstiges16.PerformClick()
                Case 41 : MenuItemSonstiges17.PerformClick()
                Case 42 : MenuItemSonstiges18.PerformClick()
                Case 43 : MenuItemSonstiges19.PerformClick()
                Case 44 : MenuItemSonstiges20.PerformClick()
                Case 45 : MenuItemSonstiges21.PerformClick()
                Case 46 : MenuItemSonstiges22.PerformClick()
                Case 47 : MenuItemSonstiges23.PerformClick()
                Case 48 : MenuItemSonstiges24.PerformClick()
                Case 49 : MenuItemSonstiges25.PerformClick()
                Case 50 : MenuItemSonstiges26.PerformClick()
                Case 51 : MenuItemSonstiges27.PerformClick()
                Case 52 : MenuItemSonstiges28.PerformClick()
                Case 53 : MenuItemSonstiges29.PerformClick()
                Case 54 : MenuItemSonstiges30.PerformClick()
                Case 55 : MenuItemSonstiges31.PerformClick()
                Case 56 : MenuItemSonstiges32.PerformClick()
                Case 57 : MenuItemSonstiges33.PerformClick()
                Case 58 : MenuItemSonstiges34.PerformClick()
                Case 59 : MenuItemSonstiges35.PerformClick()
                Case 60 : MenuItemSonstiges36.PerformClick()
                Case 61 : MenuItemSonstiges37.PerformClick()
                Case 62 : MenuItemSonstiges38.PerformClick()
                Case 63 : MenuItemSonstiges39.PerformClick()
                Case 64 : MenuItemSonstiges40.PerformClick()
            End Select
            ' Returns the box to its first entry so the same entry can be picked again and raise
            ' SelectedIndexChanged a second time.
            ComboBoxEintrag.SelectedIndex = 0
        End If
    End Sub
    '----------------------------------------------------------------------------------
    '          Schalter
    '----------------------------------------------------------------------------------
    Private Sub CheckBoxAnwesenheit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAnwesenheit.CheckedChanged
        ' Writes the setting only when the user toggled the box, not when code set Checked while
        ' loading the settings.
        If CheckBoxAnwesenheit.Focused Then
            My.Settings.AnzeigeAnwesenheit = CheckBoxAnwesenheit.Checked
            ClassAnzeige.refresh()
        End If
    End Sub
    Private Sub TextBoxTitel_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxTitel.LostFocus
        ' The title is committed both here and on Enter in the KeyDown handler, so leaving the
        ' field by mouse or Tab also applies the edit.
        prg.titel = TextBoxTitel.Text
        ClassAnzeige.refresh()
    End Sub
    Private Sub ButtonGenehmigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGenehmigen.Click
        MenuItemGenehmigen.PerformClick()
    End Sub
    Private Sub CheckBoxLegende_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxLegende.CheckedChanged
        If CheckBoxLegende.Focused Then
            My.Settings.AnzeigeLegende = CheckBoxLegende.Checked
            ClassAnzeige.refresh()
        End If
    End Sub
    Private Sub TextBoxTitel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxTitel.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            prg.titel = TextBoxTitel.Text
            ClassAnzeige.refresh()
        End If
    End Sub
    Private Sub LinkLabelBezeichnungen_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelBezeichnungen.LinkClicked
        ' All three link labels open a new options dialog on tab index 3.
        Dim o As New FormOptionen
        o.TabControl1.SelectedIndex = 3
        o.ShowDialog()
    End Sub
    Private Sub LinkLabelFonts_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelFonts.LinkClicked
        Dim o As New FormOptionen
        o.TabControl1.SelectedIndex = 3
        o.ShowDialog()
    End Sub
    Private Sub LinkLabelFarben_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelFarben.LinkClicked
        Dim o As New FormOptionen
        o.TabControl1.SelectedIndex = 3
        o.ShowDialog()
    End Sub

    Private Sub TextBoxTitelZeiten_TextChanged(sender As Object, e As EventArgs) Handles TextBoxTitelZeiten.TextChanged

    End Sub
    ''' <summary>
    ''' The KeyDown and LostFocus handlers for the times title both commit the text and redraw, in
    ''' the same way as the main title.
    ''' </summary>
    Private Sub TextBoxTitelZeiten_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxTitelZeiten.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            prg.titelZeiten = TextBoxTitelZeiten.Text
            ClassAnzeige.refresh()
        End If
    End Sub
    Private Sub TextBoxTitelZeiten_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxTitelZeiten.LostFocus
        prg.titelZeiten = TextBoxTitelZeiten.Text
        ClassAnzeige.refresh()
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Tab index is zero-based and the month is one-based: the first tab gives prg.monat = 1
        ' and the twelfth gives 12.
        prg.monat = TabControl1.SelectedIndex + 1
        PictureBox1.Refresh()
    End Sub
    '---------------------------------------------------------------------------
    '       Menusystem zu Zeiten des Dienstplan
    '     -- Menuitem: Chein-Drucken macht hier den Ausdruck des Menusystems
    '---------------------------------------------------------------------------
    Private Sub PrintDocumentSchnelldruck_PrintPage(ByVal sender As Object, _
                                                    ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocumentSchnelldruck.PrintPage
        ' Renders one printed page of the current view in millimetres. It first moves the origin
        ' to the physical paper corner, then applies the user's scale and offset settings. The
        ' order of these transforms decides the distance each one moves the output on paper.
        e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAliasGridFit
        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        e.Graphics.PageUnit = Drawing.GraphicsUnit.Millimeter
        e.Graphics.ResetTransform()
        ' offset in device units
        Try
            Dim hDC As IntPtr
            ' The device context is needed only to ask the printer for its physical offset. It
            ' must be released before any further drawing on e.Graphics, because GDI+ drawing
            ' calls fail while the HDC is held.
            hDC = e.Graphics.GetHdc
            Dim dx, dy As Integer
            ' PHYSICALOFFSETX and PHYSICALOFFSETY give the distance from the paper edge to the
            ' printable area in device pixels.
            dx = GetDeviceCaps(hDC, PHYSICALOFFSETX)
            dy = GetDeviceCaps(hDC, PHYSICALOFFSETY)
            e.Graphics.ReleaseHdc(hDC)

            ' page origin in millimeter
            e.Graphics.TranslateTransform((0 - dx) / (e.Graphics.DpiX / 25.4), (0 - dy) / (e.Graphics.DpiY / 25.4))
        Catch ex As Exception
            ' If the offset cannot be read, the error is only logged and the page still prints,
            ' uncorrected for the printer margin.
            sf.fehlerLog("getdc - " & ex.Message)
        End Try
        If My.Settings.DruckProzentX <> 100 Or My.Settings.DruckProzentY <> 100 Then
            ' Percent settings become factors: DruckProzentX = 98 gives 0.98 horizontally. The
            ' scale is skipped when both settings are 100.
            e.Graphics.ScaleTransform(My.Settings.DruckProzentX / 100, My.Settings.DruckProzentY / 100)
        End If
        If My.Settings.DruckJustierungX <> 0 Or My.Settings.DruckJustierungY <> 0 Then
            ' Added after the scale, so the adjustment is applied in scaled units. With 98 % and
            ' DruckJustierungX = 5 the output moves 5 × 0.98 = 4.9 mm on paper.
            e.Graphics.TranslateTransform(My.Settings.DruckJustierungX, My.Settings.DruckJustierungY)
        End If
        ' The shared flag tells the common paint routine that it is drawing to the printer rather
        ' than the screen. It is cleared again straight after, so the next screen paint is
        ' unaffected.
        drucken = True
        anzeige.paint(e.Graphics, 1.0F)
        drucken = False
        ' A positive druck_neueseite, set by the paint routine, asks the print system to raise
        ' PrintPage again for another page.
        If druck_neueseite > 0 Then
            e.HasMorePages = True
        Else : e.HasMorePages = False
        End If
    End Sub
    '----------------------------------------------------------------------------------
    '          Punktezahl für Fortbildungsprotokoll
    '----------------------------------------------------------------------------------
    Private Sub ComboBoxPunkte_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxPunkte.SelectedIndexChanged
        ' Same pattern as ComboBoxEintrag: index 1 runs MenuItemPm3 through index 7 running
        ' MenuItemP3, index 0 does nothing, and the box is reset to 0 afterwards so the same
        ' choice can be made again.
        If ComboBoxPunkte.Focused Then
            Select Case ComboBoxPunkte.SelectedIndex
                Case 1 : MenuItemPm3.PerformClick()
                Case 2 : MenuItemPm2.PerformClick()
                Case 3 : MenuItemPm1.PerformClick()
                Case 4 : MenuItemP0.PerformClick()
                Case 5 : MenuItemP1.PerformClick()
                Case 6 : MenuItemP2.PerformClick()
                Case 7 : MenuItemP3.PerformClick()
            End Select
            ComboBoxPunkte.SelectedIndex = 0
        End If
    End Sub
    Private Sub MenuItemSonstiges11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges11.Click
        ' Each Sonstiges handler passes its own key string to setze_termin for the current
        ' selection. Refresh then repaints PictureBox1 at once rather than waiting for the next
        ' paint message.
        setze_termin("Sonstiges11")
        PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemSonstiges12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges12.Click
        setze_termin("Sonstiges12")
        PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemSonstiges13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges13.Click
        setze_termin("Sonstiges13")
        PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemSonstiges14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges14.Click
        setze_termin("Sonstiges14")
        PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemSonstiges15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges15.Click
        setze_termin("Sonstiges15")
        PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemSonstiges16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges16.Click
        setze_termin("Sonstiges16")
        PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemSonstiges17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges17.Click
        setze_termin("Sonstiges17")
        PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemSonstiges18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges18.Click
        setze_termin("Sonstiges18")
        PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemSonstiges19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges19.Click
        setze_termin("Sonstiges19")
        PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemSonstiges20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges20.Click
        setze_termin("Sonstiges20")
        PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemSonstiges21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges21.Click
        setze_termin("Sonstiges21")
        PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemSonstiges22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges22.Click
        setze_termin("Sonstiges22")
        PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemSonstiges23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges23.Click
        setze_termin("Sonstiges23")
        PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemSonstiges24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges24.Click
        setze_termin("Sonstiges24")
        PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemSonstiges25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges25.Click
        setze_termin("Sonstiges25")
        PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemSonstiges26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges26.Click
        setze_termin("Sonstiges26")
        PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemSonstiges27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges27.Click
        setze_termin("Sonstiges27")
        PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemSonstiges28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges28.Click
        setze_termin("Sonstiges28")
        PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemSonstiges29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges29.Click
        setze_termin("Sonstiges29")
        PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemSonstiges30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges30.Click
        setze_termin("Sonstiges30")
        PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemSonstiges31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges31.Click
        setze_termin("Sonstiges31")
        PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemSonstiges32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges32.Click
        setze_termin("Sonstiges32")
        PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemSonstiges33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges33.Click
        setze_termin("Sonstiges33")
        PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemSonstiges34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges34.Click
        setze_termin("Sonstiges34")
        PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemSonstiges35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges35.Click
        setze_termin("Sonstiges35")
        PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemSonstiges36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges36.Click
        setze_termin("Sonstiges36")
        PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemSonstiges37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges37.Click
        setze_termin("Sonstiges37")
        PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemSonstiges38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges38.Click
        setze_termin("Sonstiges38")
        PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemSonstiges39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges39.Click
        setze_termin("Sonstiges39")
        PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemSonstiges40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges40.Click

        setze_termin("Sonstiges40")

        PictureBox1.Refresh()
    End Sub

    Private Sub LinkLabelZeitenänder_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelZeitenänder.LinkClicked
        ' The link opens the same member dialog as the settings menu entry.
        ToolStripMenuItemMitarbeiter.PerformClick()
    End Sub
    '----------------------------------------------------------------------------------
    '          Datei - Menüpunkte
    '----------------------------------------------------------------------------------
    Private Sub ToolStripMenuItemNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemNeu.Click
        ' A new plan starts with the settings dialog. Only after OK does the code ask where to
        ' save, and the file is written at once so the plan has a path on disk.
        Dim f As New FrmEinstellungen
        Dim d As DialogResult
        d = f.ShowDialog
        If d = Windows.Forms.DialogResult.OK Then
            SaveFileDialog1.InitialDirectory = My.Settings.Verzeichnis
            ' The save dialog is filled in with the current path as its suggested name.
            SaveFileDialog1.FileName = prg.dateiSelect
            SaveFileDialog1.Filter = My.Settings.Programmname & " (*.sfdpl)|*.sfdpl"
            SaveFileDialog1.FilterIndex = 1
            SaveFileDialog1.RestoreDirectory = True
            SaveFileDialog1.DefaultExt = "*.sfdpl"
            If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                My.Settings.Verzeichnis = Path.GetDirectoryName(SaveFileDialog1.FileName)
                ' The new path is stored before saving so that daten_speichern and later plain
                ' saves use it.
                prg.dateiSelect = SaveFileDialog1.FileName
                daten_speichern((SaveFileDialog1.FileName), False)
            End If
            ' Runs even when the save dialog was cancelled; the status bar then still shows the
            ' previous path.
            StatusBar1.Panels(0).Text = "Aktuelle Datei: " & prg.dateiSelect
            prg.menuesEinschalten()
            ' A plan with no members opens the member dialog right away.
            If ma.Count < 1 Then ToolStripMenuItemMitarbeiter.PerformClick()
        End If
    End Sub
    Private Sub ToolStripMenuItemÖffnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemÖffnen.Click
        If Directory.Exists(My.Settings.Verzeichnis) Then OpenFileDialog1.InitialDirectory = My.Settings.Verzeichnis
        ' The first filter accepts both the .sfdpl and the .dpl extension. The read-only mode
        ' comes from the NurLesen setting.
        OpenFileDialog1.Filter = "DravaVik|*.sfdpl;*.dpl|DravaVik V 1 -2 (*.dpl)|*.dpl"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.RestoreDirectory = True
        OpenFileDialog1.DefaultExt = "*.sfdpl"
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            ' Shows whatever prg.dateiSelect holds after daten_laden has run.
            daten_laden(OpenFileDialog1.FileName, My.Settings.NurLesen)
            StatusBar1.Panels(0).Text = "Aktuelle Datei: " & prg.dateiSelect
        End If
    End Sub
    Private Sub LesenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LesenToolStripMenuItem.Click
        If Directory.Exists(My.Settings.Verzeichnis) Then OpenFileDialog1.InitialDirectory = My.Settings.Verzeichnis
        OpenFileDialog1.Filter = "DravaVik|*.sfdpl;*.dpl|DravaVik V 1 -2 (*.dpl)|*.dpl"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.RestoreDirectory = True
        OpenFileDialog1.DefaultExt = "*.sfdpl"
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            ' Differs from the Open command only in always passing True for read-only, whatever
            ' the NurLesen setting says.
            daten_laden(OpenFileDialog1.FileName, True)
            StatusBar1.Panels(0).Text = "Aktuelle Datei: " & prg.dateiSelect
        End If
    End Sub
    Private Sub ToolStripMenuItemSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemSpeichern.Click
        ' Saves to the current path with no dialog.
        daten_speichern(prg.dateiSelect, False)
    End Sub
    Private Sub SpeichernUndFreigebenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SpeichernUndFreigebenToolStripMenuItem.Click
        'Speichern der Datei und Aufheben der Verriegelung
        daten_speichern(prg.dateiSelect, False)
        ' After the lock is released, the save commands are disabled so this instance cannot write
        ' to the file again.
        ToolStripMenuItemSpeichern.Enabled = False
        ToolStripMenuItemSpeichernUnter.Enabled = False
        ToolStripButtonSpeichern.Enabled = False
        Try
            ' And evaluates both sides, but File.Exists on an empty path just returns False, so
            ' nothing is deleted when no lock file is set.
            If prg.filenameLock <> "" And File.Exists(prg.filenameLock) Then File.Delete(prg.filenameLock)
            ' The menu item is hidden only if the delete succeeded. On an error the message is
            ' shown and the item stays visible for another try.
            SpeichernUndFreigebenToolStripMenuItem.Visible = False
        Catch ex2 As Exception
            MessageBox.Show(ex2.Message)
        End Try
    End Sub
    Private Sub ToolStripMenuItemSpeichernUnter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemSpeichernUnter.Click
        If Directory.Exists(My.Settings.Verzeichnis) Then SaveFileDialog1.InitialDirectory = My.Settings.Verzeichnis
        SaveFileDialog1.Filter = My.Settings.Programmname & " (*.sfdpl)|*.sfdpl"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.RestoreDirectory = True
        SaveFileDialog1.FileName = prg.dateiSelect
        SaveFileDialog1.DefaultExt = "*.sfdpl"
        ' prg.dateiSelect is not assigned in this handler. The status bar shows whatever
        ' daten_speichern leaves in it.
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            My.Settings.Verzeichnis = Path.GetDirectoryName(SaveFileDialog1.FileName)
            daten_speichern((SaveFileDialog1.FileName), False)
            StatusBar1.Panels(0).Text = "Aktuelle Datei: " & prg.dateiSelect
        End If
    End Sub
    Private Sub ToolStripMenuItemDrucken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemDrucken.Click
        ' Opens the print dialog only when the plan has at least one member.
        If ma.Count > 0 Then FrmDruck.ShowDialog()
    End Sub
    Private Sub ToolStripMenuItemOptionen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemOptionen.Click
        FormOptionen.ShowDialog()
        ' ShowDialog is modal, so the view is redrawn only after the options dialog has closed.
        ClassAnzeige.refresh()
    End Sub
    Private Sub EndeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EndeToolStripMenuItem.Click
        Close()
    End Sub
    '----------------------------------------------------------------------------------
    '           Einstellungen - Menuitem
    '----------------------------------------------------------------------------------
    Private Sub ToolStripMenuItemMitarbeiter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemMitarbeiter.Click
        FrmMitglieder.ShowDialog()
    End Sub
    Private Sub ToolStripMenuItemSicherheit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemSicherheit.Click
        ' At security level 1 the login dialog comes first, and the security dialog opens only if
        ' user is 0 or more afterwards. At any other level it opens directly.
        If prg.sicherheitsStufe = 1 Then
            FrmAnmeldung.ShowDialog()
            If user >= 0 Then FrmSicherheit.ShowDialog()
        Else : FrmSicherheit.ShowDialog()
        End If
    End Sub
    Private Sub ToolStripMenuItemFeiertage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemFeiertage.Click
        FrmFeiertage.ShowDialog()
    End Sub
    Private Sub ToolStripMenuItemMonatLöschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemMonatLöschen.Click
        ' Clearing works only in the times view and needs a Yes answer.
        If prg.Anzeige = ClassProgramm.MyAnzeige.Zeiten Then
            If MessageBox.Show("Sollen wirklich alle Zeiten des Monats gelöscht werden?", "Zeiten löschen", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                Dim t As Integer
                Dim k As Integer
                ' Sets a zero TimeSpan for every day number 1 to 31 and every slot 1 to 20 of the
                ' selected member in the current month: 31 × 20 = 620 calls, whatever the month's
                ' real length.
                For t = 1 To 31
                    For k = 1 To 20
                        maSel.set_zeiten(t, prg.monat, k, New TimeSpan)
                    Next
                Next
                ClassAnzeige.refresh()
            End If
        End If
    End Sub

    Private Sub ToolStripMenuItemAnsicht200_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemAnsicht200.Click
        ' Each fixed zoom entry stores its factor (2 = 200 %), turns off page-width mode in both
        ' the menu check mark and the setting, and rebuilds the view with the new size.
        My.Settings.Zoom = 2
        ToolStripMenuItemAnsichtSeitenbreite.Checked = False
        My.Settings.AnsichtSeitenbreite = False
        ClassAnzeige.InitAnzeige()
    End Sub

    Private Sub ToolStripMenuItemAnsicht50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemAnsicht50.Click
        My.Settings.Zoom = 0.5
        ToolStripMenuItemAnsichtSeitenbreite.Checked = False
        My.Settings.AnsichtSeitenbreite = False
        ClassAnzeige.InitAnzeige()
    End Sub

    Private Sub ToolStripMenuItemAnsicht75_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemAnsicht75.Click
        My.Settings.Zoom = 0.75
        ToolStripMenuItemAnsichtSeitenbreite.Checked = False
        My.Settings.AnsichtSeitenbreite = False
        ClassAnzeige.InitAnzeige()
    End Sub

    Private Sub ToolStripMenuItemAnsicht100_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemAnsicht100.Click
        My.Settings.Zoom = 1
        ToolStripMenuItemAnsichtSeitenbreite.Checked = False
        My.Settings.AnsichtSeitenbreite = False
        ClassAnzeige.InitAnzeige()
    End Sub

    Private Sub ToolStripMenuItemAnsicht150_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemAnsicht150.Click
        My.Settings.Zoom = 1.5
        ToolStripMenuItemAnsichtSeitenbreite.Checked = False
        My.Settings.AnsichtSeitenbreite = False
        ClassAnzeige.InitAnzeige()
    End Sub

    Private Sub ToolStripMenuItemAnsichtSeitenbreite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemAnsichtSeitenbreite.Click
        ' Toggles page-width mode. The setting mirrors the check mark, and InitAnzeige rebuilds
        ' the layout for the new mode.
        ToolStripMenuItemAnsichtSeitenbreite.Checked = Not ToolStripMenuItemAnsichtSeitenbreite.Checked
        My.Settings.AnsichtSeitenbreite = ToolStripMenuItemAnsichtSeitenbreite.Checked
        ClassAnzeige.InitAnzeige()
    End Sub
    Private Sub ToolStripMenuItemHilfeAnzeigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemHilfeAnzeigen.Click
        ' Opens the help file named by the HelpProvider's namespace, with this form as owner.
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
    End Sub
End Class
