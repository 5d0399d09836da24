' Keeps settings and data for a Windows Forms program in plain mutable classes. ClassAutomatik
' holds a name, a day count and a fixed table of text entries. ClassDesign gathers sizes, colors
' and flags used for drawing. ClassBox describes one box with labels, a font, colors and eight
' time spans, ClassFeiertage holds position, size, text and a date, and ClassForm holds
' dimensions, strings, integers and two colors. Almost every property just stores its value in a
' private field and returns it, with no validation and no change notification, so callers must do
' their own range checks. The classes do not refer to one another, and an unset field reads as its
' type default (Nothing, 0, False, Color.Empty or TimeSpan.Zero).
Imports DravaVik.Form1
Imports DravaVik.Modul_Haupt
Imports System.Drawing
Imports System.Windows.Forms


''' <summary>
''' Groups a name, a day count and an indexed table of text entries; the class holds no logic, so
''' any meaning of the entries comes from the code that fills them.
''' </summary>
Public Class ClassAutomatik
    Private s1 As String

    ''' <summary>
    ''' Public by default because no access modifier is given; the value is kept in s1 unchanged, so
    ''' the getter returns Nothing until a name is set.
    ''' </summary>
    Property Name() As String
        Set(ByVal value As String)
            s1 = value
        End Set
        Get
            ' Assigning to the property's own name inside Get sets the return value; it does not
            ' call the getter again, so there is no recursion. The same pattern is used by every
            ' getter in this file.
            Name = s1
        End Get
    End Property

    Private i1 As Integer

    ''' <summary>
    ''' Stores any Integer, including zero or negative counts; code that uses it as a number of days
    ''' must check the range itself.
    ''' </summary>
    Property AnzahlTage() As Integer
        Set(ByVal value As Integer)
            i1 = value
        End Set
        Get
            AnzahlTage = i1
        End Get
    End Property

    '----------------------------------------Eintrag--------------------------------------------------------------

    Private feld(100) As String
    ''' <summary>
    ''' Declared Default, so an instance can be indexed directly, for example obj(3) = "x" writes
    ''' feld(3). The backing array feld(100) has indices 0 through 100, which is 101 slots, so t =
    ''' 101 or t = -1 throws IndexOutOfRangeException on both get and set. Slots that were never
    ''' written return Nothing.
    ''' </summary>
    Default Property Eintrag(ByVal t As Integer) As String
        Set(ByVal value As String)
            ' Overwrites any earlier entry at the same index; there is no duplicate or null check,
            ' so assigning Nothing empties the slot again.
            feld(t) = value
        End Set
        Get
            ' Reads feld(t) directly, so the getter has the same 0 to 100 index bounds as the
            ' setter.
            Eintrag = feld(t)
        End Get
    End Property

End Class

