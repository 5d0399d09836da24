Public Class FrmAnmeldung

    ''' <summary>
    ''' Sucht das Paar Benutzername/Passwort in benutzer und setzt bei Erfolg user auf dessen Index.
    ''' </summary>
    Friend Function Anmelden(ByVal name As String, ByVal passwort As String) As Boolean
        Dim i As Integer = 0
        Do While i <= UBound(benutzer) AndAlso benutzer(i, 0) <> ""
            If benutzer(i, 0) = name And benutzer(i, 1) = passwort Then
                user = i
                Return True
            End If
            i += 1
        Loop
        Return False
    End Function

    Private Sub FrmAnmeldung_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' Die Standardinstanz wird wiederverwendet: bei jedem Anzeigen die Namen neu lesen und das
        ' Passwort leeren.
        If Not Me.Visible Then Exit Sub
        ComboBoxBenutzer.Items.Clear()
        Dim i As Integer = 0
        Do While i <= UBound(benutzer) AndAlso benutzer(i, 0) <> ""
            ComboBoxBenutzer.Items.Add(benutzer(i, 0))
            i += 1
        Loop
        TextBoxPasswort.Text = ""
        Me.DialogResult = DialogResult.None
    End Sub

    Private Sub ButtonOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOk.Click
        If Anmelden(ComboBoxBenutzer.Text, TextBoxPasswort.Text) Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Else
            sf.MSG("Anmeldung", "Benutzername oder Passwort ist falsch!", ClassSFTool.MyMessageBox.Ok)
            TextBoxPasswort.Text = ""
        End If
    End Sub

    Private Sub ButtonAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAbbrechen.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Ohne erfolgreiche Anmeldung ist user danach -1; erst nach dem Ende der Nachrichtenschleife
    ''' gesetzt, damit kein Neuzeichnen des Hauptfensters user = -1 sieht.
    ''' </summary>
    Public Shadows Function ShowDialog() As DialogResult
        ShowDialog = MyBase.ShowDialog()
        If ShowDialog <> DialogResult.OK Then user = -1
    End Function
End Class
