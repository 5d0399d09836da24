' Groups several small classes used around the main form. ClassSchrift and ClassSeite only hold
' font and page values in private fields behind properties. ClassSettings writes and reads a
' binary config.ini under the common application data folder and counts program starts there.
' ClassTabPage keeps the captions of the left-hand tab buttons, paints each button into a Graphics
' and, when a button is chosen, switches FrmMain's panels and prg.Anzeige. ClassTeam registers
' teams with increasing Ids in ModInit.teams and checks whether a name belongs to a team. The tab
' counters and the team Id counter are Shared, so their counts span all instances.
Imports System.Drawing
''' <summary>
''' Holds one set of text formatting values. The style flags Underline, Italic, Bold and Strike are
''' plain strings, so the code that reads them decides which text means on or off.
''' </summary>
Public Class ClassSchrift

    ' *************** SINGLE ******************************
    Private i1 As Single
    Private i2 As Single
    Private i3 As Single
    Private i4 As Single
    Private i5 As Single
    Private i6 As Single
    Private i7 As Single
    Private i8 As Single
    Private i9 As Single
    Private i10 As Single
    '  **************** STRING **************************
    Private s1 As String
    Private s2 As String
    Private s3 As String
    Private s4 As String
    Private s5 As String
    Private s6 As String
    '  **************** INTEGER ****************************
    Private r1 As Integer
    Private r2 As Integer
    Private r3 As Integer
    Private g1 As Integer
    Private g2 As Integer
    Private g3 As Integer
    Private b1 As Integer
    Private b2 As Integer
    Private b3 As Integer
    Private col1 As Color

    '  **************** NAME ****************************
    Public Property name() As String
        Set(ByVal Value As String)
            s6 = Value
        End Set
        Get
            Return s6
        End Get
    End Property
    '  **************** SCHRIFTART ****************************
    Public Property font() As String
        Set(ByVal Value As String)
            s1 = Value
        End Set
        Get
            Return s1
        End Get
    End Property
    '  **************** COLOR ****************************
    Public Property color() As System.Drawing.Color
        Set(ByVal Value As System.Drawing.Color)
            col1 = Value
        End Set
        Get
            Return col1
        End Get
    End Property
    '  **************** SCHRIFTGRÖßE ****************************
    Public Property Size() As Integer
        Set(ByVal Value As Integer)
            i1 = Value
        End Set
        Get
            ' The value is kept as a Single in i1 but can only be set from an Integer, so CInt
            ' gives back the same whole number that was set.
            Return CInt(i1)
        End Get
    End Property
    '  **************** UNTERSTRICHEN ****************************
    Public Property Underline() As String
        Set(ByVal Value As String)
            s2 = Value
        End Set
        Get
            Return s2
        End Get
    End Property
    '  **************** KURSIV ****************************
    Public Property Italic() As String
        Set(ByVal Value As String)
            s3 = Value
        End Set
        Get
            Return s3
        End Get
    End Property
    '  **************** FETT ****************************
    Public Property Bold() As String
        Set(ByVal Value As String)
            s4 = Value
        End Set
        Get
            Return s4
        End Get
    End Property
    '  **************** DURCHGESTICHEN ****************************
    Public Property Strike() As String
        Set(ByVal Value As String)
            s5 = Value
        End Set
        Get
            Return s5
        End Get
    End Property
