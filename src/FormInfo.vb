' Fills an about dialog with program data, registration state, update hints and a history text,
' and opens download or web links in the default handler. Load reads settings and the prg and sf
' objects; the download buttons later reuse the links held in prg.
Imports System.IO

Public Class FormInfo
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()

    End Sub

    Private Sub FormInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LabelProgramm.Text = My.Settings.Programmname
        LabelVersion.Text = My.Settings.Programmversion

        LabelAutor.Text = "Muster GmbH" + vbNewLine
        LabelAutor.Text += "Max Mustermann" + vbNewLine
        LabelAutor.Text += "Musterstraße 1" + vbNewLine
        LabelAutor.Text += "D-12345 Musterstadt" + vbNewLine
        LabelAutor.Text += "info@firma.example" + vbNewLine
        LabelAutor.Text += "www.firma.example" + vbNewLine

        ' The full-version text replaces the label only when a Rechnungsnummer is stored.
        If setting.Rechnungsnummer <> "" Then
            'Erfolgreich freigeschalten
            LabelRegister.Text = "Vollversion - Rechnungsnummer: " + setting.Rechnungsnummer
        End If


        ' GetUpdate runs only while no current version is cached, so reopening the dialog reuses
        ' the earlier result; if the version stays empty, the update group stays hidden.
        If prg.VersionAktuell = "" Then prg.GetUpdate()

        If prg.VersionAktuell <> "" Then
            GroupBox1.Visible = True

            If sf.vollversion Then
                If Val(prg.VersionAktuell) > Val(My.Settings.Programmversion) Then
                    'Update verfügbar
                    LabelUpdate.Text = "Es gibt eine aktuellere Version. Diese können Sie kostenlos laden."
                    LabelUpdate.ForeColor = Color.Red
                    ButtonUpdate.Visible = True
                End If

                ' An upgrade is offered only when it is more than 0.6 ahead: with version 2.0, an
                ' upgrade of 2.5 stays hidden and 3.0 shows the group.
                If Val(prg.VersionUpgrade) > Val(My.Settings.Programmversion) + 0.6 Then
                    'Upgrade verfügbar
                    GroupBoxUpgrade.Visible = True
                End If

            Else
                ' Without the full version, the hint compares against the upgrade version,
                ' matching the link ButtonUpdate then opens.
                If Val(prg.VersionUpgrade) > Val(My.Settings.Programmversion) Then
                    LabelUpdate.Text = "Es gibt eine aktuellere Version. Diese können Sie kostenlos laden."
                    LabelUpdate.ForeColor = Color.Red
                    ButtonUpdate.Visible = True
                End If
            End If
        End If

        ' A missing history file leaves the box unchanged; the text is read with the system
        ' default code page.
        If File.Exists(Application.StartupPath & "\Historie.txt") Then
            TextBoxHistorie.Text = My.Computer.FileSystem.ReadAllText(Application.StartupPath & "\Historie.txt", System.Text.Encoding.Default)
        End If
    End Sub


    Private Sub ButtonUpdate_Click(sender As Object, e As EventArgs) Handles ButtonUpdate.Click
        Try
            ' Any failure to start the link is only reported in a message box.
            If sf.vollversion Then
                System.Diagnostics.Process.Start(prg.VersionAktuellLink)
            Else
                System.Diagnostics.Process.Start(prg.VersionUpgradeLink)
            End If
        Catch ex As Exception
            MessageBox.Show("Fehler beim Updatedownload: " & ex.Message)
        End Try
    End Sub

    Private Sub ButtonUpgrade_Click(sender As Object, e As EventArgs) Handles ButtonUpgrade.Click
        Try
            System.Diagnostics.Process.Start(prg.VersionUpgradeLink)
        Catch ex As Exception
            MessageBox.Show("Fehler beim Upgradedownload: " & ex.Message)
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            System.Diagnostics.Process.Start("http://www.firma.example")

        Catch ex As Exception
            MessageBox.Show("Fehler beim Öffnen der Internetseite: " & ex.Message)
        End Try
    End Sub

    Private Sub TextBoxHistorie_TextChanged(sender As Object, e As EventArgs) Handles TextBoxHistorie.TextChanged

    End Sub
End Class
