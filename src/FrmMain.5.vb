' Event handlers of the main form that turn menu, toolbar, combo box, tab and text box input into
' changes of the shared program state (prg, punkteWert, maSel, My.Settings) and then repaint
' PictureBox1 or call ClassAnzeige.refresh or InitAnzeige. Most handlers check Focused so that
' only user input acts, and code that sets controls never triggers them. A monitoring timer
' reloads the selected file through a temporary copy whenever its last write time moves past
' file_lasttime. The quick-print handler builds a millimetre coordinate system, corrects it for
' the printer's physical margin and the user's scale and shift settings, and then lets
' anzeige.paint draw the page. The file menu opens, creates, saves and releases the plan file.
Imports System.Runtime.InteropServices  'für Printer Zugriffe
Imports System.IO
Imports Microsoft.Win32

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form


#Region "Menü Modus Punkte"

    ''' <summary>
    ''' Sends the value "3" to setze_punkte; ComboBoxPunkte index 7 also reaches this handler
    ''' through PerformClick.
    ''' </summary>
    Private Sub MenuItemP3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemP3.Click
        setze_punkte("3")
    End Sub
    ''' <summary>
    ''' setzt die Punkte aller Mitarbeiter auf 0
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub MenuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        ' Walks a fixed grid of 12 months by 31 days for every month, including days a month does
        ' not have, by rows 1 to 5, which makes 1860 cells; only slot 0 of the last index is
        ' reset, and it is set to an empty string, not to "0".
        For monat As Integer = 1 To 12
            For tag As Integer = 1 To 31
                For zeilen As Integer = 1 To 5
                    punkteWert(zeilen).tag(tag, monat, 0) = ""
                Next
            Next
        Next
        ' The grid is drawn from punkteWert, so a repaint is needed before the cleared values
        ' show.
        PictureBox1.Refresh()
    End Sub
#End Region

#Region "Menü Verbinden"
    Private Sub MenuItemVerbinden_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Asks for a network folder through the tool's input message box; the answer is neither
        ' read nor stored here.
        sf.MSG("Netzwerkverbindung herstellen", "Bitte geben Sie das Netzwerkverzeichnis an!", ClassSFTool.MyMessageBox.Input)
    End Sub

#End Region