''' <summary>
''' Holds drawing settings grouped under the headings Ziehpunkt, Ziehrahmen, Optionen,
''' Tabaufruf-Button and Titel, plus spacing, timing and print flags. Each property passes straight
''' through to a private field, so a new instance yields 0, False or Color.Empty until every value
''' has been assigned.
''' </summary>
Public Class ClassDesign

    '-----------------------------------------------------------Ziehpunkt-Daten---------------------------------------------------
    Private i1 As Integer
    ''' <summary>
    ''' Integer with no lower or upper bound; 0 or a negative value is stored as given.
    ''' </summary>
    Property Ziehpunkt_größe() As Integer

        Set(ByVal value As Integer)
            i1 = value
        End Set
        Get
            Ziehpunkt_größe = i1
        End Get

    End Property

    Private col1 As Color
    ''' <summary>
    ''' Color is a structure, so the setter keeps its own copy, and later changes to the caller's
    ''' variable do not affect this value; the default is Color.Empty.
    ''' </summary>
    Property Ziehpunkt_farbe() As Color

        Set(ByVal value As Color)
            col1 = value
        End Set
        Get
            Ziehpunkt_farbe = col1
        End Get

    End Property

    '---------------------------------------------------------Ziehrahmen-Daten------------------------------------------------
    Private i2 As Single
    ''' <summary>
    ''' Single, unlike Ziehpunkt_größe, which is Integer, so a fractional width such as 1.5 is kept
    ''' exactly as passed.
    ''' </summary>
    Property Ziehrahmen_breite() As Single

        Set(ByVal value As Single)
            i2 = value
        End Set
        Get
            Ziehrahmen_breite = i2
        End Get

    End Property

    Private col As Color
    Property Ziehrahmen_farbe() As Color

        Set(ByVal value As Color)
            col = value
        End Set
        Get
            Ziehrahmen_farbe = col
        End Get

    End Property

    Private i3 As Single
    ''' <summary>
    ''' Width, height and frame thickness for Optionen are separate Single fields (i3, i4, i5);
    ''' nothing relates them, so a frame thickness larger than the width is accepted.
    ''' </summary>
    Property OptionenWidth() As Single

        Set(ByVal value As Single)
            i3 = value
        End Set
        Get
            OptionenWidth = i3
        End Get

    End Property

    Private i4 As Single
    Property OptionenHeigth() As Single

        Set(ByVal value As Single)
            i4 = value
        End Set
        Get
            OptionenHeigth = i4
        End Get

    End Property

    Private i5 As Single
    Property OptionenRahmenStärke() As Single

        Set(ByVal value As Single)
            i5 = value
        End Set
        Get
            OptionenRahmenStärke = i5
        End Get

    End Property

    Private col2 As Color
    ''' <summary>
    ''' OptionenColor1 and OptionenColor2 are stored separately in col2 and col3; nothing in this
    ''' class combines them.
    ''' </summary>
    Property OptionenColor1() As Color

        Set(ByVal value As Color)
            col2 = value
        End Set
        Get
            OptionenColor1 = col2
        End Get

    End Property

    Private col3 As Color
    Property OptionenColor2() As Color

        Set(ByVal value As Color)
            col3 = value
        End Set
        Get
            OptionenColor2 = col3
        End Get

    End Property
    '------------------------------------------------------------Tabaufruf-Button--------------------------------------------------
    Private i6 As Single
    ''' <summary>
    ''' The suffix 1 is part of the names of the three Tabbutton size properties; there is no size
    ''' set with suffix 2, only color properties with suffix 2.
    ''' </summary>
    Property TabbuttonWidth1() As Single

        Set(ByVal value As Single)
            i6 = value
        End Set
        Get
            TabbuttonWidth1 = i6
        End Get

    End Property

    Private i7 As Single
    Property TabbuttonHeigth1() As Single

        Set(ByVal value As Single)
            i7 = value
        End Set
        Get
            TabbuttonHeigth1 = i7
        End Get

    End Property

    Private i8 As Single
    Property TabbuttonRahmenStärke1() As Single

        Set(ByVal value As Single)
            i8 = value
        End Set
        Get
            TabbuttonRahmenStärke1 = i8
        End Get

    End Property

    Private col4 As Color
    ''' <summary>
    ''' ColorTabButtonSelect1, ColorTabButtonNotSelect1 and their variants with suffix 2 each have
    ''' their own field, so setting one never changes another.
    ''' </summary>
    Property ColorTabButtonSelect1() As Color

        Set(ByVal value As Color)
            col4 = value
        End Set
        Get
            ColorTabButtonSelect1 = col4
        End Get

    End Property

    Private col5 As Color

    Private col6 As Color
    Property ColorTabButtonNotSelect1() As Color

        Set(ByVal value As Color)
            col6 = value
        End Set
        Get
            ColorTabButtonNotSelect1 = col6
        End Get

    End Property

    Private col7 As Color
    Property ColorTabButtonSelect2() As Color

        Set(ByVal value As Color)
            col7 = value
        End Set
        Get
            ColorTabButtonSelect2 = col7
        End Get

    End Property

    Private col8 As Color
    Property ColorTabButtonNotSelect2() As Color

        Set(ByVal value As Color)
            col8 = value
        End Set
        Get
            ColorTabButtonNotSelect2 = col8
        End Get

    End Property

    Private col9 As Color
    Property ColorTabButtonSchriftSelect1() As Color

        Set(ByVal value As Color)
            col9 = value
        End Set
        Get
            ColorTabButtonSchriftSelect1 = col9
        End Get

    End Property

    Private col10 As Color
    Property ColorTabButtonNotSchriftSelect1() As Color

        Set(ByVal value As Color)
            col10 = value
        End Set
        Get
            ColorTabButtonNotSchriftSelect1 = col10
        End Get

    End Property

    Private col11 As Color
    Property ColorTabButtonSchriftSelect2() As Color

        Set(ByVal value As Color)
            col11 = value
        End Set
        Get
            ColorTabButtonSchriftSelect2 = col11
        End Get

    End Property

    Private col12 As Color
    Property ColorTabButtonNotSchriftSelect2() As Color

        Set(ByVal value As Color)
            col12 = value
        End Set
        Get
            ColorTabButtonNotSchriftSelect2 = col12
        End Get

    End Property

    Private col13 As Color
    ''' <summary>
    ''' Only stored; changing it updates no control by itself.
    ''' </summary>
    Property ColorTextbox() As Color

        Set(ByVal value As Color)
            col13 = value
        End Set
        Get
            ColorTextbox = col13
        End Get

    End Property

    Private col19 As Color
    ''' <summary>
    ''' Kept apart from ColorTabButtonSelect1 and ColorTabButtonSelect2 in its own field col19, so
    ''' all three can differ.
    ''' </summary>
    Property ColorTabButtonSelect() As Color

        Set(ByVal value As Color)
            col19 = value
        End Set
        Get
            ColorTabButtonSelect = col19
        End Get

    End Property

    Private col20 As Color
    ''' <summary>
    ''' The four Titel colors (ColorTitel1, ColorTitel2, ColorTitelText, ColorTitelSchatten) each
    ''' keep an independent Color value.
    ''' </summary>
    Property ColorTitel1() As Color

        Set(ByVal value As Color)
            col20 = value
        End Set
        Get
            ColorTitel1 = col20
        End Get

    End Property

    Private col21 As Color
    Property ColorTitel2() As Color

        Set(ByVal value As Color)
            col21 = value
        End Set
        Get
            ColorTitel2 = col21
        End Get

    End Property

    Private col22 As Color
    Property ColorTitelText() As Color

        Set(ByVal value As Color)
            col22 = value
        End Set
        Get
            ColorTitelText = col22
        End Get

    End Property

    Private col23 As Color
    Property ColorTitelSchatten() As Color

        Set(ByVal value As Color)
            col23 = value
        End Set
        Get
            ColorTitelSchatten = col23
        End Get

    End Property

    Private col24 As Color

    Private i9 As Integer
    ''' <summary>
    ''' Typed Integer, as are ColorTitelLine and ColorTitelText_position, so these three hold
    ''' numbers rather than Color values.
    ''' </summary>
    Property ColorTabButtonLine() As Integer

        Set(ByVal value As Integer)
            i9 = value
        End Set
        Get
            ColorTabButtonLine = i9
        End Get

    End Property

    Private i10 As Integer
    Property ColorTitelLine() As Integer

        Set(ByVal value As Integer)
            i10 = value
        End Set
        Get
            ColorTitelLine = i10
        End Get

    End Property

    Private i11 As Integer
    Property ColorTitelText_position() As Integer

        Set(ByVal value As Integer)
            i11 = value

        End Set
        Get
            ColorTitelText_position = i11
        End Get

    End Property

    Private i12 As Single
    ''' <summary>
    ''' Single, so fractional amounts are kept; this class only stores it and applies it to no font.
    ''' </summary>
    Property Titel_Schrift_Änderung() As Single

        Set(ByVal value As Single)
            i12 = value
        End Set
        Get
            Titel_Schrift_Änderung = i12
        End Get

    End Property

    Private i15 As Integer
    ''' <summary>
    ''' Schattenabstand, VorstellzeitPaneln and Rahmenabstand accept any Integer, including
    ''' negatives, with no unit fixed by this class.
    ''' </summary>
    Property Schattenabstand() As Integer

        Set(ByVal value As Integer)
            i15 = value
        End Set
        Get
            Schattenabstand = i15
        End Get

    End Property

    Private i16 As Integer
    Property VorstellzeitPaneln() As Integer

        Set(ByVal value As Integer)
            i16 = value
        End Set
        Get
            VorstellzeitPaneln = i16
        End Get

    End Property

    Private i17 As Integer
    Property Rahmenabstand() As Integer

        Set(ByVal value As Integer)
            i17 = value
        End Set
        Get
            Rahmenabstand = i17
        End Get

    End Property

    Private quer As Boolean
    ''' <summary>
    ''' Plain flag with no side effects when changed; like EinzelMonatDruck it reads False on a new
    ''' instance.
    ''' </summary>
    Property Liegend() As Boolean

        Set(ByVal value As Boolean)
            quer = value
        End Set
        Get
            Liegend = quer
        End Get

    End Property

    Private trenn As Boolean
    Property EinzelMonatDruck() As Boolean

        Set(ByVal value As Boolean)
            trenn = value
        End Set
        Get
            EinzelMonatDruck = trenn
        End Get

    End Property

    ''' <summary>
    ''' Starts as a one-element array holding 0, so FarbverlaufButton on a new instance returns an
    ''' array of length 1, not Nothing.
    ''' </summary>
    Private feld1(0) As Integer
    ''' <summary>
    ''' Arrays are reference types, so the setter keeps the caller's array and the getter hands out
    ''' that same array. A change to an element through either reference is seen by every holder,
    ''' and setting Nothing makes the getter return Nothing.
    ''' </summary>
    Property FarbverlaufButton() As Integer()

        Set(ByVal value As Integer())
            feld1 = value
        End Set
        Get
            FarbverlaufButton = feld1
        End Get

    End Property
