''' <summary>
''' Fills the datum of entries in the feiertag array for a year: feiertagsberechnung writes fixed
''' dates as "dd.MM.yyyy" strings, and feiertage works out Easter Sunday for the counting year and
''' derives the movable holidays and Buß- und Bettag from it by day offsets, writing to fixed array
''' indices. ende switches off two FrmMain timers and then saves through the Speichern menu item,
''' either always or after a permission check and a question to the user.
''' </summary>
Module ModAllg


    ''' <summary>
    ''' Fixed holidays are stored as "dd.MM.yyyy" strings for the given jahr. The Easter-dependent names
    ''' are left as they are here because feiertage sets them.
    ''' </summary>
    Sub feiertagsberechnung(jahr As Integer)
        For i As Integer = 1 To feiertag_ende
            Select Case feiertag(i).name
                Case "Neujahr"
                    feiertag(i).datum = "01.01." & jahr
                Case "Hl. Drei Könige"
                    feiertag(i).datum = "06.01." & jahr
                Case "Valentinstag"
                    feiertag(i).datum = "14.02." & jahr
                Case "Rosenmontag"
                Case "Fastnacht"
                Case "Aschermittwoch"
                Case "Palmsonntag" 'Sonntag vor Ostern
                Case "Gründonnerstag"
                Case "Karfreitag"
                Case "Ostersonntag"
                Case "Ostermontag"
                Case "Maifeiertag"
                    feiertag(i).datum = "01.05." & jahr
                Case "Chr. Himmelfahrt"
                Case "Pfingstsonntag"
                Case "Pfingstmontag"
                Case "Fronleichnahm"
                Case "Mariahimmelfahrt"
                    feiertag(i).datum = "15.08." & jahr
                Case "Tag der dt. Einheit"
                    feiertag(i).datum = "03.10." & jahr
                Case "Buß-´und Bettag"
                Case "Allerheiligen"
                    feiertag(i).datum = "01.11." & jahr
                Case "Heilig Abend"
                    feiertag(i).datum = "24.12." & jahr
                Case "1. Weihnachtsfeiertag"
                    feiertag(i).datum = "25.12." & jahr
                Case "2. Weihnachtsfeiertag"
                    feiertag(i).datum = "26.12." & jahr
            End Select
            ' For any entry past index 21, the first six characters "dd.MM." of its stored date
            ' are kept and only the year is replaced, so such entries must already hold a date
            ' string in that form.
            If i > 21 Then feiertag(i).datum = Left(feiertag(i).datum, 6) & jahr
        Next
    End Sub






    Sub feiertage()
        '---Ostern-Snippet
        'ist das entsprechende Jahr gemeint? oder muss das nächste Jahr genommen werden
        Dim Jahr As Integer = prg.jahr
        ' When the current month lies before prg.monatStart, all dates below are computed for the
        ' year after prg.jahr.
        If prg.monat < prg.monatStart Then Jahr = Jahr + 1

        Dim prims() As Integer = {14, 4, 24, 0}
        Dim golden As Single = Jahr Mod 19
        Dim dezimal As Single
        ' The table value chosen by golden Mod 3, minus golden, gives a day number; the
        ' corrections below and the wrap by 31 adjust it, and a result above 19 is read as a day
        ' in March, otherwise as a day in April.
        dezimal = prims(golden Mod 3) - golden
        If dezimal = 19 Then dezimal = 18
        If dezimal = 22 Then dezimal = 23
        If dezimal = -12 Then dezimal = 17
        If dezimal < 1 Then dezimal = dezimal + 31
        Dim monat As Double
        If dezimal > 19 Then monat = 3 Else monat = 4 'Regel1
        Dim tag As Double = dezimal 'Regel2
        Dim osterdatum As Date = DateSerial(Jahr, monat, tag)
        dezimal = dezimal
        ' Moves to the next Sunday strictly after the computed date: Weekday with Sunday as 1
        ' gives 4 for a Wednesday, so 4 days are added, while a date that is already a Sunday gets
        ' 7 days.
        osterdatum = DateAdd("d", 8 - Weekday(osterdatum, 1), osterdatum) 'Regel3
        Dim o As Date = osterdatum 'Ostersonntag

        '---Feiertage berechnen nach Osterdatum
        feiertag(8).datum = o 'Ostersonntag
        o = DateAdd("d", 1, o)
        feiertag(9).datum = o 'Ostermontag
        ' Stepping back 3 days from Ostermontag lands on the Friday two days before Easter Sunday.
        o = DateAdd("d", -3, o)
        feiertag(7).datum = o 'Karfreitag
        o = DateAdd("d", 1, o)
        o = osterdatum 'Ostersonntag
        o = DateAdd("d", 39, o) '(o+39)
        feiertag(11).datum = o 'Christi Himmelfahrt
        o = osterdatum '
        ' 6*7+6 = 48 days before Easter Sunday gives the Monday; the next two single-day steps
        ' give the Tuesday and Wednesday.
        o = DateAdd("d", -6 * 7 - 6, o) '(o-7*6-6)
        feiertag(4).datum = o 'Rosenmontag
        o = DateAdd("d", 1, o) '(o-7*6-5)
        feiertag(5).datum = o 'Fastnacht
        o = DateAdd("d", 1, o) '(o-7*6-4)
        feiertag(6).datum = o 'Aschermittwoch
        o = osterdatum
        ' Offsets from Easter Sunday: 50 days for Pfingstmontag, 49 for Pfingstsonntag, 60 for
        ' Fronleichnahm.
        o = DateAdd("d", 7 * 7 + 1, o) '(o+7*7+1)
        feiertag(13).datum = o 'Pfingstmontag
        o = osterdatum
        o = DateAdd("d", 7 * 7, o)  '(o+7*7)
        feiertag(12).datum = o 'Pfingstsonntag
        o = osterdatum
        o = DateAdd("d", 7 * 8 + 4, o) '(o+7*8+4)
        feiertag(14).datum = o 'Fronleichnahm

        '---Buß-und Bettag berechnen
        Dim i As Date = DateSerial(Jahr, 12, 24)
        ' 24 December minus 32 days is 22 November; the loop steps back until Weekday returns 4, a
        ' Wednesday, so the result is the last Wednesday on or before 22 November, e.g. a Saturday
        ' 22 November yields 19 November.
        i = DateAdd("d", -4 * 7 - 4, i) 'Heilig Abend - 32 Tage
        Do
            If Weekday(i, 1) = 4 Then Exit Do
            i = DateAdd("d", -1, i)
        Loop
        feiertag(17).datum = i 'Buß-und Bettag

        '---Totensonntag berechnen
        'Buß-und Bettag+4
        i = DateAdd("d", 4, i)
        i = DateAdd("d", 7, i)
        i = DateAdd("d", 7, i)
        i = DateAdd("d", 7, i)
        i = DateAdd("d", 7, i)
    End Sub


    Sub ende()
        ' Both timers are switched off before any saving, so they raise no ticks during the save
        ' below.
        FrmMain.TimerNetzSpeichern.Enabled = False
        FrmMain.TimerÜberwachung.Enabled = False
        ' With ImmerSpeichern set, saving happens without a question; otherwise AndAlso
        ' short-circuits, so the question is only shown when user is above -1, NurLesen is off and
        ' Rechte(user, 7) equals 1, and saving happens only on the answer "ja".
        If My.Settings.ImmerSpeichern = True Then
            FrmMain.ToolStripMenuItemSpeichern.PerformClick()
        Else
            'speichern erlaubt
            If user > -1 AndAlso My.Settings.NurLesen = False AndAlso Rechte(user, 7) = 1 AndAlso sf.MSG("Datenspeicherung", "Sollen die Daten gespeichert werden?", ClassSFTool.MyMessageBox.Frage) = "ja" Then
                FrmMain.ToolStripMenuItemSpeichern.PerformClick()
                Return
            End If
        End If
    End Sub

End Module
