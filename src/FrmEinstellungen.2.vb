' Starts a new plan for a chosen start month and year. On confirm it either resets program state
' or, when both check boxes are ticked, keeps members and teams, carries their balances forward
' and blanks their day entries and times. It then picks the first unused "neu<n>.sfdpl" name in
' the configured directory. Closing the dialog by either button re-initialises the display.
Imports System.IO

Public Class FrmEinstellungen

    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim i As Integer

        ' Without carry-over, program settings are cleared and the main form's title boxes show
        ' the reset titles.
        If CheckBoxÜbernehmen.Checked = False Then
            prg.clear()
            FrmMain.TextBoxTitel.Text = prg.titel
            FrmMain.TextBoxTitelZeiten.Text = prg.titelZeiten
        End If

        ' SelectedIndex is zero-based, so index 0 gives month 1.
        prg.monatStart = ComboBoxMonat.SelectedIndex + 1
        prg.jahr = ComboBoxJahr.Text


        ' Members and teams survive only when both boxes are checked; otherwise a single team
        ' "Alle Mitarbeiter" is recreated.
        If CheckBoxTeams.Checked = False OrElse CheckBoxÜbernehmen.Checked = False Then
            ma.Clear()
            teams.Clear()
            ClassTeam.AddTeam("Alle Mitarbeiter")
            prg.ComboFill()
            prg.fußzeile = ""
        Else
            For Each m As Class_Mitglieder In ma.Values
                ' The statistics land in the shared Class_Mitglieder.statistik array and are read
                ' at once, because the next member's calculation overwrites them.
                mitglied(0).berechneStatistik(m)
                m.resturlaub = Class_Mitglieder.statistik(0, 0)
                m.RestZeitkonto = Class_Mitglieder.statistik(13, 27)
                m.RestÜberzeit = Class_Mitglieder.statistik(13, 28)
                m.punkte = Class_Mitglieder.statistik(13, 29)
                ' Day 0 only has its three text slots cleared; the twenty time slots are reset for
                ' days 1 to 31.
                For t As Integer = 0 To 31
                    For z As Integer = 1 To 12
                        m.set_tag(t, z, 1, "")
                        m.set_tag(t, z, 2, "")
                        m.set_tag(t, z, 3, "")
                        For a As Integer = 1 To 20
                            If t > 0 Then
                                m.set_zeiten(t, z, a, New TimeSpan(0))
                            End If
                        Next
                    Next
                Next
            Next
        End If
        ' Counts up from 1, so if neu1 and neu2 exist the file becomes neu3.sfdpl.
        i = 1
        Do
            prg.dateiSelect = My.Settings.Verzeichnis & "\neu" & i & ".sfdpl"
            Dim fi As New FileInfo(prg.dateiSelect)

            If fi.Exists = False Then Exit Do

            i = i + 1
        Loop


        FrmMain.StatusBarPanel1.Text = "Aktuelle Datei: " & prg.dateiSelect
        Me.Close()
    End Sub

    Private Sub FrmEinstellungen_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ClassAnzeige.InitAnzeige()
    End Sub

    Private Sub FrmEinstellungen_HelpButtonClicked(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.HelpButtonClicked
        Help.ShowHelp(Me, FrmMain.HelpProvider1.HelpNamespace, HelpNavigator.KeywordIndex, "Neues Jahr")
    End Sub

    Private Sub FrmEinstellungen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If prg.monatStart < 1 Then prg.monatStart = 1
        ' With no members the carry-over boxes are hidden and unchecked, which forces the reset
        ' path in Button1_Click.
        If ma.Count > 0 Then
            CheckBoxTeams.Visible = True
            CheckBoxÜbernehmen.Visible = True
        Else
            CheckBoxTeams.Visible = False
            CheckBoxÜbernehmen.Visible = False
            CheckBoxTeams.Checked = False
            CheckBoxÜbernehmen.Checked = False
        End If

        ComboBoxMonat.SelectedItem = prg.monatStart - 1
        ComboBoxMonat.Text = ComboBoxMonat.Items(prg.monatStart - 1)
        ' Offers the current year and the next seven; the text defaults to the current year.
        ComboBoxJahr.Items.Add(Year(Today))
        ComboBoxJahr.Items.Add(Year(Today) + 1)
        ComboBoxJahr.Items.Add(Year(Today) + 2)
        ComboBoxJahr.Items.Add(Year(Today) + 3)
        ComboBoxJahr.Items.Add(Year(Today) + 4)
        ComboBoxJahr.Items.Add(Year(Today) + 5)
        ComboBoxJahr.Items.Add(Year(Today) + 6)
        ComboBoxJahr.Items.Add(Year(Today) + 7)

        ComboBoxJahr.SelectedItem = 1
        ComboBoxJahr.Text = ComboBoxJahr.Items(0)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub CheckBoxÜbernehmen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxÜbernehmen.CheckedChanged
        ' Keeping teams only makes sense when carrying over, so the teams box follows this one.
        If Me.CheckBoxÜbernehmen.Checked = False Then
            CheckBoxTeams.Enabled = False
        Else
            CheckBoxTeams.Enabled = True
        End If
    End Sub

    Private Sub CheckBoxTeams_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxTeams.CheckedChanged

    End Sub
End Class
