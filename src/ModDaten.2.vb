Imports System.IO

''' <summary>
''' Reads and writes the planning state held in module-level and prg fields. daten_speichern writes
''' one fixed binary sequence, and daten_laden and daten_vomVorjahrübernehmen read it back field by
''' field. Any field added, removed or moved in one of these methods must change in the other two at
''' the same position, or every later read lands on the wrong bytes.
''' </summary>
Module ModDaten
    ''' <summary>
    ''' Saves only when ma holds at least one entry, filename is not empty and the open-file
    ''' question was not answered No; otherwise it returns without writing or reporting. Data go
    ''' first into a temp file, which is then copied over the target. A failure while writing
    ''' therefore leaves the target's contents as they were, apart from the backup rename done
    ''' before writing.
    ''' </summary>
    Public Sub daten_speichern(ByVal filename As String, ByVal fileSchließen As Boolean)
        Dim i0 As Single, i As Integer
        ' The temp path drops the last five characters of filename and appends temp. It must
        ' differ from filename, because the finished temp file is copied over filename and then
        ' deleted.
        Dim filenametemp As String = Left(filename, Len(filename) - 5) & "temp"
        Dim stream As FileStream
        ' The save menu item is switched on again at the start of every save attempt, including
        ' one for a file that daten_laden opened read-only and whose save commands it switched
        ' off.
        FrmMain.ToolStripMenuItemSpeichern.Enabled = True
        Dim wert As Boolean = True
        ' wert stays True unless sf.DateiGeöffnet returns True and the user then answers No. A Yes
        ' lets the save go ahead, and it may then fail inside the Try below.
        If (sf.DateiGeöffnet(filename)) Then
            If (MessageBox.Show("Die Datei ist bereits von einer anderen Anwendung geöffnet zu sein oder die Berechtigung für das speichern fehlt!" & vbCrLf & "Soll es trotzdem versucht werden?", "Speichern", MessageBoxButtons.YesNo) = DialogResult.No) Then
                wert = False
            End If
        End If
        ' And is not short-circuiting here, so all three tests are evaluated. A false result in
        ' any of them skips the whole save without a message.
        If ma.Count > 0 And filename <> "" And wert = True Then
            'Variablen deklarieren
            Dim w As BinaryWriter
            Dim i1 As Integer
            Dim i2 As Single
            Dim i4 As Integer
            Dim begJa As Boolean
            Dim name As String, computername As String
            'Es gehört zwar nicht hierher, ist aber besser
            Try
                ' dateiSelect is set before anything is written, so it already names this file
                ' even when the save fails later in the Catch.
                prg.dateiSelect = filename
                ' Daily backup. With a usable BackupVerzeichnis, the file is first copied
                ' (overwriting) into that folder's root, then a dated copy goes into
                ' Backup\year\month below it. Without such a folder, the Backup\year\month tree is
                ' created beside the file itself. Today.Month is not zero-padded, so March gives
                ' folder 3. Every exception in this block is swallowed and the save continues.
                If My.Settings.BackupdateiTag = True Then
                    Try
                        If My.Settings.BackupVerzeichnis <> "" And Directory.Exists(My.Settings.BackupVerzeichnis) Then
                            My.Computer.FileSystem.CopyFile(filename, My.Settings.BackupVerzeichnis & "\" & Path.GetFileName(filename), True)
                            If File.Exists(filename) Then
                                Dim Backupverzeichnis As String = My.Settings.BackupVerzeichnis & "\Backup\" & Today.Year & "\" & Today.Month
                                If Directory.Exists(Backupverzeichnis) = False Then Directory.CreateDirectory(Backupverzeichnis)
                                ' backup adds the day to the file name, so repeated saves on one
                                ' day aim at the same copy; whether that copy is overwritten
                                ' depends on netzfähig.
                                backup(filename, Backupverzeichnis)
                            End If

                        Else
                            If File.Exists(filename) Then
                                Dim Backupverzeichnis As String = Path.GetDirectoryName(filename) & "\Backup\" & Today.Year & "\" & Today.Month
                                If Directory.Exists(Backupverzeichnis) = False Then Directory.CreateDirectory(Backupverzeichnis)
                                backup(filename, Path.GetDirectoryName(filename) & "\Backup\" & Today.Year & "\" & Today.Month)
                            End If
                        End If

                    Catch ex As Exception

                    End Try
                End If
                ' Second backup mode, used only when the target already exists. Either the target
                ' is copied (overwriting) into BackupVerzeichnis, or, with no usable folder, the
                ' target itself is renamed to the _Backup name and the temp copy later recreates
                ' the original name. Errors here are swallowed as well.
                If My.Settings.Backupdatei = True Then
                    If File.Exists(filename) Then
                        Try

                            If My.Settings.BackupVerzeichnis <> "" And Directory.Exists(My.Settings.BackupVerzeichnis) Then
                                My.Computer.FileSystem.CopyFile(filename, My.Settings.BackupVerzeichnis & "\" & Path.GetFileName(filename), True)

                            Else
                                ' The backup name cuts six characters from filename and appends
                                ' _Backup.prinetor. daten_laden builds its fallback name with the
                                ' same rule, so both must change together. An existing backup is
                                ' deleted first because RenameFile does not overwrite.
                                Dim newfilename As String = Left(filename, Len(filename) - 6) & "_Backup.prinetor"
                                If System.IO.File.Exists(newfilename) Then File.Delete(newfilename)

                                Dim Dateiinfo As New FileInfo(filename)
                                My.Computer.FileSystem.RenameFile(filename, Path.GetFileName(newfilename))
                            End If
                        Catch ex As Exception

                        End Try
                    End If
                End If
                ' FileShare.None keeps every other process away from the temp file while it is
                ' being written.
                stream = New FileStream(filenametemp, FileMode.OpenOrCreate, FileAccess.Write, FileShare.None)
                w = New BinaryWriter(stream)
                ' Header: program name, version string, creation ticks and load counter.
                ' daten_laden rejects a file whose first string differs from Programmname or whose
                ' version is newer than its own. It reads the counter back increased by one.
                w.Write(My.Settings.Programmname)
                w.Write(My.Settings.Programmversion)
                w.Write(sf.FileErstelldatum.Ticks)

                w.Write(sf.FileAnzahlLaden)

                ' The readers take five Singles here (margins and the three termin values), so
                ' these globals must stay Single for every later field to stay aligned.
                w.Write(seite.randlinks)
                w.Write(seite.randoben)
                w.Write(x_termin)
                w.Write(w_termin)
                w.Write(h_termin)


                w.Write(prg.titel)

                ' The readers use ReadInt32 for schalter_titel, monatStart, the three eintrag
                ' values and jahr, so each must be written as a four-byte Integer.
                w.Write(schalter_titel)
                w.Write(prg.monatStart)
                w.Write(eintragSamstag)
                w.Write(eintragSonntag)
                w.Write(eintragFeiertag)
                w.Write(prg.jahr)
                w.Write(prg.ausdruckDrehung)

                w.Write(prg.schichtenBerechnung)
                ' The password is stored with each character raised by its 1-based position: abc
                ' becomes bdf (a+1, b+2, c+3). The readers subtract the same offsets. Mid used as
                ' a statement replaces characters in place without changing the length, and an
                ' empty password stays empty.
                Dim passwort As String = ""
                If file_passwort <> "" Then
                    passwort = file_passwort
                End If
                For i = 1 To Len(passwort)
                    Mid(passwort, i, 1) = Chr(Asc(Mid(passwort, i, 1)) + i)
                Next i
                w.Write(passwort)

                ' The machine identity stored in the file is RechnerID if it is set, else the
                ' result of prg.getMacAddress, else the machine name. At load time the stored
                ' value is compared against all three to decide whether the same key is used on
                ' another computer.
                If setting.RechnerID <> "" Then
                    computername = setting.RechnerID
                Else
                    computername = prg.getMacAddress()
                End If
                If computername = "" Then computername = Environment.MachineName
                w.Write(computername)
                ' The key and lizenzFehler are stored so that the load-time check can keep
                ' counting across saves.
                w.Write(setting.Key)
                w.Write(prg.lizenzFehler)
                w.Write(prg.titelZeiten)
                w.Write(file_sicherheitsnummer)
                ' At sicherheitsStufe 2 a derived number is stored: file_sicherheitsnummer times
                ' two plus nine, so 5 gives 19. At any other level zero is stored. i0 is a Single,
                ' so four bytes are written, the width of the ReadInt32 the readers use at this
                ' position.
                If prg.sicherheitsStufe = 2 Then
                    i0 = file_sicherheitsnummer * 2 + 9
                Else
                    i0 = 0
                End If
                w.Write(i0)
                w.Write(prg.sicherheitsStufe)
                w.Write(prg.legende)
                w.Write(prg.fußzeile)
                ' Padding follows: nine reserve strings, ten Singles, ten Integers and, after two
                ' flags, eight Booleans. The readers consume exactly these counts for FileVersion
                ' 5 and above. A new field can therefore take over one reserve slot of the same
                ' type without shifting anything after it. i2, i1 and begJa are never assigned, so
                ' zeros and False are written.
                w.Write("Reserve")
                w.Write("Reserve")
                w.Write("Reserve")
                w.Write("Reserve")
                w.Write("Reserve")
                w.Write("Reserve")
                w.Write("Reserve")
                w.Write("Reserve")
                w.Write("Reserve")
                w.Write(i2)
                w.Write(i2)
                w.Write(i2)
                w.Write(i2)
                w.Write(i2)
                w.Write(i2)
                w.Write(i2)
                w.Write(i2)
                w.Write(i2)
                w.Write(i2)
                w.Write(i1)
                w.Write(i1)
                w.Write(i1)
                w.Write(i1)
                w.Write(i1)
                w.Write(i1)
                w.Write(i1)
                w.Write(i1)
                w.Write(i1)
                w.Write(i1)
                ' legendeEigen and exclusiv sit between the reserve Integers and the reserve
                ' Booleans. The exclusiv flag read back decides whether daten_laden writes a lock
                ' file.
                w.Write(prg.legendeEigen)
                w.Write(prg.exclusiv)
                w.Write(begJa)
                w.Write(begJa)
                w.Write(begJa)
                w.Write(begJa)
                w.Write(begJa)
                w.Write(begJa)
                w.Write(begJa)
                w.Write(begJa)
                'Benutzerdaten
                i0 = 0
                ' A string compares <= "" only when it is empty or Nothing, so the loop stops at
                ' the first row with an empty name and no row after that gap is saved. Each user
                ' is written as name, password shifted like the file password, and rights 0 to 50.
                ' The literal -1 written after the loop is the marker at which the readers stop.
                Do Until benutzer(i0, 0) <= ""
                    w.Write(benutzer(i0, 0))
                    name = benutzer(i0, 1)
                    For i = 1 To Len(name)
                        Mid(name, i, 1) = Chr(Asc(Mid(name, i, 1)) + i)
                    Next i
                    w.Write(name)
                    For i1 = 0 To 50
                        w.Write(Rechte(i0, i1))
                    Next i1
                    i0 = i0 + 1
                Loop
                'Ersatzmuster
                w.Write("-1")

                ' Six rows of replacement patterns, each 31 by 12 strings. Files below version 7
                ' hold only five rows, which the readers handle through ZeileMax.
                For iY As Integer = 1 To 6
                    For iM As Integer = 1 To 31
                        For iD As Integer = 1 To 12
                            w.Write(punkteWert(iY).tag(iM, iD, 1))
                        Next iD
                    Next iM
                Next iY
                ' The minimum-staffing table is 50 by 10 Integers, read back in the same nested
                ' order.
                For i0 = 1 To 50
                    For i1 = 1 To 10
                        w.Write(prg.schichtMindestbesetzung(i0, i1))
                    Next i1
                Next i0
                ' Each of the 100 automatik entries is written as name, day count and exactly 100
                ' string slots, whatever AnzahlTage holds. The fixed counts keep the reader's
                ' position independent of the content.
                For i0 = 1 To 100
                    w.Write(automatik(i0).Name)
                    w.Write(automatik(i0).AnzahlTage)
                    For i1 = 1 To 100
                        w.Write(automatik(i0)(i1))
                    Next i1
                Next i0
                'Teams ===============================================
                w.Write(teams.Count) 'Anzahl Teams
                ' Each team is written as Id, name, member count and member names. The count must
                ' come first because the reader uses it as the loop bound for the names.
                ' daten_laden adds teams keyed by name, so two teams with the same name make the
                ' load fail.
                For Each team As ClassTeam In teams.Values
                    w.Write(team.Id)
                    w.Write(team.name)
                    w.Write(team.Mitarbeiter.Count)
                    For Each sName As String In team.Mitarbeiter
                        w.Write(sName)
                    Next
                Next

                'Mitarbeiter ===============================================
                w.Write(ma.Count) 'Noch zu bedenken
                ' The employee count comes before the records. The field order and types of each
                ' record below are mirrored line by line in daten_laden and
                ' daten_vomVorjahrübernehmen.
                For Each mix As Class_Mitglieder In ma.Values
                    With mix
                        w.Write(.punktebewertung)
                        w.Write(.kalender)
                        w.Write(.name)
                        w.Write(.NameKurz)
                        w.Write(.punkte)
                        w.Write(.schicht)
                        w.Write(.urlaubstage)
                        w.Write(.resturlaub)
                        w.Write(.Stunden)
                        w.Write(.Bemerkung)
                        ' Dates are stored as Int64 ticks and rebuilt with New Date(ticks), which
                        ' gives back the exact value.
                        w.Write(.Geburtstag.Ticks)
                        w.Write(.Tagesarbeitsminuten)
                        w.Write(.RestÜberzeit)
                        w.Write(.RestZeitkonto)
                        ' Three entry strings for each of 31 by 12 cells, which makes 1116 strings
                        ' per employee.
                        For iM As Integer = 1 To 31
                            For iD As Integer = 1 To 12
                                w.Write(.tag(iM, iD, 1))
                                w.Write(.tag(iM, iD, 2))
                                w.Write(.tag(iM, iD, 3))
                            Next iD
                        Next iM
                        For i4 = 1 To 8
                            w.Write(.Arbeitstage(i4))
                        Next i4
                        ' The time table includes index 0, so there are 32 by 12 by 20 = 7680
                        ' Doubles per employee, each the TimeSpan's TotalMinutes. The readers
                        ' rebuild each value with New TimeSpan(0, minutes, 0), whose Integer
                        ' parameter rounds away fractional minutes.
                        For iT As Integer = 0 To 31
                            For iMo As Integer = 1 To 12
                                For iZ As Integer = 1 To 20
                                    w.Write(.zeiten(iT, iMo, iZ).TotalMinutes)
                                    i0 = .zeiten(iT, iMo, iZ).TotalMinutes
                                Next iZ
                            Next iMo
                        Next iT
                        ' Weekday and monthly working times are also stored as minutes and rebuilt
                        ' the same way.
                        w.Write(.Monatsarbeitszeit)
                        w.Write(.ArbeitszeitMontag.TotalMinutes)
                        w.Write(.ArbeitszeitDienstag.TotalMinutes)
                        w.Write(.ArbeitszeitMittwoch.TotalMinutes)
                        w.Write(.ArbeitszeitDonnerstag.TotalMinutes)
                        w.Write(.ArbeitszeitFreitag.TotalMinutes)
                        w.Write(.ArbeitszeitSamstag.TotalMinutes)
                        w.Write(.ArbeitszeitSonntag.TotalMinutes)
                        For iMon As Integer = 1 To 12
                            w.Write(.ArbeitszeitMonat(iMon).TotalMinutes)
                        Next iMon
                        ' MonatAktiv is read back only from version 7. Older files get all twelve
                        ' months set to active.
                        For iMon As Integer = 1 To 12
                            w.Write(.MonatAktiv(iMon))
                        Next iMon
                    End With
                Next mix

                'Feiertage ===============================================
                w.Write(feiertag_ende)
                ' feiertag is 1-based, and its count feiertag_ende comes before the entries. The
                ' readers use ReadSingle for enable and typ, so those must be written as Singles.
                For iFeiertage As Integer = 1 To feiertag_ende
                    w.Write(feiertag(iFeiertage).art)
                    w.Write(feiertag(iFeiertage).datum.Ticks)
                    w.Write(feiertag(iFeiertage).enable)
                    w.Write(feiertag(iFeiertage).name)
                    w.Write(feiertag(iFeiertage).text)
                    w.Write(feiertag(iFeiertage).typ)
                Next iFeiertage

                'Eingabefelder ===============================================
                For Each b As ClassBox In box.Values
                    ' box has no count in the file. The reader walks its own box.Values in
                    ' enumeration order and reads one record per entry, so both sides must hold
                    ' the same boxes in the same order.
                    With b
                        w.Write(.Abwesenheit)
                        w.Write(.Arbeitszeit1.Ticks)
                        w.Write(.Arbeitszeit2.Ticks)
                        w.Write(.Arbeitszeit3.Ticks)
                        w.Write(.Arbeitszeit4.Ticks)
                        w.Write(.Arbeitszeit5.Ticks)
                        w.Write(.Arbeitszeit6.Ticks)
                        w.Write(.Arbeitszeit7.Ticks)
                        w.Write(.Arbeitszeit8.Ticks)
                        w.Write(.Beschreibung)
                        w.Write(.Bezeichnung)
                        ' Colours are stored as ARGB Integers and restored with Color.FromArgb.
                        w.Write(.BoxFarbe.ToArgb)
                        w.Write(.BoxRahmenFarbe.ToArgb)
                        ' The font is stored as name, size and four style flags, from which
                        ' daten_laden rebuilds a FontStyle.
                        w.Write(.Font.Name)
                        w.Write(.Font.Size)
                        w.Write(.Font.Bold)
                        w.Write(.Font.Italic)
                        w.Write(.Font.Underline)
                        w.Write(.Font.Strikeout)
                        w.Write(.FontFarbe.ToArgb)
                        w.Write(.KurzBezeichnung)
                    End With
                Next

                'Notiz
                w.Write(notiz)
                ' The stream is closed before copying because its FileShare.None would keep
                ' File.Copy from opening the temp file for reading.
                stream.Flush()
                stream.Close()
                stream.Dispose()
                'Mit temp überschreiben
                If File.Exists(filenametemp) = True Then
                    ' Copying with overwrite and then deleting replaces the target. If the copy
                    ' throws, the temp file stays behind and the Catch reports the error.
                    File.Copy(filenametemp, filename, True)
                    File.Delete(filenametemp)
                End If
                'Zuletzt geöffnet
                If filename <> My.Settings.DateiLast1 And filename <> My.Settings.DateiLast2 And filename <> My.Settings.DateiLast3 _
                    And filename <> My.Settings.DateiLast4 And filename <> My.Settings.DateiLast5 Then
                    ' Recent-files list of five. A file already in any slot stays where it is. A
                    ' new file goes to slot 1, every other entry moves down one, and the previous
                    ' slot 5 value is dropped.
                    My.Settings.DateiLast5 = My.Settings.DateiLast4
                    My.Settings.DateiLast4 = My.Settings.DateiLast3
                    My.Settings.DateiLast3 = My.Settings.DateiLast2
                    My.Settings.DateiLast2 = My.Settings.DateiLast1
                    My.Settings.DateiLast1 = filename
                    FrmMain.set_DateiLast()
                End If

            Catch ex As Exception
                ' Every exception from the writing steps ends here with its message. The stream is
                ' closed only if it was created.
                sf.MSG("Fehler beim Speichern der Datei!", ex.Message, LorneTor.MyMessageBox.Ok)
                If stream IsNot Nothing Then stream.Close()
            End Try

        End If
    End Sub
    ''' <summary>
    ''' Loads a .prinetor binary file, or imports an older .dpl text file, into the module globals
    ''' and then fills FrmMain. A foreign lock file can force nurLesen to True, and nurLesen
    ''' switches the save commands off. The binary branch can run a second pass with the _Backup
    ''' file when a load fails and that choice is accepted. Afterwards a versioned copy may be made,
    ''' and ClassAnzeige.InitAnzeige runs unless the method left early or the process ended.
    ''' </summary>
    Public Sub daten_laden(ByVal filename As String, ByVal nurLesen As Boolean)
        Dim r0 As Single, r1 As Single, r2 As Single, r3 As Single, r4 As Boolean, r5 As Single, i0 As Integer, i1 As Integer
        Dim gesperrt As Boolean = False, name As String = ""
        Dim sErr As String = ""
        Dim max1 As Integer = file_sicherheitsnummer
        Dim begJa As Boolean, begTag As Boolean
        Dim sKey As String = ""
        Dim i2 As Integer
        Dim FileVersion As Integer
        Dim dplVersion As Single
        Dim filenamebackup As String = ""
        ' The lock path uses the same five-character trim as the save temp path, with lock
        ' appended. Further down it is written when exclusiv is on; here it is read.
        Dim filenamelock As String = Left(filename, Len(filename) - 5) & "lock"
        ' A lock has an effect only if it was created today and names another computer; a lock
        ' from an earlier day is ignored. An error while reading it is shown, and loading
        ' continues with write access.
        If File.Exists(filenamelock) Then
            Try
                Dim DateiErstelldatum As DateTime = File.GetCreationTime(filenamelock)
                If DateiErstelldatum.Date = Today Then
                    Dim reader As New StreamReader(filenamelock)
                    Dim PC_Name As String = reader.ReadLine
                    reader.Close()
                    If PC_Name <> My.Computer.Name Then
                        MessageBox.Show("Die Datei kann nur lesend geöffnet werden, da sie gerade vom Rechner " & PC_Name & " benutzt wird.")
                        nurLesen = True
                    End If
                End If

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
        ' Binary format branch.
        If Right(filename, 6) = ".prinetor" Then
            ' Each pass of this loop is one load attempt. filenamebackup is set only in the Catch,
            ' and the test at the end of the loop leaves unless a retry with the backup was
            ' requested.
            Do
                Dim stream As FileStream = Nothing
                Try
                    ' The lock this instance wrote for a previously opened file is deleted before
                    ' any new file is opened.
                    If prg.filenameLock <> "" And File.Exists(prg.filenameLock) Then File.Delete(prg.filenameLock)
                    prg.dateiSelect = filename
                    ' On a retry the backup path replaces filename. dateiSelect, set just before,
                    ' still names the failed file until a successful read sets it again.
                    If filenamebackup <> "" Then
                        filename = filenamebackup
                        filenamebackup = ""
                    End If
                    ' FileShare.None makes the open fail while any other handle to the file
                    ' exists, and blocks other opens while this read runs.
                    stream = New FileStream(filename, FileMode.Open, FileAccess.Read, FileShare.None)
                    Dim r As New BinaryReader(stream)

                    'Zuletzt geladene Datei merken
                    'Überprüfen der Datei auf richtige Größe
                    sErr = r.ReadString
                    ' A wrong first string ends the method at once, before ma and teams are
                    ' cleared. The previously loaded data stay in memory, and InitAnzeige does not
                    ' run.
                    If sErr <> My.Settings.Programmname Then
                        MessageBox.Show("Falsche Programmdatei. Diese kann von diesem Programm nicht gelesen werden!")
                        stream.Close()
                        Exit Sub
                    Else
                        prg.lizenzFehler = 0
                        ' From here on the old state is discarded. If a later step throws, the
                        ' Catch clears ma and teams again, so they end up empty.
                        ma.Clear()
                        teams.Clear()

                        'Files der anderen Programme abfangen 
                        sErr = r.ReadString()
                        ' Val reads the leading number of the version string, and storing it in
                        ' the Integer rounds it, so 7.2 gives 7. A file newer than this program
                        ' ends the method without loading anything.
                        FileVersion = Val(sErr)
                        If FileVersion > Val(My.Settings.Programmversion) Then
                            MessageBox.Show("Die Dateiversion ist zu neu. Starten Sie die Version " & FileVersion)
                            stream.Close()
                            Exit Sub
                        End If
                        sf.FileErstelldatum = New DateTime(r.ReadInt64)
                        ' The load counter goes up by one on every load. A file older than the
                        ' first three characters of Programmversion gets a reset licence counter,
                        ' today as its creation date and a counter of 1.
                        sf.FileAnzahlLaden = r.ReadInt32 + 1
                        If FileVersion < Val(Left(My.Settings.Programmversion, 3)) Then
                            prg.lizenzFehler = 0
                            sf.FileErstelldatum = Today.Date
                            sf.FileAnzahlLaden = 1
                        End If
                        ' Trial expiry: a creation date 31 days back, or a 51st load, sets
                        ' sf.trialVorbei. Either condition alone is enough.
                        If sf.FileErstelldatum.AddDays(30) < Today() Or sf.FileAnzahlLaden > 50 Then sf.trialVorbei = True
                        seite.randlinks = r.ReadSingle 'in cm
                        seite.randoben = r.ReadSingle()
                        x_termin = r.ReadSingle
                        w_termin = r.ReadSingle
                        h_termin = r.ReadSingle
                        prg.titel = r.ReadString
                        schalter_titel = r.ReadInt32
                        prg.monatStart = r.ReadInt32
                        ' A stored start month below 1 is raised to 1; values above 12 are not
                        ' limited here.
                        If prg.monatStart < 1 Then prg.monatStart = 1
                        eintragSamstag = r.ReadInt32
                        eintragSonntag = r.ReadInt32
                        eintragFeiertag = r.ReadInt32
                        prg.jahr = r.ReadInt32
                        prg.ausdruckDrehung = r.ReadString
                        prg.schichtenBerechnung = r.ReadBoolean
                        sErr = r.ReadString

                        ' Reverses the save-side shift by subtracting each character's 1-based
                        ' position, so bdf gives abc again.
                        For i0 = 1 To Len(sErr)
                            Mid(sErr, i0, 1) = Chr(Asc(Mid(sErr, i0, 1)) - i0)
                        Next i0
                        file_passwort = sErr

                        ' name receives the machine identity stored by the last save. It is used
                        ' below for the licence check and for the network question.
                        name = r.ReadString()
                        sKey = r.ReadString()
                        prg.lizenzFehler = r.ReadInt32
                        If FileVersion < Val(Left(My.Settings.Programmversion, 3)) Then
                            prg.lizenzFehler = 0
                        End If
                        ' The licence warning is raised only when the key is non-empty, equals
                        ' this installation's key, sf.vollversion is set, and the stored identity
                        ' matches none of RechnerID, machine name or MAC. Each such load adds one
                        ' to lizenzFehler, and the next save writes that value back.
                        If sKey <> "" And sKey = setting.Key And sf.vollversion Then
                            If setting.RechnerID <> name Then
                                If Environment.MachineName <> name Then
                                    If prg.getMacAddress <> name Then
                                        sf.MSG("Warnung", "Der Freischaltecode wird schon auf einem anderen PC benutzt! Für jeden PC ist ein eigener Freischaltecode erforderlich. Um mit mehreren PC's arbeiten zu können, bestellen Sie bitte weitere Lizenzen. Geben Sie den neuen Freischaltecode unter Hilfe/Freischalten ein." & vbCrLf & "Doppelt benutzter Key: " & setting.Rechnungsnummer & " - " & setting.Key, LorneTor.MyMessageBox.Ok)
                                        ' Above 20, a second, stronger warning follows the first
                                        ' one, and the count keeps rising with each further load.
                                        If prg.lizenzFehler > 20 Then sf.MSG("Warnung", prg.lizenzFehler & " Fehlversuche. Bei weiteren Fehlversuchen sperrt sich die Datei!!! Erwerben Sie bitte eine weitere Lizenz!Jeder PC muss mit einem eigenen Code freigeschalten sein. Sie haben in beiden Programmen den selben Code verwendet!", LorneTor.MyMessageBox.Ok)
                                        prg.lizenzFehler += 1
                                    End If
                                End If
                            End If
                        End If
                        ' Above 62, the End statement terminates the whole process at once;
                        ' neither the Catch nor InitAnzeige runs.
                        If prg.lizenzFehler > 62 Then
                            sf.MSG("Warnung", "Die maximale Anzahl der Fehlversuche ist erreicht (Lizenzmissbrauchsversuche). Das Programm wird beendet. Die *.prinetor Dateien können nur von LanneVel wieder zurückgesetzt werden.", LorneTor.MyMessageBox.Ok)
                            End
                        End If
                        prg.titelZeiten = r.ReadString()
                        file_sicherheitsnummer = r.ReadInt32
                        r0 = r.ReadInt32
                        prg.sicherheitsStufe = r.ReadInt32

                        ' Files below version 5 have no legend, footer or reserve block, so
                        ' reading goes straight on to the user records.
                        If FileVersion >= 5 Then
                            'Legende und Fußzeile
                            prg.legende = r.ReadString
                            prg.fußzeile = r.ReadString

                            'Reserve
                            sErr = r.ReadString
                            sErr = r.ReadString
                            sErr = r.ReadString
                            sErr = r.ReadString
                            sErr = r.ReadString
                            sErr = r.ReadString
                            sErr = r.ReadString
                            sErr = r.ReadString
                            sErr = r.ReadString

                            ' Reserve values are read only to move the stream position forward;
                            ' their contents are discarded.
                            r3 = r.ReadSingle
                            r3 = r.ReadSingle
                            r3 = r.ReadSingle
                            r3 = r.ReadSingle
                            r3 = r.ReadSingle
                            r3 = r.ReadSingle
                            r3 = r.ReadSingle
                            r3 = r.ReadSingle
                            r3 = r.ReadSingle
                            r3 = r.ReadSingle

                            i0 = r.ReadInt32
                            i0 = r.ReadInt32
                            i0 = r.ReadInt32
                            i0 = r.ReadInt32
                            i0 = r.ReadInt32
                            i0 = r.ReadInt32
                            i0 = r.ReadInt32
                            i0 = r.ReadInt32
                            i0 = r.ReadInt32
                            i0 = r.ReadInt32


                            prg.legendeEigen = r.ReadBoolean
                            prg.exclusiv = r.ReadBoolean()

                            begJa = r.ReadBoolean()
                            begJa = r.ReadBoolean()
                            begJa = r.ReadBoolean()
                            begJa = r.ReadBoolean()
                            begJa = r.ReadBoolean()
                            begJa = r.ReadBoolean()
                            begJa = r.ReadBoolean()
                            begJa = r.ReadBoolean()
                        End If

                    End If
                    '****************************************************************************************************************
                    r3 = 0
                    ' Users are read until the -1 marker. r3 is a Single that serves as array row
                    ' and counter, starting at 0.
                    Do
                        sErr = r.ReadString
                        If sErr = "-1" Then Exit Do
                        benutzer(r3, 0) = sErr
                        sErr = r.ReadString
                        For i5 As Integer = 1 To Len(sErr)
                            Mid(sErr, i5, 1) = Chr(Asc(Mid(sErr, i5, 1)) - i5)
                        Next
                        benutzer(r3, 1) = sErr
                        For i4 As Integer = 0 To 50
                            Rechte(r3, i4) = r.ReadUInt32
                            ' Rights above index 32 did not exist before version 6, so for older
                            ' files they are set to 1.
                            If FileVersion < 6 And i4 > 32 Then Rechte(r3, i4) = 1
                        Next i4
                        ' Row 0 is reset after every user, so the first user holds every right
                        ' except index 23, whatever the file stored for that row. When the file
                        ' has no users, row 0 keeps its previous values.
                        For i4 As Integer = 0 To 50
                            Rechte(0, i4) = 1
                        Next i4
                        Rechte(0, 23) = 0
                        r3 = r3 + 1
                    Loop
                    Dim ZeileMax As Integer = 6
                    ' Version 7 added the sixth pattern row, so older files supply only five.
                    If FileVersion < 7 Then ZeileMax = 5
                    'Ersatzmuster
                    For i0 = 1 To ZeileMax
                        For i1 = 1 To 31
                            For i2 = 1 To 12

                                punkteWert(i0).tag(i1, i2, 1) = r.ReadString
                            Next i2
                        Next i1
                    Next i0


                    For i0 = 1 To 50
                        For i1 = 1 To 10
                            prg.schichtMindestbesetzung(i0, i1) = r.ReadInt32()
                        Next i1
                    Next i0
                    For i0 = 1 To 100
                        automatik(i0).Name = r.ReadString
                        automatik(i0).AnzahlTage = r.ReadInt32
                        For i2 = 1 To 100
                            automatik(i0)(i2) = r.ReadString
                        Next i2
                    Next i0
                    'Teams ===================================================================
                    r3 = r.ReadInt32
                    ' teams is keyed by name, and teams.Add throws on a repeated name, which ends
                    ' the load through the Catch.
                    Dim iTeam As Integer = r3
                    For i0 = 1 To iTeam
                        Dim t As New ClassTeam
                        t.Mitarbeiter = New List(Of String)
                        t.Id = r.ReadInt32
                        t.name = r.ReadString
                        ' The member count read first bounds the name loop, in the order
                        ' daten_speichern writes.
                        Dim iTeamMitarbeiter As Integer = r.ReadInt32
                        For iTeamIndex As Integer = 1 To iTeamMitarbeiter
                            t.Mitarbeiter.Add(r.ReadString)
                        Next iTeamIndex
                        teams.Add(t.name, t)
                    Next i0
                    'Mitarbeiter **************************************************************
                    r3 = r.ReadInt32
                    ' The stored employee count is the loop bound; each record must be read in
                    ' full to reach the next one.
                    Dim iMitarbeiter As Integer = r3
                    Dim iM As Integer
                    For iM = 1 To iMitarbeiter
                        Dim maNeu As New Class_Mitglieder
                        With maNeu
                            .punktebewertung = r.ReadSingle
                            .kalender = r.ReadSingle
                            .name = r.ReadString
                            .NameKurz = r.ReadString
                            .punkte = r.ReadSingle
                            .schicht = r.ReadSingle
                            .urlaubstage = r.ReadSingle
                            .resturlaub = r.ReadSingle
                            .Stunden = r.ReadSingle
                            .Bemerkung = r.ReadString
                            .Geburtstag = New Date(r.ReadInt64)
                            .Tagesarbeitsminuten = r.ReadSingle
                            .RestÜberzeit = r.ReadSingle
                            .RestZeitkonto = r.ReadSingle
                            For i1 = 1 To 31
                                For i2 = 1 To 12
                                    .tag(i1, i2, 1) = r.ReadString
                                    .tag(i1, i2, 2) = r.ReadString
                                    .tag(i1, i2, 3) = r.ReadString
                                Next i2
                            Next i1
                            For i1 = 1 To 8
                                .Arbeitstage(i1) = r.ReadBoolean
                            Next i1
                            For i0 = 0 To 31
                                For i1 = 1 To 12
                                    For i2 = 1 To 20
                                        ' TimeSpan(hours, minutes, seconds) takes Integers, so the
                                        ' Double minute value is rounded to whole minutes: 90.4
                                        ' becomes 90, which is 1 h 30 min.
                                        .zeiten(i0, i1, i2) = New TimeSpan(0, r.ReadDouble, 0)
                                    Next i2
                                Next i1
                            Next i0

                            .Monatsarbeitszeit = r.ReadBoolean
                            .ArbeitszeitMontag = New TimeSpan(0, r.ReadDouble, 0)
                            .ArbeitszeitDienstag = New TimeSpan(0, r.ReadDouble, 0)
                            .ArbeitszeitMittwoch = New TimeSpan(0, r.ReadDouble, 0)
                            .ArbeitszeitDonnerstag = New TimeSpan(0, r.ReadDouble, 0)
                            .ArbeitszeitFreitag = New TimeSpan(0, r.ReadDouble, 0)
                            .ArbeitszeitSamstag = New TimeSpan(0, r.ReadDouble, 0)
                            .ArbeitszeitSonntag = New TimeSpan(0, r.ReadDouble, 0)
                            For i0 = 1 To 12
                                .ArbeitszeitMonat(i0) = New TimeSpan(0, r.ReadDouble, 0)
                            Next i0

                            ' Before version 7 MonatAktiv was not written, so all twelve months
                            ' are set active.
                            If FileVersion >= 7 Then
                                'MonatAktiv 
                                For i0 = 1 To 12
                                    .MonatAktiv(i0) = r.ReadBoolean()
                                Next i0
                            Else
                                'MonatAktiv 
                                For i0 = 1 To 12
                                    .MonatAktiv(i0) = True
                                Next i0
                            End If

                            Try
                                ' An employee with an empty name is dropped. A duplicate name gets
                                ' Neu plus a random number from 1 to 9999 appended, so Anna can
                                ' become AnnaNeu 4711. If that name exists too, the second Add
                                ' throws and the whole load fails.
                                If maNeu.name <> "" Then
                                    ma.Add(maNeu.name, maNeu)
                                End If
                            Catch ex As Exception
                                maNeu.name += "Neu " & Int((9999 * Rnd()) + 1)
                                ma.Add(maNeu.name, maNeu)
                            End Try
                        End With
                    Next iM

                    'Feiertage
                    feiertag_ende = r.ReadInt32()
                    ' i0 is the slot being written and i1 counts the entries read. And binds
                    ' tighter than Or, so an entry with an empty name, or a disabled entry beyond
                    ' slot 21, lowers i0 and the next entry overwrites it. Example: with 25 stored
                    ' entries where entry 23 is disabled, feiertag_ende ends at 24 and entry 24
                    ' lands in slot 23.
                    i0 = 0
                    For i1 = 1 To feiertag_ende
                        i0 = i0 + 1
                        feiertag(i0).art = r.ReadString
                        feiertag(i0).datum = New Date(r.ReadInt64)
                        feiertag(i0).enable = r.ReadSingle
                        feiertag(i0).name = r.ReadString
                        feiertag(i0).text = r.ReadString
                        feiertag(i0).typ = r.ReadSingle
                        If feiertag(i0).name = "" Or i0 > 21 And feiertag(i0).enable = 0 Then
                            i0 = i0 - 1
                        End If
                    Next i1
                    feiertag_ende = i0
                    'Eingaben

                    For Each b As ClassBox In box.Values
                        ' The box whose current Bezeichnung is DatumFerien has no record in files
                        ' below version 7, so it keeps its in-memory settings. The check uses the
                        ' value in memory, because nothing has been read for that box yet.
                        If FileVersion < 7 And b.Bezeichnung = "DatumFerien" Then
                            sErr = ""
                        Else
                            b.Abwesenheit = r.ReadBoolean 'Wenn entwerder Arbeit oder keine Arbeit drin steht, dann dargestellt
                            b.Arbeitszeit1 = New TimeSpan(r.ReadInt64)
                            b.Arbeitszeit2 = New TimeSpan(r.ReadInt64)
                            b.Arbeitszeit3 = New TimeSpan(r.ReadInt64)
                            b.Arbeitszeit4 = New TimeSpan(r.ReadInt64)
                            b.Arbeitszeit5 = New TimeSpan(r.ReadInt64)
                            b.Arbeitszeit6 = New TimeSpan(r.ReadInt64)
                            b.Arbeitszeit7 = New TimeSpan(r.ReadInt64)
                            b.Arbeitszeit8 = New TimeSpan(r.ReadInt64)

                            b.Beschreibung = r.ReadString
                            b.Bezeichnung = r.ReadString
                            b.BoxFarbe = Color.FromArgb(r.ReadInt32)
                            b.BoxRahmenFarbe = Color.FromArgb(r.ReadInt32)
                            Dim ii As FontStyle = FontStyle.Regular
                            Dim sName As String = r.ReadString
                            Dim sSize As Single = r.ReadSingle
                            ' Sizes below 2 are raised to 5 before the Font is built.
                            If sSize < 2 Then sSize = 5 'Ein Vorher vorhandener kurzer Text war kleiner
                            Dim sBold As Boolean = r.ReadBoolean
                            Dim sItalic As Boolean = r.ReadBoolean()
                            Dim sUnderline As Boolean = r.ReadBoolean
                            Dim sStrikeout As Boolean = r.ReadBoolean
                            ' The four stored flags are combined with Or into one FontStyle,
                            ' starting from Regular.
                            If sBold Then ii = ii Or FontStyle.Bold
                            If sItalic Then ii = ii Or FontStyle.Italic
                            If sUnderline Then ii = ii Or FontStyle.Underline
                            If sStrikeout Then ii = ii Or FontStyle.Strikeout
                            b.Font = New Font(sName, sSize, ii)
                            b.FontFarbe = Color.FromArgb(r.ReadInt32)
                            b.KurzBezeichnung = r.ReadString
                        End If
                    Next
                    'Notiz
                    notiz = r.ReadString

                    'Ende
                    r.Close()
                    stream.Close()
                    ' At security level 2 a login dialog is shown unless
                    ' prg.LizenzmissbrauchFreischalten is set, and a user value below 0 afterwards
                    ' ends the process. In every other case user is set to 0.
                    If prg.sicherheitsStufe = 2 And prg.LizenzmissbrauchFreischalten = False Then
                        Dim AnmeldeForm As New FrmAnmeldung
                        AnmeldeForm.ShowDialog()
                        If user < 0 Then End
                    Else
                        user = 0
                    End If

                    ' After a backup retry this is the backup path, so the status bar and later
                    ' saves use that file.
                    prg.dateiSelect = filename

                    FrmMain.StatusBarPanel1.Text = "Aktuelle Datei: " & prg.dateiSelect
                    ' The exclusive-access question is shown at most once per installation. It
                    ' appears only when the stored identity differs from My.Computer.Name, which
                    ' is also the case when a RechnerID or MAC address was stored, when exclusiv
                    ' is off, and when FrageExclusiv is still False. FrageExclusiv is then set
                    ' whatever the answer from sf.MSG.
                    If My.Computer.Name <> name And My.Settings.FrageExclusiv = False And prg.exclusiv = False Then
                        If sf.MSG("Arbeiten im Netz", "Wenn Sie mit mehreren PC's auf ein prinetor-Datei zugreifen, können Sie unter Optionen den exklusiven Dateizugriff aktivieren. Damit erreichen Sie, dass gleichzeitig nur ein User die Daten ändern kann. Wollen Sie dies aktivieren?", LorneTor.MyMessageBox.Frage) = "ja" Then
                            Dim OptionForm As New FormOptionen
                            OptionForm.TabControl1.SelectedIndex = 1
                            OptionForm.ShowDialog()
                        End If
                        My.Settings.FrageExclusiv = True

                    End If

                    ' The lock file holds this computer's name on its first line, the line
                    ' compared at the top of this method. It is written only when the file is
                    ' opened with write access. Its path goes into prg.filenameLock so that the
                    ' next load deletes it.
                    If prg.exclusiv And nurLesen = False Then
                        Dim writer As StreamWriter = New StreamWriter(filenamelock)
                        writer.WriteLine(My.Computer.Name)
                        writer.Close()
                        prg.filenameLock = filenamelock
                        FrmMain.SpeichernUndFreigebenToolStripMenuItem.Visible = True
                    Else
                        FrmMain.SpeichernUndFreigebenToolStripMenuItem.Visible = False
                    End If


                    ' The form is filled only when at least one employee was loaded; with ma
                    ' empty, the menus and lists keep their previous state.
                    If ma.Count > 0 Then
                        prg.menuesEinschalten()
                        If nurLesen = True Then
                            FrmMain.ToolStripMenuItemSpeichern.Enabled = False
                            FrmMain.ToolStripButtonSpeichern.Enabled = False
                            FrmMain.ToolStripMenuItemSpeichernUnter.Enabled = False
                        End If
                        FrmMain.TextBoxTitel.Text = prg.titel
                        FrmMain.TextFußzeile.Text = prg.fußzeile
                        FrmMain.TextBoxTitelZeiten.Text = prg.titelZeiten
                        'Gleich ComboFill wegen der Listbox
                        prg.ComboFill()
                        'ListBoxMitarbeiter ist gefüllt
                        If My.Settings.AnzeigeMitarbeiter Or ModInit.teams.Count = 0 Then
                            ' Both display modes select list entry 0 and use it as the key into
                            ' ma, so the first item ComboFill put into the list box must be a name
                            ' present in ma.
                            FrmMain.RadioButtonMitarbeiter.Checked = True
                            FrmMain.RadioButtonTeam.Checked = False
                            FrmMain.ListBoxMitarbeiter.SelectedIndex = 0
                            maSel = ma(FrmMain.ListBoxMitarbeiter.SelectedItem)
                        Else
                            FrmMain.RadioButtonMitarbeiter.Checked = False
                            FrmMain.RadioButtonTeam.Checked = True
                            FrmMain.ListBoxMitarbeiter.SelectedIndex = 0
                            maSel = ma(FrmMain.ListBoxMitarbeiter.SelectedItem)
                        End If
                        Class_Mitglieder.createMalist()
                        FrmMain.PictureBox1.Refresh()
                    End If
                Catch ex As Exception
                    ' Every read error lands here: the stream is closed and ma and teams are
                    ' emptied. If a file with the six-character-trim _Backup name exists and
                    ' sf.MSG returns ja, filenamebackup makes the Do loop run again with that
                    ' file.
                    sf.MSG("Fehler beim Laden der Datei!", " Die Datei scheint defekt zu sein, bitte versuchuchen Sie die Backupdatei zu laden. Fehlermeldung beim Laden: " & ex.Message, LorneTor.MyMessageBox.Ok)
                    If stream IsNot Nothing Then stream.Close()
                    ma.Clear()
                    teams.Clear()
                    Dim strFilemane As String = Left(filename, Len(filename) - 6) & "_Backup.prinetor"
                    If File.Exists(strFilemane) Then
                        Dim strAntwort As String = sf.MSG("Backupdatei", "Evtl. ist die Datei defekt. Soll versucht werden die Backupdatei zu laden?", LorneTor.MyMessageBox.Frage)
                        If strAntwort = "ja" Then
                            filenamebackup = strFilemane
                        End If
                    End If

                End Try
                If filenamebackup = "" Then Exit Do
            Loop
        ElseIf Right(filename, 4) = ".dpl" Then
            ' Text import. The licence counter and the collections are reset, and the team Alle
            ' Mitarbeiter is created; every imported employee joins it at the end.
            prg.lizenzFehler = 0
            ma.Clear()
            teams.Clear()

            Call ClassTeam.AddTeam("Alle Mitarbeiter")
            ' This loop leaves after one pass, through Exit Do on success or in the Catch.
            Do
                Try

                    Dim dateiInfo As New FileInfo(filename)
                    If dateiInfo.Exists Then
                        ' A previous network temp copy named by file_netzfilename is dropped: the
                        ' save timer is stopped and the file of that name in the temp folder is
                        ' deleted.
                        If file_netzfilename > "" Then
                            FrmMain.TimerNetzSpeichern.Enabled = False
                            File.Delete(System.IO.Path.GetTempPath & Path.GetFileName(file_netzfilename))
                            file_netzfilename = ""
                            FrmMain.StatusBar1.Refresh()
                        End If
                        file_lasttime = dateiInfo.LastWriteTime


                        ' The legacy text format is read in sequence with Input from file number
                        ' 1, and each call consumes one field. The number and order of the Input
                        ' calls, including the ignored fields read into sErr or r variables, must
                        ' match the file layout exactly.
                        FileOpen(1, filename, OpenMode.Input)
                        Input(1, sErr)
                        ' begTag marks that the file was opened and its first field read. The
                        ' Catch then clears filename, so no versioned copy is attempted
                        ' afterwards.
                        begTag = True
                        Input(1, sErr)

                        ' This second field is the format version. dplVersion 2 and above adds box
                        ' labels, users, a larger staffing table and time values per day.
                        dplVersion = Val(sErr)
                        FileVersion = Val(sErr)
                        Input(1, sErr)
                        seite.randlinks = Val(sErr) 'in cm
                        Input(1, sErr)
                        seite.randoben = Val(sErr)
                        Input(1, sErr)
                        x_termin = Val(sErr)
                        Input(1, sErr)
                        w_termin = Val(sErr)
                        Input(1, sErr)
                        h_termin = Val(sErr)
                        Input(1, prg.titel)
                        Input(1, sErr)
                        schalter_titel = Val(sErr)
                        Input(1, sErr)
                        prg.monatStart = Val(sErr)
                        Input(1, sErr)
                        eintragSamstag = Val(sErr)
                        Input(1, sErr)
                        eintragSonntag = Val(sErr)
                        Input(1, sErr)
                        eintragFeiertag = Val(sErr)
                        Input(1, sErr)
                        prg.jahr = Val(sErr)
                        Input(1, prg.ausdruckDrehung)
                        Input(1, prg.schichtenBerechnung)
                        Input(1, sErr)
                        For i0 = 1 To Len(sErr)
                            Mid(sErr, i0, 1) = Chr(Asc(Mid(sErr, i0, 1)) - i0)
                        Next i0

                        file_passwort = sErr
                        Input(1, name)
                        Input(1, sErr)
                        Input(1, prg.titelZeiten)

                        'sicherheitsnummer
                        Input(1, sErr)
                        Input(1, sErr)
                        Input(1, sErr)
                        Input(1, sErr)
                        Input(1, sErr)
                        Input(1, sErr)
                        Input(1, sErr)
                        Input(1, sErr)
                        Input(1, sErr)
                        Input(1, sErr)
                        'PersonalPunkte
                        Input(1, netzfähig)
                        'farbeExtra
                        Input(1, r4)
                        For i0 = 1 To 9
                            Input(1, res_boolen)
                        Next i0

                        Input(1, r5)
                        r5 = (r5 - 9) / 2
                        ' From version 2 this field is read as text and converted with Val; before
                        ' that, Input converts it straight into the Integer.
                        If dplVersion >= 2 Then
                            Input(1, sErr)
                            max1 = Val(sErr)
                        Else
                            Input(1, max1)
                        End If


                        Input(1, r5)
                        Input(1, prg.sicherheitsStufe)
                        Input(1, r5)
                        Input(1, r5)

                        ' lizenzFehler starts at the zero set at the start of this branch and adds
                        ' the last of these values. Above 50 the process ends.
                        prg.lizenzFehler += r5

                        If prg.lizenzFehler > 50 Then
                            sf.MSG("Warnung", "Die maximale Anzahl der Fehlversuche ist erreicht. Das Programm wird beendet!", LorneTor.MyMessageBox.Ok)
                            End
                        End If

                        'Reserve
                        Input(1, r5)
                        Input(1, r5)
                        Input(1, r5)
                        Input(1, r5)

                        ' Box labels come as 100 triplets: long label, short label and a third,
                        ' ignored field. Indexes 1–10 map to Sonstiges1–10, 11–20 to Schicht1–10,
                        ' and 31–60 to Sonstiges11–40, so index 35 sets Sonstiges15. Triplets
                        ' 21–30 and 61–100 are read and discarded.
                        If dplVersion >= 2 Then
                            For i0 = 1 To 100
                                Input(1, sErr)
                                If i0 < 11 Then box("Sonstiges" & i0).Bezeichnung = sErr
                                If i0 > 10 And i0 < 21 Then box("Schicht" & i0 - 10).Bezeichnung = sErr
                                If i0 > 30 And i0 < 61 Then box("Sonstiges" & i0 - 20).Bezeichnung = sErr

                                Input(1, sErr)


                                If i0 < 11 Then box("Sonstiges" & i0).KurzBezeichnung = sErr
                                If i0 > 10 And i0 < 21 Then box("Schicht" & i0 - 10).KurzBezeichnung = sErr
                                If i0 > 30 And i0 < 61 Then box("Sonstiges" & i0 - 20).KurzBezeichnung = sErr
                                Input(1, sErr)

                            Next i0


                            'Rechte und Passworter
                            r5 = 0
                            ' Same user layout as the binary format, plus one ignored field after
                            ' the password. Unlike the binary branch, row 0 keeps the rights as
                            ' read.
                            Do
                                Input(1, sErr)
                                If sErr = "-1" Then Exit Do
                                benutzer(r5, 0) = sErr
                                Input(1, sErr)
                                For i1 = 1 To Len(sErr)
                                    Mid(sErr, i1, 1) = Chr(Asc(Mid(sErr, i1, 1)) - i1)
                                Next i1
                                benutzer(r5, 1) = sErr
                                Input(1, sErr)
                                For i2 = 0 To 50
                                    Input(1, Rechte(r5, i2))
                                    If FileVersion < 6 And i2 > 32 Then Rechte(r5, i2) = 1
                                Next i2
                                r5 = r5 + 1
                            Loop
                        End If

                        ' Two blocks of 50 fixed-size records are read and discarded only to move
                        ' past them in the file.
                        For i0 = 1 To 50
                            Input(1, sErr)
                            Input(1, sErr)
                            Input(1, r1)
                            Input(1, r2)
                            Input(1, r3)
                            Input(1, sErr)
                            Input(1, sErr)
                            Input(1, r1)
                            Input(1, sErr)
                            Input(1, sErr)
                        Next i0
                        For i0 = 1 To 50
                            Input(1, sErr)
                            Input(1, r1)
                            Input(1, r1)
                            Input(1, r2)
                            Input(1, r3)
                            Input(1, r1)
                            Input(1, r2)
                            Input(1, r3)
                        Next i0
                        ' Five pattern rows; each cell is followed by four ignored fields.
                        For i0 = 1 To 5
                            For i1 = 1 To 31
                                For i2 = 1 To 12
                                    Input(1, punkteWert(i0).tag(i1, i2, 1))

                                    Input(1, sErr)
                                    Input(1, sErr)
                                    Input(1, sErr)
                                    Input(1, sErr)
                                Next i2
                            Next i1
                        Next i0
                        ' dplVersion 2 holds the full 50 by 10 staffing table. Earlier files hold
                        ' only 10 by 10, so rows 11 to 50 keep their previous values.
                        If dplVersion >= 2 Then
                            For i0 = 1 To 50
                                For i1 = 1 To 10
                                    Input(1, prg.schichtMindestbesetzung(i0, i1))
                                Next i1
                            Next i0

                        Else
                            For i0 = 1 To 10
                                For i1 = 1 To 10

                                    Input(1, prg.schichtMindestbesetzung(i0, i1))

                                Next i1
                            Next i0
                        End If
                        'automatik
                        Input(1, sErr)
                        Input(1, sErr)
                        ' Only team names are read here; each becomes a team through
                        ' ClassTeam.AddTeam, and membership follows from each employee's team
                        ' field.
                        Dim iTeam As Integer = Val(sErr)
                        For i0 = 1 To iTeam
                            Input(1, sErr) 'Teamname
                            ClassTeam.AddTeam(sErr)
                        Next i0 'teams

                        Input(1, sErr)
                        Input(1, r5) 'Anzahl Mitarbeiter
                        Dim teamName As String = ""
                        ' r5 holds the employee count; converting the Single to Integer rounds it.
                        Dim iMitarbeiter As Integer = r5
                        For iM As Integer = 1 To iMitarbeiter
                            Dim maNeu As New Class_Mitglieder
                            With maNeu
                                Input(1, .punktebewertung)
                                Input(1, .kalender)
                                Input(1, .name)
                                ' The short name is the first two characters of the name.
                                .NameKurz = Left(.name, 2)
                                Input(1, .punkte)
                                Input(1, .schicht)
                                Input(1, teamName)

                                ' The employee is added to every team whose name equals the stored
                                ' team field; if none matches, the employee ends up only in Alle
                                ' Mitarbeiter.
                                For Each maTeam As ClassTeam In teams.Values
                                    If maTeam.name = teamName Then
                                        maTeam.AddMitarbeiter(maNeu.name)
                                    End If
                                Next
                                Input(1, sErr)
                                Input(1, .urlaubstage)
                                Input(1, .resturlaub)
                                Input(1, .Stunden)
                                Input(1, .Bemerkung)
                                '23.12.2014
                                Input(1, sErr)
                                ' The birthday is stored as day.month text and replaces the fixed
                                ' default only when plausible: 5.3 gives r5 = 2, day 5, month 3,
                                ' in a fixed year. A missing dot, a dot in first place, a day
                                ' outside 1–31 or a month outside 1–12 keeps the default. A day
                                ' too large for its month, such as 31.4, makes New DateTime throw,
                                ' which ends the import.
                                .Geburtstag = New DateTime(2020, 1, 1)
                                If sErr > "" Then
                                    r5 = InStr(sErr, ".", CompareMethod.Binary)
                                    If r5 > 1 Then
                                        r1 = Val(Left(sErr, r5 - 1))
                                        r2 = Val(Right(sErr, Len(sErr) - r5))
                                        If r1 > 0 And r1 < 32 And r2 > 0 And r2 < 13 Then
                                            .Geburtstag = New DateTime(2000, r2, r1)
                                        End If
                                    End If
                                End If
                                Input(1, .Tagesarbeitsminuten)
                                Input(1, .RestÜberzeit)
                                Input(1, sErr)
                                Input(1, sErr)
                                Input(1, sErr)
                                Input(1, sErr)
                                Input(1, .RestZeitkonto)


                                Input(1, r3)
                                Input(1, r3)
                                Input(1, r3)
                                Input(1, sErr)


                                ' Each cell has five fields. The third and fourth are ignored, and
                                ' the fifth goes into component 3.
                                For i1 = 1 To 31
                                    For i2 = 1 To 12
                                        Input(1, .tag(i1, i2, 1))
                                        Input(1, .tag(i1, i2, 2))
                                        Input(1, sErr)
                                        Input(1, sErr)
                                        Input(1, .tag(i1, i2, 3))


                                    Next i2
                                Next i1

                                For i0 = 1 To 8
                                    Input(1, .Arbeitstage(i0))
                                Next i0


                                ' From dplVersion 2, the time values per day arrive as text
                                ' minutes converted with TimeSpan.FromMinutes. A single monthly
                                ' target is copied into all twelve months.
                                If dplVersion >= 2 Then
                                    Input(1, sErr)
                                    For i0 = 1 To 31
                                        For i1 = 1 To 12
                                            For i2 = 1 To 20
                                                Input(1, sErr)
                                                .zeiten(i0, i1, i2) = TimeSpan.FromMinutes(sErr)
                                            Next i2
                                        Next i1
                                    Next i0
                                    Input(1, sErr)
                                    Input(1, .Monatsarbeitszeit)
                                    Input(1, sErr)
                                    .ArbeitszeitMontag = TimeSpan.FromMinutes(sErr)
                                    Input(1, sErr)
                                    .ArbeitszeitDienstag = TimeSpan.FromMinutes(sErr)
                                    Input(1, sErr)
                                    .ArbeitszeitMittwoch = TimeSpan.FromMinutes(sErr)
                                    Input(1, sErr)
                                    .ArbeitszeitDonnerstag = TimeSpan.FromMinutes(sErr)
                                    Input(1, sErr)
                                    .ArbeitszeitFreitag = TimeSpan.FromMinutes(sErr)
                                    Input(1, sErr)
                                    .ArbeitszeitSamstag = TimeSpan.FromMinutes(sErr)
                                    Input(1, sErr)
                                    .ArbeitszeitSonntag = TimeSpan.FromMinutes(sErr)
                                    Input(1, sErr)
                                    .ArbeitszeitMonat(1) = TimeSpan.FromMinutes(sErr)
                                    .ArbeitszeitMonat(2) = .ArbeitszeitMonat(1)
                                    .ArbeitszeitMonat(3) = .ArbeitszeitMonat(1)
                                    .ArbeitszeitMonat(4) = .ArbeitszeitMonat(1)
                                    .ArbeitszeitMonat(5) = .ArbeitszeitMonat(1)
                                    .ArbeitszeitMonat(6) = .ArbeitszeitMonat(1)
                                    .ArbeitszeitMonat(7) = .ArbeitszeitMonat(1)
                                    .ArbeitszeitMonat(8) = .ArbeitszeitMonat(1)
                                    .ArbeitszeitMonat(9) = .ArbeitszeitMonat(1)
                                    .ArbeitszeitMonat(10) = .ArbeitszeitMonat(1)
                                    .ArbeitszeitMonat(11) = .ArbeitszeitMonat(1)
                                    .ArbeitszeitMonat(12) = .ArbeitszeitMonat(1)
                                Else
                                    ' Older files have no time table, so slot 11 of each day is
                                    ' taken from component 3 of the day entry read as minutes. The
                                    ' text 450 gives 7 h 30 min; text that is not a number gives
                                    ' 0.
                                    For i2 = 1 To 12
                                        For i1 = 1 To 31
                                            r5 = Val(.tag(i1, i2, 3))
                                            .zeiten(i1, i2, 11) = TimeSpan.FromMinutes(r5)

                                        Next i1
                                    Next i2
                                End If
                            End With
                            ' A repeated name makes ma.Add throw, which ends the import through
                            ' the Catch; unlike the binary branch, there is no renaming.
                            ma.Add(maNeu.name, maNeu)
                        Next iM
                        'Feiertage
                        Input(1, sErr)
                        Input(1, feiertag_ende)
                        ' Holidays are read into slots 1 to feiertag_ende without the filtering
                        ' the binary branch applies.
                        For i0 = 1 To feiertag_ende
                            Input(1, feiertag(i0).art)
                            Input(1, feiertag(i0).datum)
                            Input(1, feiertag(i0).enable)
                            Input(1, feiertag(i0).name)
                            Input(1, feiertag(i0).text)
                            Input(1, feiertag(i0).typ)
                        Next i0

                        Input(1, notiz)

                        ' The name is switched to .prinetor, so the next save writes the binary
                        ' format beside the imported file instead of over the .dpl.
                        If Right(filename, 4) = ".dpl" Then
                            filename = Left(filename, Len(filename) - 4) & ".prinetor"
                        End If

                        FileClose(1)


                        prg.dateiSelect = filename

                        FrmMain.StatusBarPanel1.Text = "Aktuelle Datei: " & prg.dateiSelect
                        ' A time-account title still holding the placeholder Reserve becomes
                        ' Zeitkonto.
                        If prg.titelZeiten = "Reserve" Then prg.titelZeiten = "Zeitkonto"
                        If ma.Count > 0 Then
                            For Each m As Class_Mitglieder In ma.Values
                                ' Every imported employee is added to Alle Mitarbeiter, the team
                                ' created at the start of this branch.
                                teams("Alle Mitarbeiter").AddMitarbeiter(m.name)
                            Next
                            prg.menuesEinschalten()
                            FrmMain.TextBoxTitel.Text = prg.titel
                            FrmMain.TextBoxTitelZeiten.Text = prg.titelZeiten
                            'Gleich ComboFill wegen der Listbox
                            prg.ComboFill()

                            If My.Settings.AnzeigeMitarbeiter Or teams.Count = 0 Then
                                FrmMain.RadioButtonMitarbeiter.Checked = True
                                FrmMain.RadioButtonTeam.Checked = False
                                FrmMain.ListBoxMitarbeiter.SelectedIndex = 0
                                maSel = ma(FrmMain.ListBoxMitarbeiter.SelectedItem)
                            Else
                                FrmMain.RadioButtonMitarbeiter.Checked = False
                                FrmMain.RadioButtonTeam.Checked = True
                                FrmMain.ListBoxMitarbeiter.SelectedIndex = 0
                                maSel = ma(FrmMain.ListBoxMitarbeiter.SelectedItem)
                            End If
                            Class_Mitglieder.createMalist()
                            FrmMain.PictureBox1.Refresh()
                        End If

                    End If

                    If gesperrt Then
                        filename = ""
                        prg.dateiSelect = ""
                        file_netzfilename = ""
                        sf.MSG("Sicherheitsfehler!", "Die Datei gehört zu einer anderen Benutzergruppe! Lesen Sie in der Hilfe unter: Arbeiten im Netz!", LorneTor.MyMessageBox.Ok)
                        gesperrt = False
                        Continue Do
                    End If

                    FrmMain.StatusBar1.Refresh()

                    FrmMain.Cursor = Cursors.Default
                    FrmMain.TextBoxTitel.Text = prg.titel
                    FrmMain.StatusBar1.Refresh()

                    ' The login dialog appears here only at security level 2 and dplVersion 2 or
                    ' above; if user stays below 0, the process ends.
                    If prg.sicherheitsStufe = 2 And dplVersion >= 2 Then
                        Dim AnmeldeForm As New FrmAnmeldung
                        AnmeldeForm.ShowDialog()
                        If user < 0 Then End
                    Else
                        user = 0
                    End If
                    ' ComboFill and setEinträge run here even when no employees were imported.
                    prg.ComboFill()
                    prg.setEinträge()


                    If nurLesen = True Then
                        FrmMain.ToolStripMenuItemSpeichern.Enabled = False
                        FrmMain.ToolStripButtonSpeichern.Enabled = False
                        FrmMain.ToolStripMenuItemSpeichernUnter.Enabled = False

                    End If
                    Exit Do

                Catch ex As Exception

                    ' On failure the file number is closed. filename is cleared only if the file
                    ' had been opened, and the loop ends without a retry.
                    sf.MSG("Fehlermeldung", "Fehler beim Laden der Datei: " & filename & vbCrLf & ex.Message, LorneTor.MyMessageBox.Ok)
                    If begTag Then
                        filename = ""
                    End If
                    prg.dateiSelect = ""
                    gesperrt = False
                    FileClose(1)
                    Exit Do

                End Try
            Loop
        End If

        ' A file whose version differs from the first character of Programmversion, read as an
        ' Integer, is copied under its name plus Version and the old number, so FileVersion 6
        ' gives a name ending in Version 6.prinetor. CopyFile does not overwrite, so when that
        ' copy already exists its exception message is shown. After a .dpl import, filename ends
        ' in .prinetor, so this copy happens only if such a file already exists.
        If File.Exists(filename) AndAlso (FileVersion <> Int(Left(My.Settings.Programmversion, 1))) Then
            Try
                'Kopie der alten Datei vor dem Speichern
                My.Computer.FileSystem.CopyFile(filename, Left(filename, Len(filename) - 6) & " Version " & FileVersion & ".prinetor")
                MsgBox("Die Datei wurde auf die aktuelle Version konvertiert, die alte Datei finden Sie unter " & Left(filename, Len(filename) - 6) & " Version " & FileVersion & ".prinetor")

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
        ' Runs after both branches, including after a failed load, but not after the early Exit
        ' Sub paths or an End.
        ClassAnzeige.InitAnzeige()
    End Sub
    ''' <summary>
    ''' Copies oldfilename into backupdir under its name without extension, followed by a dash,
    ''' today's date as yyyy-MM-dd, and .prinetor; the leading dash in the format is literal text.
    ''' When netzfähig is True, an existing copy for today is kept, so the first save of the day is
    ''' preserved; otherwise each call overwrites it. Copy errors are ignored.
    ''' </summary>
    Public Sub backup(ByVal oldfilename As String, ByVal backupdir As String)
        Dim newfname As String = Path.GetFileNameWithoutExtension(oldfilename) &
            String.Format("{0:-yyyy-MM-dd}", Today) & ".prinetor"
        Dim newfilename As String = Path.Combine(backupdir, newfname)
        If File.Exists(newfilename) = False Or netzfähig = False Then
            Try
                File.Copy(oldfilename, newfilename, True)
            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Reads an earlier .prinetor file and skips everything before the employee records, following
    ''' the sequence daten_speichern writes. For each employee whose name matches an entry in ma, it
    ''' carries the computed balances into that entry. The file's start year and month stand in for
    ''' prg.jahr and prg.monatStart during each computation; the current values are restored after
    ''' the Try, also when an error occurs.
    ''' </summary>
    Public Sub daten_vomVorjahrübernehmen(ByVal filename As String)
        Dim i1 As Single, i0 As Integer, r1 As Single, r2 As Boolean
        Dim max1 As Integer = file_sicherheitsnummer
        Dim sErr As String = "", iCount As Integer
        Dim Year_current As Integer = prg.jahr
        Dim Mon_Current As Integer = prg.monatStart
        Dim FileVersion As Integer
        Dim erstelldatum As DateTime
        Dim stream As FileStream = Nothing
        Try
            stream = New FileStream(filename, FileMode.Open, FileAccess.Read, FileShare.None)
            Dim r As New BinaryReader(stream)
            'Zuletzt geladene Datei merken
            'Überprüfen der Datei auf richtige Größe
            sErr = r.ReadString
            If sErr <> My.Settings.Programmname Then
                MessageBox.Show("Falsche Programmdatei. Diese kann von diesem Programm nicht gelesen werden!")
                stream.Close()
                Exit Sub
            End If
            sErr = r.ReadString
            FileVersion = Val(sErr)
            If FileVersion > My.Settings.Programmversion Then
                MessageBox.Show("Die Dateiversion ist zu neu. Diese kann von diesem Programm nicht gelesen werden!")
                stream.Close()
                Exit Sub
            End If
            ' Header values are read only to move forward; only the start month and start year are
            ' kept.
            erstelldatum = New DateTime(r.ReadInt64)
            i1 = r.ReadInt32 + 1
            i1 = r.ReadSingle
            i1 = r.ReadSingle
            i1 = r.ReadSingle
            i1 = r.ReadSingle
            i1 = r.ReadSingle

            sErr = r.ReadString
            i1 = r.ReadInt32

            ' mon_start and year_start are the file's own calendar settings, used so that the
            ' balances are computed for the year the file covers.
            Dim mon_start As Integer = r.ReadInt32
            i1 = r.ReadInt32
            i1 = r.ReadInt32
            i1 = r.ReadInt32
            Dim year_start As Integer = r.ReadInt32

            sErr = r.ReadString
            r2 = r.ReadBoolean

            '****************************************************************************************************************
            sErr = r.ReadString
            ' Password, machine identity, key, licence counter, time title, security number,
            ' derived number and security level are skipped in save order.
            sErr = r.ReadString

            sErr = r.ReadString

            i1 = r.ReadInt32
            sErr = r.ReadString

            i1 = r.ReadInt32
            i1 = r.ReadInt32
            i1 = r.ReadInt32

            ' The version 5 block is skipped with the counts daten_laden uses: two strings, nine
            ' reserve strings, ten Singles, ten Integers and ten Booleans.
            If FileVersion >= 5 Then
                'Legende und Fußzeile
                sErr = r.ReadString
                sErr = r.ReadString


                'Reserve
                sErr = r.ReadString
                sErr = r.ReadString
                sErr = r.ReadString

                sErr = r.ReadString
                sErr = r.ReadString
                sErr = r.ReadString

                sErr = r.ReadString
                sErr = r.ReadString
                sErr = r.ReadString

                i1 = r.ReadSingle
                i1 = r.ReadSingle
                i1 = r.ReadSingle
                i1 = r.ReadSingle
                i1 = r.ReadSingle

                i1 = r.ReadSingle
                i1 = r.ReadSingle
                i1 = r.ReadSingle
                i1 = r.ReadSingle
                i1 = r.ReadSingle

                i0 = r.ReadInt32
                i0 = r.ReadInt32
                i0 = r.ReadInt32
                i0 = r.ReadInt32
                i0 = r.ReadInt32

                i0 = r.ReadInt32
                i0 = r.ReadInt32
                i0 = r.ReadInt32
                i0 = r.ReadInt32
                i0 = r.ReadInt32

                r2 = r.ReadBoolean
                'Reserve
                r2 = r.ReadBoolean
                r2 = r.ReadBoolean
                r2 = r.ReadBoolean

                r2 = r.ReadBoolean
                r2 = r.ReadBoolean
                r2 = r.ReadBoolean
                r2 = r.ReadBoolean
                r2 = r.ReadBoolean
                r2 = r.ReadBoolean
            End If
            'Rechte und Passworter
            i1 = 0

            '****************************************************************************************************************
            Do
                ' Users are skipped: name, shifted password and 51 rights each, until the -1
                ' marker.
                sErr = r.ReadString
                If sErr = "-1" Then Exit Do
                sErr = r.ReadString
                For i0 = 0 To 50
                    i1 = r.ReadUInt32
                Next i0
                i1 = i1 + 1
            Loop
            ' ZeileMax follows the same version rule as daten_laden.
            Dim ZeileMax As Integer = 6
            If FileVersion < 7 Then ZeileMax = 5
            'Ersatzmuster
            For i0 = 1 To ZeileMax
                For r1 = 1 To 31
                    For i1 = 1 To 12
                        sErr = r.ReadString
                    Next i1
                Next r1
            Next i0
            For i0 = 1 To 50
                For r1 = 1 To 10
                    ' sErr takes the Integers only to consume four bytes each.
                    sErr = r.ReadInt32
                Next r1
            Next i0
            For r1 = 1 To 100
                sErr = r.ReadString
                i0 = r.ReadInt32
                For i1 = 1 To 100
                    sErr = r.ReadString
                Next i1
            Next r1
            'Teams
            i1 = r.ReadInt32
            ' Teams are skipped using their stored member counts.
            Dim iTeam As Integer = i1
            Dim iTeamMitarbeiter As Integer = 0
            For iT As Integer = 1 To iTeam
                i1 = r.ReadInt32
                sErr = r.ReadString
                iTeamMitarbeiter = r.ReadInt32
                For iTeamIndex As Integer = 1 To iTeamMitarbeiter
                    sErr = r.ReadString
                Next iTeamIndex
            Next iT
            'Mitarbeiter
            i0 = r.ReadInt32
            Dim iMitarbeiter As Integer = i0
            Dim iM As Integer
            For iM = 1 To iMitarbeiter
                ' Each employee is read in full into a throwaway Class_Mitglieder, since its
                ' record must be consumed to reach the next one even when no match exists.
                Dim maNeu As New Class_Mitglieder
                With maNeu
                    .punktebewertung = r.ReadSingle
                    .kalender = r.ReadSingle
                    .name = r.ReadString
                    .NameKurz = r.ReadString
                    .punkte = r.ReadSingle
                    .schicht = r.ReadSingle
                    .urlaubstage = r.ReadSingle
                    .resturlaub = r.ReadSingle
                    .Stunden = r.ReadSingle
                    .Bemerkung = r.ReadString
                    .Geburtstag = New Date(r.ReadInt64)
                    .Tagesarbeitsminuten = r.ReadSingle
                    .RestÜberzeit = r.ReadSingle
                    .RestZeitkonto = r.ReadSingle

                    For i1 = 1 To 31
                        For i0 = 1 To 12
                            .tag(i1, i0, 1) = r.ReadString
                            .tag(i1, i0, 2) = r.ReadString
                            .tag(i1, i0, 3) = r.ReadString
                        Next i0
                    Next i1

                    For i0 = 1 To 8
                        .Arbeitstage(i0) = r.ReadBoolean
                    Next i0

                    For i1 = 0 To 31
                        For i0 = 1 To 12
                            For r1 = 1 To 20
                                .zeiten(i1, i0, r1) = New TimeSpan(0, r.ReadDouble, 0)
                            Next r1
                        Next i0
                    Next i1

                    .Monatsarbeitszeit = r.ReadBoolean
                    .ArbeitszeitMontag = New TimeSpan(0, r.ReadDouble, 0)
                    .ArbeitszeitDienstag = New TimeSpan(0, r.ReadDouble, 0)
                    .ArbeitszeitMittwoch = New TimeSpan(0, r.ReadDouble, 0)
                    .ArbeitszeitDonnerstag = New TimeSpan(0, r.ReadDouble, 0)
                    .ArbeitszeitFreitag = New TimeSpan(0, r.ReadDouble, 0)
                    .ArbeitszeitSamstag = New TimeSpan(0, r.ReadDouble, 0)
                    .ArbeitszeitSonntag = New TimeSpan(0, r.ReadDouble, 0)
                    For i0 = 1 To 12
                        .ArbeitszeitMonat(i0) = New TimeSpan(0, r.ReadDouble, 0)
                    Next i0
                    ' Files before version 7 have no MonatAktiv, so the temporary object keeps its
                    ' defaults there.
                    If FileVersion >= 7 Then
                        For i0 = 1 To 12
                            .MonatAktiv(i0) = r.ReadBoolean()
                        Next i0
                    End If

                    For Each m1 As Class_Mitglieder In ma.Values
                        ' The match is on the exact name, and only the first equal entry in ma is
                        ' updated. From the statistik array filled by berechneStatistik for the
                        ' old employee, row 0 column 0 becomes resturlaub, and row 13 columns 27,
                        ' 28 and 29 become RestZeitkonto, RestÜberzeit and punkte.
                        If m1.name = maNeu.name Then
                            ' These are set before each berechneStatistik call, so the old
                            ' employee's data are evaluated against the old file's year and start
                            ' month; they are reset after the Try.
                            prg.jahr = year_start
                            prg.monatStart = mon_start
                            mitglied(0).berechneStatistik(maNeu)

                            m1.resturlaub = Class_Mitglieder.statistik(0, 0)
                            m1.RestZeitkonto = Class_Mitglieder.statistik(13, 27)
                            m1.RestÜberzeit = Class_Mitglieder.statistik(13, 28)
                            m1.punkte = Class_Mitglieder.statistik(13, 29)
                            iCount = iCount + 1
                            Exit For
                        End If
                    Next
                End With
            Next iM

            r.Close()
            ' iCount counts the matched employees; names present in only one of the two sets are
            ' left out without notice.
            MessageBox.Show("Es wurden die Daten von " & iCount & " Mitarbeitern übernommen.")
        Catch ex As Exception
            ' On an error, employees matched before the failure keep their new balances; the rest
            ' stay unchanged.
            sf.MSG("Fehler beim Importieren der Daten!", ex.Message, LorneTor.MyMessageBox.Ok)
            If stream IsNot Nothing Then stream.Close()

        End Try
        ' The restore sits after the Try, so a failure partway through does not leave the old year
        ' and start month active.
        prg.jahr = Year_current
        prg.monatStart = Mon_Current
    End Sub
End Module
