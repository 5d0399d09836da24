' Partial form code that turns mouse actions on the plan drawn in PictureBox1 into cell markings,
' and turns context-menu choices into entries on the marked cells. Every handler converts the
' pointer position into a column w and a row h in the same way: divide by the zoom factor,
' subtract the origin of RectSelectAll, and scale by x_screen/w_termin or y_screen/h_termin.
' MouseDown sets mousestatus (1 select, 2 deselect) and remembers the cell in x_merke/y_merke.
' MouseMove then applies the same action to every cell the pointer crosses, and MouseUp sets
' mousestatus back to 0. Markings live in slot 0 of each get_tag/set_tag cell. setze_termin and
' setze_punkte use them up: they write slot 1 (entry), slot 2 (status) or slot 3 (remark), clear
' every mark and save when netzfähig is set.
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        ' A zoom setting of 0 (Nothing for Single) means the plan is fitted to the panel. The
        ' ratio of panel width to picture width is used instead, so 800 / 1000 gives 0.8. Dividing
        ' e.X and e.Y by it turns control pixels back into unscaled plan coordinates.
        Dim zoom As Single = My.Settings.Zoom

        If zoom = Nothing Then zoom = CSng(Panel1.Width / PictureBox1.Width)
        Dim x As Integer
        Dim grenze As Point
        Dim markierung_pruefen As Boolean
        Dim w As Decimal
        Dim h As Decimal
        Dim mon As Integer
        Dim tag As Integer

        Dim q As String = ""

        'Freischaltung prüfen
        If sf.trialVorbei = False Or sf.vollversion Then
            ' All mouse handling is skipped unless the sf condition holds; otherwise only the
            ' message is shown.
            If e.Button = Windows.Forms.MouseButtons.Right Then
                ' In the Punkte view the context menu opens only if at least one cell of
                ' punkteWert rows 1 to 5 is marked somewhere in the year. The scan covers all 12 ×
                ' 31 × 5 cells and does not stop at the first hit.
                If prg.Anzeige = ClassProgramm.MyAnzeige.Punkte Then
                    'nur wenn ein Termin markiert ist: Kontextmenü anzeigen
                    For mon = 1 To 12
                        For tag = 1 To 31
                            For x = 1 To 5
                                If punkteWert(x).get_tag(tag, mon, 0) = "markiert" Then markierung_pruefen = True
                            Next
                        Next
                    Next
                    If markierung_pruefen = True Then
                        grenze.X = e.X
                        grenze.Y = e.Y
                        ContextMenuPunkte.Show(PictureBox1, grenze)
                    End If
                ElseIf prg.Anzeige = ClassProgramm.MyAnzeige.Dienstplan Then
                    'nur wenn ein Termin markiert ist: Kontextmenü anzeigen
                    For mon = 1 To 12
                        ' Same year-wide scan over every object in ma.Values; any marked cell
                        ' opens ContextMenu2 at the pointer.
                        For tag = 1 To 31
                            For Each mit In ma.Values
                                If mit.get_tag(tag, mon, 0) = "markiert" Then markierung_pruefen = True
                            Next
                        Next
                    Next
                    If markierung_pruefen = True Then
                        grenze.X = e.X
                        grenze.Y = e.Y
                        ' With nothing marked, a right click inside the grid shows the remark text
                        ' (slot 3) of the cell under the pointer instead of a menu.
                        ContextMenu2.Show(PictureBox1, grenze)
                    Else
                        'wenn kein Datum markiert ist: Bemerkung anzeigen
                        If e.X / zoom > RectSelectAll.X And e.X / zoom < RectSelectAll.X + RectSelectAll.Width And _
                         e.Y / zoom > RectSelectAll.Y And e.Y / zoom < RectSelectAll.Y + RectSelectAll.Height Then
                            'x-Wert feststellen (Klickposition Maus)
                            w = e.X / zoom - RectSelectAll.X
                            w = w / x_screen
                            ' Worked column example: e.X = 310, zoom 1, RectSelectAll.X = 100,
                            ' x_screen 1, w_termin 20 gives (310 − 100) / 20 = 10.5. Int makes
                            ' that 10, and +1 gives the 1-based column 11.
                            w = Int(System.Convert.ToSingle(w) / w_termin) + 1

                            'y-Wert feststellen (Maus)
                            h = e.Y / zoom - RectSelectAll.Y
                            h = h / y_screen
                            h = Int(System.Convert.ToSingle(h) / h_termin) + 1

                            ' With AnzeigeMitarbeiter set, rows are months starting at
                            ' prg.monatStart and columns are days of the single object maSel.
                            ' Otherwise rows index malist (zero-based, hence h − 1) and the month
                            ' is always prg.monat.
                            If My.Settings.AnzeigeMitarbeiter Then
                                ' Row-to-month wrap: monatStart 10 and row 4 give 10 − 1 + 4 = 13,
                                ' which becomes 1, so the row shows January of the following span.
                                Dim m As Integer = prg.monatStart - 1 + h
                                If m > 12 Then m -= 12

                                If maSel.get_tag(w, m, 3) <> "" Then
                                    TextBoxBemerkung.Text = maSel.get_tag(w, m, 3)
                                    ' Adding AutoScrollPosition, which is zero or negative when
                                    ' Panel1 is scrolled, places the box relative to the visible
                                    ' part of the panel. The box sits 3 pixels right of the
                                    ' pointer.
                                    TextBoxBemerkung.Left = e.X + 3 + Panel1.AutoScrollPosition.X
                                    ' If the box would reach past the right edge of Panel1, it is
                                    ' moved to the left side of the pointer: back by its own width
                                    ' plus 6, so it ends 3 pixels left of the cursor.
                                    If e.X + Panel1.AutoScrollPosition.X > Panel1.Width - TextBoxBemerkung.Width Then
                                        TextBoxBemerkung.Left = TextBoxBemerkung.Left - 6 - TextBoxBemerkung.Width
                                    End If
                                    ' The box is placed above the pointer, its bottom edge 3
                                    ' pixels over the click point. MouseUp hides it again, so it
                                    ' shows only while the button is held.
                                    TextBoxBemerkung.Top = e.Y - 3 - TextBoxBemerkung.Height + Panel1.AutoScrollPosition.Y
                                    TextBoxBemerkung.Visible = True
                                End If
                            Else
                                ' Same remark lookup, but the row selects the malist entry (row 1
                                ' is index 0) and the month is prg.monat.
                                If malist(h - 1).get_tag(w, prg.monat, 3) <> "" Then
                                    TextBoxBemerkung.Text = malist(h - 1).get_tag(w, prg.monat, 3)
                                    TextBoxBemerkung.Left = e.X + 3 + Panel1.AutoScrollPosition.X
                                    If e.X + Panel1.AutoScrollPosition.X > Panel1.Width - TextBoxBemerkung.Width Then
                                        TextBoxBemerkung.Left = TextBoxBemerkung.Left - 6 - TextBoxBemerkung.Width
                                    End If
                                    TextBoxBemerkung.Top = e.Y - 3 - TextBoxBemerkung.Height + Panel1.AutoScrollPosition.Y
                                    TextBoxBemerkung.Visible = True
                                End If
                            End If
                        End If
                    End If
                End If
            ElseIf e.Button = Windows.Forms.MouseButtons.Left Then
                ' In the Zeiten view only the row matters, and rows are a fixed 5 units high.
                ' Offset 47 with y_screen 1 gives Int(9.4) + 1 = 10, which becomes prg.tag.
                If prg.Anzeige = ClassProgramm.MyAnzeige.Zeiten Then
                    If e.X / zoom > RectSelectAll.X And e.X / zoom < RectSelectAll.X + RectSelectAll.Width And _
                    e.Y / zoom > RectSelectAll.Y And e.Y / zoom < RectSelectAll.Y + RectSelectAll.Height Then
                        'y-Wert feststellen (Klickposition Maus)
                        h = e.Y / zoom - RectSelectAll.Y
                        h = (h / y_screen)
                        h = Int((h) / 5) + 1
                        prg.tag = h
                        ' The title is built as day.month.year from prg. The dialog opens only if
                        ' maSel reports prg.monat as active, and it is disposed in both cases.
                        Dim fz As New FrmZeiteingaben
                        fz.Text = prg.tag & "." & prg.monat & "." & prg.jahr

                        If maSel.get_MonatAktiv(prg.monat) = True Then fz.ShowDialog()
                        fz.Dispose()
                    End If

                ElseIf prg.Anzeige <> ClassProgramm.MyAnzeige.Schichtplan Then
                    ' Every view except Schichtplan and Zeiten starts a mark or unmark action
                    ' here. Clicking a marked cell unmarks it and sets mousestatus 2. Clicking an
                    ' unmarked cell marks it only when Mtag(w) is True, and sets mousestatus 1.
                    If e.X / zoom > RectSelectAll.X And e.X / zoom < RectSelectAll.X + RectSelectAll.Width And _
                    e.Y / zoom > RectSelectAll.Y And e.Y / zoom < RectSelectAll.Y + RectSelectAll.Height Then
                        'x-Wert feststellen (Klickposition Maus)
                        w = e.X / zoom - RectSelectAll.X
                        w = w / x_screen
                        w = Int(System.Convert.ToSingle(w) / w_termin) + 1

                        'y-Wert feststellen (Maus)
                        h = e.Y / zoom - RectSelectAll.Y
                        h = h / y_screen
                        h = Int(System.Convert.ToSingle(h) / h_termin) + 1

                        ' Month is derived with the same wrap as above; it is used only in the
                        ' AnzeigeMitarbeiter branch.
                        Dim m As Integer = prg.monatStart - 1 + h
                        If m > 12 Then m -= 12

                        If prg.Anzeige = ClassProgramm.MyAnzeige.Punkte Then
                            'Termin ist markiert?
                            If Rechte(user, 32) = 1 Then
                                ' In the Punkte view changes need Rechte(user, 32) = 1. Without it
                                ' mousestatus stays 0, so dragging changes nothing either.
                                If punkteWert(h).get_tag(w, prg.monat, 0) = "markiert" Then
                                    punkteWert(h).set_tag(w, prg.monat, 0, "")
                                    mousestatus = 2 'Termin wird abgewählt
                                ElseIf Mtag(w) = True Then
                                    punkteWert(h).set_tag(w, prg.monat, 0, "markiert")
                                    mousestatus = 1 'Termin wird ausgewählt
                                End If
                            End If

                        Else
                            If My.Settings.AnzeigeMitarbeiter Then
                                ' Columns past the month's length are ignored, so column 31 in a
                                ' 30-day month neither marks nor starts a drag.
                                If w <= Date.DaysInMonth(prg.jahr, m) Then
                                    'Termin ist markiert?
                                    If maSel.get_tag(w, m, 0) = "markiert" Then
                                        maSel.set_tag(w, m, 0, "")
                                        mousestatus = 2 'Termin wird abgewählt
                                    ElseIf Mtag(w) = True Then
                                        maSel.set_tag(w, m, 0, "markiert")
                                        mousestatus = 1 'Termin wird ausgewählt
                                    End If
                                End If
                            Else
                                'Termin ist markiert?
                                If malist(h - 1).get_tag(w, prg.monat, 0) = "markiert" Then
                                    ' Row h addresses malist(h − 1), so row 1 is the first list
                                    ' entry.
                                    malist(h - 1).set_tag(w, prg.monat, 0, "")
                                    mousestatus = 2 'Termin wird abgewählt

                                ElseIf Mtag(w) = True Then
                                    malist(h - 1).set_tag(w, prg.monat, 0, "markiert")
                                    mousestatus = 1 'Termin wird ausgewählt

                                End If
                            End If

                        End If
                        'Daten der letzten markierten Zelle merken
                        x_merke = w
                        ' The clicked cell is stored so MouseMove can fill columns skipped between
                        ' two move events.
                        y_merke = h

                        PictureBox1.Refresh()
                    Else
                        ' A click outside the grid only resets mousestart; mousestatus keeps its
                        ' value.
                        mousestart.X = 0
                        mousestart.Y = 0
                    End If
                End If
            End If
        Else
            q = sf.MSG("Shareware", "Der Testzeitraum ist abgelaufen - bitte bestellen Sie die Vollversion!", ClassSFTool.MyMessageBox.Ok)
        End If
    End Sub

    ''' <summary>
    ''' Paints the action chosen in MouseDown onto each cell under the pointer while mousestatus is
    ''' above 0. MouseUp resets it, so plain movement changes nothing.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        Dim zoom As Single = My.Settings.Zoom

        If zoom = Nothing Then zoom = CSng(Panel1.Width / PictureBox1.Width)

        Dim w, h As Decimal

        'MausBewegung nur wenn Maus in Plan positioniert ist
        If e.X / zoom > RectSelectAll.X And e.X / zoom < RectSelectAll.X + RectSelectAll.Width And _
          e.Y / zoom > RectSelectAll.Y And e.Y / zoom < RectSelectAll.Y + RectSelectAll.Height Then
            'nur wenn die Maus gedrückt wird - Termine entfernen bzw. zuweisen
            If mousestatus > 0 Then
                'x-Wert feststellen (Klickposition Maus)
                w = e.X / zoom - RectSelectAll.X
                ' Column and row are derived exactly as in MouseDown, so the same pointer position
                ' always maps to the same cell.
                w = w / x_screen
                w = Int(System.Convert.ToSingle(w) / w_termin) + 1
                'y-Wert feststellen (Maus)
                h = e.Y / zoom - RectSelectAll.Y
                h = h / y_screen
                h = Int(System.Convert.ToSingle(h) / h_termin) + 1

                Dim m As Integer = prg.monatStart - 1 + h
                If m > 12 Then m = m - 12

                ' Unmarking (mousestatus 2) clears slot 0 with no Mtag or day-count check.
                If mousestatus = 2 Then
                    If prg.Anzeige = ClassProgramm.MyAnzeige.Punkte Then
                        punkteWert(h).set_tag(w, prg.monat, 0, "")

                    Else
                        'Dienstplan anzeigen
                        If My.Settings.AnzeigeMitarbeiter Then
                            maSel.set_tag(w, m, 0, "")
                        Else
                            mitglied(mitgliedSort(h)).set_tag(w, prg.monat, 0, "")
                        End If

                    End If

                ElseIf mousestatus = 1 And Mtag(w) = True Then
                    ' Marking (mousestatus 1) needs Mtag(w) True. In AnzeigeMitarbeiter mode it
                    ' also needs the day to exist in month m.
                    If prg.Anzeige = ClassProgramm.MyAnzeige.Punkte Then
                        punkteWert(h).set_tag(w, prg.monat, 0, "markiert")
                    Else
                        If My.Settings.AnzeigeMitarbeiter Then
                            If w <= Date.DaysInMonth(prg.jahr, m) Then
                                maSel.set_tag(w, m, 0, "markiert")
                            End If
                        Else
                            malist(h - 1).set_tag(w, prg.monat, 0, "markiert")
                        End If

                    End If

                End If
                'falls Maus übersprungen wird (schnelle Bewegung)
                If h = y_merke Then

                    ' Gap fill runs only while the pointer stays in the remembered row y_merke.
                    ' With x_merke 3 and w 7 the loop marks columns 4, 5 and 6; column 7 was
                    ' already handled above. x_merke ends at 6.
                    Do While w - x_merke > 1
                        x_merke += 1
                        If mousestatus = 2 Then
                            'Termin ist markiert
                            If prg.Anzeige = ClassProgramm.MyAnzeige.Punkte Then
                                punkteWert(h).set_tag(x_merke, prg.monat, 0, "")
                            Else
                                'Dienstplan anzeigen
                                If My.Settings.AnzeigeMitarbeiter Then
                                    maSel.set_tag(x_merke, m, 0, "")
                                Else
                                    malist(h - 1).set_tag(x_merke, prg.monat, 0, "")
                                End If

                            End If

                        ElseIf mousestatus = 1 And Mtag(x_merke) = True Then
                            If prg.Anzeige = ClassProgramm.MyAnzeige.Punkte Then
                                punkteWert(h).set_tag(x_merke, prg.monat, 0, "markiert")
                            Else
                                'Dienstplan anzeigen
                                If My.Settings.AnzeigeMitarbeiter Then
                                    maSel.set_tag(x_merke, m, 0, "markiert")
                                Else
                                    malist(h - 1).set_tag(x_merke, prg.monat, 0, "markiert")
                                End If

                            End If

                        End If

                    Loop
                    ' Mirror loop for a leftward move: x_merke 9 and w 5 fill columns 8, 7 and 6.
                    Do While x_merke - w > 1
                        x_merke -= 1
                        If mousestatus = 2 Then
                            'Termin ist markiert
                            If prg.Anzeige = ClassProgramm.MyAnzeige.Punkte Then
                                punkteWert(h).set_tag(x_merke, prg.monat, 0, "")
                            Else
                                'Dienstplan anzeigen
                                If My.Settings.AnzeigeMitarbeiter Then
                                    maSel.set_tag(x_merke, m, 0, "")
                                Else
                                    malist(h - 1).set_tag(x_merke, prg.monat, 0, "")
                                End If

                            End If

                        ElseIf mousestatus = 1 And Mtag(x_merke) = True Then
                            If prg.Anzeige = ClassProgramm.MyAnzeige.Punkte Then
                                punkteWert(h).set_tag(x_merke, prg.monat, 0, "markiert")
                            Else
                                'Dienstplan anzeigen
                                If My.Settings.AnzeigeMitarbeiter Then
                                    maSel.set_tag(x_merke, m, 0, "markiert")
                                Else
                                    malist(h - 1).set_tag(x_merke, prg.monat, 0, "markiert")
                                End If

                            End If

                        End If
                    Loop
                End If

                ' Repaint after each move so the marking follows the pointer at once.
                PictureBox1.Refresh()

            End If
        End If
    End Sub

    ''' <summary>
    ''' Ends any drag started in MouseDown and hides the remark box shown by a right click.
    ''' </summary>
    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        Dim termin_pruefen As Boolean
        Dim x, y As Integer

        TextBoxBemerkung.Visible = False

        ' Resetting mousestatus here is what stops MouseMove from changing further cells.
        If mousestatus > 0 Then mousestatus = 0

        If e.Button = Windows.Forms.MouseButtons.Left Then

            ' For a left button release, the cells of the current view are scanned and
            ' termin_pruefen is set to True if any is marked: punkteWert rows 1 to 5 in Punkte,
            ' otherwise every malist entry.
            If prg.Anzeige = ClassProgramm.MyAnzeige.Punkte Then
                For y = 1 To 12
                    For x = 1 To 31
                        For t = 1 To 5
                            If punkteWert(t).get_tag(x, y, 0) = "markiert" Then termin_pruefen = True
                        Next
                    Next
                Next
            Else
                For y = 1 To 12
                    For x = 1 To 31
                        For Each k In malist
                            If k.get_tag(x, y, 0) = "markiert" Then termin_pruefen = True
                        Next
                    Next
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each of these menu handlers passes one fixed entry name to setze_termin. That call acts on
    ''' all marked cells and clears the marks, and the handler then repaints.
    ''' </summary>
    Private Sub MenuItemUrlaub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemUrlaub.Click
        setze_termin("Urlaub")
        PictureBox1.Refresh()

    End Sub

    Private Sub MenuItemKrank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemKrank.Click
        setze_termin("Krank")
        PictureBox1.Refresh()

    End Sub

    Private Sub MenuItemLeer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemLeer.Click
        ' An empty name clears the entry in slot 1. Because setze_termin checks termin <> "", a
        ' cleared cell is stored as eingetragen even when Planen is on.
        setze_termin("")
        PictureBox1.Refresh()

    End Sub

    Private Sub MenuItemSchicht1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSchicht1.Click
        setze_termin("Schicht1")
        PictureBox1.Refresh()

    End Sub
    Private Sub MenuItemSchicht2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSchicht2.Click
        setze_termin("Schicht2")
        PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemSchicht3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSchicht3.Click
        setze_termin("Schicht3")
        PictureBox1.Refresh()
    End Sub
    Private Sub MenuItemSchicht4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSchicht4.Click
        setze_termin("Schicht4")
        PictureBox1.Refresh()
    End Sub
    Private Sub MenuItemSchicht5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSchicht5.Click
        setze_termin("Schicht5")
        PictureBox1.Refresh()
    End Sub
    Private Sub MenuItemDienstreise_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemDienstreise.Click
        setze_termin("Dienstreise")
        PictureBox1.Refresh()
    End Sub
    Private Sub MenuItemLehrgang_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemLehrgang.Click
        setze_termin("Lehrgang")
        PictureBox1.Refresh()


    End Sub

    Private Sub MenuItem31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem31.Click
        setze_termin("Überzeit")
        PictureBox1.Refresh()

    End Sub

    Private Sub MenuItemSonstiges3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges3.Click
        setze_termin("Sonstiges3")
        PictureBox1.Refresh()

    End Sub

    Private Sub MenuItemSonstiges4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges4.Click
        setze_termin("Sonstiges4")
        PictureBox1.Refresh()

    End Sub

    Private Sub MenuItemSonstiges5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges5.Click
        setze_termin("Sonstiges5")
        PictureBox1.Refresh()

    End Sub

    Private Sub MenuItem34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem34.Click
        setze_termin("Gleittag")
        PictureBox1.Refresh()

    End Sub

    Private Sub MenuItemSonstiges1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges1.Click
        setze_termin("Sonstiges1")
        PictureBox1.Refresh()

    End Sub

    Private Sub MenuItemSonstiges2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges2.Click
        setze_termin("Sonstiges2")
        PictureBox1.Refresh()

    End Sub

    ''' <summary>
    ''' Removes every marking (slot 0) for all objects in ma.Values across the year without touching
    ''' entries, then repaints.
    ''' </summary>
    Private Sub MenuItem35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem35.Click
        For y = 1 To 12
            For x = 1 To 31
                For Each k In ma.Values
                    k.set_tag(x, y, 0, "")
                Next
            Next
        Next
        PictureBox1.Refresh()
    End Sub


    ''' <summary>
    ''' Before drawing the page, all markings in ma.Values are cleared and the screen repainted.
    ''' anzeige.paint then draws onto the printer graphics with drucken set to True, and drucken is
    ''' reset afterwards.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        For y = 1 To 12
            For x = 1 To 31
                For Each k In ma.Values
                    k.set_tag(x, y, 0, "")
                Next
            Next
        Next

        PictureBox1.Refresh()

        drucken = True
        anzeige.paint(e.Graphics, 1)

        drucken = False

    End Sub

    ''' <summary>
    ''' Form closing always calls Ende.
    ''' </summary>
    Private Sub FrmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Ende()
    End Sub


    ''' <summary>
    ''' Applies one action to every marked cell of every object in ma.Values. "Bemerkung" writes a
    ''' remark to slot 3 and "genehmigt" writes the status to slot 2. Any other name writes slot 1,
    ''' with the status in slot 2, subject to the user's rights. Marks are cleared on all cells
    ''' visited, whether or not a change was allowed.
    ''' </summary>
    Sub setze_termin(ByVal termin As String)
        Dim g As String = ""

        If termin = "Bemerkung" Then
            ' Finds a remark to prefill: months and days in order, and for each day only the first
            ' marked object in enumeration order is read. The search stops at the first such
            ' remark that is not empty.
            For y = 1 To 12
                For x = 1 To 31
                    For Each mit In ma.Values
                        If mit.get_tag(x, y, 0) = "markiert" Then
                            g = mit.get_tag(x, y, 3)
                            Exit For
                        End If
                    Next
                    If g <> "" Then Exit For
                Next
                If g <> "" Then Exit For

            Next
            ' InputBox returns an empty string on Cancel, so cancelling writes an empty remark to
            ' every marked cell.
            g = InputBox("Bitte eine Bemerkung eintragen", "Bemerkung", g)
        End If

        For y = 1 To 12
            For x = 1 To 31
                For Each mit In ma.Values
                    If mit.get_tag(x, y, 0) = "markiert" Then
                        ' Approval needs Rechte(user, 20) = 1, or 16 together with benutzer(user,
                        ' 0) being in team teamSel.name, or 12 together with mit.name equal to
                        ' benutzer(user, 0).
                        If termin = "Bemerkung" Then
                            mit.set_tag(x, y, 3, g)
                        ElseIf termin = "genehmigt" Then
                            'nur prüfen ob eigene Termine genehmigt werden dürfen
                            If Rechte(user, 20) = 1 Or _
                              (Rechte(user, 16) = 1 And ClassTeam.GetMitarbeiterInTeam(benutzer(user, 0), teamSel.name) = True) Or _
                              (Rechte(user, 12) = 1 And _
                              mit.name = benutzer(user, 0)) Then
                                mit.set_tag(x, y, 2, "genehmigt")
                            End If
                        Else
                            'nur prüfen ob Termine eingetragen werden dürfen
                            If Rechte(user, 21) = 1 Or _
                                    (Rechte(user, 17) = 1 And ClassTeam.GetMitarbeiterInTeam(benutzer(user, 0), teamSel.name) = True) Or _
                                    (Rechte(user, 13) = 1 And _
                                    mit.name = benutzer(user, 0)) Then
                                ' Reached with rights 21, or 17 plus the team check, or 13 plus a
                                ' name match. The status becomes geplant only when Planen is on
                                ' and the name is not empty; otherwise it becomes eingetragen.
                                mit.set_tag(x, y, 1, termin)

                                'ist Planen aktiviert, dann als geplant speichern
                                If My.Settings.Planen And termin <> "" Then
                                    mit.set_tag(x, y, 2, "geplant")
                                Else
                                    mit.set_tag(x, y, 2, "eingetragen")
                                End If
                            ElseIf Rechte(user, 22) = 1 Or _
                                    (Rechte(user, 18) = 1 And ClassTeam.GetMitarbeiterInTeam(benutzer(user, 0), teamSel.name) = True) Or _
                                    (Rechte(user, 14) = 1 And _
                                    mit.name = benutzer(user, 0)) Then
                                ' Fallback rights (22, or 18 plus the team check, or 14 plus a
                                ' name match) may still write the entry, but the status is always
                                ' geplant.
                                mit.set_tag(x, y, 1, termin)
                                mit.set_tag(x, y, 2, "geplant")
                            End If
                        End If
                    End If
                    ' Runs for every cell and object, marked or not, so no marking survives the
                    ' call.
                    mit.set_tag(x, y, 0, "")
                Next
            Next
        Next

        ' With netzfähig set, saving is triggered by clicking the save menu item from code.
        If netzfähig = True Then
            ToolStripMenuItemSpeichern.PerformClick()
        End If


    End Sub


    ''' <summary>
    ''' Writes the given value into slot 1 of each marked cell in punkteWert rows 1 to 5 and clears
    ''' all marks. It saves when netzfähig is set and repaints, so its callers need no Refresh of
    ''' their own.
    ''' </summary>
    Sub setze_punkte(ByVal termin As String)

        For y = 1 To 12
            For x = 1 To 31
                For p = 1 To 5
                    If punkteWert(p).get_tag(x, y, 0) = "markiert" Then
                        punkteWert(p).set_tag(x, y, 1, termin)
                    End If
                    punkteWert(p).set_tag(x, y, 0, "")
                Next
            Next
        Next
        If netzfähig = True Then
            ToolStripMenuItemSpeichern.PerformClick()
        End If

        PictureBox1.Refresh()

    End Sub


    ''' <summary>
    ''' Sets only the status to genehmigt; the entries in slot 1 stay as they are.
    ''' </summary>
    Private Sub MenuItemGenehmigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemGenehmigen.Click
        setze_termin("genehmigt")
        PictureBox1.Refresh()
    End Sub


    ''' <summary>
    ''' Copies the Planen setting onto CheckBoxPlanen.
    ''' </summary>
    Private Sub MenuItemPlanen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If My.Settings.Planen = True Then
            CheckBoxPlanen.Checked = True
        Else
            CheckBoxPlanen.Checked = False

        End If
    End Sub

    Private Sub MenuItemSonstiges6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges6.Click
        setze_termin("Sonstiges6")
        PictureBox1.Refresh()

    End Sub

    Private Sub MenuItemSonstiges7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges7.Click
        setze_termin("Sonstiges7")
        PictureBox1.Refresh()

    End Sub

    Private Sub MenuItemSonstiges8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges8.Click
        setze_termin("Sonstiges8")
        PictureBox1.Refresh()

    End Sub

    Private Sub MenuItemSonstiges9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges9.Click
        setze_termin("Sonstiges9")
        PictureBox1.Refresh()

    End Sub

    Private Sub MenuItemSonstiges10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges10.Click
        setze_termin("Sonstiges10")
        PictureBox1.Refresh()

    End Sub

    Private Sub MenuItemSchicht10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSchicht10.Click
        setze_termin("Schicht10")
        PictureBox1.Refresh()


    End Sub

    Private Sub MenuItemSchicht6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSchicht6.Click
        setze_termin("Schicht6")
        PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemSchicht7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSchicht7.Click
        setze_termin("Schicht7")
        PictureBox1.Refresh()
    End Sub
    Private Sub MenuItemSchicht8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSchicht8.Click
        setze_termin("Schicht8")
        PictureBox1.Refresh()
    End Sub
    Private Sub MenuItemschicht9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemschicht9.Click
        setze_termin("Schicht9")
        PictureBox1.Refresh()
    End Sub

    ''' <summary>
    ''' The point handlers pass fixed text values from "-3" to "3", which are stored as strings in
    ''' slot 1.
    ''' </summary>
    Private Sub MenuItemPm3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemPm3.Click
        setze_punkte("-3")
    End Sub

    Private Sub MenuItemPm2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemPm2.Click
        setze_punkte("-2")
    End Sub

    Private Sub MenuItemPm1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemPm1.Click
        setze_punkte("-1")

    End Sub

    Private Sub MenuItemP0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemP0.Click
        setze_punkte("0")
    End Sub

    Private Sub MenuItemP1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemP1.Click
        setze_punkte("1")
    End Sub

    Private Sub MenuItemP2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemP2.Click
        setze_punkte("2")
    End Sub


    Private Sub MenuItemP3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemP3.Click
        setze_punkte("3")
    End Sub


    ''' <summary>
    ''' Clears every marking in punkteWert rows 1 to 5 without changing stored values.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        For y = 1 To 12
            For x = 1 To 31
                For p = 1 To 5
                    punkteWert(p).set_tag(x, y, 0, "")
                Next
            Next
        Next
        PictureBox1.Refresh()
    End Sub

    ''' <summary>
    ''' Shows an input prompt through sf.MSG; its return value is not kept.
    ''' </summary>
    Private Sub MenuItemVerbinden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        sf.MSG("Netzwerkverbindung herstellen", "Bitte geben Sie das Netzwerkverzeichnis an!", ClassSFTool.MyMessageBox.Input)
    End Sub


    ''' <summary>
    ''' Calls setTeamMitarbeiterButtons with False only when the combo box has at least one item.
    ''' </summary>
    Private Sub ComboBoxTeamwahl_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ComboBoxTeamwahl.MouseClick
        If ComboBoxTeamwahl.Items.Count > 0 Then prg.setTeamMitarbeiterButtons(False)
    End Sub

End Class
