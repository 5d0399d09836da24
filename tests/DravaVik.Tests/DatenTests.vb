''' <summary>
''' Tests the program's data side through its shared module state. Each test starts the program with
''' Programm.Start, fills ModInit directly, drives forms by calling their handlers through Aufruf,
''' then checks ModInit or the files written. Plans are saved and loaded with daten_speichern and
''' daten_laden under fixed temp file names, so files left from earlier runs, such as the .lock file
''' or the round-trip plan, are deleted first. Dialogs a call raises are closed by MitDialog with
''' f.Close() rather than confirmed. Because the state is global, some tests put back what they
''' changed, such as exclusiv or the guest user.
''' </summary>
Public Class DatenTests

    ' Der Feiertag dieses Namens unter 1 bis feiertag_ende; fehlt er, scheitert der Test.
    Private Shared Function Feiertag(name As String) As ClassFeiertage
        ' Range(1, feiertag_ende) yields indices 1 to feiertag_ende, for example 1 to 24. Single
        ' throws when the name is missing and also when it occurs twice.
        Return Enumerable.Range(1, ModInit.feiertag_ende).Select(Function(i) ModInit.feiertag(i)).Single(Function(f) f.name = name)
    End Function

    <Fact>
    Public Sub OptionenZweimalGeoeffnetListenJedenEintragEinmal()
        Programm.Start()
        Dim frm As New FormOptionen
        Aufruf(frm, "Form1_Load")
        Dim auswahl = frm.ListBoxAuswahlBox.Items.Count
        Dim auto = frm.ComboBoxAutoEintrag.Items.Count
        ' A second load must refill the lists rather than add to them, so both counts stay equal.
        Aufruf(frm, "Form1_Load")
        Assert.Equal(auswahl, frm.ListBoxAuswahlBox.Items.Count)
        Assert.Equal(auto, frm.ComboBoxAutoEintrag.Items.Count)
        ' The auto-entry list holds exactly one item more than the shift list.
        Assert.Equal(frm.ComboBoxSchicht.Items.Count + 1, frm.ComboBoxAutoEintrag.Items.Count)
    End Sub

    ' Ein gespeicherter Plan mit Anna, dessen Datei nach dem Öffnen gewählt ist.
    Private Shared Function OffenerPlan(exklusiv As Boolean) As String
        Programm.Start()
        ModInit.ma.Clear()
        Class_Mitglieder.AddMitarbeiter("Anna")
        ModInit.prg.exclusiv = exklusiv
        Dim datei = IO.Path.Combine(IO.Path.GetTempPath(), "offen.sfdpl")
        ' Removes a lock from an earlier run (offen.sfdpl becomes offen.lock), which could
        ' otherwise make the plan open read-only.
        IO.File.Delete(IO.Path.ChangeExtension(datei, "lock"))
        ModDaten.daten_speichern(datei, True)
        ModDaten.daten_laden(datei, False)
        Return datei
    End Function

    <Fact>
    Public Sub FalscheDateiLaesstDenOffenenPlanGewaehlt()
        Dim plan = OffenerPlan(False)
        Dim text = IO.Path.Combine(IO.Path.GetTempPath(), "text.sfdpl")
        IO.File.WriteAllText(text, "Dies ist eine Textdatei und kein Dienstplan, auch wenn ihr Name so endet.")
        ' Closes the error dialog the text file raises. dateiSelect must still name the plan
        ' opened before.
        MitDialog(Sub(f) f.Close(), Sub() ModDaten.daten_laden(text, False))
        Assert.Equal(plan, ModInit.prg.dateiSelect)
        IO.File.Delete(plan)
        ' The plan file was deleted just before, so its existing afterwards proves that saving
        ' went to the still-selected plan and not to the text file.
        Aufruf(DravaVik.My.MyProject.Forms.FrmMain, "ToolStripMenuItemSpeichern_Click")
        Assert.True(IO.File.Exists(plan))
        Assert.StartsWith("Dies ist eine Textdatei", IO.File.ReadAllText(text))
    End Sub

    <Fact>
    Public Sub FreigegebeneSperreLaesstDieSperreEinesAnderenStehen()
        Dim plan = OffenerPlan(True)
        Dim sperre = IO.Path.ChangeExtension(plan, "lock")
        Assert.True(IO.File.Exists(sperre))
        Aufruf(DravaVik.My.MyProject.Forms.FrmMain, "SpeichernUndFreigebenToolStripMenuItem_Click")
        ' Releasing must remove this program's own lock file.
        Assert.False(IO.File.Exists(sperre))
        IO.File.WriteAllText(sperre, "ANDERER-PC" & vbCrLf)
        ' Der Plan öffnet nur lesend, mit der Meldung des Programms.
        MitDialog(Sub(f) f.Close(), Sub() ModDaten.daten_laden(plan, False))
        ' Resets the global exclusive flag so later tests do not open plans with locks.
        ModInit.prg.exclusiv = False
        ' The lock must still name the other PC, so loading read-only did not overwrite it.
        Assert.Equal("ANDERER-PC", IO.File.ReadAllLines(sperre)(0))
    End Sub

    <Fact>
    Public Sub LaenderUndEigeneFeiertageBleibenNachDemLaden()
        Programm.Start()
        ModInit.prg.jahr = 2025
        ' Clears every holiday slot above 24 and sets feiertag_ende to 24, so only the built-in
        ' holidays remain.
        For i = 25 To ModInit.feiertag.GetUpperBound(0)   ' nur die 24 eingebauten
            ModInit.feiertag(i) = New ClassFeiertage
        Next
        ModInit.feiertag_ende = 24
        Dim plan = OffenerPlan(False)
        Dim frm As New FrmFeiertage
        Aufruf(frm, "FormFeiertage_Load")
        ' Returns each holiday's enable value as Single, 1 for active and 0 for inactive.
        Dim aktiv = Function(namen As String()) namen.Select(Function(n) Feiertag(n).enable).ToArray()
        frm.ComboBoxLänder.SelectedItem = "Brandenburg"
        Assert.Equal({1.0F, 1.0F, 0.0F}, aktiv({"Pfingstsonntag", "Ostersonntag", "Fronleichnam"}))
        frm.ComboBoxLänder.SelectedItem = "Berlin"
        Dim neu = Sub(name As String, tag As Date)
                      frm.TextBoxBezeichnung.Text = name
                      frm.MonthCalendar1.SetDate(tag)
                      Aufruf(frm, "ButtonNeu_Click")
                  End Sub
        ' #12/14/2025# is month/day/year, so this is 14 December 2025.
        neu("Betriebsfest", #12/14/2025#)
        ModDaten.daten_speichern(plan, True)
        ModDaten.daten_laden(plan, False)
        ' Berlin's settings and the custom holiday must both come back from the file.
        Assert.Equal({1.0F, 0.0F, 0.0F, 1.0F}, aktiv({"Int. Frauentag", "Weltkindertag", "Reformationstag", "Betriebsfest"}))
        neu("Inventur", #11/20/2025#)
        ' Adding Inventur after loading must keep Betriebsfest, so both dates count as holidays.
        Assert.True(ModInit.prg.IsFeiertag(2025, 12, 14))
        Assert.True(ModInit.prg.IsFeiertag(2025, 11, 20))
    End Sub

    <Fact>
    Public Sub FreischaltungLehntErfundenenCodeAb()
        Programm.Start()
        Assert.False(ModInit.sf.Lizenz("4711000", "ABCDEF12", "1234567"))
        ' Empty input must also be rejected.
        Assert.False(ModInit.sf.Lizenz("", "", ""))
    End Sub

    <Fact>
    Public Sub SpeichernUndLadenBringtJedenWertZurueck()
        Programm.Start()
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
        ' Index 1 is the second user. Rights index 7 is the one the last test ties to saving.
        ModInit.benutzer(1, 0) = "Meier" : ModInit.benutzer(1, 1) = "geheim" : ModInit.Rechte(1, 7) = 1
        ModInit.notiz = "Notiz"
        ModInit.box("Urlaub").Font = New Font(ModInit.box("Urlaub").Font, FontStyle.Underline Or FontStyle.Bold)

        Dim datei = IO.Path.Combine(IO.Path.GetTempPath(), "rundreise.sfdpl")
        If IO.File.Exists(datei) Then IO.File.Delete(datei)
        ModDaten.daten_speichern(datei, True)

        ' Each value is set to something different before loading, so the asserts prove the file
        ' restored it, not memory left over.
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
            ' The balance comes back as a Single, -135.0.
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
        ' Sicherheitseinstellungen: nach dem Löschen eines Benutzers bleibt der Administrator
        ' gewählt, sodass Änderungen nicht in einen leeren Platz gehen.
        Dim dlg As New FrmSicherheit
        Aufruf(dlg, "FrmSicherheit_Load")
        Aufruf(dlg, "Button2_Click")
        dlg.ListBox1.SelectedItem = "*Neuer Benutzer1"
        Aufruf(dlg, "Button3_Click")
        ' After deleting the new user, the selection must fall back to Administrator and not to an
        ' empty slot.
        Assert.Equal("Administrator", dlg.ListBox1.SelectedItem)
        ModInit.benutzer(2, 0) = "Gast"
        ' Grants every right from 0 to 50, then withdraws 7 and 2, so only those two differ.
        For i = 0 To 50
            ModInit.Rechte(2, i) = 1
        Next
        ModInit.Rechte(2, 7) = 0
        ModInit.Rechte(2, 2) = 0   ' auch ohne Druckrecht
        ModInit.user = 2
        ModInit.prg.setRechte()
        ' Without right 7 the save menu and save button are disabled, and without right 2 quick
        ' print is disabled too.
        Assert.False(DravaVik.My.MyProject.Forms.FrmMain.ToolStripMenuItemSpeichern.Enabled)
        Assert.False(DravaVik.My.MyProject.Forms.FrmMain.ToolStripButtonSpeichern.Enabled)
        Assert.False(DravaVik.My.MyProject.Forms.FrmMain.ToolStripButtonSchnelldruck.Enabled)
        ModInit.Rechte(2, 7) = 1
        ModInit.prg.setRechte()
        Assert.True(DravaVik.My.MyProject.Forms.FrmMain.ToolStripMenuItemSpeichern.Enabled)
        ' Clears the guest again. FrmAnmeldung stops reading users at the first empty name, so
        ' this slot must not be left filled for later tests.
        ModInit.benutzer(2, 0) = ""
    End Sub
End Class
