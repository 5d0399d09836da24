Public Class StartTests

    <Fact>
    Public Sub StartInitialisiertProgramm()
        Programm.Start()
        Dim anzahl As Integer = 0
        For i = 1 To 100
            If ModInit.feiertag(i).name <> "" Then anzahl += 1
        Next
        Assert.Equal(24, anzahl)
        Assert.True(ModInit.box.ContainsKey("Urlaub"))
        Assert.True(ModInit.teams.ContainsKey("Alle Mitarbeiter"))
        Assert.Equal("Administrator", ModInit.benutzer(0, 0))
        Assert.Equal(ClassProgramm.MyAnzeige.Dienstplan, ModInit.prg.Anzeige)
    End Sub

    <Fact>
    Public Sub AnmeldungPrueftBenutzerUndPasswort()
        Programm.Start()
        Dim dlg As New FrmAnmeldung
        ModInit.user = -1
        Assert.False(dlg.Anmelden("Administrator", "falsch"))
        Assert.Equal(-1, ModInit.user)
        Assert.False(dlg.Anmelden("Niemand", "start"))
        Assert.Equal(-1, ModInit.user)
        Assert.True(dlg.Anmelden("Administrator", "start"))
        Assert.Equal(0, ModInit.user)
    End Sub

    <Fact>
    Public Sub DruckLoeschtMarkierungenNichtEintraege()
        Programm.Start()
        ModInit.ma.Clear()
        Class_Mitglieder.AddMitarbeiter("Anna")
        Dim anna As Class_Mitglieder = ModInit.ma("Anna")
        anna.tag(3, 3) = "Urlaub"
        anna.tag(3, 3, 0) = "markiert"
        Assert.Equal("Urlaub", anna.tag(3, 3, 1))

        Dim frm As New FrmDruck
        ' Keine Ausgabeart gewählt: der Handler läuft ohne Druckdialog bis zum Wiederherstellen.
        For Each rb In {frm.RadioButtonDienstplan, frm.RadioButtonSchicht, frm.RadioButtonZeitkonten, frm.RadioButtonPunkte, frm.RadioButtonStatistik, frm.RadioButtonLegende}
            rb.Checked = False
        Next
        GetType(FrmDruck).GetMethod("ButtonDrucken_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, {Nothing, EventArgs.Empty})

        Assert.Equal("", anna.tag(3, 3, 0))
        Assert.Equal("Urlaub", anna.tag(3, 3))
    End Sub
End Class
