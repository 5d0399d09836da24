''' <summary>
''' Computes holiday dates into the shared feiertag array and runs the save-on-exit step.
''' feiertagsberechnung fills the fixed-date holidays for a given year by matching each entry's
''' name. feiertage works out Easter Sunday for the working year and writes Easter-relative dates
''' and Buß- und Bettag into fixed array slots. ende stops two form timers and then saves through
''' the main menu, either always or after asking the user.
''' </summary>
Module ModAllg

    ''' <summary>
    ''' Holidays tied to Easter have empty branches here, so those entries keep their dates and get
    ''' them from feiertage instead. CDate reads "dd.mm.yyyy" text, so it needs a culture that
    ''' writes dates day-first with dots.
    ''' </summary>
    Sub feiertagsberechnung(ByVal jahr As Integer)
        For zfeiertag = 1 To feiertag_ende
            Select Case feiertag(zfeiertag).name
                Case "Neujahr" : feiertag(zfeiertag).datum = CDate("01.01." & jahr)
                Case "Hl. Drei Könige" : feiertag(zfeiertag).datum = CDate("06.01." & jahr)
                Case "Valentinstag" : feiertag(zfeiertag).datum = CDate("14.02." & jahr)
                Case "Rosenmontag"
                Case "Fastnacht"
                Case "Aschermittwoch"
                Case "Palmsonntag"
                Case "Gründonnerstag"
                Case "Karfreitag"
                Case "Ostersonntag"
                Case "Ostermontag"
                Case "Maifeiertag" : feiertag(zfeiertag).datum = CDate("01.05." & jahr)
                Case "Chr. Himmelfahrt"
                Case "Pfingstsonntag"
                Case "Pfingstmontag"
                Case "Fronleichnahm"
                Case "Mariahimmelfahrt" : feiertag(zfeiertag).datum = CDate("15.08." & jahr)
                Case "Tag der dt. Einheit" : feiertag(zfeiertag).datum = CDate("03.10." & jahr)
                Case "Buß-´und Bettag"
                Case "Allerheiligen" : feiertag(zfeiertag).datum = CDate("01.11." & jahr)
                Case "Heilig Abend" : feiertag(zfeiertag).datum = CDate("24.12." & jahr)
                Case "1. Weihnachtsfeiertag" : feiertag(zfeiertag).datum = CDate("25.12." & jahr)
                Case "2. Weihnachtsfeiertag" : feiertag(zfeiertag).datum = CDate("26.12." & jahr)
            End Select
            ' Entries above index 21 are moved to jahr by keeping the first six characters of
            ' their date text and appending the year. Under dd.MM.yyyy, 03.07.2023 with jahr 2025
            ' becomes 03.07.2025.
            If zfeiertag > 21 Then feiertag(zfeiertag).datum = CDate(Left(feiertag(zfeiertag).datum, 6) & jahr)
        Next
    End Sub

    ''' <summary>
    ''' Results go to fixed feiertag indices, so the array order must match these slots.
    ''' </summary>
    Sub feiertage()
        Dim listx(3) As Integer
        Dim t, m, c As Single
        Dim a, b As Double
        Dim g, d As Date
        Dim osterdatum As Date

        Dim jahr As Integer
        jahr = prg.jahr
        ' Months before monatStart count as the following calendar year. For example, monat 2 with
        ' monatStart 9 in 2024 uses 2025.
        If prg.monat < prg.monatStart Then
            jahr = jahr + 1
        End If

        'berechnet das Ostersonntagsdatum
        listx(0) = 14
        listx(1) = 4
        listx(2) = 24
        ' For 2024, t = 10 and c = 1, so m = 4 - 10 = -6. That becomes 25 after adding 31, which
        ' gives a = 3 and g = 25 March 2024.
        t = jahr Mod 19
        c = t Mod 3
        m = listx(c) - t
        If m = 19 Then m = 18
        If m = 22 Then m = 23
        If m = -12 Then m = 17
        If m < 1 Then m = m + 31
        If m > 19 Then
            a = 3
        Else
            a = 4
        End If
        ' a = 3 Falls Monatsdatum größer als 19,4 Falls kleiner
        b = m ' Monatsdatum
        g = DateSerial(jahr, a, b) 'Datum ist jetzt komplett 
        m = m 'erst jetzt überschreibt b den Wert
        ' Weekday counts Sunday as 1, so this always moves forward 1 to 7 days, and a Sunday g
        ' moves a full week. 25 March 2024 is a Monday, so d becomes 31 March 2024.
        d = DateAdd("d", 8 - Weekday(g, FirstDayOfWeek.Sunday), g) ' nächster Sonntag nach Vollmond
        osterdatum = d

        'berrechnet alle abhängigen Feiertag Datumswerte
        feiertag(8).datum = d      'ostersonntag
        d = DateAdd("d", 1, d)
        feiertag(9).datum = d       'ostermontag
        ' Three days back from Easter Monday is Good Friday.
        d = DateAdd("d", -3, d)
        feiertag(7).datum = d
        d = DateAdd("d", 1, d)
        d = osterdatum
        d = DateAdd("d", 39, d)
        feiertag(11).datum = d       'Chr. Himmelfahrt
        d = osterdatum
        ' Three consecutive days starting 48 days before Easter Sunday fill slots 4, 5 and 6.
        d = DateAdd("d", -48, d)
        feiertag(4).datum = d
        d = DateAdd("d", 1, d)
        feiertag(5).datum = d
        d = DateAdd("d", 1, d)
        feiertag(6).datum = d
        d = osterdatum
        d = DateAdd("d", 50, d)
        feiertag(13).datum = d 'Pfingstmontag
        d = osterdatum
        d = DateAdd("d", 49, d)
        feiertag(12).datum = d
        d = osterdatum
        d = DateAdd("d", 60, d)
        feiertag(14).datum = d

        ' Stepping back from 22 November finds the last Wednesday on or before it. For 2024,
        ' Friday 22 November leads to 20 November.
        d = DateSerial(jahr, 12, 24)
        d = DateAdd("d", -32, d)
        Do Until Weekday(d, FirstDayOfWeek.Sunday) = 4 'Tag ist der Mittwoch
            d = DateAdd("d", -1, d)
        Loop
        feiertag(17).datum = d 'buß-und Bettag

        'für später falls erforderlich
        d = DateAdd("d", 4, d)
        d = DateAdd("d", 7, d)
        d = DateAdd("d", 7, d)
        d = DateAdd("d", 7, d)
        d = DateAdd("d", 7, d)

    End Sub

    Sub ende()
        Dim A As String
        A = ""

        ' Both timers are stopped first so they no longer tick during the prompt and save.
        With frmMain
            .TimerNetzSpeichern.Enabled = False
            .TimerÜberwachung.Enabled = False
        End With

        If My.Settings.ImmerSpeichern = False Then
            ' The prompt appears only for a logged-in user (index above -1), outside read-only
            ' mode, with right 7 equal to 1. In any other case nothing is saved.
            If user > -1 AndAlso My.Settings.NurLesen = False AndAlso Rechte(user, 7) = 1 Then
                A = sf.MSG("Datenspeicherung", "Sollen die Daten gespeichert werden?", ClassSFTool.MyMessageBox.Frage)
                If A = "ja" Then frmMain.ToolStripMenuItemSpeichern.PerformClick()
            End If
        Else
            frmMain.ToolStripMenuItemSpeichern.PerformClick()
        End If
    End Sub

End Module
