''' <summary>
''' Holds the program-wide state of the open roster (titles, month and year, print options, version
''' data) and the routines that push that state into FrmMain. ComboFill rebuilds the team and member
''' lists and the menu captions. setEinträge builds the entry picker, and setRechte enables or hides
''' controls from the current user's row of Rechte. menuesEinschalten switches the main interface on
''' and ends by calling setRechte, so that rights can withdraw what it has just enabled. clear
''' resets everything to defaults, starting with clearMitarbeiter, and GetUpdate reads remote XML
''' lists and records any newer version in My.Settings.
''' </summary>
Public Class ClassProgramm
    Public druckVorschau As Boolean
    Public schichtenBerechnung As Boolean
    Public legendeEigen As Boolean
    Public titel As String
    Public titelZeiten As String
    Public legende As String
    Public monat As Integer
    Public jahr As Integer
    Public tag As Integer
    Public monatStart As Integer
    Public sicherheitsStufe As Integer
    Public lizenzFehler As Integer
    Public wochendruckMonat As Integer
    Public wochendruckTag As Integer
    ''' <summary>
    ''' Visual Basic array bounds are inclusive, so this is 101 rows (0–100) by 11 columns (0–10) of
    ''' integers.
    ''' </summary>
    Public schichtMindestbesetzung(100, 10) As Integer
    Public dateiSelect As String
    Public ausdruckDrehung As String
    Public fußzeile As String

    Public LizenzmissbrauchFreischalten As Boolean
    Public exclusiv As Boolean

    ''' <summary>
    ''' GetUpdate fills these seven fields from the remote version list, and each stays Nothing
    ''' until a matching element has been read.
    ''' </summary>
    Public VersionAktuell As String
    Public VersionAktuellLink As String
    Public VersionNews As String
    Public VersionUpgrade As String
    Public VersionUpgradeLink As String
    Public VersionUpgradePreis As String
    Public VersionUpgradeNews As String

    Public filenameLock As String

    ''' <summary>
    ''' Of these private fields, i1 to i5 serve as loop counters in clear, Single values used as
    ''' array indices through implicit conversion, and i6 backs Teamwahl.
    ''' </summary>
    Private i1 As Single
    Private i2 As Single
    Private i3 As Single
    Private i4 As Single
    Private i5 As Single
    Private i6 As Integer
    Private i7 As Integer
    Private i8 As Integer
    Private i9 As Integer
    Private i10 As Integer
    Private s1 As String
    Private s2 As String
    Private s3 As String
    Private s4 As String
    Private s5 As String
    Private s6 As String
    Private s7 As String
    Private s14 As String
    Private s15 As String
    Private s17 As String
    Private b1 As Boolean
    Private b2 As Boolean
    ''' <summary>
    ''' Selects which main view is shown; clear and menuesEinschalten both reset it to Dienstplan.
    ''' </summary>
    Enum MyAnzeige
        Dienstplan
        Zeiten
        Punkte
        Statistik
        Schichtplan
    End Enum
    Private a As MyAnzeige
    ''' <summary>
    ''' Uses whichever interface GetAllNetworkInterfaces lists first, so the result depends on the
    ''' order the system reports. PhysicalAddress.ToString gives the bytes as hex digits with no
    ''' separators. If the call throws, or the array is empty and indexing it throws, the Catch
    ''' swallows the error and the function returns Nothing.
    ''' </summary>
    Public Function getMacAddress() As String
        Try
            Dim niclist() As Net.NetworkInformation.NetworkInterface = Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
            Return niclist(0).GetPhysicalAddress.ToString
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Plain wrapper around the field a with no validation; setting it does not redraw anything by
    ''' itself.
    ''' </summary>
    Property Anzeige() As MyAnzeige
        Get
            Return a
        End Get
        Set(ByVal value As MyAnzeige)
            a = value
        End Set
    End Property
    ''' <summary>
    ''' Plain wrapper around i6; clear resets it to 0.
    ''' </summary>
    Property Teamwahl() As Integer
        Get
            Return i6
        End Get
        Set(ByVal value As Integer)
            i6 = value
        End Set
    End Property
    ''' <summary>
    ''' Fills rec with col. When planen is True, only the lower-right triangle is filled, for
    ''' example rec at (10,20) with size 30x10 gives the points (40,20), (40,30) and (10,30).
    ''' </summary>
    Sub paintDienstplanRec(ByVal gr As Graphics, ByVal col As Color, ByVal rec As RectangleF, ByVal planen As Boolean)
        ' With poi(2), the array holds three points, which is exactly the triangle; it is only
        ' filled when planen is set.
        Dim poi(2) As PointF
        If planen Then
            poi(0).X = rec.X + rec.Width
            poi(0).Y = rec.Y
            poi(1).X = rec.X + rec.Width
            poi(1).Y = rec.Y + rec.Height
            poi(2).X = rec.X
            poi(2).Y = rec.Y + rec.Height
        End If
        ' In 3D mode a vertical gradient runs between col and the colour sf.FarbeHeller returns
        ' for the configured strength.
        If My.Settings.Anzeige3D Then
            Dim l As New Drawing2D.LinearGradientBrush(rec, col, sf.FarbeHeller(col, My.Settings.Anzeige3DStärke), Drawing2D.LinearGradientMode.Vertical)
            ' A triangular blend with focus 0.3 puts the second colour at 30 % of the height and
            ' returns to col at both the top and the bottom edge.
            l.SetBlendTriangularShape(0.3)
            If planen Then
                gr.FillPolygon(l, poi)
            Else
                gr.FillRectangle(l, rec)
            End If
            ' This brush is disposed explicitly, while the solid brush below is released by its
            ' Using block.
            l.Dispose()
        Else
            Using b As New SolidBrush(col)
                If planen Then
                    gr.FillPolygon(b, poi)
                Else
                    gr.FillRectangle(b, rec)
                End If
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Clears all five lists first, so calling it again after data changes never leaves duplicate
    ''' entries.
    ''' </summary>
    Sub ComboFill()
        FrmMain.ComboBoxTeamwahl.Items.Clear()
        FrmMain.ComboBoxStatistikTeam.Items.Clear()
        FrmMain.ListBoxStatistikMitarbeiter.Items.Clear()
        FrmMain.ListBoxMitarbeiter.Items.Clear()
        FrmMain.ListBoxMitarbeiterZeitkonten.Items.Clear()
        For Each tea As ClassTeam In teams.Values
            ' A zero in rights column 19 limits the team lists to teams whose Mitarbeiter list
            ' contains the current user's name from benutzer(user, 0). Any other value lists every
            ' team.
            If Rechte(user, 19) = 0 Then
                For Each s As String In tea.Mitarbeiter
                    If s = benutzer(user, 0) Then
                        FrmMain.ComboBoxTeamwahl.Items.Add(tea.name)
                        FrmMain.ComboBoxStatistikTeam.Items.Add(tea.name)
                    End If
                Next
            Else
                FrmMain.ComboBoxTeamwahl.Items.Add(tea.name)
                FrmMain.ComboBoxStatistikTeam.Items.Add(tea.name)
            End If
        Next
        ' Every entry of ma goes into all three member lists in the same enumeration order.
        ' setTeamMitarbeiterButtons relies on this, because it copies one list's index to the
        ' others.
        For Each mitglied As Class_Mitglieder In ma.Values
            FrmMain.ListBoxMitarbeiter.Items.Add(mitglied.name)
            FrmMain.ListBoxMitarbeiterZeitkonten.Items.Add(mitglied.name)
            FrmMain.ListBoxStatistikMitarbeiter.Items.Add(mitglied.name)
        Next
        ' Selects the first member and sets maSel by looking up the selected name in ma; with no
        ' members, maSel becomes Nothing.
        If FrmMain.ListBoxMitarbeiter.Items.Count > 0 Then
            FrmMain.ListBoxMitarbeiter.SelectedIndex = 0
            maSel = ma(FrmMain.ListBoxMitarbeiter.SelectedItem)
        Else
            maSel = Nothing
        End If
        If FrmMain.ListBoxMitarbeiterZeitkonten.Items.Count > 0 Then
            FrmMain.ListBoxMitarbeiterZeitkonten.SelectedIndex = 0
        End If
        If FrmMain.ListBoxStatistikMitarbeiter.Items.Count > 0 Then
            FrmMain.ListBoxStatistikMitarbeiter.SelectedIndex = 0
        End If
        ' If no team could be listed, the display is forced into member mode: the setting is
        ' switched, the team controls are disabled and teamSel falls back to teamKein.
        If FrmMain.ComboBoxTeamwahl.Items.Count > 0 Then
            FrmMain.ComboBoxTeamwahl.SelectedIndex = 0
            FrmMain.ComboBoxTeamwahl.Enabled = True
            FrmMain.ComboBoxStatistikTeam.SelectedIndex = 0
            FrmMain.ComboBoxStatistikTeam.Enabled = True
            FrmMain.RadioButtonTeam.Enabled = True
        Else
            My.Settings.AnzeigeMitarbeiter = True
            FrmMain.RadioButtonTeam.Checked = False
            FrmMain.RadioButtonTeam.Enabled = False
            FrmMain.ComboBoxTeamwahl.Enabled = False
            FrmMain.ComboBoxStatistikTeam.Enabled = False
            FrmMain.RadioButtonMitarbeiter.Checked = True
            teamSel = teamKein
        End If
        If FrmMain.ComboBoxStatistikTeam.Items.Count > 0 Then
            FrmMain.ComboBoxStatistikTeam.SelectedIndex = 0
        End If
        ' Menu captions are taken from the same box keys that setEinträge uses, so renaming an
        ' entry in box changes both the menus and the picker.
        With FrmMain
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

        ' These run last, so the member list and the display are built from the selections made
        ' above.
        Class_Mitglieder.createMalist()
        ClassAnzeige.refresh()
    End Sub
    ''' <summary>
    ''' Enables the side tabs 2–6 and the toolbar. It then calls setRechte last, so that rights can
    ''' disable or hide items that were just enabled. Called in the other order, the rights would be
    ''' overwritten.
    ''' </summary>
    Sub menuesEinschalten()
        With FrmMain
            .Panel1.Enabled = True
            .PictureBoxTabPageLinks2.Enabled = True
            .PictureBoxTabPageLinks3.Enabled = True
            .PictureBoxTabPageLinks4.Enabled = True
            .PictureBoxTabPageLinks5.Enabled = True
            .PictureBoxTabPageLinks6.Enabled = True
            ' Resets the view to Dienstplan and highlights the first side button, so the visible
            ' state matches the view.
            prg.Anzeige = MyAnzeige.Dienstplan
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
            ' Setting SelectedIndex to 0 requires ComboBoxPunkte to hold at least one item,
            ' otherwise WinForms throws ArgumentOutOfRangeException.
            .ComboBoxPunkte.SelectedIndex = 0
            setRechte()
        End With

    End Sub
    ''' <summary>
    ''' Rebuilds the picker in a fixed order. Index 0 is the prompt and 1 is "Kein Eintrag". Indices
    ''' 2–8 are the seven absence types, 9–11 are a separator, a heading and a separator, and 12–21
    ''' are Schicht1 to Schicht10. Indices 22–24 are a separator, a heading and a separator, and
    ''' 25–64 are Sonstiges1 to Sonstiges40, 65 items in all. So Schicht3 sits at index 14, and any
    ''' code that maps the index back to an entry depends on this layout.
    ''' </summary>
    Sub setEinträge()
        FrmMain.ComboBoxEintrag.Items.Clear()
        FrmMain.ComboBoxEintrag.Items.Add("Eintrag wählen")
        FrmMain.ComboBoxEintrag.Items.Add("Kein Eintrag")
        ' Each entry is shown as "short label = full label", read from box under its key.
        FrmMain.ComboBoxEintrag.Items.Add(box("Urlaub").KurzBezeichnung & " = " & box("Urlaub").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("UrlaubHalb").KurzBezeichnung & " = " & box("UrlaubHalb").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Krank").KurzBezeichnung & " = " & box("Krank").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Dienstreise").KurzBezeichnung & " = " & box("Dienstreise").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Lehrgang").KurzBezeichnung & " = " & box("Lehrgang").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Überzeit").KurzBezeichnung & " = " & box("Überzeit").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Gleittag").KurzBezeichnung & " = " & box("Gleittag").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add("--------------------------------")
        FrmMain.ComboBoxEintrag.Items.Add("Schichten")
        FrmMain.ComboBoxEintrag.Items.Add("--------------------------------")
        FrmMain.ComboBoxEintrag.Items.Add(box("Schicht1").KurzBezeichnung & " = " & box("Schicht1").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Schicht2").KurzBezeichnung & " = " & box("Schicht2").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Schicht3").KurzBezeichnung & " = " & box("Schicht3").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Schicht4").KurzBezeichnung & " = " & box("Schicht4").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Schicht5").KurzBezeichnung & " = " & box("Schicht5").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Schicht6").KurzBezeichnung & " = " & box("Schicht6").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Schicht7").KurzBezeichnung & " = " & box("Schicht7").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Schicht8").KurzBezeichnung & " = " & box("Schicht8").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Schicht9").KurzBezeichnung & " = " & box("Schicht9").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Schicht10").KurzBezeichnung & " = " & box("Schicht10").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add("--------------------------------")
        FrmMain.ComboBoxEintrag.Items.Add("Sonstiges")
        FrmMain.ComboBoxEintrag.Items.Add("--------------------------------")
        FrmMain.ComboBoxEintrag.Items.Add(box("Sonstiges1").KurzBezeichnung & " = " & box("Sonstiges1").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Sonstiges2").KurzBezeichnung & " = " & box("Sonstiges2").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Sonstiges3").KurzBezeichnung & " = " & box("Sonstiges3").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Sonstiges4").KurzBezeichnung & " = " & box("Sonstiges4").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Sonstiges5").KurzBezeichnung & " = " & box("Sonstiges5").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Sonstiges6").KurzBezeichnung & " = " & box("Sonstiges6").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Sonstiges7").KurzBezeichnung & " = " & box("Sonstiges7").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Sonstiges8").KurzBezeichnung & " = " & box("Sonstiges8").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Sonstiges9").KurzBezeichnung & " = " & box("Sonstiges9").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Sonstiges10").KurzBezeichnung & " = " & box("Sonstiges10").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Sonstiges11").KurzBezeichnung & " = " & box("Sonstiges11").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Sonstiges12").KurzBezeichnung & " = " & box("Sonstiges12").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Sonstiges13").KurzBezeichnung & " = " & box("Sonstiges13").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Sonstiges14").KurzBezeichnung & " = " & box("Sonstiges14").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Sonstiges15").KurzBezeichnung & " = " & box("Sonstiges15").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Sonstiges16").KurzBezeichnung & " = " & box("Sonstiges16").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Sonstiges17").KurzBezeichnung & " = " & box("Sonstiges17").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Sonstiges18").KurzBezeichnung & " = " & box("Sonstiges18").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Sonstiges19").KurzBezeichnung & " = " & box("Sonstiges19").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Sonstiges20").KurzBezeichnung & " = " & box("Sonstiges20").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Sonstiges21").KurzBezeichnung & " = " & box("Sonstiges21").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Sonstiges22").KurzBezeichnung & " = " & box("Sonstiges22").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Sonstiges23").KurzBezeichnung & " = " & box("Sonstiges23").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Sonstiges24").KurzBezeichnung & " = " & box("Sonstiges24").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Sonstiges25").KurzBezeichnung & " = " & box("Sonstiges25").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Sonstiges26").KurzBezeichnung & " = " & box("Sonstiges26").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Sonstiges27").KurzBezeichnung & " = " & box("Sonstiges27").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Sonstiges28").KurzBezeichnung & " = " & box("Sonstiges28").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Sonstiges29").KurzBezeichnung & " = " & box("Sonstiges29").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Sonstiges30").KurzBezeichnung & " = " & box("Sonstiges30").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Sonstiges31").KurzBezeichnung & " = " & box("Sonstiges31").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Sonstiges32").KurzBezeichnung & " = " & box("Sonstiges32").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Sonstiges33").KurzBezeichnung & " = " & box("Sonstiges33").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Sonstiges34").KurzBezeichnung & " = " & box("Sonstiges34").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Sonstiges35").KurzBezeichnung & " = " & box("Sonstiges35").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Sonstiges36").KurzBezeichnung & " = " & box("Sonstiges36").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Sonstiges37").KurzBezeichnung & " = " & box("Sonstiges37").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Sonstiges38").KurzBezeichnung & " = " & box("Sonstiges38").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Sonstiges39").KurzBezeichnung & " = " & box("Sonstiges39").Bezeichnung)
        FrmMain.ComboBoxEintrag.Items.Add(box("Sonstiges40").KurzBezeichnung & " = " & box("Sonstiges40").Bezeichnung)
        ' Leaves the prompt selected and moves focus to PictureBox1, so the picker does not keep
        ' keyboard focus.
        FrmMain.ComboBoxEintrag.SelectedIndex = 0
        FrmMain.PictureBox1.Focus()
    End Sub
    ''' <summary>
    ''' A zero in Rechte(user, n) denies right n and any other value grants it. Each block sets both
    ''' the True and the False state, so the method can be rerun after a user switch without
    ''' leftover state. After clear, every column except 23 is 1, so the default account passes
    ''' every check here.
    ''' </summary>
    Sub setRechte()
        With FrmMain
            ' Column 0 controls the security menu item and toolbar button.
            If Rechte(user, 0) = 0 Then
                .ToolStripMenuItemSicherheit.Enabled = False
                .ToolStripButtonSicherheit.Enabled = False
            Else
                .ToolStripMenuItemSicherheit.Enabled = True
                .ToolStripButtonSicherheit.Enabled = True
            End If
            ' Column 1 controls the options entries and the three link labels for names, colours
            ' and fonts.
            If Rechte(user, 1) = 0 Then
                FrmMain.ToolStripMenuItemOptionen.Enabled = False
                FrmMain.ToolStripButtonOptionen.Enabled = False
                .LinkLabelBezeichnungen.Enabled = False
                .LinkLabelFarben.Enabled = False
                .LinkLabelFonts.Enabled = False
            Else
                FrmMain.ToolStripMenuItemOptionen.Enabled = True
                FrmMain.ToolStripButtonOptionen.Enabled = True
                .LinkLabelBezeichnungen.Enabled = True
                .LinkLabelFarben.Enabled = True
                .LinkLabelFonts.Enabled = True
            End If
            ' Column 31 hides or shows side tab 4 rather than disabling it.
            If Rechte(user, 31) = 0 Then
                .PictureBoxTabPageLinks4.Visible = False

            Else
                .PictureBoxTabPageLinks4.Visible = True

            End If
            ' Column 2 controls printing, including the quick-print button that menuesEinschalten
            ' enabled.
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
            If Rechte(user, 4) = 0 Then
            Else
            End If
            ' Column 5 hides or shows side tab 3.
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
            ' Columns 7 to 10 control save, save as, open and new in that order, each for both its
            ' menu item and, where one exists, its toolbar button.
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
            ' Column 24 hides or shows side tab 5.
            If Rechte(user, 24) = 0 Then

                .PictureBoxTabPageLinks5.Visible = False
            Else
                .PictureBoxTabPageLinks5.Visible = True
            End If

            ' Column 15 decides whether the team selector can be used. ComboFill may still disable
            ' it when no team is listed.
            If (Rechte(user, 15) = 0 And Rechte(user, 15) = 0) Then
                .ComboBoxTeamwahl.Enabled = False
            Else
                .ComboBoxTeamwahl.Enabled = True
            End If
        End With
    End Sub
    ''' <summary>
    ''' Resets the document to defaults. The order matters: the members and teams are emptied first,
    ''' box is reinitialised, and then the view settings, titles, accounts and point tables are set.
    ''' </summary>
    Sub clear()
        clearMitarbeiter()

        initBox()
        My.Settings.AnzeigeAnwesenheit = False
        Me.Anzeige = MyAnzeige.Dienstplan
        My.Settings.AnzeigeMitarbeiter = True
        ' Stored as given and not interpreted in this class.
        ausdruckDrehung = "qwerformat"
        schichtenBerechnung = False
        sicherheitsStufe = 0
        Me.Teamwahl = 0
        titel = "Dienstplan"
        titelZeiten = "Zeitkonten"
        fußzeile = ""
        punkteWert(1).name = "Ohne Kind"
        punkteWert(2).name = "mit Kind"
        punkteWert(3).name = "Punkte 1"
        punkteWert(4).name = "Punkte 2"
        punkteWert(5).name = "Punkte 3"
        ' Blanks rows 0–1000 of benutzer and grants every right in columns 0–50, so both arrays
        ' must be at least that large. Column 23 is then the only right reset to 0 for every row.
        For i1 = 0 To 1000
            benutzer(i1, 0) = ""
            benutzer(i1, 1) = ""
            For i2 = 0 To 50
                Rechte(i1, i2) = 1
            Next
            Rechte(i1, 23) = 0
        Next
        ' Row 0 becomes the default administrator account with a preset value in its second field,
        ' so a fresh document always has one usable account.
        benutzer(0, 0) = "Administrator"
        benutzer(0, 1) = "start"
        ' For point tables 1–5, every cell whose first index is 1–31 and whose second is 1–12,
        ' with third index 1, is reset to the text "0"; index 0 in each dimension is left
        ' untouched.
        For i3 = 1 To 5
            For i4 = 1 To 31
                For i5 = 1 To 12
                    punkteWert(i3).tag(i4, i5, 1) = "0"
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
    ''' maSel is cleared together with the collections so it cannot keep pointing at a removed
    ''' member. A single team named "Alle Mitarbeiter" is then added back, so teams is not empty
    ''' after a reset.
    ''' </summary>
    Sub clearMitarbeiter()
        maSel = Nothing
        malist.Clear()
        teams.Clear()
        ma.Clear()
        ClassTeam.AddTeam("Alle Mitarbeiter")
    End Sub
    Sub freischalten()

    End Sub
    ''' <summary>
    ''' Scans feiertag(1) to feiertag(feiertag_ende) in order and returns on the first entry whose
    ''' date matches and whose enable flag is 1. DateSerial rolls out-of-range parts over, for
    ''' example month 1, day 32 gives 1 February. If feiertag_ende is below 1, the loop does not run
    ''' and the result is False.
    ''' </summary>
    Function IsFeiertag(ByVal jahr As Integer, ByVal monat As Integer, ByVal tag As Integer) As Boolean
        For t As Integer = 1 To feiertag_ende
            If (DateSerial(jahr, monat, tag) = feiertag(t).datum And feiertag(t).enable = 1) Then
                Return True
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' With Monday as the first day of the week, Weekday returns 1 for Monday through 7 for Sunday.
    ''' New Date throws on an invalid date, unlike DateSerial above, so callers must pass a real
    ''' calendar day. The final empty return only covers values outside 1–7.
    ''' </summary>
    Function getWochentag(ByVal jahr As Integer, ByVal monat As Integer, ByVal tag As Integer) As String
        Select Case Weekday(New Date(jahr, monat, tag), FirstDayOfWeek.Monday)
            Case 1
                Return "Montag"
            Case 2
                Return "Dienstag"
            Case 3
                Return "Mittwoch"
            Case 4
                Return "Donnerstag"
            Case 5
                Return "Freitag"
            Case 6
                Return "Samstag"
            Case 7
                Return "Sonntag"
        End Select
        Return ""
    End Function
    ''' <summary>
    ''' Does nothing when the team combo is empty; in that case ComboFill has already forced member
    ''' mode.
    ''' </summary>
    Sub setTeamMitarbeiterButtons(ByVal anzeigeMitarbeiter As Boolean)
        If FrmMain.ComboBoxTeamwahl.Items.Count > 0 Then
            My.Settings.AnzeigeMitarbeiter = anzeigeMitarbeiter
            ' In team mode the statistics team combo takes the main combo's index, and teamSel is
            ' looked up by the selected team name.
            If anzeigeMitarbeiter = False Then
                ' Radio buttons are only set when they are not already checked, leaving an
                ' existing selection as it is.
                If FrmMain.RadioButtonTeam.Checked = False Then FrmMain.RadioButtonTeam.Checked = True
                If FrmMain.RadioButtonStatistikTeam.Checked = False Then FrmMain.RadioButtonStatistikTeam.Checked = True
                FrmMain.ComboBoxStatistikTeam.SelectedIndex = FrmMain.ComboBoxTeamwahl.SelectedIndex
                teamSel = teams(FrmMain.ComboBoxTeamwahl.SelectedItem)
            Else
                If FrmMain.RadioButtonMitarbeiter.Checked = False Then FrmMain.RadioButtonMitarbeiter.Checked = True
                If FrmMain.RadioButtonStatistikMitarbeiter.Checked = False Then FrmMain.RadioButtonStatistikMitarbeiter.Checked = True

                ' ComboFill filled all three member lists from the same ma enumeration, so one
                ' index names the same member in each list.
                FrmMain.ListBoxMitarbeiterZeitkonten.SelectedIndex = FrmMain.ListBoxMitarbeiter.SelectedIndex
                FrmMain.ListBoxStatistikMitarbeiter.SelectedIndex = FrmMain.ListBoxMitarbeiter.SelectedIndex
                maSel = ma(FrmMain.ListBoxMitarbeiter.SelectedItem)
            End If
            ' Both modes end by rebuilding the member list and the display from the new selection.
            Class_Mitglieder.createMalist()
            ClassAnzeige.InitAnzeige()
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when every download and parse finishes. Any exception, whether network,
    ''' XML or a missing node, returns False, and settings written before the failure stay as
    ''' written.
    ''' </summary>
    Public Function GetUpdate() As Boolean
        Dim xmlDoc As New Xml.XmlDocument
        Try
            ' With no resolver, external resources such as DTDs are not fetched while the document
            ' loads.
            xmlDoc.XmlResolver = Nothing
            xmlDoc.Load("http://www.roster-updates.example/download/version.xml")
            Dim myReader = New Xml.XmlNodeReader(xmlDoc)
            ' The element name is Programmname followed by the version text up to its first dot,
            ' for example name "P" with version "5.2" gives "P5".
            Dim suchString As String = My.Settings.Programmname
            For i As Integer = 1 To Len(My.Settings.Programmversion)
                If Mid(My.Settings.Programmversion, i, 1) = "." Then Exit For
                suchString += Mid(My.Settings.Programmversion, i, 1)
            Next
            ' Each matching element must be followed by seven sibling elements that each hold one
            ' text node. After ReadToFollowing, one Read reaches the first text. Each group of
            ' three Reads then passes the end tag and the next start tag and lands on the next
            ' text. The loop keeps going, so the last matching element decides the values.
            Do While myReader.ReadToFollowing(suchString)
                myReader.Read()
                VersionAktuell = myReader.Value
                myReader.Read()
                myReader.Read()
                myReader.Read()
                VersionAktuellLink = myReader.Value
                myReader.Read()
                myReader.Read()
                myReader.Read()
                VersionNews = myReader.Value
                myReader.Read()
                myReader.Read()
                myReader.Read()
                VersionUpgrade = myReader.Value
                myReader.Read()
                myReader.Read()
                myReader.Read()
                VersionUpgradeLink = myReader.Value
                myReader.Read()
                myReader.Read()
                myReader.Read()
                VersionUpgradeNews = myReader.Value
                myReader.Read()
                myReader.Read()
                myReader.Read()
                VersionUpgradePreis = myReader.Value
            Loop
            ' Both settings are cleared before comparing, so an update found on an earlier run
            ' does not persist once the server no longer offers it.
            My.Settings.UpdateVorhanden = ""
            My.Settings.UpdatePfad = ""
            ' The full version compares the current release and other installations compare the
            ' upgrade release. Val reads the leading number, for example "5.2" gives 5.2, and an
            ' empty value gives 0, which never counts as newer.
            If sf.vollversion Then
                If Val(prg.VersionAktuell) > Val(My.Settings.Programmversion) Then
                    My.Settings.UpdateVorhanden = prg.VersionAktuell
                    My.Settings.UpdatePfad = prg.VersionAktuellLink
                    FrmMain.ToolStripMenuItemUpdates.Visible = True
                Else
                    ' The counter is reset only when no newer version is found.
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
            ' Only for the full version: a second list is scanned, and NichtGezahlt becomes True
            ' if the text after any "Nr" element equals setting.Rechnungsnummer. It is reset to
            ' False before the scan, so each run decides afresh.
            If sf.vollversion Then
                Dim xmlDoc2 As New Xml.XmlDocument
                xmlDoc2.XmlResolver = Nothing
                xmlDoc2.Load("http://www.roster-updates.example/download/vliste.xml")
                Dim myReader2 = New Xml.XmlNodeReader(xmlDoc2)
                My.Settings.NichtGezahlt = False
                Do While myReader2.ReadToFollowing("Nr")
                    myReader2.Read()
                    If myReader2.Value = setting.Rechnungsnummer Then
                        My.Settings.NichtGezahlt = True
                    End If
                Loop
            End If

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class
