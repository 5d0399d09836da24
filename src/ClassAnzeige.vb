' Draws the screen picture and the printed pages for the display modes: the duty roster with its
' Punkte and Schichtplan variants, the time sheet, the yearly statistics table and a full legend
' page. InitAnzeige sizes FrmMain.PictureBox1 from the mode, zoom and page size and then repaints
' it; paint picks the drawing method by prg.Anzeige. The drawing methods work in millimetres
' scaled by the zoom and move a running Y value down the page. They share global state: prg
' (month, year, mode), seite (page size, margins), malist, box (colours, fonts, labels per entry
' type) and RectSelectAll, RectDatum and RectTeam in screen units. When printing, druck_neueseite
' tells the next paint where its page starts.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Drawing.Text


''' <summary>
''' InitAnzeige and refresh are Shared and work on FrmMain directly; the paint methods draw onto
''' whatever Graphics they are given, and behaviour that differs for printing is switched by the
''' global drucken.
''' </summary>
Public Class ClassAnzeige

    ' Klasse fuer den Bildaufbau der verschiedenen Anzeigemodi

    Public Shared Sub InitAnzeige()


        ' While prg is Nothing nothing happens, not even the repaint. The Select only toggles the
        ' tab strip: it is hidden for Statistik and for Dienstplan in the single-person view
        ' (AnzeigeMitarbeiter), and shown for Zeiten, Punkte, Schichtplan and the team roster.
        If Not (IsNothing(prg)) Then
            Select Case prg.Anzeige

                Case ClassProgramm.MyAnzeige.Dienstplan

                    If My.Settings.AnzeigeMitarbeiter Then
                        FrmMain.TabControl1.Visible = False
                    Else
                        FrmMain.TabControl1.Visible = True
                    End If


                Case ClassProgramm.MyAnzeige.Zeiten

                    FrmMain.TabControl1.Visible = True

                Case ClassProgramm.MyAnzeige.Punkte

                    FrmMain.TabControl1.Visible = True

                Case ClassProgramm.MyAnzeige.Statistik

                    FrmMain.TabControl1.Visible = False

                Case ClassProgramm.MyAnzeige.Schichtplan

                    FrmMain.TabControl1.Visible = True
            End Select


            ' Without this step an unset zoom of 0 would be raised to 0.5 by the lower bound
            ' below; here it starts at 1 instead.
            If My.Settings.Zoom = 0 Then
                My.Settings.Zoom = 1
            End If


            If My.Settings.AnsichtSeitenbreite = True Then
                ' Page-width fit overwrites the stored zoom with the usable panel width divided by
                ' 297 page units in screen size, keeping 22 units of the panel out. Example: with
                ' x_screen 4 and Panel1 1210 wide, Zoom = (1210 - 22) / (297 * 4) = 1188 / 1188 =
                ' 1.
                My.Settings.Zoom = (FrmMain.Panel1.Width - 22) / (297 * x_screen) ' aktuellen Zoom auf eine Seite in Bildschirmbreite zulassen

            End If

            ' 0.5 is the smallest zoom, that of Ansicht > 50 %. It also applies after the
            ' page-width fit, so a narrow panel still gets 0.5.
            If My.Settings.Zoom < 0.5 Then
                My.Settings.Zoom = 0.5
            End If

            ' Despite its name z_prozent is a factor, 1 meaning 100 %; every size below is page
            ' units times x_screen or y_screen times this factor, truncated with Int.
            Dim z_prozent As Single = My.Settings.Zoom ' Zoomfaktor in Prozent

            If prg.Anzeige = ClassProgramm.MyAnzeige.Dienstplan Then
                ' In the roster the picture grows with the row count: top margin plus a fixed 100
                ' plus one h_termin per entry of malist, but never less than one page height.
                ' Example: randoben 10, h_termin 6 and 40 entries give 10 + 100 + 240 = 350, above
                ' a seite.höhe of 210, so the picture becomes 350 × y_screen × zoom high.
                Dim n As Single = seite.randoben + 100 + (h_termin * malist.Count)
                If n < seite.höhe Then
                    n = seite.höhe
                End If

                ' Seitengröße je nach Zoom einstellen Zoomfaktor in Prozent
                If FrmMain.PictureBox1.Width <> seite.breite * CSng(x_screen) * z_prozent Then FrmMain.PictureBox1.Width = Int(seite.breite * CSng(x_screen) * z_prozent)
                If FrmMain.PictureBox1.Height <> n * CSng(y_screen) * z_prozent Then FrmMain.PictureBox1.Height = Int(n * CSng(y_screen) * z_prozent)
                If FrmMain.PictureBox1.Width <> seite.breite * CSng(x_screen) * z_prozent Then FrmMain.PictureBox1.Width = Int(seite.breite * CSng(x_screen) * z_prozent)
                If FrmMain.PictureBox1.Height <> n * CSng(y_screen) * z_prozent Then FrmMain.PictureBox1.Height = Int(n * CSng(y_screen) * z_prozent)


            Else
                ' Seitengröße je nach Zoom einstellen   ' Zoomfaktor in Prozent
                If prg.Anzeige = ClassProgramm.MyAnzeige.Schichtplan Then
                    ' Outside the roster the height is fixed, 420 units for Schichtplan and 210
                    ' for Zeiten, Punkte and Statistik, whatever the row count. The width uses
                    ' seite.breite as the last paint left it, because the paint methods set it
                    ' from prg.ausdruckDrehung.
                    FrmMain.PictureBox1.Width = Int(seite.breite * CSng(x_screen) * z_prozent)
                    FrmMain.PictureBox1.Height = Int((420 * y_screen) * z_prozent)
                Else
                    FrmMain.PictureBox1.Width = Int(seite.breite * CSng(x_screen) * z_prozent)
                    FrmMain.PictureBox1.Height = Int((210 * y_screen) * z_prozent)
                End If

            End If

            ' Control.Refresh invalidates PictureBox1 and repaints it at once, so the new size and
            ' zoom are drawn before InitAnzeige returns.
            refresh()

        End If

    End Sub

    ''' <summary>
    ''' Draws nothing while malist is empty, judged by malist as it stands on entry; paintDienstplan
    ''' rebuilds the list with createMalist before using it. Dienstplan, Punkte and Schichtplan all
    ''' go to paintDienstplan, which branches on prg.Anzeige itself. An exception that escapes the
    ''' drawing methods ends this paint and is handed to sf.fehlerLog with a 'Paint ' prefix instead
    ''' of reaching the caller.
    ''' </summary>
    Public Sub paint(ByVal gr As Graphics, ByVal zoom As Single)

        Try


            If malist.Count > 0 Then

                Select Case prg.Anzeige

                    Case ClassProgramm.MyAnzeige.Dienstplan

                        paintDienstplan(gr, zoom)

                    Case ClassProgramm.MyAnzeige.Zeiten

                        paintZeiten(gr, zoom)

                    Case ClassProgramm.MyAnzeige.Punkte

                        paintDienstplan(gr, zoom)

                    Case ClassProgramm.MyAnzeige.Statistik

                        paintStatistik(gr, zoom)

                    Case ClassProgramm.MyAnzeige.Schichtplan

                        paintDienstplan(gr, zoom)

                End Select


            End If

        Catch ex As Exception
            sf.fehlerLog("Paint " & ex.Message)

        End Try


    End Sub


    ''' <summary>
    ''' Draws the roster page: title and name line, a header row of day cells, then one row per
    ''' entry, which is a person (team view), a month (AnzeigeMitarbeiter), a task type
    ''' (Schichtplan) or a points line (Punkte), followed by the attendance row, legend and footer
    ''' when enabled. iende is the running Y and istart the running X, both in millimetres; each
    ''' body row moves iende down by h_termin. On a print page it stops before the bottom margin and
    ''' stores where the next page begins in druck_neueseite.
    ''' </summary>
    Public Sub paintDienstplan(ByVal gr As Graphics, ByVal zoom As Single)

        Dim y As Integer
        Dim i, istart, iende, angezeigterTag As Integer
        Dim myrect, myrect0 As RectangleF
        Dim mystrformat As New StringFormat
        Dim myStil As System.Drawing.FontStyle
        Dim mygrapics As System.Drawing.Graphics
        ' pens frames the header day cells and pent the body cells, both with the shared border
        ' width; both are created again once malist has been rebuilt.
        Dim pens As New Pen(box("DatumWochentag").BoxRahmenFarbe)
        pens.Width = ClassBox.BoxRahmenStärke
        Dim pent As New Pen(box("TerminWochentag").BoxRahmenFarbe)
        pent.Width = ClassBox.BoxRahmenStärke
        Dim ifeiertag As Boolean = False
        ' mydrucken keeps drucken as it was on entry and decides whether the hint for an empty
        ' list is drawn.
        Dim mydrucken As Boolean = drucken
        ' merkJahr keeps the year on entry; prg.jahr is shifted and stepped while drawing and is
        ' set back from this value at the end of the drawing and in the Catch.
        Dim merkJahr As Integer = prg.jahr
        Dim aktMonat As Boolean
        Dim dreieck(2) As System.Drawing.PointF
        Dim rc, gc, bc, rs, gs, bs, rh, gh, bh, z, j As Single
        Dim Abständlinks As Single
        Dim xde, xdo As Single
        Dim ifarbe As Integer
        Dim druckY As Integer = 20
        Dim ObjektName As Integer = 0
        Dim strObjektName As String = ""
        Dim strDatum As String = ""
        Dim hDruckPunkt As Integer


        ' With DruckDatum the title gets ' Stand ' and today's short date in the current culture's
        ' format.
        If My.Settings.DruckDatum Then
            strDatum = " Stand " & Today.ToShortDateString
        End If


        ' Zoom für die Ausgabe auf Drucker einstellen
        mygrapics = gr
        ' From here every coordinate is in millimetres multiplied by zoom. Example: a header cell
        ' 10 mm high at zoom 1.5 takes 15 mm of device space.
        gr.PageUnit = System.Drawing.GraphicsUnit.Millimeter
        gr.PageScale = zoom
        gr.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality
        gr.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAliasGridFit

        ' löschen der aktuellen Legende
        For i = 1 To 10
            ' The legende flags of the 10 Schicht and 40 Sonstiges boxes are cleared here and set
            ' again only when a cell of that task is drawn in its own colour, so the legend at the
            ' bottom lists just the tasks that appear in this paint.
            box("Schicht" & CStr(i)).legende = False
        Next
        For i = 1 To 40
            box("Sonstiges" & CStr(i)).legende = False
        Next

        Try

            ' Portrait ('hochformat') gives 210 × 296 mm, any other value 296 × 210. seite is
            ' shared, so InitAnzeige sizes the PictureBox from the width set here.
            If prg.ausdruckDrehung = "hochformat" Then
                seite.breite = 210
                seite.höhe = 296
            Else
                seite.breite = 296
                seite.höhe = 210
            End If

            ' The row list is rebuilt for the current month before the count check, so an empty
            ' result leads to the hint text instead of a grid.
            Class_Mitglieder.createMalist(prg.monat)


            If malist.Count > 0 Then

                feiertage()
                ' Months before monatStart belong to the following calendar year. Example: with
                ' monatStart 10, month 3 is drawn with prg.jahr + 1. This must happen before
                ' DaysInMonth and feiertagsberechnung use the year. The value from entry, kept in
                ' merkJahr, is written back at the end.
                If prg.monat < prg.monatStart Then
                    prg.jahr += 1
                End If

                mystrformat = New StringFormat
                pens = New Pen(box("DatumWochentag").BoxRahmenFarbe)
                pens.Width = ClassBox.BoxRahmenStärke
                pent = New Pen(box("TerminWochentag").BoxRahmenFarbe)
                pent.Width = ClassBox.BoxRahmenStärke

                ' The two fixed Times New Roman fonts and the title, team and name fonts taken
                ' from box are all sized as their configured points times zoom.
                Dim myfont As New Font("Times New Roman", 6 * zoom)
                Dim myfont2 As New Font("Times New Roman", 8 * zoom)
                Dim myfont3 As New Font(box("Titel").Font.Name, box("Titel").Font.Size * zoom, box("Titel").Font.Style)
                Dim myfont5 As New Font(box("Team").Font.Name, box("Team").Font.Size * zoom, box("Team").Font.Style)
                Dim myfont6 As New Font(box("Name").Font.Name, box("Name").Font.Size * zoom, box("Name").Font.Style)

                istart = seite.randlinks
                iende = seite.randoben

                mystrformat.Alignment = StringAlignment.Center
                mystrformat.LineAlignment = StringAlignment.Center

                feiertagsberechnung(prg.jahr)


                gr.PageUnit = System.Drawing.GraphicsUnit.Millimeter

                iende = seite.randoben


                myrect0 = New RectangleF
                myrect0.X = seite.randlinks
                myrect0.Y = iende
                ' myrect0 ends where a full 31-day grid ends: margin, label column x_termin, 31
                ' day widths and 2 more. The period text is drawn Far-aligned at that right edge.
                ' Example: randlinks 10, x_termin 40 and w_termin 7 give a right edge at 10 + 40 +
                ' 217 + 2 = 269 mm.
                myrect0.Width = x_termin + 31 * w_termin + 2
                myrect0.Height = 200
                mystrformat.Alignment = StringAlignment.Far
                mystrformat.LineAlignment = StringAlignment.Near

                ' Title block: Punkte gets a single 'Urlaubspunkte' line with month and year; the
                ' other modes get the title at the left, the period right-aligned and a second
                ' line with the team or person name.
                If prg.Anzeige <> ClassProgramm.MyAnzeige.Punkte Then

                    If My.Settings.AnzeigeMitarbeiter Then
                        ' In the single-person view the title shows the planning year, so the
                        ' shift done above is undone here; the month rows set prg.jahr again per
                        ' month further down. Only Dienstplan draws a title in this view,
                        ' Schichtplan gets none but still gets the name line.
                        prg.jahr = merkJahr
                        If prg.Anzeige = ClassProgramm.MyAnzeige.Dienstplan Then
                            gr.DrawString(Trim(prg.titel) + strDatum, myfont3, New SolidBrush(box("Titel").FontFarbe), seite.randlinks, iende, StringFormat.GenericTypographic)

                            ' With monatStart 1 no month is shifted into the next year, so one
                            ' year number is shown; otherwise both years of the span, as 'jahr /
                            ' jahr + 1'.
                            If prg.monatStart = 1 Then
                                gr.DrawString(Trim(Str(prg.jahr)), myfont3, New SolidBrush(box("Titel").FontFarbe), myrect0.Right, myrect0.Top, mystrformat)

                            Else
                                gr.DrawString(Trim(Str(prg.jahr)) + " / " + Trim(Str(prg.jahr + 1)), myfont3, New SolidBrush(box("Titel").FontFarbe), myrect0.Right, myrect0.Top, mystrformat)

                            End If
                        Else
                        End If
                    Else
                        gr.DrawString(Trim(prg.titel) + strDatum, myfont3, New SolidBrush(box("Titel").FontFarbe), seite.randlinks, iende, StringFormat.GenericTypographic)
                        gr.DrawString(Trim(monatsname(prg.monat)) & " " & Trim(Str(prg.jahr)), myfont3, New SolidBrush(box("Titel").FontFarbe), myrect0.Right, myrect0.Top, mystrformat)

                    End If

                    ' Font.GetHeight(Graphics) returns the line spacing in the Graphics' current
                    ' unit, here millimetres, so the next line starts 1.3 title lines lower.
                    iende = iende + myfont3.GetHeight(gr) * 1.3
                    ' RectTeam.Y, like RectDatum.Y below, is the drawn position in millimetres
                    ' times y_screen.
                    RectTeam.Y = iende * y_screen
                    If My.Settings.AnzeigeMitarbeiter Then
                        gr.DrawString(maSel.name, myfont5, New SolidBrush(box("Team").FontFarbe), seite.randlinks, iende, StringFormat.GenericTypographic)
                    Else
                        gr.DrawString(teamSel.name, myfont5, New SolidBrush(box("Team").FontFarbe), seite.randlinks, iende, StringFormat.GenericTypographic)
                    End If

                    iende = iende + myfont5.GetHeight(gr) * 1.2
                ElseIf prg.Anzeige = ClassProgramm.MyAnzeige.Punkte Then
                    gr.DrawString("Urlaubspunkte " + monatsname(prg.monat) + " " & Trim(Str(prg.jahr)), myfont3, New SolidBrush(box("Titel").FontFarbe), seite.randlinks, iende, StringFormat.GenericTypographic)
                    iende = iende + myfont3.GetHeight(gr) * 1.3
                End If

                ' One empty row of h_termin height separates the name line from the day header.
                iende = iende + h_termin


                ' RectDatum.Y marks the top of the day header in screen units.
                RectDatum.Y = iende * y_screen


                ' Namen und Kopf ermitteln
                istart = x_termin + seite.randlinks
                ' Header cells start after the label column of width x_termin; each is w_termin
                ' wide and 10 mm high, split into two 5 mm halves for the day number and the
                ' weekday name.
                myrect.Width = w_termin
                mystrformat.Alignment = StringAlignment.Center

                mystrformat.LineAlignment = StringAlignment.Center


                ' In the single-person view the rows are months of different length, so the header
                ' is a plain 1 to 31 without weekday names or holiday colours, and every day is
                ' set in Mtag. Punkte always takes the dated header below.
                If My.Settings.AnzeigeMitarbeiter And Not (prg.Anzeige = ClassProgramm.MyAnzeige.Punkte) Then
                    For y = 1 To 31   ' 31 Tage

                        Mtag(y) = True
                        myrect.X = istart
                        myrect.Y = iende
                        myrect.Height = 10
                        prg.paintDienstplanRec(gr, box("DatumWochentag").BoxFarbe, myrect, False)

                        gr.DrawString(CStr(y), New Drawing.Font(box("DatumWochentag").Font.Name, box("DatumWochentag").Font.Size * zoom, box("DatumWochentag").Font.Style), New SolidBrush(box("DatumWochentag").FontFarbe), myrect.X + (myrect.Width) / 2, myrect.Y + (myrect.Height) / 2, mystrformat)

                        gr.DrawRectangle(pens, CSng(istart), CSng(iende), w_termin, 10)


                        istart = istart + w_termin


                    Next


                Else


                    ' In the month view the header runs from day 1 to the last day of the month.
                    ' With wochendruckTag > 0 only seven days starting at that day are shown, and
                    ' angezeigterTag, the day actually shown, runs on into the next month. Example:
                    ' day 29 in a 30-day month shows 29, 30, 1, 2, 3, 4, 5. The loop variable y
                    ' only counts the seven steps.
                    Dim mTagStart = 1
                    ' DaysInMonth uses the already shifted prg.jahr, which matters for February:
                    ' with monatStart 10, February is counted in prg.jahr + 1.
                    Dim mTagEnde As Integer = System.DateTime.DaysInMonth(prg.jahr, prg.monat)


                    If prg.wochendruckTag > 0 Then  ' Filter nach Kalenderwochen
                        mTagStart = prg.wochendruckTag
                        mTagEnde = prg.wochendruckTag + 6
                        ' angezeigterTag starts one below the first day because the loop raises it
                        ' before each use.
                        angezeigterTag = mTagStart - 1
                    End If


                    For y = mTagStart To mTagEnde ' mTagEnde Tage
                        If prg.wochendruckTag = 0 Then
                            angezeigterTag = y
                        Else
                            angezeigterTag = angezeigterTag + 1
                            ' Crossing the month end leaves prg.monat raised after the header
                            ' loop, and after December prg.jahr too. Each employee row sets them
                            ' back to wochendruckMonat and its year before drawing its own week.
                            If angezeigterTag > DateTime.DaysInMonth(prg.jahr, prg.monat) Then
                                prg.monat += 1
                                angezeigterTag = 1
                                ' December runs on into January of the next year.
                                If prg.monat > 12 Then
                                    prg.monat = 1
                                    prg.jahr += 1
                                End If
                            End If

                        End If

                        ' Mtag(day) is set for each shown day and cleared again below for a
                        ' holiday, Sunday or Saturday when the matching eintragFeiertag,
                        ' eintragSonntag or eintragSamstag is 0.
                        Mtag(angezeigterTag) = True
                        ifeiertag = False

                        ' A day is a holiday when any entry from 1 to feiertag_ende has exactly
                        ' that date and enable = 1; disabled entries are ignored. The same scan is
                        ' repeated for every cell further down.
                        For j = 1 To feiertag_ende
                            If DateSerial(prg.jahr, prg.monat, angezeigterTag) = feiertag(j).datum And feiertag(j).enable = 1 Then
                                ifeiertag = True
                            End If
                        Next

                        myrect.X = istart
                        myrect.Y = iende
                        myrect.Height = 10
                        ' Colour priority is holiday, then Sunday, then Saturday, then a day with
                        ' an entry in punkteWert(6), then an ordinary weekday. The comparisons
                        ' work because Weekday with Sunday as first day returns 1 for Sunday and 7
                        ' for Saturday, the same numbers as FirstDayOfWeek.Sunday and
                        ' FirstDayOfWeek.Saturday. The day number goes in the top 5 mm, the name
                        ' from wochentag in the bottom 5 mm.
                        If ifeiertag = True Then
                            prg.paintDienstplanRec(gr, box("DatumFeiertag").BoxFarbe, myrect, False)

                            myrect.Height = 5
                            gr.DrawString(CStr(angezeigterTag), New Drawing.Font(box("DatumFeiertag").Font.Name, box("DatumFeiertag").Font.Size * zoom, box("DatumFeiertag").Font.Style), New SolidBrush(box("DatumFeiertag").FontFarbe), myrect.X + myrect.Width / 2, myrect.Y + myrect.Height / 2, mystrformat)


                            myrect.Y = iende + 5
                            myrect.Height = 5

                            gr.DrawString(wochentag(Weekday(DateSerial(prg.jahr, prg.monat, angezeigterTag))), New Drawing.Font(box("DatumFeiertag").Font.Name, box("DatumFeiertag").Font.Size * zoom, box("DatumFeiertag").Font.Style), New SolidBrush(box("DatumFeiertag").FontFarbe), myrect.X + myrect.Width / 2, myrect.Y + myrect.Height / 2, mystrformat)


                            If eintragFeiertag = 0 Then Mtag(angezeigterTag) = False


                        ElseIf Weekday(DateSerial(prg.jahr, prg.monat, angezeigterTag)) = FirstDayOfWeek.Sunday Then
                            prg.paintDienstplanRec(gr, box("DatumSonntag").BoxFarbe, myrect, False)

                            myrect.Height = 5
                            gr.DrawString(CStr(angezeigterTag), New Drawing.Font(box("DatumSonntag").Font.Name, box("DatumSonntag").Font.Size * zoom, box("DatumSonntag").Font.Style), New SolidBrush(box("DatumSonntag").FontFarbe), myrect.X + myrect.Width / 2, myrect.Y + myrect.Height / 2, mystrformat)


                            myrect.Y = iende + 5
                            myrect.Height = 5

                            gr.DrawString(wochentag(Weekday(DateSerial(prg.jahr, prg.monat, angezeigterTag), FirstDayOfWeek.Sunday)), New Drawing.Font(box("DatumSonntag").Font.Name, box("DatumSonntag").Font.Size * zoom, box("DatumSonntag").Font.Style), New SolidBrush(box("DatumSonntag").FontFarbe), myrect.X + myrect.Width / 2, myrect.Y + myrect.Height / 2, mystrformat)


                            If eintragSonntag = 0 Then Mtag(angezeigterTag) = False


                        ElseIf Weekday(DateSerial(prg.jahr, prg.monat, angezeigterTag)) = FirstDayOfWeek.Saturday Then
                            prg.paintDienstplanRec(gr, box("DatumSamstag").BoxFarbe, myrect, False)
                            myrect.Height = 5

                            gr.DrawString(CStr(angezeigterTag), New Drawing.Font(box("DatumSamstag").Font.Name, box("DatumSamstag").Font.Size * zoom, box("DatumSamstag").Font.Style), New SolidBrush(box("DatumSamstag").FontFarbe), myrect.X + myrect.Width / 2, myrect.Y + myrect.Height / 2, mystrformat)


                            myrect.Y = iende + 5
                            myrect.Height = 5

                            gr.DrawString(wochentag(Weekday(DateSerial(prg.jahr, prg.monat, angezeigterTag), FirstDayOfWeek.Sunday)), New Drawing.Font(box("DatumSamstag").Font.Name, box("DatumSamstag").Font.Size * zoom, box("DatumSamstag").Font.Style), New SolidBrush(box("DatumSamstag").FontFarbe), myrect.X + myrect.Width / 2, myrect.Y + myrect.Height / 2, mystrformat)


                            If eintragSamstag = 0 Then Mtag(angezeigterTag) = False


                        Else

                            ' A non-empty field 1 of punkteWert(6) for the day fills the cell with
                            ' the DatumFerien colour; the text colours still come from
                            ' DatumWochentag.
                            If punkteWert(6).tag(angezeigterTag, prg.monat, 1) <> "" Then
                                prg.paintDienstplanRec(gr, box("DatumFerien").BoxFarbe, myrect, False)
                                myrect.Height = 5
                            Else
                                prg.paintDienstplanRec(gr, box("DatumWochentag").BoxFarbe, myrect, False)
                                myrect.Height = 5
                            End If


                            gr.DrawString(CStr(angezeigterTag), New Drawing.Font(box("DatumWochentag").Font.Name, box("DatumWochentag").Font.Size * zoom, box("DatumWochentag").Font.Style), New SolidBrush(box("DatumWochentag").FontFarbe), myrect.X + myrect.Width / 2, myrect.Y + myrect.Height / 2, mystrformat)

                            myrect.Y = iende + 5
                            myrect.Height = 5

                            gr.DrawString(wochentag(Weekday(DateSerial(prg.jahr, prg.monat, angezeigterTag), FirstDayOfWeek.Sunday)), New Drawing.Font(box("DatumWochentag").Font.Name, box("DatumWochentag").Font.Size * zoom, box("DatumWochentag").Font.Style), New SolidBrush(box("DatumWochentag").FontFarbe), myrect.X + myrect.Width / 2, myrect.Y + myrect.Height / 2, mystrformat)

                        End If


                        If Weekday(DateSerial(prg.jahr, prg.monat, angezeigterTag), FirstDayOfWeek.Sunday) = FirstDayOfWeek.Monday Then
                            ' On Mondays the week number from ClassSFTool.GetCalendarWeek is
                            ' centred 8 mm above the weekday half, which is 3 mm above the header
                            ' row, in a fixed 7 pt Arial that is not multiplied by zoom.
                            gr.DrawString(CStr(ClassSFTool.GetCalendarWeek(New Date(prg.jahr, prg.monat, angezeigterTag)).Week), New Drawing.Font("Arial", 7, FontStyle.Bold), Brushes.Gray, myrect.X + myrect.Width / 2, myrect.Y - 8, mystrformat)

                        End If

                        gr.DrawRectangle(pens, CSng(istart), CSng(iende), w_termin, 10)


                        istart = istart + w_termin

                    Next

                End If

                ' The header is 10 mm high whatever h_termin is; the body rows start below it.
                iende = iende + 10

                ' Monat_alt is the month after the header; the single-person path steps prg.monat
                ' through the year, so this value is written back after the rows.
                Dim Monat_alt As Integer = prg.monat

                If Not prg.Anzeige = ClassProgramm.MyAnzeige.Punkte Then


                    ' RectSelectAll Größe j
                    mystrformat.Alignment = StringAlignment.Near

                    ' RectSelectAll starts at the top-left of the first body cell in screen units;
                    ' its width and height are filled in as rows are drawn.
                    RectSelectAll.X = (x_termin + seite.randlinks) * CSng(x_screen)
                    RectSelectAll.Y = iende * y_screen

                    Dim ifarbe2 As Integer = 0


                    If My.Settings.AnzeigeMitarbeiter Then

                        ' Where the rows start: in the single-person view at the month stored in
                        ' druck_neueseite by the previous print page, or else at monatStart, with
                        ' prg.jahr recomputed from merkJahr; in the team view ObjektName takes
                        ' druck_neueseite as the first index into malist, 0 on a first page.
                        If druck_neueseite > 0 Then

                            prg.monat = druck_neueseite
                            prg.jahr = merkJahr
                            If prg.monat < prg.monatStart Then
                                prg.jahr += 1
                            End If

                        Else
                            prg.monat = prg.monatStart
                            prg.jahr = merkJahr
                        End If

                    Else
                        ObjektName = druck_neueseite
                    End If

                    ' Cleared so that only the end-of-page code below can ask for a further page.
                    druck_neueseite = 0

                    ' maxZeile is used only by Schichtplan, as the highest task row that has any
                    ' entry this month.
                    Dim maxZeile As Integer = 1


                    If prg.Anzeige = ClassProgramm.MyAnzeige.Dienstplan Then
                        Do
                            ' In the single-person view ObjektName stays 0, so every month row
                            ' draws malist(0); in the team view it walks the list.
                            Dim uMa As Class_Mitglieder = malist(ObjektName)

                            ' Writing 'right n' for Rechte(user, n) = 1: And binds tighter than
                            ' Or, so the test reads (right 15 or right 19 or (right 11 and the row
                            ' is the user's own)) and the person is active this month. A skipped
                            ' row takes no space, but the loop still moves on to the next person
                            ' or month.
                            If (Rechte(user, 15) = 1 Or Rechte(user, 19) = 1 Or Rechte(user, 11) = 1 And benutzer(user, 0) = uMa.name) And uMa.MonatAktiv(prg.monat) Then


                                mystrformat.Alignment = StringAlignment.Near
                                mystrformat.FormatFlags = StringFormatFlags.NoWrap

                                myrect.X = seite.randlinks
                                myrect.Y = iende
                                myrect.Height = h_termin
                                myrect.Width = x_termin

                                If My.Settings.AnzeigeMitarbeiter Then
                                    ' Labels are placed at the row's vertical middle;
                                    ' LineAlignment is still Center from the header setup, so the
                                    ' text is centred on that Y.
                                    gr.DrawString(monatsname(prg.monat), myfont6, New SolidBrush(box("Name").FontFarbe), myrect.X, myrect.Y + myrect.Height / 2, mystrformat)
                                Else
                                    gr.DrawString(uMa.name, myfont6, New SolidBrush(box("Name").FontFarbe), myrect.X, myrect.Y + myrect.Height / 2, mystrformat)
                                End If



                                istart = x_termin + seite.randlinks


                                Dim mTagStart = 1
                                Dim mTagEnde As Integer = System.DateTime.DaysInMonth(prg.jahr, prg.monat)


                                If prg.wochendruckTag > 0 Then  ' Filter nach Kalenderwochen
                                    mTagStart = prg.wochendruckTag
                                    mTagEnde = prg.wochendruckTag + 6
                                    angezeigterTag = mTagStart - 1
                                    ' Each row restarts the week from wochendruckMonat, undoing
                                    ' the month that the header or the previous row rolled into.
                                    prg.monat = prg.wochendruckMonat
                                    ' The year as the planning-year shift at the start set it.
                                    prg.jahr = merkJahr + If(prg.monat < prg.monatStart, 1, 0)
                                End If


                                For y = mTagStart To mTagEnde ' Diensttag
                                    If prg.wochendruckTag = 0 Then
                                        angezeigterTag = y
                                    Else
                                        angezeigterTag = angezeigterTag + 1
                                        If angezeigterTag > System.DateTime.DaysInMonth(prg.jahr, prg.monat) Then
                                            prg.monat += 1
                                            angezeigterTag = 1
                                            If prg.monat > 12 Then
                                                prg.monat = 1
                                                prg.jahr += 1
                                            End If
                                        End If
                                    End If

                                    ifeiertag = False

                                    For j = 1 To feiertag_ende
                                        If DateSerial(prg.jahr, prg.monat, angezeigterTag) = feiertag(j).datum And feiertag(j).enable = 1 Then
                                            ifeiertag = True
                                        End If
                                    Next


                                    mystrformat.Alignment = StringAlignment.Center

                                    ' Rechteck mit Normalgrösse
                                    myrect.X = istart
                                    myrect.Y = iende
                                    myrect.Height = h_termin
                                    myrect.Width = w_termin

                                    Dim iplanung As Boolean

                                    ' Field 2 'geplant' is passed on to paintDienstplanRec for the
                                    ' task fill; the background fills pass False.
                                    If (uMa.tag(angezeigterTag, prg.monat, 2) = "geplant") Then
                                        iplanung = True
                                    Else
                                        iplanung = False
                                    End If


                                    ' A 'markiert' cell (field 0) is painted with a vertical
                                    ' white-red gradient instead of its task colour; its text is
                                    ' grey and its task is not flagged for the legend.
                                    If uMa.tag(angezeigterTag, prg.monat, 0) = "markiert" Then
                                        ' Farbverlauf bepinseln
                                        Dim Farbverlauf As New LinearGradientBrush(myrect, Color.White, Color.Red, LinearGradientMode.Vertical)

                                        ' SetBlendTriangularShape(0.3) puts the end colour, red,
                                        ' at 30 % of the cell height and the start colour, white,
                                        ' at both edges.
                                        Farbverlauf.SetBlendTriangularShape(0.3)


                                        gr.FillRectangle(Farbverlauf, myrect)

                                        If uMa.tag(angezeigterTag, prg.monat, 1) <> "" Then
                                            ' An entry is shown only when right 23 is not set, the
                                            ' row is the user's own, or the entry key starts with
                                            ' 'S', as every Schicht and Sonstiges key does;
                                            ' otherwise an 'X' in the Urlaub font stands in its
                                            ' place. Example: with right 23 set, another person's
                                            ' 'Krank' shows as 'X' and their 'Schicht3' as its
                                            ' short name.
                                            If Rechte(user, 23) = 0 Or uMa.name = benutzer(user, 0) Or Left(uMa.tag(angezeigterTag, prg.monat, 1), 1) = "S" Then
                                                gr.DrawString(box(uMa.tag(angezeigterTag, prg.monat, 1)).KurzBezeichnung, New Drawing.Font(box(uMa.tag(angezeigterTag, prg.monat, 1)).Font.Name, box(uMa.tag(angezeigterTag, prg.monat, 1)).Font.Size * zoom, box(uMa.tag(angezeigterTag, prg.monat, 1)).Font.Style), New SolidBrush(Color.Gray), myrect.X + myrect.Width / 2, myrect.Y + myrect.Height / 2, mystrformat)

                                            Else
                                                gr.DrawString("X", New Drawing.Font(box("Urlaub").Font.Name, box("Urlaub").Font.Size * zoom, box("Urlaub").Font.Style), New SolidBrush(Color.Gray), myrect.X + myrect.Width / 2, myrect.Y + myrect.Height / 2, mystrformat)
                                            End If

                                        End If
                                    Else

                                        If uMa.tag(angezeigterTag, prg.monat, 1) <> "" Then ' Task
                                            If Rechte(user, 23) = 0 Or uMa.name = benutzer(user, 0) Or Left(uMa.tag(angezeigterTag, prg.monat, 1), 1) = "S" Then
                                                ' Cells drawn in their own task colour are the only
                                                ' ones that set the legende flag; hidden entries use
                                                ' the Urlaub colour and flag nothing.
                                                prg.paintDienstplanRec(gr, box(uMa.tag(angezeigterTag, prg.monat, 1)).BoxFarbe, myrect, iplanung)
                                                gr.DrawString(box(uMa.tag(angezeigterTag, prg.monat, 1)).KurzBezeichnung, New Drawing.Font(box(uMa.tag(angezeigterTag, prg.monat, 1)).Font.Name, box(uMa.tag(angezeigterTag, prg.monat, 1)).Font.Size * zoom, box(uMa.tag(angezeigterTag, prg.monat, 1)).Font.Style), New SolidBrush(box(uMa.tag(angezeigterTag, prg.monat, 1)).FontFarbe), myrect.X + myrect.Width / 2, myrect.Y + myrect.Height / 2, mystrformat)
                                                box(uMa.tag(angezeigterTag, prg.monat, 1)).legende = True
                                            Else
                                                prg.paintDienstplanRec(gr, box("Urlaub").BoxFarbe, myrect, iplanung)
                                                gr.DrawString("X", New Drawing.Font(box("Urlaub").Font.Name, box("Urlaub").Font.Size * zoom, box("Urlaub").Font.Style), New SolidBrush(box("Urlaub").FontFarbe), myrect.X + myrect.Width / 2, myrect.Y + myrect.Height / 2, mystrformat)

                                            End If
                                        Else
                                            ' Empty cells get a day-type background: holiday
                                            ' unless Arbeitstage(8), Sunday unless Arbeitstage(7),
                                            ' Saturday unless Arbeitstage(6); Monday to Friday use
                                            ' indexes 1 to 5 and, when not a working day, the
                                            ' TerminSamstag colour. A holiday that is a working
                                            ' day falls through to its weekday test.
                                            If ifeiertag And uMa.Arbeitstage(8) = False Then
                                                prg.paintDienstplanRec(gr, box("TerminFeiertag").BoxFarbe, myrect, False)
                                            ElseIf Weekday(DateSerial(prg.jahr, prg.monat, angezeigterTag), FirstDayOfWeek.Sunday) = FirstDayOfWeek.Sunday And uMa.Arbeitstage(7) = False Then
                                                prg.paintDienstplanRec(gr, box("TerminSonntag").BoxFarbe, myrect, False)

                                            ElseIf Weekday(DateSerial(prg.jahr, prg.monat, angezeigterTag), FirstDayOfWeek.Sunday) = FirstDayOfWeek.Saturday And uMa.Arbeitstage(6) = False Then
                                                prg.paintDienstplanRec(gr, box("TerminSamstag").BoxFarbe, myrect, False)

                                            ElseIf Weekday(DateSerial(prg.jahr, prg.monat, angezeigterTag), FirstDayOfWeek.Sunday) = FirstDayOfWeek.Monday And uMa.Arbeitstage(1) = False Then
                                                prg.paintDienstplanRec(gr, box("TerminSamstag").BoxFarbe, myrect, False)

                                            ElseIf Weekday(DateSerial(prg.jahr, prg.monat, angezeigterTag), FirstDayOfWeek.Sunday) = FirstDayOfWeek.Tuesday And uMa.Arbeitstage(2) = False Then
                                                prg.paintDienstplanRec(gr, box("TerminSamstag").BoxFarbe, myrect, False)

                                            ElseIf Weekday(DateSerial(prg.jahr, prg.monat, angezeigterTag), FirstDayOfWeek.Sunday) = FirstDayOfWeek.Wednesday And uMa.Arbeitstage(3) = False Then
                                                prg.paintDienstplanRec(gr, box("TerminSamstag").BoxFarbe, myrect, False)

                                            ElseIf Weekday(DateSerial(prg.jahr, prg.monat, angezeigterTag), FirstDayOfWeek.Sunday) = FirstDayOfWeek.Thursday And uMa.Arbeitstage(4) = False Then
                                                prg.paintDienstplanRec(gr, box("TerminSamstag").BoxFarbe, myrect, False)

                                            ElseIf Weekday(DateSerial(prg.jahr, prg.monat, angezeigterTag), FirstDayOfWeek.Sunday) = FirstDayOfWeek.Friday And uMa.Arbeitstage(5) = False Then
                                                prg.paintDienstplanRec(gr, box("TerminSamstag").BoxFarbe, myrect, False)
                                            Else

                                                prg.paintDienstplanRec(gr, box("TerminWochentag").BoxFarbe, myrect, False)
                                            End If
                                        End If
                                    End If


                                    ' die einzelnen Tage
                                    gr.DrawRectangle(pent, CSng(istart), CSng(iende), w_termin, h_termin)
                                    If drucken Then
                                        ' With DruckLeerzeile a print page gets an empty framed
                                        ' cell under each day, and iende later skips that spare
                                        ' row.
                                        If My.Settings.DruckLeerzeile Then
                                            gr.DrawRectangle(pens, CSng(istart), CSng(iende + h_termin), w_termin, h_termin)
                                        End If

                                    End If
                                    ' Geburtstag eintragen
                                    If uMa.Geburtstag.Month = prg.monat And _
                                    uMa.Geburtstag.Day = angezeigterTag And uMa.Geburtstag.Year < Today.Year Then

                                        ' The birthday mark needs month and day to match the drawn
                                        ' date and a birth year before the current one; it is
                                        ' drawn at the cell's top-left in the 6 × zoom font.
                                        gr.DrawString("Geb.", myfont, Brushes.Black, myrect)
                                    End If

                                    ' Notiz eintragen
                                    If uMa.tag(angezeigterTag, prg.monat, 3) <> "" Then
                                        ' A non-empty note (field 3) gets a filled dark-blue
                                        ' triangle in the cell's top-right corner, 2 mm along each
                                        ' side: points at (right - 2, top), (right, top) and
                                        ' (right, top + 2).
                                        ReDim dreieck(2)

                                        dreieck(0) = New PointF(myrect.X + myrect.Width - 2, myrect.Y)
                                        dreieck(1) = New PointF(myrect.X + myrect.Width, myrect.Y)
                                        dreieck(2) = New PointF(myrect.X + myrect.Width, myrect.Y + 2)
                                        gr.FillPolygon(Brushes.DarkBlue, dreieck)
                                    End If

                                    istart = istart + w_termin

                                Next

                                ' RectSelectAll runs from the first cell to the end of the row,
                                ' less 2 screen units. In the single-person view rows differ in
                                ' length, so only the January row, which has 31 days, sets the
                                ' width.
                                If Not My.Settings.AnzeigeMitarbeiter Then

                                    RectSelectAll.Width = (istart * x_screen) - RectSelectAll.X - 2
                                Else

                                    If prg.monat = 1 Then
                                        RectSelectAll.Width = (istart * x_screen) - RectSelectAll.X - 2
                                    End If

                                End If

                                iende = iende + h_termin
                                ' The height grows after every drawn row and ends 2 screen units
                                ' above the bottom of the last one.
                                RectSelectAll.Height = (iende * y_screen) - RectSelectAll.Y - 2
                                If drucken Then
                                    If My.Settings.DruckLeerzeile Then
                                        iende = iende + h_termin
                                    End If

                                End If

                            End If

                            If My.Settings.AnzeigeMitarbeiter Then    ' alle Monate
                                ' Single-person view: the next month; after December comes January
                                ' of the next year, with holidays recomputed for it. The loop ends
                                ' on returning to monatStart, so twelve months are drawn. Example:
                                ' monatStart 10 draws 10, 11, 12, then 1 to 9 of the following
                                ' year.
                                prg.monat += 1
                                If prg.monat > 12 Then
                                    prg.monat = 1
                                    prg.jahr += 1
                                    feiertagsberechnung(prg.jahr)
                                End If

                                If prg.monat = prg.monatStart Then Exit Do
                            Else ' nur ein Monat
                                ' Team view: the next person; the loop ends after the last entry
                                ' of malist.
                                ObjektName = (ObjektName + 1)
                                If ObjektName > malist.Count - 1 Then Exit Do
                            End If
                            ' Seitenende erreich Abbruch
                            If drucken Then
                                ' On a print page the loop stops when the next row, plus its spare
                                ' row under DruckLeerzeile, would pass seite.höhe - randoben - 25.
                                ' Example: höhe 210 and randoben 10 give a limit of 175; at iende
                                ' 170 with h_termin 6, 176 > 175 ends the page. The counter was
                                ' already advanced, so druck_neueseite below points at the first
                                ' row not drawn.
                                If My.Settings.DruckLeerzeile = False Then
                                    ' Wenn Platz fuer eine komplette Terminzeile + der darunter liegenden Leerzeile nicht mehr reicht dann Abbruch
                                    ' Alternativ vielleicht einfach eine neue Seite beginnen
                                    If iende + h_termin > seite.höhe - seite.randoben - 25 Then Exit Do
                                End If
                                If My.Settings.DruckLeerzeile Then
                                    ' Wenn Platz fuer eine komplette Terminzeile + der darunter liegenden Leerzeile nicht mehr reicht dann Abbruch
                                    ' Alternativ vielleicht einfach eine neue Seite beginnen
                                    If iende + h_termin * 2 > seite.höhe - seite.randoben - 25 Then Exit Do
                                End If
                            End If

                        Loop


                    ElseIf prg.Anzeige = ClassProgramm.MyAnzeige.Schichtplan Then

                        ' Schichtplan rows are numbered 1 to 50: 1 to 10 map to Schicht1 to
                        ' Schicht10, 11 to 50 to Sonstiges1 to Sonstiges40. A first page starts at
                        ' row 1.
                        If ObjektName = 0 Then ObjektName = 1

                        Dim strObjektTitel As String = ""
                        Dim strTask As String = ""


                        ' maxZeile becomes the highest row number whose task any person holds on
                        ' any day of the month, so trailing unused tasks are not drawn. Example:
                        ' if only Schicht2 and Sonstiges3 occur, maxZeile = 13. With no entries at
                        ' all it stays 1.
                        For T = 1 To 50
                            If T < 11 Then
                                strTask = "Schicht" & CStr(T)
                            Else
                                strTask = "Sonstiges" & CStr(T - 10)
                            End If

                            For i = 1 To DateTime.DaysInMonth(prg.jahr, prg.monat)
                                For Each uMa As Class_Mitglieder In malist
                                    If uMa.tag(i, prg.monat, 1) = strTask Then
                                        maxZeile = Math.Max(maxZeile, T)

                                    End If
                                Next
                            Next
                        Next

                        Do
                            ' Rows need right 15 or 19; without them nothing is drawn but the row
                            ' counter still advances.
                            If Rechte(user, 15) = 1 Or Rechte(user, 19) = 1 Then

                                mystrformat.Alignment = StringAlignment.Near
                                mystrformat.FormatFlags = StringFormatFlags.NoWrap

                                myrect.X = seite.randlinks
                                myrect.Y = iende
                                myrect.Height = h_termin
                                myrect.Width = x_termin
                                If ObjektName < 11 Then
                                    strTask = "Schicht" & CStr(ObjektName)
                                Else
                                    strTask = "Sonstiges" & CStr(ObjektName - 10)
                                End If
                                gr.DrawString(box(strTask).Bezeichnung, myfont6, New SolidBrush(box("Name").FontFarbe), myrect.X, myrect.Y + myrect.Height / 2, mystrformat)

                                istart = x_termin + seite.randlinks

                                For y = 1 To System.DateTime.DaysInMonth(prg.jahr, prg.monat)


                                    ifeiertag = False
                                    For j = 1 To feiertag_ende
                                        If DateSerial(prg.jahr, prg.monat, y) = feiertag(j).datum And feiertag(j).enable = 1 Then
                                            ifeiertag = True
                                        End If
                                    Next


                                    ' Rechteck mit Normalgrösse
                                    myrect.X = istart
                                    myrect.Y = iende
                                    myrect.Height = h_termin
                                    myrect.Width = w_termin
                                    Dim strText As String = ""

                                    Dim aktWert As Integer = 0
                                    ' Cell text: the first holder's NameKurz, replaced by the
                                    ' number of holders once a second one is found. Example: one
                                    ' person on Schicht1 shows their short name, three show '3'.
                                    For Each uMa As Class_Mitglieder In malist
                                        If uMa.tag(y, prg.monat, 1) = strTask Then
                                            If strText = "" Then
                                                strText = uMa.NameKurz
                                                aktWert = aktWert + 1
                                            Else
                                                aktWert = aktWert + 1
                                                strText = CStr(aktWert)
                                            End If
                                        End If
                                    Next


                                    mystrformat.Alignment = StringAlignment.Center
                                    ' A held task fills the cell in its colour; free cells fall
                                    ' back to holiday, Sunday, Saturday or weekday colours,
                                    ' without the Arbeitstage test of the person rows.
                                    If strText <> "" Then
                                        prg.paintDienstplanRec(gr, box(strTask).BoxFarbe, myrect, False)

                                        gr.DrawString(strText, New Drawing.Font(box(strTask).Font.Name, box(strTask).Font.Size * zoom, box(strTask).Font.Style), New SolidBrush(box(strTask).FontFarbe), myrect.X + myrect.Width / 2, myrect.Y + myrect.Height / 2, mystrformat)

                                    ElseIf ifeiertag Then
                                        prg.paintDienstplanRec(gr, box("TerminFeiertag").BoxFarbe, myrect, False)

                                    ElseIf Weekday(DateSerial(prg.jahr, prg.monat, y), FirstDayOfWeek.Sunday) = FirstDayOfWeek.Sunday Then
                                        prg.paintDienstplanRec(gr, box("TerminSonntag").BoxFarbe, myrect, False)

                                    ElseIf Weekday(DateSerial(prg.jahr, prg.monat, y), FirstDayOfWeek.Sunday) = FirstDayOfWeek.Saturday Then
                                        prg.paintDienstplanRec(gr, box("TerminSamstag").BoxFarbe, myrect, False)

                                    Else

                                        prg.paintDienstplanRec(gr, box("TerminWochentag").BoxFarbe, myrect, False)
                                    End If

                                    ' die einzelnen Tage
                                    gr.DrawRectangle(pent, CSng(istart), CSng(iende), w_termin, h_termin)
                                    istart = istart + w_termin

                                Next
                                ' Same width rule as for the person rows.
                                If Not My.Settings.AnzeigeMitarbeiter Then

                                    RectSelectAll.Width = (istart * x_screen) - RectSelectAll.X - 2
                                Else

                                    If prg.monat = 1 Then
                                        RectSelectAll.Width = (istart * x_screen) - RectSelectAll.X - 2
                                    End If

                                End If
                                iende = iende + h_termin
                                RectSelectAll.Height = (iende * y_screen) - RectSelectAll.Y - 2


                            End If

                            ObjektName = ObjektName + 1
                            ' On a print page the rows break after 20 and after 40, so pages hold
                            ' rows 1 to 20, 21 to 40 and 41 to 50; drawing also ends past row 50
                            ' or past maxZeile, whichever comes first.
                            If ObjektName = 21 Then
                                If drucken Then
                                    Exit Do
                                End If
                            End If

                            If ObjektName = 41 Then
                                If drucken Then
                                    Exit Do
                                End If
                            End If


                            If ObjektName > 50 Then
                                Exit Do
                            End If

                            If ObjektName > maxZeile Then
                                Exit Do
                            End If

                        Loop

                    End If


                    If drucken Then

                        ' Next print page: the single-person view continues at the month not yet
                        ' drawn unless the loop came back to monatStart; Schichtplan at the next
                        ' row while it is below 50 and within maxZeile; the team view at the next
                        ' index while it lies inside malist. 0 makes the next paint begin from the
                        ' start.
                        If My.Settings.AnzeigeMitarbeiter Then
                            If prg.monat <> prg.monatStart Then
                                druck_neueseite = prg.monat
                            Else
                                druck_neueseite = 0
                            End If
                        Else
                            If prg.Anzeige = ClassProgramm.MyAnzeige.Schichtplan Then
                                If ObjektName < 50 And ObjektName < maxZeile + 1 Then
                                    druck_neueseite = ObjektName
                                Else
                                    druck_neueseite = 0
                                End If
                            Else

                                If ObjektName < malist.Count Then
                                    druck_neueseite = ObjektName
                                Else
                                    druck_neueseite = 0
                                End If
                            End If
                        End If

                    End If

                    ' The attendance row appears only in the team roster with AnzeigeAnwesenheit
                    ' and right 28; its label uses box('Name').Font without the zoom factor.
                    If prg.Anzeige = ClassProgramm.MyAnzeige.Dienstplan And My.Settings.AnzeigeAnwesenheit And _
                    Rechte(user, 28) = 1 And (Not My.Settings.AnzeigeMitarbeiter) Then

                        mystrformat.Alignment = StringAlignment.Near

                        myrect.X = seite.randlinks
                        myrect.Y = iende
                        myrect.Height = h_termin
                        myrect.Width = x_termin
                        gr.DrawString("Anwesenheit", box("Name").Font, New SolidBrush(box("Name").FontFarbe), myrect.X, myrect.Y + myrect.Height / 2, mystrformat)

                        istart = x_termin + seite.randlinks

                        mystrformat.Alignment = StringAlignment.Center
                        For y = 1 To System.DateTime.DaysInMonth(prg.jahr, prg.monat)

                            ifeiertag = False
                            For j = 1 To feiertag_ende
                                If DateSerial(prg.jahr, prg.monat, y) = feiertag(j).datum And feiertag(j).enable = 1 Then
                                    ifeiertag = True
                                End If
                            Next

                            myrect.X = istart
                            myrect.Y = iende
                            myrect.Height = h_termin
                            myrect.Width = w_termin
                            rs = 0
                            rh = 0
                            ' xdo becomes the weekday with Monday = 1 to Sunday = 7. Example:
                            ' Sunday 1 + 6 = 7; Monday 2 + 6 = 8, minus 7 gives 1; Saturday 7 + 6
                            ' = 13, minus 7 gives 6.
                            xdo = Weekday(DateSerial(prg.jahr, prg.monat, y), FirstDayOfWeek.Sunday) + 6
                            If xdo > 7 Then xdo = xdo - 7

                            ' rh counts every entry of malist and rs those whose task box has
                            ' Abwesenheit set; an empty task counts as present. rh is at least 1
                            ' because this part runs only when malist is not empty.
                            For Each uMa As Class_Mitglieder In malist
                                rh = rh + 1
                                If uMa.tag(y, prg.monat, 1) = "" Then

                                ElseIf box(uMa.tag(y, prg.monat, 1)).Abwesenheit Then
                                    rs = rs + 1
                                End If
                            Next
                            ' Holidays, Saturdays and Sundays get the plain Termin colour only
                            ' when the matching eintrag value is 0; otherwise they get the
                            ' attendance bar like any other day.
                            If eintragFeiertag = 0 And ifeiertag Then
                                prg.paintDienstplanRec(gr, box("TerminFeiertag").BoxFarbe, myrect, False)

                            ElseIf eintragSamstag = 0 And xdo = 6 Then
                                prg.paintDienstplanRec(gr, box("TerminSamstag").BoxFarbe, myrect, False)

                            ElseIf eintragSonntag = 0 And xdo = 7 Then
                                prg.paintDienstplanRec(gr, box("TerminSonntag").BoxFarbe, myrect, False)
                            Else

                                mystrformat.Alignment = StringAlignment.Near


                                ' The absent share, as a whole percent, sets how far down from the
                                ' top the red stays visible; green covers the rest. Example: a 6
                                ' mm cell with 3 of 12 absent gives 6 / 100 × 25 = 1.5, stored in
                                ' the Integer hDruckPunkt as 2 because Visual Basic rounds half to
                                ' even. With everyone absent no green is drawn.
                                hDruckPunkt = myrect.Height / 100 * Int(rs / rh * 100)

                                ' Anzeige3D replaces the plain red and light-green fills with
                                ' gradients, red starting from light yellow and green starting
                                ' from white.
                                If My.Settings.Anzeige3D = True Then


                                    Dim Farbverlauf As New LinearGradientBrush(myrect, Color.LightGoldenrodYellow, Color.Red, LinearGradientMode.Vertical)

                                    gr.FillRectangle(Farbverlauf, myrect)
                                    If hDruckPunkt < myrect.Height Then
                                        myrect.Y = myrect.Y + hDruckPunkt
                                        myrect.Height = myrect.Height - hDruckPunkt

                                        Dim Farbverlauf2 As New LinearGradientBrush(myrect, Color.White, Color.Green, LinearGradientMode.Vertical)

                                        gr.FillRectangle(Farbverlauf2, myrect)
                                    End If

                                Else
                                    gr.FillRectangle(Brushes.Red, myrect)
                                    If hDruckPunkt < myrect.Height Then
                                        myrect.Y = myrect.Y + hDruckPunkt
                                        myrect.Height = myrect.Height - hDruckPunkt

                                        gr.FillRectangle(Brushes.LightGreen, myrect)
                                    End If
                                End If

                            End If


                            ' With schichtenBerechnung each task's holder count for the day is
                            ' compared with prg.schichtMindestbesetzung(task, day type); every
                            ' task below its minimum paints the same 1.5 mm black dot at the
                            ' cell's top-left, so one dot marks any shortfall.
                            If prg.schichtenBerechnung Then

                                Dim maximal As Single = 0
                                rc = 0
                                xdo = 0
                                xde = 0
                                z = 0
                                j = 0
                                ifarbe = 0
                                angezeigterTag = 0

                                Dim intWert(50) As Integer

                                ' intWert(1) to intWert(10) count Schicht1 to Schicht10 and
                                ' intWert(11) to intWert(50) count Sonstiges1 to Sonstiges40,
                                ' matching the Schichtplan row numbers.
                                For Each uMa As Class_Mitglieder In malist


                                    If uMa.tag(y, prg.monat, 1) = "Schicht1" Then intWert(1) += 1
                                    If uMa.tag(y, prg.monat, 1) = "Schicht2" Then intWert(2) += 1
                                    If uMa.tag(y, prg.monat, 1) = "Schicht3" Then intWert(3) += 1
                                    If uMa.tag(y, prg.monat, 1) = "Schicht4" Then intWert(4) += 1
                                    If uMa.tag(y, prg.monat, 1) = "Schicht5" Then intWert(5) += 1
                                    If uMa.tag(y, prg.monat, 1) = "Schicht6" Then intWert(6) += 1
                                    If uMa.tag(y, prg.monat, 1) = "Schicht7" Then intWert(7) += 1
                                    If uMa.tag(y, prg.monat, 1) = "Schicht8" Then intWert(8) += 1
                                    If uMa.tag(y, prg.monat, 1) = "Schicht9" Then intWert(9) += 1
                                    If uMa.tag(y, prg.monat, 1) = "Schicht10" Then intWert(10) += 1

                                    For i = 1 To 40
                                        If uMa.tag(y, prg.monat, 1) = "Sonstiges" & CStr(i) Then intWert(10 + i) += 1
                                    Next
                                Next

                                ifeiertag = False
                                For j = 1 To feiertag_ende
                                    If DateSerial(prg.jahr, prg.monat, y) = feiertag(j).datum And feiertag(j).enable = 1 Then
                                        ifeiertag = True
                                    End If
                                Next
                                ' Day type for the minimum table: 4 holiday, 2 Saturday, 3 Sunday,
                                ' 1 otherwise; a holiday on a weekend takes 4 because it is tested
                                ' first.
                                If ifeiertag Then
                                    maximal = 4
                                ElseIf Weekday(DateSerial(prg.jahr, prg.monat, y), FirstDayOfWeek.Sunday) = FirstDayOfWeek.Saturday Then
                                    maximal = 2

                                ElseIf Weekday(DateSerial(prg.jahr, prg.monat, y), FirstDayOfWeek.Sunday) = FirstDayOfWeek.Sunday Then
                                    maximal = 3
                                Else
                                    maximal = 1
                                End If

                                For i = 1 To 50
                                    If prg.schichtMindestbesetzung(i, CInt(maximal)) > intWert(i) Then
                                        gr.FillEllipse(Brushes.Black, New RectangleF(istart + 0.5, iende + 0.5, 1.5, 1.5))

                                    End If

                                Next


                            End If


                            myrect.X = istart
                            myrect.Y = iende
                            myrect.Height = h_termin
                            myrect.Width = w_termin
                            ' The number drawn is the present share, 100 minus the absent percent,
                            ' and is left out at 100. Example: 3 of 12 absent gives 100 - 25 = 75.
                            Dim idruck As String = Trim(Str(100 - Int(rs / rh * 100)))
                            If idruck <> "100" Then
                                gr.DrawString(idruck, New Drawing.Font("Arial", 8), Brushes.Black, myrect.X + myrect.Width / 2, myrect.Y + myrect.Height / 2, mystrformat)
                            End If

                            gr.DrawRectangle(pent, CSng(istart), CSng(iende), w_termin, h_termin)
                            istart = istart + w_termin

                        Next

                        iende += h_termin

                    End If

                ElseIf prg.Anzeige = ClassProgramm.MyAnzeige.Punkte Then
                    ' Punkte draws five rows, 'Punkte 1' to 'Punkte 5', from punkteWert(1) to
                    ' punkteWert(5) over the days of the month, with RectSelectAll set up as for
                    ' the roster.
                    Dim uMa As Class_Mitglieder
                    Monat_alt = prg.monat
                    mystrformat.Alignment = StringAlignment.Near


                    ' RectSelectAll Größe justieren
                    RectSelectAll.X = (x_termin + seite.randlinks) * CSng(x_screen)
                    RectSelectAll.Y = iende * y_screen
                    ObjektName = 0
                    Dim TagDruck As Single = 0


                    ' z is the Single declared at the top, used here as the row number 1 to 5.
                    For z = 1 To 5

                        TagDruck += 1

                        ' alle Namen ermitteln
                        mystrformat.Alignment = StringAlignment.Near

                        myrect.X = seite.randlinks
                        myrect.Y = iende
                        myrect.Height = h_termin
                        myrect.Width = x_termin

                        ' The label sits at the row's top rather than its middle, in
                        ' box('Name').Font without the zoom factor.
                        gr.DrawString("Punkte " & CStr(z), box("Name").Font, New SolidBrush(box("Name").FontFarbe), myrect.X, myrect.Y, mystrformat)

                        istart = x_termin + seite.randlinks

                        For y = 1 To DateTime.DaysInMonth(prg.jahr, prg.monat)

                            ifeiertag = False
                            For j = 1 To feiertag_ende
                                If DateSerial(prg.jahr, prg.monat, y) = feiertag(j).datum And feiertag(j).enable = 1 Then
                                    ifeiertag = True
                                End If
                            Next

                            mystrformat.Alignment = StringAlignment.Center

                            ' Rechteck mit Normalgrösse
                            myrect.X = istart
                            myrect.Y = iende
                            myrect.Height = h_termin
                            myrect.Width = w_termin

                            ' Marked days use a red-white gradient, red at both edges and white at
                            ' 30 % of the height, the reverse of the roster's marked cells.
                            If punkteWert(z).tag(y, prg.monat, 0) = "markiert" Then
                                ' Farbverlauf bepinseln
                                Dim Farbverlauf As New LinearGradientBrush(myrect, Color.Red, Color.White, LinearGradientMode.Vertical)

                                Farbverlauf.SetBlendTriangularShape(0.3)

                                gr.FillRectangle(Farbverlauf, myrect)



                            ElseIf ifeiertag Then
                                prg.paintDienstplanRec(gr, box("TerminFeiertag").BoxFarbe, myrect, False)

                            ElseIf Weekday(DateSerial(prg.jahr, prg.monat, y), FirstDayOfWeek.Sunday) = FirstDayOfWeek.Sunday Then
                                prg.paintDienstplanRec(gr, box("TerminSonntag").BoxFarbe, myrect, False)

                            ElseIf Weekday(DateSerial(prg.jahr, prg.monat, y), FirstDayOfWeek.Sunday) = FirstDayOfWeek.Saturday Then
                                prg.paintDienstplanRec(gr, box("TerminSamstag").BoxFarbe, myrect, False)

                            Else

                                prg.paintDienstplanRec(gr, box("TerminWochentag").BoxFarbe, myrect, False)

                            End If


                            ' Val reads the number in field 1 as the statistics do; empty text
                            ' counts as 0. A value of 0 is left blank.
                            If Not (Val(punkteWert(z).tag(y, prg.monat, 1)) = 0) Then
                                gr.DrawString(punkteWert(z).tag(y, prg.monat, 1), myfont2, Brushes.Black, myrect.X + myrect.Width / 2, myrect.Y + myrect.Height / 2, mystrformat)

                            End If

                            ' die einzelnen Tage
                            gr.DrawRectangle(pent, CSng(istart), CSng(iende), w_termin, h_termin)
                            istart = istart + w_termin

                        Next

                        ' Width and height of RectSelectAll are reset after every points row, so
                        ' they end up covering all five rows.
                        RectSelectAll.Width = (istart * x_screen) - RectSelectAll.X - 2
                        iende = iende + h_termin
                        RectSelectAll.Height = (iende * y_screen) - RectSelectAll.Y - 2
                        If drucken Then
                            If My.Settings.DruckLeerzeile Then
                                iende += h_termin
                            End If
                        End If
                    Next


                End If

                ' The month saved after the header is written back, since the single-person path
                ' leaves prg.monat stepped on.
                If My.Settings.AnzeigeMitarbeiter Or prg.Anzeige = ClassProgramm.MyAnzeige.Punkte Then
                    prg.monat = Monat_alt
                End If

                If prg.Anzeige = ClassProgramm.MyAnzeige.Dienstplan And My.Settings.AnzeigeLegende Then

                    ' The legend lists Urlaub, Krank, Dienstreise, Lehrgang, Überzeit and Gleittag
                    ' in a fixed first column, 3 mm apart in 7 × zoom Arial, then the flagged
                    ' Schicht and Sonstiges tasks in columns 47 mm apart starting 40 mm to the
                    ' right.
                    Dim myfont9 As New Font("Arial", 7 * zoom)
                    Dim Abständlinks_Legende As Single = seite.randlinks + x_termin

                    iende = iende + 3

                    xde = Abständlinks_Legende
                    xdo = iende

                    gr.DrawString(box("Urlaub").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
                    gr.DrawString("= " & box("Urlaub").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + 7, iende)


                    gr.DrawString(box("Krank").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende + 3)
                    gr.DrawString("= " & box("Krank").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + 7, iende + 3)


                    gr.DrawString(box("Dienstreise").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende + 6)
                    gr.DrawString("= " & box("Dienstreise").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + 7, iende + 6)


                    gr.DrawString(box("Lehrgang").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende + 9)
                    gr.DrawString("= " & box("Lehrgang").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + 7, iende + 9)


                    gr.DrawString(box("Überzeit").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende + 12)
                    gr.DrawString("= " & box("Überzeit").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + 7, iende + 12)


                    gr.DrawString(box("Gleittag").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende + 15)
                    gr.DrawString("= " & box("Gleittag").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + 7, iende + 15)

                    xde = Abständlinks_Legende + 40

                    For i = 1 To 10

                        If box("Schicht" & CStr(i)).legende Then


                            gr.DrawString(box("Schicht" & CStr(i)).KurzBezeichnung, myfont9, Brushes.Black, xde, xdo)
                            gr.DrawString("= " & box("Schicht" & CStr(i)).Bezeichnung, myfont9, Brushes.Black, xde + 7, xdo)
                            xdo = xdo + 3
                            ' Six entries fit a column, Y from iende to iende + 15. Example: after
                            ' the sixth entry xdo is iende + 18, so it returns to iende and xde
                            ' moves from +40 to +87. Shift entries stop beyond +167 and Sonstiges
                            ' entries beyond +200; flagged tasks after that point are not listed.
                            If xdo > iende + 15 Then
                                xdo = iende
                                xde = xde + 47
                                If xde > Abständlinks_Legende + 167 Then
                                    Exit For
                                End If
                            End If
                        End If
                    Next

                    ' The Sonstiges pass continues in the column and row where the shift pass
                    ' ended, since xde and xdo carry over.
                    For i = 1 To 40

                        If box("Sonstiges" & CStr(i)).legende Then


                            gr.DrawString(box("Sonstiges" & CStr(i)).KurzBezeichnung, myfont9, Brushes.Black, xde, xdo)
                            gr.DrawString("= " & box("Sonstiges" & CStr(i)).Bezeichnung, myfont9, Brushes.Black, xde + 7, xdo)
                            xdo = xdo + 3
                            If xdo > iende + 15 Then
                                xdo = iende
                                xde = xde + 47
                                If xde > Abständlinks_Legende + 200 Then
                                    Exit For
                                End If
                            End If
                        End If
                    Next

                    iende += 15
                End If


                ' A non-empty fußzeile is printed under the legend, aligned with the first day
                ' column.
                If prg.Anzeige = ClassProgramm.MyAnzeige.Dienstplan And prg.fußzeile <> "" Then

                    iende = iende + 3

                    Dim myfont10 As New Font("Arial", 7 * zoom)
                    Abständlinks = seite.randlinks + x_termin
                    gr.DrawString(prg.fußzeile, myfont10, Brushes.Black, Abständlinks, iende)

                End If
                ' prg.jahr goes back to the value on entry, so the next paint applies the
                ' planning-year shift afresh.
                prg.jahr = merkJahr
            Else

                ' Empty list: on screen only, a hint whose text depends on whether
                ' ToolStripButtonMitarbeiter is enabled, either asking for a team with people or
                ' for a new or opened file.
                If mydrucken = False Then


                    If FrmMain.ToolStripButtonMitarbeiter.Enabled Then

                        gr.DrawString("Keine Mitarbeiter vorhanden", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 10, 30)
                        gr.DrawString("Klicken Sie auf Mitarbeiter und legen Sie ein neues Team mit neuen Mitarbeitern an!", New Font("Arial", 10), Brushes.Black, 10, 50)
                    Else

                        gr.DrawString("Keine Datei geöffnet", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 10, 30)
                        gr.DrawString("Klicken Sie auf Neu um ein neue Datei anzulegen oder öffnen Sie eine bestehende Datei!", New Font("Arial", 10), Brushes.Black, 10, 50)

                    End If

                End If


            End If

            If drucken = True Then

                If sf.vollversion = False Then
                    ' On a print page while sf.vollversion is False, a line of text is drawn at a
                    ' slant: RotateTransform(335) turns the drawing 335° clockwise, the same as
                    ' 25° the other way, and the rotation stays on gr afterwards.
                    gr.RotateTransform(335)
                    Dim myfont8 As New Font("Arial", 20)
                    gr.DrawString("nicht registrierte Sharewareversion", myfont8, Brushes.Black, 10, 110)
                End If
            End If
            If drucken = False Then
            Else
                ' Punkte prints as one page, so no follow-up page is requested.
                If prg.Anzeige = ClassProgramm.MyAnzeige.Punkte Then druck_neueseite = 0
            End If


        Catch ex As Exception
            ' Drawing stops at the failing step and the message is shown. The year from entry is
            ' put back, so the next paint does not shift it again; the restore of prg.monat at the
            ' end of the Try block is skipped in that case.
            prg.jahr = merkJahr
            sf.MSG("Fehlermeldung", "Fehler beim Bildaufbau!" & vbCrLf & ex.Message, ClassSFTool.MyMessageBox.Ok)

        End Try
    End Sub


    ''' <summary>
    ''' Draws the time sheet of maSel for prg.monat: a title, two header bands, one 5 mm row per day
    ''' with the date, 18 value columns from maSel.zeiten and the day's task, and a totals row.
    ''' mitglied(0).berechneZeiten(maSel) runs first, before any of maSel.zeiten is read. Nothing at
    ''' all is drawn unless the user has right 33 or the sheet is the user's own.
    ''' </summary>
    Public Sub paintZeiten(ByVal gr As Graphics, ByVal zoom As Single)

        Dim i As Integer
        mitglied(0).berechneZeiten(maSel)


        Dim istart As Integer
        Dim iende As Integer
        Dim myrect, myrect0 As RectangleF
        Dim mystrformat As New StringFormat
        Dim myfont, myfont3 As Font
        Dim mygrapics As System.Drawing.Graphics
        Dim mypen As Pen
        Dim mystil As System.Drawing.FontStyle
        Dim mydruck As Boolean
        Dim myjahr As Integer


        ' Zoom für die Ausgabe auf Drucker einstellen
        mygrapics = gr
        gr.PageUnit = System.Drawing.GraphicsUnit.Millimeter
        gr.PageScale = zoom
        gr.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality
        gr.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAliasGridFit


        Dim strStand As String = ""
        If My.Settings.DruckDatum Then
            strStand = " Stand " & Today.ToShortDateString
        End If

        Try

            mystil = Nothing

            myjahr = prg.jahr

            Dim dreieck(2) As PointF

            If prg.ausdruckDrehung = "hochformat" Then
                seite.breite = 210
                seite.höhe = 296
            Else
                seite.breite = 296
                seite.höhe = 210
            End If

            If Rechte(user, 33) = 1 Or maSel.name = benutzer(user, 0) Then


                If malist.Count > 0 Then
                    feiertage()
                    ' Same planning-year shift as in the roster: months before monatStart belong
                    ' to prg.jahr + 1; myjahr holds the value to write back.
                    If prg.monat < prg.monatStart Then
                        prg.jahr += 1
                    End If

                    mystrformat = New StringFormat
                    istart = seite.randlinks
                    iende = seite.randoben

                    feiertagsberechnung(prg.jahr)


                    iende = seite.randoben



                    myrect0 = New RectangleF
                    myrect0.X = seite.randlinks
                    myrect0.Y = iende
                    ' The period text is right-aligned at the right page margin.
                    myrect0.Width = seite.breite - 2 * seite.randlinks
                    myrect0.Height = 200
                    mystrformat.Alignment = StringAlignment.Far
                    mystrformat.LineAlignment = StringAlignment.Near

                    myfont3 = New Font("Arial", 18 * zoom, FontStyle.Bold)


                    gr.DrawString(prg.titelZeiten & " " & maSel.name & strStand, myfont3, Brushes.Black, seite.randlinks, iende, StringFormat.GenericTypographic)
                    gr.DrawString(Trim(monatsname(prg.monat)) & " " & Trim(Str(prg.jahr)), myfont3, Brushes.Black, myrect0.Right, myrect0.Top, mystrformat)


                    iende = iende + myfont3.GetHeight(gr) * 1.3

                    RectDatum.Y = iende * y_screen

                    ' Namen und Kopf ermitteln
                    istart = x_termin + seite.randlinks
                    myrect.Width = w_termin
                    mystrformat.Alignment = StringAlignment.Center
                    mystrformat.LineAlignment = StringAlignment.Center

                    Dim p1 As New Pen(Color.Black)
                    p1.Width = 0.2

                    If Not IsNothing(maSel) Then

                        istart = seite.randlinks

                        Dim myfontZ As New Font("Arial", 8 * zoom, FontStyle.Bold)
                        Dim myfontd1 As New Font("Arial", 8 * zoom, FontStyle.Bold)
                        Dim penz As New Pen(Color.Gray)
                        penz.Width = 0.2
                        penz.Alignment = Drawing2D.PenAlignment.Inset

                        ' Group band, 5 mm high across the printable width; the group names start
                        ' at 2, 13, 109, 157, 193 and 217 mm from the margin, just right of the
                        ' vertical lines drawn later at 12, 108, 156, 192 and 216.
                        If My.Settings.Anzeige3D Then

                            prg.paintDienstplanRec(gr, Color.LightGray, New RectangleF(seite.randlinks, iende, seite.breite - seite.randlinks * 2, 5), False)

                        Else

                            gr.FillRectangle(Brushes.LightGray, seite.randlinks, iende, seite.breite - seite.randlinks * 2, 5)

                        End If

                        gr.DrawRectangle(p1, seite.randlinks, iende, seite.breite - seite.randlinks * 2, 5)


                        gr.DrawString("Datum", myfontZ, Brushes.Black, seite.randlinks + 2, iende + 1)
                        gr.DrawString("Anwesenheit", myfontZ, Brushes.Black, seite.randlinks + 13, iende + 1)
                        gr.DrawString("Zeitkonto", myfontZ, Brushes.Black, seite.randlinks + 108 + 1, iende + 1)
                        gr.DrawString("Überzeitkonto", myfontZ, Brushes.Black, seite.randlinks + 108 + 48 + 1, iende + 1)
                        gr.DrawString("Dienstplan", myfontZ, Brushes.Black, seite.randlinks + 192 + 1, iende + 1)
                        gr.DrawString("Bemerkung", myfontZ, Brushes.Black, seite.randlinks + 108 + 108 + 1, iende + 1)

                        iende += 5

                        myrect.X = istart
                        myrect.Y = iende
                        myrect.Height = 5
                        myrect.Width = 12


                        ' Column header: 19 black cells, cell k at margin + 12 × (k - 1), the last
                        ' stretched to the right margin; cell 1 above the date stays unlabelled.
                        ' Example: cell 10 starts at margin + 108, under the 'Zeitkonto' group.
                        For i = 1 To 19
                            If i = 19 Then
                                myrect.Width = seite.breite - seite.randlinks - myrect.X
                            End If
                            If My.Settings.Anzeige3D Then
                                prg.paintDienstplanRec(gr, Color.Black, myrect, False)
                            Else
                                gr.FillRectangle(Brushes.Black, myrect)
                            End If

                            Select Case i

                                Case 1

                                Case 2, 4, 6, 8

                                    gr.DrawString("von", myfontZ, Brushes.White, myrect.X + (myrect.Width) / 2, myrect.Y + (myrect.Height) / 2, mystrformat)
                                Case 3, 5, 7, 9

                                    gr.DrawString("bis", myfontZ, Brushes.White, myrect.X + (myrect.Width) / 2, myrect.Y + (myrect.Height) / 2, mystrformat)
                                Case 13

                                    gr.DrawString("Stand", myfontZ, Brushes.White, myrect.X + (myrect.Width) / 2, myrect.Y + (myrect.Height) / 2, mystrformat)
                                Case 10

                                    gr.DrawString("Soll", myfontZ, Brushes.White, myrect.X + (myrect.Width) / 2, myrect.Y + (myrect.Height) / 2, mystrformat)
                                Case 11, 16

                                    gr.DrawString("Ist", myfontZ, Brushes.White, myrect.X + (myrect.Width) / 2, myrect.Y + (myrect.Height) / 2, mystrformat)
                                Case 12, 14

                                    gr.DrawString("Zuw.", myfontZ, Brushes.White, myrect.X + (myrect.Width) / 2, myrect.Y + (myrect.Height) / 2, mystrformat)
                                Case 15

                                    gr.DrawString("Abzug", myfontZ, Brushes.White, myrect.X + (myrect.Width) / 2, myrect.Y + (myrect.Height) / 2, mystrformat)
                                Case 17

                                    gr.DrawString("Eintrag", myfontZ, Brushes.White, myrect.X + (myrect.Width) / 2, myrect.Y + (myrect.Height) / 2, mystrformat)

                                Case 18

                                    gr.DrawString("Urlaub", myfontZ, Brushes.White, myrect.X + (myrect.Width) / 2, myrect.Y + (myrect.Height) / 2, mystrformat)
                                Case 19

                                    gr.DrawString("Bemerkung", myfontZ, Brushes.White, myrect.X + (myrect.Width) / 2, myrect.Y + (myrect.Height) / 2, mystrformat)


                            End Select

                            myrect.X = myrect.X + 12

                        Next


                        iende += 5

                        ' isTitelende is the top of the first day row; the vertical lines and the
                        ' frame start 10 mm above it so both header bands are enclosed.
                        Dim isTitelende As Integer = iende

                        ' RectSelectAll Größe j
                        RectSelectAll.X = seite.randlinks * CSng(x_screen)
                        RectSelectAll.Y = iende * y_screen
                        ' RectSelectAll covers the printable width and one 5 mm row per day of the
                        ' month. Example: 30 days give a height of 150 × y_screen.
                        RectSelectAll.Width = (seite.breite - seite.randlinks * 2) * CSng(x_screen)
                        ' Alle Tage
                        RectSelectAll.Height = 5 * DateTime.DaysInMonth(prg.jahr, prg.monat) * y_screen


                        ' Termine Berechnen
                        Dim zaehlerAbzug As New TimeSpan(0)
                        ' Totals collected while drawing: columns 9, 10, 11, 13 and 14 are summed
                        ' as TimeSpans, vacation days as a Single.
                        Dim zaehlerZuschlag As New TimeSpan(0)
                        Dim zaehlerZeitkonto As New TimeSpan(0)
                        Dim zaehlerEintrag As New TimeSpan(0)
                        Dim zaehlerBearbeitung As New TimeSpan(0)
                        Dim zaehlerBemerkung As New TimeSpan(0)
                        Dim zaehlerUrlaub As Single = 0
                        Dim Induerlaubt As Boolean

                        ' Each day row starts with a 12 mm date cell coloured by day type, the day
                        ' number right-aligned in its first 6 mm and the weekday name after it.
                        ' Induerlaubt is True on holidays, Saturdays and Sundays and greys that
                        ' row's value cells.
                        For i = 1 To System.DateTime.DaysInMonth(prg.jahr, prg.monat)
                            ' Die einzelnen Tage schrieben
                            Mtag(i) = True
                            Dim ifeiertag As Boolean = False
                            For j = 1 To feiertag_ende
                                If DateSerial(prg.jahr, prg.monat, i) = feiertag(j).datum And feiertag(j).enable = 1 Then
                                    ifeiertag = True
                                End If
                            Next


                            myrect.X = istart
                            myrect.Y = iende
                            myrect.Height = 5
                            myrect.Width = 6
                            mystrformat.Alignment = StringAlignment.Far
                            If ifeiertag Then
                                Induerlaubt = True
                                myrect.Width = 12
                                prg.paintDienstplanRec(gr, box("DatumFeiertag").BoxFarbe, myrect, False)


                                myrect.Width = 6
                                gr.DrawString(CStr(i), myfontd1, New SolidBrush(box("DatumFeiertag").FontFarbe), myrect.X + myrect.Width, myrect.Y + myrect.Height / 2, mystrformat)

                                myrect.X = myrect.X + 6
                                mystrformat.Alignment = StringAlignment.Near
                                gr.DrawString(wochentag(Weekday(DateSerial(prg.jahr, prg.monat, i), FirstDayOfWeek.Sunday)), myfontd1, New SolidBrush(box("DatumFeiertag").FontFarbe), myrect.X, myrect.Y + myrect.Height / 2, mystrformat)

                                If eintragFeiertag = 0 Then Mtag(i) = False


                            ElseIf Weekday(DateSerial(prg.jahr, prg.monat, i), FirstDayOfWeek.Sunday) = FirstDayOfWeek.Sunday Then

                                Induerlaubt = True
                                myrect.Width = 12
                                prg.paintDienstplanRec(gr, box("DatumSonntag").BoxFarbe, myrect, False)

                                myrect.Width = 6
                                gr.DrawString(CStr(i), myfontd1, New SolidBrush(box("DatumSonntag").FontFarbe), myrect.X + myrect.Width, myrect.Y + myrect.Height / 2, mystrformat)

                                myrect.X = myrect.X + 6
                                mystrformat.Alignment = StringAlignment.Near
                                gr.DrawString(wochentag(Weekday(DateSerial(prg.jahr, prg.monat, i), FirstDayOfWeek.Sunday)), myfontd1, New SolidBrush(box("DatumSonntag").FontFarbe), myrect.X, myrect.Y + myrect.Height / 2, mystrformat)

                                If eintragSonntag = 0 Then Mtag(i) = False

                            ElseIf Weekday(DateSerial(prg.jahr, prg.monat, i), FirstDayOfWeek.Sunday) = FirstDayOfWeek.Saturday Then

                                Induerlaubt = True
                                myrect.Width = 12
                                prg.paintDienstplanRec(gr, box("DatumSamstag").BoxFarbe, myrect, False)

                                myrect.Width = 6
                                gr.DrawString(CStr(i), myfontd1, New SolidBrush(box("DatumSamstag").FontFarbe), myrect.X + myrect.Width, myrect.Y + myrect.Height / 2, mystrformat)

                                myrect.X = myrect.X + 6
                                mystrformat.Alignment = StringAlignment.Near
                                gr.DrawString(wochentag(Weekday(DateSerial(prg.jahr, prg.monat, i), FirstDayOfWeek.Sunday)), myfontd1, New SolidBrush(box("DatumSamstag").FontFarbe), myrect.X, myrect.Y + myrect.Height / 2, mystrformat)

                                If eintragSamstag = 0 Then Mtag(i) = False
                            Else

                                Induerlaubt = False
                                myrect.Width = 12
                                prg.paintDienstplanRec(gr, box("DatumWochentag").BoxFarbe, myrect, False)

                                myrect.Width = 6
                                gr.DrawString(CStr(i), myfontd1, New SolidBrush(box("DatumWochentag").FontFarbe), myrect.X + myrect.Width, myrect.Y + myrect.Height / 2, mystrformat)

                                myrect.X = myrect.X + 6
                                mystrformat.Alignment = StringAlignment.Near
                                gr.DrawString(wochentag(Weekday(DateSerial(prg.jahr, prg.monat, i), FirstDayOfWeek.Sunday)), myfontd1, New SolidBrush(box("DatumWochentag").FontFarbe), myrect.X, myrect.Y + myrect.Height / 2, mystrformat)

                            End If

                            ' The value columns begin 12 mm from the margin, right after the date
                            ' cell.
                            myrect.Width = 12
                            myrect.X = myrect.X + 6

                            ' Die einzelnen Zeiten schreiben
                            If maSel.MonatAktiv(prg.monat) Then

                                ' Value column a is drawn at margin + 12 × a: the X steps 1 back
                                ' so right-aligned text ends 1 mm inside the cell, then 13
                                ' forward. Value column a therefore sits under header cell a + 1,
                                ' and column 18 reaches the right margin.
                                For a = 1 To 18

                                    If a = 18 Then

                                        myrect.Width = seite.breite - seite.randlinks - myrect.X
                                    End If

                                    If Induerlaubt Then

                                        If My.Settings.Anzeige3D Then

                                            prg.paintDienstplanRec(gr, Color.LightGray, myrect, False)
                                        Else
                                            gr.FillRectangle(Brushes.LightGray, myrect)

                                        End If

                                    Else
                                        If My.Settings.Anzeige3D Then

                                            prg.paintDienstplanRec(gr, Color.WhiteSmoke, myrect, False)

                                        Else
                                            gr.FillRectangle(Brushes.White, myrect)

                                        End If

                                    End If

                                    gr.DrawRectangle(penz, myrect.X, myrect.Y, myrect.Width, myrect.Height)
                                    myrect.X = myrect.X - 1
                                    mystrformat.Alignment = StringAlignment.Far

                                    Select Case a
                                        ' Columns 1 to 8 are four start/end pairs shown as HH:mm.
                                        ' A start column is drawn when either time of its pair is
                                        ' above zero, an end column only when its own value is.
                                        ' Example: an end of 16:00 with no start shows '00:00' and
                                        ' '16:00'.
                                        Case 1
                                            If maSel.zeiten(i, prg.monat, 1).TotalMinutes > 0 Or maSel.zeiten(i, prg.monat, 2).TotalMinutes > 0 Then

                                                gr.DrawString(getZeitstring(i, 1), myfontZ, Brushes.Black, myrect.X + myrect.Width, myrect.Y + myrect.Height / 2, mystrformat)
                                            End If


                                        Case 2
                                            If maSel.zeiten(i, prg.monat, 2).TotalMinutes > 0 Then

                                                gr.DrawString(getZeitstring(i, 2), myfontZ, Brushes.Black, myrect.X + myrect.Width, myrect.Y + myrect.Height / 2, mystrformat)
                                            End If

                                        Case 3
                                            If maSel.zeiten(i, prg.monat, 3).TotalMinutes > 0 Or maSel.zeiten(i, prg.monat, 4).TotalMinutes > 0 Then

                                                gr.DrawString(getZeitstring(i, 3), myfontZ, Brushes.Black, myrect.X + myrect.Width, myrect.Y + myrect.Height / 2, mystrformat)
                                            End If
                                        Case 4
                                            If maSel.zeiten(i, prg.monat, 4).TotalMinutes > 0 Then

                                                gr.DrawString(getZeitstring(i, 4), myfontZ, Brushes.Black, myrect.X + myrect.Width, myrect.Y + myrect.Height / 2, mystrformat)
                                            End If
                                        Case 5
                                            If maSel.zeiten(i, prg.monat, 5).TotalMinutes > 0 Or maSel.zeiten(i, prg.monat, 6).TotalMinutes > 0 Then

                                                gr.DrawString(getZeitstring(i, 5), myfontZ, Brushes.Black, myrect.X + myrect.Width, myrect.Y + myrect.Height / 2, mystrformat)
                                            End If
                                        Case 6
                                            If maSel.zeiten(i, prg.monat, 6).TotalMinutes > 0 Then

                                                gr.DrawString(getZeitstring(i, 6), myfontZ, Brushes.Black, myrect.X + myrect.Width, myrect.Y + myrect.Height / 2, mystrformat)
                                            End If
                                        Case 7
                                            If maSel.zeiten(i, prg.monat, 7).TotalMinutes > 0 Or maSel.zeiten(i, prg.monat, 8).TotalMinutes > 0 Then

                                                gr.DrawString(getZeitstring(i, 7), myfontZ, Brushes.Black, myrect.X + myrect.Width, myrect.Y + myrect.Height / 2, mystrformat)
                                            End If
                                        Case 8
                                            If maSel.zeiten(i, prg.monat, 8).TotalMinutes > 0 Then

                                                gr.DrawString(getZeitstring(i, 8), myfontZ, Brushes.Black, myrect.X + myrect.Width, myrect.Y + myrect.Height / 2, mystrformat)
                                            End If

                                        ' Columns 9 and 10 are drawn and summed only when
                                        ' positive; column 11 whenever it is non-zero, so negative
                                        ' values reach its total.
                                        Case 9
                                            If maSel.zeiten(i, prg.monat, 9).TotalMinutes > 0 Then

                                                gr.DrawString(sf.zeitToString(maSel.zeiten(i, prg.monat, 9).TotalMinutes), myfontZ, Brushes.Black, myrect.X + myrect.Width, myrect.Y + myrect.Height / 2, mystrformat)
                                                zaehlerAbzug = zaehlerAbzug.Add(maSel.zeiten(i, prg.monat, 9))
                                            End If
                                        Case 10
                                            If maSel.zeiten(i, prg.monat, 10).TotalMinutes > 0 Then

                                                gr.DrawString(sf.zeitToString(maSel.zeiten(i, prg.monat, 10).TotalMinutes), myfontZ, Brushes.Black, myrect.X + myrect.Width, myrect.Y + myrect.Height / 2, mystrformat)
                                                zaehlerZuschlag = zaehlerZuschlag.Add(maSel.zeiten(i, prg.monat, 10))
                                            End If
                                        Case 11
                                            If maSel.zeiten(i, prg.monat, 11).TotalMinutes <> 0 Then

                                                gr.DrawString(sf.zeitToString(maSel.zeiten(i, prg.monat, 11).TotalMinutes), myfontZ, Brushes.Black, myrect.X + myrect.Width, myrect.Y + myrect.Height / 2, mystrformat)
                                                zaehlerZeitkonto = zaehlerZeitkonto.Add(maSel.zeiten(i, prg.monat, 11))
                                            End If

                                        ' Columns 12 and 15 are always drawn, zero included, and
                                        ' are not summed; the totals row shows the month's last
                                        ' day value for them.
                                        Case 12

                                            gr.DrawString(sf.zeitToString(maSel.zeiten(i, prg.monat, 12).TotalMinutes), myfontZ, Brushes.Black, myrect.X + myrect.Width, myrect.Y + myrect.Height / 2, mystrformat)
                                        Case 13
                                            If maSel.zeiten(i, prg.monat, 13).TotalMinutes > 0 Then

                                                ' Columns 13 and 14 show the first five characters
                                                ' of TimeSpan.ToString, which is 'hh:mm' for spans
                                                ' under a day. Example: 1 h 30 min gives '01:30:00',
                                                ' cut to '01:30'.
                                                gr.DrawString(Left(maSel.zeiten(i, prg.monat, 13).ToString, 5), myfontZ, Brushes.Black, myrect.X + myrect.Width, myrect.Y + myrect.Height / 2, mystrformat)
                                                zaehlerBearbeitung = zaehlerBearbeitung.Add(maSel.zeiten(i, prg.monat, 13))

                                            End If
                                        Case 14
                                            If maSel.zeiten(i, prg.monat, 14).TotalMinutes > 0 Then

                                                gr.DrawString(Left(maSel.zeiten(i, prg.monat, 14).ToString, 5), myfontZ, Brushes.Black, myrect.X + myrect.Width, myrect.Y + myrect.Height / 2, mystrformat)
                                                zaehlerBemerkung = zaehlerBemerkung.Add(maSel.zeiten(i, prg.monat, 14))

                                            End If
                                        Case 15

                                            gr.DrawString(sf.zeitToString(maSel.zeiten(i, prg.monat, 15).TotalMinutes), myfontZ, Brushes.Black, myrect.X + myrect.Width, myrect.Y + myrect.Height / 2, mystrformat)
                                        ' Column 16 shows the short name of the day's task;
                                        ' 'Urlaub' adds 1 and 'UrlaubHalb' 0.5 to the vacation
                                        ' total.
                                        Case 16
                                            Dim idruck As String = ""
                                            If maSel.tag(i, prg.monat, 1) <> "" Then

                                                idruck = box(maSel.tag(i, prg.monat, 1)).KurzBezeichnung


                                                mystrformat.Alignment = StringAlignment.Center
                                                myrect.X = myrect.X + 1
                                                gr.DrawString(idruck, myfontZ, Brushes.Black, myrect.X + (myrect.Width) / 2, myrect.Y + (myrect.Height) / 2, mystrformat)
                                                myrect.X = myrect.X - 1


                                                If maSel.tag(i, prg.monat, 1) = "Urlaub" Then
                                                    zaehlerUrlaub += 1
                                                End If

                                                If maSel.tag(i, prg.monat, 1) = "UrlaubHalb" Then
                                                    zaehlerUrlaub += 0.5
                                                End If

                                            End If


                                        Case 17
                                            mystrformat.Alignment = StringAlignment.Center
                                            myrect.X = myrect.X + 1
                                            ' Column 17 shows TotalHours as a plain number in the
                                            ' current culture, e.g. 7 h 30 min as 7.5 with the
                                            ' culture's decimal sign.
                                            gr.DrawString(CStr(maSel.zeiten(i, prg.monat, 17).TotalHours), myfontZ, Brushes.Black, myrect.X + (myrect.Width) / 2, myrect.Y + (myrect.Height) / 2, mystrformat)
                                            myrect.X = myrect.X - 1

                                        Case 18
                                            mystrformat.Alignment = StringAlignment.Near
                                            myrect.X = myrect.X + 2
                                            gr.DrawString(maSel.tag(i, prg.monat, 3), myfontZ, Brushes.Black, myrect.X, myrect.Y + (myrect.Height) / 2, mystrformat)
                                            myrect.X = myrect.X - 2

                                    End Select
                                    myrect.X = myrect.X + 13

                                Next

                                myrect.X = seite.randlinks
                                iende += 5
                            End If
                        Next


                        ' Striche machen

                        gr.DrawLine(p1, seite.randlinks + 12, isTitelende - 10, seite.randlinks + 12, iende)
                        ' Vertical lines between the groups run from 10 mm above the first day row
                        ' down to the end of the last one.
                        gr.DrawLine(p1, seite.randlinks + 108, isTitelende - 10, seite.randlinks + 108, iende)
                        gr.DrawLine(p1, seite.randlinks + 156, isTitelende - 10, seite.randlinks + 156, iende)
                        gr.DrawLine(p1, seite.randlinks + 192, isTitelende - 10, seite.randlinks + 192, iende)
                        gr.DrawLine(p1, seite.randlinks + 216, isTitelende - 10, seite.randlinks + 216, iende)
                        gr.DrawRectangle(p1, seite.randlinks, isTitelende - 10, seite.breite - seite.randlinks * 2, iende - isTitelende + 10)


                        ' Totals row, laid out like a day row; only columns 9 to 18 get cells, and
                        ' 9 to 17 except 16 are tinted LightSalmon. Induerlaubt still holds the
                        ' last day's value and picks the base fill.
                        myrect.X = istart
                        myrect.Y = iende
                        myrect.Height = 5
                        myrect.Width = 6
                        myrect.X = myrect.X + 6
                        mystrformat.Alignment = StringAlignment.Far

                        myrect.Width = 12
                        myrect.X = myrect.X + 6

                        For a = 1 To 18

                            If a = 18 Then

                                myrect.Width = seite.breite - seite.randlinks - myrect.X
                            End If


                            If a > 8 Then

                                If Induerlaubt Then

                                    If My.Settings.Anzeige3D Then

                                        prg.paintDienstplanRec(gr, Color.LightGray, myrect, False)
                                    Else
                                        gr.FillRectangle(Brushes.LightGray, myrect)

                                    End If

                                Else
                                    If My.Settings.Anzeige3D Then

                                        prg.paintDienstplanRec(gr, Color.WhiteSmoke, myrect, False)

                                    Else
                                        gr.FillRectangle(Brushes.White, myrect)

                                    End If

                                End If

                                ' Anwesenheit
                                If a > 8 And a < 18 And a <> 16 Then

                                    If My.Settings.Anzeige3D Then

                                        prg.paintDienstplanRec(gr, Color.LightSalmon, myrect, False)
                                    Else
                                        gr.FillRectangle(Brushes.LightSalmon, myrect)

                                    End If
                                End If
                                gr.DrawRectangle(p1, myrect.X, myrect.Y, myrect.Width, myrect.Height)
                            End If

                            myrect.X = myrect.X - 1
                            mystrformat.Alignment = StringAlignment.Far


                            Select Case a

                                Case 9

                                    gr.DrawString(sf.zeitToString(zaehlerAbzug.TotalMinutes), myfontZ, Brushes.Black, myrect.X + (myrect.Width), myrect.Y + (myrect.Height) / 2, mystrformat)
                                Case 10

                                    gr.DrawString(sf.zeitToString(zaehlerZuschlag.TotalMinutes), myfontZ, Brushes.Black, myrect.X + (myrect.Width), myrect.Y + (myrect.Height) / 2, mystrformat)
                                Case 11

                                    gr.DrawString(sf.zeitToString(zaehlerZeitkonto.TotalMinutes), myfontZ, Brushes.Black, myrect.X + (myrect.Width), myrect.Y + (myrect.Height) / 2, mystrformat)
                                Case 12

                                    ' For columns 12 and 15 the total is the value of the last
                                    ' day, found with DaysInMonth as the day index.
                                    gr.DrawString(sf.zeitToString(maSel.zeiten(DateTime.DaysInMonth(prg.jahr, prg.monat), prg.monat, 12).TotalMinutes), myfontZ, Brushes.Black, myrect.X + (myrect.Width), myrect.Y + (myrect.Height) / 2, mystrformat)
                                Case 13

                                    gr.DrawString(sf.zeitToString(zaehlerBearbeitung.TotalMinutes), myfontZ, Brushes.Black, myrect.X + (myrect.Width), myrect.Y + (myrect.Height) / 2, mystrformat)
                                Case 14

                                    gr.DrawString(sf.zeitToString(zaehlerBemerkung.TotalMinutes), myfontZ, Brushes.Black, myrect.X + (myrect.Width), myrect.Y + (myrect.Height) / 2, mystrformat)

                                Case 15

                                    gr.DrawString(sf.zeitToString(maSel.zeiten(DateTime.DaysInMonth(prg.jahr, prg.monat), prg.monat, 15).TotalMinutes), myfontZ, Brushes.Black, myrect.X + (myrect.Width), myrect.Y + (myrect.Height) / 2, mystrformat)

                                Case 17

                                    mystrformat.Alignment = StringAlignment.Center
                                    myrect.X = myrect.X + 1
                                    gr.DrawString(CStr(zaehlerUrlaub), myfontZ, Brushes.Black, myrect.X + (myrect.Width) / 2, myrect.Y + (myrect.Height) / 2, mystrformat)
                                    myrect.X = myrect.X - 1

                            End Select
                            myrect.X = myrect.X + 13

                        Next

                        myrect.X = seite.randlinks
                        iende -= 5

                        gr.DrawRectangle(p1, seite.randlinks, isTitelende - 10, seite.breite - seite.randlinks * 2, iende - isTitelende + 10)

                        iende = isTitelende

                    End If


                    If drucken And i < ma.Count And My.Settings.AnzeigeMitarbeiter = False Then ' alle Monate
                        i += 1

                        If i < malist.Count Then
                            druck_neueseite = i
                        End If
                    Else
                        druck_neueseite = 0
                    End If

                    If prg.Anzeige = ClassProgramm.MyAnzeige.Dienstplan And My.Settings.AnzeigeLegende Then

                        Dim myfont22 As New Font("Arial", 7)
                        Dim Abständlinks_Legende As Single = seite.randlinks + x_termin

                        iende = iende + 3
                        gr.DrawString(box("Urlaub").KurzBezeichnung, myfont22, Brushes.Black, Abständlinks_Legende, iende)
                        gr.DrawString("= " & box("Urlaub").Bezeichnung, myfont22, Brushes.Black, Abständlinks_Legende + 7, iende)
                        gr.DrawString(box("Krank").KurzBezeichnung, myfont22, Brushes.Black, Abständlinks_Legende, iende + 3)
                        gr.DrawString("= " & box("Krank").Bezeichnung, myfont22, Brushes.Black, Abständlinks_Legende + 7, iende + 3)
                        gr.DrawString(box("Dienstreise").KurzBezeichnung, myfont22, Brushes.Black, Abständlinks_Legende, iende + 6)
                        gr.DrawString("= " & box("Dienstreise").Bezeichnung, myfont22, Brushes.Black, Abständlinks_Legende + 7, iende + 6)
                        gr.DrawString(box("Lehrgang").KurzBezeichnung, myfont22, Brushes.Black, Abständlinks_Legende, iende + 9)
                        gr.DrawString("= " & box("Lehrgang").Bezeichnung, myfont22, Brushes.Black, Abständlinks_Legende + 7, iende + 9)
                        gr.DrawString(box("Überzeit").KurzBezeichnung, myfont22, Brushes.Black, Abständlinks_Legende, iende + 12)
                        gr.DrawString("= " & box("Überzeit").Bezeichnung, myfont22, Brushes.Black, Abständlinks_Legende + 7, iende + 12)
                        gr.DrawString(box("Gleittag").KurzBezeichnung, myfont22, Brushes.Black, Abständlinks_Legende, iende + 15)
                        gr.DrawString("= " & box("Gleittag").Bezeichnung, myfont22, Brushes.Black, Abständlinks_Legende + 7, iende + 15)

                        ' 2.Spalte der Termine
                        gr.DrawString(box("Schicht1").KurzBezeichnung, myfont22, Brushes.Black, Abständlinks_Legende + 40, iende)
                        gr.DrawString("= " & box("Schicht1").Bezeichnung, myfont22, Brushes.Black, Abständlinks_Legende + 47, iende)
                        gr.DrawString(box("Schicht2").KurzBezeichnung, myfont22, Brushes.Black, Abständlinks_Legende + 40, iende + 3)
                        gr.DrawString("= " & box("Schicht2").Bezeichnung, myfont22, Brushes.Black, Abständlinks_Legende + 47, iende + 3)
                        gr.DrawString(box("Schicht3").KurzBezeichnung, myfont22, Brushes.Black, Abständlinks_Legende + 40, iende + 6)
                        gr.DrawString("= " & box("Schicht3").Bezeichnung, myfont22, Brushes.Black, Abständlinks_Legende + 47, iende + 6)
                        gr.DrawString(box("Schicht4").KurzBezeichnung, myfont22, Brushes.Black, Abständlinks_Legende + 40, iende + 9)
                        gr.DrawString("= " & box("Schicht4").Bezeichnung, myfont22, Brushes.Black, Abständlinks_Legende + 47, iende + 9)
                        gr.DrawString(box("Schicht5").KurzBezeichnung, myfont22, Brushes.Black, Abständlinks_Legende + 40, iende + 12)
                        gr.DrawString("= " & box("Schicht5").Bezeichnung, myfont22, Brushes.Black, Abständlinks_Legende + 47, iende + 12)

                        ' 3.Spalte der Termine
                        gr.DrawString(box("Schicht6").KurzBezeichnung, myfont22, Brushes.Black, Abständlinks_Legende + 80, iende)
                        gr.DrawString("= " & box("Schicht6").Bezeichnung, myfont22, Brushes.Black, Abständlinks_Legende + 87, iende)
                        gr.DrawString(box("Schicht7").KurzBezeichnung, myfont22, Brushes.Black, Abständlinks_Legende + 80, iende + 3)
                        gr.DrawString("= " & box("Schicht7").Bezeichnung, myfont22, Brushes.Black, Abständlinks_Legende + 87, iende + 3)
                        gr.DrawString(box("Schicht8").KurzBezeichnung, myfont22, Brushes.Black, Abständlinks_Legende + 80, iende + 6)
                        gr.DrawString("= " & box("Schicht8").Bezeichnung, myfont22, Brushes.Black, Abständlinks_Legende + 87, iende + 6)
                        gr.DrawString(box("Schicht9").KurzBezeichnung, myfont22, Brushes.Black, Abständlinks_Legende + 80, iende + 9)
                        gr.DrawString("= " & box("Schicht9").Bezeichnung, myfont22, Brushes.Black, Abständlinks_Legende + 87, iende + 9)
                        gr.DrawString(box("Schicht10").KurzBezeichnung, myfont22, Brushes.Black, Abständlinks_Legende + 80, iende + 12)
                        gr.DrawString("= " & box("Schicht10").Bezeichnung, myfont22, Brushes.Black, Abständlinks_Legende + 87, iende + 12)

                        ' 4.Spalte der Termine
                        gr.DrawString(box("Sonstiges1").KurzBezeichnung, myfont22, Brushes.Black, Abständlinks_Legende + 120, iende)
                        gr.DrawString("= " & box("Sonstiges1").Bezeichnung, myfont22, Brushes.Black, Abständlinks_Legende + 127, iende)
                        gr.DrawString(box("Sonstiges2").KurzBezeichnung, myfont22, Brushes.Black, Abständlinks_Legende + 120, iende + 3)
                        gr.DrawString("= " & box("Sonstiges2").Bezeichnung, myfont22, Brushes.Black, Abständlinks_Legende + 127, iende + 3)
                        gr.DrawString(box("Sonstiges3").KurzBezeichnung, myfont22, Brushes.Black, Abständlinks_Legende + 120, iende + 6)
                        gr.DrawString("= " & box("Sonstiges3").Bezeichnung, myfont22, Brushes.Black, Abständlinks_Legende + 127, iende + 6)
                        gr.DrawString(box("Sonstiges4").KurzBezeichnung, myfont22, Brushes.Black, Abständlinks_Legende + 120, iende + 9)
                        gr.DrawString("= " & box("Sonstiges4").Bezeichnung, myfont22, Brushes.Black, Abständlinks_Legende + 127, iende + 9)
                        gr.DrawString(box("Sonstiges5").KurzBezeichnung, myfont22, Brushes.Black, Abständlinks_Legende + 120, iende + 12)
                        gr.DrawString("= " & box("Sonstiges5").Bezeichnung, myfont22, Brushes.Black, Abständlinks_Legende + 127, iende + 12)

                        ' 5.Spalte der Termine
                        gr.DrawString(box("Sonstiges6").KurzBezeichnung, myfont22, Brushes.Black, Abständlinks_Legende + 160, iende)
                        gr.DrawString("= " & box("Sonstiges6").Bezeichnung, myfont22, Brushes.Black, Abständlinks_Legende + 167, iende)
                        gr.DrawString(box("Sonstiges7").KurzBezeichnung, myfont22, Brushes.Black, Abständlinks_Legende + 160, iende + 3)
                        gr.DrawString("= " & box("Sonstiges7").Bezeichnung, myfont22, Brushes.Black, Abständlinks_Legende + 167, iende + 3)
                        gr.DrawString(box("Sonstiges8").KurzBezeichnung, myfont22, Brushes.Black, Abständlinks_Legende + 160, iende + 6)
                        gr.DrawString("= " & box("Sonstiges8").Bezeichnung, myfont22, Brushes.Black, Abständlinks_Legende + 167, iende + 6)
                        gr.DrawString(box("Sonstiges9").KurzBezeichnung, myfont22, Brushes.Black, Abständlinks_Legende + 160, iende + 9)
                        gr.DrawString("= " & box("Sonstiges9").Bezeichnung, myfont22, Brushes.Black, Abständlinks_Legende + 167, iende + 9)
                        gr.DrawString(box("Sonstiges10").KurzBezeichnung, myfont22, Brushes.Black, Abständlinks_Legende + 160, iende + 12)
                        gr.DrawString("= " & box("Sonstiges10").Bezeichnung, myfont22, Brushes.Black, Abständlinks_Legende + 167, iende + 12)

                    End If


                    ' prg.jahr is written back from myjahr, undoing the planning-year shift.
                    prg.jahr = myjahr

                Else

                    If drucken = False Then

                        If FrmMain.ToolStripButtonMitarbeiter.Enabled Then

                            gr.DrawString("Keine Mitarbeiter vorhanden", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 10, 30)
                            gr.DrawString("Klicken Sie auf Mitarbeiter und legen Sie ein neues Team mit neuen Mitarbeitern an!", New Font("Arial", 10), Brushes.Black, 10, 50)
                        Else

                            gr.DrawString("Keine Datei geöffnet", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 10, 30)
                            gr.DrawString("Klicken Sie auf Neu um ein neue Datei anzulegen oder öffnen Sie eine bestehende Datei!", New Font("Arial", 10), Brushes.Black, 10, 50)

                        End If

                    End If
                End If
            End If
            If drucken = True Then

                If sf.vollversion = False Then
                    gr.RotateTransform(335)
                    Dim myfont8 As New Font("Arial", 20)
                    gr.DrawString("nicht registrierte Sharewareversion", myfont8, Brushes.Black, 10, 110)
                End If
            End If
            If drucken = False Then
            Else
                If prg.Anzeige = ClassProgramm.MyAnzeige.Punkte Then druck_neueseite = 0
            End If


        Catch ex As Exception
            ' The year from entry is put back, as at the end of the Try block.
            prg.jahr = myjahr
            sf.MSG("Fehlermeldung", "Fehler beim Bildaufbau!" & vbCrLf & ex.Message, ClassSFTool.MyMessageBox.Ok)

        End Try
    End Sub

    ''' <summary>
    ''' Draws the yearly statistics table: 29 rows of entry types and accounts, each with a start
    ''' value, twelve month columns and a total, read from Class_Mitglieder.statistik after
    ''' mitglied(0).berechneStatistik(). The table needs the rights below and at least one entry in
    ''' ma and in the team box; otherwise only a hint is drawn.
    ''' </summary>
    Public Sub paintStatistik(ByVal gr As Graphics, ByVal zoom As Single)

        Dim i As Integer
        mitglied(0).berechneStatistik()


        Dim istart As Integer
        Dim iende As Integer
        Dim myrect, myrect0 As RectangleF
        Dim mystrformat As StringFormat
        Dim myfont, myfont3 As Font
        Dim mygrapics As System.Drawing.Graphics
        Dim mypen As Pen
        Dim mystil As System.Drawing.FontStyle
        Dim mydruck As Boolean
        Dim myjahr As Integer


        ' Zoom für die Ausgabe auf Drucker einstellen

        If zoom = 0.0! Then ' damit die komplette PicutureBox1 ausgefüllt wird
            ' A zoom of 0 stretches the table to the panel: PageScale becomes Panel1.Width /
            ' PictureBox1.Width. Example: 800 / 1000 gives 0.8.
            zoom = FrmMain.Panel1.Width / FrmMain.PictureBox1.Width
        End If


        gr.PageScale = zoom
        gr.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        gr.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAliasGridFit


        Dim strStand As String = ""
        If My.Settings.DruckDatum Then
            strStand = " Stand " & Today.ToShortDateString
        End If


        Try

            mystil = Nothing

            myjahr = prg.jahr

            Dim dreieck(2) As PointF

            If prg.ausdruckDrehung = "hochformat" Then
                seite.breite = 210
                seite.höhe = 296
            Else
                seite.breite = 296
                seite.höhe = 210
            End If

            ' And binds tighter than Or: the team view needs right 26; the single-person view
            ' needs right 25, or right 27 when maSel is the user's own record. Without them only
            ' 'Keine Berechtigung' is drawn.
            If My.Settings.AnzeigeMitarbeiter = False And Rechte(user, 26) = 1 Or _
           My.Settings.AnzeigeMitarbeiter = True And (Rechte(user, 25) = 1 Or Rechte(user, 27) = 1 And _
           benutzer(user, 0) = maSel.name) Then


                If ma.Count > 0 And FrmMain.ComboBoxTeamwahl.Items.Count > 0 Then
                    feiertage()
                    mystrformat = New StringFormat
                    istart = seite.randlinks
                    iende = seite.randoben

                    mystrformat.Alignment = StringAlignment.Center
                    mystrformat.LineAlignment = StringAlignment.Center

                    feiertagsberechnung(prg.jahr)



                    gr.PageUnit = System.Drawing.GraphicsUnit.Millimeter
                    gr.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAliasGridFit

                    gr.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

                    ' Seite justieren
                    iende = seite.randoben



                    myrect0 = New RectangleF
                    myrect0.X = seite.randlinks
                    myrect0.Y = iende
                    myrect0.Width = seite.breite - 2 * seite.randlinks
                    myrect0.Height = 200
                    mystrformat.Alignment = StringAlignment.Far
                    mystrformat.LineAlignment = StringAlignment.Near


                    RectTeam.Y = iende * y_screen
                    Dim myfont2 As New Font("Arial", 18 * zoom, FontStyle.Bold)
                    If My.Settings.AnzeigeMitarbeiter Then
                        gr.DrawString("Statistik " & maSel.name & strStand, myfont2, Brushes.Black, seite.randlinks, iende, StringFormat.GenericTypographic)

                    Else

                        gr.DrawString("Statistik " & teamSel.name & strStand, myfont2, Brushes.Black, seite.randlinks, iende, StringFormat.GenericTypographic)
                    End If


                    iende = iende + myfont2.GetHeight(gr) * 1.3
                    iende = iende + 5

                    RectDatum.Y = iende * y_screen

                    ' Namen und Kopf ermitteln
                    istart = x_termin + seite.randlinks
                    myrect.Width = w_termin
                    mystrformat.Alignment = StringAlignment.Center
                    mystrformat.LineAlignment = StringAlignment.Center

                    Dim p1 As New Pen(Color.Black)
                    p1.Width = 0.2

                    istart = seite.randlinks

                    Dim myfontStatTitle1 As New Font("Arial", 10 * zoom, FontStyle.Bold)
                    Dim myfontStatTitle2 As New Font("Arial", 8 * zoom, FontStyle.Bold)
                    ' Table layout in millimetres from the margin: a 50 mm label column, then 13
                    ' columns of 16 mm headed Jan to Dez and Gesamt, 50 + 13 × 16 = 258 mm in all,
                    ' under a 6 mm black header band.
                    gr.FillRectangle(Brushes.Black, seite.randlinks, iende, 258, 6)

                    ' 'Start' sits 16 mm left of the first month header, above the start values
                    ' drawn in the label column at 36 mm.
                    gr.DrawString("Start", myfontStatTitle1, Brushes.White, seite.randlinks + 51 - 16 - 0, iende + 1)

                    gr.DrawString("Jan", myfontStatTitle1, Brushes.White, seite.randlinks + 51 - 0, iende + 1)
                    gr.DrawString("Feb", myfontStatTitle1, Brushes.White, seite.randlinks + 51 + 16, iende + 1)
                    gr.DrawString("Mär", myfontStatTitle1, Brushes.White, seite.randlinks + 51 + 16 * 2, iende + 1)
                    gr.DrawString("Apr", myfontStatTitle1, Brushes.White, seite.randlinks + 51 + 16 * 3, iende + 1)
                    gr.DrawString("Mai", myfontStatTitle1, Brushes.White, seite.randlinks + 51 + 16 * 4, iende + 1)
                    gr.DrawString("Jun", myfontStatTitle1, Brushes.White, seite.randlinks + 51 + 16 * 5, iende + 1)
                    gr.DrawString("Jul", myfontStatTitle1, Brushes.White, seite.randlinks + 51 + 16 * 6, iende + 1)
                    gr.DrawString("Aug", myfontStatTitle1, Brushes.White, seite.randlinks + 51 + 16 * 7, iende + 1)
                    gr.DrawString("Sep", myfontStatTitle1, Brushes.White, seite.randlinks + 51 + 16 * 8, iende + 1)
                    gr.DrawString("Okt", myfontStatTitle1, Brushes.White, seite.randlinks + 51 + 16 * 9, iende + 1)
                    gr.DrawString("Nov", myfontStatTitle1, Brushes.White, seite.randlinks + 51 + 16 * 10, iende + 1)
                    gr.DrawString("Dez", myfontStatTitle1, Brushes.White, seite.randlinks + 51 + 16 * 11, iende + 1)

                    gr.DrawString("Gesamt", myfontStatTitle1, Brushes.White, seite.randlinks + 51 + 16 * 12, iende + 1)

                    iende += 6

                    ' Rows 1 to 29: 1 Urlaub with its rest in the label, 2 to 6 Krank,
                    ' Dienstreise, Lehrgang, Überzeit and Gleittag, 7 to 16 Schicht1 to Schicht10,
                    ' 17 to 26 Sonstiges1 to Sonstiges10, 27 Zeitkonto, 28 Überzeiten, 29
                    ' Punktekonto. The row number is also the second index into statistik.
                    For i = 1 To 29 'Monate

                        ' Rows alternate Gainsboro and white by sf.nachkommaGleichNull(i / 2); the
                        ' month loop applies the same test to j to shade every other column.
                        If sf.nachkommaGleichNull(i / 2) Then
                            gr.FillRectangle(Brushes.Gainsboro, seite.randlinks, iende, 258, 5)
                        Else
                            gr.FillRectangle(Brushes.White, seite.randlinks, iende, 258, 5)
                        End If


                        Select Case i
                            Case 1

                                ' Column 0 of statistik holds values for the label area: (0, 0) is
                                ' the 'Rest' in row 1's label, (0, 1), (0, 27), (0, 28) and (0,
                                ' 29) are the start values at 36 mm.
                                gr.DrawString(box("Urlaub").Bezeichnung & " (Rest " & Class_Mitglieder.statistik(0, 0) & ")", myfontStatTitle2, Brushes.Black, seite.randlinks + 1, iende + 1)
                                gr.DrawString(CStr(Class_Mitglieder.statistik(0, 1)), myfontStatTitle2, Brushes.Black, seite.randlinks + 2 + 50 + -16, iende + 1)

                            Case 2

                                gr.DrawString(box("Krank").Bezeichnung, myfontStatTitle2, Brushes.Black, seite.randlinks + 1, iende + 1)
                            Case 3

                                gr.DrawString(box("Dienstreise").Bezeichnung, myfontStatTitle2, Brushes.Black, seite.randlinks + 1, iende + 1)
                            Case 4

                                gr.DrawString(box("Lehrgang").Bezeichnung, myfontStatTitle2, Brushes.Black, seite.randlinks + 1, iende + 1)
                            Case 5

                                gr.DrawString(box("Überzeit").Bezeichnung, myfontStatTitle2, Brushes.Black, seite.randlinks + 1, iende + 1)

                            Case 6

                                gr.DrawString(box("Gleittag").Bezeichnung, myfontStatTitle2, Brushes.Black, seite.randlinks + 1, iende + 1)
                            Case 7

                                gr.DrawString(box("Schicht1").Bezeichnung, myfontStatTitle2, Brushes.Black, seite.randlinks + 1, iende + 1)
                            Case 8

                                gr.DrawString(box("Schicht2").Bezeichnung, myfontStatTitle2, Brushes.Black, seite.randlinks + 1, iende + 1)

                            Case 9

                                gr.DrawString(box("Schicht3").Bezeichnung, myfontStatTitle2, Brushes.Black, seite.randlinks + 1, iende + 1)

                            Case 10

                                gr.DrawString(box("Schicht4").Bezeichnung, myfontStatTitle2, Brushes.Black, seite.randlinks + 1, iende + 1)

                            Case 11

                                gr.DrawString(box("Schicht5").Bezeichnung, myfontStatTitle2, Brushes.Black, seite.randlinks + 1, iende + 1)

                            Case 12

                                gr.DrawString(box("Schicht6").Bezeichnung, myfontStatTitle2, Brushes.Black, seite.randlinks + 1, iende + 1)

                            Case 13

                                gr.DrawString(box("Schicht7").Bezeichnung, myfontStatTitle2, Brushes.Black, seite.randlinks + 1, iende + 1)
                            Case 14

                                gr.DrawString(box("Schicht8").Bezeichnung, myfontStatTitle2, Brushes.Black, seite.randlinks + 1, iende + 1)

                            Case 15

                                gr.DrawString(box("Schicht9").Bezeichnung, myfontStatTitle2, Brushes.Black, seite.randlinks + 1, iende + 1)


                            Case 16

                                gr.DrawString(box("Schicht10").Bezeichnung, myfontStatTitle2, Brushes.Black, seite.randlinks + 1, iende + 1)

                            Case 17

                                gr.DrawString(box("Sonstiges1").Bezeichnung, myfontStatTitle2, Brushes.Black, seite.randlinks + 1, iende + 1)
                            Case 18

                                gr.DrawString(box("Sonstiges2").Bezeichnung, myfontStatTitle2, Brushes.Black, seite.randlinks + 1, iende + 1)

                            Case 19

                                gr.DrawString(box("Sonstiges3").Bezeichnung, myfontStatTitle2, Brushes.Black, seite.randlinks + 1, iende + 1)

                            Case 20

                                gr.DrawString(box("Sonstiges4").Bezeichnung, myfontStatTitle2, Brushes.Black, seite.randlinks + 1, iende + 1)

                            Case 21

                                gr.DrawString(box("Sonstiges5").Bezeichnung, myfontStatTitle2, Brushes.Black, seite.randlinks + 1, iende + 1)

                            Case 22

                                gr.DrawString(box("Sonstiges6").Bezeichnung, myfontStatTitle2, Brushes.Black, seite.randlinks + 1, iende + 1)

                            Case 23

                                gr.DrawString(box("Sonstiges7").Bezeichnung, myfontStatTitle2, Brushes.Black, seite.randlinks + 1, iende + 1)
                            Case 24

                                gr.DrawString(box("Sonstiges8").Bezeichnung, myfontStatTitle2, Brushes.Black, seite.randlinks + 1, iende + 1)

                            Case 25

                                gr.DrawString(box("Sonstiges9").Bezeichnung, myfontStatTitle2, Brushes.Black, seite.randlinks + 1, iende + 1)

                            Case 26

                                gr.DrawString(box("Sonstiges10").Bezeichnung & "...", myfontStatTitle2, Brushes.Black, seite.randlinks + 1, iende + 1)
                            Case 27 'Zeitkonto

                                gr.DrawString("Zeitkonto", myfontStatTitle2, Brushes.Black, seite.randlinks + 1, iende + 1)
                                ' Rows 27 and 28 hold minutes; New TimeSpan(0, m, 0).TotalMinutes
                                ' gives m back, which sf.zeitToString then receives. Example: 90
                                ' stays 90.
                                gr.DrawString(sf.zeitToString(New TimeSpan(0, Class_Mitglieder.statistik(0, 27), 0).TotalMinutes), myfontStatTitle2, Brushes.Black, seite.randlinks + 2 + 50 + -16, iende + 1)
                            Case 28 'Überzeiten

                                gr.DrawString("Überzeiten", myfontStatTitle2, Brushes.Black, seite.randlinks + 1, iende + 1)
                                gr.DrawString(sf.zeitToString(New TimeSpan(0, Class_Mitglieder.statistik(0, 28), 0).TotalMinutes), myfontStatTitle2, Brushes.Black, seite.randlinks + 2 + 50 + -16, iende + 1)

                            Case 29 'Punktekonto
                                gr.DrawString("Punktekonto", myfontStatTitle2, Brushes.Black, seite.randlinks + 1, iende + 1)
                                gr.DrawString(CStr(Class_Mitglieder.statistik(0, 29)), myfontStatTitle2, Brushes.Black, seite.randlinks + 2 + 50 + -16, iende + 1)

                        End Select

                        mystrformat.Alignment = StringAlignment.Far

                        ' j 1 to 12 are the months Jan to Dez and j 13 the Gesamt column. Each
                        ' value is right-aligned 2 mm inside its cell's right edge, 3 mm down.
                        ' Example: j = 3 puts the Mär cell at 82 to 98 mm and its text end at 96.
                        For j = 1 To 13 ' 12 Monate + Anfang Jan

                            ' Shading applies to the columns for which the test is false:
                            ' LightGray in rows where the row test is true, WhiteSmoke otherwise.
                            If Not sf.nachkommaGleichNull(j / 2) Then

                                If sf.nachkommaGleichNull(i / 2) Then
                                    gr.FillRectangle(Brushes.LightGray, seite.randlinks + 50 + (j - 1) * 16, iende, 16, 5)
                                Else
                                    gr.FillRectangle(Brushes.WhiteSmoke, seite.randlinks + 50 + (j - 1) * 16, iende, 16, 5)
                                End If
                            End If


                            If i = 27 Or i = 28 Then

                                gr.DrawString(sf.zeitToString(New TimeSpan(0, Class_Mitglieder.statistik(j, i), 0).TotalMinutes), myfontStatTitle2, Brushes.Black, seite.randlinks + 2 + 50 + (j - 1) * 16 + 12, iende + 3, mystrformat)

                            Else
                                ' Rows 27 and 28 are drawn even when zero; the others show only
                                ' non-zero values, except the Urlaub total in column 13, which
                                ' also shows 0. And binds tighter than Or here.
                                If Class_Mitglieder.statistik(j, i) <> 0 Or i = 1 And j = 13 Then

                                    gr.DrawString(CStr(Class_Mitglieder.statistik(j, i)), myfontStatTitle2, Brushes.Black, seite.randlinks + 2 + 50 + (j - 1) * 16 + 12, iende + 3, mystrformat)

                                End If

                            End If


                        Next
                        iende += 5

                    Next

                Else

                    If drucken = False Then

                        If FrmMain.ToolStripButtonMitarbeiter.Enabled Then

                            gr.DrawString("Keine Mitarbeiter vorhanden", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 10, 30)
                            gr.DrawString("Klicken Sie auf Mitarbeiter und legen Sie ein neues Team mit neuen Mitarbeitern an!", New Font("Arial", 10), Brushes.Black, 10, 50)
                        Else

                            gr.DrawString("Keine Datei geöffnet", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 10, 30)
                            gr.DrawString("Klicken Sie auf Neu um ein neue Datei anzulegen oder öffnen Sie eine bestehende Datei!", New Font("Arial", 10), Brushes.Black, 10, 50)
                        End If
                    End If
                End If
            Else
                gr.DrawString("Keine Berechtigung", New Font("Arial", 12, FontStyle.Bold), Brushes.Black, 10, 30)

            End If

            If drucken = True Then

                If sf.vollversion = False Then
                    ' The same slanted note on print pages while sf.vollversion is False, as in
                    ' the roster.
                    gr.RotateTransform(335)
                    Dim myfont8 As New Font("Arial", 20)
                    gr.DrawString("nicht registrierte Sharewareversion", myfont8, Brushes.Black, 10, 110)
                End If
            End If

        Catch ex As Exception
            sf.MSG("Fehlermeldung", "Fehler beim Bildaufbau!" & vbCrLf & ex.Message, ClassSFTool.MyMessageBox.Ok)

        End Try
    End Sub

    ''' <summary>
    ''' Shared repaint of PictureBox1, used by InitAnzeige after resizing.
    ''' </summary>
    Public Shared Sub refresh()

        FrmMain.PictureBox1.Refresh()

    End Sub

    ''' <summary>
    ''' Formats start or end column i of day t in prg.monat as 'HH:mm' from the Hours and Minutes
    ''' parts. Hours is the hour component only, so whole days of a span of 24 h or more are not
    ''' shown. Example: 9 h 5 min gives '09:05'.
    ''' </summary>
    Private Function getZeitstring(ByVal t As Integer, ByVal i As Integer) As String

        Return maSel.zeiten(t, prg.monat, i).Hours.ToString("00") & ":" & maSel.zeiten(t, prg.monat, i).Minutes.ToString("00")

    End Function


    ''' <summary>
    ''' Draws a legend page with every box short name and its description: Urlaub to Gleittag,
    ''' Schicht1 to Schicht10 and Sonstiges1 to Sonstiges20 in the left column, Sonstiges21 to
    ''' Sonstiges40 in the right, rows hInfoAbstand (6 mm) apart and descriptions
    ''' hBezeichnungsAbstand (14 mm) right of the short names.
    ''' </summary>
    Public Sub paintLegende(ByVal gr As Graphics, ByVal zoom As Single)


        Dim iende As Single = 20
        Dim hInfoAbstand As Single = 6
        Dim hBezeichnungsAbstand As Single = 14


        gr.PageUnit = System.Drawing.GraphicsUnit.Millimeter
        gr.PageScale = zoom
        gr.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        gr.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAliasGridFit

        Try


            ' The page is always portrait here, and seite is shared, so InitAnzeige afterwards
            ' sizes the picture for a width of 210.
            seite.breite = 210
            seite.höhe = 296
            Dim myrect As RectangleF
            Dim mystrformat As StringFormat

            myrect = New RectangleF
            myrect.X = seite.randlinks
            myrect.Y = iende
            myrect.Width = 500
            myrect.Height = 200

            mystrformat = New StringFormat
            mystrformat.Alignment = StringAlignment.Near
            mystrformat.LineAlignment = StringAlignment.Near
            ' The heading is 24 pt without the zoom factor while entries use 12 × zoom; the first
            ' entry lands at Y 20 + 20 + 6 = 46.
            gr.DrawString("Legende", New Font("Arial", 24, FontStyle.Bold), New SolidBrush(Color.Black), seite.randlinks, iende)
            iende += 20

            Dim myfont9 As New Font("Arial", 12 * zoom)

            Dim Abständlinks_Legende As Single = seite.randlinks + 10
            iende += hInfoAbstand

            gr.DrawString(box("Urlaub").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Urlaub").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand
            gr.DrawString(box("Krank").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Krank").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand
            gr.DrawString(box("Dienstreise").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Dienstreise").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand
            gr.DrawString(box("Lehrgang").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Lehrgang").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand
            gr.DrawString(box("Überzeit").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Überzeit").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand
            gr.DrawString(box("Gleittag").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Gleittag").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand


            gr.DrawString(box("Schicht1").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Schicht1").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand
            gr.DrawString(box("Schicht2").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Schicht2").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand
            gr.DrawString(box("Schicht3").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Schicht3").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand
            gr.DrawString(box("Schicht4").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Schicht4").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand

            gr.DrawString(box("Schicht5").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Schicht5").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand

            gr.DrawString(box("Schicht6").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Schicht6").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand
            gr.DrawString(box("Schicht7").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Schicht7").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand
            gr.DrawString(box("Schicht8").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Schicht8").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand
            gr.DrawString(box("Schicht9").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Schicht9").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand

            gr.DrawString(box("Schicht10").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Schicht10").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand


            gr.DrawString(box("Sonstiges1").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Sonstiges1").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand
            gr.DrawString(box("Sonstiges2").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Sonstiges2").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand
            gr.DrawString(box("Sonstiges3").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Sonstiges3").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand
            gr.DrawString(box("Sonstiges4").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Sonstiges4").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand

            gr.DrawString(box("Sonstiges5").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Sonstiges5").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand

            gr.DrawString(box("Sonstiges6").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Sonstiges6").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand
            gr.DrawString(box("Sonstiges7").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Sonstiges7").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand
            gr.DrawString(box("Sonstiges8").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Sonstiges8").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand
            gr.DrawString(box("Sonstiges9").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Sonstiges9").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand

            gr.DrawString(box("Sonstiges10").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Sonstiges10").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand

            gr.DrawString(box("Sonstiges11").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Sonstiges11").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand

            gr.DrawString(box("Sonstiges12").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Sonstiges12").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand

            gr.DrawString(box("Sonstiges13").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Sonstiges13").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand
            gr.DrawString(box("Sonstiges14").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Sonstiges14").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand
            gr.DrawString(box("Sonstiges15").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Sonstiges15").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand
            gr.DrawString(box("Sonstiges16").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Sonstiges16").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand
            gr.DrawString(box("Sonstiges17").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Sonstiges17").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand
            gr.DrawString(box("Sonstiges18").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Sonstiges18").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand
            gr.DrawString(box("Sonstiges19").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Sonstiges19").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand
            gr.DrawString(box("Sonstiges20").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Sonstiges20").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)

            ' neue Spalte
            Abständlinks_Legende += (210 - seite.randlinks - seite.randlinks - 20) \ 2 + seite.randlinks

            ' The right column starts at the same Y, 40 + 6 = 46, and moves right by (210 - 2 ×
            ' randlinks - 20) \ 2 + randlinks with integer division. Example: randlinks 10 gives
            ' 170 \ 2 + 10 = 95, so the short names start at 10 + 10 + 95 = 115 mm.
            iende = 40 + hInfoAbstand

            gr.DrawString(box("Sonstiges21").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Sonstiges21").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand
            gr.DrawString(box("Sonstiges22").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Sonstiges22").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand
            gr.DrawString(box("Sonstiges23").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Sonstiges23").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand
            gr.DrawString(box("Sonstiges24").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Sonstiges24").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand
            gr.DrawString(box("Sonstiges25").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Sonstiges25").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand
            gr.DrawString(box("Sonstiges26").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Sonstiges26").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand
            gr.DrawString(box("Sonstiges27").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Sonstiges27").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand
            gr.DrawString(box("Sonstiges28").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Sonstiges28").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand
            gr.DrawString(box("Sonstiges29").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Sonstiges29").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand
            gr.DrawString(box("Sonstiges30").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Sonstiges30").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand
            gr.DrawString(box("Sonstiges31").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Sonstiges31").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand
            gr.DrawString(box("Sonstiges32").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Sonstiges32").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand
            gr.DrawString(box("Sonstiges33").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Sonstiges33").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand
            gr.DrawString(box("Sonstiges34").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Sonstiges34").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand
            gr.DrawString(box("Sonstiges35").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Sonstiges35").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand
            gr.DrawString(box("Sonstiges36").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Sonstiges36").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand
            gr.DrawString(box("Sonstiges37").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Sonstiges37").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand
            gr.DrawString(box("Sonstiges38").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Sonstiges38").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand

            gr.DrawString(box("Sonstiges39").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Sonstiges39").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)
            iende += hInfoAbstand

            gr.DrawString(box("Sonstiges40").KurzBezeichnung, myfont9, Brushes.Black, Abständlinks_Legende, iende)
            gr.DrawString("= " & box("Sonstiges40").Bezeichnung, myfont9, Brushes.Black, Abständlinks_Legende + hBezeichnungsAbstand, iende)


        Catch ex As Exception
            ' An error stops the page at the failing entry and shows a message box; the Graphics
            ' settings made above stay in place.
            sf.MSG("Fehlermeldung", "Fehler beim Bildaufbau!" & vbCrLf & ex.Message, ClassSFTool.MyMessageBox.Ok)

        End Try

    End Sub

End Class
