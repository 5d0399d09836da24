' Handles mouse and context-menu work on the plan grid drawn in PictureBox1. A left press toggles
' a cell's mark and sets mousestatus, dragging marks or erases cells along the row, and releasing
' ends the drag. Marked cells then wait for a context-menu command, which passes a fixed label to
' setze_termin (members in ma) or a point value to setze_punkte (punkteWert rows 1 to 5). Both
' write into each marked cell, clear every mark, save if netzfähig and repaint. A cell's tag(day,
' month, slot) holds the mark flag in slot 0, the entry in slot 1, its status in slot 2 and a
' remark in slot 3.
Imports System.Drawing.Drawing2D
Imports System.ComponentModel

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Routes a press on the grid. With the right button, a marked selection opens the matching
    ''' context menu; with no marks, the Dienstplan view shows the hovered cell's remark. With the
    ''' left button, the Zeiten view opens the time entry dialog, and every view except Schichtplan
    ''' toggles the clicked cell's mark and arms drag painting.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        Dim p As New Point
        Dim monat, tag, nr As Int32
        Dim x_terminlaenge, y_terminlaenge As Decimal
        Dim monatcount, merke As Integer
        Dim monatvis As Boolean
        Dim zoomx As Single = My.Settings.Zoom
        Dim m As Class_Mitglieder

        ' While the trial is over and there is no full version, every click only shows the
        ' shareware notice and nothing else happens.
        If sf.trialVorbei = True And sf.vollversion = False Then
            sf.MSG("Shareware", "Der Testzeitraum ist abgelaufen - bitte bestellen Sie die Vollversion!", ClassSFTool.MyMessageBox.Ok)
        Else

            ' A Single compared with Nothing is compared with 0, so an unset zoom setting falls
            ' back to the ratio of panel width to picture width; the divisions by zoomx below need
            ' a non-zero value.
            If zoomx = Nothing Then
                zoomx = CType(Panel1.Width / PictureBox1.Width, Single)
            End If
            If e.Button = System.Windows.Forms.MouseButtons.Right Then 'rechte Maustaste => Kontextmenu anzeigen
                If prg.Anzeige = ClassProgramm.MyAnzeige.Punkte Then
                    ' Scans every month, days 1 to 31 and point rows 1 to 5 for a mark in slot 0;
                    ' the menu opens only if at least one cell is marked, so a right click without
                    ' a selection does nothing in this view.
                    For monat = 1 To 12
                        For tag = 1 To 31
                            For nr = 1 To 5

                                If punkteWert(nr).tag(tag, monat, 0) = "markiert" Then
                                    monatvis = True
                                End If
                            Next
                        Next
                    Next
                    If monatvis Then
                        p.X = e.X
                        p.Y = e.Y
                        ContextMenuPunkte.Show(Me.PictureBox1, p)
                    End If
                Else
                    ' Of the views other than Punkte, only Dienstplan reacts to a right click.
                    Select Case prg.Anzeige
                        Case ClassProgramm.MyAnzeige.Dienstplan
                            ' A marked cell of any member in ma opens ContextMenu2 so a label can
                            ' be applied; the remark popup appears only when nothing is marked.
                            For monat = 1 To 12
                                For tag = 1 To 31
                                    For Each m In ma.Values
                                        If m.tag(tag, monat, 0) = "markiert" Then
                                            monatvis = True
                                        End If
                                    Next
                                Next
                            Next
                            If monatvis Then
                                p.X = e.X
                                p.Y = e.Y
                                ContextMenu2.Show(Me.PictureBox1, p)
                            ElseIf (e.X / zoomx) > RectSelectAll.X And (e.X / zoomx) < (RectSelectAll.X + RectSelectAll.Width) And _
                                  (e.Y / zoomx) > RectSelectAll.Y And (e.Y / zoomx) < (RectSelectAll.Y + RectSelectAll.Height) Then
                                ' Converts the pointer into a 1-based column (day). With zoom 1,
                                ' RectSelectAll.X 100, e.X 145, x_screen 1 and w_termin 20, the
                                ' offset is 45, 45 / 20 = 2.25, Int gives 2, and adding 1 gives
                                ' day 3. The row is found the same way with y_screen and h_termin.
                                x_terminlaenge = CDec(e.X / zoomx - RectSelectAll.X)
                                x_terminlaenge = x_terminlaenge / x_screen
                                x_terminlaenge = Int(CDec(x_terminlaenge) / w_termin) + 1
                                y_terminlaenge = CDec((e.Y / zoomx - RectSelectAll.Y))
                                y_terminlaenge = y_terminlaenge / y_screen
                                y_terminlaenge = Int(CDec(y_terminlaenge) / h_termin) + 1
                                ' With AnzeigeMitarbeiter set, the rows are months of maSel
                                ' counted from prg.monatStart, wrapping past December: monatStart
                                ' 10 and row 4 give 13, which becomes month 1.
                                If My.Settings.AnzeigeMitarbeiter Then
                                    merke = CInt(prg.monatStart - 1 + y_terminlaenge)
                                    If merke > 12 Then merke = merke - 12

                                    ' Only a non-empty remark (slot 3) is shown. The box sits 3
                                    ' pixels right of and above the pointer, offset by
                                    ' Panel1.AutoScrollPosition, which is negative when the panel
                                    ' is scrolled.
                                    If Not maSel.tag(CInt(x_terminlaenge), merke, 3) = "" Then
                                        TextBoxBemerkung.Text = maSel.tag(CInt(x_terminlaenge), merke, 3)
                                        TextBoxBemerkung.Left = e.X + 3 + Panel1.AutoScrollPosition.X
                                        ' If the box would run past the panel's right edge, it
                                        ' flips to the left of the pointer by moving back its own
                                        ' width plus 6 pixels.
                                        If e.X + Panel1.AutoScrollPosition.X > Panel1.Width - TextBoxBemerkung.Width Then
                                            TextBoxBemerkung.Left = TextBoxBemerkung.Left - 6 - TextBoxBemerkung.Width
                                        End If
                                        TextBoxBemerkung.Top = e.Y - TextBoxBemerkung.Height - 3 + Panel1.AutoScrollPosition.Y
                                        Me.TextBoxBemerkung.Visible = True
                                    End If
                                Else
                                    ' Otherwise the rows are the members in malist for the current
                                    ' prg.monat; malist is indexed from 0, so row 1 maps to
                                    ' malist(0).
                                    If Not malist(CInt(y_terminlaenge - 1)).tag(CInt(x_terminlaenge), prg.monat, 3) = "" Then
                                        TextBoxBemerkung.Text = malist(CInt(y_terminlaenge - 1)).tag(CInt(x_terminlaenge), prg.monat, 3)
                                        TextBoxBemerkung.Left = e.X + 3 + Panel1.AutoScrollPosition.X
                                        If e.X + Panel1.AutoScrollPosition.X > Panel1.Width - TextBoxBemerkung.Width Then
                                            TextBoxBemerkung.Left = TextBoxBemerkung.Left - 6 - TextBoxBemerkung.Width
                                        End If
                                        TextBoxBemerkung.Top = e.Y - TextBoxBemerkung.Height - 3 + Panel1.AutoScrollPosition.Y
                                        Me.TextBoxBemerkung.Visible = True
                                    End If
                                End If
                            End If
                    End Select
                End If
            ElseIf e.Button = System.Windows.Forms.MouseButtons.Left Then
                ' In the Zeiten view only the row matters. The day is the y offset scaled by
                ' y_screen and divided by a fixed 5 rather than h_termin: an offset of 23 with
                ' y_screen 1 gives 4.6, Int gives 4, so day 5.
                If prg.Anzeige = ClassProgramm.MyAnzeige.Zeiten Then
                    If (e.X / zoomx) > RectSelectAll.X And (e.X / zoomx) < (RectSelectAll.X + RectSelectAll.Width) And _
                           (e.Y / zoomx) > RectSelectAll.Y And (e.Y / zoomx) < (RectSelectAll.Y + RectSelectAll.Height) Then

                        y_terminlaenge = (CDec(e.Y / zoomx - RectSelectAll.Y))
                        y_terminlaenge = y_terminlaenge / y_screen
                        y_terminlaenge = Int(y_terminlaenge / 5) + 1

                        ' The day is stored in prg.tag before the dialog is built, and the dialog
                        ' title shows day.month.year. The dialog opens only for a month maSel has
                        ' active, and it is disposed either way.
                        prg.tag = y_terminlaenge
                        Dim zeiten As New FrmZeiteingaben
                        zeiten.Text = prg.tag & "." & prg.monat & "." & prg.jahr

                        If maSel.MonatAktiv(prg.monat) Then zeiten.ShowDialog()
                        zeiten.Dispose()
                    End If
                ElseIf prg.Anzeige <> ClassProgramm.MyAnzeige.Schichtplan Then
                    If (e.X / zoomx) > RectSelectAll.X And (e.X / zoomx) < (RectSelectAll.X + RectSelectAll.Width) And _
                             (e.Y / zoomx) > RectSelectAll.Y And (e.Y / zoomx) < (RectSelectAll.Y + RectSelectAll.Height) Then

                        x_terminlaenge = CDec(e.X / zoomx - RectSelectAll.X)
                        x_terminlaenge = x_terminlaenge / x_screen
                        x_terminlaenge = Int(CDec(x_terminlaenge) / w_termin) + 1


                        y_terminlaenge = CDec((e.Y / zoomx - RectSelectAll.Y))
                        y_terminlaenge = y_terminlaenge / y_screen
                        y_terminlaenge = Int(CDec(y_terminlaenge) / h_termin) + 1

                        ' monatcount starts as the calendar month of the clicked row counted from
                        ' prg.monatStart. The loop below adds one for each inactive month of maSel
                        ' met before the row's own month, because inactive months take no row.
                        monatcount = CInt(prg.monatStart - 1 + y_terminlaenge)

                        ' Walks at most 12 months from monatStart and stops at the first active
                        ' month once the count reaches the row. With monatStart 1, row 2 and
                        ' January inactive, the start is 2; January adds 1 to make 3; February is
                        ' active at count 2 and stops the loop, so the row is March.
                        merke = prg.monatStart
                        monat = 0
                        Do

                            monat += 1
                            If maSel.MonatAktiv(merke) = False Then
                                monatcount += 1
                            ElseIf monat >= y_terminlaenge Then
                                Exit Do
                            End If
                            merke += 1
                            If merke > 12 Then merke = 1
                        Loop Until monat = 12
                        ' Wraps a month past December back into 1 to 12, for a single wrap.
                        If monatcount > 12 Then
                            monatcount = monatcount - 12
                        End If


                        ' In the Punkte view the row indexes punkteWert directly from 1, the month
                        ' is always prg.monat, and marking needs right 32.
                        If prg.Anzeige = ClassProgramm.MyAnzeige.Punkte Then
                            If Rechte(user, 32) = 1 Then
                                ' Toggle: a marked cell is cleared and the drag is armed for
                                ' erasing (mousestatus 2). An unmarked cell is marked only if Mtag
                                ' is True for that day, and the drag is armed for marking
                                ' (mousestatus 1). If neither applies, mousestatus is left as it
                                ' was.
                                If punkteWert(CInt(y_terminlaenge)).tag(CInt(x_terminlaenge), prg.monat, 0) = "markiert" Then
                                    punkteWert(CInt(y_terminlaenge)).tag(CInt(x_terminlaenge), prg.monat, 0) = ""
                                    mousestatus = 2
                                ElseIf Mtag(CInt(x_terminlaenge)) = True Then
                                    punkteWert(CInt(y_terminlaenge)).tag(CInt(x_terminlaenge), prg.monat, 0) = "markiert"
                                    mousestatus = 1
                                End If
                            End If
                        Else
                            If My.Settings.AnzeigeMitarbeiter Then
                                ' Columns past the month's last day, such as day 30 in February,
                                ' are ignored, so no mark lands on a date that does not exist.
                                If x_terminlaenge <= Date.DaysInMonth(prg.jahr, monatcount) Then
                                    If maSel.tag(CInt(x_terminlaenge), monatcount, 0) = "markiert" Then
                                        maSel.tag(CInt(x_terminlaenge), monatcount, 0) = ""
                                        mousestatus = 2
                                    ElseIf Mtag(CInt(x_terminlaenge)) = True Then
                                        maSel.tag(CInt(x_terminlaenge), monatcount, 0) = "markiert"
                                        mousestatus = 1
                                    End If
                                End If
                            Else
                                If malist(CInt(y_terminlaenge - 1)).tag(CInt(x_terminlaenge), prg.monat, 0) = "markiert" Then
                                    malist(CInt(y_terminlaenge - 1)).tag(CInt(x_terminlaenge), prg.monat, 0) = ""
                                    mousestatus = 2
                                ElseIf Mtag(CInt(x_terminlaenge)) = True Then
                                    malist(CInt(y_terminlaenge - 1)).tag(CInt(x_terminlaenge), prg.monat, 0) = "markiert"
                                    mousestatus = 1
                                End If
                            End If
                        End If
                        ' The clicked cell is remembered so MouseMove can fill in columns skipped
                        ' between two move events; Refresh repaints the marks at once.
                        x_merke = CInt(x_terminlaenge)
                        y_merke = CInt(y_terminlaenge)
                        Me.PictureBox1.Refresh()
                    Else
                        ' A press outside the grid resets mousestart to 0,0; mousestatus is left
                        ' unchanged.
                        mousestart.X = Nothing
                        mousestart.Y = 0
                    End If
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' While a drag is armed (mousestatus 1 or 2) and the pointer is over the grid, applies the
    ''' same mark or erase action to the cell under the pointer and to cells skipped since the last
    ''' event in the same row.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        Dim x_terminlaenge, y_terminlaenge As Decimal
        Dim monatcount, monat, merke As Integer
        Dim zoomx As Single = My.Settings.Zoom

        If zoomx = Nothing Then
            zoomx = CType(Panel1.Width / PictureBox1.Width, Single)
        End If
        If ((e.X / zoomx) > RectSelectAll.X And (e.X / zoomx) < (RectSelectAll.X + RectSelectAll.Width) And _
              (e.Y / zoomx) > RectSelectAll.Y And (e.Y / zoomx) < (RectSelectAll.Y + RectSelectAll.Height)) _
              AndAlso mousestatus > 0 Then

            ' Uses the same pixel-to-cell and inactive-month mapping as MouseDown; both copies
            ' must stay identical, or dragging would hit different cells than clicking.
            x_terminlaenge = CDec(e.X / zoomx - RectSelectAll.X)
            x_terminlaenge = x_terminlaenge / x_screen
            x_terminlaenge = Int(CDec(x_terminlaenge) / w_termin) + 1

            y_terminlaenge = CDec((e.Y / zoomx - RectSelectAll.Y))
            y_terminlaenge = y_terminlaenge / y_screen
            y_terminlaenge = Int(CDec(y_terminlaenge) / h_termin) + 1

            monatcount = CInt(prg.monatStart - 1 + y_terminlaenge)
            merke = prg.monatStart
            monat = 0
            Do

                monat += 1
                If maSel.MonatAktiv(merke) = False Then
                    monatcount += 1
                ElseIf monat >= y_terminlaenge Then
                    Exit Do
                End If
                merke += 1
                If merke > 12 Then merke = 1
            Loop Until monat = 12
            If monatcount > 12 Then
                monatcount = monatcount - 12
            End If

            ' Erasing clears slot 0 without checking Mtag. Marking requires Mtag for the day and,
            ' in the AnzeigeMitarbeiter layout, a day that exists in the month.
            If mousestatus = 2 Then
                If prg.Anzeige = ClassProgramm.MyAnzeige.Punkte Then
                    punkteWert(CInt(y_terminlaenge)).tag(CInt(x_terminlaenge), prg.monat, 0) = ""
                Else
                    If My.Settings.AnzeigeMitarbeiter Then
                        maSel.tag(CInt(x_terminlaenge), monatcount, 0) = ""
                    Else
                        malist(CInt(y_terminlaenge - 1)).tag(CInt(x_terminlaenge), prg.monat, 0) = ""
                    End If
                End If
            ElseIf mousestatus = 1 And Mtag(CInt(x_terminlaenge)) = True Then
                If prg.Anzeige = ClassProgramm.MyAnzeige.Punkte Then
                    punkteWert(CInt(y_terminlaenge)).tag(CInt(x_terminlaenge), prg.monat, 0) = "markiert"
                Else
                    If My.Settings.AnzeigeMitarbeiter Then
                        If x_terminlaenge <= Date.DaysInMonth(prg.jahr, monatcount) Then
                            maSel.tag(CInt(x_terminlaenge), monatcount, 0) = "markiert"
                        End If
                    Else
                        malist(CInt(y_terminlaenge - 1)).tag(CInt(x_terminlaenge), prg.monat, 0) = "markiert"
                    End If
                End If
            End If
            ' Gap filling runs only while the pointer is in row y_merke, which MouseDown recorded.
            ' A fast move can skip columns between events, so x_merke steps toward the current
            ' column one cell at a time. With x_merke 3 and column 7, cells 4, 5 and 6 are handled
            ' and x_merke is left at 6, so the next event continues from there.
            If y_terminlaenge = y_merke Then

                Do Until x_terminlaenge - x_merke <= 1
                    x_merke += 1
                    If mousestatus = 2 Then
                        If prg.Anzeige = ClassProgramm.MyAnzeige.Punkte Then
                            punkteWert(CInt(y_terminlaenge)).tag(x_merke, prg.monat, 0) = ""
                        Else
                            If My.Settings.AnzeigeMitarbeiter Then
                                maSel.tag(x_merke, monatcount, 0) = ""
                            Else
                                malist(CInt(y_terminlaenge - 1)).tag(x_merke, prg.monat, 0) = ""
                            End If
                        End If
                    ElseIf mousestatus = 1 And Mtag(x_merke) = True Then
                        If prg.Anzeige = ClassProgramm.MyAnzeige.Punkte Then
                            punkteWert(CInt(y_terminlaenge)).tag(x_merke, prg.monat, 0) = "markiert"
                        Else
                            If My.Settings.AnzeigeMitarbeiter Then
                                maSel.tag(x_merke, monatcount, 0) = "markiert"
                            Else
                                malist(CInt(y_terminlaenge - 1)).tag(x_merke, prg.monat, 0) = "markiert"
                            End If
                        End If
                    End If
                Loop
                ' Mirror loop for moves to the left: x_merke 6 and column 2 handle 5, 4 and 3 and
                ' stop at 3. Because the first loop leaves x_merke one below the column, at most
                ' one of the two loops runs per event.
                Do Until (x_merke - x_terminlaenge) <= 1
                    x_merke -= 1

                    If mousestatus = 2 Then
                        If prg.Anzeige = ClassProgramm.MyAnzeige.Punkte Then
                            punkteWert(CInt(y_terminlaenge)).tag(x_merke, prg.monat, 0) = ""
                        Else
                            If My.Settings.AnzeigeMitarbeiter Then
                                maSel.tag(x_merke, monatcount, 0) = ""
                            Else
                                malist(CInt(y_terminlaenge - 1)).tag(x_merke, prg.monat, 0) = ""
                            End If
                        End If
                    ElseIf mousestatus = 1 And Mtag(x_merke) = True Then
                        If prg.Anzeige = ClassProgramm.MyAnzeige.Punkte Then
                            punkteWert(CInt(y_terminlaenge)).tag(x_merke, prg.monat, 0) = "markiert"
                        Else
                            If My.Settings.AnzeigeMitarbeiter Then
                                maSel.tag(x_merke, monatcount, 0) = "markiert"
                            Else
                                malist(CInt(y_terminlaenge - 1)).tag(x_merke, prg.monat, 0) = "markiert"
                            End If
                        End If
                    End If
                Loop
            End If
            ' Repaints after every move inside the grid while a drag is armed.
            Me.PictureBox1.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Ends any drag by resetting mousestatus and hides the remark popup. Marks stay set, so the
    ''' context-menu commands can act on them after the release.
    ''' </summary>
    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        Dim monat, tag, nr As Integer
        Dim m As Class_Mitglieder
        Me.TextBoxBemerkung.Visible = False

        If mousestatus > 0 Then mousestatus = 0
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            ' These scans only write debug output; they change no marks or state.
            If prg.Anzeige = ClassProgramm.MyAnzeige.Punkte Then
                For monat = 1 To 12
                    For tag = 1 To 31
                        For nr = 1 To 5
                            If punkteWert(nr).tag(tag, monat, 0) = "markiert" Then Debug.Print("")
                        Next
                    Next
                Next

            Else
                Select Case prg.Anzeige
                    Case ClassProgramm.MyAnzeige.Dienstplan
                        For monat = 1 To 12
                            For tag = 1 To 31
                                For Each m In malist
                                    If m.tag(tag, monat, 0) = "markiert" Then Debug.Print("")
                                Next
                            Next
                        Next
                End Select
            End If
        End If
    End Sub

    Private Sub MenuItemUrlaub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemUrlaub.Click
        ' Each of these menu handlers passes one fixed label to setze_termin, which writes it into
        ' every marked cell the user may edit, and then repaints the grid.
        setze_termin("Urlaub")
        Me.PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemKrank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemKrank.Click
        setze_termin("Krank")
        Me.PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemLeer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemLeer.Click
        ' An empty label clears the entry. Under the rights that consult Planen, it gets the
        ' status "eingetragen" even when Planen is set, never "geplant".
        setze_termin("")
        Me.PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemSchicht1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSchicht1.Click
        setze_termin("Schicht1")
        Me.PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemSchicht2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSchicht2.Click
        setze_termin("Schicht2")
        Me.PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemSchicht3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSchicht3.Click
        setze_termin("Schicht3")
        Me.PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemSchicht4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSchicht4.Click
        setze_termin("Schicht4")
        Me.PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemSchicht5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSchicht5.Click
        setze_termin("Schicht5")
        Me.PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemDienstreise_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemDienstreise.Click
        setze_termin("Dienstreise")
        Me.PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemLehrgang_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemLehrgang.Click
        setze_termin("Lehrgang")
        Me.PictureBox1.Refresh()
    End Sub

    Private Sub MenuItem31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem31.Click
        setze_termin("Überzeit")
        Me.PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemSonstiges3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges3.Click
        setze_termin("Sonstiges3")
        Me.PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemSonstiges4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges4.Click
        setze_termin("Sonstiges4")
        Me.PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemSonstiges5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges5.Click
        setze_termin("Sonstiges5")
        Me.PictureBox1.Refresh()
    End Sub

    Private Sub MenuItem34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem34.Click
        setze_termin("Gleittag")
        Me.PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemSonstiges1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges1.Click
        setze_termin("Sonstiges1")
        Me.PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemSonstiges2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges2.Click
        setze_termin("Sonstiges2")
        Me.PictureBox1.Refresh()
    End Sub


    ''' <summary>
    ''' Clears the mark flag of every member in ma for all months and days, which deselects
    ''' everything, then repaints.
    ''' </summary>
    Private Sub MenuItem35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem35.Click
        Dim tag, monat As Integer
        Dim m As Class_Mitglieder
        For monat = 1 To 12
            For tag = 1 To 31
                For Each m In ma.Values
                    m.tag(tag, monat, 0) = ""
                Next
            Next
        Next
        Me.PictureBox1.Refresh()
    End Sub
    ''' <summary>
    ''' Clears all marks before drawing, so after printing the screen also loses its selection. It
    ''' then draws the plan onto the printer's Graphics, with drucken True only for the duration of
    ''' the anzeige.paint call.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim tag, monat As Integer
        Dim m As Class_Mitglieder
        For monat = 1 To 12
            For tag = 1 To 31
                For Each m In ma.Values
                    m.tag(tag, monat, 0) = ""
                Next
            Next
        Next
        Me.PictureBox1.Refresh()
        drucken = True
        anzeige.paint(e.Graphics, 1)
        drucken = False
    End Sub


    ''' <summary>
    ''' ende() runs whenever the form closes; the close is never cancelled here.
    ''' </summary>
    Private Sub FrmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ende()
    End Sub


    ''' <summary>
    ''' Applies termin to every marked cell of every member in ma within the current user's rights,
    ''' then clears all marks and saves if netzfähig. "Bemerkung" writes a remark (slot 3),
    ''' "genehmigt" writes the status (slot 2), and any other label goes into slot 1 with a status
    ''' in slot 2.
    ''' </summary>
    Public Sub setze_termin(ByVal termin As String)
        Dim monat, tag As Integer
        Dim m As Class_Mitglieder
        Dim bemerkung As String = ""

        ' Builds the prefill for the remark prompt. Scanning months and then days, it takes the
        ' first marked member's remark on each day and stops at the first non-empty one.
        ' Cancelling the InputBox returns an empty string, which is then written as the remark.
        If termin = "Bemerkung" Then
            For monat = 1 To 12
                For tag = 1 To 31
                    For Each m In ma.Values
                        If m.tag(tag, monat, 0) = "markiert" Then
                            bemerkung = m.tag(tag, monat, 3)
                            Exit For
                        End If
                    Next
                    If bemerkung <> "" Then Exit For
                Next
                If bemerkung <> "" Then Exit For
            Next
            bemerkung = InputBox("Bitte eine Bemerkung eintragen", "Bemerkung", bemerkung)
        End If
        For monat = 1 To 12
            For tag = 1 To 31
                For Each m In ma.Values
                    If m.tag(tag, monat, 0) = "markiert" Then

                        If termin = "Bemerkung" Then
                            ' VB's And binds tighter than Or, so this reads: right 20; or right 16
                            ' with the logged-in user in the selected team; or right 12 when the
                            ' row is the user's own. Or and And do not short-circuit, so
                            ' GetMitarbeiterInTeam is called each time the condition is evaluated.
                            If Rechte(user, 20) = 1 Or Rechte(user, 16) = 1 And ClassTeam.GetMitarbeiterInTeam(benutzer(user, 0), teamSel.name) _
                            Or Rechte(user, 12) = 1 And m.name = benutzer(user, 0) Then
                                m.tag(tag, monat, 3) = bemerkung
                            End If
                        ElseIf termin = "genehmigt" Then
                            If Rechte(user, 20) = 1 Or Rechte(user, 16) = 1 And ClassTeam.GetMitarbeiterInTeam(benutzer(user, 0), teamSel.name) _
                                  Or Rechte(user, 12) = 1 And m.name = benutzer(user, 0) Then
                                m.tag(tag, monat, 2) = "genehmigt"
                            End If
                        ElseIf Rechte(user, 21) = 1 Or Rechte(user, 17) = 1 And ClassTeam.GetMitarbeiterInTeam(benutzer(user, 0), teamSel.name) _
                            Or Rechte(user, 13) = 1 And m.name = benutzer(user, 0) Then
                            ' Any other label needs right 21, or right 17 within the team, or
                            ' right 13 for the user's own row. The entry goes to slot 1; the
                            ' status is "geplant" when Planen is set and the label is non-empty,
                            ' otherwise "eingetragen".
                            m.tag(tag, monat, 1) = termin
                            If My.Settings.Planen And termin <> "" Then
                                m.tag(tag, monat, 2) = "geplant"
                            Else
                                m.tag(tag, monat, 2) = "eingetragen"

                            End If
                        ElseIf Rechte(user, 22) = 1 Or Rechte(user, 18) = 1 And ClassTeam.GetMitarbeiterInTeam(benutzer(user, 0), teamSel.name) _
                            Or Rechte(user, 14) = 1 And m.name = benutzer(user, 0) Then
                            ' A user without those rights but with right 22, or right 18 within
                            ' the team, or right 14 for the own row may still set the label, but
                            ' it is always stored as "geplant". A marked cell that matches no
                            ' branch is left unchanged.
                            m.tag(tag, monat, 1) = termin
                            m.tag(tag, monat, 2) = "geplant"
                        End If

                    End If
                    ' Runs for every member, day and month, so all marks are cleared after any
                    ' command, including cells the user had no right to change.
                    m.tag(tag, monat, 0) = ""
                Next

            Next
        Next
        ' With netzfähig set, saving is triggered through the save menu item's click.
        If netzfähig Then ToolStripMenuItemSpeichern.PerformClick()
    End Sub
    ''' <summary>
    ''' Writes the point value termin into slot 1 of every marked cell in punkteWert rows 1 to 5,
    ''' clears all point marks, saves if netzfähig and repaints. No rights check happens here;
    ''' marking in MouseDown requires right 32.
    ''' </summary>
    Public Sub setze_punkte(ByVal termin As String)
        Dim monat, tag, m As Integer
        For monat = 1 To 12
            For tag = 1 To 31
                For m = 1 To 5
                    If punkteWert(m).tag(tag, monat, 0) = "markiert" Then
                        punkteWert(m).tag(tag, monat, 1) = termin
                    End If
                    punkteWert(m).tag(tag, monat, 0) = ""
                Next
            Next
        Next
        If netzfähig Then ToolStripMenuItemSpeichern.PerformClick()
        Me.PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemGenehmigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemGenehmigen.Click
        ' "genehmigt" sets only the status slot 2 of marked cells; slot 1 keeps its entry.
        setze_termin("genehmigt")
        Me.PictureBox1.Refresh()
    End Sub

    ''' <summary>
    ''' Has no Handles clause; when called, it copies My.Settings.Planen into CheckBoxPlanen.
    ''' </summary>
    Private Sub MenuItemPlanen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If My.Settings.Planen Then
            CheckBoxPlanen.Checked = True
        Else
            CheckBoxPlanen.Checked = False
        End If

    End Sub



    Private Sub MenuItemSonstiges6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges6.Click
        setze_termin("Sonstiges6")
        Me.PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemSonstiges7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges7.Click
        setze_termin("Sonstiges7")
        Me.PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemSonstiges8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges8.Click
        setze_termin("Sonstiges8")
        Me.PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemSonstiges9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges9.Click
        setze_termin("Sonstiges9")
        Me.PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemSonstiges10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSonstiges10.Click
        setze_termin("Sonstiges10")
        Me.PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemSchicht10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSchicht10.Click
        setze_termin("Schicht10")
        Me.PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemSchicht6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSchicht6.Click
        setze_termin("Schicht6")
        Me.PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemSchicht7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSchicht7.Click
        setze_termin("Schicht7")
        Me.PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemSchicht8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSchicht8.Click
        setze_termin("Schicht8")
        Me.PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemschicht9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemschicht9.Click
        setze_termin("Schicht9")
        Me.PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemPm3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemPm3.Click
        ' The point commands pass their value as text, from "-3" to "2", and setze_punkte stores
        ' it unchanged.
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

End Class