End Class
''' <summary>
''' Describes one box: long and short labels, a description, font and colors, an absence flag, a
''' public flag field and eight time spans. Every member is per instance except BoxRahmenStärke.
''' </summary>
Public Class ClassBox

    '---------------------------------------------------------------BoxBezeichnung--------------------------------------------------
    Private s1 As String
    Property Bezeichnung() As String

        Set(ByVal value As String)
            s1 = value
        End Set
        Get
            Bezeichnung = s1
        End Get

    End Property

    '---------------------------------------------------------KurzBoxBezeichnung------------------------------------------------
    Private s2 As String
    Property KurzBezeichnung() As String

        Set(ByVal value As String)
            s2 = value
        End Set
        Get
            KurzBezeichnung = s2
        End Get

    End Property

    '---------------------------------------------------------Beschreibung-Daten------------------------------------------------
    Private s3 As String
    Property Beschreibung() As String

        Set(ByVal value As String)
            s3 = value
        End Set
        Get
            Beschreibung = s3
        End Get

    End Property

    '---------------------------------------------------------Schriftart-Daten-------------------------------------------------
    Private fnt As Font
    ''' <summary>
    ''' Keeps a reference to the Font object passed in, not a copy; if that Font is disposed
    ''' elsewhere, this property still points at the disposed object.
    ''' </summary>
    Property Font() As Font

        Set(ByVal value As Font)
            fnt = value
        End Set
        Get
            Font = fnt
        End Get

    End Property

    Private col1 As Color
    ''' <summary>
    ''' FontFarbe, BoxFarbe and BoxRahmenFarbe are independent Color fields, each Color.Empty until
    ''' set.
    ''' </summary>
    Property FontFarbe() As Color

        Set(ByVal value As Color)
            col1 = value
        End Set
        Get
            FontFarbe = col1
        End Get

    End Property

    '--------------------------------------------------------Boxfarbe-------------------------------------------------------
    Private col2 As Color
    Property BoxFarbe() As Color

        Set(ByVal value As Color)
            col2 = value
        End Set
        Get
            BoxFarbe = col2
        End Get

    End Property
    '-------------------------------------------------------BoxRahmenfarbe--------------------------------------------------
    Private col3 As Color
    Property BoxRahmenFarbe() As Color

        Set(ByVal value As Color)
            col3 = value
        End Set
        Get
            BoxRahmenFarbe = col3
        End Get

    End Property
    '-------------------------------------------------------BoxRahmenstärke-------------------------------------------------
    Private Shared i1 As Single
    ''' <summary>
    ''' Shared, so one value serves all ClassBox instances. Setting it through any box, or through
    ''' ClassBox.BoxRahmenStärke, changes the value every box reads, and it stays set for the life
    ''' of the application domain.
    ''' </summary>
    Shared Property BoxRahmenStärke() As Single

        Set(ByVal value As Single)
            i1 = value
        End Set
        Get
            BoxRahmenStärke = i1
        End Get

    End Property
    '-------------------------------------------------------Abwesenheit----------------------------------------------------
    Private bool1 As Boolean
    ''' <summary>
    ''' Plain Boolean held in bool1; False until set.
    ''' </summary>
    Property Abwesenheit() As Boolean

        Set(ByVal value As Boolean)
            bool1 = value
        End Set
        Get
            Abwesenheit = bool1
        End Get

    End Property

    ''' <summary>
    ''' A public field rather than a property, unlike the other members, so it is read and written
    ''' directly; False by default.
    ''' </summary>
    Public legende As Boolean

    '-------------------------------------------------------Arbeitszeit----------------------------------------------------
    Private ti1 As TimeSpan
    ''' <summary>
    ''' Arbeitszeit1 to Arbeitszeit8 are eight independent TimeSpan slots. Unset slots read as
    ''' TimeSpan.Zero, and negative spans or spans longer than a day are stored without change.
    ''' </summary>
    Property Arbeitszeit1() As TimeSpan

        Set(ByVal value As TimeSpan)
            ti1 = value
        End Set
        Get
            Arbeitszeit1 = ti1
        End Get

    End Property

    Private ti2 As TimeSpan
    Property Arbeitszeit2() As TimeSpan

        Set(ByVal value As TimeSpan)
            ti2 = value
        End Set
        Get
            Arbeitszeit2 = ti2
        End Get

    End Property

    Private ti3 As TimeSpan
    Property Arbeitszeit3() As TimeSpan

        Set(ByVal value As TimeSpan)
            ti3 = value
        End Set
        Get
            Arbeitszeit3 = ti3
        End Get

    End Property

    Private ti4 As TimeSpan
    Property Arbeitszeit4() As TimeSpan

        Set(ByVal value As TimeSpan)
            ti4 = value
        End Set
        Get
            Arbeitszeit4 = ti4
        End Get

    End Property

    Private ti5 As TimeSpan
    Property Arbeitszeit5() As TimeSpan

        Set(ByVal value As TimeSpan)
            ti5 = value
        End Set
        Get
            Arbeitszeit5 = ti5
        End Get

    End Property

    Private ti6 As TimeSpan
    Property Arbeitszeit6() As TimeSpan

        Set(ByVal value As TimeSpan)
            ti6 = value
        End Set
        Get
            Arbeitszeit6 = ti6
        End Get

    End Property

    Private ti7 As TimeSpan
    Property Arbeitszeit7() As TimeSpan

        Set(ByVal value As TimeSpan)
            ti7 = value
        End Set
        Get
            Arbeitszeit7 = ti7
        End Get

    End Property

    Private ti8 As TimeSpan
    Property Arbeitszeit8() As TimeSpan

        Set(ByVal value As TimeSpan)
            ti8 = value
        End Set
        Get
            Arbeitszeit8 = ti8
        End Get

    End Property

