''' <summary>
''' Holds the program's shared state as public module fields, and Main fills it once at startup.
''' Main first creates the helper objects. It then loads the settings, builds a machine ID if none
''' is stored, checks the licence and sets the working period and working directory. Next it fills
''' the page, layout, design, name, points and holiday tables, and calls initBox to register the
''' drawing styles. All of these fields are read and changed from anywhere, so a value set here only
''' holds until other code overwrites it. Main's order matters: each object must exist before a
''' later step calls into it, and prg.clear runs only after everything else is filled.
''' </summary>
Module ModInit
    ''' <summary>
    ''' Module-level fields take their type defaults until assigned: 0 for numbers, False for
    ''' Boolean, Nothing for String and object references.
    ''' </summary>
    Public zahl1 As Integer
    Public wort As Integer
    Public file_passwort As String
    Public file_passwort_user As String
    Public file_lasttime As DateTime
    Public res_boolen As Boolean
    Public file_sicherheitsnummer As Integer
    Public file_netzfilename As String
    Public pathProgramm As String
    Public pathTemp As String

    Public path_file As String
    Public wort2 As Integer
    ''' <summary>
    ''' The object references below stay Nothing until Main creates them, so touching any of them
    ''' before Main has run fails.
    ''' </summary>
    Public seite As ClassSeite
    Public sf As ClassSFTool
    Public prg As ClassProgramm
    Public design As ClassDesign
    Public tab As ClassTabPage
    Public anzeige As ClassAnzeige
    Public setting As ClassSettings

    ''' <summary>
    ''' Main sets x_termin, w_termin and h_termin but never y_termin, so y_termin stays 0 unless
    ''' other code assigns it.
    ''' </summary>
    Public x_termin As Single
    Public y_termin As Single
    Public w_termin As Single
    Public h_termin As Single


    Public maSel As Class_Mitglieder
    Public teamSel As ClassTeam
    Public teamKein As ClassTeam
    ''' <summary>
    ''' VB array bounds are upper bounds, so this array has 501 slots, indexes 0 to 500.
    ''' </summary>
    Public mitgliedSort(500) As Integer

    ''' <summary>
    ''' Holds indexes 0 to 31, so day numbers 1 to 31 can be used directly as indexes.
    ''' </summary>
    Public Mtag(31) As Boolean
    Public schalter_titel As Integer
    Public mousestatus As Integer
    Public RectSelectAll As Rectangle
    Public RectDatum As Rectangle
    Public RectTeam As Rectangle
    Public mousestart As Point
    Public mouseende As Point
    Public x_screen As Decimal
    Public y_screen As Decimal
    Public drucken As Boolean
    Public x_merke As Integer
    Public y_merke As Integer
    Public eintragSamstag As Integer
    Public eintragSonntag As Integer
    Public eintragFeiertag As Integer
    Public notizen_an As Boolean = False
    Public page As Integer
    ''' <summary>
    ''' 1001 rows of two columns; Main fills only row 0, both columns, and leaves every other row
    ''' Nothing.
    ''' </summary>
    Public benutzer(1000, 1) As String
    ''' <summary>
    ''' 1001 rows by 51 columns of Integer, all 0 until assigned; the row range matches benutzer's.
    ''' </summary>
    Public Rechte(1000, 50) As Integer
    ''' <summary>
    ''' Starts at -1, which lies outside the 0-based rows of benutzer and Rechte.
    ''' </summary>
    Public user As Integer = -1
    Public netzfähig As Boolean
    Public druck_neueseite As Integer
    Public druck_höhe As Integer
    Public notiz As String
    ''' <summary>
    ''' Two slots; Main creates only index 0, so index 1 stays Nothing.
    ''' </summary>
    Public mitglied(1) As Class_Mitglieder
    Public punkteWert(6) As Class_Mitglieder
    ''' <summary>
    ''' Indexes 0 to 101; Main creates objects for 1 to 100 and names 1 to 24, with feiertag_ende
    ''' recording the last named one.
    ''' </summary>
    Public feiertag(101) As ClassFeiertage
    Public feiertag_ende As Integer = 0
    ''' <summary>
    ''' Indexes 0 to 100; Main fills 1 to 100, so index 0 stays Nothing.
    ''' </summary>
    Public automatik(100) As ClassAutomatik
    Public wochentag(7) As String
    Public monatsname(13) As String
    Public box As New Dictionary(Of String, ClassBox) 'hinter String muss der Schlüsselbegriff stehen
    Public teams As New Dictionary(Of String, ClassTeam) 'hinter String muss der Schlüsselbegriff stehen
    Public ma As New Dictionary(Of String, Class_Mitglieder) 'hinter String muss der Schlüsselbegriff stehen
    ''' <summary>
    ''' A plain list, kept apart from the ma dictionary; nothing here keeps the two in step.
    ''' </summary>
    Public malist As New List(Of Class_Mitglieder)
    ''' <summary>
    ''' Startup routine. Later steps use objects created by earlier ones: prg.getMacAddress and
    ''' sf.Lizenz need prg and sf, and tab.addLinks needs tab. Reordering these steps can therefore
    ''' cause null reference errors.
    ''' </summary>
    Sub main()
        sf = New ClassSFTool
        prg = New ClassProgramm
        design = New ClassDesign
        tab = New ClassTabPage
        anzeige = New ClassAnzeige

        ' Only mitglied(0) is created here, before the first team is added.
        mitglied(0) = New Class_Mitglieder
        ' Called through the class name, so AddTeam is Shared and needs no ClassTeam instance
        ' first.
        Call ClassTeam.AddTeam("Alle Mitarbeiter")

        ' Gives every automatik slot from 1 to 100 a 7-day length, a name such as "Auto 5" for i =
        ' 5, and 100 entries set to "Kein Eintrag" through the class's default indexed property.
        For i = 1 To 100
            automatik(i) = New ClassAutomatik
            automatik(i).AnzahlTage = 7
            automatik(i).Name = "Auto " & CStr(i)
            For x As Integer = 1 To 100
                automatik(i)(x) = "Kein Eintrag"
            Next
        Next

        ' The three licence fields are set to empty strings before load, so they are not Nothing
        ' if load leaves them untouched.
        setting = New ClassSettings
        setting.Code = ""
        setting.Key = ""
        setting.Rechnungsnummer = ""
        setting.load()
        ' An empty RechnerID gets "#ID" plus the MAC address, or plus the machine name if
        ' getMacAddress returns an empty string. For example, with no MAC and machine name PC01
        ' the ID becomes "#IDPC01". getMacAddress is called a second time to append its value.
        If setting.RechnerID = "" Then
            setting.RechnerID = "#ID"
            If prg.getMacAddress <> "" Then
                setting.RechnerID &= prg.getMacAddress
            Else
                setting.RechnerID &= Environment.MachineName
            End If
        End If
        ' A True result sets vollversion; on False this line leaves vollversion as it is.
        If sf.Lizenz(setting.Rechnungsnummer, setting.Key, setting.Code) = True Then
            sf.vollversion = True
        End If

        sf.FileSelect = ""
        sf.ProgrammWort = 1354
        sf.Init()


        ' These trial, file and legend flags are reset on every start, whatever earlier code or
        ' the loaded settings left in them.
        sf.trialVorbei = False

        sf.FileAnzahlLaden = 0
        sf.FileErstelldatum = Today
        prg.LizenzmissbrauchFreischalten = False
        prg.legendeEigen = False
        prg.legende = ""
        prg.fußzeile = ""
        ' ReDim leaves tempDateien with one element, index 0.
        ReDim prg.tempDateien(0)

        ' Overwrites any saved zoom value with 0.75 on every start.
        My.Settings.Zoom = 0.75

        prg.Anzeige = ClassProgramm.MyAnzeige.Dienstplan

        ' The period shown starts at the current month and year of the system clock at startup.
        prg.monatStart = 1
        prg.monat = DateTime.Today.Month
        ' The year is set to the current year, and the month is the current month.
        prg.jahr = Today.Year

        eintragSamstag = 1
        eintragSonntag = 1
        eintragFeiertag = 1

        notiz = ""

        ' Runs only when no working directory is stored. It first falls back to My Documents, then
        ' tries to create a two-level subfolder under it.
        If My.Settings.Verzeichnis = "" Then
            My.Settings.Verzeichnis = My.Computer.FileSystem.SpecialDirectories.MyDocuments

            If Not System.IO.Directory.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\SYDENOR Software") Then
                ' Any error while creating the folder is swallowed, so startup continues; the
                ' existence check further down decides which path is kept.
                Try
                    System.IO.Directory.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\SYDENOR Software")
                Catch ex As Exception

                End Try
            End If

            ' Created only after the parent folder step, because it lives inside that folder.
            If Not System.IO.Directory.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\SYDENOR Software\SYDENOR-Dienstplan") Then
                Try
                    System.IO.Directory.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\SYDENOR Software\SYDENOR-Dienstplan")
                Catch ex As Exception

                End Try
            End If

            ' The subfolder becomes the working directory only if it now exists; if both creations
            ' failed, the setting stays at My Documents.
            If System.IO.Directory.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\SYDENOR Software\SYDENOR-Dienstplan") Then
                My.Settings.Verzeichnis = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\SYDENOR Software\SYDENOR-Dienstplan"
            End If
        End If

        pathProgramm = Application.StartupPath
        ' Removes one trailing backslash so paths can be built by appending a backslash and a
        ' name. For example, "C:\Daten\" becomes "C:\Daten". Verzeichnis cannot be empty here,
        ' because the block above sets it whenever it was empty.
        If Right(My.Settings.Verzeichnis, 1) = "\" Then My.Settings.Verzeichnis = Left(My.Settings.Verzeichnis, Len(My.Settings.Verzeichnis) - 1)
        ' The temporary path is the user's Templates special folder, not the system temp folder.
        pathTemp = Environment.GetFolderPath(Environment.SpecialFolder.Templates)

        ' Page size and margins in the units that ClassSeite uses.
        seite = New ClassSeite

        seite.breite = 296
        seite.höhe = 210
        seite.randlinks = 15
        seite.randoben = 10

        x_termin = 40
        w_termin = 8
        h_termin = 8

        ' initBox must run before anything looks up styles in the box dictionary.
        Call initBox()
        ' Six tab entries are added in this order; the selection index is set only after they
        ' exist.
        tab.addLinks("Katalog")
        tab.addLinks("Dienstplan")
        tab.addLinks("Zeitkonto")
        tab.addLinks("Urlaubspunkte")
        tab.addLinks("Statistik")
        tab.addLinks("Schichtenübersicht")
        tab.TabpageLinksSelect = 0

        ' Colours and sizes for drag handles, option panels, tab buttons, title and text boxes;
        ' the ARGB values use alpha 255, that is fully opaque.
        design.Ziehpunkt_farbe = Color.Gray
        design.Ziehpunkt_größe = 2
        design.Ziehrahmen_breite = 0.2
        design.Ziehrahmen_farbe = Color.Gray
        design.OptionenColor1 = Color.FromArgb(255, 214, 223, 247)
        design.OptionenColor2 = Color.FromArgb(255, 214, 223, 247)
        design.ColorTabButtonSchriftSelect1 = Color.White
        design.ColorTabButtonSchriftSelect2 = Color.White
        design.ColorTabButtonNotSchriftSelect1 = Color.CornflowerBlue
        design.ColorTabButtonNotSchriftSelect2 = Color.DarkBlue
        design.ColorTitel1 = Color.Orange
        design.ColorTitel2 = Color.White
        design.ColorTitelText = Color.Black
        design.ColorTitelSchatten = Color.LightGray

        design.ColorTextbox = Color.AliceBlue
        design.ColorTabButtonSelect2 = Color.FromArgb(255, 35, 90, 203)
        design.ColorTabButtonSelect = Color.FromArgb(255, 35, 90, 203)
        design.ColorTabButtonNotSelect2 = Color.FromArgb(255, 214, 223, 247)
        design.ColorTabButtonNotSelect1 = Color.White

        ' Index 1 is Sunday through index 7 Saturday, the numbering of VB's Weekday function with
        ' its default first day; index 0 stays Nothing.
        wochentag(1) = "So"
        wochentag(2) = "Mo"
        wochentag(3) = "Di"
        wochentag(4) = "Mi"
        wochentag(5) = "Do"
        wochentag(6) = "Fr"
        wochentag(7) = "Sa"

        ' Indexes 1 to 12 hold the month names; indexes 0 and 13 stay Nothing.
        monatsname(1) = "Januar"
        monatsname(2) = "Februar"
        monatsname(3) = "März"
        monatsname(4) = "April"
        monatsname(5) = "Mai"
        monatsname(6) = "Juni"
        monatsname(7) = "Juli"
        monatsname(8) = "August"
        monatsname(9) = "September"
        monatsname(10) = "Oktober"
        monatsname(11) = "November"
        monatsname(12) = "Dezember"

        ' Row 0 of the user table gets a name in column 0 and a second value in column 1.
        benutzer(0, 0) = "Administrator"
        benutzer(0, 1) = "start"

        ' punkteWert(1) to (6) are created; index 0 stays Nothing.
        For i = 1 To 6
            punkteWert(i) = New Class_Mitglieder
        Next

        ' Clears punkteWert(6).tag for every month 1 to 12 and every day 1 to 31, without checking
        ' whether the date exists, so cells such as day 31 of month 2 are set too.
        For m = 1 To 12
            For t = 1 To 31
                punkteWert(6).tag(t, m, 1) = ""
            Next
        Next

        punkteWert(1).name = "Ohne Kind"
        punkteWert(2).name = "mit Kind"
        punkteWert(3).name = "Punkte 1"
        punkteWert(4).name = "Punkte 2"
        punkteWert(5).name = "Punkte 3"
        punkteWert(6).name = "Ferien"

        ' Creates holiday objects 1 to 100; only 1 to 24 get data below, the rest keep their class
        ' defaults.
        For i = 1 To 100
            feiertag(i) = New ClassFeiertage
        Next

        ' Each entry has a name, a display text, a datum string in dd.MM.yyyy form with the year
        ' 2000, an enable flag (1 or 0), a typ (3 or 4) and an art ("Feiertag" or "Sondertag").
        feiertag(1).name = "Neujahr"
        feiertag(1).text = "Neujahr"
        feiertag(1).datum = "01.01.2000"
        feiertag(1).enable = 1
        feiertag(1).typ = 3
        feiertag(1).art = "Feiertag"

        feiertag(2).name = "Hl. Drei Könige"
        feiertag(2).text = "Hl. Drei Könige"
        feiertag(2).datum = "06.01.2000"
        feiertag(2).enable = 1
        feiertag(2).typ = 3
        feiertag(2).art = "Feiertag"

        feiertag(3).name = "Valentinstag"
        feiertag(3).text = "Valentinstag"
        feiertag(3).datum = "14.02.2000"
        feiertag(3).enable = 0
        feiertag(3).typ = 3
        feiertag(3).art = "Sondertag"

        ' Every typ 4 entry here carries the same datum, 01.01.2000, and every typ 3 entry carries
        ' its own day and month. For the typ 4 entries the stored datum therefore does not tell
        ' them apart.
        feiertag(4).name = "Rosenmontag"
        feiertag(4).text = "Rosenmontag"
        feiertag(4).datum = "01.01.2000"
        feiertag(4).enable = 0
        feiertag(4).typ = 4
        feiertag(4).art = "Sondertag"

        feiertag(5).name = "Fastnacht"
        feiertag(5).text = "Fastnacht"
        feiertag(5).datum = "01.01.2000"
        feiertag(5).enable = 0
        feiertag(5).typ = 4
        feiertag(5).art = "Sondertag"

        feiertag(6).name = "Aschermittwoch"
        feiertag(6).text = "Aschermittwoch"
        feiertag(6).datum = "01.01.2000"
        feiertag(6).enable = 0
        feiertag(6).typ = 4
        feiertag(6).art = "Sondertag"

        feiertag(7).name = "Karfreitag"
        feiertag(7).text = "Karfreitag"
        feiertag(7).datum = "01.01.2000"
        feiertag(7).enable = 1
        feiertag(7).typ = 4
        feiertag(7).art = "Feiertag"

        feiertag(8).name = "Ostersonntag"
        feiertag(8).text = "Ostersonntag"
        feiertag(8).datum = "01.01.2000"
        feiertag(8).enable = 1
        feiertag(8).typ = 4
        feiertag(8).art = "Feiertag"

        feiertag(9).name = "Ostermontag"
        feiertag(9).text = "Ostermontag"
        feiertag(9).datum = "01.01.2000"
        feiertag(9).enable = 1
        feiertag(9).typ = 4
        feiertag(9).art = "Feiertag"

        feiertag(10).name = "Maifeiertag"
        feiertag(10).text = "Maifeiertag"
        feiertag(10).datum = "01.05.2000"
        feiertag(10).enable = 1
        feiertag(10).typ = 3
        feiertag(10).art = "Feiertag"

        feiertag(11).name = "Chr. Himmelfahrt"
        feiertag(11).text = "Chr. Himmelfahrt"
        feiertag(11).datum = "01.01.2000"
        feiertag(11).enable = 1
        feiertag(11).typ = 4
        feiertag(11).art = "Feiertag"

        feiertag(12).name = "Pfingstsonntag"
        feiertag(12).text = "Pfingstsonntag"
        feiertag(12).datum = "01.01.2000"
        feiertag(12).enable = 1
        feiertag(12).typ = 4
        feiertag(12).art = "Feiertag"

        feiertag(13).name = "Pfingstmontag"
        feiertag(13).text = "Pfingstmontag"
        feiertag(13).datum = "01.01.2000"
        feiertag(13).enable = 1
        feiertag(13).typ = 4
        feiertag(13).art = "Feiertag"

        feiertag(14).name = "Fronleichnam"
        feiertag(14).text = "Fronleichnam"
        feiertag(14).datum = "01.01.2000"
        feiertag(14).enable = 1
        feiertag(14).typ = 4
        feiertag(14).art = "Feiertag"

        feiertag(15).name = "Mariahimmelfahrt"
        feiertag(15).text = "Mariahimmelfahrt"
        feiertag(15).datum = "15.08.2000"
        feiertag(15).enable = 1
        feiertag(15).typ = 3
        feiertag(15).art = "Feiertag"

        feiertag(16).name = "Tag der dt. Einheit"
        feiertag(16).text = "Tag der dt. Einheit"
        feiertag(16).datum = "03.10.2000"
        feiertag(16).enable = 1
        feiertag(16).typ = 3
        feiertag(16).art = "Feiertag"

        ' Disabled by default (enable 0), like Valentinstag, the carnival days, Allerheiligen,
        ' Heilig Abend and the last four entries.
        feiertag(17).name = "Buß- und Bettag"
        feiertag(17).text = "Buß- und Bettag"
        feiertag(17).datum = "01.01.2000"
        feiertag(17).enable = 0
        feiertag(17).typ = 4
        feiertag(17).art = "Feiertag"

        feiertag(18).name = "Allerheiligen"
        feiertag(18).text = "Allerheiligen"
        feiertag(18).datum = "01.11.2000"
        feiertag(18).enable = 0
        feiertag(18).typ = 3
        feiertag(18).art = "Feiertag"

        feiertag(19).name = "Heilig Abend"
        feiertag(19).text = "Heilig Abend"
        feiertag(19).datum = "24.12.2000"
        feiertag(19).enable = 0
        feiertag(19).typ = 3
        feiertag(19).art = "Feiertag"

        feiertag(20).name = "1. Weihnachtsfeiertag"
        feiertag(20).text = "1. Weihnachtsfeiertag"
        feiertag(20).datum = "25.12.2000"
        feiertag(20).enable = 1
        feiertag(20).typ = 3
        feiertag(20).art = "Feiertag"

        feiertag(21).name = "2. Weihnachtsfeiertag"
        feiertag(21).text = "2. Weihnachtsfeiertag"
        feiertag(21).datum = "26.12.2000"
        feiertag(21).enable = 1
        feiertag(21).typ = 3
        feiertag(21).art = "Feiertag"

        feiertag(22).name = "Int. Frauentag"
        feiertag(22).text = "Int. Frauentag"
        feiertag(22).datum = "08.03.2000"
        feiertag(22).enable = 0
        feiertag(22).typ = 3
        feiertag(22).art = "Feiertag"

        feiertag(23).name = "Weltkindertag"
        feiertag(23).text = "Weltkindertag"
        feiertag(23).datum = "20.09.2000"
        feiertag(23).enable = 0
        feiertag(23).typ = 3
        feiertag(23).art = "Feiertag"

        feiertag(24).name = "Reformationstag"
        feiertag(24).text = "Reformationstag"
        feiertag(24).datum = "31.10.2000"
        feiertag(24).enable = 0
        feiertag(24).typ = 3
        feiertag(24).art = "Feiertag"

        ' Marks the last filled index, 24; code that walks the table up to feiertag_ende skips the
        ' empty objects from 25 to 100.
        feiertag_ende = 24

        ' Adds 100 to both counters. Starting from the Integer default of 0, each ends at 100.
        wort = wort + 100
        wort2 = wort2 + 100


        ' Last startup step; it runs with every table and setting above already filled.
        prg.clear()
    End Sub

    ''' <summary>
    ''' Rebuilds the box style dictionary. Each entry is a ClassBox that carries font, font colour,
    ''' fill and border colour, a label, a short label and, for some, an absence flag. Entries are
    ''' looked up by the string key passed to Add.
    ''' </summary>
    Sub initBox()
        ' Local array used only to build the objects; the dictionary keeps references to them
        ' after the Sub returns.
        Dim b(100) As ClassBox


        ' Dictionary.Add throws on a duplicate key, so the dictionary is cleared first to let
        ' initBox run more than once.
        box.Clear()

        ' Set through the class name, so this border width is shared by all boxes rather than set
        ' per box.
        ClassBox.BoxRahmenStärke = 0.2
        ' GetUpperBound(0) is 100, so the loop creates b(1) to b(99) with the shared defaults;
        ' b(0) and b(100) stay Nothing. Any property not overridden below keeps these defaults.
        ' For example, the "Urlaub" box keeps Arial 8 bold and a black font.
        For i = 1 To b.GetUpperBound(0) - 1
            b(i) = New ClassBox
            b(i).Font = New Font("Arial", 8, FontStyle.Bold)
            b(i).FontFarbe = Color.Black
            b(i).BoxFarbe = Color.Blue
            b(i).BoxRahmenFarbe = Color.Black
            b(i).Beschreibung = "Schrift und Farben beim Eintrag Sonstigs"
        Next

        ' Title, team and name styles are added first and use larger fonts than the default 8
        ' point.
        b(68).Beschreibung = "Schriftart des Titels und Jahresbezeichnung"
        b(68).Bezeichnung = "Titel"
        b(68).KurzBezeichnung = ""
        b(68).BoxFarbe = Color.DarkOrange
        b(68).Font = New Font("Arial", 24, FontStyle.Bold)

        ' The dictionary key and Bezeichnung happen to match for these three. For the shift
        ' entries they differ: key "Schicht1" but Bezeichnung "Schicht 1". Lookups must use the
        ' key.
        Call box.Add("Titel", b(68))

        b(69).Beschreibung = "Schriftart der Teambezeichnung"
        b(69).Bezeichnung = "Team"
        b(69).KurzBezeichnung = ""
        b(69).BoxFarbe = Color.DarkOrange
        b(69).Font = New Font("Arial", 18, FontStyle.Bold)

        Call box.Add("Team", b(69))

        b(70).Beschreibung = "Schriftart der Namen der Mitarbeiter"
        b(70).Bezeichnung = "Name"
        b(70).KurzBezeichnung = ""
        b(70).BoxFarbe = Color.DarkOrange
        b(70).Font = New Font("Arial", 10)

        Call box.Add("Name", b(70))

        ' Boxes for Urlaub, Dienstreise, Krank, Lehrgang, Überzeit and Gleittag set Abwesenheit to
        ' True.
        b(1).Beschreibung = "Schrift und Farben beim Eintrag Urlaub"
        b(1).Bezeichnung = "Urlaub"
        b(1).KurzBezeichnung = "U"
        b(1).BoxFarbe = Color.Orange
        b(1).Abwesenheit = True

        box.Add("Urlaub", b(1))

        ' UrlaubHalb does not set Abwesenheit here, so it keeps whatever ClassBox starts with.
        b(2).Beschreibung = "Schrift und Farben beim Eintrag halber Tag Urlaub"
        b(2).Bezeichnung = "UrlaubHalb"
        b(2).KurzBezeichnung = "UH"
        b(2).BoxFarbe = Color.Orange

        box.Add("UrlaubHalb", b(2))

        b(3).Beschreibung = "Schrift und Farben beim Eintrag Dienstreise"
        b(3).Bezeichnung = "Dienstreise"
        b(3).KurzBezeichnung = "D"
        b(3).BoxFarbe = Color.DarkKhaki
        b(3).Abwesenheit = True

        box.Add("Dienstreise", b(3))

        b(4).Beschreibung = "Schrift und Farben beim Eintrag Krank"
        b(4).Bezeichnung = "Krank"
        b(4).KurzBezeichnung = "K"
        b(4).BoxFarbe = Color.Coral
        b(4).Abwesenheit = True

        box.Add("Krank", b(4))

        b(5).Beschreibung = "Schrift und Farben beim Eintrag Lehrgang"
        b(5).Bezeichnung = "Lehrgang"
        b(5).KurzBezeichnung = "L"
        b(5).BoxFarbe = Color.DarkKhaki
        b(5).Abwesenheit = True

        box.Add("Lehrgang", b(5))

        b(6).Beschreibung = "Schrift und Farben beim Eintrag Überzeit"
        b(6).Bezeichnung = "Überzeit"
        b(6).KurzBezeichnung = "Ü"
        b(6).BoxFarbe = Color.BurlyWood
        b(6).Abwesenheit = True

        box.Add("Überzeit", b(6))

        b(7).Beschreibung = "Schrift und Farben beim Eintrag Gleittag"
        b(7).Bezeichnung = "Gleittag"
        b(7).KurzBezeichnung = "G"
        b(7).BoxFarbe = Color.BurlyWood
        b(7).Abwesenheit = True

        box.Add("Gleittag", b(7))

        ' The ten shift boxes share one fill colour and differ only in labels; their keys drop the
        ' space that Bezeichnung contains.
        b(8).Beschreibung = "Schrift und Farben beim Eintrag Schicht 1"
        b(8).Bezeichnung = "Schicht 1"
        b(8).KurzBezeichnung = "S1"
        b(8).BoxFarbe = Color.DarkSeaGreen

        box.Add("Schicht1", b(8))

        b(9).Beschreibung = "Schrift und Farben beim Eintrag Schicht 2"
        b(9).Bezeichnung = "Schicht 2"
        b(9).KurzBezeichnung = "S2"
        b(9).BoxFarbe = Color.DarkSeaGreen

        box.Add("Schicht2", b(9))

        b(10).Beschreibung = "Schrift und Farben beim Eintrag Schicht 3"
        b(10).Bezeichnung = "Schicht 3"
        b(10).KurzBezeichnung = "S3"
        b(10).BoxFarbe = Color.DarkSeaGreen

        box.Add("Schicht3", b(10))

        b(11).Beschreibung = "Schrift und Farben beim Eintrag Schicht 4"
        b(11).Bezeichnung = "Schicht 4"
        b(11).KurzBezeichnung = "S4"
        b(11).BoxFarbe = Color.DarkSeaGreen

        box.Add("Schicht4", b(11))

        b(12).Beschreibung = "Schrift und Farben beim Eintrag Schicht 5"
        b(12).Bezeichnung = "Schicht 5"
        b(12).KurzBezeichnung = "S5"
        b(12).BoxFarbe = Color.DarkSeaGreen

        box.Add("Schicht5", b(12))

        b(13).Beschreibung = "Schrift und Farben beim Eintrag Schicht 6"
        b(13).Bezeichnung = "Schicht 6"
        b(13).KurzBezeichnung = "S6"
        b(13).BoxFarbe = Color.DarkSeaGreen

        box.Add("Schicht6", b(13))

        b(14).Beschreibung = "Schrift und Farben beim Eintrag Schicht 7"
        b(14).Bezeichnung = "Schicht 7"
        b(14).KurzBezeichnung = "S7"
        b(14).BoxFarbe = Color.DarkSeaGreen

        box.Add("Schicht7", b(14))

        b(15).Beschreibung = "Schrift und Farben beim Eintrag Schicht 8"
        b(15).Bezeichnung = "Schicht 8"
        b(15).KurzBezeichnung = "S8"
        b(15).BoxFarbe = Color.DarkSeaGreen

        box.Add("Schicht8", b(15))

        b(16).Beschreibung = "Schrift und Farben beim Eintrag Schicht 9"
        b(16).Bezeichnung = "Schicht 9"
        b(16).KurzBezeichnung = "S9"
        b(16).BoxFarbe = Color.DarkSeaGreen

        box.Add("Schicht9", b(16))

        b(17).Beschreibung = "Schrift und Farben beim Eintrag Schicht 10"
        b(17).Bezeichnung = "Schicht 10"
        b(17).KurzBezeichnung = "S10"
        b(17).BoxFarbe = Color.DarkSeaGreen

        box.Add("Schicht10", b(17))

        ' The Sonstiges boxes set no Beschreibung, so each keeps the loop default text.
        b(18).Bezeichnung = "Sonstiges 1"
        b(18).KurzBezeichnung = "1"
        b(18).BoxFarbe = Color.SteelBlue

        box.Add("Sonstiges1", b(18))

        b(19).Bezeichnung = "Sonstiges 2"
        b(19).KurzBezeichnung = "2"
        b(19).BoxFarbe = Color.SteelBlue

        box.Add("Sonstiges2", b(19))

        b(20).Bezeichnung = "Sonstiges 3"
        b(20).KurzBezeichnung = "3"
        b(20).BoxFarbe = Color.SteelBlue

        box.Add("Sonstiges3", b(20))

        b(21).Bezeichnung = "Sonstiges 4"
        b(21).KurzBezeichnung = "4"
        b(21).BoxFarbe = Color.SteelBlue

        box.Add("Sonstiges4", b(21))

        ' Array indexes do not run in step with the key numbers; for example "Sonstiges5" uses
        ' b(48). Only the key identifies a box.
        b(48).Bezeichnung = "Sonstiges 5"
        b(48).KurzBezeichnung = "5"
        b(48).BoxFarbe = Color.SteelBlue

        box.Add("Sonstiges5", b(48))

        b(23).Bezeichnung = "Sonstiges 6"
        b(23).KurzBezeichnung = "6"
        b(23).BoxFarbe = Color.SteelBlue

        box.Add("Sonstiges6", b(23))

        b(24).Bezeichnung = "Sonstiges 7"
        b(24).KurzBezeichnung = "7"
        b(24).BoxFarbe = Color.SteelBlue

        box.Add("Sonstiges7", b(24))

        b(25).Bezeichnung = "Sonstiges 8"
        b(25).KurzBezeichnung = "8"
        b(25).BoxFarbe = Color.SteelBlue

        box.Add("Sonstiges8", b(25))

        b(26).Bezeichnung = "Sonstiges 9"
        b(26).KurzBezeichnung = "9"
        b(26).BoxFarbe = Color.SteelBlue

        box.Add("Sonstiges9", b(26))

        b(27).Bezeichnung = "Sonstiges 10"
        b(27).KurzBezeichnung = "10"
        b(27).BoxFarbe = Color.SteelBlue

        box.Add("Sonstiges10", b(27))

        b(28).Bezeichnung = "Sonstiges 11"
        b(28).KurzBezeichnung = "11"
        b(28).BoxFarbe = Color.SteelBlue

        box.Add("Sonstiges11", b(28))

        b(29).Bezeichnung = "Sonstiges 12"
        b(29).KurzBezeichnung = "12"
        b(29).BoxFarbe = Color.SteelBlue

        box.Add("Sonstiges12", b(29))

        b(30).Bezeichnung = "Sonstiges 13"
        b(30).KurzBezeichnung = "13"
        b(30).BoxFarbe = Color.SteelBlue

        box.Add("Sonstiges13", b(30))

        b(31).Bezeichnung = "Sonstiges 14"
        b(31).KurzBezeichnung = "14"
        b(31).BoxFarbe = Color.SteelBlue

        box.Add("Sonstiges14", b(31))

        b(32).Bezeichnung = "Sonstiges 15"
        b(32).KurzBezeichnung = "15"
        b(32).BoxFarbe = Color.SteelBlue

        box.Add("Sonstiges15", b(32))

        b(33).Bezeichnung = "Sonstiges 16"
        b(33).KurzBezeichnung = "16"
        b(33).BoxFarbe = Color.SteelBlue

        box.Add("Sonstiges16", b(33))

        b(34).Bezeichnung = "Sonstiges 17"
        b(34).KurzBezeichnung = "17"
        b(34).BoxFarbe = Color.SteelBlue

        box.Add("Sonstiges17", b(34))

        b(35).Bezeichnung = "Sonstiges 18"
        b(35).KurzBezeichnung = "18"
        b(35).BoxFarbe = Color.SteelBlue

        box.Add("Sonstiges18", b(35))

        b(36).Bezeichnung = "Sonstiges 19"
        b(36).KurzBezeichnung = "19"
        b(36).BoxFarbe = Color.SteelBlue

        box.Add("Sonstiges19", b(36))

        b(37).Bezeichnung = "Sonstiges 20"
        b(37).KurzBezeichnung = "20"
        b(37).BoxFarbe = Color.SteelBlue

        box.Add("Sonstiges20", b(37))

        b(38).Bezeichnung = "Sonstiges 21"
        b(38).KurzBezeichnung = "21"
        b(38).BoxFarbe = Color.SteelBlue

        box.Add("Sonstiges21", b(38))

        b(39).Bezeichnung = "Sonstiges 22"
        b(39).KurzBezeichnung = "22"
        b(39).BoxFarbe = Color.SteelBlue

        box.Add("Sonstiges22", b(39))

        b(40).Bezeichnung = "Sonstiges 23"
        b(40).KurzBezeichnung = "23"
        b(40).BoxFarbe = Color.SteelBlue

        box.Add("Sonstiges23", b(40))

        b(41).Bezeichnung = "Sonstiges 24"
        b(41).KurzBezeichnung = "24"
        b(41).BoxFarbe = Color.SteelBlue

        box.Add("Sonstiges24", b(41))

        b(42).Bezeichnung = "Sonstiges 25"
        b(42).KurzBezeichnung = "25"
        b(42).BoxFarbe = Color.SteelBlue

        box.Add("Sonstiges25", b(42))

        b(43).Bezeichnung = "Sonstiges 26"
        b(43).KurzBezeichnung = "26"
        b(43).BoxFarbe = Color.SteelBlue

        box.Add("Sonstiges26", b(43))

        b(44).Bezeichnung = "Sonstiges 27"
        b(44).KurzBezeichnung = "27"
        b(44).BoxFarbe = Color.SteelBlue

        box.Add("Sonstiges27", b(44))

        b(45).Bezeichnung = "Sonstiges 28"
        b(45).KurzBezeichnung = "28"
        b(45).BoxFarbe = Color.SteelBlue

        box.Add("Sonstiges28", b(45))

        b(46).Bezeichnung = "Sonstiges 29"
        b(46).KurzBezeichnung = "29"
        b(46).BoxFarbe = Color.SteelBlue

        box.Add("Sonstiges29", b(46))

        b(47).Bezeichnung = "Sonstiges 30"
        b(47).KurzBezeichnung = "30"
        b(47).BoxFarbe = Color.SteelBlue

        box.Add("Sonstiges30", b(47))

        ' "Sonstiges31" uses b(49) and "Sonstiges32" uses b(51), continuing the non-sequential
        ' index use.
        b(49).Bezeichnung = "Sonstiges 31"
        b(49).KurzBezeichnung = "31"
        b(49).BoxFarbe = Color.SteelBlue

        box.Add("Sonstiges31", b(49))

        b(51).Bezeichnung = "Sonstiges 32"
        b(51).KurzBezeichnung = "32"
        b(51).BoxFarbe = Color.SteelBlue

        box.Add("Sonstiges32", b(51))

        b(52).Bezeichnung = "Sonstiges 33"
        b(52).KurzBezeichnung = "33"
        b(52).BoxFarbe = Color.SteelBlue

        box.Add("Sonstiges33", b(52))

        b(53).Bezeichnung = "Sonstiges 34"
        b(53).KurzBezeichnung = "34"
        b(53).BoxFarbe = Color.SteelBlue

        box.Add("Sonstiges34", b(53))

        b(54).Bezeichnung = "Sonstiges 35"
        b(54).KurzBezeichnung = "35"
        b(54).BoxFarbe = Color.SteelBlue

        box.Add("Sonstiges35", b(54))

        b(55).Bezeichnung = "Sonstiges 36"
        b(55).KurzBezeichnung = "36"
        b(55).BoxFarbe = Color.SteelBlue

        box.Add("Sonstiges36", b(55))

        b(56).Bezeichnung = "Sonstiges 37"
        b(56).KurzBezeichnung = "37"
        b(56).BoxFarbe = Color.SteelBlue

        box.Add("Sonstiges37", b(56))

        b(57).Bezeichnung = "Sonstiges 38"
        b(57).KurzBezeichnung = "38"
        b(57).BoxFarbe = Color.SteelBlue

        box.Add("Sonstiges38", b(57))

        b(58).Bezeichnung = "Sonstiges 39"
        b(58).KurzBezeichnung = "39"
        b(58).BoxFarbe = Color.SteelBlue

        box.Add("Sonstiges39", b(58))

        b(59).Bezeichnung = "Sonstiges 40"
        b(59).KurzBezeichnung = "40"
        b(59).BoxFarbe = Color.SteelBlue

        box.Add("Sonstiges40", b(59))

        ' The Termin boxes give the fill colours of empty day cells: one for weekdays and one each
        ' for Saturday, Sunday and holiday.
        b(60).Beschreibung = "Farben der Leerfelder an einem Wochentag"
        b(60).Bezeichnung = "TerminWochentag"
        b(60).KurzBezeichnung = ""
        b(60).BoxFarbe = Color.LightGray

        box.Add("TerminWochentag", b(60))

        b(62).Beschreibung = "Farben der Leerfelder an einem Samstag"
        b(62).Bezeichnung = "TerminSamstag"
        b(62).KurzBezeichnung = ""
        b(62).BoxFarbe = Color.Gray

        box.Add("TerminSamstag", b(62))

        b(63).Beschreibung = "Farben der Leerfelder an einem Sonntag"
        b(63).Bezeichnung = "TerminSonntag"
        b(63).KurzBezeichnung = ""
        b(63).BoxFarbe = Color.Gray

        box.Add("TerminSonntag", b(63))

        ' Added after TerminSonntag even though its array index, 61, is lower; insertion does not
        ' follow index order.
        b(61).Beschreibung = "Farben der Leerfelder an einem Feiertag"
        b(61).Bezeichnung = "TerminFeiertag"
        b(61).KurzBezeichnung = ""
        b(61).BoxFarbe = Color.Gray

        box.Add("TerminFeiertag", b(61))

        ' The Datum boxes style the date cells. The weekday, Saturday and Sunday ones set a white
        ' font on a dark fill.
        b(64).Beschreibung = "Schrift und Farben der Datumsfelder an einem Wochentag"
        b(64).Bezeichnung = "DatumWochentag"
        b(64).KurzBezeichnung = ""
        b(64).BoxFarbe = Color.Black
        b(64).FontFarbe = Color.White

        box.Add("DatumWochentag", b(64))

        b(65).Beschreibung = "Schrift und Farben der Datumsfelder an einem Samstag"
        b(65).Bezeichnung = "DatumSamstag"
        b(65).KurzBezeichnung = ""
        b(65).BoxFarbe = Color.DarkRed
        b(65).FontFarbe = Color.White

        box.Add("DatumSamstag", b(65))

        b(66).Beschreibung = "Schrift und Farben der Datumsfelder an einem Sonntag"
        b(66).Bezeichnung = "DatumSonntag"
        b(66).KurzBezeichnung = ""
        b(66).BoxFarbe = Color.DarkRed
        b(66).FontFarbe = Color.White

        box.Add("DatumSonntag", b(66))

        ' DatumFeiertag sets no font colour, so it keeps the loop default of black.
        b(67).Beschreibung = "Schrift und Farben der Datumsfelder an einem Feiertag"
        b(67).Bezeichnung = "DatumFeiertag"
        b(67).KurzBezeichnung = ""
        b(67).BoxFarbe = Color.DarkOrange

        box.Add("DatumFeiertag", b(67))
        ' Last style added. Its fill is the only one that uses DarkGreen, and its key is
        ' "DatumFerien".
        b(71).Beschreibung = "Farbe der Ferienzeit"
        b(71).Bezeichnung = "DatumFerien"
        b(71).KurzBezeichnung = ""
        b(71).BoxFarbe = Color.DarkGreen

        box.Add("DatumFerien", b(71))
    End Sub
End Module
