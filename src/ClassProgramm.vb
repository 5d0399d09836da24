Imports System.Convert
Imports System.Drawing.Drawing2D
Imports System.Xml
Imports System.Net.NetworkInformation
Imports System.Drawing
''' <summary>
''' Holds display state, print and title settings and downloaded version data in one instance, which
''' the shown code reaches as prg. It also fills, enables and restricts the main form's controls
''' from the shared teams, ma, box, benutzer and Rechte data.
''' </summary>
Public Class ClassProgramm

    ''' <summary>
    ''' Selects which view is shown; clear and menuesEinschalten both reset it to Dienstplan (0),
    ''' which is also the default of the backing field.
    ''' </summary>
    Public Enum MyAnzeige
        Dienstplan = 0
        Zeiten = 1
        Punkte = 2
        Statistik = 3
        Schichtplan = 4

    End Enum

    Public Enum MySicherheit
        Pinnummer = 1
    End Enum

    'Dienstplaneigenschaften
    Private i1 As Single, i2 As Single, i3 As Single, i4 As Single, i5 As Single
    ''' <summary>
    ''' teamwahlWert is the backing field of Teamwahl, and clear resets it to 0.
    ''' </summary>
    Private teamwahlWert As Integer, i7 As Integer, i8 As Integer, i9 As Integer, i10 As Integer
    Private s1 As String, s2 As String, s3 As String, s4 As String, s5 As String, s6 As String, s7 As String
    Private s14 As String, s15 As String, s17 As String
    Private b1 As Boolean, b2 As Boolean
    Public druckVorschau As Boolean, schichtenBerechnung As Boolean, legendeEigen As Boolean
    ''' <summary>
    ''' clear resets titel and titelZeiten to their default headings.
    ''' </summary>
    Public titel As String, titelZeiten As String, legende As String
    ''' <summary>
    ''' monatStart is the first month of the plan year: GetFerien assigns days in earlier months to
    ''' jahr + 1 and all other days to jahr.
    ''' </summary>
    Public monat As Integer, jahr As Integer, tag As Integer, monatStart As Integer
    Public sicherheitsStufe As Integer, lizenzFehler As Integer
    Public wochendruckMonat As Integer, wochendruckTag As Integer
    ''' <summary>
    ''' VB array bounds are inclusive, so this holds 101 by 11 values, indexes 0 to 100 and 0 to 10.
    ''' </summary>
    Public schichtMindestbesetzung(100, 10) As Integer
    Public dateiSelect As String
    Public ausdruckDrehung As String, fußzeile As String
    Public LizenzmissbrauchFreischalten As Boolean, exclusiv As Boolean
    ''' <summary>
    ''' In VB.NET the single As String applies to all three names. GetUpdate fills them from the
    ''' version list, and they stay Nothing if the program's element is never found.
    ''' </summary>
    Public VersionAktuell, VersionAktuellLink, VersionNews As String
    Public VersionUpgrade, VersionUpgradeLink, VersionUpgradePreis, VersionUpgradeNews As String
    Public tempDateien() As String
    Public filenameLock As String

    ''' <summary>
    ''' Backing field of Anzeige; its default value 0 corresponds to MyAnzeige.Dienstplan.
    ''' </summary>
    Private anzeigeWert As MyAnzeige



#Region "Konstrukor"

    ''' <summary>
    ''' Returns the physical address of the first interface from GetAllNetworkInterfaces, as hex
    ''' digits with no separators. If that throws, for example because the array is empty, the
    ''' exception is swallowed and the implicit return variable stays Nothing.
    ''' </summary>
    Function getMacAddress() As String
        Try

            getMacAddress = NetworkInterface.GetAllNetworkInterfaces()(0).GetPhysicalAddress.ToString()
        Catch ex As Exception

        End Try

    End Function


    Property Anzeige() As MyAnzeige
        Get
            Return anzeigeWert
        End Get
        Set(ByVal ANZEIGE_INIT As MyAnzeige)
            anzeigeWert = ANZEIGE_INIT
        End Set
    End Property

    Property Teamwahl() As Integer
        Get
            Return teamwahlWert
        End Get
        Set(ByVal TEAMWAHL_INIT As Integer)
            teamwahlWert = TEAMWAHL_INIT
        End Set
    End Property

#End Region

#Region "drucken"


    ''' <summary>
    ''' Fills one plan cell with col. With planen False the whole rectangle is filled. With planen
    ''' True only the lower right triangle is filled, through the top right, bottom right and bottom
    ''' left corners. For rec at (0,0) with size 20 by 10, the points are (20,0), (20,10) and
    ''' (0,10).
    ''' </summary>
    Sub paintDienstplanRec(ByVal gr As Graphics, ByVal col As Color, ByVal rec As RectangleF, ByVal planen As Boolean)
        Dim ar(2) As PointF
        If planen Then
            ar(0).X = rec.X + rec.Width
            ar(0).Y = rec.Y
            ar(1).X = rec.X + rec.Width
            ar(1).Y = rec.Y + rec.Height
            ar(2).X = rec.X
            ar(2).Y = rec.Y + rec.Height
        End If
        ' In 3D mode a vertical gradient runs from col to the lighter shade that sf.FarbeHeller
        ' returns for the configured strength. SetBlendTriangularShape(0.3F) puts the full lighter
        ' colour at 30 % of the height and falls back to col at the top and bottom edges.
        If My.Settings.Anzeige3D Then
            Dim lgBr As New Drawing2D.LinearGradientBrush(rec, col, sf.FarbeHeller(col, ToInt32(My.Settings.Anzeige3DStärke)), LinearGradientMode.Vertical)
            lgBr.SetBlendTriangularShape(0.3F)
            If planen Then
                gr.FillPolygon(lgBr, ar)
            Else
                gr.FillRectangle(lgBr, rec)
            End If
            ' The gradient brush is disposed explicitly, while the solid brush below is released
            ' by Using; either way the GDI+ brush is freed after each cell.
            lgBr.Dispose()
        Else
            Using sBr As New SolidBrush(col)
                If planen Then
                    gr.FillPolygon(sBr, ar)
                Else
                    gr.FillRectangle(sBr, rec)
                End If
            End Using

        End If

    End Sub