End Class
''' <summary>
''' Holds page layout values, all as Single, including the flag querformat and the count anzahl, so
''' callers convert them when they need whole numbers.
''' </summary>
Public Class ClassSeite
    '  **************** BREITE ****************************
    Private i1 As Single
    Private i2 As Single
    Private i3 As Single
    Private i4 As Single
    Private i5 As Single
    Private i6 As Single
    Private i7 As Single
    Private i8 As Single
    Private i9 As Single
    Private i10 As Single
    Public Property breite() As Single
        Set(ByVal Value As Single)
            i1 = Value
        End Set
        Get
            Return i1
        End Get
    End Property
    '  **************** HÖHE ****************************
    Public Property höhe() As Single
        Set(ByVal Value As Single)
            i2 = Value
        End Set
        Get
            Return i2
        End Get
    End Property
    '  **************** QUERFORMAT ****************************
    Public Property querformat() As Single
        Set(ByVal Value As Single)
            i3 = Value
        End Set
        Get
            Return i3
        End Get
    End Property
    '  **************** Anzahl Seiten ****************************
    Public Property anzahl() As Single
        Set(ByVal Value As Single)
            i4 = Value
        End Set
        Get
            Return i4
        End Get
    End Property
    '  **************** Rand links ****************************
    Public Property randlinks() As Single
        Set(ByVal Value As Single)
            i5 = Value
        End Set
        Get
            Return i5
        End Get
    End Property
    '  **************** Rand oben ****************************
    Public Property randoben() As Single
        Set(ByVal Value As Single)
            i6 = Value
        End Set
        Get
            Return i6
        End Get
    End Property
