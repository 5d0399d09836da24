''' <summary>
''' Lets the user read and extend the shared note text `notiz`, which is written back when OK is
''' clicked. Right 29 decides whether the stored notes are shown, and right 30 unlocks direct
''' editing. New entries get a date, time and user-name header and are placed above the earlier
''' text.
''' </summary>
Public Class FrmNotizen

    Private Sub FrmNotizen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Rechte(user, 29) = 1 Then
            TextBoxNotiz.Text = notiz
        End If

        If Rechte(user, 30) = 1 Then
            TextBoxNotiz.ReadOnly = False
        End If
    End Sub

    Private Sub ButtonOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOk.Click
        ' Without right 29 the box started empty, so what was added there goes on top of the kept
        ' notes.
        notiz = TextBoxNotiz.Text & If(Rechte(user, 29) = 1, "", notiz)
        ' Keeps only the last 28000 characters, so a 28500-character text loses its first 500.
        If Len(notiz) > 28000 Then
            notiz = Microsoft.VisualBasic.Right(notiz, 28000)
        End If
        Me.Close()
        notizen_an = False
    End Sub

    Private Sub ButtonNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNeu.Click
        ' The new entry gets a blank line after it and sits above all earlier text, so the newest
        ' entry is shown first.
        TextBoxNotiz.Text = Today & ", " & TimeOfDay & ": " & benutzer(user, 0) & vbNewLine & TextBoxNeu.Text & vbNewLine & vbNewLine & TextBoxNotiz.Text
        TextBoxNeu.Text = ""
    End Sub

    Private Sub TextBoxNeu_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxNeu.TextChanged

    End Sub

    Private Sub MenuItemNotizenLöschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TextBoxNotiz.Text = ""
    End Sub

End Class
