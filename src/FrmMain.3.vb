' Runs the main window's lifecycle. On load it converts screen DPI to pixels per millimetre and
' restores the saved window bounds. It then labels the menu items from the box entries, optionally
' requires a login, opens a data file and sizes PictureBox1 from the page dimensions and zoom.
' Last come the start-count and licence checks and the first display setup. On closing it writes
' the window state back to My.Settings, removes the lock file and shows the closing dialogs.
' Resize lays out the tab strip and panel by hand, Paint hands drawing to anzeige, and toolbar
' clicks are routed to menu items by button text.
Option Explicit On
Imports Microsoft.Win32
Imports System.Drawing.Printing
Imports System.IO

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region "Formular"
    Private Sub FrmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Position and size are stored only for a normal window, so a maximized close keeps the
        ' last normal bounds and just sets the flag.
        If Me.WindowState = FormWindowState.Maximized Then
            My.Settings.FormmainVollbild = True
        Else
            My.Settings.FormmainVollbild = False
            My.Settings.FormmainPos = Me.Location
            My.Settings.FormmainSize = Me.Size
        End If
        ' Settings are written before the closing dialogs open, so the window state is kept
        ' whatever those dialogs do.
        My.Settings.Save()
        ' The lock file is removed only when a lock file name is set and the file still exists.
        If prg.filenameLock <> "" And File.Exists(prg.filenameLock) Then File.Delete(prg.filenameLock)
        ' This code never sets DialogMeinung, so the feedback dialog appears on every close until
        ' something else sets it.
        If My.Settings.DialogMeinung = False Then
            Dim dlg As New FrmMeinung
            dlg.ShowDialog()
        End If

        ' Without the full version, the advertising dialog is shown on every close.
        If Not sf.vollversion Then
            Dim dlg As New FormWerbung
            dlg.ShowDialog()
        End If

    End Sub

    Private Sub FrmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        My.Settings.DienstplanTeamGewählt = True
        ' Args(0) is the program path, so a file to open is expected at index 1.
        Dim Args() As String = Environment.GetCommandLineArgs
        HelpProvider1.HelpNamespace = My.Application.Info.DirectoryPath & "\hilfe.chm"
        Dim desktop = CreateGraphics()
        ' DpiX / 25.4 gives pixels per millimetre, e.g. 96 dpi gives about 3.78; these factors
        ' size PictureBox1 further down.
        x_screen = desktop.DpiX / 25.4
        y_screen = desktop.DpiY / 25.4
        desktop.Dispose()
        main()

        ' If either coordinate is negative, both are reset, e.g. a saved (-20, 100) becomes (0,
        ' 0).
        If My.Settings.FormmainPos.X < 0 Or My.Settings.FormmainPos.Y < 0 Then
            My.Settings.FormmainPos = New Point(0, 0)
        End If
        Me.Location = My.Settings.FormmainPos

        ' The saved size is used only if both width and height reach MinimumSize; otherwise the
        ' designer size stays.
        If My.Settings.FormmainSize.Width >= Me.MinimumSize.Width And My.Settings.FormmainSize.Height >= Me.MinimumSize.Height Then
            Me.Size = My.Settings.FormmainSize
        End If

        ' Maximizing happens after location and size are set, so restoring the window returns to
        ' the saved normal bounds.
        If My.Settings.FormmainVollbild Then
            Me.WindowState = FormWindowState.Maximized
        End If

        'Dimensionierung der PictureBox
        PictureBoxTabPageLinks1.Height = 24
        PictureBoxTabPageLinks2.Height = 24
        PictureBoxTabPageLinks3.Height = 24
        PictureBoxTabPageLinks4.Height = 24
        PictureBoxTabPageLinks5.Height = 24

        'Darstellung Panel
        PanelTabPageLinks1.Dock = DockStyle.Fill
        PanelTabPageLinks2.Dock = DockStyle.Fill
        PanelTabPageLinks3.Dock = DockStyle.Fill
        PanelTabPageLinks4.Dock = DockStyle.Fill

        PanelTabPageLinks1.BringToFront()
        PanelTabPageLinks2.BringToFront()
        PanelTabPageLinks3.BringToFront()
        PanelTabPageLinks4.BringToFront()

        ' Each caption is the Bezeichnung of the box entry with the same key, so renamed
        ' categories show up in the menus only after the next start.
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

        ' Exactly one of the two radio buttons is checked, chosen by AnzeigeMitarbeiter.
        If My.Settings.AnzeigeMitarbeiter Then RadioButtonMitarbeiter.Checked = True Else RadioButtonTeam.Checked = True
        ToolStripMenuItemAnsichtSeitenbreite.Checked = My.Settings.AnsichtSeitenbreite

        Me.Text = My.Settings.Programmname & " Version " & My.Settings.Programmversion

        ' At security level 2 with no user yet (user < 0), the login dialog must produce a user,
        ' or End stops the program at once. At any other level, user is set to 0.
        If prg.sicherheitsStufe = 2 And user < 0 Then
            Dim dlg As New FrmAnmeldung
            dlg.ShowDialog()
            If user < 0 Then End
        Else
            user = 0
        End If

        ' A command-line argument takes precedence. If one is given but the file does not exist,
        ' nothing is loaded and DateiDefault is not tried.
        If Args.Length > 1 Then
            Dim checkfi As New FileInfo(Args(1))
            If (checkfi.Exists) Then
                daten_laden(Args(1), My.Settings.NurLesen)
                prg.dateiSelect = Args(1)
                StatusBarPanel1.Text = "Aktuelle Datei: " & prg.dateiSelect
            End If
        ElseIf My.Settings.DateiDefault > "" AndAlso New FileInfo(My.Settings.DateiDefault).Exists Then
            daten_laden(My.Settings.DateiDefault, My.Settings.NurLesen)
            prg.dateiSelect = My.Settings.DateiDefault
        End If
        StatusBar1.Panels(0).Text = "Aktuelle Datei: " & prg.dateiSelect

        ' Width is seite.breite times pixels per millimetre times Zoom, e.g. 297 at 96 dpi and
        ' Zoom 1 gives about 1123 pixels.
        PictureBox1.Width = CInt(seite.breite * Convert.ToSingle(x_screen) * My.Settings.Zoom)
        PictureBox1.Height = CInt(seite.höhe * Convert.ToSingle(y_screen) * My.Settings.Zoom)
        ' Month minus one maps January to tab 0, so in March tab 2 is selected.
        TabControl1.SelectedIndex = Month(Today) - 1
        set_DateiLast()
        If sf.vollversion Then
            ToolStripMenuItemBestellen.Visible = False
            ToolStripButtonBestellen.Visible = False
        Else
            Me.Text = Me.Text & " - Sharewareversion"
        End If
        PictureBox1.BackColor = Color.LightSteelBlue

        With My.Settings
            ' The counter is raised before the test, so trialVorbei is set from the 51st start on.
            .ProgrammStartAnzahl += 1
            If My.Settings.ProgrammStartAnzahl > 50 Then sf.trialVorbei = True
            prg.setEinträge()
            If sf.vollversion Then
                ' Programmstart counts only starts made with the full version.
                My.Settings.Programmstart += 1
                If My.Settings.Programmstart > 11 AndAlso (setting.Rechnungsnummer < 1000000 And setting.Rechnungsnummer > 1080000) Then
                    MsgBox("Sie haben vermutlich einen illegalen Freischaltecode benutzt. Ihre Daten mit Ihrer IP-Adresse wurden zu LanneVel gesendet. Wir geben Ihnen 8 Tage Zeit um eine legale Bestellung bei uns aufzugeben, ansonsten leiten wir nach einer Überprüfung der Daten die Informationen der Polizei und unserem Anwalt weiter. Sollten Sie sich für eine legale Bestellung entscheiden, geben Sie bei der Bestellung unter Bemerkung den Code Leg586418468 mit an. Weitere Fragen an info@vendor.example.")
                    FormBestellen.ShowDialog()
                    End
                End If
            End If
            ' Without the full version, the order dialog opens at every start.
            If sf.vollversion = False Then
                FormBestellen.ShowDialog()
            End If
            If sf.vollversion And My.Settings.NichtGezahlt Then
                ' GetUpdate may clear NichtGezahlt, so the flag is checked again. Only if it is
                ' still set is the message shown and the program ended.
                prg.GetUpdate()
                If My.Settings.NichtGezahlt Then
                    MessageBox.Show("Sie haben bisher noch nicht Ihre Rechnung bezahlt. Geben Sie uns nach der Überweisung Bescheid, dass wir das Programm entsperren können.")
                    End
                End If
            End If
            ' The video offer appears only on the first two starts, and any exception from the
            ' menu click is swallowed.
            If My.Settings.ProgrammStartAnzahl <= 2 Then
                Try
                    If MessageBox.Show("Wollen Sie sich ein Video über dieses Programm ansehen?", "Lernvideo", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                        ToolStripMenuItemLernvideo.PerformClick()
                    End If
                Catch
                End Try
            End If
            ' The display is initialised last, after the file, settings and page size are in
            ' place.
            ClassAnzeige.InitAnzeige()
        End With
    End Sub

#End Region

#Region "Initialisierung"

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim licence As Int16
        licence += 1
    End Sub

    Private Sub ToolBar1_ButtonClick_1(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs)
        ' Buttons are matched by their Text, so changing a button caption silently disconnects it;
        ' unmatched captions do nothing.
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
                ' Quick print needs at least one ma entry. It prints landscape unless the
                ' Dienstplan view is active with ausdruckDrehung "hochformat".
                If ma.Count > 0 Then
                    PrintDocumentSchnelldruck.DefaultPageSettings.Landscape = True
                    If prg.Anzeige = ClassProgramm.MyAnzeige.Dienstplan And prg.ausdruckDrehung = "hochformat" Then PrintDocumentSchnelldruck.DefaultPageSettings.Landscape = False
                    PrintDocumentSchnelldruck.Print()
                End If
            Case "Notizen"
                ' notizen_an stops a second notes window from opening; this handler never resets
                ' it.
                If Not notizen_an Then
                    Dim dlg As New FrmNotizen
                    dlg.Show()
                    notizen_an = True
                End If
            Case "Sicherheit"
                ToolStripMenuItemSicherheit.PerformClick()
            Case "Vollversion bestellen"
                ToolStripMenuItemBestellen.PerformClick()
            Case "Hilfe"
                ToolStripMenuItemHilfeAnzeigen.PerformClick()
            Case Else
        End Select
    End Sub
#End Region

    Private Sub PictureBox1_MouseWheel(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseWheel
    End Sub

    Private Sub PictureBox1_Paint(sender As Object, e As PaintEventArgs) Handles PictureBox1.Paint
        ' Painting is skipped until prg exists, so early paint events draw nothing.
        If Not IsNothing(prg) Then
            anzeige.paint(e.Graphics, My.Settings.Zoom)
        End If
    End Sub

    Private Sub FrmMain_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        'Anwendung hört auf flimmern wenn vollbild von Hand eingestellt wird
        TabControl1.Top = ToolStrip1.Height + 5
        ' Layout is done by hand. Panel1 fills what remains below the tab control, e.g. a 600
        ' client height with a 25 toolstrip, 22 status bar and 100 tab control gives 448.
        TabControl1.Width = Me.ClientSize.Width
        Panel1.Top = TabControl1.Top + TabControl1.Height + 2
        Panel1.Width = Me.ClientSize.Width
        Panel1.Height = Me.ClientSize.Height - ToolStrip1.Height - StatusBar1.Height - TabControl1.Height - 5
        ' InitAnzeige is called only once prg is set.
        If Not IsNothing(prg) Then
            ClassAnzeige.InitAnzeige()
        End If

    End Sub

    Private Sub ComboBoxTeamwahl_SelectedIndexChanged(sender As Object, e As EventArgs)
        ' The selected index is stored as is, so it is -1 when nothing is selected; Refresh
        ' redraws the plan for the new team.
        prg.Teamwahl = ComboBoxTeamwahl.SelectedIndex
        PictureBox1.Refresh()
    End Sub
End Class
