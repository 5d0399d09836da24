' Ein Team aus drei Mitarbeitern im März 2025 (keine Feiertage im März), von Hand nachgerechnet.
Public Class ZeitkontoTests

    ''' <summary>
    ''' Clears ModInit.ma and the selection, sets plan year 2025 from January and adds three
    ''' employees. Anna gets eight hours Monday to Friday, vacation and carry-over values and March
    ''' entries. Ben and Cara get shift days, and field 1 of punkteWert assigns points to 3 and 4
    ''' March. Returns Anna.
    ''' </summary>
    Private Shared Function Team() As Class_Mitglieder
        Programm.Start()
        ModInit.ma.Clear()
        ModInit.maSel = Nothing   ' im Hauptfenster ist niemand gewählt
        ModInit.prg.jahr = 2025
        ModInit.prg.monatStart = 1
        For Each name In {"Anna", "Ben", "Cara"}
            Class_Mitglieder.AddMitarbeiter(name)
        Next
        Dim anna = ModInit.ma("Anna")
        With anna
            .ArbeitszeitMontag = New TimeSpan(8, 0, 0) : .ArbeitszeitDienstag = New TimeSpan(8, 0, 0)
            .ArbeitszeitMittwoch = New TimeSpan(8, 0, 0) : .ArbeitszeitDonnerstag = New TimeSpan(8, 0, 0)
            .ArbeitszeitFreitag = New TimeSpan(8, 0, 0)
            .urlaubstage = 30
            .resturlaub = 2
            .RestZeitkonto = 90
            .tag(3, 3) = "Urlaub"
            .tag(4, 3) = "Urlaub"
            ' 7:00 to 17:00 on Wednesday 5 March is ten hours against an eight-hour day.
            .zeiten(5, 3, 1) = New TimeSpan(7, 0, 0) : .zeiten(5, 3, 2) = New TimeSpan(17, 0, 0)
            .tag(6, 3) = "Gleittag"
            ' The end at 6:00 lies before the start at 22:00, a shift over midnight.
            .zeiten(10, 3, 1) = New TimeSpan(22, 0, 0) : .zeiten(10, 3, 2) = New TimeSpan(6, 0, 0)
        End With
        For Each t In {3, 4, 5}
            ModInit.ma("Ben").tag(t, 3) = "Schicht1"
        Next
        ModInit.ma("Ben").tag(6, 3) = "Sonstiges1"
        ModInit.ma("Cara").tag(10, 3) = "Schicht1"
        ModInit.ma("Cara").tag(11, 3) = "Schicht1"
        ModInit.punkteWert(1).tag(3, 3) = "2"
        ModInit.punkteWert(1).tag(4, 3) = "1"
        Return anna
    End Function

    ' Datei > Neues Jahr 2026 ab Januar, Teams und Einstellungen übernommen.
    Private Shared Sub NeuesJahr()
        Dim frm As New FrmEinstellungen
        frm.CheckBoxTeams.Checked = True
        frm.CheckBoxÜbernehmen.Checked = True
        frm.ComboBoxMonat.SelectedIndex = 0
        ' 2026 is the only item, so index 0 selects it.
        frm.ComboBoxJahr.Items.Add(2026)
        frm.ComboBoxJahr.SelectedIndex = 0
        Aufruf(frm, "Button1_Click")
    End Sub

    ' Dora kommt wie im Mitarbeiterdialog dazu (Neu, Name, OK); Urlaub am 3.3., Krank am 4.3.
    Private Shared Function NeuImDialog() As Class_Mitglieder
        Dim frm As New FrmMitglieder
        ' The load handler runs first, as when the form opens; the timer then types Dora into the
        ' name prompt and confirms it.
        Aufruf(frm, "FrmMitglieder_Load")
        MitDialog(Sub(f)
                      CType(f, FrmMsg).TextBoxEingabe.Text = "Dora"
                      CType(f, FrmMsg).ButtonOk.PerformClick()
                  End Sub, Sub() Aufruf(frm, "ButtonNewMitglied_Click"))
        NeuImDialog = ModInit.ma("Dora")
        NeuImDialog.tag(3, 3) = "Urlaub"
        NeuImDialog.tag(4, 3) = "Krank"
    End Function

    <Fact>
    Public Sub ZeitkontoUndUrlaubDesMonats()
        Dim anna = Team()
        ' Das gewählte Mitarbeiterfeld ist ein anderer, dessen März inaktiv ist.
        ModInit.maSel = ModInit.ma("Ben")
        ModInit.ma("Ben").MonatAktiv(3) = False
        ' Anna is computed while another employee is selected, so the result must not depend on
        ' maSel.
        ModInit.mitglied(0).berechneZeiten(anna)
        Dim soll As TimeSpan = TimeSpan.Zero
        For t = 1 To 31
            soll += anna.zeiten(t, 3, 9)
        Next
        ' March 2025 has 21 weekdays, and 21 times eight hours is 168.
        Assert.Equal(New TimeSpan(168, 0, 0), soll)
        Assert.Equal(30.0, anna.zeiten(4, 3, 17).TotalHours)
        ' -270 is the 90-minute carry-over plus the -360 March minutes that the statistics test
        ' expects.
        Assert.Equal(-270.0, anna.zeiten(31, 3, 12).TotalMinutes)
    End Sub

    <Fact>
    Public Sub TeamStatistikInDenSpaltenDerAnzeige()
        Team()
        NeuImDialog()
        TeamAnzeigen("Anna", "Ben", "Cara", "Dora")
        ModInit.mitglied(0).berechneStatistik()
        Dim st = Class_Mitglieder.statistik
        Assert.Equal(5.0F, st(3, 7))      ' Schicht1
        Assert.Equal(0.0F, st(3, 10))     ' Schicht4
        Assert.Equal(1.0F, st(3, 17))     ' Sonstiges1
        Assert.Equal(3.0F, st(3, 1))      ' Urlaub: Anna 2, Dora 1
        Assert.Equal(1.0F, st(3, 2))      ' Krank
        Assert.Equal(-360.0F, st(3, 27))  ' Minuten im März
        Assert.Equal(-270.0F, st(13, 27)) ' Zeitkonto mit Übertrag
        Assert.Equal(5.0F, st(3, 29))     ' Punkte: Anna 2 + 1, Dora 2 mit "Punkte 1"
    End Sub

    <Fact>
    Public Sub NeuesJahrRechnetUebertragImAltenKalender()
        Dim anna = Team()
        anna.tag(6, 3) = ""
        anna.tag(7, 3) = "Gleittag"   ' Freitag 2025, Samstag 2026
        Dim dora = NeuImDialog()
        NeuesJahr()
        Assert.Equal(2026, ModInit.prg.jahr)
        ' -270 matches the first test because 7 March 2025 is a weekday like the 6th; with the
        ' 2026 calendar this Gleittag would fall on a Saturday.
        Assert.Equal(-270.0F, anna.RestZeitkonto)
        Assert.Equal(30.0F, anna.resturlaub)
        Assert.Equal("", anna.tag(7, 3))
        ' Only Dora's vacation day on 3 March is deducted, not her sick day on the 4th.
        Assert.Equal(dora.urlaubstage - 1, dora.resturlaub)
        ' Her vacation on 3 March earns the 2 points that field 1 assigns to that day.
        Assert.Equal(2.0F, dora.punkte)
    End Sub

    <Fact>
    Public Sub MitarbeiterdialogZeigtUebertragUndMonatssoll()
        Dim anna = Team()
        anna.RestZeitkonto = -135
        anna.ArbeitszeitMonat(3) = New TimeSpan(161, 30, 0)
        Dim frm As New FrmMitglieder
        Aufruf(frm, "FrmMitglieder_Load")
        ' Setting the list selection runs its handler, which makes Anna the selected employee.
        frm.ListBoxMitarbeiter.SelectedItem = "Anna"
        Assert.Same(anna, ModInit.maSel)
        ' -135 minutes show as -2 hours and 15 minutes: the hour part is cut toward zero and the
        ' minutes stay positive.
        Assert.Equal(-2D, frm.NumericUpDownRestZeitStd.Value)
        Assert.Equal(15D, frm.NumericUpDownRestZeitMin.Value)
        ' 161:30 splits into 161 hours and 30 minutes in the March fields.
        Assert.Equal(161D, frm.NumericUpDownStunden3.Value)
        Assert.Equal(30D, frm.NumericUpDownMinunten3.Value)
        ' Nach dem Löschen ist niemand gewählt; die Karteikarten sind gesperrt, sonst brächte das
        ' Namensfeld die Gelöschte zurück.
        MitDialog(Bestaetigen, Sub() Aufruf(frm, "ButtonDeleteMitglied_Click"))
        Assert.False(ModInit.ma.ContainsKey("Anna"))
        Assert.False(frm.TabControl1.Enabled)
    End Sub
End Class
