''' <summary>
''' Feedback dialog that closes after either button. The checkbox, hidden outside the full version,
''' saves the DialogMeinung setting. The other button opens a feedback web page with the program
''' name and version appended.
''' </summary>
Public Class FrmMeinung
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        If CheckBox1.Checked = True Then
            My.Settings.DialogMeinung = True
            My.Settings.Save()
        End If
        Me.Close()
    End Sub

    Private Sub FrmMeinung_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' nur vollversion
        If sf.vollversion = False Then CheckBox1.Visible = False

    End Sub

    Private Sub ButtonMeinung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMeinung.Click


        ' Any failure to start the browser is ignored, so the dialog still closes.
        Try
            System.Diagnostics.Process.Start("http://www.meinungsportal.example/meinung.aspx?programm=" & My.Settings.Programmname & " " & " V " & My.Settings.Programmversion)

        Catch
        End Try
        Me.Close()

    End Sub

End Class
