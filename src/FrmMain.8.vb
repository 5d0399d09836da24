' Handles clicks on the main form's menu, toolbar and picture boxes. It imports previous-year data
' from a chosen file, opens keyword help topics, shows the update dialog, marks or unmarks days as
' holidays, and reopens recently used files. The holiday handlers read the per-day selection flag
' in slot 0 of the Tag arrays and write the holiday flag to slot 1 of punkteWert(6). They then
' clear the selection, save when netzfähig is set, and repaint PictureBox1. set_DateiLast fills
' the recent-file menu entries from the DateiLast1 to DateiLast5 settings, and the Datei handlers
' pass those same settings to daten_laden.
Partial Public Class FrmMain : Inherits System.Windows.Forms.Form



    Private Sub VorjahresdatenÜbernehmenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VorjahresdatenÜbernehmenToolStripMenuItem.Click

        ' The explanation is shown modally before the file dialog opens, telling the user that a
        ' new file must already have been created with Neu before importing.
        sf.MSG("Datenübernahme", "Wählen Sie die *.sfdpl vom Vorjahr aus. Damit werden Resturlaub, Restzeiten, Restüberzeiten und die Punkte der einzelnen Mitarbeiter von der ausgewählten Datei übernommen. Für ein neues Jahr müssen Sie aber zuerst mit Neu eine neue Datei anlegen.", ClassSFTool.MyMessageBox.Ok)

        Me.OpenFileDialog1.InitialDirectory = My.Settings.Verzeichnis
        Me.OpenFileDialog1.Filter = "SYDENOR-Dienstplan|*.sfdpl;*.dpl|SYDENOR-Dienstplan V 1 -2 (*.dpl)|*.dpl"
        ' Index 1 is the first filter, which accepts both extensions; RestoreDirectory puts the
        ' current directory back after the dialog closes.
        Me.OpenFileDialog1.FilterIndex = 1
        Me.OpenFileDialog1.RestoreDirectory = True
        Me.OpenFileDialog1.DefaultExt = "*.sfdpl"

        ' Cancelling the dialog imports nothing.
        If Me.OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

            daten_vomVorjahrübernehmen(Me.OpenFileDialog1.FileName)
        End If
    End Sub


    Private Sub PictureBoxHilfeZeitkonten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxHilfeZeitkonten.Click
        Help.ShowHelp(Me, Me.HelpProvider1.HelpNamespace, HelpNavigator.KeywordIndex, "Zeitkonten")
    End Sub

    Private Sub PictureBoxHilfeDienstplan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxHilfeDienstplan.Click
        Help.ShowHelp(Me, Me.HelpProvider1.HelpNamespace, HelpNavigator.KeywordIndex, "Dienstplan")
    End Sub

    Private Sub PictureBoxHilfeUrlaubspunkte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxHilfeUrlaubspunkte.Click
        Help.ShowHelp(Me, Me.HelpProvider1.HelpNamespace, HelpNavigator.KeywordIndex, "Urlaubspunkte")
    End Sub

    Private Sub PictureBoxHilfeStatistik_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxHilfeStatistik.Click

        ' One help icon serves two views, so the keyword follows the display mode: the shift
        ' overview topic in Schichtplan mode, the statistics topic otherwise.
        If prg.Anzeige = ClassProgramm.MyAnzeige.Schichtplan Then
            Help.ShowHelp(Me, Me.HelpProvider1.HelpNamespace, HelpNavigator.KeywordIndex, "Schichtenübersicht")
        Else
            Help.ShowHelp(Me, Me.HelpProvider1.HelpNamespace, HelpNavigator.KeywordIndex, "Statistik")
        End If

    End Sub

    Private Sub ToolStripButtonUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonUpdate.Click

        Dim a As New FormUpdate
        a.ShowDialog()
    End Sub
    Private Sub MenuItemFerienzeitAn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemFerienzeitAn.Click
        ' The outer index runs 1 to 12 and the inner one 1 to 31 for every month, passed as Tag(m,
        ' y, slot), so 372 cells are visited for each of entries 1 to 5.
        For y As Integer = 1 To 12
            For m As Integer = 1 To 31
                For i As Integer = 1 To 5
                    ' A cell selected in any of the five entries sets the shared holiday flag in
                    ' punkteWert(6); slot 0 is then cleared for every cell, selected or not.
                    If punkteWert(i).Tag(m, y, 0) = "markiert" Then
                        punkteWert(6).Tag(m, y, 1) = "Ferien"
                    End If
                    punkteWert(i).Tag(m, y, 0) = ""
                Next

            Next
        Next
        ' With netzfähig set, the change is saved at once by triggering the save menu item's click
        ' handler.
        If netzfähig Then
            Me.ToolStripMenuItemSpeichern.PerformClick()
        End If
        PictureBox1.Refresh()

    End Sub

    Private Sub MenuItemFerienzeitAus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemFerienzeitAus.Click
        For y As Integer = 1 To 12
            For m As Integer = 1 To 31
                For i As Integer = 1 To 5
                    ' Same walk as the holiday-on handler, but a selected cell clears the holiday
                    ' flag instead of setting it.
                    If punkteWert(i).Tag(m, y, 0) = "markiert" Then
                        punkteWert(6).Tag(m, y, 1) = ""
                    End If
                    punkteWert(i).Tag(m, y, 0) = ""
                Next

            Next
        Next
        If netzfähig Then
            Me.ToolStripMenuItemSpeichern.PerformClick()
        End If
        PictureBox1.Refresh()
    End Sub

    Private Sub MenuItemFerienmarkierung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemFerienmarkierung.Click
        For y As Integer = 1 To 12
            For m As Integer = 1 To 31
                ' Here the selection is read from every member in ma instead of from punkteWert
                ' entries 1 to 5.
                For Each mga As Class_Mitglieder In ma.Values
                    If mga.Tag(m, y, 0) = "markiert" Then
                        ' The flag toggles once per selected member, so with two members selected
                        ' on the same day the first sets Ferien and the second clears it again;
                        ' any non-empty value counts as set.
                        If punkteWert(6).Tag(m, y, 1) = "" Then
                            punkteWert(6).Tag(m, y, 1) = "Ferien"
                        Else
                            punkteWert(6).Tag(m, y, 1) = ""
                        End If
                        mga.Tag(m, y, 0) = ""
                    End If
                Next
            Next
        Next
        If netzfähig Then
            Me.ToolStripMenuItemSpeichern.PerformClick()
        End If
        PictureBox1.Refresh()
    End Sub

    Private Sub Datei1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Datei1ToolStripMenuItem.Click
        daten_laden(My.Settings.DateiLast1, False)
    End Sub

    Private Sub Datei2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Datei2ToolStripMenuItem.Click
        daten_laden(My.Settings.DateiLast2, False)
    End Sub

    Private Sub Datei3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Datei3ToolStripMenuItem.Click
        daten_laden(My.Settings.DateiLast3, False)
    End Sub

    Private Sub Datei4ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Datei4ToolStripMenuItem.Click
        daten_laden(My.Settings.DateiLast4, False)
    End Sub

    Private Sub Datei5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Datei5ToolStripMenuItem.Click

        daten_laden(My.Settings.DateiLast5, False)
    End Sub
    Public Sub set_DateiLast()

        ' Items are only made visible here, never hidden; an empty or no longer existing path
        ' leaves its item unchanged.
        If My.Settings.DateiLast1 <> "" Then
            If IO.File.Exists(My.Settings.DateiLast1) Then
                Me.Datei1ToolStripMenuItem.Visible = True
                ' The label is ".." plus the last 30 characters of the path; a path of 30
                ' characters or fewer is shown whole, still with the ".." prefix.
                Me.Datei1ToolStripMenuItem.Text = ".." & Microsoft.VisualBasic.Right(My.Settings.DateiLast1, 30)
            End If
        End If
        If My.Settings.DateiLast2 <> "" Then
            If IO.File.Exists(My.Settings.DateiLast2) Then
                Me.Datei2ToolStripMenuItem.Visible = True
                Me.Datei2ToolStripMenuItem.Text = ".." & Microsoft.VisualBasic.Right(My.Settings.DateiLast2, 30)
            End If
        End If
        If My.Settings.DateiLast3 <> "" Then
            If IO.File.Exists(My.Settings.DateiLast3) Then
                Me.Datei3ToolStripMenuItem.Visible = True
                Me.Datei3ToolStripMenuItem.Text = ".." & Microsoft.VisualBasic.Right(My.Settings.DateiLast3, 30)
            End If
        End If
        If My.Settings.DateiLast4 <> "" Then
            If IO.File.Exists(My.Settings.DateiLast4) Then
                Me.Datei4ToolStripMenuItem.Visible = True
                Me.Datei4ToolStripMenuItem.Text = ".." & Microsoft.VisualBasic.Right(My.Settings.DateiLast4, 30)
            End If
        End If
        If My.Settings.DateiLast5 <> "" Then
            If IO.File.Exists(My.Settings.DateiLast5) Then
                Me.Datei5ToolStripMenuItem.Visible = True
                Me.Datei5ToolStripMenuItem.Text = ".." & Microsoft.VisualBasic.Right(My.Settings.DateiLast5, 30)
            End If
        End If
    End Sub


End Class
