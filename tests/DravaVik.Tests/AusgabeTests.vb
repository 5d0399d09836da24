' Druck, Export und Mail; Dialoge bestätigt ein Timer mit ihrem Standardknopf (Bestaetigen).
Public Class AusgabeTests

    ''' <summary>
    ''' Builds a plan for 2025 from January with Anna and Ben that the output tests share. tag(day,
    ''' month) is the entry, so tag(3, 1) becomes the export row "Anna;3.1.2025". A third index of 3
    ''' is the remark, which the CSV test finds in column 4 (Bemerkung). The state lives in ModInit
    ''' and is global, so each caller gets these values freshly set over whatever an earlier test
    ''' left.
    ''' </summary>
    Private Shared Function Plan() As FrmMain
        Programm.Start()
        ModInit.ma.Clear()
        ModInit.prg.jahr = 2025
        ModInit.prg.monatStart = 1
        For Each name In {"Anna", "Ben"}
            Class_Mitglieder.AddMitarbeiter(name)
        Next
        ModInit.ma("Anna").tag(3, 1) = "Urlaub"
        ModInit.ma("Anna").tag(4, 1, 3) = "Arzt"
        ModInit.ma("Ben").tag(10, 2) = "Schicht1"
        ' Start 6:00 and end 14:30 give 8 h 30 min, which the CSV test expects as "08:30" in
        ' column 13 of Ben's row.
        ModInit.ma("Ben").zeiten(10, 2, 1) = New TimeSpan(6, 0, 0)
        ModInit.ma("Ben").zeiten(10, 2, 2) = New TimeSpan(14, 30, 0)
        Return DravaVik.My.MyProject.Forms.FrmMain
    End Function

    <Fact>
    Public Sub CsvExportSchreibtKopfUndEineZeileJeMitarbeiterUndTag()
        Dim frm = Plan()
        Dim ordner = IO.Path.Combine(IO.Path.GetTempPath(), "dravavik-csv")
        IO.Directory.CreateDirectory(ordner)
        Dim datei = IO.Path.Combine(ordner, "export.csv")
        If IO.File.Exists(datei) Then IO.File.Delete(datei)
        ' The export takes its location from the selected plan file, so pointing dateiSelect into
        ' this folder puts the CSV there.
        ModInit.prg.dateiSelect = IO.Path.Combine(ordner, "export.sfdpl")
        ModInit.ma("Anna").tag(5, 1, 3) = "Arzt; 9 Uhr"
        MitDialog(Bestaetigen, Sub() Aufruf(frm, "ExportAlsExcelCSVToolStripMenuItem_Click"))
        ' Takes the first file in the folder, so the check relies on the folder holding only the
        ' export. Empty lines are dropped before counting.
        Dim zeilen = IO.File.ReadAllLines(IO.Directory.GetFiles(ordner)(0), Text.Encoding.Default).Where(Function(z) z <> "").ToArray()
        Assert.StartsWith("Name;Datum;Wochentag;Eintrag;Bemerkung;", zeilen(0))
        ' 2025 is not a leap year: one header plus 2 staff × 365 days gives 731 lines.
        Assert.Equal(1 + 2 * 365, zeilen.Length)
        ' Split index 3 is Eintrag and index 4 is Bemerkung, following the header order
        ' Name;Datum;Wochentag;Eintrag;Bemerkung.
        Assert.Equal("Urlaub", zeilen.First(Function(z) z.StartsWith("Anna;3.1.2025;")).Split(";"c)(3))
        Assert.Equal("Arzt", zeilen.First(Function(z) z.StartsWith("Anna;4.1.2025;")).Split(";"c)(4))
        ' Ein Semikolon in der Bemerkung bleibt in seiner Spalte.
        Assert.Contains(";""Arzt; 9 Uhr"";", zeilen.First(Function(z) z.StartsWith("Anna;5.1.2025;")))
        Dim ben = zeilen.First(Function(z) z.StartsWith("Ben;10.2.2025;")).Split(";"c)
        ' The column holds the shift's Bezeichnung from box, not its key "Schicht1".
        Assert.Equal(ModInit.box("Schicht1").Bezeichnung, ben(3))
        Assert.Equal("08:30", ben(13))
    End Sub

    <Fact>
    Public Sub BildexportSchreibtJpegInSeitengroesse()
        Dim frm = Plan()
        TeamAnzeigen("Anna", "Ben")
        ModInit.prg.Anzeige = ClassProgramm.MyAnzeige.Dienstplan
        ModInit.seite.randoben = 10
        ModInit.h_termin = 8
        ' Points PfadEigeneDateien into temp, so the image export writes DravaRa.jpg to a folder
        ' the test can clear and read.
        ModInit.sf.PfadEigeneDateien = IO.Path.Combine(IO.Path.GetTempPath(), "dravavik-bild")
        IO.Directory.CreateDirectory(ModInit.sf.PfadEigeneDateien)
        Dim datei = IO.Path.Combine(ModInit.sf.PfadEigeneDateien, "DravaRa.jpg")
        If IO.File.Exists(datei) Then IO.File.Delete(datei)
        MitDialog(Bestaetigen, Sub() Aufruf(frm, "ExportAlsBilddateiToolStripMenuItem_Click"))
        ' 296 mm breit, 10 + 100 + 2 * 8 mm hoch, bei 150 dpi.
        Using bild = Image.FromFile(datei)
            ' Compares the decoded format's Guid, so a file that only carries a .jpg name but
            ' holds another format fails.
            Assert.Equal(Imaging.ImageFormat.Jpeg.Guid, bild.RawFormat.Guid)
            ' 296 / 25.4 × 150 = 1748.03 gives 1748 pixels wide. 126 / 25.4 × 150 = 744.09 gives
            ' 744 pixels high.
            Assert.Equal(New Size(1748, 744), bild.Size)
        End Using
        ' Die Punkteansicht liest ein leeres Punktefeld als 0.
        ModInit.prg.Anzeige = ClassProgramm.MyAnzeige.Punkte
        ModInit.prg.monat = 1
        ModInit.punkteWert(1).tag(3, 1, 1) = ""
        IO.File.Delete(datei)
        ' Meldungen collects the messages the call shows, so an empty result means the empty
        ' points field raised no error.
        Assert.Empty(Meldungen(Sub() Aufruf(frm, "ExportAlsBilddateiToolStripMenuItem_Click")))
        ' Puts back the global points value and the view, because later tests use the same ModInit
        ' state.
        ModInit.punkteWert(1).tag(3, 1, 1) = "0"
        ModInit.prg.Anzeige = ClassProgramm.MyAnzeige.Dienstplan
    End Sub

    <Fact>
    Public Sub DruckUndVorschauLoeschenMarkierungenUndSkalierenEinmal()
        Plan()
        ' Index 0 of the day holds a mark. The asserts below expect printing to clear it while the
        ' entry at tag(3, 1) stays.
        ModInit.ma("Anna").tag(3, 1, 0) = "markiert"
        TeamAnzeigen("Anna", "Ben")
        ModInit.prg.monat = 1
        Dim frm As New FrmDruck
        Aufruf(frm, "FrmDruck_Load")
        frm.RadioButtonDienstplan.Checked = True
        frm.RadioButtonMonat.Checked = True
        frm.NumericUpDownBis.Value = 2
        ' My.Settings values are global, so the Finally block sets the scale and adjustment back
        ' to 100 and 0 even if printing throws.
        DravaVik.My.MySettings.Default.DruckProzentX = 50
        DravaVik.My.MySettings.Default.DruckJustierungX = 20
        ' Ohne Drucker: auch der bestätigte Druckdialog druckt in eine Vorschau.
        Dim vorschau As New Printing.PreviewPrintController
        frm.PrintDocumentDienstplan.PrintController = vorschau
        Dim matrizen As New List(Of Single())
        ' This handler is attached after the form's own PrintPage handler, so it runs second and
        ' records the transform that handler left on each page.
        AddHandler frm.PrintDocumentDienstplan.PrintPage, Sub(s, e) matrizen.Add(e.Graphics.Transform.Elements)
        Try
            MitDialog(Bestaetigen, Sub() Aufruf(frm, "ButtonDrucken_Click"))
            ' The second Print with druckVorschau set renders the same two pages again. Together
            ' with the pages from the button, that makes the four matrices counted below.
            ModInit.prg.druckVorschau = True
            frm.PrintDocumentDienstplan.Print()
        Finally
            ModInit.prg.druckVorschau = False
            DravaVik.My.MySettings.Default.DruckProzentX = 100
            DravaVik.My.MySettings.Default.DruckJustierungX = 0
        End Try
        Assert.Equal("", ModInit.ma("Anna").tag(3, 1, 0))
        Assert.Equal("Urlaub", ModInit.ma("Anna").tag(3, 1))
        Assert.Equal(2, vorschau.GetPreviewPageInfo().Length)
        ' Je zwei Seiten Papier und Vorschau, jede einmal mit 50 % und 20 mm (auf 10 skaliert);
        ' die Drehung des Sharewarehinweises lässt die Länge der Spalte.
        Assert.Equal(4, matrizen.Count)
        For Each m In matrizen
            ' Elements are M11, M12, M21, M22, dx, dy. An unrotated 50 % scale gives m(0) = 0.5
            ' and m(2) = 0, so the root is 0.5, compared to four decimals.
            Assert.Equal(0.5, Math.Sqrt(m(0) ^ 2 + m(2) ^ 2), 4)
            ' m(4) is the horizontal offset dx: 20 mm of adjustment at 50 % gives 10.
            Assert.Equal(10.0F, m(4))
        Next
        ' Mitarbeiteransicht: Drucken im Vorschaufenster beginnt mit der Warteschlange, die die
        ' Vorschau geleert hat, und nimmt die Auswahl der Liste wieder.
        frm.RadioButtonTeam.Checked = False
        frm.ListBoxMitarbeiter.ClearSelected()
        frm.ListBoxMitarbeiter.SelectedItem = "Ben"
        DravaVik.My.MySettings.Default.AnzeigeMitarbeiter = True
        ' Sets maSel to Anna first, so the assert below proves that printing switched it to Ben
        ' from the list selection.
        ModInit.maSel = ModInit.ma("Anna")
        frm.PrintDocumentDienstplan.Print()
        Assert.Same(ModInit.ma("Ben"), ModInit.maSel)
        ' Woche 53 von 2026 läuft vom 28.12. in den Januar 2027 weiter.
        ModInit.prg.jahr = 2026
        frm.RadioButtonTeam.Checked = True
        frm.RadioButtonWoche.Checked = True
        frm.NumericUpDownBis.Value = 53
        frm.NumericUpDownVon.Value = 53
        Dim woche As New Printing.PreviewPrintController
        frm.PrintDocumentDienstplan.PrintController = woche
        ' Week 53 of 2026 must print without any message and as exactly one page, although its
        ' days run into the next year.
        Assert.Empty(Meldungen(Sub() Aufruf(frm, "ButtonDrucken_Click")))
        Assert.Single(woche.GetPreviewPageInfo())
    End Sub

    Private Shared Function MailFormular(anhang As String) As FormMail
        Plan()
        ' Writes the text into Temp\DravaVik.pdf. PruefeMail later finds this text base64-encoded
        ' in the mail, which shows that this file was attached.
        IO.File.WriteAllText(IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.Temp, "DravaVik.pdf"), anhang)
        Dim frm As New FormMail
        frm.TextBoxAbsender.Text = "plan@example.test"
        frm.TextBoxEmpfänger.Text = "anna@example.test;ben@example.test"
        frm.TextBoxBetreff.Text = "Dienstplan Januar"
        frm.TextBoxText.Text = "<p>Der Plan im Anhang</p>"
        frm.CheckBoxAnhang.Checked = True
        Return frm
    End Function

    Private Shared Function Eml(ordner As String) As String
        Dim dateien = IO.Directory.GetFiles(ordner, "*.eml")
        ' Fails unless exactly one .eml exists. The callers use a new GUID folder each run, so no
        ' earlier mail can make a second.
        Assert.Single(dateien)
        Return IO.File.ReadAllText(dateien(0))
    End Function

    Private Shared Sub PruefeMail(text As String, anhang As String)
        Assert.Contains("Subject: Dienstplan Januar", text)
        Assert.Contains("anna@example.test", text)
        Assert.Contains("ben@example.test", text)
        Assert.Contains("DravaVik.pdf", text)
        ' The short attachment text encodes to 20 base64 characters, well under a mail line's
        ' length, so it stays unbroken in the message text.
        Assert.Contains(Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(anhang)), text)
    End Sub

    <Fact>
    Public Sub MailUeberSmtpKommtMitAnhangAn()
        ' A new folder per run keeps Eml's single-file check free of older messages.
        Dim ordner = IO.Path.Combine(IO.Path.GetTempPath(), "dravavik-smtp-" & Guid.NewGuid().ToString("N"))
        Dim pfx = IO.Path.Combine(IO.Path.GetTempPath(), "dravavik-smtp.pfx")
        If Not IO.File.Exists(pfx) Then
            Process.Start("openssl", "req -x509 -newkey rsa:2048 -nodes -keyout " & pfx & ".key -out " & pfx & ".pem -days 3650 -subj /CN=localhost").WaitForExit()
            Process.Start("openssl", "pkcs12 -export -out " & pfx & " -inkey " & pfx & ".key -in " & pfx & ".pem -passout pass: -certpbe PBE-SHA1-3DES -keypbe PBE-SHA1-3DES -macalg sha1").WaitForExit()
        End If
        Dim zertifikat As New Security.Cryptography.X509Certificates.X509Certificate2(pfx, "")
        ' Statt cert-sync: der Test vertraut genau dem Zertifikat des Stand-ins.
        Net.ServicePointManager.ServerCertificateValidationCallback = Function(s, c, k, f) c.GetCertHashString() = zertifikat.GetCertHashString()
        ' Port 0 lets the system pick a free port, which is read back from LocalEndpoint for
        ' MailPort.
        Dim listener = Global.SmtpStandIn.SmtpStandIn.Starten(0, ordner, zertifikat)
        Try
            Dim frm = MailFormular("PDF-Inhalt SMTP")
            frm.TextBoxEmpfänger.Text &= ";"   ' ein abschließendes Semikolon, wie beim Tippen einer Liste
            With DravaVik.My.MySettings.Default
                .MailIstOutlook = False
                .MailServer = "localhost"
                .MailPort = CType(listener.LocalEndpoint, Net.IPEndPoint).Port.ToString()
                .MailBenutzer = "plan"
                .P = "geheim"
            End With
            MitDialog(Bestaetigen, Sub() Aufruf(frm, "ButtonSenden_Click_1"))
        Finally
            listener.Stop()
            Net.ServicePointManager.ServerCertificateValidationCallback = Nothing
        End Try
        PruefeMail(Eml(ordner), "PDF-Inhalt SMTP")
        ' Der Anhang ist wieder frei, so kann der nächste Druck für die Mail ihn schreiben.
        IO.File.WriteAllText(IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.Temp, "DravaVik.pdf"), "")
    End Sub

    <Fact>
    Public Sub MailUeberOutlookWirdAlsEmlGeschrieben()
        Dim ordner = IO.Path.Combine(IO.Path.GetTempPath(), "dravavik-outlook-" & Guid.NewGuid().ToString("N"))
        ' The Outlook stub reads this variable at each Send, so the mail lands in this test's own
        ' folder.
        Environment.SetEnvironmentVariable("DRAVAVIK_OUTLOOK_DIR", ordner)
        Dim frm = MailFormular("PDF-Inhalt Outlook")
        DravaVik.My.MySettings.Default.MailIstOutlook = True
        MitDialog(Bestaetigen, Sub() Aufruf(frm, "ButtonSenden_Click_1"))
        ' Switches back to SMTP because the setting is global and the SMTP test expects it off.
        DravaVik.My.MySettings.Default.MailIstOutlook = False
        PruefeMail(Eml(ordner), "PDF-Inhalt Outlook")
    End Sub
End Class
