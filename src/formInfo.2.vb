''' <summary>
''' Fills an about dialog with the program name and version from settings, fixed contact text, a
''' registration line, update status and a change history read from a file beside the executable. On
''' load it fetches version data only when none is known yet, then compares version numbers to
''' decide which update and upgrade controls to show. The update button later picks its link using
''' the same vollversion flag the load used.
''' </summary>
Public Class FormInfo
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub FormInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LabelProgramm.Text = My.Settings.Programmname
        LabelVersion.Text = My.Settings.Programmversion
        LabelAutor.Text = "Beispiel-Software" & vbCrLf
        LabelAutor.Text += "Max Beispiel" & vbCrLf
        LabelAutor.Text += "Musterstraße 1" & vbCrLf
        LabelAutor.Text += "D-12345 Musterstadt" & vbCrLf
        LabelAutor.Text += "info@beispielsoftware.example" & vbCrLf
        LabelAutor.Text += "www.beispielsoftware.example" & vbCrLf
        ' The label keeps its designer text unless an invoice number is present.
        If setting.Rechnungsnummer <> "" Then LabelRegister.Text = "Vollversion - Rechnungsnummer: " & setting.Rechnungsnummer
        ' GetUpdate runs only while VersionAktuell is empty, so later openings reuse the value
        ' already fetched.
        If prg.VersionAktuell = "" Then
            prg.GetUpdate()
        End If
        ' If the fetch still left it empty, the update group stays hidden.
        If prg.VersionAktuell <> "" Then
            GroupBox1.Visible = True
            If sf.vollversion = True Then
                ' Val reads only the leading number, so "2.10" gives 2.1, which counts as older
                ' than "2.9".
                If Val(prg.VersionAktuell) > Val(My.Settings.Programmversion) Then
                    LabelUpdate.Text = "Es gibt eine aktuellere Version. Diese können Sie kostenlos laden."
                    LabelUpdate.ForeColor = Color.Red
                    ButtonUpdate.Visible = True
                End If
                ' The version must exceed the current one by more than 0.6: with current 3.0, an
                ' upgrade of 3.5 stays hidden and 4.0 shows the group.
                If Val(prg.VersionUpgrade) > Val(My.Settings.Programmversion) + 0.6 Then
                    GroupBoxUpgrade.Visible = True
                End If
            Else
                ' This branch compares against VersionUpgrade, which matches the upgrade link that
                ' ButtonUpdate opens in this case.
                If Val(prg.VersionUpgrade) > Val(My.Settings.Programmversion) Then
                    LabelUpdate.Text = "Es gibt eine aktuellere Version. Diese können Sie kostenlos laden."
                    LabelUpdate.ForeColor = Color.Red
                    ButtonUpdate.Visible = True
                End If
            End If
        End If
        ' Without the file, the history box keeps its designer text.
        If IO.File.Exists(Application.StartupPath & "\Historie.txt") Then
            Dim Führung As String = My.Computer.FileSystem.ReadAllText(Application.StartupPath & "\Historie.txt", System.Text.Encoding.Default)
            TextBoxHistorie.Text = Führung
        End If
    End Sub

    Private Sub ButtonUpdate_Click(sender As Object, e As EventArgs) Handles ButtonUpdate.Click
        Try
            If sf.vollversion = True Then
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


    ''' <summary>
    ''' Unlike the other link buttons, a failure here shows no message.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            System.Diagnostics.Process.Start("http://www.beispielsoftware.example")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TextBoxHistorie_TextChanged(sender As Object, e As EventArgs) Handles TextBoxHistorie.TextChanged

    End Sub
End Class
