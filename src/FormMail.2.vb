' Sends the contents of the four text boxes as a mail through ClassSFTool.MailSendenOutlook,
' attaching a fixed image from the temp folder, then deletes that image and closes the form.
Imports System.IO

Public Class FormMail
    Private Sub FormMail_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
    End Sub

    Private Sub ButtonSenden_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonSenden.Click
        ' Every field must be non-empty; text made only of spaces still passes.
        If (TextBoxVon.Text <> "") And (TextBoxTo.Text <> "") And (TextBoxBetreff.Text <> "") And (TextBoxNachricht.Text <> "") Then
            Try
                ' The array has two slots, but only index 0 is filled, so index 1 is passed as
                ' Nothing.
                Dim s(1) As String
                s(0) = Path.GetTempPath & "\" & "SF_Dienstplan" & ".jpg"
                ClassSFTool.MailSendenOutlook(TextBoxVon.Text, TextBoxTo.Text, TextBoxBetreff.Text, TextBoxNachricht.Text, s)
                ' Deletion runs only if sending did not throw, so a failed send leaves the image
                ' in place.
                File.Delete(Path.GetTempPath & "\" & "SF_Dienstplan" & ".jpg")
                MessageBox.Show("Die Mail wurde verschickt.")
            Catch Ex As Exception
                MsgBox(Err.Number & Ex.Message & Ex.StackTrace.ToString)
            End Try
            ' Runs after the Try block, so the form closes even when sending failed.
            Me.Close()
        Else
            MessageBox.Show("Bitte füllen Sie alle Felder aus.")
        End If

    End Sub

    Private Sub ButtonAbbruch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonAbbruch.Click
        Me.Close()
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxVon.TextChanged

    End Sub
End Class
