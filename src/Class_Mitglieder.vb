''' <summary>
''' Keeps one employee's planning year, with a day-by-month grid of entry strings, a grid of time
''' slots, weekday and monthly target times, active months and carried-over balances, and turns them
''' into a running time account, an overtime balance and remaining leave. berechneZeiten walks
''' twelve months starting at ModInit.prg.monatStart and writes its results back into the time grid,
''' carrying the balances from day to day. Both berechneStatistik overloads run berechneZeiten first
''' and then add the day entries and the computed slots into the shared statistik table.
''' AddMitarbeiter creates a blank employee and registers it in ModInit.ma under its name.
''' createMalist chooses which of those employees go into ModInit.malist, the list the team
''' statistics walks.
''' </summary>
Public Class Class_Mitglieder
#Region "Deklaration"
    Private i1 As Single 'kalender 1 oder 0
    Private i2 As Single 'punkte
    Private i3 As Single 'urlaubstage
    Private i4 As Single 'schicht 0/1
    Private i5 As Single 'punktebewertung
    Private i6 As Single 'restanspruch alter Urlaubstage zum Jahresanfang
    Private i7 As Single 'Wochenstunden
    Private i8 As Single 'Tagesarbeit minuten
    ''' <summary>
    ''' Read by berechneZeiten as whole minutes to seed the overtime balance, and added unchanged to
    ''' the year row and row 0 of the overtime column in statistik.
    ''' </summary>
    Private i9 As Single 'Restüberzeit
    Private i10 As Single 'Gesamtminuten an Arbeitszeit
    ''' <summary>
    ''' Minutes carried into the year: berechneZeiten seeds the running account with it, and both
    ''' statistics overloads add it to statistik column 27, so the year total ends at this seed plus
    ''' all daily differences.
    ''' </summary>
    Private i11 As Single 'RestZeitkonto
    Private i12 As Integer 'ID Mitarbeiter

    Private s1 As String 'Name
    Private s2 As String
    Private s3 As String 'Kurzname
    Private s4 As String 'Team nicht in Benutzung
    Private s5 As String 'Bemerkung wird nicht gedruckt
    Private s6 As String 'namekurz
    Private s7 As String 'Mailadresse des Mitarbeiters

    ''' <summary>
    ''' When True, berechneZeiten books the whole monthly target from sollzeitMonat on day 1 and
    ''' ignores weekday targets and holidays; when False, each day gets the target for its weekday.
    ''' </summary>
    Private bool1 As Boolean 'Monatsarbeitszeiten

    Private t1 As TimeSpan 'Aktuelle Arbeitszeit Montag
    Private t2 As TimeSpan 'Aktuelle Arbeitszeit Dienstag
    Private t3 As TimeSpan 'Aktuelle Arbeitszeit Mittwoch
    Private t4 As TimeSpan 'Aktuelle Arbeitszeit Donnerstag
    Private t5 As TimeSpan 'Aktuelle Arbeitszeit Freitag
    Private t6 As TimeSpan 'Aktuelle Arbeitszeit Samstag
    Private t7 As TimeSpan 'Aktuelle Arbeitszeit Sonntag
    Private t8 As TimeSpan 'Aktuelle Arbeitszeit in einem Monst

    Private dat1 As Date

    Private Shared share1 As String
    Private Shared share2 As Integer

    'Felder enthalten tag/Monat
    Private feld(31, 12, 3) As String '0 = Kommentarfeld  1=Schicht  3= unzugewiesen reserve
    ''' <summary>
    ''' Slot use as berechneZeiten shows it: 1–8 are four start/end pairs (1/2, 3/4, 5/6, 7/8). Slot
    ''' 19 is added to the day's worked time and 20 subtracted from it, 13 adds to overtime and 14
    ''' removes from it. The method itself writes 9 target, 10 actual, 11 actual minus target, 12
    ''' running account, 15 overtime balance and 17 remaining leave days stored as hours.
    ''' </summary>
    Private feldZeit(31, 12, 20) As TimeSpan '1=considerbeginn ,2=considerende, 

    Private feldTeam(50) As String 'Beinhaltet die Teams in der der Mitarbeiter angehört, 0 ist Teamname\
    ''' <summary>
    ''' berechneZeiten reads only index 8: when True, holidays get their normal weekday target
    ''' instead of zero. AddMitarbeiter sets 1–5 True and 6–7 False.
    ''' </summary>
    Private feldtage(8) As Boolean '1-5 Arbeitstage(Mo-Fr)True/False , 6-7 Wochenende, 8-Feiertag true/false accountieren

    ''' <summary>
    ''' New sets months 1–12 True. A False month is skipped by berechneZeiten and by the team
    ''' statistics, and createMalist(Monat) leaves the employee out of team lists for that month.
    ''' </summary>
    Private feldaktiv(12) As Boolean 'Sind Monate als aktiv deklariert  oder müssen sie raus, z.B. MA ist erst später dabei
    ''' <summary>
    ''' Indexed by calendar month 1–12 and read only when Monatsarbeitszeit is True; in that case
    ''' the whole value becomes the target of day 1.
    ''' </summary>
    Private sollzeitMonat(12) As TimeSpan 'Anzahl der Sollzeit für Monat

    Public Shared druckQueue As New Queue(Of String)
    ''' <summary>
    ''' Shared by all instances, so each berechneStatistik call overwrites it for every employee.
    ''' Rows 0 to 13 and columns 0 to 100; both overloads fill them in the same column layout.
    ''' </summary>
    Public Shared statistik(13, 100) As Single    '0= MA, 1-12 Monate, 13 = Gesamt
#End Region
#Region "init"
    ''' <summary>
    ''' Only marks months active and blanks the mail address; the day grids keep Nothing strings and
    ''' zero spans until AddMitarbeiter or a caller fills them.
    ''' </summary>
    Public Sub New()
        For ixx = 1 To 12
            MonatAktiv(ixx) = True  'einstellen das erst mal alles aktiv ist
        Next
        Mail = ""
    End Sub

#End Region
#Region "Public Property"
    ''' <summary>
    ''' Team in dem der MA angehört
    ''' </summary>
    ''' <param name="i">Nummer 1-50</param>
    Default Public Property teams(ByVal i As Integer) As String
        Get
            Return feldTeam(i)
        End Get
        Set(ByVal value As String)
            feldTeam(i) = value
        End Set
    End Property

    ''' <summary>
    ''' Mitarbeitername
    ''' </summary>
    Public Property name() As String
        Get
            Return s1
        End Get
        Set(ByVal value As String)
            s1 = value
        End Set
    End Property

    ''' <summary>
    ''' Mitarbeiter Geburtstag
    ''' </summary>
    Public Property Geburtstag() As Date
        Get
            Return dat1
        End Get
        Set(ByVal value As Date)
            dat1 = value
        End Set
    End Property

    Public Property Bemerkung() As String
        Get
            Return s5
        End Get
        Set(ByVal value As String)
            s5 = value
        End Set
    End Property

    ''' <summary>
    ''' Mitarbeiter Email
    ''' </summary>
    Public Property Mail() As String
        Get
            Return s7
        End Get
        Set(ByVal value As String)
            s7 = value
        End Set
    End Property

    Public Property NameKurz() As String
        Get
            Return s6
        End Get
        Set(ByVal value As String)
            s6 = value
        End Set
    End Property

    ''' <summary>
    ''' Daten zu den einzelnen Mitarbeitern,Tage 1-31 mon 1-12 f3 1-Kommentar Arbeitszeiten, 2- Schicht(1-M,2-F,0-kommentar),3=Anzahl unzugewiesen
    ''' </summary>
    ''' <param name="tt">1-31 Tage</param>
    ''' <param name="mm">1-12 Monate</param>
    ''' <param name="f3">1 Kommentarfeld, 2 Schicht (M,F), 3 unupgewiesene Schichten</param>
    Public Property tag(ByVal tt As Integer, ByVal mm As Integer, Optional ByVal f3 As Integer = 1) As String
        Get
            Return feld(tt, mm, f3)
        End Get
        Set(ByVal value As String)
            feld(tt, mm, f3) = value
        End Set
    End Property


    ''' <summary>
    ''' Arbeitsezeiten von bis
    ''' </summary>
    Public Property zeiten(ByVal tt As Integer, ByVal mm As Integer, ByVal f As Integer) As TimeSpan
        Get
            Return feldZeit(tt, mm, f)
        End Get
        Set(ByVal value As TimeSpan)
            feldZeit(tt, mm, f) = value
        End Set
    End Property

    ''' <summary>
    ''' array True/False  1= Mo, 6= Sa, 7= So, 8= Feiertag
    ''' </summary>
    Public Property Arbeitstage(ByVal f4 As Integer) As Boolean
        Get
            Return feldtage(f4)
        End Get
        Set(ByVal value As Boolean)
            feldtage(f4) = value
        End Set
    End Property

    ''' <summary>
    ''' Welche Monate auch wirklich bearbeitet/beachtet werden sollen
    ''' </summary>
    Public Property MonatAktiv(ByVal f5 As Integer) As Boolean
        Get
            Return feldaktiv(f5)
        End Get
        Set(ByVal value As Boolean)
            feldaktiv(f5) = value
        End Set
    End Property

    ''' <summary>
    ''' Für Kalender
    ''' </summary>
    Public Property kalender() As Single
        Get
            Return i1
        End Get
        Set(ByVal value As Single)
            i1 = value
        End Set
    End Property

    ''' <summary>
    ''' punktwert eines MA
    ''' </summary>
    Public Property punkte() As Single
        Get
            Return i2
        End Get
        Set(ByVal value As Single)
            i2 = value
        End Set
    End Property

    ''' <summary>
    ''' Urlaubstage laut vertrag
    ''' </summary>
    Public Property urlaubstage() As Single
        Get
            Return i3
        End Get
        Set(ByVal value As Single)
            i3 = value
        End Set
    End Property

    Public Property schicht() As Single
        Get
            Return i4
        End Get
        Set(ByVal value As Single)
            i4 = value
        End Set
    End Property

    ''' <summary>
    ''' Punktebewertung
    ''' </summary>
    Public Property punktebewertung() As Single
        Get
            Return i5
        End Get
        Set(ByVal value As Single)
            i5 = value
        End Set
    End Property

    ''' <summary>
    ''' Resturlaub aus dem Vorjahr
    ''' </summary>
    Public Property resturlaub() As Single
        Get
            Return i6
        End Get
        Set(ByVal value As Single)
            i6 = value
        End Set
    End Property

    ''' <summary>
    ''' Stunden
    ''' </summary>
    Public Property Stunden() As Single
        Get
            Return i7
        End Get
        Set(ByVal value As Single)
            i7 = value
        End Set
    End Property

    ''' <summary>
    ''' Minuten pro Tag aufs handling vereinfachen.
    ''' </summary>
    Public Property Tagesarbeitsminuten() As Single
        Get
            Return i8
        End Get
        Set(ByVal value As Single)
            i8 = value
        End Set
    End Property

    Public Property RestÜberzeit() As Single
        Get
            Return i9
        End Get
        Set(ByVal value As Single)
            i9 = value
        End Set
    End Property

    Public Property Zeit() As Single
        Get
            Return i10
        End Get
        Set(ByVal value As Single)
            i10 = value
        End Set
    End Property
    Public Property RestZeitkonto() As Single
        Get
            Return i11
        End Get
        Set(ByVal value As Single)
            i11 = value
        End Set
    End Property
    Public Property Id() As Integer
        Get
            Return i12
        End Get
        Set(ByVal value As Integer)
            i12 = value
        End Set
    End Property

    Public Property Monatsarbeitszeit() As Boolean
        Get
            Return bool1
        End Get
        Set(ByVal value As Boolean)
            bool1 = value
        End Set
    End Property
    ''' <summary>
    ''' Weekday targets feed slot 9 in weekday mode. In monthly mode they are the credit for an
    ''' absence day, and for "UrlaubHalb" half the ticks are credited.
    ''' </summary>
    Public Property ArbeitszeitMontag() As TimeSpan
        Get
            Return t1
        End Get
        Set(ByVal value As TimeSpan)
            t1 = value
        End Set
    End Property
    Public Property ArbeitszeitDienstag() As TimeSpan
        Get
            Return t2
        End Get
        Set(ByVal value As TimeSpan)
            t2 = value
        End Set
    End Property
    Public Property ArbeitszeitMittwoch() As TimeSpan
        Get
            Return t3
        End Get
        Set(ByVal value As TimeSpan)
            t3 = value
        End Set
    End Property
    Public Property ArbeitszeitDonnerstag() As TimeSpan
        Get
            Return t4
        End Get
        Set(ByVal value As TimeSpan)
            t4 = value
        End Set
    End Property
    Public Property ArbeitszeitFreitag() As TimeSpan
        Get
            Return t5
        End Get
        Set(ByVal value As TimeSpan)
            t5 = value
        End Set
    End Property
    Public Property ArbeitszeitSamstag() As TimeSpan
        Get
            Return t6
        End Get
        Set(ByVal value As TimeSpan)
            t6 = value
        End Set
    End Property
    Public Property ArbeitszeitSonntag() As TimeSpan
        Get
            Return t7
        End Get
        Set(ByVal value As TimeSpan)
            t7 = value
        End Set
    End Property
    ''' <summary>
    ''' The index is a calendar month; 0–12 are valid, and berechneZeiten reads 1–12.
    ''' </summary>
    Public Property ArbeitszeitMonat(ByVal f As Integer) As TimeSpan
        Get
            Return sollzeitMonat(f)
        End Get
        Set(ByVal value As TimeSpan)
            sollzeitMonat(f) = value
        End Set
    End Property


#End Region
#Region "Funktionen"
    ''' <summary>
    ''' Works only on the employee passed in, through With, and callers in this class pass the
    ''' instance itself, as p.berechneZeiten(p). For every day of each active month it sets target
    ''' (slot 9), actual (10), difference (11), running account (12), overtime balance (15) and
    ''' remaining leave (17). The account, overtime and leave totals carry from day to day and month
    ''' to month in fiscal order, so each stored balance depends on every earlier active day.
    ''' </summary>
    Public Sub berechneZeiten(ByVal mitarbeiter As Class_Mitglieder)
        ' gesamt is one day's worked time and is cleared at the end of each day; zeitkonto and
        ' gesamtUeberzeit run over the whole fiscal year.
        Dim gesamt, jahresgesamt, monatgesamt, zeitkonto, gesamtUeberzeit As TimeSpan
        Dim x As Integer
        ' Remaining leave in days; it is a Single so that half days can be taken off.
        Dim monatvon As Single
        Dim jahr As Integer
        Dim minutenDifferenz As TimeSpan


        With mitarbeiter
            ' CInt turns the stored minutes into a whole number and rounds .5 to the nearest even
            ' value, so 90.5 minutes seeds 90 and 91.5 seeds 92.
            zeitkonto = zeitkonto.Add(New TimeSpan(0, CInt(.RestZeitkonto), 0))
            gesamtUeberzeit = gesamtUeberzeit.Add(New TimeSpan(0, CInt(.RestÜberzeit), 0))
            ' Starting leave is contract days plus carried-over days, e.g. 30 + 4.5 = 34.5.
            monatvon = .urlaubstage + .resturlaub

            For monat As Integer = 1 To 12

                ' Maps the loop position to a calendar month. With monatStart = 4, position 1
                ' gives April and position 9 gives December; position 10 gives 13, which the next
                ' step wraps to January.
                x = monat + ModInit.prg.monatStart - 1
                If x > 12 Then
                    x = x - 12
                End If
                jahr = ModInit.prg.jahr
                ' A calendar month smaller than the start month lies in the following calendar
                ' year, so with monatStart = 4, January to March use prg.jahr + 1. With monatStart
                ' = 1 nothing wraps and the whole run stays in prg.jahr.
                If x < ModInit.prg.monatStart Then
                    jahr = jahr + 1
                End If

                ' An inactive month leaves all its slots untouched while the running totals pass
                ' through unchanged, so a later month continues from the last active day.
                If .MonatAktiv(x) Then
                    ' All 31 days are walked in every month. DateSerial rolls an overflowing day
                    ' into the next month, so in a non-leap February, day 30 is treated as the
                    ' second of March for the holiday test and the weekday target.
                    For tag As Integer = 1 To 31
                        ' Leave is deducted on the day it is entered, before that day's balance is
                        ' stored; "Urlaub" takes one full day.
                        If .tag(tag, x, 1) = "Urlaub" Then
                            monatvon -= 1
                        End If

                        If .tag(tag, x, 1) = "UrlaubHalb" Then ' auf den Resturlaub nur 1/2 tage abziehen
                            monatvon -= 0.5
                        End If

                        ' Stored as hours equal to the day count, so 34.5 remaining days is kept
                        ' as 34 h 30 min and must be read back with TotalHours. It shows the
                        ' balance after this day's deduction.
                        .zeiten(tag, x, 17) = TimeSpan.FromHours(monatvon)

                        ' Set for each day. In monthly mode the holiday loop below is skipped, so
                        ' it stays False, and the holiday part of the later absence check always
                        ' passes.
                        Dim istFeiertag = False
                        If Not .Monatsarbeitszeit Then

                            ' Every enabled holiday (enable = 1) from 1 to ModInit.feiertag_ende
                            ' is compared against the date, and a match anywhere marks the day as
                            ' a holiday.
                            For fix As Integer = 1 To ModInit.feiertag_ende
                                If DateSerial(jahr, x, tag) = ModInit.feiertag(fix).datum And ModInit.feiertag(fix).enable = 1 Then
                                    istFeiertag = True
                                End If
                            Next

                            ' A holiday keeps its weekday target only if Arbeitstage(8) is True.
                            ' Weekday with its default first day returns 1 for Sunday through 7
                            ' for Saturday, and the cases below follow that order.
                            If Not istFeiertag Or .Arbeitstage(8) Then
                                Select Case Weekday(DateSerial(jahr, x, tag))
                                    Case 1
                                        .zeiten(tag, x, 9) = .ArbeitszeitSonntag
                                    Case 2
                                        .zeiten(tag, x, 9) = .ArbeitszeitMontag
                                    Case 3
                                        .zeiten(tag, x, 9) = .ArbeitszeitDienstag
                                    Case 4
                                        .zeiten(tag, x, 9) = .ArbeitszeitMittwoch
                                    Case 5
                                        .zeiten(tag, x, 9) = .ArbeitszeitDonnerstag
                                    Case 6
                                        .zeiten(tag, x, 9) = .ArbeitszeitFreitag
                                    Case 7
                                        .zeiten(tag, x, 9) = .ArbeitszeitSamstag
                                End Select
                            Else
                                ' A holiday with Arbeitstage(8) False gets no target, so no time
                                ' is owed.
                                .zeiten(tag, x, 9) = New TimeSpan(0)
                            End If
                        Else
                            ' Monthly mode puts the full month target on day 1 and zero everywhere
                            ' else. With 160 h on day 1 and 8 h worked that day, slot 11 is -152
                            ' h; later worked days have zero target and add all their hours back.
                            If .Monatsarbeitszeit And tag = 1 Then
                                .zeiten(tag, x, 9) = .ArbeitszeitMonat(x)
                            Else
                                .zeiten(tag, x, 9) = New TimeSpan(0)
                            End If

                        End If


                        ' Cleared first, so a day that skips the booking below does not keep a
                        ' difference from an earlier run.
                        .zeiten(tag, x, 11) = TimeSpan.Zero

                        minutenDifferenz = TimeSpan.Zero

                        ' Pair 1/2: if the end is later, the span is end minus start. If the end
                        ' is earlier, the shift crosses midnight and counts 24 h minus (start
                        ' minus end); e.g. 22:00 to 06:00 gives 24 h - 16 h = 8 h. Equal times,
                        ' including an empty 0/0 pair, add nothing. Pairs 3/4, 5/6 and 7/8 below
                        ' follow the same rule.
                        If .zeiten(tag, x, 2).TotalMinutes > .zeiten(tag, x, 1).TotalMinutes Then
                            minutenDifferenz = .zeiten(tag, x, 2).Subtract(.zeiten(tag, x, 1))
                            gesamt = gesamt.Add(minutenDifferenz)
                        Else
                            If .zeiten(tag, x, 1).TotalMinutes > .zeiten(tag, x, 2).TotalMinutes Then
                                minutenDifferenz = New TimeSpan(24, 0, 0).Subtract(.zeiten(tag, x, 1).Subtract(.zeiten(tag, x, 2)))
                                gesamt = gesamt.Add(minutenDifferenz)

                            End If
                        End If
                        If .zeiten(tag, x, 4).TotalMinutes > .zeiten(tag, x, 3).TotalMinutes Then
                            minutenDifferenz = .zeiten(tag, x, 4).Subtract(.zeiten(tag, x, 3))
                            gesamt = gesamt.Add(minutenDifferenz)
                        Else
                            If .zeiten(tag, x, 3).TotalMinutes > .zeiten(tag, x, 4).TotalMinutes Then
                                minutenDifferenz = New TimeSpan(24, 0, 0).Subtract(.zeiten(tag, x, 3).Subtract(.zeiten(tag, x, 4)))
                                gesamt = gesamt.Add(minutenDifferenz)
                            End If
                        End If


                        If .zeiten(tag, x, 6).TotalMinutes > .zeiten(tag, x, 5).TotalMinutes Then
                            minutenDifferenz = .zeiten(tag, x, 6).Subtract(.zeiten(tag, x, 5))
                            gesamt = gesamt.Add(minutenDifferenz)
                        Else
                            If .zeiten(tag, x, 5).TotalMinutes > .zeiten(tag, x, 6).TotalMinutes Then
                                minutenDifferenz = New TimeSpan(24, 0, 0).Subtract(.zeiten(tag, x, 5).Subtract(.zeiten(tag, x, 6)))
                                gesamt = gesamt.Add(minutenDifferenz)
                            End If
                        End If

                        If .zeiten(tag, x, 8).TotalMinutes > .zeiten(tag, x, 7).TotalMinutes Then
                            minutenDifferenz = .zeiten(tag, x, 8).Subtract(.zeiten(tag, x, 7))
                            gesamt = gesamt.Add(minutenDifferenz)
                        Else
                            If .zeiten(tag, x, 7).TotalMinutes > .zeiten(tag, x, 8).TotalMinutes Then
                                minutenDifferenz = New TimeSpan(24, 0, 0).Subtract(.zeiten(tag, x, 7).Subtract(.zeiten(tag, x, 8)))
                                gesamt = gesamt.Add(minutenDifferenz)
                            End If
                        End If

                        ' Slot 19 is added and slot 20 subtracted after the pairs; e.g. 8 h from
                        ' the pairs with 30 min in slot 20 gives 7 h 30 min.
                        gesamt = gesamt.Add(.zeiten(tag, x, 19))
                        gesamt = gesamt.Subtract(.zeiten(tag, x, 20))


                        ' A non-zero total, even a negative one caused by slot 20, becomes the
                        ' actual time. Only an exact zero falls through to the cases below.
                        .zeiten(tag, x, 10) = New TimeSpan(0)
                        If Not gesamt.TotalMinutes = 0 Then
                            .zeiten(tag, x, 10) = gesamt
                        Else
                            ' Weekday mode with no time booked: the day counts as worked to
                            ' target, so its difference is zero. The exception is "Gleittag",
                            ' whose actual is zero, so the full target is charged, e.g. -8 h on an
                            ' 8 h day.
                            If Not .Monatsarbeitszeit Then
                                If .tag(tag, x, 1) = "Gleittag" Then
                                    .zeiten(tag, x, 10) = New TimeSpan(0)
                                Else
                                    .zeiten(tag, x, 10) = .zeiten(tag, x, 9)
                                End If
                            Else

                                ' Monthly mode with no time booked: absence entries are credited
                                ' with that weekday's target, because the daily target is zero
                                ' here and the month target already sits on day 1. Any other entry
                                ' leaves the actual at zero.
                                If .Monatsarbeitszeit AndAlso (.tag(tag, x, 1) = "Urlaub" Or .tag(tag, x, 1) = "Dienstreise" Or .tag(tag, x, 1) = "Lehrgang" Or .tag(tag, x, 1) = "Krank" Or .tag(tag, x, 1) = "Überzeit" Or .tag(tag, x, 1) = "UrlaubHalb") AndAlso (Not istFeiertag Or .Arbeitstage(8)) Then
                                    Select Case Weekday(DateSerial(jahr, x, tag))
                                        Case 1
                                            If .tag(tag, x, 1) = "UrlaubHalb" Then
                                                ' Integer division of the ticks halves the target to
                                                ' the tick, e.g. 7 h 45 min gives 3 h 52 min 30 s.
                                                .zeiten(tag, x, 10) = New TimeSpan(.ArbeitszeitSonntag.Ticks \ 2)
                                            Else
                                                .zeiten(tag, x, 10) = .ArbeitszeitSonntag
                                            End If

                                        Case 2
                                            If .tag(tag, x, 1) = "UrlaubHalb" Then
                                                .zeiten(tag, x, 10) = New TimeSpan(.ArbeitszeitMontag.Ticks \ 2)
                                            Else
                                                .zeiten(tag, x, 10) = .ArbeitszeitMontag
                                            End If

                                        Case 3
                                            If .tag(tag, x, 1) = "UrlaubHalb" Then
                                                .zeiten(tag, x, 10) = New TimeSpan(.ArbeitszeitDienstag.Ticks \ 2)
                                            Else
                                                .zeiten(tag, x, 10) = .ArbeitszeitDienstag
                                            End If

                                        Case 4
                                            If .tag(tag, x, 1) = "UrlaubHalb" Then
                                                .zeiten(tag, x, 10) = New TimeSpan(.ArbeitszeitMittwoch.Ticks \ 2)
                                            Else
                                                .zeiten(tag, x, 10) = .ArbeitszeitMittwoch
                                            End If

                                        Case 5
                                            If .tag(tag, x, 1) = "UrlaubHalb" Then
                                                .zeiten(tag, x, 10) = New TimeSpan(.ArbeitszeitDonnerstag.Ticks \ 2)
                                            Else
                                                .zeiten(tag, x, 10) = .ArbeitszeitDonnerstag
                                            End If

                                        Case 6
                                            If .tag(tag, x, 1) = "UrlaubHalb" Then
                                                .zeiten(tag, x, 10) = New TimeSpan(.ArbeitszeitFreitag.Ticks \ 2)
                                            Else
                                                .zeiten(tag, x, 10) = .ArbeitszeitFreitag
                                            End If

                                        Case 7
                                            If .tag(tag, x, 1) = "UrlaubHalb" Then
                                                .zeiten(tag, x, 10) = New TimeSpan(.ArbeitszeitSamstag.Ticks \ 2)
                                            Else
                                                .zeiten(tag, x, 10) = .ArbeitszeitSamstag
                                            End If

                                    End Select
                                End If
                            End If

                        End If
                        ' The difference is booked when the actual is non-zero, in monthly mode,
                        ' or on "Gleittag". In weekday mode any other day has an actual equal to
                        ' its target, so only days with zero target and zero actual are skipped.
                        If Not .zeiten(tag, x, 10).TotalMinutes = 0 Or .Monatsarbeitszeit Or (.tag(tag, x, 1) = "Gleittag") Then
                            .zeiten(tag, x, 11) = .zeiten(tag, x, 10).Subtract(.zeiten(tag, x, 9))
                            zeitkonto = zeitkonto.Add(.zeiten(tag, x, 11))
                        End If
                        ' Written for every walked day, so slot 12 always shows the balance
                        ' including the RestZeitkonto seed.
                        .zeiten(tag, x, 12) = zeitkonto
                        jahresgesamt = jahresgesamt.Add(gesamt)
                        monatgesamt = monatgesamt.Add(gesamt)
                        ' Cleared here so that each day starts from zero; without it, a day's
                        ' hours would be counted again on every following day.
                        gesamt = TimeSpan.Zero
                        ' Only positive values move the balance: slot 13 raises it, slot 14 lowers
                        ' it, and slot 15 keeps the result after this day.
                        If .zeiten(tag, x, 13).TotalMinutes > 0 Then
                            gesamtUeberzeit = gesamtUeberzeit.Add(.zeiten(tag, x, 13))
                        End If

                        If .zeiten(tag, x, 14).TotalMinutes > 0 Then
                            gesamtUeberzeit = gesamtUeberzeit.Subtract(.zeiten(tag, x, 14))
                        End If
                        .zeiten(tag, x, 15) = gesamtUeberzeit
                    Next

                End If
                monatgesamt = TimeSpan.Zero
            Next

        End With

    End Sub

    ''' <summary>
    ''' Adds up every employee in ModInit.malist into statistik and does not read this instance's
    ''' own day data. Each employee's times are recalculated first. Any exception is logged through
    ''' sf.fehlerLog and swallowed, leaving the table as far as the run got.
    ''' </summary>
    Public Sub berechneStatistik()
        Try
            ' With no employees in ModInit.ma the table is not cleared, so it keeps whatever the
            ' last run left.
            If ModInit.ma.Count > 0 Then
                ' Clears every cell, rows 0 to 13 by columns 0 to 100, matching the array bounds,
                ' so results from either overload are not added onto earlier runs.
                For ix = 0 To 100
                    For iy = 0 To 13
                        statistik(iy, ix) = 0
                    Next
                Next
                Dim zahl As Integer
                ' Rows 1 to 12 are calendar months, row 13 sums the year and row 0 holds group
                ' entitlement values. Columns in this overload: 1 leave days, 2 sick, 3 trip, 4
                ' training, 5 overtime days, 6 flexi days, 7–16 Schicht1–10, 17–25 Sonstiges1–9, 26
                ' Sonstiges10 to 40, 27 time-account minutes, 28 overtime minutes, 29 day points:
                ' the layout of the single-employee overload, which paintStatistik reads; 60–69
                ' Sonstiges41–50 are counted only here.
                For Each p In ModInit.malist
                    With p
                        ' Refreshes slots 11, 13 and 14 before they are summed below; the balance
                        ' slots of each listed employee are rewritten as a side effect.
                        .berechneZeiten(p)
                        For tag As Integer = 1 To 31
                            For monat As Integer = 1 To 12
                                ' Inactive months add neither counts nor minutes.
                                If p.MonatAktiv(monat) Then
                                    ' Only exact entry strings are counted. Any other text, an
                                    ' empty string or Nothing matches no case, but the minute sums
                                    ' below are still added for that day.
                                    Select Case .tag(tag, monat, 1)
                                        Case "Urlaub"

                                            ' A leave day adds 1 to the month row and to row 13.
                                            ' The points column adds Val of the string that
                                            ' punkteWert(p.punktebewertung).tag(tag, monat, 1)
                                            ' returns for the same day; Val reads the leading
                                            ' number and gives 0 for text without one.
                                            statistik(13, 1) += 1
                                            statistik(monat, 1) += 1
                                            statistik(monat, 29) += Val(punkteWert(p.punktebewertung).tag(tag, monat, 1))
                                            statistik(13, 29) += Val(punkteWert(p.punktebewertung).tag(tag, monat, 1))
                                            zahl = statistik(monat, 29)
                                            ' Row 0, column 0 ends as entitlement minus taken
                                            ' leave over all listed employees: with 30 + 2 days,
                                            ' five "Urlaub" and one "UrlaubHalb", it comes to 32 -
                                            ' 5.5 = 26.5.
                                            statistik(0, 0) -= 1

                                        Case "UrlaubHalb"

                                            statistik(13, 1) += 0.5
                                            statistik(monat, 1) += 0.5
                                            statistik(monat, 29) += Val(punkteWert(p.punktebewertung).tag(tag, monat, 1))
                                            statistik(13, 29) += Val(punkteWert(p.punktebewertung).tag(tag, monat, 1))
                                            statistik(0, 0) -= 0.5

                                        ' Sick, trip and training days are counted without points.
                                        Case "Krank"
                                            statistik(13, 2) += 1
                                            statistik(monat, 2) += 1

                                        Case "Dienstreise"
                                            statistik(13, 3) += 1
                                            statistik(monat, 3) += 1

                                        Case "Lehrgang"
                                            statistik(13, 4) += 1
                                            statistik(monat, 4) += 1

                                        ' Overtime days and flexi days add points the same way
                                        ' leave days do.
                                        Case "Überzeit"
                                            statistik(13, 5) += 1
                                            statistik(monat, 5) += 1
                                            statistik(monat, 29) += Val(punkteWert(p.punktebewertung).tag(tag, monat, 1))
                                            statistik(13, 29) += Val(punkteWert(p.punktebewertung).tag(tag, monat, 1))


                                        Case "Gleittag"
                                            statistik(13, 6) += 1
                                            statistik(monat, 6) += 1
                                            statistik(monat, 29) += Val(punkteWert(p.punktebewertung).tag(tag, monat, 1))
                                            statistik(13, 29) += Val(punkteWert(p.punktebewertung).tag(tag, monat, 1))

                                        ' Schicht1 to Schicht10 go to columns 7 to 16, one column
                                        ' each.
                                        Case "Schicht1"
                                            statistik(13, 7) += 1
                                            statistik(monat, 7) += 1

                                        Case "Schicht2"
                                            statistik(13, 8) += 1
                                            statistik(monat, 8) += 1

                                        Case "Schicht3"
                                            statistik(13, 9) += 1
                                            statistik(monat, 9) += 1


                                        Case "Schicht4"
                                            statistik(13, 10) += 1
                                            statistik(monat, 10) += 1

                                        Case "Schicht5"
                                            statistik(13, 11) += 1
                                            statistik(monat, 11) += 1

                                        Case "Schicht6"
                                            statistik(13, 12) += 1
                                            statistik(monat, 12) += 1

                                        Case "Schicht7"
                                            statistik(13, 13) += 1
                                            statistik(monat, 13) += 1

                                        Case "Schicht8"
                                            statistik(13, 14) += 1
                                            statistik(monat, 14) += 1


                                        Case "Schicht9"
                                            statistik(13, 15) += 1
                                            statistik(monat, 15) += 1

                                        Case "Schicht10"
                                            statistik(13, 16) += 1
                                            statistik(monat, 16) += 1

                                        ' Sonstiges1 to Sonstiges9 go to columns 17 to 25, one
                                        ' column each.
                                        Case "Sonstiges1"
                                            statistik(13, 17) += 1
                                            statistik(monat, 17) += 1

                                        Case "Sonstiges2"
                                            statistik(13, 18) += 1
                                            statistik(monat, 18) += 1

                                        Case "Sonstiges3"
                                            statistik(13, 19) += 1
                                            statistik(monat, 19) += 1

                                        Case "Sonstiges4"
                                            statistik(13, 20) += 1
                                            statistik(monat, 20) += 1

                                        Case "Sonstiges5"
                                            statistik(13, 21) += 1
                                            statistik(monat, 21) += 1

                                        Case "Sonstiges6"
                                            statistik(13, 22) += 1
                                            statistik(monat, 22) += 1

                                        Case "Sonstiges7"
                                            statistik(13, 23) += 1
                                            statistik(monat, 23) += 1

                                        Case "Sonstiges8"
                                            statistik(13, 24) += 1
                                            statistik(monat, 24) += 1

                                        Case "Sonstiges9"
                                            statistik(13, 25) += 1
                                            statistik(monat, 25) += 1

                                        ' Sonstiges10 to Sonstiges40 all add to column 26, so the
                                        ' table holds only their combined count.
                                        Case "Sonstiges10"
                                            statistik(13, 26) += 1
                                            statistik(monat, 26) += 1

                                        Case "Sonstiges11"
                                            statistik(13, 26) += 1
                                            statistik(monat, 26) += 1

                                        Case "Sonstiges12"
                                            statistik(13, 26) += 1
                                            statistik(monat, 26) += 1

                                        Case "Sonstiges13"
                                            statistik(13, 26) += 1
                                            statistik(monat, 26) += 1

                                        Case "Sonstiges14"
                                            statistik(13, 26) += 1
                                            statistik(monat, 26) += 1

                                        Case "Sonstiges15"
                                            statistik(13, 26) += 1
                                            statistik(monat, 26) += 1

                                        Case "Sonstiges16"
                                            statistik(13, 26) += 1
                                            statistik(monat, 26) += 1

                                        Case "Sonstiges17"
                                            statistik(13, 26) += 1
                                            statistik(monat, 26) += 1


                                        Case "Sonstiges18"
                                            statistik(13, 26) += 1
                                            statistik(monat, 26) += 1

                                        Case "Sonstiges19"
                                            statistik(13, 26) += 1
                                            statistik(monat, 26) += 1

                                        Case "Sonstiges20"
                                            statistik(13, 26) += 1
                                            statistik(monat, 26) += 1

                                        Case "Sonstiges21"
                                            statistik(13, 26) += 1
                                            statistik(monat, 26) += 1

                                        Case "Sonstiges22"
                                            statistik(13, 26) += 1
                                            statistik(monat, 26) += 1

                                        Case "Sonstiges23"
                                            statistik(13, 26) += 1
                                            statistik(monat, 26) += 1

                                        Case "Sonstiges24"
                                            statistik(13, 26) += 1
                                            statistik(monat, 26) += 1

                                        Case "Sonstiges25"
                                            statistik(13, 26) += 1
                                            statistik(monat, 26) += 1

                                        Case "Sonstiges26"
                                            statistik(13, 26) += 1
                                            statistik(monat, 26) += 1

                                        Case "Sonstiges27"
                                            statistik(13, 26) += 1
                                            statistik(monat, 26) += 1

                                        Case "Sonstiges28"
                                            statistik(13, 26) += 1
                                            statistik(monat, 26) += 1

                                        Case "Sonstiges29"
                                            statistik(13, 26) += 1
                                            statistik(monat, 26) += 1

                                        Case "Sonstiges30"
                                            statistik(13, 26) += 1
                                            statistik(monat, 26) += 1

                                        Case "Sonstiges31"
                                            statistik(13, 26) += 1
                                            statistik(monat, 26) += 1

                                        Case "Sonstiges32"
                                            statistik(13, 26) += 1
                                            statistik(monat, 26) += 1

                                        Case "Sonstiges33"
                                            statistik(13, 26) += 1
                                            statistik(monat, 26) += 1

                                        Case "Sonstiges34"
                                            statistik(13, 26) += 1
                                            statistik(monat, 26) += 1

                                        Case "Sonstiges35"
                                            statistik(13, 26) += 1
                                            statistik(monat, 26) += 1

                                        Case "Sonstiges36"
                                            statistik(13, 26) += 1
                                            statistik(monat, 26) += 1

                                        Case "Sonstiges37"
                                            statistik(13, 26) += 1
                                            statistik(monat, 26) += 1

                                        Case "Sonstiges38"
                                            statistik(13, 26) += 1
                                            statistik(monat, 26) += 1

                                        Case "Sonstiges39"
                                            statistik(13, 26) += 1
                                            statistik(monat, 26) += 1

                                        Case "Sonstiges40"
                                            statistik(13, 26) += 1
                                            statistik(monat, 26) += 1

                                        ' Sonstiges41 to Sonstiges50 go to columns 60 to 69, one
                                        ' column each.
                                        Case "Sonstiges41"
                                            statistik(13, 60) += 1
                                            statistik(monat, 60) += 1

                                        Case "Sonstiges42"
                                            statistik(13, 61) += 1
                                            statistik(monat, 61) += 1

                                        Case "Sonstiges43"
                                            statistik(13, 62) += 1
                                            statistik(monat, 62) += 1

                                        Case "Sonstiges44"
                                            statistik(13, 63) += 1
                                            statistik(monat, 63) += 1

                                        Case "Sonstiges45"
                                            statistik(13, 64) += 1
                                            statistik(monat, 64) += 1

                                        Case "Sonstiges46"
                                            statistik(13, 65) += 1
                                            statistik(monat, 65) += 1

                                        Case "Sonstiges47"
                                            statistik(13, 66) += 1
                                            statistik(monat, 66) += 1


                                        Case "Sonstiges48"
                                            statistik(13, 67) += 1
                                            statistik(monat, 67) += 1

                                        Case "Sonstiges49"
                                            statistik(13, 68) += 1
                                            statistik(monat, 68) += 1

                                        Case "Sonstiges50"
                                            statistik(13, 69) += 1
                                            statistik(monat, 69) += 1


                                    End Select
                                    ' Minutes are summed for every walked day of an active month,
                                    ' per month and for the year: slot 11 goes into column 27, and
                                    ' slot 13 minus slot 14 goes into column 28.
                                    statistik(monat, 27) += p.zeiten(tag, monat, 11).TotalMinutes
                                    statistik(13, 27) += p.zeiten(tag, monat, 11).TotalMinutes
                                    statistik(monat, 28) += p.zeiten(tag, monat, 13).TotalMinutes
                                    statistik(13, 28) += p.zeiten(tag, monat, 13).TotalMinutes
                                    statistik(monat, 28) -= p.zeiten(tag, monat, 14).TotalMinutes
                                    statistik(13, 28) -= p.zeiten(tag, monat, 14).TotalMinutes


                                End If
                            Next
                            zahl = statistik(13, 27)
                        Next
                        ' After each employee's days, row 0 gets the entitlement and carried-over
                        ' values. Columns 27 to 29 of row 13 get them as well, so the year figure
                        ' equals seed plus all daily sums; e.g. a 120 min seed and -60 min of
                        ' differences give 60.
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
                Next
            End If
        Catch ex As Exception
            ' The message carries a prefix for the log, and the exception is not rethrown.
            sf.fehlerLog("Statistik berechnen " & ex.Message)
        End Try



    End Sub

    ''' <summary>
    ''' Same statistics for one employee, in the same column layout: 1 leave, 2 sick, 3 trip, 4
    ''' training, 5 overtime days, 6 flexi days, 7–16 Schicht1–10, 17–25 Sonstiges1–9, 26
    ''' Sonstiges10 to 40 together, 27 time-account minutes, 28 overtime minutes, 29 points.
    ''' Sonstiges41 and higher are not counted here.
    ''' </summary>
    Public Sub berechneStatistik(ByVal mitarbeiter As Class_Mitglieder)
        Try


            ' Only columns 0 to 50 are cleared; columns 60 to 69 (Sonstiges41–50) keep what the
            ' team overload left there.
            For ix = 0 To 50
                For iy = 0 To 13
                    statistik(iy, ix) = 0
                Next
            Next
            With mitarbeiter
                ' Recalculates this employee's slots before they are read below.
                .berechneZeiten(mitarbeiter)
                For tag As Integer = 1 To 31
                    For monat As Integer = 1 To 12
                        ' Every month is counted here, active or not. For an inactive month
                        ' berechneZeiten leaves slots 11, 13 and 14 as they were, so those earlier
                        ' values are summed.
                        Select Case .tag(tag, monat, 1)
                            Case "Urlaub"

                                statistik(13, 1) += 1
                                statistik(monat, 1) += 1
                                statistik(monat, 29) += Val(punkteWert(mitarbeiter.punktebewertung).tag(tag, monat, 1))
                                statistik(13, 29) += Val(punkteWert(mitarbeiter.punktebewertung).tag(tag, monat, 1))
                                Dim zahl As Integer = statistik(monat, 29)
                                ' Column 0 is cleared above, so row 0, column 0 ends as this
                                ' employee's entitlement minus taken leave.
                                statistik(0, 0) -= 1

                            Case "UrlaubHalb"

                                statistik(13, 1) += 0.5
                                statistik(monat, 1) += 0.5
                                statistik(monat, 29) += Val(punkteWert(mitarbeiter.punktebewertung).tag(tag, monat, 1))
                                statistik(13, 29) += Val(punkteWert(mitarbeiter.punktebewertung).tag(tag, monat, 1))
                                statistik(0, 0) -= 0.5


                            Case "Krank"
                                statistik(13, 2) += 1
                                statistik(monat, 2) += 1

                            Case "Dienstreise"
                                statistik(13, 3) += 1
                                statistik(monat, 3) += 1

                            Case "Lehrgang"
                                statistik(13, 4) += 1
                                statistik(monat, 4) += 1

                            Case "Überzeit"
                                statistik(13, 5) += 1
                                statistik(monat, 5) += 1
                                statistik(monat, 29) += Val(punkteWert(mitarbeiter.punktebewertung).tag(tag, monat, 1))
                                statistik(13, 29) += Val(punkteWert(mitarbeiter.punktebewertung).tag(tag, monat, 1))


                            Case "Gleittag"
                                statistik(13, 6) += 1
                                statistik(monat, 6) += 1
                                statistik(monat, 29) += Val(punkteWert(mitarbeiter.punktebewertung).tag(tag, monat, 1))
                                statistik(13, 29) += Val(punkteWert(mitarbeiter.punktebewertung).tag(tag, monat, 1))

                            Case "Schicht1"
                                statistik(13, 7) += 1
                                statistik(monat, 7) += 1

                            Case "Schicht2"
                                statistik(13, 8) += 1
                                statistik(monat, 8) += 1

                            Case "Schicht3"
                                statistik(13, 9) += 1
                                statistik(monat, 9) += 1

                            Case "Schicht4"
                                statistik(13, 10) += 1
                                statistik(monat, 10) += 1

                            Case "Schicht5"
                                statistik(13, 11) += 1
                                statistik(monat, 11) += 1

                            Case "Schicht6"
                                statistik(13, 12) += 1
                                statistik(monat, 12) += 1

                            Case "Schicht7"
                                statistik(13, 13) += 1
                                statistik(monat, 13) += 1

                            Case "Schicht8"
                                statistik(13, 14) += 1
                                statistik(monat, 14) += 1

                            Case "Schicht9"
                                statistik(13, 15) += 1
                                statistik(monat, 15) += 1

                            Case "Schicht10"
                                statistik(13, 16) += 1
                                statistik(monat, 16) += 1

                            Case "Sonstiges1"
                                statistik(13, 17) += 1
                                statistik(monat, 17) += 1

                            Case "Sonstiges2"
                                statistik(13, 18) += 1
                                statistik(monat, 18) += 1

                            Case "Sonstiges3"
                                statistik(13, 19) += 1
                                statistik(monat, 19) += 1

                            Case "Sonstiges4"
                                statistik(13, 20) += 1
                                statistik(monat, 20) += 1

                            Case "Sonstiges5"
                                statistik(13, 21) += 1
                                statistik(monat, 21) += 1

                            Case "Sonstiges6"
                                statistik(13, 22) += 1
                                statistik(monat, 22) += 1

                            Case "Sonstiges7"
                                statistik(13, 23) += 1
                                statistik(monat, 23) += 1

                            Case "Sonstiges8"
                                statistik(13, 24) += 1
                                statistik(monat, 24) += 1

                            Case "Sonstiges9"
                                statistik(13, 25) += 1
                                statistik(monat, 25) += 1

                            Case "Sonstiges10"
                                statistik(13, 26) += 1
                                statistik(monat, 26) += 1

                            Case "Sonstiges11"
                                statistik(13, 26) += 1
                                statistik(monat, 26) += 1

                            Case "Sonstiges12"
                                statistik(13, 26) += 1
                                statistik(monat, 26) += 1

                            Case "Sonstiges13"
                                statistik(13, 26) += 1
                                statistik(monat, 26) += 1

                            Case "Sonstiges14"
                                statistik(13, 26) += 1
                                statistik(monat, 26) += 1

                            Case "Sonstiges15"
                                statistik(13, 26) += 1
                                statistik(monat, 26) += 1

                            Case "Sonstiges16"
                                statistik(13, 26) += 1
                                statistik(monat, 26) += 1

                            Case "Sonstiges17"
                                statistik(13, 26) += 1
                                statistik(monat, 26) += 1


                            Case "Sonstiges18"
                                statistik(13, 26) += 1
                                statistik(monat, 26) += 1

                            Case "Sonstiges19"
                                statistik(13, 26) += 1
                                statistik(monat, 26) += 1

                            Case "Sonstiges20"
                                statistik(13, 26) += 1
                                statistik(monat, 26) += 1

                            Case "Sonstiges21"
                                statistik(13, 26) += 1
                                statistik(monat, 26) += 1

                            Case "Sonstiges22"
                                statistik(13, 26) += 1
                                statistik(monat, 26) += 1

                            Case "Sonstiges23"
                                statistik(13, 26) += 1
                                statistik(monat, 26) += 1

                            Case "Sonstiges24"
                                statistik(13, 26) += 1
                                statistik(monat, 26) += 1

                            Case "Sonstiges25"
                                statistik(13, 26) += 1
                                statistik(monat, 26) += 1

                            Case "Sonstiges26"
                                statistik(13, 26) += 1
                                statistik(monat, 26) += 1

                            Case "Sonstiges27"
                                statistik(13, 26) += 1
                                statistik(monat, 26) += 1

                            Case "Sonstiges28"
                                statistik(13, 26) += 1
                                statistik(monat, 26) += 1

                            Case "Sonstiges29"
                                statistik(13, 26) += 1
                                statistik(monat, 26) += 1

                            Case "Sonstiges30"
                                statistik(13, 26) += 1
                                statistik(monat, 26) += 1

                            Case "Sonstiges31"
                                statistik(13, 26) += 1
                                statistik(monat, 26) += 1

                            Case "Sonstiges32"
                                statistik(13, 26) += 1
                                statistik(monat, 26) += 1

                            Case "Sonstiges33"
                                statistik(13, 26) += 1
                                statistik(monat, 26) += 1

                            Case "Sonstiges34"
                                statistik(13, 26) += 1
                                statistik(monat, 26) += 1

                            Case "Sonstiges35"
                                statistik(13, 26) += 1
                                statistik(monat, 26) += 1

                            Case "Sonstiges36"
                                statistik(13, 26) += 1
                                statistik(monat, 26) += 1

                            Case "Sonstiges37"
                                statistik(13, 26) += 1
                                statistik(monat, 26) += 1

                            Case "Sonstiges38"
                                statistik(13, 26) += 1
                                statistik(monat, 26) += 1

                            Case "Sonstiges39"
                                statistik(13, 26) += 1
                                statistik(monat, 26) += 1

                            Case "Sonstiges40"
                                statistik(13, 26) += 1
                                statistik(monat, 26) += 1


                        End Select
                        ' Same minute sums as in the team overload, for this one employee.
                        statistik(monat, 27) += .zeiten(tag, monat, 11).TotalMinutes
                        statistik(13, 27) += .zeiten(tag, monat, 11).TotalMinutes
                        statistik(monat, 28) += .zeiten(tag, monat, 13).TotalMinutes
                        statistik(13, 28) += .zeiten(tag, monat, 13).TotalMinutes
                        statistik(monat, 28) -= .zeiten(tag, monat, 14).TotalMinutes
                        statistik(13, 28) -= .zeiten(tag, monat, 14).TotalMinutes
                    Next

                Next
                ' Entitlement and carried-over balances go into row 0 and the year row, as in the
                ' team overload.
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
            ' Logged with its own prefix and swallowed; the table keeps whatever was added before
            ' the failure.
            sf.fehlerLog("Statistik 2 berechnen " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fügt einen Mitarbeiter hinzu
    ''' </summary>
    Public Shared Sub AddMitarbeiter(ByVal name As String)
        Dim m As New Class_Mitglieder
        m.name = name
        ' Left returns the whole name when it is shorter than two characters, and "" for an empty
        ' name.
        m.NameKurz = Left(name, 2)
        m.Mail = ""

        ' Fills entry slots 1–3 with "" and time slots 1–20 with zero for every day and month; the
        ' index 0 cells stay untouched.
        For ctag = 1 To 31
            For cmon = 1 To 12
                m.tag(ctag, cmon, 1) = ""
                m.tag(ctag, cmon, 2) = ""
                m.tag(ctag, cmon, 3) = ""
                For cz = 1 To 20
                    m.zeiten(ctag, cmon, cz) = TimeSpan.Zero
                Next
            Next
        Next
        ' Monday to Friday are working days and the weekend is off. Arbeitstage(8) stays False, so
        ' holidays get no target.
        For ctage = 1 To 5
            m.Arbeitstage(ctage) = True
        Next
        m.Arbeitstage(6) = False
        m.Arbeitstage(7) = False

        m.Bemerkung = ""
        m.Geburtstag = New Date(2020, 1, 1)
        m.RestÜberzeit = 0
        m.Stunden = 0
        m.Tagesarbeitsminuten = 0
        ' Selects which punkteWert entry the statistics read for points.
        m.punktebewertung = 1.0
        ModInit.ma.Add(m.name, m)
    End Sub


    ''' <summary>
    ''' Rebuilds ModInit.malist from scratch, and the team statistics walk that list. In
    ''' single-employee mode (My.Settings.AnzeigeMitarbeiter True), with employees present and
    ''' ModInit.maSel set, the list holds just that employee. In team mode with ModInit.teamSel set,
    ''' it holds the team's members in team order. Any other combination leaves the list empty.
    ''' </summary>
    Public Shared Sub createMalist()
        ModInit.malist.Clear()
        ' And evaluates all three operands. If single mode is on but maSel is Nothing, the Else
        ' branch runs and its team test fails too, so the list stays empty.
        If My.Settings.AnzeigeMitarbeiter And ModInit.ma.Count > 0 And Not IsNothing(ModInit.maSel) Then
            ModInit.malist.Add(ModInit.maSel)
        Else
            If Not My.Settings.AnzeigeMitarbeiter And Not IsNothing(ModInit.teamSel) Then
                ' Team members are names; a name with no entry in ModInit.ma is skipped without
                ' notice.
                For Each m As String In ModInit.teamSel.Mitarbeiter
                    If ModInit.ma.ContainsKey(m) Then
                        ModInit.malist.Add(ModInit.ma(m))
                    End If
                Next

            End If

        End If
    End Sub

    ''' <summary>
    ''' Same selection, but in team mode only members with MonatAktiv(Monat) True are added, while
    ''' the selected single employee is added whatever the month. Monat must be 0 to 12.
    ''' </summary>
    Public Shared Sub createMalist(ByVal Monat As Integer)
        ModInit.malist.Clear()
        If My.Settings.AnzeigeMitarbeiter And ModInit.ma.Count > 0 And Not IsNothing(ModInit.maSel) Then
            ModInit.malist.Add(ModInit.maSel)
        Else
            If Not My.Settings.AnzeigeMitarbeiter And Not IsNothing(ModInit.teamSel) Then
                For Each m As String In ModInit.teamSel.Mitarbeiter
                    If ModInit.ma.ContainsKey(m) Then
                        If ModInit.ma(m).MonatAktiv(Monat) Then
                            ModInit.malist.Add(ModInit.ma(m))
                        End If
                    End If
                Next

            End If

        End If
    End Sub


#End Region


End Class
