''' <summary>
''' Form comparing the installed program version with the versions made available through prg after
''' prg.GetUpdate, and showing an update hint or an upgrade group accordingly. Its buttons hand
''' links to the shell's default handler. The sf.vollversion flag decides both the comparison in
''' Load and the link opened by ButtonUpdate.
''' </summary>
Public Class FormUpdate

    Private Sub FormUpdate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' GetUpdate is called first so the version strings and links read below reflect its
        ' result.
        prg.GetUpdate()
        LabelInstalliert.Text = My.Settings.Programmversion
        LabelUpdateversion.Text = prg.VersionAktuell
        LabelUpgradeversion.Text = prg.VersionUpgrade

        ' An empty VersionAktuell leaves all groups hidden and skips every comparison.
        If prg.VersionAktuell <> "" Then

            GroupBox1.Visible = True
            If sf.vollversion Then
                '*** Demo- oder vollversion
                If Val(prg.VersionAktuell) > Val(My.Settings.Programmversion) Then
                    LabelUpdate.Text = "Es gibt eine aktuellere Version. Diese können Sie kostenlos laden."
                    LabelUpdate.ForeColor = Color.Red
                    ButtonUpdate.Visible = True
                End If
                ' Shown only when the upgrade exceeds the installed version by more than 0.6, e.g.
                ' installed 2.0 with upgrade 2.9 shows it, 2.5 does not.
                If Val(prg.VersionUpgrade) > Val(My.Settings.Programmversion) + 0.6 Then
                    GroupBoxUpgrade.Visible = True
                    Exit Sub
                End If
            Else
                ' Here VersionUpgrade, not VersionAktuell, decides the hint, and the upgrade group
                ' stays hidden.
                If Val(prg.VersionUpgrade) > Val(My.Settings.Programmversion) Then
                    LabelUpdate.Text = "Es gibt eine aktuellere Version. Wir empfehlen diese zu installieren."
                    LabelUpdate.ForeColor = Color.Red
                    ButtonUpdate.Visible = True
                End If
            End If
        End If


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Try
            ' Any failure to start the site is swallowed without a message.
            System.Diagnostics.Process.Start("http://www.hersteller.example")
        Catch ex As Exception
        End Try

    End Sub

    Private Sub ButtonUpgrade_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpgrade.Click


        Try
            System.Diagnostics.Process.Start(prg.VersionUpgradeLink)
        Catch ex As Exception
            MessageBox.Show("Fehler beim Upgradedownload: " + ex.Message)
        End Try

    End Sub

    Private Sub ButtonUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate.Click

        Try
            ' The same flag as in Load picks the link, matching the version the hint compared
            ' against.
            If sf.vollversion Then
                System.Diagnostics.Process.Start(prg.VersionAktuellLink)
            Else
                System.Diagnostics.Process.Start(prg.VersionUpgradeLink)
            End If
        Catch ex As Exception
            MessageBox.Show("Fehler beim Updatedownload: " + ex.Message)
        End Try

    End Sub


End Class
