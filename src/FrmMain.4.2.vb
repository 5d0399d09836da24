' Handles the main window's lifecycle and its basic display events. On load it measures the
' screen's pixels per millimetre, runs main(), labels the menus, checks login and licence state,
' loads a data file from the command line or the default setting, and sizes the drawing surface.
' On close it saves the window geometry, removes the lock file and shows closing dialogs. Painting
' and resizing pass through prg and anzeige: Paint and Resize act only once prg exists. The
' toolbar handler forwards each button to the matching menu item by caption.
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    Private Sub FrmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Window position and size go into the user settings. Save below writes them to disk.
        My.Settings.FormmainPos = Me.Location
        My.Settings.FormmainSize = Me.Size


        ' Save runs before the dialogs below, so this call does not write setting changes made
        ' after it.
        My.Settings.Save()


        'Parameter sichern
        If prg.filenameLock <> "" And IO.File.Exists(prg.filenameLock) Then
            IO.File.Delete(prg.filenameLock)
        End If

        ' The opinion dialog appears on each close until DialogMeinung becomes True.
        If My.Settings.DialogMeinung = False Then
            Dim form As New FrmMeinung
            form.ShowDialog()
        End If

        ' Without the full version, the advertising dialog is shown modally on every close.
        If sf.vollversion = False Then
            Dim form1 As New FormWerbung
            form1.ShowDialog()
        End If

    End Sub

    Private Sub FrmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim form As FrmAnmeldung


        ' This is forced to True on every start, whatever value was saved.
        My.Settings.DienstplanTeamGewählt = True

        ' Element 0 is the executable path, so command(1) below is the first real argument.
        Dim command() As String = System.Environment.GetCommandLineArgs()

        ' The help file is expected in the application directory.
        HelpProvider1.HelpNamespace = My.Application.Info.DirectoryPath & "\hilfe.chm"


        'Minimalgröße berechnen
        Dim grafics As Graphics = Me.CreateGraphics
        ' DPI divided by 25.4 gives pixels per millimetre. At 96 dpi, x_screen is about 3.78.
        x_screen = grafics.DpiX / 25.4
        y_screen = grafics.DpiY / 25.4
        grafics.Dispose()


        ' main() runs after x_screen and y_screen are set, and before the steps below that read
        ' box, prg and seite.
        main()


        'TabPageLinks resize
        'Buttonfeste Höhe
        PictureBoxTabPageLinks1.Height = 24
        ' The link buttons keep a fixed height of 24 pixels whatever the tab size.
        PictureBoxTabPageLinks2.Height = 24
        PictureBoxTabPageLinks3.Height = 24
        PictureBoxTabPageLinks4.Height = 24
        PictureBoxTabPageLinks5.Height = 24

        'Panel das Form
        PanelTabPageLinks1.Dock = DockStyle.Fill
        PanelTabPageLinks2.Dock = DockStyle.Fill
        PanelTabPageLinks3.Dock = DockStyle.Fill
        PanelTabPageLinks4.Dock = DockStyle.Fill

        ' Each BringToFront moves its panel to the top of the z-order. Calling them in sequence
        ' leaves PanelTabPageLinks4 topmost among the four docked panels.
        PanelTabPageLinks1.BringToFront()
        PanelTabPageLinks2.BringToFront()
        PanelTabPageLinks3.BringToFront()
        PanelTabPageLinks4.BringToFront()

        ' Each menu caption comes from the Bezeichnung of the box entry with the matching key, so
        ' renamed entries show up in the menus.
        MenuItemUrlaub.Text = box("Urlaub").Bezeichnung
        MenuItemUrlaubHalb.Text = box("UrlaubHalb").Bezeichnung
        MenuItemDienstreise.Text = box("Dienstreise").Bezeichnung
        MenuItemKrank.Text = box("Krank").Bezeichnung
        MenuItemLehrgang.Text = box("Lehrgang").Bezeichnung
        MenuItem31.Text = box("Überzeit").Bezeichnung
        MenuItem34.Text = box("Gleittag").Bezeichnung
        MenuItemSonstiges1.Text = box("Sonstiges1").Bezeichnung
        MenuItemSonstiges2.Text = box("Sonstiges2").Bezeichnung
        MenuItemSonstiges3.Text = box("Sonstiges3").Bezeichnung
        MenuItemSonstiges4.Text = box("Sonstiges4").Bezeichnung
        MenuItemSonstiges5.Text = box("Sonstiges5").Bezeichnung
        MenuItemSonstiges6.Text = box("Sonstiges6").Bezeichnung
        MenuItemSonstiges7.Text = box("Sonstiges7").Bezeichnung
        MenuItemSonstiges8.Text = box("Sonstiges8").Bezeichnung
        MenuItemSonstiges9.Text = box("Sonstiges9").Bezeichnung
        MenuItemSonstiges10.Text = box("Sonstiges10").Bezeichnung
        MenuItemSchicht1.Text = box("Schicht1").Bezeichnung
        MenuItemSchicht2.Text = box("Schicht2").Bezeichnung
        MenuItemSchicht3.Text = box("Schicht3").Bezeichnung
        MenuItemSchicht4.Text = box("Schicht4").Bezeichnung
        MenuItemSchicht5.Text = box("Schicht5").Bezeichnung
        MenuItemSchicht6.Text = box("Schicht6").Bezeichnung
        MenuItemSchicht7.Text = box("Schicht7").Bezeichnung
        MenuItemSchicht8.Text = box("Schicht8").Bezeichnung
        MenuItemschicht9.Text = box("Schicht9").Bezeichnung
        MenuItemSchicht10.Text = box("Schicht10").Bezeichnung
        MenuItemSonstiges11.Text = box("Sonstiges11").Bezeichnung
        MenuItemSonstiges12.Text = box("Sonstiges12").Bezeichnung
        MenuItemSonstiges13.Text = box("Sonstiges13").Bezeichnung
        MenuItemSonstiges14.Text = box("Sonstiges14").Bezeichnung
        MenuItemSonstiges15.Text = box("Sonstiges15").Bezeichnung
        MenuItemSonstiges16.Text = box("Sonstiges16").Bezeichnung
        MenuItemSonstiges17.Text = box("Sonstiges17").Bezeichnung
        MenuItemSonstiges18.Text = box("Sonstiges18").Bezeichnung
        MenuItemSonstiges19.Text = box("Sonstiges19").Bezeichnung
        MenuItemSonstiges20.Text = box("Sonstiges20").Bezeichnung
        MenuItemSonstiges21.Text = box("Sonstiges21").Bezeichnung
        MenuItemSonstiges22.Text = box("Sonstiges22").Bezeichnung
        MenuItemSonstiges23.Text = box("Sonstiges23").Bezeichnung
        MenuItemSonstiges24.Text = box("Sonstiges24").Bezeichnung
        MenuItemSonstiges25.Text = box("Sonstiges25").Bezeichnung
        MenuItemSonstiges26.Text = box("Sonstiges26").Bezeichnung
        MenuItemSonstiges27.Text = box("Sonstiges27").Bezeichnung
        MenuItemSonstiges28.Text = box("Sonstiges28").Bezeichnung
        MenuItemSonstiges29.Text = box("Sonstiges29").Bezeichnung
        MenuItemSonstiges30.Text = box("Sonstiges30").Bezeichnung
        MenuItemSonstiges31.Text = box("Sonstiges31").Bezeichnung
        MenuItemSonstiges32.Text = box("Sonstiges32").Bezeichnung
        MenuItemSonstiges33.Text = box("Sonstiges33").Bezeichnung
        MenuItemSonstiges34.Text = box("Sonstiges34").Bezeichnung
        MenuItemSonstiges35.Text = box("Sonstiges35").Bezeichnung
        MenuItemSonstiges36.Text = box("Sonstiges36").Bezeichnung
        MenuItemSonstiges37.Text = box("Sonstiges37").Bezeichnung
        MenuItemSonstiges38.Text = box("Sonstiges38").Bezeichnung
        MenuItemSonstiges39.Text = box("Sonstiges39").Bezeichnung
        MenuItemSonstiges40.Text = box("Sonstiges40").Bezeichnung


        ' The team or employee view is restored from the last saved choice.
        If My.Settings.AnzeigeMitarbeiter = True Then
            RadioButtonMitarbeiter.Checked = True
        Else
            RadioButtonTeam.Checked = True
        End If
        ToolStripMenuItemAnsichtSeitenbreite.Checked = My.Settings.AnsichtSeitenbreite

        Text = My.Settings.Programmname & " Version " & My.Settings.Programmversion

        ' The login dialog appears only at security level 2 when no user is set yet. If user is
        ' still negative after the dialog, End stops the program at once. Otherwise user is forced
        ' to 0.
        If prg.sicherheitsStufe = 2 And user < 0 Then
            form = New FrmAnmeldung()
            form.ShowDialog()
            If user < 0 Then
                End
            End If
        Else
            user = 0
        End If


        Dim Datei As IO.FileInfo
        ' A file passed on the command line takes precedence over DateiDefault. In both branches
        ' the file is loaded only if it exists, and it opens read-only when NurLesen is set.
        If command.Length > 1 Then
            Datei = New IO.FileInfo(command(1))
            If Datei.Exists = True Then
                'Datei laden
                daten_laden(command(1), My.Settings.NurLesen)
                prg.dateiSelect = command(1)
                StatusBarPanel1.Text = "Aktuelle Datei: " & prg.dateiSelect
            End If

        Else
            ' For strings, > "" is true for any non-empty value.
            If My.Settings.DateiDefault > "" Then
                Datei = New IO.FileInfo(My.Settings.DateiDefault)
                If Datei.Exists = True Then
                    'Datei laden
                    daten_laden(My.Settings.DateiDefault, My.Settings.NurLesen)
                    prg.dateiSelect = My.Settings.DateiDefault
                End If
            End If
        End If
        ' This shows whatever prg.dateiSelect holds after both branches, even when no file was
        ' loaded here.
        StatusBar1.Panels(0).Text = "Aktuelle Datei: " & prg.dateiSelect

        'Dienstplan auf Bildschirm zeichnen
        'Seite nach Bildschirmauflösung berechnen
        PictureBox1.Width = seite.breite * x_screen * My.Settings.Zoom
        PictureBox1.Height = seite.höhe * y_screen * My.Settings.Zoom

        ' The tab is chosen from the current month: March gives index 2.
        TabControl1.SelectedIndex = Month(Today) - 1

        set_DateiLast()

        'Registration
        If sf.vollversion Then
            ToolStripMenuItemBestellen.Visible = False
            ToolStripButtonBestellen.Visible = False
        Else
            Text = Text & " - Sharewareversion"

        End If

        ' The start counter grows on every launch. From the 51st start on, trialVorbei is set.
        My.Settings.ProgrammStartAnzahl += 1
        If My.Settings.ProgrammStartAnzahl > 50 Then
            sf.trialVorbei = True
        End If
        prg.setEinträge()

        'Register
        If sf.vollversion = True Then
            ' Full-version starts are counted separately, and the check below runs only after more
            ' than 11 of them.
            My.Settings.Programmstart += 1
            If My.Settings.Programmstart > 11 Then
                If setting.Rechnungsnummer < 1025000 And setting.Rechnungsnummer > 1040000 Then

                    MsgBox("Sie haben vermutlich einen illegalen Freischaltecode benutzt. Ihre Daten mit Ihrer IP-Adresse wurden zu LanneVel gesendet. Wir geben Ihnen 8 Tage Zeit um eine legale Bestellung bei uns aufzugeben, ansonsten leiten wir nach einer Überprüfung der Daten die Informationen der Polizei und unserem Anwalt weiter. Sollten Sie sich für eine legale Bestellung entscheiden, geben Sie bei der Bestellung unter Bemerkung den Code Leg586418468 mit an. Weitere Fragen an info@dienstplan-support.example.")

                    FormBestellen.ShowDialog()
                    End
                End If
            End If
        End If

        ' Without the full version, the order dialog opens modally on every start.
        If sf.vollversion = False Then
            FormBestellen.ShowDialog()
        End If

        'Versionskontrolle
        prg.GetUpdate()

        ' Val turns the version strings into numbers for the comparison. The update dialog is
        ' shown at most three times, while UpdateZähler is 0, 1 or 2.
        If Val(My.Settings.UpdateVorhanden) > Val(My.Settings.Programmversion) Then
            If My.Settings.UpdateZähler < 3 Then
                Dim formup As New FormUpdate
                formup.ShowDialog()
                My.Settings.UpdateZähler += 1
            End If
        End If

        ' The update button stays visible whenever a newer version is known, even after the dialog
        ' limit is reached.
        If Val(My.Settings.UpdateVorhanden) > Val(My.Settings.Programmversion) Then
            ToolStripButtonUpdate.Visible = True
        End If

        'Bezahlung prüfen
        If sf.vollversion And My.Settings.NichtGezahlt Then
            prg.GetUpdate()
            If My.Settings.NichtGezahlt Then
                MessageBox.Show("Sie haben bisher noch nicht Ihre Rechnung bezahlt. Geben Sie uns nach der Überweisung Bescheid, dass wir das Programm entsperren können.")
                End
            End If
        End If


        ' The video offer appears only on the first two starts. Any exception from opening it is
        ' swallowed so that loading goes on.
        If My.Settings.ProgrammStartAnzahl <= 2 Then
            Try
                If MessageBox.Show("Wollen Sie sich ein Video über dieses Programm ansehen?", "Lernvideo", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                    ToolStripMenuItemLernvideo.PerformClick()
                End If
            Catch

            End Try

        End If


        ' The display is initialised last, after the data file and the picture size are in place.
        ClassAnzeige.InitAnzeige()

    End Sub

    Private Sub MenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim i As Short

        i += 1

    End Sub


    ''' <summary>
    ''' Buttons are matched by their caption text, so a caption must equal one of these strings
    ''' exactly to have any effect.
    ''' </summary>
    Private Sub ToolBar1_ButtonClick_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs)
        'Steuerung der Toolbar und Toolstrip

        Select Case e.Button.Text
            Case "Neu"
                ToolStripMenuItemNeu.PerformClick()
            Case "Öffnen"
                ToolStripMenuItemÖffnen.PerformClick()
            Case "Speichern"
                ToolStripMenuItemSpeichern.PerformClick()
            Case "Mitarbeiter"
                ToolStripMenuItemMitarbeiter.PerformClick()
            Case "Optionen"
                ToolStripMenuItemOptionen.PerformClick()
            Case "Drucken"
                ToolStripMenuItemDrucken.PerformClick()
            Case "Schnelldruck"
                'Erprobung
                If ma.Count > 0 Then
                    ' Quick printing defaults to landscape. Portrait is used only in the
                    ' Dienstplan view with ausdruckDrehung set to "hochformat". Nothing prints
                    ' while ma is empty.
                    PrintDocumentSchnelldruck.DefaultPageSettings.Landscape = True
                    If prg.Anzeige = ClassProgramm.MyAnzeige.Dienstplan And prg.ausdruckDrehung = "hochformat" Then
                        PrintDocumentSchnelldruck.DefaultPageSettings.Landscape = False
                    End If

                    PrintDocumentSchnelldruck.Print()
                End If
            Case "Notizen"
                'Notizen
                If notizen_an = False Then
                    Dim form As New FrmNotizen
                    form.Show()
                    notizen_an = True
                End If
            Case "Sicherheit"
                ToolStripMenuItemSicherheit.PerformClick()
            Case "Vollversion bestellen"
                ToolStripMenuItemBestellen.PerformClick()
            Case "Hilfe"
                ToolStripMenuItemHilfeAnzeigen.PerformClick()
        End Select

    End Sub

    Private Sub PictureBox1_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseWheel

        Dim i As Integer = 1

    End Sub

    ''' <summary>
    ''' Drawing is delegated to anzeige with the current zoom, and is skipped while prg is Nothing.
    ''' </summary>
    Private Sub PictureBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        'Graphics aufbauen
        If Not IsNothing(prg) Then

            anzeige.paint(e.Graphics, My.Settings.Zoom)


        End If

    End Sub

    Private Sub FrmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Controls stack vertically: ToolStrip, a 5-pixel gap, TabControl, a 2-pixel gap, then
        ' Panel1 filling the rest. With client height 600, toolstrip 25, status bar 22 and tab
        ' control 30, Panel1 gets 600-25-22-30-5 = 518.
        TabControl1.Top = ToolStrip1.Height + 5
        TabControl1.Width = Me.ClientSize.Width
        Panel1.Top = TabControl1.Top + TabControl1.Height + 2
        Panel1.Width = Me.ClientSize.Width
        Panel1.Height = Me.ClientSize.Height - ToolStrip1.Height - StatusBar1.Height - TabControl1.Height - 5
        ' Resize can fire before prg exists, so the display is re-initialised only once it does.
        If Not IsNothing(prg) Then
            ClassAnzeige.InitAnzeige()
        End If

    End Sub

    Private Sub ComboBoxTeamwahl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' The selected index is stored as the team choice. Refresh forces an immediate repaint
        ' through PictureBox1_Paint.
        prg.Teamwahl = ComboBoxTeamwahl.SelectedIndex

        PictureBox1.Refresh()


    End Sub

End Class
