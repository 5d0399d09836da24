''' <summary>
''' Checks that FrmAnmeldung.Anmelden accepts only Administrator with the password start: it leaves
''' ModInit.user at -1 otherwise and sets it to 0 on success. It also checks that cancelling the
''' login dialog, opened from the security menu at PIN level, keeps user 0 while closing and
''' afterwards, with no other modal form appearing.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub AnmeldungPrueftPasswortUndAbbrechenBehaeltDenBenutzer()
        Programm.Start()
        Dim dlg As New FrmAnmeldung
        ModInit.user = -1
        Assert.False(dlg.Anmelden("Administrator", "falsch"))
        Assert.Equal(-1, ModInit.user)
        Assert.False(dlg.Anmelden("Niemand", "start"))
        Assert.Equal(-1, ModInit.user)
        Assert.True(dlg.Anmelden("Administrator", "start"))
        Assert.Equal(0, ModInit.user)

        ' Stufe 1: Sicherheitseinstellungen, Abbrechen. Solange der Dialog schließt, zeichnet das
        ' Hauptfenster mit user; danach bleibt der Benutzer angemeldet, nichts weiter öffnet sich.
        ModInit.prg.sicherheitsStufe = ClassProgramm.MySicherheit.Pinnummer
        ' 99 is no user number, so the assertion fails if FormClosed never fires.
        Dim beimSchliessen As Integer = 99
        Dim weitere As New List(Of String)
        AddHandler DravaVik.My.MyProject.Forms.FrmAnmeldung.FormClosed, Sub() beimSchliessen = ModInit.user
        Try
            MitDialog(Sub(f)
                          ' Any other modal form is recorded by name and closed, so the handler
                          ' cannot block.
                          If TypeOf f Is FrmAnmeldung Then f.CancelButton.PerformClick() Else weitere.Add(f.Name) : f.Close()
                      End Sub, Sub() Aufruf(DravaVik.My.MyProject.Forms.FrmMain, "ToolStripMenuItemSicherheit_Click"))
        Finally
            ModInit.prg.sicherheitsStufe = 0
        End Try
        Assert.Equal(0, beimSchliessen)
        Assert.Equal(0, ModInit.user)
        Assert.Empty(weitere)
    End Sub
End Class