#Region "Teamwahl Mouse und KeyDown"
    Private Sub ComboBoxTeamwahl_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ComboBoxTeamwahl.MouseClick
        ' The call is skipped when the list is empty, so clicking an empty team box leaves the
        ' buttons as they are.
        If ComboBoxTeamwahl.Items.Count > 0 Then
            prg.setTeamMitarbeiterButtons(False)
        End If
    End Sub

    Private Sub ComboBoxTeamwahl_SelectedIndexChanged_2(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxTeamwahl.SelectedIndexChanged
        ' Runs on every index change, including ones set in code, while the setting below is
        ' written only for user changes.
        prg.setTeamMitarbeiterButtons(False)
        If ComboBoxTeamwahl.Focused Then

            ' Stores the state of RadioButtonTeam, not the selected combo entry; the Focused check
            ' keeps loading code that fills the combo box from writing this setting.
            My.Settings.DienstplanTeamGewählt = RadioButtonTeam.Checked ' Wert separat für jeden klient
        End If

    End Sub


#End Region

#Region "Prozesse für ückerwachung"
    Private Sub TimerÜberwachung_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerÜberwachung.Tick
        Dim dateiVergleich As String = ""

        ' VB string comparison treats Nothing as an empty string, so the whole check is skipped
        ' until a file has been selected.
        If prg.dateiSelect > "" Then    'prg.dateiselect
            ' The timer stays off while the file is compared and reloaded, so a slow load cannot
            ' start a second tick on top of the first; it is turned back on at the end, also after
            ' an exception.
            TimerÜberwachung.Enabled = False
            Try
                If File.Exists(prg.dateiSelect) Then
                    ' Reloads only when the file was written after the last time stored; for
                    ' example, if another workstation saves after the last load, its newer write
                    ' time passes this test once, and then file_lasttime is moved up to that time.
                    If File.GetLastWriteTime(prg.dateiSelect) > file_lasttime Then
                        StatusBar1.Refresh()    ' zeigt Mehrfachverbindung

                        If file_netzfilename > "" Then
                            ' Turns off the network save timer so that it cannot write the old
                            ' data over the file that is about to be reloaded; this handler does
                            ' not turn it back on.
                            TimerNetzSpeichern.Enabled = False
                        End If

                        'letzte änderung merken
                        file_lasttime = File.GetLastWriteTime(prg.dateiSelect)
                        ' Loads from a copy in the temp folder instead of the shared file itself,
                        ' with overwrite set, so a copy left by an earlier tick does not stop the
                        ' load.
                        File.Copy(prg.dateiSelect, Path.GetTempPath & Path.GetFileName(prg.dateiSelect), True)
                        ' Keeps the real path, because prg.dateiSelect points at the temp copy
                        ' while daten_laden runs and must be set back afterwards.
                        dateiVergleich = prg.dateiSelect

                        prg.dateiSelect = Path.GetTempPath & Path.GetFileName(prg.dateiSelect)
                        daten_laden(prg.dateiSelect, My.Settings.NurLesen)
                        ' At this point prg.dateiSelect is already the temp path, so taking its
                        ' file name and joining it with the temp folder again gives the same copy
                        ' that was loaded.
                        File.Delete(Path.GetTempPath & Path.GetFileName(prg.dateiSelect))
                        prg.dateiSelect = dateiVergleich
                        StatusBarPanel1.Text = "Aktuelle Datei: " & prg.dateiSelect
                    End If
                Else
                    ' The file is gone or cannot be reached; only the status bar is repainted and
                    ' the stored time is left alone, so the file reloads once it is back and
                    ' newer.
                    StatusBar1.Refresh()    ' zeigt Mehrfachverbindung
                End If
            Catch ex As Exception
                ' dateiVergleich is set only once the copy has been made, so the real path is put
                ' back only if the swap may already have happened.
                If dateiVergleich > "" Then prg.dateiSelect = dateiVergleich
                StatusBar1.Refresh()    ' zeigt Mehrfachverbindung
            End Try
            TimerÜberwachung.Enabled = True
        End If
    End Sub
#End Region

#Region "Tabs"
    Private Sub PictureBoxButtonLinks1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBoxTabPageLinks1.Paint
        ' Tab picture boxes 1 to 5 map to button indexes 0 to 4; the painter gets the clip size so
        ' each button is drawn to its own box.
        tab.TabButtonLinksPaint(e.Graphics, e.ClipRectangle.Size, 0)
    End Sub

    Private Sub PictureBoxTabPageLinks2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBoxTabPageLinks2.Click
        ' Selects the second left tab; index 1 matches the one given to its paint handler.
        tab.selectButtonLinks(1)
    End Sub
    Private Sub PictureBoxTabPageLinks2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBoxTabPageLinks2.Paint
        tab.TabButtonLinksPaint(e.Graphics, e.ClipRectangle.Size, 1)
    End Sub

    Private Sub PictureBoxTabPageLinks3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBoxTabPageLinks3.Click
        tab.selectButtonLinks(2)
    End Sub
    Private Sub PictureBoxTabPageLinks3_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBoxTabPageLinks3.Paint
        tab.TabButtonLinksPaint(e.Graphics, e.ClipRectangle.Size, 2)
    End Sub

    Private Sub PictureBoxTabPageLinks4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBoxTabPageLinks4.Click
        tab.selectButtonLinks(3)
    End Sub
    Private Sub PictureBoxTabPageLinks4_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBoxTabPageLinks4.Paint
        tab.TabButtonLinksPaint(e.Graphics, e.ClipRectangle.Size, 3)
    End Sub

    Private Sub PictureBoxTabPageLinks5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBoxTabPageLinks5.Click
        tab.selectButtonLinks(4)
    End Sub
    Private Sub PictureBoxTabPageLinks5_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBoxTabPageLinks5.Paint
        tab.TabButtonLinksPaint(e.Graphics, e.ClipRectangle.Size, 4)
    End Sub

#End Region

#Region "ComboBox Urlaub"

    Private Sub ComboBoxEintrag_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEintrag.SelectedIndexChanged

        ' Only user choices act; setting SelectedIndex back to 0 below raises this event again,
        ' but index 0 matches no case, and setting 0 again raises nothing more.
        If ComboBoxEintrag.Focused Then
            ' Indexes without a case, such as 0, 9 to 11 and 22 to 24, do nothing apart from the
            ' reset; each other index runs the click handler of its menu item, so combo box and
            ' menu share one code path.
            Select Case ComboBoxEintrag.SelectedIndex
                Case 1
                    MenuItemLeer.PerformClick()
                Case 2
                    MenuItemUrlaub.PerformClick()
                Case 3
                    MenuItemUrlaubHalb.PerformClick()
                Case 4
                    MenuItemKrank.PerformClick()
                Case 5
                    MenuItemDienstreise.PerformClick()
                Case 6
                    MenuItemLehrgang.PerformClick()
                Case 7
                    MenuItem31.PerformClick()
                Case 8
                    MenuItem34.PerformClick()
                Case 12
                    MenuItemSchicht1.PerformClick()
                Case 13
                    MenuItemSchicht2.PerformClick()
                Case 14
                    MenuItemSchicht3.PerformClick()
                Case 15
                    MenuItemSchicht4.PerformClick()
                Case 16
                    MenuItemSchicht5.PerformClick()
                Case 17
                    MenuItemSchicht6.PerformClick()
                Case 18
                    MenuItemSchicht7.PerformClick()
                Case 19
                    MenuItemSchicht8.PerformClick()
                Case 20
                    MenuItemschicht9.PerformClick()
                Case 21
                    MenuItemSchicht10.PerformClick()
                Case 25
                    MenuItemSonstiges1.PerformClick()
                Case 26
                    MenuItemSonstiges2.PerformClick()
                Case 27
                    MenuItemSonstiges3.PerformClick()
                Case 28
                    MenuItemSonstiges4.PerformClick()
                Case 29
                    MenuItemSonstiges5.PerformClick()
                Case 30
                    MenuItemSonstiges6.PerformClick()
                Case 31
                    MenuItemSonstiges7.PerformClick()
                Case 32
                    MenuItemSonstiges8.PerformClick()
                Case 33
                    MenuItemSonstiges9.PerformClick()
                Case 34
                    MenuItemSonstiges10.PerformClick()
                Case 35
                    MenuItemSonstiges11.PerformClick()
                Case 36
                    MenuItemSonstiges12.PerformClick()
                Case 37
                    MenuItemSonstiges13.PerformClick()
                Case 38
                    MenuItemSonstiges14.PerformClick()
                Case 39
                    MenuItemSonstiges15.PerformClick()
                Case 40
                    MenuItemSonstiges16.PerformClick()
                Case 41
                    MenuItemSonstiges17.PerformClick()
                Case 42
                    MenuItemSonstiges18.PerformClick()
                Case 43
                    MenuItemSonstiges19.PerformClick()
                Case 44
                    MenuItemSonstiges20.PerformClick()
                Case 45
                    MenuItemSonstiges21.PerformClick()
                Case 46
                    MenuItemSonstiges22.PerformClick()
                Case 47
                    MenuItemSonstiges23.PerformClick()
                Case 48
                    MenuItemSonstiges24.PerformClick()
                Case 49
                    MenuItemSonstiges25.PerformClick()
                Case 50
                    MenuItemSonstiges26.PerformClick()
                Case 51
                    MenuItemSonstiges27.PerformClick()
                Case 52
                    MenuItemSonstiges28.PerformClick()
                Case 53
                    MenuItemSonstiges29.PerformClick()
                Case 54
                    MenuItemSonstiges30.PerformClick()
                Case 55
                    MenuItemSonstiges31.PerformClick()
                Case 56
                    MenuItemSonstiges32.PerformClick()
                Case 57
                    MenuItemSonstiges33.PerformClick()
                Case 58
                    MenuItemSonstiges34.PerformClick()
                Case 59
                    MenuItemSonstiges35.PerformClick()
                Case 60
                    MenuItemSonstiges36.PerformClick()
                Case 61
                    MenuItemSonstiges37.PerformClick()
                Case 62
                    MenuItemSonstiges38.PerformClick()
                Case 63
                    MenuItemSonstiges39.PerformClick()
                Case 64
                    MenuItemSonstiges40.PerformClick()
            End Select

            ' Puts the combo box back on its first entry, so the same entry can be chosen again
            ' for the next cell.
            ComboBoxEintrag.SelectedIndex = 0
        End If
    End Sub
#End Region

#Region "ComboBox Anzeige"

    Private Sub CheckBoxAnwesenheit_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxAnwesenheit.CheckedChanged
        ' The Focused check keeps code that sets the check box from the settings from writing the
        ' setting back and repainting.
        If CheckBoxAnwesenheit.Focused Then
            My.Settings.AnzeigeAnwesenheit = CheckBoxAnwesenheit.Checked
            ClassAnzeige.refresh()
        End If


    End Sub

    Private Sub TextBoxTitel_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxTitel.LostFocus
        ' Leaving the box commits the title; Return commits it as well, so pressing Return and
        ' then leaving stores the same text twice and repaints twice.
        prg.titel = TextBoxTitel.Text
        ClassAnzeige.refresh()
    End Sub
    Private Sub ButtonGenehmigen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonGenehmigen.Click
        ' The button runs the menu item's click handler, so both share one code path.
        MenuItemGenehmigen.PerformClick()
    End Sub

    Private Sub CheckBoxLegende_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxLegende.CheckedChanged
        ' Same guard as for the attendance check box: only a user click changes the setting and
        ' repaints.
        If CheckBoxLegende.Focused Then
            My.Settings.AnzeigeLegende = CheckBoxLegende.Checked
            ClassAnzeige.refresh()
        End If
    End Sub

    Private Sub TextBoxTitel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxTitel.KeyDown

        ' Return commits the title at once without waiting for the box to lose focus.
        If e.KeyCode = Keys.Return Then
            prg.titel = TextBoxTitel.Text
            ClassAnzeige.refresh()
        End If

    End Sub

    Private Sub LinkLabelBezeichnungen_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelBezeichnungen.LinkClicked
        ' Each link creates its own options dialog opened on tab 3; the dialog is modal, so the
        ' main form waits until it closes.
        Dim myFrmOptionen As New FormOptionen
        myFrmOptionen.TabControl1.SelectedIndex = 3
        myFrmOptionen.ShowDialog()
    End Sub

    Private Sub LinkLabelFonts_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelFonts.LinkClicked
        ' Opens the same options tab as the other two links.
        Dim myFrmOptionen As New FormOptionen
        myFrmOptionen.TabControl1.SelectedIndex = 3
        myFrmOptionen.ShowDialog()

    End Sub

    Private Sub LinkLabelFarben_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelFarben.LinkClicked

        ' Opens the same options tab as the other two links.
        Dim myFrmOptionen As New FormOptionen
        myFrmOptionen.TabControl1.SelectedIndex = 3
        myFrmOptionen.ShowDialog()

    End Sub

    Private Sub TextBoxTitelZeiten_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxTitelZeiten.TextChanged

    End Sub

    Private Sub TextBoxTitelZeiten_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxTitelZeiten.KeyDown
        ' Same commit rule as for the main title, written to prg.titelZeiten.
        If e.KeyCode = Keys.Return Then
            prg.titelZeiten = TextBoxTitelZeiten.Text
            ClassAnzeige.refresh()
        End If
    End Sub

    Private Sub TextBoxTitelZeiten_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxTitelZeiten.LostFocus
        ' Commits the second title when the box loses focus, as Return does.
        prg.titelZeiten = TextBoxTitelZeiten.Text
        ClassAnzeige.refresh()
    End Sub

#End Region


#Region "UpDown szahl der Monate"


    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Tab indexes start at 0 and months at 1, so the first tab gives month 1 and the twelfth
        ' gives 12.
        prg.monat = TabControl1.SelectedIndex + 1
        ' The list for the new month is built before the repaint, so the picture box never draws
        ' the list of the month selected before.
        Class_Mitglieder.createMalist(prg.monat)
        PictureBox1.Refresh()

    End Sub

#End Region

#Region "PrintPage Schnelldruck"
    Private Sub PrintDocumentSchnelldruck_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocumentSchnelldruck.PrintPage

        ' The page is set up in order: rendering quality, millimetre units, then a reset so that
        ' no transform from an earlier page carries over.
        e.Graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAliasGridFit

        e.Graphics.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality

        ' From here on, world coordinates and all shifts below are in millimetres.
        e.Graphics.PageUnit = GraphicsUnit.Millimeter

        e.Graphics.ResetTransform()
        Try
            Dim HDC As IntPtr
            Dim OffsetX, OffsetY As Integer
            ' The device context is locked only long enough to read the printer's physical
            ' offsets, which are given in device pixels.
            HDC = e.Graphics.GetHdc()
            Try

                OffsetX = GetDeviceCaps(HDC, 112) ' PHYSICALOFFSETX
                OffsetY = GetDeviceCaps(HDC, 113) ' PHYSICALOFFSETY

            Finally
                ' The HDC must be released before the Graphics object is used again, also when
                ' GetDeviceCaps fails (no gdi32 under Mono); the page then prints uncorrected.
                e.Graphics.ReleaseHdc(HDC)
            End Try
            ' Turns pixels into millimetres by dividing by pixels per millimetre; for example, an
            ' offset of 100 pixels at 600 dpi is 100 / (600 / 25.4), which is about 4.23 mm, and
            ' the origin moves back by that amount so that 0,0 is the paper edge, not the
            ' printable edge.
            e.Graphics.TranslateTransform(-OffsetX / (e.Graphics.DpiX / 25.4), -OffsetY / (e.Graphics.DpiY / 25.4))
        Catch ex As Exception
            ' If the offsets cannot be read, the error is logged and printing goes on without the
            ' margin correction.
            sf.fehlerLog("getdc - " & ex.Message)
        End Try
        ' VB's / operator divides as floating point, so 90 / 100 gives 0.9 and not 0; scaling is
        ' skipped at 100 percent on both axes.
        If My.Settings.DruckProzentX <> 100 Or My.Settings.DruckProzentY <> 100 Then
            e.Graphics.ScaleTransform(Convert.ToSingle(My.Settings.DruckProzentX / 100), Convert.ToSingle(My.Settings.DruckProzentY / 100))
        End If

        'Versatz
        If My.Settings.DruckJustierungX <> 0 Or My.Settings.DruckJustierungY <> 0 Then
            ' The graphics transforms are applied in reverse order to points by default, so this
            ' shift is scaled too; a shift of 10 with DruckProzentX at 90 moves the print 9 mm on
            ' the paper.
            e.Graphics.TranslateTransform(Convert.ToSingle(My.Settings.DruckJustierungX), Convert.ToSingle(My.Settings.DruckJustierungY))
        End If

        ' The flag is set only while anzeige.paint draws, so shared drawing code can tell a
        ' printed page from a screen repaint.
        drucken = True

        anzeige.paint(e.Graphics, 1)

        drucken = False

        ' When the painter leaves druck_neueseite above 0, the print document raises this event
        ' again for the next page.
        If druck_neueseite > 0 Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If

    End Sub
#End Region

#Region "ComboBoxPunkte"
    Private Sub ComboBoxPunkte_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxPunkte.SelectedIndexChanged

        ' Same pattern as ComboBoxEintrag: only user choices act, the reset to index 0 raises
        ' nothing further, and indexes 1 to 7 run the point menu items in the order listed.
        If ComboBoxPunkte.Focused Then
            Select Case ComboBoxPunkte.SelectedIndex
                Case 1
                    MenuItemPm3.PerformClick()
                Case 2
                    MenuItemPm2.PerformClick()
                Case 3
                    MenuItemPm1.PerformClick()
                Case 4
                    MenuItemP0.PerformClick()
                Case 5
                    MenuItemP1.PerformClick()
                Case 6
                    MenuItemP2.PerformClick()
                Case 7
                    MenuItemP3.PerformClick()
            End Select
            ComboBoxPunkte.SelectedIndex = 0
        End If
    End Sub

#End Region

#Region "Menu Sonstiges"
    Private Sub MenuItemSonstiges11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges11.Click
        ' Each Sonstiges item sends its own name as the key to setze_termin and then repaints the
        ' grid so that the new entry shows.
        setze_termin("Sonstiges11")
        PictureBox1.Refresh()
    End Sub
    Private Sub MenuItemSonstiges12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges12.Click
        ' Same pattern as above, with the key for item 12.
        setze_termin("Sonstiges12")
        PictureBox1.Refresh()
    End Sub
    Private Sub MenuItemSonstiges13_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges13.Click
        ' Same pattern as above, with the key for item 13.
        setze_termin("Sonstiges13")
        PictureBox1.Refresh()
    End Sub
    Private Sub MenuItemSonstiges14_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges14.Click
        ' Same pattern as above, with the key for item 14.
        setze_termin("Sonstiges14")
        PictureBox1.Refresh()
    End Sub
    Private Sub MenuItemSonstiges15_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges15.Click
        ' Same pattern as above, with the key for item 15.
        setze_termin("Sonstiges15")
        PictureBox1.Refresh()
    End Sub
    Private Sub MenuItemSonstiges16_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges16.Click
        ' Same pattern as above, with the key for item 16.
        setze_termin("Sonstiges16")
        PictureBox1.Refresh()
    End Sub
    Private Sub MenuItemSonstiges17_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges17.Click
        ' Same pattern as above, with the key for item 17.
        setze_termin("Sonstiges17")
        PictureBox1.Refresh()
    End Sub
    Private Sub MenuItemSonstiges18_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges18.Click
        ' Same pattern as above, with the key for item 18.
        setze_termin("Sonstiges18")
        PictureBox1.Refresh()
    End Sub
    Private Sub MenuItemSonstiges19_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges19.Click
        ' Same pattern as above, with the key for item 19.
        setze_termin("Sonstiges19")
        PictureBox1.Refresh()
    End Sub
    Private Sub MenuItemSonstiges20_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges20.Click
        ' Same pattern as above, with the key for item 20.
        setze_termin("Sonstiges20")
        PictureBox1.Refresh()
    End Sub
    Private Sub MenuItemSonstiges21_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges21.Click
        ' Same pattern as above, with the key for item 21.
        setze_termin("Sonstiges21")
        PictureBox1.Refresh()
    End Sub
    Private Sub MenuItemSonstiges22_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges22.Click
        ' Same pattern as above, with the key for item 22.
        setze_termin("Sonstiges22")
        PictureBox1.Refresh()
    End Sub
    Private Sub MenuItemSonstiges23_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges23.Click
        ' Same pattern as above, with the key for item 23.
        setze_termin("Sonstiges23")
        PictureBox1.Refresh()
    End Sub
    Private Sub MenuItemSonstiges24_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges24.Click
        ' Same pattern as above, with the key for item 24.
        setze_termin("Sonstiges24")
        PictureBox1.Refresh()
    End Sub
    Private Sub MenuItemSonstiges25_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges25.Click
        ' Same pattern as above, with the key for item 25.
        setze_termin("Sonstiges25")
        PictureBox1.Refresh()
    End Sub
    Private Sub MenuItemSonstiges26_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges26.Click
        ' Same pattern as above, with the key for item 26.
        setze_termin("Sonstiges26")
        PictureBox1.Refresh()
    End Sub
    Private Sub MenuItemSonstiges27_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges27.Click
        ' Same pattern as above, with the key for item 27.
        setze_termin("Sonstiges27")
        PictureBox1.Refresh()
    End Sub
    Private Sub MenuItemSonstiges28_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges28.Click
        ' Same pattern as above, with the key for item 28.
        setze_termin("Sonstiges28")
        PictureBox1.Refresh()
    End Sub
    Private Sub MenuItemSonstiges29_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges29.Click
        ' Same pattern as above, with the key for item 29.
        setze_termin("Sonstiges29")
        PictureBox1.Refresh()
    End Sub
    Private Sub MenuItemSonstiges30_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges30.Click
        ' Same pattern as above, with the key for item 30.
        setze_termin("Sonstiges30")
        PictureBox1.Refresh()
    End Sub
    Private Sub MenuItemSonstiges31_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges31.Click
        ' Same pattern as above, with the key for item 31.
        setze_termin("Sonstiges31")
        PictureBox1.Refresh()
    End Sub
    Private Sub MenuItemSonstiges32_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges32.Click
        ' Same pattern as above, with the key for item 32.
        setze_termin("Sonstiges32")
        PictureBox1.Refresh()
    End Sub
    Private Sub MenuItemSonstiges33_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges33.Click
        ' Same pattern as above, with the key for item 33.
        setze_termin("Sonstiges33")
        PictureBox1.Refresh()
    End Sub
    Private Sub MenuItemSonstiges34_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges34.Click
        ' Same pattern as above, with the key for item 34.
        setze_termin("Sonstiges34")
        PictureBox1.Refresh()
    End Sub
    Private Sub MenuItemSonstiges35_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges35.Click
        ' Same pattern as above, with the key for item 35.
        setze_termin("Sonstiges35")
        PictureBox1.Refresh()
    End Sub
    Private Sub MenuItemSonstiges36_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges36.Click
        ' Same pattern as above, with the key for item 36.
        setze_termin("Sonstiges36")
        PictureBox1.Refresh()
    End Sub
    Private Sub MenuItemSonstiges37_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges37.Click
        ' Same pattern as above, with the key for item 37.
        setze_termin("Sonstiges37")
        PictureBox1.Refresh()
    End Sub
    Private Sub MenuItemSonstiges38_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges38.Click
        ' Same pattern as above, with the key for item 38.
        setze_termin("Sonstiges38")
        PictureBox1.Refresh()
    End Sub
    Private Sub MenuItemSonstiges39_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges39.Click
        ' Same pattern as above, with the key for item 39.
        setze_termin("Sonstiges39")
        PictureBox1.Refresh()
    End Sub
    Private Sub MenuItemSonstiges40_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges40.Click
        ' Same pattern as above, with the key for item 40; it is also the last entry of
        ' ComboBoxEintrag, index 64.
        setze_termin("Sonstiges40")
        PictureBox1.Refresh()
    End Sub
#End Region

    Private Sub LinkLabelZeitenänder_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelZeitenänder.LinkClicked
        ' Opens the same employee dialog as the Edit menu, by clicking that menu item.
        ToolStripMenuItemMitarbeiter.PerformClick()
    End Sub


#Region "Menu Start"

#Region "neue Datei"
    ''' <summary>
    ''' Menüeintrag Start->Neue Datei erzeugen
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ToolStripMenuItemNeu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItemNeu.Click
        ' The settings dialog must be confirmed before anything else happens; on cancel, nothing
        ' changes.
        Dim frmDateinew As New FrmEinstellungen
        ' löscht alle eingaben und ermöglicht eine neue Eingabe
        If frmDateinew.ShowDialog = Windows.Forms.DialogResult.OK Then

            With SaveFileDialog1

                .InitialDirectory = My.Settings.Verzeichnis 'VerzeichnisAbspeichern
                ' The current file name is shown as the default, so keeping it overwrites the
                ' current file.
                .FileName = prg.dateiSelect
                .Filter = My.Settings.Programmname & " (*.sfdpl)|*.sfdpl"
                .FilterIndex = 1
                .RestoreDirectory = True
                .DefaultExt = "*.sfdpl"


                ' Only a confirmed save dialog changes the directory and the file name and saves;
                ' if the dialog is cancelled, the status line and menus below are still updated
                ' with the file name used before.
                If .ShowDialog() = DialogResult.OK Then
                    My.Settings.Verzeichnis = Path.GetDirectoryName(SaveFileDialog1.FileName)  ' merkt sich das Verzeichnis

                    prg.dateiSelect = .FileName
                    ' Saves at once, so the new file exists on disk right after it is created.
                    daten_speichern(.FileName, False)
                End If
            End With

            StatusBar1.Panels(0).Text = "Aktuelle Datei: " & prg.dateiSelect

            ' Menus are turned on whether or not the save dialog was confirmed.
            prg.menuesEinschalten()

            ' With no employees yet, the employee dialog opens at once, so a new plan starts with
            ' data entry.
            If ma.Count < 1 Then
                ToolStripMenuItemMitarbeiter.PerformClick()
            End If
        End If

    End Sub

#End Region

#Region "Daten öffnen"
    Private Sub ToolStripMenuItemÖffnen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemÖffnen.Click
        ' Daten öffnen
        With OpenFileDialog1
            ' The stored folder is used only if it still exists, so a folder that has been removed
            ' does not affect the dialog.
            If Directory.Exists(My.Settings.Verzeichnis) Then
                OpenFileDialog1.InitialDirectory = My.Settings.Verzeichnis
            End If
            ' The first filter shows both file types; the second limits the list to .dpl files.
            .Filter = "DravaVik|*.sfdpl;*.dpl|DravaVik V 1 -2 (*.dpl)|*.dpl"
            .FilterIndex = 1
            .RestoreDirectory = True
            .DefaultExt = "*.sfdpl"
            If .ShowDialog() = DialogResult.OK Then
                ' Read-only mode follows the NurLesen setting, unlike the read entry below, which
                ' always loads read-only.
                daten_laden(.FileName, My.Settings.NurLesen)
                ' The status line shows prg.dateiSelect as it stands after daten_laden returns.
                StatusBar1.Panels(0).Text = "Aktuelle Datei: " & prg.dateiSelect
            End If
        End With

    End Sub

#End Region

#Region "Neue Punkte einlesen"
    Private Sub LesenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LesenToolStripMenuItem.Click
        ' Daten schreibgeschützt laden

        With OpenFileDialog1
            If Directory.Exists(My.Settings.Verzeichnis) Then
                OpenFileDialog1.InitialDirectory = My.Settings.Verzeichnis
            End If
            .Filter = "DravaVik|*.sfdpl;*.dpl|DravaVik V 1 -2 (*.dpl)|*.dpl"
            .FilterIndex = 1
            .RestoreDirectory = True
            .DefaultExt = "*.sfdpl"

            If .ShowDialog() = DialogResult.OK Then
                ' Same dialog setup as Open, but True forces a read-only load whatever NurLesen
                ' holds.
                daten_laden(.FileName, True)
                StatusBar1.Panels(0).Text = "Aktuelle Datei: " & prg.dateiSelect
            End If
        End With
    End Sub
#End Region

#Region "Speichern"

    Private Sub ToolStripMenuItemSpeichern_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemSpeichern.Click

        ' Saves to the current path without a dialog.
        daten_speichern(prg.dateiSelect, False)


    End Sub

    Private Sub SpeichernUndFreigebenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SpeichernUndFreigebenToolStripMenuItem.Click

        ' Saves first and then turns off all save commands in menu and toolbar, so the released
        ' file cannot be written again from this instance.
        daten_speichern(prg.dateiSelect, False)

        ToolStripMenuItemSpeichern.Enabled = False
        ToolStripMenuItemSpeichernUnter.Enabled = False
        ' Button
        Me.ToolStripButtonSpeichern.Enabled = False
        Try
            ' Removes the lock file only if a name is stored and the file still exists; any I/O
            ' error is shown in a message box, and the save commands then stay disabled.
            If prg.filenameLock <> "" And File.Exists(prg.filenameLock) Then
                File.Delete(prg.filenameLock)
            End If
            prg.filenameLock = ""
            ' The release entry is hidden once the lock file name has been cleared.
            SpeichernUndFreigebenToolStripMenuItem.Visible = False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub ToolStripMenuItemSpeichernUnter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemSpeichernUnter.Click

        With SaveFileDialog1

            ' Same dialog setup as New, with the stored folder used only if it still exists.
            If Directory.Exists(My.Settings.Verzeichnis) Then
                SaveFileDialog1.InitialDirectory = My.Settings.Verzeichnis
            End If
            .Filter = My.Settings.Programmname & " (*.sfdpl)|*.sfdpl"
            .FilterIndex = 1
            .RestoreDirectory = True
            .FileName = prg.dateiSelect
            .DefaultExt = "*.sfdpl"


            If .ShowDialog() = DialogResult.OK Then
                ' Only a confirmed dialog stores the folder and writes the file; on cancel,
                ' nothing changes.
                My.Settings.Verzeichnis = Path.GetDirectoryName(SaveFileDialog1.FileName)  ' merkt sich das Verzeichnis

                daten_speichern(.FileName, False)
                StatusBar1.Panels(0).Text = "Aktuelle Datei: " & prg.dateiSelect
            End If
        End With

    End Sub
#End Region

#Region "Drucken"
    Private Sub ToolStripMenuItemDrucken_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemDrucken.Click
        ' Printing is offered only when at least one employee exists.
        If ma.Count > 0 Then
            FrmDruck.ShowDialog()
        End If
    End Sub

#End Region

#Region "Optionen"
    Private Sub ToolStripMenuItemOptionen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemOptionen.Click
        ' The options dialog is modal; the display is refreshed after it closes so that changed
        ' options show.
        FormOptionen.ShowDialog()
        ClassAnzeige.refresh()
    End Sub

#End Region

#Region "Beenden"
    Private Sub EndeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EndeToolStripMenuItem.Click

        ' Close raises the form's closing events instead of ending the process directly.
        Me.Close()
    End Sub

#End Region

#End Region

#Region "Menu Bearbeiten"

#Region "Mitarbeiter"
    ''' <summary>
    ''' Mitarbeiter Form öffnen
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ToolStripMenuItemMitarbeiter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemMitarbeiter.Click
        FrmMitglieder.ShowDialog()
    End Sub

#End Region

    Private Sub ToolStripMenuItemSicherheit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemSicherheit.Click
        ' sicherheit anmelden
        If prg.sicherheitsStufe = ClassProgramm.MySicherheit.Pinnummer Then
            Dim userVorher As Integer = user
            FrmAnmeldung.ShowDialog()
            If user >= 0 Then
                FrmSicherheit.ShowDialog()
            Else
                ' On a failed or cancelled login, the user from before is put back, so the attempt
                ' changes nothing.
                user = userVorher
            End If
        Else
            ' Without PIN security, the security dialog opens at once.
            FrmSicherheit.ShowDialog()
        End If

    End Sub


#End Region

#Region "Menu Extras"

#Region "Feiertage bezeichnen"
    ''' <summary>
    ''' Brückentage eigenltich Feiertage eingeben
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ToolStripMenuItemFeiertage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemFeiertage.Click
        ' Modal dialog for entering holiday names; this handler does nothing after it closes.
        FrmFeiertage.ShowDialog()
    End Sub


#End Region

#Region "urlaub eines monats löschen"
    Private Sub ToolStripMenuItemMonatLöschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemMonatLöschen.Click
        ' Acts only in the times view and only after the user answers Yes; in every other view the
        ' menu entry does nothing.
        If prg.Anzeige = ClassProgramm.MyAnzeige.Zeiten Then
            If MessageBox.Show("Sollen wirklich alle Zeiten des Monats gelöscht werden?", "Zeiten löschen", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                ' Clears days 1 to 31 and rows 1 to 20 of the selected month for the selected
                ' employee maSel only; other employees and months are left as they are.
                For tag As Integer = 1 To 31
                    For reihe As Integer = 1 To 20
                        maSel.zeiten(tag, prg.monat, reihe) = TimeSpan.Zero
                    Next
                Next
                ' Refreshes the display after clearing so that the zeroed times show.
                ClassAnzeige.refresh()
            End If
        End If
    End Sub
#End Region

#End Region

#Region "Ansicht"
    Private Sub ToolStripMenuItemAnsicht200_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemAnsicht200.Click
        ' Each fixed zoom turns page width off, because a fixed zoom and page-width mode cannot
        ' both be active, and then rebuilds the display with InitAnzeige.
        My.Settings.Zoom = 2
        ToolStripMenuItemAnsichtSeitenbreite.Checked = False
        My.Settings.AnsichtSeitenbreite = False
        ClassAnzeige.InitAnzeige()
    End Sub

    Private Sub ToolStripMenuItemAnsicht50_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemAnsicht50.Click
        ' Same as the other zoom entries, with a factor of 0.5.
        My.Settings.Zoom = 0.5
        ToolStripMenuItemAnsichtSeitenbreite.Checked = False
        My.Settings.AnsichtSeitenbreite = False
        ClassAnzeige.InitAnzeige()
    End Sub

    Private Sub ToolStripMenuItemAnsicht75_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemAnsicht75.Click
        ' Same as the other zoom entries, with a factor of 0.75.
        My.Settings.Zoom = 0.75
        ToolStripMenuItemAnsichtSeitenbreite.Checked = False
        My.Settings.AnsichtSeitenbreite = False
        ClassAnzeige.InitAnzeige()
    End Sub

    Private Sub ToolStripMenuItemAnsicht100_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemAnsicht100.Click
        ' Same as the other zoom entries, with a factor of 1.
        My.Settings.Zoom = 1
        ToolStripMenuItemAnsichtSeitenbreite.Checked = False
        My.Settings.AnsichtSeitenbreite = False
        ClassAnzeige.InitAnzeige()
    End Sub

    Private Sub ToolStripMenuItemAnsicht150_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemAnsicht150.Click
        ' Same as the other zoom entries, with a factor of 1.5.
        My.Settings.Zoom = 1.5
        ToolStripMenuItemAnsichtSeitenbreite.Checked = False
        My.Settings.AnsichtSeitenbreite = False
        ClassAnzeige.InitAnzeige()
    End Sub
    Private Sub ToolStripMenuItemAnsichtSeitenbreite_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemAnsichtSeitenbreite.Click
        ' Page width is flipped on each click; the stored Zoom value is left as it is, so turning
        ' page width off again returns to the last fixed zoom.
        ToolStripMenuItemAnsichtSeitenbreite.Checked = Not ToolStripMenuItemAnsichtSeitenbreite.Checked

        My.Settings.AnsichtSeitenbreite = ToolStripMenuItemAnsichtSeitenbreite.Checked
        ClassAnzeige.InitAnzeige()
    End Sub

#End Region

End Class