#End Region
    ''' <summary>
    ''' Rebuilds the team combos and the three member lists from teams and ma, selects the first
    ''' entry of each, and relabels the entry menu items from box. Only then does it rebuild malist
    ''' and refresh the display, so both see the new maSel and teamSel.
    ''' </summary>
    Sub ComboFill()
        With FrmMain
            .ComboBoxTeamwahl.Items.Clear()
            .ComboBoxStatistikTeam.Items.Clear()
            .ListBoxStatistikMitarbeiter.Items.Clear()
            .ListBoxMitarbeiter.Items.Clear()
            .ListBoxMitarbeiterZeitkonten.Items.Clear()
            For Each t As ClassTeam In teams.Values
                ' When right 19 is 0, a team is listed only if its Mitarbeiter contain the current
                ' user's benutzer(user, 0) value. The add runs once per matching entry, so a name
                ' that appears twice in one team lists that team twice.
                If Rechte(user, 19) = 0 Then
                    For Each m As String In t.Mitarbeiter
                        If m = benutzer(user, 0) Then
                            .ComboBoxTeamwahl.Items.Add(t.name)
                            .ComboBoxStatistikTeam.Items.Add(t.name)
                        End If
                    Next
                Else
                    .ComboBoxTeamwahl.Items.Add(t.name)
                    .ComboBoxStatistikTeam.Items.Add(t.name)
                End If
            Next

            ' Every member in ma is listed in all three lists, regardless of rights, in the order
            ' the collection enumerates.
            For Each m As Class_Mitglieder In ma.Values
                .ListBoxMitarbeiter.Items.Add(m.name)
                .ListBoxMitarbeiterZeitkonten.Items.Add(m.name)
                .ListBoxStatistikMitarbeiter.Items.Add(m.name)
            Next

            If .ListBoxMitarbeiter.Items.Count > 0 Then
                .ListBoxMitarbeiter.SelectedIndex = 0
                ' The selected text is used as the key into ma, so the lookup relies on ma being
                ' keyed by the same name that was listed.
                maSel = ma(.ListBoxMitarbeiter.SelectedItem)

            Else
                maSel = Nothing
            End If
            If .ListBoxMitarbeiterZeitkonten.Items.Count > 0 Then
                .ListBoxMitarbeiterZeitkonten.SelectedIndex = 0
            End If
            If .ListBoxStatistikMitarbeiter.Items.Count > 0 Then
                .ListBoxStatistikMitarbeiter.SelectedIndex = 0
            End If
            ' If no team was listed, the view is forced to single members: the team radio button
            ' and combos are disabled and teamSel becomes teamKein.
            If .ComboBoxTeamwahl.Items.Count > 0 Then
                .ComboBoxTeamwahl.SelectedIndex = 0
                .ComboBoxTeamwahl.Enabled = True
                .ComboBoxStatistikTeam.SelectedIndex = 0
                .ComboBoxStatistikTeam.Enabled = True
                .RadioButtonTeam.Enabled = True
            Else
                My.Settings.AnzeigeMitarbeiter = True
                .RadioButtonTeam.Checked = False
                .RadioButtonTeam.Enabled = False
                .ComboBoxTeamwahl.Enabled = False
                .ComboBoxStatistikTeam.Enabled = False
                .RadioButtonMitarbeiter.Checked = True
                teamSel = teamKein
            End If
            If .ComboBoxStatistikTeam.Items.Count > 0 Then
                .ComboBoxStatistikTeam.SelectedIndex = 0
            End If
            ' Menu captions come from the Bezeichnung of the box entry with the same key, so
            ' renamed entries show up the next time this runs.
            .MenuItemUrlaub.Text = box("Urlaub").Bezeichnung
            .MenuItemUrlaubHalb.Text = box("UrlaubHalb").Bezeichnung
            .MenuItemDienstreise.Text = box("Dienstreise").Bezeichnung
            .MenuItemKrank.Text = box("Krank").Bezeichnung
            .MenuItemLehrgang.Text = box("Lehrgang").Bezeichnung
            .MenuItem31.Text = box("Überzeit").Bezeichnung
            .MenuItem34.Text = box("Gleittag").Bezeichnung
            .MenuItemSchicht1.Text = box("Schicht1").Bezeichnung
            .MenuItemSchicht2.Text = box("Schicht2").Bezeichnung
            .MenuItemSchicht3.Text = box("Schicht3").Bezeichnung
            .MenuItemSchicht4.Text = box("Schicht4").Bezeichnung
            .MenuItemSchicht5.Text = box("Schicht5").Bezeichnung
            .MenuItemSchicht6.Text = box("Schicht6").Bezeichnung
            .MenuItemSchicht7.Text = box("Schicht7").Bezeichnung
            .MenuItemSchicht8.Text = box("Schicht8").Bezeichnung
            .MenuItemschicht9.Text = box("Schicht9").Bezeichnung
            .MenuItemSchicht10.Text = box("Schicht10").Bezeichnung
            .MenuItemSonstiges1.Text = box("Sonstiges1").Bezeichnung
            .MenuItemSonstiges2.Text = box("Sonstiges2").Bezeichnung
            .MenuItemSonstiges3.Text = box("Sonstiges3").Bezeichnung
            .MenuItemSonstiges4.Text = box("Sonstiges4").Bezeichnung
            .MenuItemSonstiges5.Text = box("Sonstiges5").Bezeichnung
            .MenuItemSonstiges6.Text = box("Sonstiges6").Bezeichnung
            .MenuItemSonstiges7.Text = box("Sonstiges7").Bezeichnung
            .MenuItemSonstiges8.Text = box("Sonstiges8").Bezeichnung
            .MenuItemSonstiges9.Text = box("Sonstiges9").Bezeichnung
            .MenuItemSonstiges10.Text = box("Sonstiges10").Bezeichnung
            .MenuItemSonstiges11.Text = box("Sonstiges11").Bezeichnung
            .MenuItemSonstiges12.Text = box("Sonstiges12").Bezeichnung
            .MenuItemSonstiges13.Text = box("Sonstiges13").Bezeichnung
            .MenuItemSonstiges14.Text = box("Sonstiges14").Bezeichnung
            .MenuItemSonstiges15.Text = box("Sonstiges15").Bezeichnung
            .MenuItemSonstiges16.Text = box("Sonstiges16").Bezeichnung
            .MenuItemSonstiges17.Text = box("Sonstiges17").Bezeichnung
            .MenuItemSonstiges18.Text = box("Sonstiges18").Bezeichnung
            .MenuItemSonstiges19.Text = box("Sonstiges19").Bezeichnung
            .MenuItemSonstiges20.Text = box("Sonstiges20").Bezeichnung
            .MenuItemSonstiges21.Text = box("Sonstiges21").Bezeichnung
            .MenuItemSonstiges22.Text = box("Sonstiges22").Bezeichnung
            .MenuItemSonstiges23.Text = box("Sonstiges23").Bezeichnung
            .MenuItemSonstiges24.Text = box("Sonstiges24").Bezeichnung
            .MenuItemSonstiges25.Text = box("Sonstiges25").Bezeichnung
            .MenuItemSonstiges26.Text = box("Sonstiges26").Bezeichnung
            .MenuItemSonstiges27.Text = box("Sonstiges27").Bezeichnung
            .MenuItemSonstiges28.Text = box("Sonstiges28").Bezeichnung
            .MenuItemSonstiges29.Text = box("Sonstiges29").Bezeichnung
            .MenuItemSonstiges30.Text = box("Sonstiges30").Bezeichnung
            .MenuItemSonstiges31.Text = box("Sonstiges31").Bezeichnung
            .MenuItemSonstiges32.Text = box("Sonstiges32").Bezeichnung
            .MenuItemSonstiges33.Text = box("Sonstiges33").Bezeichnung
            .MenuItemSonstiges34.Text = box("Sonstiges34").Bezeichnung
            .MenuItemSonstiges35.Text = box("Sonstiges35").Bezeichnung
            .MenuItemSonstiges36.Text = box("Sonstiges36").Bezeichnung
            .MenuItemSonstiges37.Text = box("Sonstiges37").Bezeichnung
            .MenuItemSonstiges38.Text = box("Sonstiges38").Bezeichnung
            .MenuItemSonstiges39.Text = box("Sonstiges39").Bezeichnung
            .MenuItemSonstiges40.Text = box("Sonstiges40").Bezeichnung
        End With
        ' These two calls come last because they work from the selections made above.
        Class_Mitglieder.createMalist()
        ClassAnzeige.refresh()
    End Sub
    ''' <summary>
    ''' Unlocks the tab buttons, toolbar and menus once a plan is loaded, and switches to the
    ''' Dienstplan view with left button 1. setRechte runs at the end so that rights can disable or
    ''' hide again what was enabled here.
    ''' </summary>
    Sub menuesEinschalten()

        With FrmMain
            .Panel1.Enabled = True
            .PictureBoxTabPageLinks2.Enabled = True
            .PictureBoxTabPageLinks3.Enabled = True
            .PictureBoxTabPageLinks4.Enabled = True
            .PictureBoxTabPageLinks5.Enabled = True
            .PictureBoxTabPageLinks6.Enabled = True
            prg.Anzeige = ClassProgramm.MyAnzeige.Dienstplan

            tab.selectButtonLinks(1)
            .ToolStripButtonDrucken.Enabled = True
            .ToolStripButtonMitarbeiter.Enabled = True
            .ToolStripButtonNotizen.Enabled = True
            .ToolStripButtonSicherheit.Enabled = True
            .ToolStripButtonSpeichern.Enabled = True
            .ToolStripButtonOptionen.Enabled = True
            .ToolStripButtonSchnelldruck.Enabled = True


            .ToolStripMenuItemBearbeiten.Enabled = True
            .ExportAlsBilddateiToolStripMenuItem.Enabled = True
            .ExportAlsExcelCSVToolStripMenuItem.Enabled = True
            .VorjahresdatenÜbernehmenToolStripMenuItem.Enabled = True
            .MailSendenToolStripMenuItem.Enabled = True
            .TabControl1.Visible = True
            ' Setting SelectedIndex to 0 requires ComboBoxPunkte to already hold at least one
            ' item, otherwise WinForms throws ArgumentOutOfRangeException.
            .ComboBoxPunkte.SelectedIndex = 0
        End With
        setRechte()

    End Sub
    ''' <summary>
    ''' Rebuilds the entry combo with 65 items in a fixed order. Index 0 is the prompt and 1 is
    ''' "Kein Eintrag". Indexes 2 to 8 are the seven absence entries and 9 to 11 are the Schichten
    ''' header block. Indexes 12 to 21 are Schicht1 to Schicht10, 22 to 24 are the Sonstiges header
    ''' block, and 25 to 64 are Sonstiges1 to Sonstiges40. Adding or removing an item shifts every
    ''' index after it.
    ''' </summary>
    Sub setEinträge()
        With FrmMain
            .ComboBoxEintrag.Items.Clear()
            .ComboBoxEintrag.Items.Add("Eintrag wählen")
            .ComboBoxEintrag.Items.Add("Kein Eintrag")
            ' Each item reads "KurzBezeichnung = Bezeichnung"; for example, short "U" and name
            ' "Urlaub" give "U = Urlaub".
            .ComboBoxEintrag.Items.Add(box("Urlaub").KurzBezeichnung & " = " & box("Urlaub").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("UrlaubHalb").KurzBezeichnung & " = " & box("UrlaubHalb").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Krank").KurzBezeichnung & " = " & box("Krank").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Dienstreise").KurzBezeichnung & " = " & box("Dienstreise").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Lehrgang").KurzBezeichnung & " = " & box("Lehrgang").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Überzeit").KurzBezeichnung & " = " & box("Überzeit").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Gleittag").KurzBezeichnung & " = " & box("Gleittag").Bezeichnung)
            .ComboBoxEintrag.Items.Add("--------------------------------")
            .ComboBoxEintrag.Items.Add("Schichten")
            .ComboBoxEintrag.Items.Add("--------------------------------")
            .ComboBoxEintrag.Items.Add(box("Schicht1").KurzBezeichnung & " = " & box("Schicht1").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Schicht2").KurzBezeichnung & " = " & box("Schicht2").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Schicht3").KurzBezeichnung & " = " & box("Schicht3").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Schicht4").KurzBezeichnung & " = " & box("Schicht4").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Schicht5").KurzBezeichnung & " = " & box("Schicht5").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Schicht6").KurzBezeichnung & " = " & box("Schicht6").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Schicht7").KurzBezeichnung & " = " & box("Schicht7").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Schicht8").KurzBezeichnung & " = " & box("Schicht8").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Schicht9").KurzBezeichnung & " = " & box("Schicht9").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Schicht10").KurzBezeichnung & " = " & box("Schicht10").Bezeichnung)
            .ComboBoxEintrag.Items.Add("--------------------------------")
            .ComboBoxEintrag.Items.Add("Sonstiges")
            .ComboBoxEintrag.Items.Add("--------------------------------")
            .ComboBoxEintrag.Items.Add(box("Sonstiges1").KurzBezeichnung & " = " & box("Sonstiges1").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Sonstiges2").KurzBezeichnung & " = " & box("Sonstiges2").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Sonstiges3").KurzBezeichnung & " = " & box("Sonstiges3").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Sonstiges4").KurzBezeichnung & " = " & box("Sonstiges4").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Sonstiges5").KurzBezeichnung & " = " & box("Sonstiges5").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Sonstiges6").KurzBezeichnung & " = " & box("Sonstiges6").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Sonstiges7").KurzBezeichnung & " = " & box("Sonstiges7").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Sonstiges8").KurzBezeichnung & " = " & box("Sonstiges8").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Sonstiges9").KurzBezeichnung & " = " & box("Sonstiges9").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Sonstiges10").KurzBezeichnung & " = " & box("Sonstiges10").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Sonstiges11").KurzBezeichnung & " = " & box("Sonstiges11").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Sonstiges12").KurzBezeichnung & " = " & box("Sonstiges12").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Sonstiges13").KurzBezeichnung & " = " & box("Sonstiges13").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Sonstiges14").KurzBezeichnung & " = " & box("Sonstiges14").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Sonstiges15").KurzBezeichnung & " = " & box("Sonstiges15").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Sonstiges16").KurzBezeichnung & " = " & box("Sonstiges16").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Sonstiges17").KurzBezeichnung & " = " & box("Sonstiges17").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Sonstiges18").KurzBezeichnung & " = " & box("Sonstiges18").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Sonstiges19").KurzBezeichnung & " = " & box("Sonstiges19").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Sonstiges20").KurzBezeichnung & " = " & box("Sonstiges20").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Sonstiges21").KurzBezeichnung & " = " & box("Sonstiges21").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Sonstiges22").KurzBezeichnung & " = " & box("Sonstiges22").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Sonstiges23").KurzBezeichnung & " = " & box("Sonstiges23").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Sonstiges24").KurzBezeichnung & " = " & box("Sonstiges24").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Sonstiges25").KurzBezeichnung & " = " & box("Sonstiges25").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Sonstiges26").KurzBezeichnung & " = " & box("Sonstiges26").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Sonstiges27").KurzBezeichnung & " = " & box("Sonstiges27").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Sonstiges28").KurzBezeichnung & " = " & box("Sonstiges28").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Sonstiges29").KurzBezeichnung & " = " & box("Sonstiges29").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Sonstiges30").KurzBezeichnung & " = " & box("Sonstiges30").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Sonstiges31").KurzBezeichnung & " = " & box("Sonstiges31").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Sonstiges32").KurzBezeichnung & " = " & box("Sonstiges32").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Sonstiges33").KurzBezeichnung & " = " & box("Sonstiges33").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Sonstiges34").KurzBezeichnung & " = " & box("Sonstiges34").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Sonstiges35").KurzBezeichnung & " = " & box("Sonstiges35").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Sonstiges36").KurzBezeichnung & " = " & box("Sonstiges36").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Sonstiges37").KurzBezeichnung & " = " & box("Sonstiges37").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Sonstiges38").KurzBezeichnung & " = " & box("Sonstiges38").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Sonstiges39").KurzBezeichnung & " = " & box("Sonstiges39").Bezeichnung)
            .ComboBoxEintrag.Items.Add(box("Sonstiges40").KurzBezeichnung & " = " & box("Sonstiges40").Bezeichnung)
            ' Selecting the prompt and moving focus to the picture box leaves the combo showing no
            ' chosen entry.
            .ComboBoxEintrag.SelectedIndex = 0
            .PictureBox1.Focus()
        End With
    End Sub
    ''' <summary>
    ''' Applies the current user's rights. A Rechte(user, n) value of 0 disables or hides the
    ''' related controls, and any other value enables or shows them. Each branch sets the state both
    ''' ways, so running it again after a change of user or rights fully updates the form.
    ''' </summary>
    Sub setRechte()
        With FrmMain
            If Rechte(user, 0) = 0 Then
                .ToolStripMenuItemSicherheit.Enabled = False
                .ToolStripButtonSicherheit.Enabled = False
            Else
                .ToolStripMenuItemSicherheit.Enabled = True
                .ToolStripButtonSicherheit.Enabled = True
            End If
            If Rechte(user, 1) = 0 Then
                FrmMain.ToolStripMenuItemOptionen.Enabled = False
                FrmMain.ToolStripButtonOptionen.Enabled = False
                .ToolStripButtonSchichten.Enabled = False
                .LinkLabelBezeichnungen.Enabled = False
                .LinkLabelFarben.Enabled = False
                .LinkLabelFonts.Enabled = False

            Else
                FrmMain.ToolStripMenuItemOptionen.Enabled = True
                FrmMain.ToolStripButtonOptionen.Enabled = True
                .ToolStripButtonSchichten.Enabled = True
                .LinkLabelBezeichnungen.Enabled = True
                .LinkLabelFarben.Enabled = True
                .LinkLabelFonts.Enabled = True
            End If

            ' Tab buttons 3, 4 and 5 are hidden rather than disabled when the matching right (5,
            ' 31 or 24) is 0.
            If Rechte(user, 31) = 0 Then
                .PictureBoxTabPageLinks4.Visible = False
            Else
                .PictureBoxTabPageLinks4.Visible = True
            End If
            If Rechte(user, 2) = 0 Then
                .ToolStripMenuItemDrucken.Enabled = False
                .ToolStripButtonDrucken.Enabled = False
                .ToolStripButtonSchnelldruck.Enabled = False
            Else
                .ToolStripMenuItemDrucken.Enabled = True
                .ToolStripButtonDrucken.Enabled = True
                .ToolStripButtonSchnelldruck.Enabled = True
            End If
            If Rechte(user, 3) = 0 Then
                FrmMain.ToolStripMenuItemFeiertage.Enabled = False
            Else
                FrmMain.ToolStripMenuItemFeiertage.Enabled = True
            End If

            If Rechte(user, 5) = 0 Then
                .PictureBoxTabPageLinks3.Visible = False
            Else
                .PictureBoxTabPageLinks3.Visible = True
            End If
            If Rechte(user, 6) = 0 Then
                FrmMain.ToolStripMenuItemMitarbeiter.Enabled = False
                FrmMain.ToolStripButtonMitarbeiter.Enabled = False

            Else
                FrmMain.ToolStripMenuItemMitarbeiter.Enabled = True
                FrmMain.ToolStripButtonMitarbeiter.Enabled = True
            End If
            If Rechte(user, 7) = 0 Then
                FrmMain.ToolStripMenuItemSpeichern.Enabled = False
                FrmMain.ToolStripButtonSpeichern.Enabled = False
            Else
                FrmMain.ToolStripMenuItemSpeichern.Enabled = True
                FrmMain.ToolStripButtonSpeichern.Enabled = True
            End If
            If Rechte(user, 8) = 0 Then
                FrmMain.ToolStripMenuItemSpeichernUnter.Enabled = False
            Else
                FrmMain.ToolStripMenuItemSpeichernUnter.Enabled = True
            End If

            If Rechte(user, 9) = 0 Then
                FrmMain.ToolStripMenuItemÖffnen.Enabled = False
                FrmMain.ToolStripButtonÖffnen.Enabled = False
            Else
                FrmMain.ToolStripMenuItemÖffnen.Enabled = True
                FrmMain.ToolStripButtonÖffnen.Enabled = True
            End If

            If Rechte(user, 10) = 0 Then
                FrmMain.ToolStripMenuItemNeu.Enabled = False
                FrmMain.ToolStripButtonNeu.Enabled = False
            Else
                FrmMain.ToolStripMenuItemNeu.Enabled = True
                FrmMain.ToolStripButtonNeu.Enabled = True
            End If
            If Rechte(user, 24) = 0 Then
                .PictureBoxTabPageLinks5.Visible = False
            Else
                .PictureBoxTabPageLinks5.Visible = True
            End If
            ' The team choice is disabled when right 15 is 0. ComboFill and menuesEinschalten do
            ' not touch this setting after it is made here.
            If Rechte(user, 15) = 0 And Rechte(user, 15) = 0 Then
                .ComboBoxTeamwahl.Enabled = False


            Else
                .ComboBoxTeamwahl.Enabled = True
            End If

        End With
    End Sub

    ''' <summary>
    ''' Resets everything to a new, empty plan: members and teams, the box entries, the display
    ''' flags, titles, print orientation, point names, the user table with its rights, the point day
    ''' values, page margins and appointment sizes.
    ''' </summary>
    Sub clear()

        clearMitarbeiter()
        ModInit.initBox()
        My.Settings.AnzeigeAnwesenheit = False
        prg.Anzeige = ClassProgramm.MyAnzeige.Dienstplan
        My.Settings.AnzeigeMitarbeiter = True
        ausdruckDrehung = "qwerformat"
        schichtenBerechnung = False
        sicherheitsStufe = 0
        Teamwahl = 0
        titel = "Dienstplan"
        titelZeiten = "Zeitkonten"
        fußzeile = ""
        punkteWert(1).name = "Ohne Kind"
        punkteWert(2).name = "mit Kind"
        punkteWert(3).name = "Punkte 1"
        punkteWert(4).name = "Punkte 2"
        punkteWert(5).name = "Punkte 3"
        ' Covers users 0 to 1000 and rights 0 to 50, so benutzer and Rechte need at least these
        ' bounds. Every right starts at 1, except right 23, which is 0 for every user.
        For i = 0 To 1000
            benutzer(i, 0) = "" 'Kuerzel
            benutzer(i, 1) = ""
            For j = 0 To 50
                Rechte(i, j) = 1
            Next
            Rechte(i, 23) = 0
        Next
        ' After the reset only user 0 has a name and a password; all other user slots are empty
        ' strings.
        benutzer(0, 0) = "Administrator" 'Kuerzel
        benutzer(0, 1) = "start" 'Passwort

        ' Point sets 1 to 5 are reset over a fixed 31 by 12 day grid, which includes impossible
        ' days such as 31 in a 30-day month. Set 6, which GetFerien fills, is not reset here.
        For teampunkt = 1 To 5
            For i = 1 To 31
                For j = 1 To 12
                    punkteWert(teampunkt).tag(i, j, 1) = "0"
                Next
            Next
        Next
        seite.randlinks = 10
        seite.randoben = 10
        w_termin = 7
        h_termin = 7
        x_termin = 45

    End Sub
    ''' <summary>
    ''' Clears the member selection, malist, teams and ma, then calls ClassTeam.AddTeam with "Alle
    ''' Mitarbeiter". Clearing comes first so that this default team is not removed again.
    ''' </summary>
    Sub clearMitarbeiter()

        maSel = Nothing
        malist.Clear()

        teams.Clear()
        ma.Clear()
        ClassTeam.AddTeam("Alle Mitarbeiter")
    End Sub


    ''' <summary>
    ''' Hides the order menu item and the order toolbar button.
    ''' </summary>
    Sub freischalten()
        FrmMain.ToolStripMenuItemBestellen.Visible = False
        FrmMain.ToolStripButtonBestellen.Visible = False
    End Sub

    ''' <summary>
    ''' Scans feiertag(1) to feiertag(feiertag_ende) and returns True for the first entry whose
    ''' datum equals the date and whose enable is 1. If feiertag_ende is below 1, the loop does not
    ''' run and the result is False. DateSerial rolls over an invalid day, so day 32 of a month is
    ''' treated as the 1st of the next month.
    ''' </summary>
    Function IsFeiertag(ByVal jahr As Integer, ByVal monat As Integer, ByVal tag As Integer) As Boolean
        For i = 1 To feiertag_ende
            If DateSerial(jahr, monat, tag) = feiertag(i).datum And feiertag(i).enable = 1 Then
                IsFeiertag = True
                Exit Function
            End If
        Next
        IsFeiertag = False
    End Function

    ''' <summary>
    ''' Weekday with FirstDayOfWeek.Monday numbers the days 1 for Monday to 7 for Sunday; a
    ''' Wednesday gives 3 and therefore "Mittwoch". Unlike DateSerial, New Date throws on an invalid
    ''' day.
    ''' </summary>
    Function getWochentag(ByVal jahr As Integer, ByVal monat As Integer, ByVal tag As Integer) As String
        Select Case Weekday(New Date(jahr, monat, tag), FirstDayOfWeek.Monday)
            Case 1
                getWochentag = "Montag"
            Case 2
                getWochentag = "Dienstag"
            Case 3
                getWochentag = "Mittwoch"
            Case 4
                getWochentag = "Donnerstag"
            Case 5
                getWochentag = "Freitag"
            Case 6
                getWochentag = "Samstag"
            Case 7
                getWochentag = "Sonntag"
            Case Else
                getWochentag = ""
        End Select

    End Function


    ''' <summary>
    ''' Switches between team view and member view, but only when at least one team is listed. The
    ''' radio buttons on the plan and statistics pages are kept in step, and the statistics and time
    ''' account selections are copied from the main selectors. The code then sets teamSel or maSel,
    ''' rebuilds malist and reinitialises the display.
    ''' </summary>
    Sub setTeamMitarbeiterButtons(ByVal anzeigeMitarbeiter As Boolean)

        If FrmMain.ComboBoxTeamwahl.Items.Count > 0 Then

            My.Settings.AnzeigeMitarbeiter = anzeigeMitarbeiter

            If Not anzeigeMitarbeiter Then
                If Not FrmMain.RadioButtonTeam.Checked Then FrmMain.RadioButtonTeam.Checked = True
                If Not FrmMain.RadioButtonStatistikTeam.Checked Then FrmMain.RadioButtonStatistikTeam.Checked = True
                FrmMain.ComboBoxStatistikTeam.SelectedIndex = FrmMain.ComboBoxTeamwahl.SelectedIndex
                ' The combo text is used as the key into teams, so it must equal the key under
                ' which the team is stored.
                teamSel = teams(FrmMain.ComboBoxTeamwahl.SelectedItem)
            Else
                If Not FrmMain.RadioButtonMitarbeiter.Checked Then FrmMain.RadioButtonMitarbeiter.Checked = True
                If Not FrmMain.RadioButtonStatistikMitarbeiter.Checked Then FrmMain.RadioButtonStatistikMitarbeiter.Checked = True
                ' If ListBoxMitarbeiter has no selection, index -1 is copied and clears the
                ' selection in the other two lists.
                FrmMain.ListBoxMitarbeiterZeitkonten.SelectedIndex = FrmMain.ListBoxMitarbeiter.SelectedIndex
                FrmMain.ListBoxStatistikMitarbeiter.SelectedIndex = FrmMain.ListBoxMitarbeiter.SelectedIndex
                maSel = ma(FrmMain.ListBoxMitarbeiter.SelectedItem)
            End If
            Class_Mitglieder.createMalist()
            ClassAnzeige.InitAnzeige()
        End If

    End Sub

    ''' <summary>
    ''' Downloads the version list and stores the current and upgrade version data. It then records
    ''' any newer version in the settings and, for a full version, checks the invoice number against
    ''' a second list. It returns True only if the whole sequence runs without an exception; on any
    ''' failure it returns False, and fields that were already set keep their new values.
    ''' </summary>
    Function GetUpdate() As Boolean
        Dim xdoc As New XmlDocument

        Try
            xdoc.Load("http://www.dienstplan-service.example/download/version.xml")
            Dim myXmlnodeReader As New XmlNodeReader(xdoc)
            Dim aktProgramm As String = My.Settings.Programmname
            ' The element name is Programmname followed by the characters of Programmversion
            ' before the first dot. For example, "Prog" with version "5.2" gives "Prog5".
            For i = 1 To Len(My.Settings.Programmversion)
                If Mid(My.Settings.Programmversion, i, 1) = "." Then Exit For
                aktProgramm = aktProgramm & Mid(My.Settings.Programmversion, i, 1)
            Next
            ' The first Read moves from the matched element to its text. Every later group of
            ' three Reads steps over an end tag, the next start tag and onto that element's text.
            ' This expects seven text-only child elements in this order: version, link, news,
            ' upgrade version, upgrade link, upgrade news and price. If several elements match,
            ' the last one wins.
            While myXmlnodeReader.ReadToFollowing(aktProgramm)
                myXmlnodeReader.Read()
                VersionAktuell = myXmlnodeReader.Value

                myXmlnodeReader.Read()
                myXmlnodeReader.Read()
                myXmlnodeReader.Read()
                VersionAktuellLink = myXmlnodeReader.Value
                myXmlnodeReader.Read()
                myXmlnodeReader.Read()
                myXmlnodeReader.Read()
                VersionNews = myXmlnodeReader.Value
                myXmlnodeReader.Read()
                myXmlnodeReader.Read()
                myXmlnodeReader.Read()
                VersionUpgrade = myXmlnodeReader.Value
                myXmlnodeReader.Read()
                myXmlnodeReader.Read()
                myXmlnodeReader.Read()
                VersionUpgradeLink = myXmlnodeReader.Value
                myXmlnodeReader.Read()
                myXmlnodeReader.Read()
                myXmlnodeReader.Read()
                VersionUpgradeNews = myXmlnodeReader.Value
                myXmlnodeReader.Read()
                myXmlnodeReader.Read()
                myXmlnodeReader.Read()
                VersionUpgradePreis = myXmlnodeReader.Value
            End While
            ' Clearing both settings first means an update found by an earlier run does not
            ' persist when this run finds none.
            My.Settings.UpdateVorhanden = ""
            My.Settings.UpdatePfad = ""
            ' A full version compares against the current version, and any other version compares
            ' against the upgrade version. Val reads only the leading number, so "5.10" gives 5.1,
            ' which is less than 5.9 from "5.9", and "5.2.1" gives 5.2.
            If sf.vollversion Then
                If Val(prg.VersionAktuell) > Val(My.Settings.Programmversion) Then
                    My.Settings.UpdateVorhanden = prg.VersionAktuell
                    My.Settings.UpdatePfad = prg.VersionAktuellLink
                    FrmMain.ToolStripMenuItemUpdates.Visible = True
                Else
                    ' When no newer version exists, UpdateZähler is reset to 0.
                    My.Settings.UpdateZähler = 0
                End If
            Else
                If Val(prg.VersionUpgrade) > Val(My.Settings.Programmversion) Then
                    My.Settings.UpdateVorhanden = prg.VersionUpgrade
                    My.Settings.UpdatePfad = prg.VersionUpgradeLink
                    FrmMain.ToolStripMenuItemUpdates.Visible = True
                Else
                    My.Settings.UpdateZähler = 0
                End If

            End If
            ' NichtGezahlt starts as False and becomes True if the text of any Nr element equals
            ' setting.Rechnungsnummer. Later matches do not reset it.
            If sf.vollversion Then

                Dim xdoc2 As New XmlDocument

                xdoc2.Load("http://www.dienstplan-service.example/download/vliste.xml")
                Dim myXmlnodeReader2 As New XmlNodeReader(xdoc2)
                My.Settings.NichtGezahlt = False
                While myXmlnodeReader2.ReadToFollowing("Nr")
                    myXmlnodeReader2.Read()
                    If myXmlnodeReader2.Value = setting.Rechnungsnummer Then
                        My.Settings.NichtGezahlt = True
                    End If
                End While
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Downloads the holiday list and, for every element named LandJahr, expands its Start to Ende
    ''' range into single days. Each day that falls in the current plan year is marked "Ferien" in
    ''' punkteWert(6).tag. The function returns the number of days marked. On any error it shows a
    ''' message and returns 0, but days marked before the error remain set.
    ''' </summary>
    Function GetFerien(ByVal LandJahr As String) As Integer
        Dim xdoc As New XmlDocument
        Dim i As Integer = 0
        Try
            xdoc.Load("http://www.dienstplan-service.example/download/ferien.xml")
            Dim myXmlnodeReader As New XmlNodeReader(xdoc)
            Dim attr As String, feiertagStart As Date, feiertagEnde As Date


            While (myXmlnodeReader.Read())
                Select Case myXmlnodeReader.NodeType
                    Case XmlNodeType.Element

                        attr = myXmlnodeReader.Name

                        If myXmlnodeReader.Name = LandJahr Then
                            If myXmlnodeReader.AttributeCount > 0 Then
                                ' Start and Ende default to today, so an element that lacks one of
                                ' them uses today for that end of the range.
                                feiertagStart = Today.Date
                                feiertagEnde = Today.Date
                                While myXmlnodeReader.MoveToNextAttribute()
                                    Select Case myXmlnodeReader.Name
                                        Case "Art"
                                            attr = myXmlnodeReader.Name

                                        Case "Start"
                                            attr = myXmlnodeReader.Name
                                            ' Dates are read as dd.mm.yyyy: characters 1 and 2 are
                                            ' the day, 4 and 5 the month, and the last four the
                                            ' year. The strings are converted implicitly to
                                            ' DateSerial's integer arguments.
                                            feiertagStart = DateSerial(Right(myXmlnodeReader.Value, 4), Mid(myXmlnodeReader.Value, 4, 2), Left(myXmlnodeReader.Value, 2))

                                        Case "Ende"
                                            attr = myXmlnodeReader.Name

                                            feiertagEnde = DateSerial(Right(myXmlnodeReader.Value, 4), Mid(myXmlnodeReader.Value, 4, 2), Left(myXmlnodeReader.Value, 2))
                                    End Select

                                End While
                                ' Only ranges from 0 to 89 days are expanded. A reversed range, or
                                ' one of 90 days or more, marks nothing; a range with Start equal
                                ' to Ende marks one day.
                                If feiertagEnde.Subtract(feiertagStart).Days >= 0 And feiertagEnde.Subtract(feiertagStart).Days < 90 Then
                                    Do Until feiertagStart > feiertagEnde
                                        ' For example, with monatStart 9, a day in March counts
                                        ' only if its year is jahr + 1, and a day in October only
                                        ' if its year is jahr.
                                        If feiertagStart.Month < prg.monatStart Then
                                            If feiertagStart.Year = prg.jahr + 1 Then
                                                punkteWert(6).tag(feiertagStart.Day, feiertagStart.Month, 1) = "Ferien"
                                                ' i counts each marking, so a day covered by two
                                                ' overlapping ranges is counted twice.
                                                i += 1
                                            End If
                                        Else

                                            If feiertagStart.Year = prg.jahr Then
                                                punkteWert(6).tag(feiertagStart.Day, feiertagStart.Month, 1) = "Ferien"
                                                i += 1
                                            End If

                                        End If
                                        feiertagStart = feiertagStart.AddDays(1)
                                    Loop

                                End If
                            End If
                        End If
                End Select

            End While
            myXmlnodeReader = Nothing
            Return i

        Catch ex As Exception
            MessageBox.Show("Fehler beim Laden der Ferientermine: " & ex.Message)
            Return 0
        End Try

    End Function

End Class
