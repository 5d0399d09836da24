''' <summary>
''' Feedback dialog that closes on either button. A ticked box stores DialogMeinung in the settings,
''' and ButtonMeinung first opens a feedback web page with the program name and version.
''' </summary>
Public Class FrmMeinung
	Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
		If CheckBox1.Checked Then
			My.Settings.DialogMeinung = True
			My.Settings.Save()
		End If
		Me.Close()
	End Sub

	Private Sub FrmMeinung_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		' The box is hidden unless vollversion on sf is True.
		If sf.vollversion = False Then
			CheckBox1.Visible = False
		End If
	End Sub
	Private Sub ButtonMeinung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMeinung.Click
		' If the browser fails to start, the failure is ignored and the dialog still closes.
		Try
			System.Diagnostics.Process.Start("http://www.vendor.example/meinung.aspx?programm=" & My.Settings.Programmname & "  V " & My.Settings.Programmversion)
		Catch
		End Try
		Me.Close()
	End Sub
End Class