End Class

''' <summary>
''' Holds one entry made of numeric settings, position, size, font size, text position, frame
''' values, three strings and a date.
''' </summary>
Public Class ClassFeiertage

    Private i1 As Single
    ''' <summary>
    ''' enable and typ are Single, not Boolean or an enumeration, so any number, fractional ones
    ''' included, is accepted and callers must compare them numerically.
    ''' </summary>
    Property enable() As Single

        Set(ByVal value As Single)
            i1 = value
        End Set
        Get
            enable = i1
        End Get

    End Property

    Private i2 As Single
    Property typ() As Single

        Set(ByVal value As Single)
            i2 = value
        End Set
        Get
            typ = i2
        End Get

    End Property

    Private i3 As Single
    ''' <summary>
    ''' PosX, PosY, SizeX and SizeY are independent Single fields; a negative or zero size is stored
    ''' as given.
    ''' </summary>
    Property PosX() As Single

        Set(ByVal value As Single)
            i3 = value
        End Set
        Get
            PosX = i3
        End Get

    End Property

    Private i4 As Single
    Property PosY() As Single

        Set(ByVal value As Single)
            i4 = value
        End Set
        Get
            PosY = i4
        End Get

    End Property

    Private i5 As Single
    Property SizeX() As Single

        Set(ByVal value As Single)
            i5 = value
        End Set
        Get
            SizeX = i5
        End Get

    End Property

    Private i6 As Single
    Property SizeY() As Single

        Set(ByVal value As Single)
            i6 = value
        End Set
        Get
            SizeY = i6
        End Get

    End Property

    Private i7 As Single
    Property Font_Größe() As Single

        Set(ByVal value As Single)
            i7 = value
        End Set
        Get
            Font_Größe = i7
        End Get

    End Property

    Private i8 As Single
    Property Schrift_Position() As Single

        Set(ByVal value As Single)
            i8 = value
        End Set
        Get
            Schrift_Position = i8
        End Get

    End Property

    Private i9 As Single
    ''' <summary>
    ''' Rahmen_Ecken_Größe and Rahmen_breite are stored side by side with no check that one fits the
    ''' other.
    ''' </summary>
    Property Rahmen_Ecken_Größe() As Single

        Set(ByVal value As Single)
            i9 = value
        End Set
        Get
            Rahmen_Ecken_Größe = i9
        End Get

    End Property

    Private i10 As Single
    Property Rahmen_breite() As Single

        Set(ByVal value As Single)
            i10 = value
        End Set
        Get
            Rahmen_breite = i10
        End Get

    End Property

    Private s1 As String
    Property name() As String

        Set(ByVal value As String)
            s1 = value
        End Set
        Get
            name = s1
        End Get

    End Property

    Private s2 As String
    Property text() As String

        Set(ByVal value As String)
            s2 = value
        End Set
        Get
            text = s2
        End Get

    End Property

    Private s3 As String
    ''' <summary>
    ''' name, text and art are independent strings; nothing restricts art to a fixed set of values.
    ''' </summary>
    Property art() As String

        Set(ByVal value As String)
            s3 = value
        End Set
        Get
            art = s3
        End Get

    End Property

    Private datum1 As Date
    ''' <summary>
    ''' A new instance holds the default Date value until datum is set.
    ''' </summary>
    Property datum() As Date

        Set(ByVal value As Date)
            datum1 = value
        End Set
        Get
            datum = datum1
        End Get

    End Property

    Shared i11 As Integer

    Sub berechnen(ByVal jahr_berechnung As DateTime)

        Dim jahrab As Integer = Year(jahr_berechnung)
        Dim jahraktuell As Integer = Year(datum)

    End Sub

