Public Class DatenTests

    Private Shared Sub Aufruf(frm As Object, methode As String)
        frm.GetType().GetMethod(methode, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, {Nothing, EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub OptionenZweimalGeoeffnetListenJedenEintragEinmal()
        Programm.Start()
        Dim frm As New FormOptionen
        Aufruf(frm, "Form1_Load")
        Dim auswahl = frm.ListBoxAuswahlBox.Items.Count
        Dim auto = frm.ComboBoxAutoEintrag.Items.Count
        Aufruf(frm, "Form1_Load")
        Assert.Equal(auswahl, frm.ListBoxAuswahlBox.Items.Count)
        Assert.Equal(auto, frm.ComboBoxAutoEintrag.Items.Count)
        Assert.Equal(frm.ComboBoxSchicht.Items.Count + 1, frm.ComboBoxAutoEintrag.Items.Count)
    End Sub

    <Fact>
    Public Sub BrandenburgSchaltetPfingstsonntagEin()
        Programm.Start()
        Dim frm As New FrmFeiertage
        frm.ComboBoxLänder.SelectedItem = "Brandenburg"
        For i = 1 To ModInit.feiertag_ende
            If ModInit.feiertag(i).name = "Pfingstsonntag" Or ModInit.feiertag(i).name = "Ostersonntag" Then Assert.Equal(1, ModInit.feiertag(i).enable)
            If ModInit.feiertag(i).name = "Fronleichnam" Then Assert.Equal(0, ModInit.feiertag(i).enable)
        Next
    End Sub

    <Fact>
    Public Sub FreischaltungLehntErfundenenCodeAb()
        Programm.Start()
        Assert.False(ModInit.sf.Lizenz("4711000", "ABCDEF12", "1234567"))
        Assert.False(ModInit.sf.Lizenz("", "", ""))
    End Sub

    <Fact>
    Public Sub SpeichernUndLadenBringtJedenWertZurueck()
        Programm.Start()
        DravaVik.My.MySettings.Default.FrageExclusiv = True
        ModInit.ma.Clear()
        ModInit.teams.Clear()
        ClassTeam.AddTeam("Alle Mitarbeiter")
        ClassTeam.AddTeam("Früh")
        For Each name In {"Anna", "Ben", "Cara"}
            Class_Mitglieder.AddMitarbeiter(name)
            ModInit.teams("Alle Mitarbeiter").AddMitarbeiter(name)
        Next
        ModInit.teams("Früh").AddMitarbeiter("Ben")
        With ModInit.ma("Anna")
            .tag(3, 3) = "Urlaub" : .tag(3, 3, 2) = "genehmigt" : .tag(3, 3, 3) = "Kur"
            .zeiten(5, 3, 1) = New TimeSpan(7, 0, 0) : .zeiten(5, 3, 2) = New TimeSpan(17, 15, 0)
            .RestZeitkonto = -135
        End With
        ModInit.punkteWert(2).tag(3, 3) = "4"
        ModInit.punkteWert(6).tag(14, 2) = "Ferien"
        ModInit.automatik(1)(2) = "Schicht2"
        ModInit.benutzer(1, 0) = "Meier" : ModInit.benutzer(1, 1) = "geheim" : ModInit.Rechte(1, 7) = 1
        ModInit.notiz = "Notiz"
        ModInit.box("Urlaub").Font = New Font(ModInit.box("Urlaub").Font, FontStyle.Underline Or FontStyle.Bold)

        Dim datei = IO.Path.Combine(IO.Path.GetTempPath(), "rundreise.sfdpl")
        If IO.File.Exists(datei) Then IO.File.Delete(datei)
        ModDaten.daten_speichern(datei, True)

        ModInit.ma.Clear()
        ModInit.teams.Clear()
        ModInit.punkteWert(2).tag(3, 3) = ""
        ModInit.punkteWert(6).tag(14, 2) = ""
        ModInit.automatik(1)(2) = "Kein Eintrag"
        ModInit.benutzer(1, 0) = "" : ModInit.Rechte(1, 7) = 0
        ModInit.notiz = ""
        ModInit.box("Urlaub").Font = New Font(ModInit.box("Urlaub").Font, FontStyle.Regular)
        ModDaten.daten_laden(datei, False)

        Assert.Equal(3, ModInit.ma.Count)
        Assert.Equal({"Ben"}, ModInit.teams("Früh").Mitarbeiter.ToArray())
        With ModInit.ma("Anna")
            Assert.Equal("Urlaub", .tag(3, 3))
            Assert.Equal("genehmigt", .tag(3, 3, 2))
            Assert.Equal("Kur", .tag(3, 3, 3))
            Assert.Equal(New TimeSpan(17, 15, 0), .zeiten(5, 3, 2))
            Assert.Equal(-135.0F, .RestZeitkonto)
        End With
        Assert.Equal("4", ModInit.punkteWert(2).tag(3, 3))
        Assert.Equal("Ferien", ModInit.punkteWert(6).tag(14, 2))
        Assert.Equal("Schicht2", ModInit.automatik(1)(2))
        Assert.Equal("Meier", ModInit.benutzer(1, 0))
        Assert.Equal("geheim", ModInit.benutzer(1, 1))
        Assert.Equal(1, ModInit.Rechte(1, 7))
        Assert.Equal("Notiz", ModInit.notiz)
        Assert.True(ModInit.box("Urlaub").Font.Underline)
        Assert.True(ModInit.box("Urlaub").Font.Bold)
    End Sub

    <Fact>
    Public Sub OhneSpeicherrechtSindSpeichernGesperrt()
        Programm.Start()
        ModInit.benutzer(2, 0) = "Gast"
        For i = 0 To 50
            ModInit.Rechte(2, i) = 1
        Next
        ModInit.Rechte(2, 7) = 0
        ModInit.user = 2
        ModInit.prg.setRechte()
        Assert.False(DravaVik.My.MyProject.Forms.FrmMain.ToolStripMenuItemSpeichern.Enabled)
        Assert.False(DravaVik.My.MyProject.Forms.FrmMain.ToolStripButtonSpeichern.Enabled)
        ModInit.Rechte(2, 7) = 1
        ModInit.prg.setRechte()
        Assert.True(DravaVik.My.MyProject.Forms.FrmMain.ToolStripMenuItemSpeichern.Enabled)
        ModInit.benutzer(2, 0) = ""
    End Sub
End Class