End Class
''' <summary>
''' Saves and loads its public fields to a binary file and counts program starts there. Starts also
''' decides when sf.trialVorbei is set.
''' </summary>
Public Class ClassSettings
    Public settingFile As String
    Public Rechnungsnummer As String
    Public Key As String
    Public Code As String
    Public Starts As Integer
    Public RechnerID As String

    Public Sub New()
        ' The folder name uses only the first character of Programmversion, so a version of "3.2"
        ' gives the suffix " 3" and every 3.x release shares one config.ini.
        settingFile = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\SF\" + My.Settings.Programmname & " " & Left(My.Settings.Programmversion, 1) & "\config.ini"
        Rechnungsnummer = ""
        Key = ""
        Code = ""
        Starts = 0
    End Sub
    ''' <summary>
    ''' Both folder levels are created one after the other, because the file stream opens only
    ''' inside a folder that already exists.
    ''' </summary>
    Public Sub save()
        Dim s As Single = 0
        Try
            If Not (System.IO.Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\SF")) Then
                System.IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\SF")
            End If
            If Not (System.IO.Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\SF\" + My.Settings.Programmname & " " & Left(My.Settings.Programmversion, 1))) Then
                System.IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\SF\" + My.Settings.Programmname & " " & Left(My.Settings.Programmversion, 1))
            End If
            ' The write order must match load: three strings, the Int32 Starts, then RechnerID.
            ' BinaryWriter prefixes each string with its length, which is how ReadString later
            ' finds where each field ends.
            Dim config As System.IO.FileStream = New System.IO.FileStream(settingFile, System.IO.FileMode.OpenOrCreate, System.IO.FileAccess.Write)
            Dim schreiber As New System.IO.BinaryWriter(config)
            schreiber.Write(Rechnungsnummer)
            schreiber.Write(Key)
            schreiber.Write(Code)
            schreiber.Write(Starts)
            ' RechnerID is not set by the constructor, so it must be assigned before save.
            ' BinaryWriter does not accept a null string, and the Catch below would then show the
            ' error instead.
            schreiber.Write(RechnerID)
            ' Five empty strings and five Single zeros follow the used fields. load never reads
            ' them, so they only add padding to the file.
            schreiber.Write("")
            schreiber.Write("")
            schreiber.Write("")
            schreiber.Write("")
            schreiber.Write("")
            schreiber.Write(s)
            schreiber.Write(s)
            schreiber.Write(s)
            schreiber.Write(s)
            schreiber.Write(s)
            config.Close()
        Catch exp As Exception
            ' Any failure, such as no write access to the common application data folder, is only
            ' shown to the user. The fields in memory stay as they are.
            MessageBox.Show(exp.Message + " -Probleme beim Speichern der Einstellungen - Starten Sie das Programm mit Administratorrechten!")
        End Try

    End Sub
    ''' <summary>
    ''' Reads the fields back in the order save wrote them. A missing file leaves the constructor
    ''' defaults, so Starts stays 0.
    ''' </summary>
    Public Sub load()
        Try
            If System.IO.File.Exists(settingFile) Then
                Dim config As System.IO.FileStream = New System.IO.FileStream(settingFile, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                Dim leser As New System.IO.BinaryReader(config)
                Rechnungsnummer = leser.ReadString
                Key = leser.ReadString
                Code = leser.ReadString
                ' The stored count goes up by one on each load, so it grows only if save is called
                ' afterwards. For example, a stored 50 is read as 51, which passes the check at
                ' the end of this method.
                Starts = leser.ReadInt32() + 1
                ' RechnerID has its own Try, so a file that ends after Starts still loads.
                ' RechnerID then keeps its previous value.
                Try
                    RechnerID = leser.ReadString
                Catch exp As Exception
                End Try
                config.Close()
            End If
        Catch exp As Exception
            MessageBox.Show(exp.Message)
            Try
                System.IO.File.Delete(settingFile)
            Catch
            End Try
        End Try
        ' This check runs after every load path, including the error path. With no file, Starts is
        ' 0 and the flag is left alone.
        If Starts > 50 Then
            sf.trialVorbei = True
        End If
    End Sub
End Class
'Klasse für die Anzeige der aktuellen TabPage-Seite
Public Class ClassTabPage
    Private i1 As Integer
    Private i2 As Integer
    Private feld1() As String
    Private feld2() As String
    ''' <summary>
    ''' The two counters are Shared, so every ClassTabPage instance adds to the same numbering of
    ''' entries.
    ''' </summary>
    Private Shared share1 As Integer
    Private Shared share2 As Integer
    Public Property TabpageRechtsSelect As Integer
        Get
            Return i1
        End Get
        Set(ByVal Value As Integer)
            i1 = Value
        End Set
    End Property

    Public Property TabpageLinksSelect As Integer
        Get
            Return i2
        End Get
        Set(ByVal Value As Integer)
            i2 = Value
        End Set
    End Property
    Public Shared Property count As Integer
        Get
            Return share1
        End Get
        Set(ByVal Value As Integer)
            share1 = Value
        End Set
    End Property
    Public Shared Property countLinks As Integer
        Get
            Return share2
        End Get
        Set(ByVal Value As Integer)
            share2 = Value
        End Set
    End Property
    ''' <summary>
    ''' The default indexer reads and writes feld2, the left-hand captions filled by addLinks. Index
    ''' 0 holds the first caption added, which the paint method treats as the title.
    ''' </summary>
    Default Public Property textLinks(ByVal nr As Integer) As String
        Set(ByVal value As String)
            feld2(nr) = value
        End Set
        Get
            Return feld2(nr)
        End Get
    End Property
    ''' <summary>
    ''' count is raised before it is used, so the first name lands at index 1 and index 0 stays
    ''' empty. The array is always kept one slot larger than count.
    ''' </summary>
    Public Sub add(ByVal buttonName As String)
        count = count + 1
        ReDim Preserve feld1(count + 1)
        feld1(count) = buttonName
    End Sub

    ''' <summary>
    ''' Unlike add, this stores at countLinks - 1, so the first caption goes to index 0. For
    ''' example, after three calls the captions sit at 0, 1 and 2, and feld2 has upper bound 4.
    ''' </summary>
    Public Sub addLinks(ByVal buttonName As String)
        countLinks = countLinks + 1
        ReDim Preserve feld2(countLinks + 1)
        feld2(countLinks - 1) = buttonName
    End Sub
    ''' <summary>
    ''' Draws one left-hand tab button in one of three looks: title, selected or unselected. Each
    ''' look fills a vertical gradient, draws the caption centred and ends with a black frame.
    ''' </summary>
    Public Sub TabButtonLinksPaint(ByVal gr As Graphics, ByVal größe As Size, ByVal button As Integer)
        Dim r As Rectangle

        ' Only the size is taken, from PictureBoxTabPageLinks1, so the rectangle starts at 0,0.
        ' Each button is assumed to have the size of that box.
        r.Size = FrmMain.PictureBoxTabPageLinks1.Size
        Dim font1 As New Font("Arial", 10, FontStyle.Bold)
        ' Button 0 is checked first, so the title look wins even when TabpageLinksSelect is 0.
        If button = 0 Then 'Titel
            Dim rb As New Drawing2D.LinearGradientBrush(r, ModInit.design.ColorTitel1, ModInit.design.ColorTitel2, Drawing2D.LinearGradientMode.Vertical)
            ' With a triangular blend at 0.3, the second colour peaks 30% down from the top, and
            ' the first colour returns at both the top and the bottom edges.
            rb.SetBlendTriangularShape(0.3)
            gr.FillRectangle(rb, r)
            Dim sf As New StringFormat
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Center
            Dim s As String = textLinks(1)
            Dim r2 As New Rectangle
            r2 = r
            ' The shadow brush draws the caption twice, shifted by 1 and then by 2 pixels, before
            ' the main text is drawn at the original position. This gives a two-pixel drop shadow.
            r2.X += 1 : r2.Y += 1
            Dim bt As New SolidBrush(design.ColorTitelSchatten)
            gr.DrawString(Me.textLinks(button), font1, bt, ModInit.sf.RecToRecF(r2), sf)
            r2.X += 1 : r2.Y += 1
            gr.DrawString(Me.textLinks(button), font1, bt, ModInit.sf.RecToRecF(r2), sf)
            Dim bt2 As New SolidBrush(design.ColorTitelText)
            gr.DrawString(Me.textLinks(button), font1, bt2, ModInit.sf.RecToRecF(r), sf)
            rb.Dispose() : sf.Dispose() : bt.Dispose() : bt2.Dispose()
        ElseIf Me.TabpageLinksSelect = button Then
            Dim rb As New Drawing2D.LinearGradientBrush(r, SystemColors.GradientActiveCaption, Color.White, Drawing2D.LinearGradientMode.Vertical)
            rb.SetBlendTriangularShape(0.3)
            gr.FillRectangle(rb, r)
            Dim sf As New StringFormat
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Center
            Dim s As String = textLinks(1)
            Dim r2 As New Rectangle
            r2 = r
            r2.X += 1 : r2.Y += 1
            Dim bt As New SolidBrush(design.ColorTitelSchatten)
            gr.DrawString(Me.textLinks(button), font1, bt, ModInit.sf.RecToRecF(r2), sf)
            r2.X += 1 : r2.Y += 1
            gr.DrawString(Me.textLinks(button), font1, bt, ModInit.sf.RecToRecF(r2), sf)
            Dim bt2 As New SolidBrush(design.ColorTitelText)
            gr.DrawString(Me.textLinks(button), font1, bt2, ModInit.sf.RecToRecF(r), sf)
            rb.Dispose() : sf.Dispose() : bt.Dispose() : bt2.Dispose()
        Else
            Dim rb As New Drawing2D.LinearGradientBrush(r, SystemColors.GradientInactiveCaption, Color.White, Drawing2D.LinearGradientMode.Vertical)
            rb.SetBlendTriangularShape(0.3)
            gr.FillRectangle(rb, r)
            ' Both gradient colours are GrayText, so this brush acts as a solid grey for the
            ' unselected caption.
            Dim rb2 As New Drawing2D.LinearGradientBrush(r, SystemColors.GrayText, SystemColors.GrayText, Drawing2D.LinearGradientMode.Vertical)
            Dim sf As New StringFormat
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Center
            gr.DrawString(Me.textLinks(button), font1, rb2, ModInit.sf.RecToRecF(r), sf)
            rb.Dispose() : rb2.Dispose() : sf.Dispose()
        End If
        font1.Dispose()
        ' With r at 0,0, Right - 1 and Bottom - 1 keep the right and bottom lines inside the box.
        gr.DrawRectangle(Pens.Black, r.X, r.Y, (r.Right - 1), r.Bottom - 1)
    End Sub
    ''' <summary>
    ''' Switches the left-hand area to the chosen section. Buttons 1 to 5 map to Dienstplan,
    ''' Zeitkonten, Punkte, Statistik and Schichtplan. Any other number hides all panels and leaves
    ''' prg.Anzeige unchanged.
    ''' </summary>
    Public Sub selectButtonLinks(ByVal button As Integer)
        ' The switch work runs only when the selection changes, but the Dienstplan refresh at the
        ' end runs on every call.
        If Me.TabpageLinksSelect <> button Then
            Me.TabpageLinksSelect = button
            With FrmMain
                ' The other button boxes are repainted so that the selected look moves to the new
                ' button. Box 1 is left out of this.
                If .PictureBoxTabPageLinks2.Visible Then .PictureBoxTabPageLinks2.Refresh()
                If .PictureBoxTabPageLinks3.Visible Then .PictureBoxTabPageLinks3.Refresh()
                If .PictureBoxTabPageLinks4.Visible Then .PictureBoxTabPageLinks4.Refresh()
                If .PictureBoxTabPageLinks5.Visible Then .PictureBoxTabPageLinks5.Refresh()
                If .PictureBoxTabPageLinks6.Visible Then .PictureBoxTabPageLinks6.Refresh()
                ' All panels are hidden and the shared controls are reset first, so each case
                ' below only has to turn on what it needs.
                If .PanelTabPageLinks1.Visible Then .PanelTabPageLinks1.Visible = False
                If .PanelTabPageLinks2.Visible Then .PanelTabPageLinks2.Visible = False
                If .PanelTabPageLinks3.Visible Then .PanelTabPageLinks3.Visible = False
                If .PanelTabPageLinks4.Visible Then .PanelTabPageLinks4.Visible = False
                .ToolStripMenuItemMonatLöschen.Visible = False
                .ListBoxStatistikMitarbeiter.Visible = True
                .RadioButtonStatistikMitarbeiter.Visible = True
                Select Case button
                    Case 1 'Dienstplan
                        .PanelTabPageLinks1.BringToFront()
                        .PanelTabPageLinks1.Visible = True
                        prg.Anzeige = ClassProgramm.MyAnzeige.Dienstplan
                    Case 2 'Zeitkonten
                        .PanelTabPageLinks2.BringToFront()
                        .PanelTabPageLinks2.Visible = True
                        ' When entry 33 of the user's Rechte is 0, the Zeitkonten list is fixed to
                        ' the entry that equals the user's name in benutzer and is then disabled.
                        If Rechte(user, 33) = 0 Then
                            For v = 0 To .ListBoxMitarbeiterZeitkonten.Items.Count - 1
                                If .ListBoxMitarbeiterZeitkonten.Items(v) = benutzer(user, 0) Then
                                    .ListBoxMitarbeiterZeitkonten.SelectedIndex = v
                                    ' The same index is set in ListBoxMitarbeiter, which relies on
                                    ' both lists holding the names in the same order.
                                    .ListBoxMitarbeiter.SelectedIndex = v
                                End If
                            Next
                            .ListBoxMitarbeiterZeitkonten.Enabled = False
                        Else
                            .ListBoxMitarbeiterZeitkonten.Enabled = True
                        End If
                        .ToolStripMenuItemMonatLöschen.Visible = True
                        My.Settings.AnzeigeMitarbeiter = True
                        .RadioButtonMitarbeiter.Checked = True
                        .RadioButtonStatistikMitarbeiter.Checked = True
                        prg.Anzeige = ClassProgramm.MyAnzeige.Zeiten
                        prg.setTeamMitarbeiterButtons(True)
                    Case 3
                        .PanelTabPageLinks3.BringToFront()
                        .PanelTabPageLinks3.Visible = True
                        prg.Anzeige = ClassProgramm.MyAnzeige.Punkte
                        ClassAnzeige.InitAnzeige() 'Punkte
                    Case 4
                        .PanelTabPageLinks4.BringToFront()
                        .ListBoxStatistikMitarbeiter.Enabled = True
                        .RadioButtonStatistikMitarbeiter.Enabled = True
                        .PanelTabPageLinks4.Visible = True
                        prg.Anzeige = ClassProgramm.MyAnzeige.Statistik
                        ClassAnzeige.InitAnzeige()
                    Case 5
                        ' Schichtplan reuses panel 4 from Statistik but hides and disables the
                        ' name list and its radio button.
                        .PanelTabPageLinks4.BringToFront()
                        .ListBoxStatistikMitarbeiter.Enabled = False
                        .RadioButtonStatistikMitarbeiter.Enabled = False
                        .ListBoxStatistikMitarbeiter.Visible = False
                        .RadioButtonStatistikMitarbeiter.Visible = False
                        .PanelTabPageLinks4.Visible = True
                        prg.Anzeige = ClassProgramm.MyAnzeige.Schichtplan
                        prg.setTeamMitarbeiterButtons(False)
                        ClassAnzeige.InitAnzeige()
                End Select
            End With
        End If
        ' For Dienstplan, a chosen team view only resets the team buttons. Otherwise the display
        ' is rebuilt, even if Dienstplan was already selected.
        If prg.Anzeige = ClassProgramm.MyAnzeige.Dienstplan Then
            If FrmMain.RadioButtonMitarbeiter.Checked And My.Settings.DienstplanTeamGewählt Then
                prg.setTeamMitarbeiterButtons(False)
            Else
                ClassAnzeige.InitAnzeige()
            End If
        End If
    End Sub
End Class
''' <summary>
''' A named team with a numeric Id and a list of member names. All teams are kept in ModInit.teams,
''' keyed by name.
''' </summary>
Public Class ClassTeam
    ' *************** INT ******************************
    Private i1 As Integer
    Private Shared share1 As Integer
    ' *************** STRING ******************************
    Private s1 As String
    Public Mitarbeiter As List(Of String)
    Public Property Id As Integer
        Get
            Return i1
        End Get
        Set(ByVal Value As Integer)
            i1 = Value
        End Set
    End Property
    ''' <summary>
    ''' Shared counter behind the Ids. It is never reset here, so Ids keep rising across all teams
    ''' created in a run and start at 1.
    ''' </summary>
    Public Shared Property AutoWert As Integer
        Get
            Return share1
        End Get
        Set(ByVal Value As Integer)
            share1 = Value
        End Set
    End Property
    Public Property name As String
        Get
            Return s1
        End Get
        Set(ByVal Value As String)
            s1 = Value
        End Set
    End Property

    ''' <summary>
    ''' Creates the team with an empty member list and registers it under its name. AutoWert is
    ''' raised before the insert, so a failed insert still uses up that number.
    ''' </summary>
    Public Shared Sub AddTeam(name As String)
        Dim t As New ClassTeam
        AutoWert = AutoWert + 1
        t.name = name
        t.Id = AutoWert
        t.Mitarbeiter = New List(Of String)
        ' The name is the key, so a later lookup in GetMitarbeiterInTeam must pass the same name
        ' exactly.
        ModInit.teams.Add(t.name, t)
    End Sub
    Public Sub AddMitarbeiter(name As String)
        Mitarbeiter.Add(name)
    End Sub
    ''' <summary>
    ''' Returns True only when the team exists and one of its members equals the given name. The
    ''' member list is searched in order, so duplicate entries do no harm.
    ''' </summary>
    Public Shared Function GetMitarbeiterInTeam(mitarbeiter As String, team As String) As Boolean
        'zunächst überprüfen, ob überhaupt Teams hinzugefügt wurden
        If ModInit.teams.Count > 0 AndAlso ModInit.teams.ContainsKey(team) Then
            ' An empty team list or a name missing from the list returns False.
            For Each m In ModInit.teams.Item(team).Mitarbeiter
                If m = mitarbeiter Then Return True
            Next
        End If
        Return False
    End Function
End Class