End Class

''' <summary>
''' Holds sizes, strings, nine Integer values and two Colors; every property is a pass-through with
''' no checks and no link to any real control.
''' </summary>
Public Class ClassForm

    Private i1 As Single
    ''' <summary>
    ''' The setter parameter value has the same name as the property Value, apart from case; inside
    ''' Set the parameter takes precedence, so i1 receives the incoming number.
    ''' </summary>
    Property Value() As Single

        Set(ByVal value As Single)
            i1 = value
        End Set
        Get
            Value = i1
        End Get

    End Property

    Private i2 As Single
    ''' <summary>
    ''' Width and Height are fields of this class only, unrelated to any control's Width or Height;
    ''' setting them resizes nothing.
    ''' </summary>
    Property Width() As Single

        Set(ByVal value As Single)
            i2 = value
        End Set
        Get
            Width = i2
        End Get

    End Property

    Private i3 As Single
    Property Height() As Single

        Set(ByVal value As Single)
            i3 = value
        End Set
        Get
            Height = i3
        End Get

    End Property

    Private i4 As Single
    ''' <summary>
    ''' Frame_Height, Weite, title_linie, title_weite, Frame_Weite, Rahmengröße and Untergröße are
    ''' further Single values; none is computed from Width or Height.
    ''' </summary>
    Property Frame_Height() As Single

        Set(ByVal value As Single)
            i4 = value
        End Set
        Get
            Frame_Height = i4
        End Get

    End Property

    Private i5 As Single
    Property Weite() As Single

        Set(ByVal value As Single)
            i5 = value
        End Set
        Get
            Weite = i5
        End Get

    End Property

    Private i6 As Single
    Property title_linie() As Single

        Set(ByVal value As Single)
            i6 = value
        End Set
        Get
            title_linie = i6
        End Get

    End Property

    Private i7 As Single
    Property title_weite() As Single

        Set(ByVal value As Single)
            i7 = value
        End Set
        Get
            title_weite = i7
        End Get

    End Property

    Private i8 As Single
    Property Frame_Weite() As Single

        Set(ByVal value As Single)
            i8 = value
        End Set
        Get
            Frame_Weite = i8
        End Get

    End Property

    Private i9 As Single
    Property Rahmengröße() As Single

        Set(ByVal value As Single)
            i9 = value
        End Set
        Get
            Rahmengröße = i9
        End Get

    End Property

    Private i10 As Single
    Property Untergröße() As Single

        Set(ByVal value As Single)
            i10 = value
        End Set
        Get
            Untergröße = i10
        End Get

    End Property
    '-------------------------------------------------------------------------------------------------------------------------
    Private s1 As String
    ''' <summary>
    ''' name, Fontname, Fontname_title and title are stored as given; an empty string and Nothing
    ''' stay distinct.
    ''' </summary>
    Property name() As String

        Set(ByVal value As String)
            s1 = value
        End Set
        Get
            name = s1
        End Get

    End Property
    '---------------------------------------------------------------------------------------------------------------------
    Private s2 As String
    ''' <summary>
    ''' file_name and file_name_content are only strings here; no file is opened, read or checked
    ''' for existence when they are set.
    ''' </summary>
    Property file_name() As String

        Set(ByVal value As String)
            s2 = value
        End Set
        Get
            file_name = s2
        End Get

    End Property
    '------------------------------------------------------------------------------------------------------------------
    Private s3 As String
    Property file_name_content() As String

        Set(ByVal value As String)
            s3 = value
        End Set
        Get
            file_name_content = s3
        End Get

    End Property
    '------------------------------------------------------------------------------------------------------------------
    Private s4 As String
    Property Fontname() As String

        Set(ByVal value As String)
            s4 = value
        End Set
        Get
            Fontname = s4
        End Get

    End Property
    '------------------------------------------------------------------------------------------------------------------------
    Private s5 As String
    Property Fontname_title() As String

        Set(ByVal value As String)
            s5 = value
        End Set
        Get
            Fontname_title = s5
        End Get

    End Property
    '-----------------------------------------------------------------------------------------------------------------------
    Private s6 As String
    Property title() As String

        Set(ByVal value As String)
            s6 = value
        End Set
        Get
            title = s6
        End Get

    End Property

    '------------------------------------------------------------------------------------------------------------------------
    Private r1 As Integer
    ''' <summary>
    ''' colrot1 to colrot3, colgrün1 to colgrün3 and colblau1 to colblau3 are nine separate Integers
    ''' with no range check, so a value such as 300 or -1 is stored and returned unchanged.
    ''' </summary>
    Property colrot1() As Integer

        Set(ByVal value As Integer)
            r1 = value
        End Set
        Get
            colrot1 = r1
        End Get

    End Property
    Private r2 As Integer
    Property colrot2() As Integer

        Set(ByVal value As Integer)
            r2 = value
        End Set
        Get
            colrot2 = r2
        End Get

    End Property
    Private r3 As Integer
    Property colrot3() As Integer

        Set(ByVal value As Integer)
            r3 = value
        End Set
        Get
            colrot3 = r3
        End Get

    End Property
    '------------------------------------------------------------------------------------------------------------------------
    Private g1 As Integer
    Property colgrün1() As Integer

        Set(ByVal value As Integer)
            g1 = value
        End Set
        Get
            colgrün1 = g1
        End Get

    End Property
    Private g2 As Integer
    Property colgrün2() As Integer

        Set(ByVal value As Integer)
            g2 = value
        End Set
        Get
            colgrün2 = g2
        End Get

    End Property
    Private g3 As Integer
    Property colgrün3() As Integer

        Set(ByVal value As Integer)
            g3 = value
        End Set
        Get
            colgrün3 = g3
        End Get

    End Property
    '-------------------------------------------------------------------------------------------------------------------------
    Private b1 As Integer
    Property colblau1() As Integer

        Set(ByVal value As Integer)
            b1 = value
        End Set
        Get
            colblau1 = b1
        End Get

    End Property
    Private b2 As Integer
    Property colblau2() As Integer

        Set(ByVal value As Integer)
            b2 = value
        End Set
        Get
            colblau2 = b2
        End Get

    End Property
    Private b3 As Integer
    Property colblau3() As Integer

        Set(ByVal value As Integer)
            b3 = value
        End Set
        Get
            colblau3 = b3
        End Get

    End Property
    Private col1 As Color
    ''' <summary>
    ''' colorBack and colorFrame are independent of the nine Integer properties; setting those
    ''' integers does not change either Color.
    ''' </summary>
    Property colorBack() As Color

        Set(ByVal value As Color)
            col1 = value
        End Set
        Get
            colorBack = col1
        End Get

    End Property

    Private col2 As Color
    Property colorFrame() As Color

        Set(ByVal value As Color)
            col2 = value
        End Set
        Get
            colorFrame = col2
        End Get

    End Property

End Class
