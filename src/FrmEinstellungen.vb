' Dialog for starting a new year or month. The start button either clears all data or carries it
' over: each person's remaining balances are copied out of the statistics before their calendar
' entries are wiped. It then sets the start month and year, clears one shared day table and picks
' an unused file name. Load shows the carry-over options only when data exists. Every way of
' closing the dialog, including cancel, runs FormClosed, which rebuilds the display.
Imports System.IO
Public Class FrmEinstellungen

#Region "Aktionen"
    ''' <summary>
    ''' neues Jahr/Monat anlegen
    ''' </summary>

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Dateiname bearbeiten

        If Not Me.CheckBoxÜbernehmen.Checked Then
            ' Without carry-over, all program data is reset and the main form's title boxes are
            ' refilled from the reset values.
            prg.clear()
            FrmMain.TextBoxTitel.Text = prg.titel
            FrmMain.TextBoxTitelZeiten.Text = prg.titelZeiten
        End If
        ' CheckBoxTeams can only be checked while CheckBoxÜbernehmen is checked, so this branch
        ' also runs after a full reset.
        If Not Me.CheckBoxTeams.Checked Then
            ma.Clear()
            teams.Clear()
            Call ClassTeam.AddTeam("Alle Mitarbeiter")
            prg.ComboFill()
            prg.fußzeile = ""
        Else
            ' berechneStatistik fills the shared Class_Mitglieder.statistik table, and the
            ' remaining balances are read from it before the day arrays are cleared. Clearing
            ' first would lose these balances.
            For Each m As Class_Mitglieder In ma.Values
                mitglied(0).berechneStatistik(m)
                m.resturlaub = Class_Mitglieder.statistik(0, 0)
                m.RestZeitkonto = Class_Mitglieder.statistik(13, 27)
                m.RestÜberzeit = Class_Mitglieder.statistik(13, 28)
                m.punkte = Class_Mitglieder.statistik(13, 29)
                ' Day index 0 loses only its three text slots; its times are kept because of the
                ' TagMonat > 0 check. Days 1 to 31 of every month lose their texts and time slots
                ' 1 to 20.
                For TagMonat As Integer = 0 To 31
                    For iMon As Integer = 1 To 12
                        m.tag(TagMonat, iMon, 1) = ""
                        m.tag(TagMonat, iMon, 2) = ""
                        m.tag(TagMonat, iMon, 3) = ""
                        For ueber As Integer = 1 To 20
                            If TagMonat > 0 Then
                                m.zeiten(TagMonat, iMon, ueber) = TimeSpan.Zero
                            End If
                        Next
                    Next
                Next
            Next

        End If
        ' The carry-over above is worked out on the old calendar; the new year starts here.
        ' SelectedIndex is 0 to 11, so monatStart becomes 1 to 12.
        prg.monatStart = ComboBoxMonat.SelectedIndex + 1
        ' CInt needs the combo text to be a number; the list offers only years.
        prg.jahr = CInt(ComboBoxJahr.Text)

        ' Only text slot 1 of punkteWert(6) is cleared, for days 1 to 31; day 0 stays unchanged.
        For MonatIndex As Integer = 1 To 12
            For TagIndex As Integer = 1 To 31
                punkteWert(6).tag(TagIndex, MonatIndex, 1) = ""
            Next
        Next


        ' Tries neu1, neu2 and so on in My.Settings.Verzeichnis. If neu1 and neu2 exist,
        ' dateiSelect becomes neu3.sfdpl. The file is not created here.
        Dim i As Integer = 1
        Do
            prg.dateiSelect = My.Settings.Verzeichnis & "\" & "neu" & CStr(i) & ".sfdpl"
            Dim info As New FileInfo(prg.dateiSelect)
            If info.Exists Then
                i += 1
            Else
                Exit Do
            End If
        Loop
        FrmMain.StatusBarPanel1.Text = "Aktuelle Datei: " & prg.dateiSelect

        ' Close raises FormClosed, which rebuilds the display for the new settings.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Einstellungsdialog wegen ESC Taste schließen 
    ''' </summary>
    ''' <remarks>verwendet um die Punkteliste zu initialisieren 
    ''' deshalb für ursprünglichen Startaufruf in Form-Load nicht nötig</remarks>

    Private Sub FrmEinstellungen_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' initialisierung der Punkteliste
        ClassAnzeige.InitAnzeige()
    End Sub

    ''' <summary>
    ''' Opens the help file from the main form's HelpProvider at the keyword "Neues Jahr".
    ''' </summary>
    Private Sub FrmEinstellungen_HelpButtonClicked(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.HelpButtonClicked
        Help.ShowHelp(Me, FrmMain.HelpProvider1.HelpNamespace, HelpNavigator.KeywordIndex, "Neues Jahr")
    End Sub

#End Region

#Region "Zustände"
    ''' <summary>
    ''' Aufruf durch FrmMain_load => Set des Monatsstartes
    ''' </summary>
    ''' <param name="sender">werden nicht verwendet</param>
    ''' <param name="e">werden nicht verwendet</param>
    ''' <remarks>nur für Startzustand interessant</remarks>
    Private Sub FrmEinstellungen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A monatStart below 1, such as 0, becomes 1 so that the index monatStart - 1 used below
        ' stays valid.
        If prg.monatStart < 1 Then
            prg.monatStart = 1
        End If
        ' With no entries in ma, both options are hidden and unchecked, so the start button takes
        ' the full reset path.
        If ma.Count > 0 Then
            Me.CheckBoxTeams.Visible = True
            Me.CheckBoxÜbernehmen.Visible = True
        Else
            Me.CheckBoxTeams.Visible = False
            Me.CheckBoxÜbernehmen.Visible = False
            Me.CheckBoxTeams.Checked = False
            Me.CheckBoxÜbernehmen.Checked = False
        End If

        ComboBoxMonat.SelectedItem = prg.monatStart - 1
        ' For example, monatStart 3 shows the third month item.
        ComboBoxMonat.Text = CType(ComboBoxMonat.Items.Item(prg.monatStart - 1), String)
        ' The list holds eight years, the current one plus the next seven; the shown text is the
        ' current year.
        ComboBoxJahr.Items.Add(Year(Today))
        ComboBoxJahr.Items.Add(Year(Today) + 1)
        ComboBoxJahr.Items.Add(Year(Today) + 2)
        ComboBoxJahr.Items.Add(Year(Today) + 3)
        ComboBoxJahr.Items.Add(Year(Today) + 4)
        ComboBoxJahr.Items.Add(Year(Today) + 5)
        ComboBoxJahr.Items.Add(Year(Today) + 6)
        ComboBoxJahr.Items.Add(Year(Today) + 7)
        ComboBoxJahr.SelectedItem = 1
        ComboBoxJahr.Text = CStr(ComboBoxJahr.Items.Item(0))
    End Sub

    ''' <summary>
    ''' Cancel changes no data, but FormClosed still rebuilds the display.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub CheckBoxÜbernehmen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxÜbernehmen.CheckedChanged
        ' Keeping teams without carrying over the other data is not possible, so the team option
        ' is unchecked and locked.
        If Not Me.CheckBoxÜbernehmen.Checked Then
            Me.CheckBoxTeams.Checked = False
            Me.CheckBoxTeams.Enabled = False
        Else
            Me.CheckBoxTeams.Enabled = True
        End If
    End Sub

    Private Sub CheckBoxTeams_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxTeams.CheckedChanged

    End Sub

#End Region

End Class
