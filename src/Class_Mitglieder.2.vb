''' <summary>
''' Holds one staff member's calendar for twelve months (a day code per day and month in the tag
''' grid, twenty time slots per day in the zeiten grid) together with leave, time-account and
''' overtime balances and weekday target times. berechneZeiten walks the months in business-year
''' order, starting at prg.monatStart, and fills the derived slots of the zeiten grid: 9 target, 10
''' actual, 11 difference, 12 running balance, 15 carried overtime and 17 remaining leave.
''' berechneStatistik runs berechneZeiten first and then sums day codes and those derived minutes
''' into the shared statistik table, so the derived slots are current before they are read. The
''' shared createMalist builds malist from the current selection, and the list form of
''' berechneStatistik depends on that list. AddMitarbeiter creates a blank member and registers it
''' in ma under its name. statistik is shared by every instance, so each statistics run clears it
''' and one run's results replace the last.
''' </summary>
Public Class Class_Mitglieder


    Private i1 As Single 'kalender
    Private i2 As Single 'punkte
    Private i3 As Single 'Urlaub
    Private i4 As Single 'Schicht
    Private i5 As Single 'Punktebewertung
    Private i6 As Single 'Resturlaub
    Private i7 As Single 'Wochenstunden (kann aus den Zeiten jedes Tages errechnet werden)
    Private i8 As Single 'Arbeitsminuten pro Tag(kann aus den Zeiten jedes Tages errechnet werden)
    Private i9 As Single 'Restüberzeit
    Private i10 As Single 'Zeit
    Private i11 As Single 'Restzeitkonto
    Private i12 As Integer 'Id

    Private s1 As String 'Name
    Private s2 As String 'Team1
    Private s3 As String 'Team2
    Private s4 As String 'Team3
    Private s5 As String 'Bemerkung
    Private s6 As String '2-3Buchstabige Kurzbezeichnung

    Private bool1 As Boolean 'Arbeitszeit nur bei Anwesenheit oder auch bei Abwesendheit 
    Private t1 As TimeSpan 'Arbeitszeit Montag
    Private t2 As TimeSpan 'Arbeitszeit Dienstag
    Private t3 As TimeSpan 'Arbeitszeit Mittwoch
    Private t4 As TimeSpan 'Arbeitszeit Donnerstag
    Private t5 As TimeSpan 'Arbeitszeit Freitag
    Private t6 As TimeSpan 'Arbeitszeit Samstag
    Private t7 As TimeSpan 'Arbeitszeit Sonntag
    Private t8 As TimeSpan 'Arbeitszeit kann auf für Nachtschichten über 24 Stunden hinausgehen
    Private dat1 As Date '' Geburtsdatum

    Public Shared druckQueue As New Queue(Of String)


    Private Shared share1 As String
    Private Shared share2 As Integer

    ''' <summary>
    ''' Bounds are inclusive, so the indices run day 0..31, month 0..12 and slot 0..3. The loops
    ''' here only use days and months from 1, and only slot 1 is read as the day code matched
    ''' against "Urlaub", "Krank", "Schicht1" and so on.
    ''' </summary>
    Private feld(31, 12, 3) As String 'Enthält die Eingabe für einen Tag
    ''' <summary>
    ''' The code reads slots 1/2, 3/4, 5/6 and 7/8 as start/end pairs, and 13, 14, 19 and 20 as
    ''' further inputs. berechneZeiten writes 9, 10, 11, 12, 15 and 17. Indices run 0..31, 0..12,
    ''' 0..20.
    ''' </summary>
    Private feldZeit(31, 12, 20) As TimeSpan  '0=Anfang 1=Ende usw.. siehe Class_MitarbeiterProperty
    ''' <summary>
    ''' Backs the default property teams, with indices 0..50. An index outside that range throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Private feldTeam(50) As String 'name des Teams einfügen eingabe nur über Combobox oder auch das ist auswertbar?
    ''' <summary>
    ''' Indices 0..8. AddMitarbeiter sets 1..5 to True and 6..7 to False. berechneZeiten reads only
    ''' index 8, which decides whether a holiday keeps its weekday target time.
    ''' </summary>
    Private feldtage(8) As Boolean 'feldtage(8) findet Sportstunden auch an Feiertagen statt
    ''' <summary>
    ''' Indices 0..12, where index 0 is never used by the loops. A False month is skipped by
    ''' berechneZeiten, by the list form of berechneStatistik and by createMalist(Monat).
    ''' </summary>
    Private feldaktiv(12) As Boolean
    ''' <summary>
    ''' Monthly target per month index, read only when Monatsarbeitszeit is True. berechneZeiten
    ''' books it entirely on day 1 of that month.
    ''' </summary>
    Private sollzeitMonat(12) As TimeSpan
    ''' <summary>
    ''' Rows 1..12 are months, row 13 is the year total and row 0 holds per-member baselines.
    ''' Columns: 1 leave days, 2 Krank, 3 Dienstreise, 4 Lehrgang, 5 Überzeit, 6 Gleittag, 7..16
    ''' Schicht1..10, 17..25 Sonstiges1..9, 26 Sonstiges10..40, 27 time-account minutes, 28 overtime
    ''' minutes, 29 points, and cell (0,0) remaining leave. Being Shared, it holds only the most
    ''' recent run.
    ''' </summary>
    Public Shared statistik(13, 50) As Single

    ''' <summary>
    ''' Marks months 1..12 active so that a new member is counted everywhere by default. Index 0
    ''' stays False.
    ''' </summary>
    Public Sub New()
        For i = 1 To 12
            MonatAktiv(i) = True
        Next
    End Sub


    ''' <summary>
    ''' As the default property, an instance can be indexed directly, for example m(3), to read or
    ''' write team name 3.
    ''' </summary>
    Default Public Property teams(ByVal i As Integer) As String
        Get
            Return feldTeam(i)
        End Get
        Set(ByVal Value As String)
            feldTeam(i) = Value
        End Set
    End Property

    Public Property name() As String
        Get
            Return s1
        End Get
        Set(ByVal Value As String)
            s1 = Value
        End Set
    End Property

    Public Property Geburtstag() As Date
        Get
            Return dat1
        End Get
        Set(ByVal date1 As Date)
            dat1 = date1
        End Set
    End Property

    Public Property Bemerkung() As String
        Get
            Return s5
        End Get
        Set(ByVal Value As String)
            s5 = Value
        End Set
    End Property
    Public Property NameKurz() As String
        Get
            Return s6
        End Get
        Set(ByVal Value As String)
            s6 = Value
        End Set
    End Property

    ''' <summary>
    ''' tt is the day, mm the month and f3 the slot. Nothing checks that the day exists in the
    ''' month, so day 31 of a 30-day month is simply a stored cell.
    ''' </summary>
    Public Property tag(ByVal tt As Integer, ByVal mm As Integer, ByVal f3 As Integer) As String
        Get
            Return feld(tt, mm, f3)
        End Get
        Set(ByVal Value As String)
            feld(tt, mm, f3) = Value
        End Set
    End Property

    ''' <summary>
    ''' f selects the slot in the per-day time grid described at feldZeit. Slots 9 to 17 are
    ''' overwritten by berechneZeiten, so values written there directly do not survive a
    ''' recalculation.
    ''' </summary>
    Public Property zeiten(ByVal tt As Integer, ByVal mm As Integer, ByVal f As Integer) As TimeSpan
        Get
            Return feldZeit(tt, mm, f)
        End Get
        Set(ByVal Value As TimeSpan)
            feldZeit(tt, mm, f) = Value
        End Set
    End Property

    ''' <summary>
    ''' Only index 8 has an effect in this class: when True, holidays keep their weekday target in
    ''' berechneZeiten.
    ''' </summary>
    Public Property Arbeitstage(ByVal f4 As Integer) As Boolean
        Get
            Return feldtage(f4)
        End Get
        Set(ByVal Value As Boolean)
            feldtage(f4) = Value
        End Set
    End Property
    ''' <summary>
    ''' berechneZeiten skips an inactive month entirely. Its slots keep old values, while the
    ''' running balances pass through it unchanged.
    ''' </summary>
    Public Property MonatAktiv(ByVal f5 As Integer) As Boolean
        Get
            Return feldaktiv(f5)
        End Get
        Set(ByVal Value As Boolean)
            feldaktiv(f5) = Value
        End Set
    End Property
    Public Property kalender() As Single
        Get
            Return i1
        End Get
        Set(ByVal Value As Single)
            i1 = Value
        End Set
    End Property
    Public Property punkte() As Single
        Get
            Return i2
        End Get
        Set(ByVal Value As Single)
            i2 = Value
        End Set
    End Property
    ''' <summary>
    ''' berechneZeiten adds urlaubstage to resturlaub to get the starting leave balance.
    ''' berechneStatistik adds it to the statistik(0,1) and (0,0) baselines.
    ''' </summary>
    Public Property urlaubstage() As Single
        Get
            Return i3
        End Get
        Set(ByVal Value As Single)
            i3 = Value
        End Set
    End Property
    Public Property schicht() As Single
        Get
            Return i4
        End Get
        Set(ByVal Value As Single)
            i4 = Value
        End Set
    End Property
    ''' <summary>
    ''' Used as the index into punkteWert when the statistics look up a day's point value.
    ''' AddMitarbeiter sets it to 1.
    ''' </summary>
    Public Property punktebewertung() As Single
        Get
            Return i5
        End Get
        Set(ByVal Value As Single)
            i5 = Value
        End Set
    End Property
    Public Property resturlaub() As Single
        Get
            Return i6
        End Get
        Set(ByVal Value As Single)
            i6 = Value
        End Set
    End Property
    Public Property Stunden() As Single
        Get
            Return i7
        End Get
        Set(ByVal Value As Single)
            i7 = Value
        End Set
    End Property
    Public Property Tagesarbeitsminuten() As Single
        Get
            Return i8
        End Get
        Set(ByVal Value As Single)
            i8 = Value
        End Set
    End Property

    ''' <summary>
    ''' Read as whole minutes: berechneZeiten rounds it with CInt and uses it as the starting
    ''' overtime balance behind slot 15. The statistics add it to column 28.
    ''' </summary>
    Public Property RestÜberzeit() As Single
        Get
            Return i9
        End Get
        Set(ByVal Value As Single)
            i9 = Value
        End Set
    End Property

    Public Property Zeit() As Single
        Get
            Return i10
        End Get
        Set(ByVal Value As Single)
            i10 = Value
        End Set
    End Property

    ''' <summary>
    ''' Starting time-account balance in minutes. CInt uses banker's rounding, so 90.5 becomes 90
    ''' and 91.5 becomes 92, and the result seeds the running balance in slot 12.
    ''' </summary>
    Public Property RestZeitkonto() As Single
        Get
            Return i11
        End Get
        Set(ByVal Value As Single)
            i11 = Value
        End Set
    End Property

    Public Property Id() As Integer
        Get
            Return i12
        End Get
        Set(ByVal Value As Integer)
            i12 = Value
        End Set
    End Property
    'Arbeitszeiten
    Public Property Monatsarbeitszeit() As Boolean
        Get
            ' True switches berechneZeiten to monthly mode (target from ArbeitszeitMonat on day 1,
            ' absence days credited). False selects weekday mode (target per weekday, holidays
            ' checked).
            Return bool1
        End Get
        Set(ByVal Value As Boolean)
            bool1 = Value
        End Set
    End Property

    ''' <summary>
    ''' The seven weekday properties supply the daily target in weekday mode. In monthly mode they
    ''' supply the credit for absence days, halved for UrlaubHalb.
    ''' </summary>
    Public Property ArbeitszeitMontag() As TimeSpan
        Get
            Return t1
        End Get
        Set(ByVal Value As TimeSpan)
            t1 = Value
        End Set
    End Property

    Public Property ArbeitszeitDienstag() As TimeSpan
        Get
            Return t2
        End Get
        Set(ByVal Value As TimeSpan)
            t2 = Value
        End Set
    End Property

    Public Property ArbeitszeitMittwoch() As TimeSpan
        Get
            Return t3
        End Get
        Set(ByVal Value As TimeSpan)
            t3 = Value
        End Set
    End Property

    Public Property ArbeitszeitDonnerstag() As TimeSpan
        Get
            Return t4
        End Get
        Set(ByVal Value As TimeSpan)
            t4 = Value
        End Set
    End Property

    Public Property ArbeitszeitFreitag() As TimeSpan
        Get
            Return t5
        End Get
        Set(ByVal Value As TimeSpan)
            t5 = Value
        End Set
    End Property

    Public Property ArbeitszeitSamstag() As TimeSpan
        Get
            Return t6
        End Get
        Set(ByVal Value As TimeSpan)
            t6 = Value
        End Set
    End Property

    Public Property ArbeitszeitSonntag() As TimeSpan
        Get
            Return t7
        End Get
        Set(ByVal Value As TimeSpan)
            t7 = Value
        End Set
    End Property
    ''' <summary>
    ''' f is the month index 0..12. berechneZeiten books this value as slot 9 of day 1 of month f,
    ''' and only in monthly mode.
    ''' </summary>
    Public Property ArbeitszeitMonat(ByVal f As Integer) As TimeSpan
        Get
            Return sollzeitMonat(f)
        End Get
        Set(ByVal Value As TimeSpan)
            sollzeitMonat(f) = Value
        End Set
    End Property

    ''' <summary>
    ''' Works on the member passed in, not on Me. The callers pass the same object they call it on.
    ''' Months run in business-year order so that the leave, time-account and overtime balances
    ''' accumulate chronologically, and every day of every active month gets its slots 9, 10, 11,
    ''' 12, 15 and 17 rewritten. Reading those slots before calling this returns results from the
    ''' previous run.
    ''' </summary>
    Public Sub berechneZeiten(ByVal mitarbeiter As Class_Mitglieder)

        Dim monat, jahr As Integer
        Dim urlaub As Single

        Dim ende As System.TimeSpan
        Dim ges, gesPause, arbzeit As New TimeSpan
        Dim Restüberzeit, RestMinueszeit As New TimeSpan

        With mitarbeiter
            ' The minutes from RestZeitkonto start the running time account. For example, 90
            ' becomes 1:30, to which each day's difference is added.
            RestMinueszeit = RestMinueszeit.Add(New System.TimeSpan(0, CInt(.RestZeitkonto), 0))
            ' Starting overtime balance in minutes. Slots 13 and 14 of each day move it up and
            ' down.
            Restüberzeit = Restüberzeit.Add(New System.TimeSpan(0, CInt(.RestÜberzeit), 0))
            ' Leave balance in days. It is counted down across all active months in order, so
            ' later months show what is left after the earlier ones.
            urlaub = .urlaubstage + .resturlaub

            For i = 1 To 12  'Monat i
                ' Maps loop position to calendar month. With monatStart 9, i = 1 gives 9, i = 4
                ' gives 12, and i = 5 gives 13 - 12 = 1.
                monat = i + prg.monatStart - 1
                If monat > 12 Then
                    monat = monat - 12
                End If

                jahr = prg.jahr ' Die meisten Monate liegen im ausgewählten Jahr
                ' Months numbered below the start month belong to the next calendar year. With
                ' monatStart 9, month 1 uses prg.jahr + 1. With monatStart 1 the year never
                ' shifts.
                If monat < prg.monatStart Then 'Jan-Dez=Jahr, Sep-Aug ab Sept liegt Monat im Folgejahr
                    jahr += 1
                End If

                If .MonatAktiv(monat) Then

                    ' Always 31 days per month. DateSerial rolls a day past the month's end into
                    ' the next month, so day 31 of a 30-day month is checked against the 1st of
                    ' the following month.
                    For f = 1 To 31
                        'Urlaub pro Tag
                        If .tag(f, monat, 1) = "Urlaub" Then urlaub -= 1
                        ' A half day removes 0.5, so a balance of 30 goes to 29.5.
                        If .tag(f, monat, 1) = "UrlaubHalb" Then urlaub -= 0.5
                        ' Remaining leave days are stored as hours of a TimeSpan, so 27.5 days
                        ' appear as 27:30. Every day gets the value, which makes slot 17 a running
                        ' count.
                        .zeiten(f, monat, 17) = TimeSpan.FromHours(urlaub)

                        'ist es ein Feiertag ??? dann keine Sollzeit abziehen außer, wenn Mitarbeiter an Feiertagen arbeitet
                        Dim feiertag As Boolean = False

                        ' Weekday mode: the target comes from the weekday and holidays are
                        ' checked. Monthly mode is handled in the Else branch below.
                        If .Monatsarbeitszeit = False Then
                            ' Scans holidays 1 to ModInit.feiertag_ende and flags the day when an
                            ' entry has the same date and enable equal to 1.
                            For fei = 1 To ModInit.feiertag_ende
                                If DateSerial(jahr, monat, f) = ModInit.feiertag(fei).datum And ModInit.feiertag(fei).enable = 1 Then
                                    feiertag = True
                                End If
                            Next fei

                            ' A holiday keeps its weekday target only when Arbeitstage(8) is True.
                            ' Otherwise the target is zero.
                            If feiertag = False Or .Arbeitstage(8) = True Then
                                ' With vbSunday as the first day, Weekday returns 1 for Sunday up
                                ' to 7 for Saturday, which is the mapping the cases use.
                                Select Case Weekday(DateSerial(jahr, monat, f), vbSunday)
                                    Case 1
                                        .zeiten(f, monat, 9) = .ArbeitszeitSonntag
                                    Case 2
                                        .zeiten(f, monat, 9) = .ArbeitszeitMontag
                                    Case 3
                                        .zeiten(f, monat, 9) = .ArbeitszeitDienstag
                                    Case 4
                                        .zeiten(f, monat, 9) = .ArbeitszeitMittwoch
                                    Case 5
                                        .zeiten(f, monat, 9) = .ArbeitszeitDonnerstag
                                    Case 6
                                        .zeiten(f, monat, 9) = .ArbeitszeitFreitag
                                    Case 7
                                        .zeiten(f, monat, 9) = .ArbeitszeitSamstag
                                End Select
                            Else
                                'an Feiertagen Sollarbeitszeit auf 0
                                .zeiten(f, monat, 9) = New TimeSpan(0)
                            End If
                        Else
                            ' The whole monthly target lands on day 1 and every other day gets
                            ' zero. Slot 11 then nets to the month's balance over all days.
                            If .Monatsarbeitszeit = True And f = 1 Then
                                .zeiten(f, monat, 9) = .ArbeitszeitMonat(monat)
                            Else
                                .zeiten(f, monat, 9) = New TimeSpan(0)
                            End If
                        End If
                        'Arbeitszeit
                        .zeiten(f, monat, 11) = TimeSpan.Zero  'Tagesarbeitszeit Reset
                        ' ende is reused for each of the four start/end pairs. It is reset here so
                        ' a skipped pair does not carry a value over.
                        ende = TimeSpan.Zero 'Pausenzeit 1 Reset
                        ' Pair 1/2. When the end is later than the start, the plain difference
                        ' counts. When the start is later, the span crosses midnight: start 22:00
                        ' and end 06:00 give 24h - 16h = 8h. Equal values, including both zero,
                        ' add nothing.
                        If .zeiten(f, monat, 2).TotalMinutes > .zeiten(f, monat, 1).TotalMinutes Then
                            ende = .zeiten(f, monat, 2).Subtract(.zeiten(f, monat, 1))
                            ges = ges.Add(ende)
                        Else
                            If .zeiten(f, monat, 1).TotalMinutes > .zeiten(f, monat, 2).TotalMinutes Then
                                ende = New TimeSpan(24, 0, 0)
                                ende = ende.Subtract(.zeiten(f, monat, 1).Subtract(.zeiten(f, monat, 2)))
                                ges = ges.Add(ende)
                            End If
                        End If

                        ' Same rule for pair 3/4, added to the same day total.
                        If .zeiten(f, monat, 4).TotalMinutes > .zeiten(f, monat, 3).TotalMinutes Then
                            ende = .zeiten(f, monat, 4).Subtract(.zeiten(f, monat, 3))
                            ges = ges.Add(ende)
                        Else
                            If .zeiten(f, monat, 3).TotalMinutes > .zeiten(f, monat, 4).TotalMinutes Then
                                ende = New TimeSpan(24, 0, 0)
                                ende = ende.Subtract(.zeiten(f, monat, 3).Subtract(.zeiten(f, monat, 4)))
                                ges = ges.Add(ende)
                            End If
                        End If

                        ' Same rule for pair 5/6.
                        If .zeiten(f, monat, 6).TotalMinutes > .zeiten(f, monat, 5).TotalMinutes Then
                            ende = .zeiten(f, monat, 6).Subtract(.zeiten(f, monat, 5))
                            ges = ges.Add(ende)
                        Else
                            If .zeiten(f, monat, 5).TotalMinutes > .zeiten(f, monat, 6).TotalMinutes Then
                                ende = New TimeSpan(24, 0, 0)
                                ende = ende.Subtract(.zeiten(f, monat, 5).Subtract(.zeiten(f, monat, 6)))
                                ges = ges.Add(ende)
                            End If
                        End If

                        ' Same rule for pair 7/8. Four separate spans per day can be summed this
                        ' way.
                        If .zeiten(f, monat, 8).TotalMinutes > .zeiten(f, monat, 7).TotalMinutes Then
                            ende = .zeiten(f, monat, 8).Subtract(.zeiten(f, monat, 7))
                            ges = ges.Add(ende)
                        Else
                            If .zeiten(f, monat, 7).TotalMinutes > .zeiten(f, monat, 8).TotalMinutes Then
                                ende = New TimeSpan(24, 0, 0)
                                ende = ende.Subtract(.zeiten(f, monat, 7).Subtract(.zeiten(f, monat, 8)))
                                ges = ges.Add(ende)
                            End If
                        End If

                        'Zusätzliche Zeiten hinzufügen
                        ges = ges.Add(.zeiten(f, monat, 19))
                        ' Slot 19 is added and slot 20 subtracted after the recorded spans, so
                        ' both count as manual corrections to the day total.
                        ges = ges.Subtract(.zeiten(f, monat, 20))


                        ' The actual time starts at zero. Recorded times win whenever their net is
                        ' not zero.
                        .zeiten(f, monat, 10) = New TimeSpan(0)
                        If ges.TotalMinutes <> 0 Then
                            .zeiten(f, monat, 10) = ges
                        Else

                            ' Weekday mode with no times: the target is credited as worked, giving
                            ' a difference of zero. A Gleittag gets zero instead, so a Monday
                            ' target of 8h yields a difference of -8h.
                            If .Monatsarbeitszeit = False Then
                                If .tag(f, monat, 1) = "Gleittag" Then
                                    .zeiten(f, monat, 10) = New TimeSpan(0)
                                Else
                                    .zeiten(f, monat, 10) = .zeiten(f, monat, 9)
                                End If


                            Else
                                ' Monthly mode with no times: only the listed absence codes are
                                ' credited. All other days stay at zero actual time.
                                If .Monatsarbeitszeit = True Then
                                    If .tag(f, monat, 1) = "Urlaub" Or .tag(f, monat, 1) = "Dienstreise" _
                                     Or .tag(f, monat, 1) = "Lehrgang" Or .tag(f, monat, 1) = "Krank" _
                                      Or .tag(f, monat, 1) = "Überzeit" Or .tag(f, monat, 1) = "UrlaubHalb" Then

                                        ' feiertag is set only by the weekday-mode scan, so in
                                        ' monthly mode it is False here and the weekday time is
                                        ' always credited.
                                        If feiertag = False Or .Arbeitstage(8) = True Then

                                            Select Case Weekday(DateSerial(jahr, monat, f), vbSunday)
                                                Case 1
                                                    ' A half leave day credits half the weekday time by
                                                    ' integer tick division, for example 7:45 gives
                                                    ' 3:52:30.
                                                    If .tag(f, monat, 1) = "UrlaubHalb" Then .zeiten(f, monat, 10) = New TimeSpan(.ArbeitszeitSonntag.Ticks \ 2) Else .zeiten(f, monat, 10) = .ArbeitszeitSonntag
                                                Case 2
                                                    If .tag(f, monat, 1) = "UrlaubHalb" Then .zeiten(f, monat, 10) = New TimeSpan(.ArbeitszeitMontag.Ticks \ 2) Else .zeiten(f, monat, 10) = .ArbeitszeitMontag
                                                Case 3
                                                    If .tag(f, monat, 1) = "UrlaubHalb" Then .zeiten(f, monat, 10) = New TimeSpan(.ArbeitszeitDienstag.Ticks \ 2) Else .zeiten(f, monat, 10) = .ArbeitszeitDienstag
                                                Case 4
                                                    If .tag(f, monat, 1) = "UrlaubHalb" Then .zeiten(f, monat, 10) = New TimeSpan(.ArbeitszeitMittwoch.Ticks \ 2) Else .zeiten(f, monat, 10) = .ArbeitszeitMittwoch
                                                Case 5
                                                    If .tag(f, monat, 1) = "UrlaubHalb" Then .zeiten(f, monat, 10) = New TimeSpan(.ArbeitszeitDonnerstag.Ticks \ 2) Else .zeiten(f, monat, 10) = .ArbeitszeitDonnerstag
                                                Case 6
                                                    If .tag(f, monat, 1) = "UrlaubHalb" Then .zeiten(f, monat, 10) = New TimeSpan(.ArbeitszeitFreitag.Ticks \ 2) Else .zeiten(f, monat, 10) = .ArbeitszeitFreitag
                                                Case 7
                                                    If .tag(f, monat, 1) = "UrlaubHalb" Then .zeiten(f, monat, 10) = New TimeSpan(.ArbeitszeitSamstag.Ticks \ 2) Else .zeiten(f, monat, 10) = .ArbeitszeitSamstag
                                            End Select
                                        End If
                                    End If
                                End If
                            End If
                        End If

                        ' The difference actual - target is booked when there is actual time, in
                        ' monthly mode, or on a Gleittag. In weekday mode a day with zero target
                        ' and no times books nothing and its slot 11 stays zero.
                        If .zeiten(f, monat, 10).TotalMinutes <> 0 Or .Monatsarbeitszeit = True Or .tag(f, monat, 1) = "Gleittag" Then
                            'nur bei Änderung oder Monatsarbeitszeit oder Gleittag wird gespeichert
                            .zeiten(f, monat, 11) = .zeiten(f, monat, 10).Subtract(.zeiten(f, monat, 9))
                            ' The running time account moves by the day's difference, starting
                            ' from RestZeitkonto.
                            RestMinueszeit = RestMinueszeit.Add(.zeiten(f, monat, 11))
                        Else
                            'Überstunden werden 1x am Ende mit Feiertagen und PE Urlaub vom Vortag ermittelt
                        End If

                        ' Slot 12 holds the account balance at the end of this day. Inactive
                        ' months are not written, so they keep older values.
                        .zeiten(f, monat, 12) = RestMinueszeit

                        arbzeit = arbzeit.Add(ges)
                        gesPause = gesPause.Add(ges)

                        ' ges collects all four spans of one day. Without this reset the next day
                        ' would include this day's hours.
                        ges = TimeSpan.Zero

                        'Überstunden vom Vortag am Feiertag übertragen
                        If .zeiten(f, monat, 13).TotalMinutes > 0 Then
                            ' Slot 13 adds to and slot 14 subtracts from the running overtime
                            ' balance. Only positive values are applied.
                            Restüberzeit = Restüberzeit.Add(.zeiten(f, monat, 13))
                        End If
                        If .zeiten(f, monat, 14).TotalMinutes > 0 Then
                            Restüberzeit = Restüberzeit.Subtract(.zeiten(f, monat, 14))
                        End If
                        ' Slot 15 holds the overtime balance after this day.
                        .zeiten(f, monat, 15) = Restüberzeit

                    Next f
                End If
                gesPause = TimeSpan.Zero

            Next i
        End With
    End Sub

    ''' <summary>
    ''' Totals for every member in malist, so createMalist must run first. When ma is empty nothing
    ''' happens and statistik keeps the previous run's values. Any exception is logged and
    ''' swallowed, which can leave statistik partly filled.
    ''' </summary>
    Public Sub berechneStatistik()

        Try
            'maximale Tagespunkte = Sonderzeichenzusatzwert + teampunktwert des Tages
            'Übertragungsvariate mit "-1" einberechnet
            'urlaub = tagespunkte + Sonderzeichenzusatzwert


            'monatssummengeneric
            If ma.Count > 0 Then


                ' Clears all 14 × 51 cells before summing. Without this, repeated runs would keep
                ' adding onto the shared table.
                For j = 0 To 50
                    For i = 0 To 13
                        statistik(i, j) = 0
                    Next
                Next

                ' Each member's berechneZeiten runs first, so slots 11, 13 and 14 read below are
                ' current.
                For Each mitarbeiter In malist

                    With mitarbeiter
                        'Zeitberechnungen aller Monate
                        .berechneZeiten(mitarbeiter)


                        ' Day is the outer loop and month the inner one. Only active months are
                        ' counted, matching what berechneZeiten fills.
                        For f = 1 To 31
                            For mo = 1 To 12

                                If .MonatAktiv(mo) Then
                                    ' Day codes that no case matches add nothing to the counts,
                                    ' but their time slots are still summed below.
                                    Select Case .tag(f, mo, 1)

                                        Case "Urlaub"
                                            ' Leave adds to column 1 in the month row and in row
                                            ' 13. Val turns the matching day entry of the
                                            ' punkteWert table into points for column 29 and gives
                                            ' 0 when the entry does not start with a number.
                                            statistik(13, 1) += 1

                                            statistik(mo, 1) += 1
                                            statistik(mo, 29) += Val(punkteWert(mitarbeiter.punktebewertung).tag(f, mo, 1))
                                            statistik(13, 29) += Val(punkteWert(mitarbeiter.punktebewertung).tag(f, mo, 1))

                                            Dim urlaub As Integer = statistik(mo, 29)
                                            ' Leave days are taken off cell (0,0) here. The
                                            ' entitlement is added after the loop, so 30 + 2 days
                                            ' less 5 full and 1 half day ends at 26.5.
                                            statistik(0, 0) -= 1

                                        Case "UrlaubHalb"
                                            ' Half days count as 0.5 in column 1 and in cell
                                            ' (0,0), but earn the full point value of the day.
                                            statistik(13, 1) += 0.5

                                            statistik(mo, 1) += 0.5
                                            statistik(mo, 29) += Val(punkteWert(mitarbeiter.punktebewertung).tag(f, mo, 1))
                                            statistik(13, 29) += Val(punkteWert(mitarbeiter.punktebewertung).tag(f, mo, 1))
                                            statistik(0, 0) -= 0.5
                                        Case "Krank"
                                            statistik(13, 2) += 1
                                            statistik(mo, 2) += 1
                                        Case "Dienstreise"
                                            statistik(13, 3) += 1
                                            statistik(mo, 3) += 1
                                        Case "Lehrgang"
                                            statistik(13, 4) += 1
                                            statistik(mo, 4) += 1
                                        Case "Überzeit"
                                            statistik(13, 5) += 1
                                            statistik(mo, 5) += 1
                                            ' Überzeit and Gleittag also earn the day's point
                                            ' value. The other codes only count days.
                                            statistik(mo, 29) += Val(punkteWert(mitarbeiter.punktebewertung).tag(f, mo, 1))
                                            statistik(13, 29) += Val(punkteWert(mitarbeiter.punktebewertung).tag(f, mo, 1))
                                        Case "Gleittag"
                                            statistik(13, 6) += 1
                                            statistik(mo, 6) += 1
                                            statistik(mo, 29) += Val(punkteWert(mitarbeiter.punktebewertung).tag(f, mo, 1))
                                            statistik(13, 29) += Val(punkteWert(mitarbeiter.punktebewertung).tag(f, mo, 1))
                                        ' Schicht1 to Schicht10 go to columns 7 to 16 in order.
                                        Case "Schicht1"
                                            statistik(13, 7) += 1
                                            statistik(mo, 7) += 1
                                        Case "Schicht2"
                                            statistik(13, 8) += 1
                                            statistik(mo, 8) += 1
                                        Case "Schicht3"
                                            statistik(13, 9) += 1
                                            statistik(mo, 9) += 1
                                        Case "Schicht4"
                                            statistik(13, 10) += 1
                                            statistik(mo, 10) += 1
                                        Case "Schicht5"
                                            statistik(13, 11) += 1
                                            statistik(mo, 11) += 1
                                        Case "Schicht6"
                                            statistik(13, 12) += 1
                                            statistik(mo, 12) += 1
                                        Case "Schicht7"
                                            statistik(13, 13) += 1
                                            statistik(mo, 13) += 1
                                        Case "Schicht8"
                                            statistik(13, 14) += 1
                                            statistik(mo, 14) += 1
                                        Case "Schicht9"
                                            statistik(13, 15) += 1
                                            statistik(mo, 15) += 1
                                        Case "Schicht10"
                                            statistik(13, 16) += 1
                                            statistik(mo, 16) += 1
                                        ' Sonstiges1 to Sonstiges9 go to columns 17 to 25 in
                                        ' order.
                                        Case "Sonstiges1"
                                            statistik(13, 17) += 1
                                            statistik(mo, 17) += 1
                                        Case "Sonstiges2"
                                            statistik(13, 18) += 1
                                            statistik(mo, 18) += 1
                                        Case "Sonstiges3"
                                            statistik(13, 19) += 1
                                            statistik(mo, 19) += 1
                                        Case "Sonstiges4"
                                            statistik(13, 20) += 1
                                            statistik(mo, 20) += 1
                                        Case "Sonstiges5"
                                            statistik(13, 21) += 1
                                            statistik(mo, 21) += 1
                                        Case "Sonstiges6"
                                            statistik(13, 22) += 1
                                            statistik(mo, 22) += 1
                                        Case "Sonstiges7"
                                            statistik(13, 23) += 1
                                            statistik(mo, 23) += 1
                                        Case "Sonstiges8"
                                            statistik(13, 24) += 1
                                            statistik(mo, 24) += 1
                                        Case "Sonstiges9"
                                            statistik(13, 25) += 1
                                            statistik(mo, 25) += 1
                                        ' Sonstiges10 to Sonstiges40 all add to the single column
                                        ' 26.
                                        Case "Sonstiges10"
                                            statistik(13, 26) += 1
                                            statistik(mo, 26) += 1
                                        Case "Sonstiges11"
                                            statistik(13, 26) += 1
                                            statistik(mo, 26) += 1
                                        Case "Sonstiges12"
                                            statistik(13, 26) += 1
                                            statistik(mo, 26) += 1
                                        Case "Sonstiges13"
                                            statistik(13, 26) += 1
                                            statistik(mo, 26) += 1
                                        Case "Sonstiges14"
                                            statistik(13, 26) += 1
                                            statistik(mo, 26) += 1
                                        Case "Sonstiges15"
                                            statistik(13, 26) += 1
                                            statistik(mo, 26) += 1
                                        Case "Sonstiges16"
                                            statistik(13, 26) += 1
                                            statistik(mo, 26) += 1
                                        Case "Sonstiges17"
                                            statistik(13, 26) += 1
                                            statistik(mo, 26) += 1
                                        Case "Sonstiges18"
                                            statistik(13, 26) += 1
                                            statistik(mo, 26) += 1
                                        Case "Sonstiges19"
                                            statistik(13, 26) += 1
                                            statistik(mo, 26) += 1
                                        Case "Sonstiges20"
                                            statistik(13, 26) += 1
                                            statistik(mo, 26) += 1
                                        Case "Sonstiges21"
                                            statistik(13, 26) += 1
                                            statistik(mo, 26) += 1
                                        Case "Sonstiges22"

                                            statistik(13, 26) += 1
                                            statistik(mo, 26) += 1
                                        Case "Sonstiges23"
                                            statistik(13, 26) += 1
                                            statistik(mo, 26) += 1
                                        Case "Sonstiges24"
                                            statistik(13, 26) += 1
                                            statistik(mo, 26) += 1
                                        Case "Sonstiges25"
                                            statistik(13, 26) += 1
                                            statistik(mo, 26) += 1
                                        Case "Sonstiges26"
                                            statistik(13, 26) += 1
                                            statistik(mo, 26) += 1
                                        Case "Sonstiges27"
                                            statistik(13, 26) += 1
                                            statistik(mo, 26) += 1
                                        Case "Sonstiges28"
                                            statistik(13, 26) += 1
                                            statistik(mo, 26) += 1
                                        Case "Sonstiges29"
                                            statistik(13, 26) += 1
                                            statistik(mo, 26) += 1
                                        Case "Sonstiges30"
                                            statistik(13, 26) += 1
                                            statistik(mo, 26) += 1
                                        Case "Sonstiges31"
                                            statistik(13, 26) += 1
                                            statistik(mo, 26) += 1
                                        Case "Sonstiges32"
                                            statistik(13, 26) += 1
                                            statistik(mo, 26) += 1
                                        Case "Sonstiges33"
                                            statistik(13, 26) += 1
                                            statistik(mo, 26) += 1
                                        Case "Sonstiges34"
                                            statistik(13, 26) += 1
                                            statistik(mo, 26) += 1
                                        Case "Sonstiges35"
                                            statistik(13, 26) += 1
                                            statistik(mo, 26) += 1
                                        Case "Sonstiges36"
                                            statistik(13, 26) += 1
                                            statistik(mo, 26) += 1
                                        Case "Sonstiges37"
                                            statistik(13, 26) += 1
                                            statistik(mo, 26) += 1
                                        Case "Sonstiges38"
                                            statistik(13, 26) += 1
                                            statistik(mo, 26) += 1
                                        Case "Sonstiges39"
                                            statistik(13, 26) += 1
                                            statistik(mo, 26) += 1
                                        Case "Sonstiges40"
                                            statistik(13, 26) += 1
                                            statistik(mo, 26) += 1

                                    End Select

                                    ' Column 27 sums each day's difference (slot 11) in minutes,
                                    ' per month and for the year.
                                    statistik(mo, 27) += .zeiten(f, mo, 11).TotalMinutes
                                    statistik(13, 27) += .zeiten(f, mo, 11).TotalMinutes

                                    'früheren Überzeitstand übernehmen
                                    statistik(mo, 28) += .zeiten(f, mo, 13).TotalMinutes
                                    ' Column 28 nets overtime carried in (slot 13) against
                                    ' overtime taken out (slot 14), in minutes.
                                    statistik(13, 28) += .zeiten(f, mo, 13).TotalMinutes

                                    statistik(mo, 28) -= .zeiten(f, mo, 14).TotalMinutes
                                    statistik(13, 28) -= .zeiten(f, mo, 14).TotalMinutes

                                End If
                            Next
                            Dim zeitkonto As Integer = statistik(13, 27)
                        Next f
                        ' Row 0 collects per-member baselines. (0,1) is total entitlement, and
                        ' (0,0) becomes remaining leave once the days taken above are subtracted.
                        statistik(0, 1) += .urlaubstage
                        statistik(0, 1) += .resturlaub
                        statistik(0, 0) += .urlaubstage
                        statistik(0, 0) += .resturlaub
                        ' The year total in (13,27) includes each member's starting balance, and
                        ' (0,27) keeps the starting balances alone. Both are in minutes, matching
                        ' TotalMinutes.
                        statistik(13, 27) += .RestZeitkonto
                        statistik(0, 27) += .RestZeitkonto

                        ' Same split for overtime: year total plus starting balance, and starting
                        ' balance alone.
                        statistik(13, 28) += .RestÜberzeit
                        statistik(0, 28) += .RestÜberzeit

                        ' Points are the summed day points plus each member's base punkte.
                        statistik(13, 29) += .punkte
                        statistik(0, 29) += .punkte

                    End With
                Next

            End If
        Catch ex As Exception
            ' Errors are only logged with this prefix, and the caller is not told that the totals
            ' may be incomplete.
            sf.fehlerLog("Statistik berechnen " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Single-member form: clears statistik unconditionally and fills it from one member. Unlike
    ''' the list form, it counts all twelve months whether active or not.
    ''' </summary>
    Public Sub berechneStatistik(ByVal mitarbeiter As Class_Mitglieder)
        'maximale Tagespunkte = Sonderzeichenzusatzwert + teampunktwert des Tages
        'Übertragungsvariate mit "-1" einberechnet
        'urlaub = tagespunkte + Sonderzeichenzusatzwert

        Try
            'monatssummengeneric
            For j = 0 To 50
                For i = 0 To 13
                    statistik(i, j) = 0
                Next
            Next


            ' Recalculates this member's derived slots before summing them.
            With mitarbeiter
                'Zeitberechnungen aller Monate
                .berechneZeiten(mitarbeiter)
                ' Same column layout as the list form: codes to columns 1..26, points to 29, time
                ' difference to 27 and overtime to 28.
                For f = 1 To 31
                    For mo = 1 To 12

                        Select Case .tag(f, mo, 1)

                            Case "Urlaub"
                                statistik(13, 1) += 1

                                statistik(mo, 1) += 1
                                statistik(mo, 29) += Val(punkteWert(mitarbeiter.punktebewertung).tag(f, mo, 1))
                                statistik(13, 29) += Val(punkteWert(mitarbeiter.punktebewertung).tag(f, mo, 1))

                                Dim urlaub As Integer = statistik(mo, 29)
                                statistik(0, 0) -= 1

                            Case "UrlaubHalb"
                                statistik(13, 1) += 0.5

                                statistik(mo, 1) += 0.5
                                statistik(mo, 29) += Val(punkteWert(mitarbeiter.punktebewertung).tag(f, mo, 1))
                                statistik(13, 29) += Val(punkteWert(mitarbeiter.punktebewertung).tag(f, mo, 1))
                                statistik(0, 0) -= 0.5
                            Case "Krank"
                                statistik(13, 2) += 1
                                statistik(mo, 2) += 1
                            Case "Dienstreise"
                                statistik(13, 3) += 1
                                statistik(mo, 3) += 1
                            Case "Lehrgang"
                                statistik(13, 4) += 1
                                statistik(mo, 4) += 1
                            Case "Überzeit"
                                statistik(13, 5) += 1
                                statistik(mo, 5) += 1
                                statistik(mo, 29) += Val(punkteWert(mitarbeiter.punktebewertung).tag(f, mo, 1))
                                statistik(13, 29) += Val(punkteWert(mitarbeiter.punktebewertung).tag(f, mo, 1))
                            Case "Gleittag"
                                statistik(13, 6) += 1
                                statistik(mo, 6) += 1
                                statistik(mo, 29) += Val(punkteWert(mitarbeiter.punktebewertung).tag(f, mo, 1))
                                statistik(13, 29) += Val(punkteWert(mitarbeiter.punktebewertung).tag(f, mo, 1))
                            Case "Schicht1"
                                statistik(13, 7) += 1
                                statistik(mo, 7) += 1
                            Case "Schicht2"
                                statistik(13, 8) += 1
                                statistik(mo, 8) += 1
                            Case "Schicht3"
                                statistik(13, 9) += 1
                                statistik(mo, 9) += 1
                            Case "Schicht4"
                                statistik(13, 10) += 1
                                statistik(mo, 10) += 1
                            Case "Schicht5"
                                statistik(13, 11) += 1
                                statistik(mo, 11) += 1
                            Case "Schicht6"
                                statistik(13, 12) += 1
                                statistik(mo, 12) += 1
                            Case "Schicht7"
                                statistik(13, 13) += 1
                                statistik(mo, 13) += 1
                            Case "Schicht8"
                                statistik(13, 14) += 1
                                statistik(mo, 14) += 1
                            Case "Schicht9"
                                statistik(13, 15) += 1
                                statistik(mo, 15) += 1
                            Case "Schicht10"
                                statistik(13, 16) += 1
                                statistik(mo, 16) += 1
                            Case "Sonstiges1"
                                statistik(13, 17) += 1
                                statistik(mo, 17) += 1
                            Case "Sonstiges2"
                                statistik(13, 18) += 1
                                statistik(mo, 18) += 1
                            Case "Sonstiges3"
                                statistik(13, 19) += 1
                                statistik(mo, 19) += 1
                            Case "Sonstiges4"
                                statistik(13, 20) += 1
                                statistik(mo, 20) += 1
                            Case "Sonstiges5"
                                statistik(13, 21) += 1
                                statistik(mo, 21) += 1
                            Case "Sonstiges6"
                                statistik(13, 22) += 1
                                statistik(mo, 22) += 1
                            Case "Sonstiges7"
                                statistik(13, 23) += 1
                                statistik(mo, 23) += 1
                            Case "Sonstiges8"
                                statistik(13, 24) += 1
                                statistik(mo, 24) += 1
                            Case "Sonstiges9"
                                statistik(13, 25) += 1
                                statistik(mo, 25) += 1
                            Case "Sonstiges10"
                                statistik(13, 26) += 1
                                statistik(mo, 26) += 1
                            Case "Sonstiges11"
                                statistik(13, 26) += 1
                                statistik(mo, 26) += 1
                            Case "Sonstiges12"
                                statistik(13, 26) += 1
                                statistik(mo, 26) += 1
                            Case "Sonstiges13"
                                statistik(13, 26) += 1
                                statistik(mo, 26) += 1
                            Case "Sonstiges14"
                                statistik(13, 26) += 1
                                statistik(mo, 26) += 1
                            Case "Sonstiges15"
                                statistik(13, 26) += 1
                                statistik(mo, 26) += 1
                            Case "Sonstiges16"
                                statistik(13, 26) += 1
                                statistik(mo, 26) += 1
                            Case "Sonstiges17"
                                statistik(13, 26) += 1
                                statistik(mo, 26) += 1
                            Case "Sonstiges18"
                                statistik(13, 26) += 1
                                statistik(mo, 26) += 1
                            Case "Sonstiges19"
                                statistik(13, 26) += 1
                                statistik(mo, 26) += 1
                            Case "Sonstiges20"
                                statistik(13, 26) += 1
                                statistik(mo, 26) += 1
                            Case "Sonstiges21"
                                statistik(13, 26) += 1
                                statistik(mo, 26) += 1
                            Case "Sonstiges22"
                                statistik(13, 26) += 1
                                statistik(mo, 26) += 1
                            Case "Sonstiges23"
                                statistik(13, 26) += 1
                                statistik(mo, 26) += 1
                            Case "Sonstiges24"
                                statistik(13, 26) += 1
                                statistik(mo, 26) += 1
                            Case "Sonstiges25"
                                statistik(13, 26) += 1
                                statistik(mo, 26) += 1
                            Case "Sonstiges26"
                                statistik(13, 26) += 1
                                statistik(mo, 26) += 1
                            Case "Sonstiges27"
                                statistik(13, 26) += 1
                                statistik(mo, 26) += 1
                            Case "Sonstiges28"
                                statistik(13, 26) += 1
                                statistik(mo, 26) += 1
                            Case "Sonstiges29"
                                statistik(13, 26) += 1
                                statistik(mo, 26) += 1
                            Case "Sonstiges30"
                                statistik(13, 26) += 1
                                statistik(mo, 26) += 1
                            Case "Sonstiges31"
                                statistik(13, 26) += 1
                                statistik(mo, 26) += 1
                            Case "Sonstiges32"
                                statistik(13, 26) += 1
                                statistik(mo, 26) += 1
                            Case "Sonstiges33"
                                statistik(13, 26) += 1
                                statistik(mo, 26) += 1
                            Case "Sonstiges34"
                                statistik(13, 26) += 1
                                statistik(mo, 26) += 1
                            Case "Sonstiges35"
                                statistik(13, 26) += 1
                                statistik(mo, 26) += 1
                            Case "Sonstiges36"
                                statistik(13, 26) += 1
                                statistik(mo, 26) += 1
                            Case "Sonstiges37"
                                statistik(13, 26) += 1
                                statistik(mo, 26) += 1
                            Case "Sonstiges38"
                                statistik(13, 26) += 1
                                statistik(mo, 26) += 1
                            Case "Sonstiges39"
                                statistik(13, 26) += 1
                                statistik(mo, 26) += 1
                            Case "Sonstiges40"
                                statistik(13, 26) += 1
                                statistik(mo, 26) += 1

                        End Select

                        ' Time difference, overtime carried in and overtime taken out are summed
                        ' for every month, including inactive ones.
                        statistik(mo, 27) += .zeiten(f, mo, 11).TotalMinutes
                        statistik(13, 27) += .zeiten(f, mo, 11).TotalMinutes

                        statistik(mo, 28) += .zeiten(f, mo, 13).TotalMinutes
                        statistik(13, 28) += .zeiten(f, mo, 13).TotalMinutes

                        statistik(mo, 28) -= .zeiten(f, mo, 14).TotalMinutes
                        statistik(13, 28) -= .zeiten(f, mo, 14).TotalMinutes
                    Next
                Next f
                ' The baselines in row 0 and the starting balances in row 13 are added as in the
                ' list form.
                statistik(0, 1) += .urlaubstage
                statistik(0, 1) += .resturlaub
                statistik(0, 0) += .urlaubstage
                statistik(0, 0) += .resturlaub
                statistik(13, 27) += .RestZeitkonto
                statistik(0, 27) += .RestZeitkonto

                statistik(13, 28) += .RestÜberzeit
                statistik(0, 28) += .RestÜberzeit

                statistik(13, 29) += .punkte
                statistik(0, 29) += .punkte

            End With
        Catch ex As Exception
            ' Logged with its own prefix so it can be told apart from the list form's errors.
            sf.fehlerLog("Statistik 2 berechnen " & ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Creates a blank member, fills its defaults and stores it in ma under its full name, the key
    ''' that createMalist looks up.
    ''' </summary>
    Public Shared Sub AddMitarbeiter(ByVal name As String)
        Dim mitarbeiter As New Class_Mitglieder
        mitarbeiter.name = name
        ' The short name is the first two characters; Left returns the whole name when it is
        ' shorter, so "Abc" gives "Ab".
        mitarbeiter.NameKurz = Left(name, 2)


        ' Resets day codes 1..3 and time slots 1..20 for days 1..31 and months 1..12. Index 0 of
        ' each dimension keeps its default.
        For i = 1 To 31
            For j = 1 To 12
                mitarbeiter.tag(i, j, 1) = ""
                mitarbeiter.tag(i, j, 2) = ""
                mitarbeiter.tag(i, j, 3) = ""
                For k = 1 To 20
                    mitarbeiter.zeiten(i, j, k) = TimeSpan.Zero
                Next
            Next
        Next

        ' Monday to Friday count as working days and Saturday and Sunday do not. Index 8 stays
        ' False, so holidays get a zero target.
        For k = 1 To 5
            mitarbeiter.Arbeitstage(k) = True
        Next
        mitarbeiter.Arbeitstage(6) = False
        mitarbeiter.Arbeitstage(7) = False

        mitarbeiter.Bemerkung = ""
        mitarbeiter.Geburtstag = #1/1/2020#
        mitarbeiter.RestÜberzeit = 0
        mitarbeiter.Stunden = 0
        mitarbeiter.Tagesarbeitsminuten = 0
        ' Selects point table 1 for the statistics.
        mitarbeiter.punktebewertung = 1

        'Neuen Mitarbeiter hinzufügen
        ma.Add(mitarbeiter.name, mitarbeiter)
    End Sub
    ''' <summary>
    ''' Fills malist for the statistics and views. When AnzeigeMitarbeiter is True, it holds just
    ''' maSel. When it is False, it holds every name of teamSel.Mitarbeiter found in ma, in the
    ''' team's order. When neither condition holds, malist stays empty.
    ''' </summary>
    Public Shared Sub createMalist()
        malist.Clear()

        If My.Settings.AnzeigeMitarbeiter = True And ma.Count > 0 And IsNothing(maSel) = False Then
            malist.Add(maSel)
        ElseIf My.Settings.AnzeigeMitarbeiter = False And IsNothing(teamSel) = False Then

            For Each Str As String In teamSel.Mitarbeiter
                ' Team names with no entry in ma are skipped without notice.
                If ma.ContainsKey(Str) Then
                    malist.Add(ma(Str))
                End If
            Next
        End If
    End Sub


    ''' <summary>
    ''' Same as createMalist, but team members are kept only when month Monat is active for them.
    ''' The single-member branch adds maSel whatever its months.
    ''' </summary>
    Public Shared Sub createMalist(ByVal Monat As Integer)
        malist.Clear()

        If My.Settings.AnzeigeMitarbeiter = True And ma.Count > 0 And IsNothing(maSel) = False Then
            malist.Add(maSel)
        ElseIf My.Settings.AnzeigeMitarbeiter = False And IsNothing(teamSel) = False Then

            For Each Str As String In teamSel.Mitarbeiter
                If ma.ContainsKey(Str) Then
                    If ma(Str).MonatAktiv(Monat) = True Then
                        malist.Add(ma(Str))
                    End If
                End If
            Next
        End If
    End Sub


End Class
