''' <summary>
''' Closes the form when its close button is clicked and does nothing else.
''' </summary>
Public Class FormWerbung
    Private Sub ButtonSchließen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSchließen.Click
        Me.Close()
    End Sub
End Class
