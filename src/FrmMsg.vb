'Gibt einen Fenster wieder um Auswahlen zu treffen
Public Class FrmMsg

    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        'Fügen Sie Initialisierungen nach dem Aufruf von InitializeComponent() hinzu.

    End Sub

    Private Sub FrmMsg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ButtonOk.Visible Then Me.AcceptButton = ButtonOk
    End Sub

    Private Sub ButtonOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonOk.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Callers read the choice from TextBoxEingabe: "ja", "nein" or "abbruch", while Ok keeps the
    ''' typed text. Ja, Ok and Abbruch all return DialogResult.OK, so only the text tells them
    ''' apart.
    ''' </summary>
    Private Sub ButtonJa_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonJa.Click
        TextBoxEingabe.Text = "ja"
        Me.Close()
    End Sub

    Private Sub ButtonNein_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonNein.Click
        TextBoxEingabe.Text = "nein"
        Me.Close()
    End Sub

    Private eingabeGeleert As Boolean = False

    Private Sub FrmMsg_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' The box is cleared on the first activation of each showing, so it starts empty and
        ' no earlier answer remains.
        If Not eingabeGeleert Then
            TextBoxEingabe.Text = ""
            eingabeGeleert = True
        End If
        TextBoxEingabe.Focus()
    End Sub

    Private Sub FrmMsg_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        eingabeGeleert = False
    End Sub

    Private Sub Panel3_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel3.Paint

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAbbruch.Click
        TextBoxEingabe.Text = "abbruch"
        Me.Close()
    End Sub

    Private Sub TextTitel_Click(sender As Object, e As EventArgs) Handles TextTitel.Click

    End Sub
End Class
