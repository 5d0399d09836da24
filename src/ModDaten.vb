''' <summary>
''' Saves the whole roster state to disk, loads it back, and carries member balances over from an
''' earlier file. daten_speichern first makes optional backup copies through backup. It then writes
''' one binary record with a BinaryWriter into a temporary file and copies that over the target.
''' daten_laden reads the same record back in the same order with a BinaryReader and skips sections
''' the stored file version lacks, or it parses the older comma-separated .dpl text format. Both
''' work on shared module-level state such as ma, teams, box, feiertag, automatik, benutzer, Rechte,
''' punkteWert and prg. Any field added to the writer must be added at the same position in
''' daten_laden and in daten_vomVorjahrübernehmen, which walks the same layout to reach the member
''' records.
''' </summary>
Module ModDaten
    ''' <summary>
    ''' Does nothing when the member list ma is empty, when filename is empty, or when the user
    ''' declines the in-use prompt. Otherwise it makes the configured backups, writes the full
    ''' record to a temporary file, replaces the target with it and updates the list of recent
    ''' files.
    ''' </summary>
    Sub daten_speichern(filename As String, fileSchließen As Boolean)
        ' Cuts off the last five characters and appends "temp", so "plan.sfdpl" becomes
        ' "plan.temp". The temporary file therefore sits in the same folder as the target, which
        ' lets the final copy stay on one drive.
        Dim filename_temp As String = Left(filename, Len(filename) - 5) & "temp"
        Dim dummy_single As Single
        ' Never assigned, so each of the ten reserved Single slots below is written as 0.
        ' dummy_int likewise fills the ten reserved Int32 slots with 0.
        Dim reserve_single As Single
        Dim dummy_int As Integer
        ' Declared outside the Try so the Catch can close the temporary file if writing fails
        ' partway through.
        Dim fs_temp As IO.FileStream = Nothing
        Dim schreiben As Boolean

        ' Turned back on here because daten_laden switches it off for files opened read-only.
        FrmMain.ToolStripMenuItemSpeichern.Enabled = True
        schreiben = True
        ' When sf.DateiGeöffnet reports true, the user may still go ahead. Answering No clears
        ' schreiben, and the condition below then skips both the backups and the write.
        If sf.DateiGeöffnet(filename) Then
            If MessageBox.Show("Die Datei ist bereits von einer anderen Anwendung geöffnet zu sein oder die Berechtigung für das speichern fehlt!" & vbCrLf & "Soll es trotzdem versucht werden?", "Speichern", MessageBoxButtons.YesNo) = DialogResult.No Then
                schreiben = False
            End If
        End If
        ' An empty roster is never written, so a session without members cannot overwrite an
        ' existing file with an empty record.
        If ma.Count > 0 And filename <> "" And schreiben = True Then
            Try
                ' Set before anything is written, so prg.dateiSelect names the target even when a
                ' later step throws.
                prg.dateiSelect = filename
                ' Dated backups: one copy per day is kept under a Backup\year\month folder. The
                ' month is the plain number, so March gives "\3" rather than "\03".
                If My.Settings.BackupdateiTag Then 'Sicherheitskopie
                    ' Every failure inside the dated-backup block is swallowed by the empty Catch.
                    ' A locked folder or a missing source file therefore never stops the save
                    ' itself.
                    Try
                        ' With a configured backup folder that exists, the current file is first
                        ' copied there under its own name, replacing the previous copy. The dated
                        ' copy is then placed below that folder.
                        If My.Settings.BackupVerzeichnis <> "" And IO.Directory.Exists(My.Settings.BackupVerzeichnis) Then
                            My.Computer.FileSystem.CopyFile(filename, My.Settings.BackupVerzeichnis & "\" & IO.Path.GetFileName(filename), True)

                            ' The file may not exist yet on a first save. In that case there is
                            ' nothing to back up and no folder is created.
                            If IO.File.Exists(filename) Then
                                Dim backupverzeichnis As String = My.Settings.BackupVerzeichnis & "\Backup\" & Today.Year & "\" & Today.Month

                                If Not IO.Directory.Exists(backupverzeichnis) Then IO.Directory.CreateDirectory(backupverzeichnis)
                                ' backup builds the dated name and decides whether an existing
                                ' copy for today is replaced.
                                backup(filename, backupverzeichnis)

                            End If

                        ElseIf IO.File.Exists(filename) Then
                            ' Without a usable backup folder, the dated copies go into a
                            ' Backup\year\month folder next to the file itself.
                            Dim backupverzeichnis As String = IO.Path.GetDirectoryName(filename) & "\Backup\" & Today.Year & "\" & Today.Month

                            If Not IO.Directory.Exists(backupverzeichnis) Then IO.Directory.CreateDirectory(backupverzeichnis)

                            backup(filename, IO.Path.GetDirectoryName(filename) & "\Backup\" & Today.Year & "\" & Today.Month)

                        End If
                    Catch ex As Exception

                    End Try
                End If
                ' Second, undated backup. With a backup folder it is a plain copy. Without one,
                ' the current file is renamed to "<name>_Backup.sfdpl", which daten_laden offers
                ' as a fallback when a file cannot be read.
                If My.Settings.Backupdatei Then
                    If IO.File.Exists(filename) Then
                        Try
                            If My.Settings.BackupVerzeichnis <> "" And IO.Directory.Exists(My.Settings.BackupVerzeichnis) Then
                                My.Computer.FileSystem.CopyFile(filename, My.Settings.BackupVerzeichnis & "\" & IO.Path.GetFileName(filename), True)
                            Else
                                ' Drops the six characters ".sfdpl" and appends "_Backup.sfdpl":
                                ' "plan.sfdpl" becomes "plan_Backup.sfdpl". The old backup is
                                ' deleted first because RenameFile throws when the target name is
                                ' already taken.
                                Dim filenameBackup As String = Left(filename, Len(filename) - 6) & "_Backup.sfdpl"
                                If IO.File.Exists(filenameBackup) Then
                                    IO.File.Delete(filenameBackup)
                                End If
                                Dim f As New IO.FileInfo(filename)
                                ' RenameFile takes only the new file name, not a path, so the
                                ' backup stays in the same folder. From here until the final copy,
                                ' no file carries the original name.
                                My.Computer.FileSystem.RenameFile(filename, IO.Path.GetFileName(filenameBackup))
                            End If
                        Catch ex As Exception

                        End Try
                    End If
                End If
                ' All data goes into the temporary file first. The real file is replaced only
                ' after the whole record has been written and the stream closed.
                fs_temp = New IO.FileStream(filename_temp, IO.FileMode.OpenOrCreate, IO.FileAccess.Write, IO.FileShare.None)

                ' BinaryWriter stores no field names or types, only raw values, and it prefixes
                ' each string with its length. Every Write below must therefore be matched by a
                ' read of the same type at the same position in daten_laden and
                ' daten_vomVorjahrübernehmen.
                Dim dateiBinär As New IO.BinaryWriter(fs_temp)

                ' The header comes first. Both readers reject a file whose first string differs
                ' from My.Settings.Programmname, and daten_laden refuses one whose version string
                ' parses higher than the running version.
                dateiBinär.Write(My.Settings.Programmname)
                dateiBinär.Write(My.Settings.Programmversion)
                ' Trial data: the creation date as Int64 ticks and the load counter. daten_laden
                ' adds one to the counter on every load and checks it against a 30-day and a
                ' 50-load limit.
                dateiBinär.Write(sf.FileErstelldatum.Ticks)
                dateiBinär.Write(sf.FileAnzahlLaden)
                ' Page margins and three layout values are written as Singles and read back in
                ' exactly this order.
                dateiBinär.Write(seite.randlinks)
                dateiBinär.Write(seite.randoben)
                dateiBinär.Write(x_termin)
                dateiBinär.Write(w_termin)
                dateiBinär.Write(h_termin)
                ' Title, title switch, start month, weekend and holiday entry settings, year,
                ' print rotation and the shift-calculation flag follow. The readers expect the
                ' Int32 values as four bytes each and the final flag as one Boolean byte.
                dateiBinär.Write(prg.titel)
                dateiBinär.Write(schalter_titel)
                dateiBinär.Write(prg.monatStart)
                dateiBinär.Write(eintragSamstag)
                dateiBinär.Write(eintragSonntag)
                dateiBinär.Write(eintragFeiertag)
                dateiBinär.Write(prg.jahr)
                dateiBinär.Write(prg.ausdruckDrehung)
                dateiBinär.Write(prg.schichtenBerechnung)
                ' Each character code of the password is raised by its 1-based position before
                ' writing. "ab" (97, 98) is stored as "bd" (98, 100), and daten_laden subtracts
                ' the same offsets. An empty password gives an empty string.
                Dim dummy_str As String = ""
                If file_passwort <> "" Then dummy_str = file_passwort
                For i As Integer = 1 To Len(dummy_str)
                    Mid(dummy_str, i, 1) = Chr(Asc(Mid(dummy_str, i, 1)) + i)
                Next
                dateiBinär.Write(dummy_str)
                ' The stored computer id is the configured RechnerID, otherwise the MAC address
                ' from prg.getMacAddress, otherwise the machine name. On load, daten_laden
                ' compares the stored value against all three of these.
                Dim rechner_id As String
                If setting.RechnerID <> "" Then
                    rechner_id = setting.RechnerID
                Else
                    rechner_id = prg.getMacAddress
                End If
                If rechner_id = "" Then rechner_id = System.Environment.MachineName
                dateiBinär.Write(rechner_id)
                ' The key is stored so that daten_laden can tell whether the file was last written
                ' under the same key as the running installation.
                dateiBinär.Write(setting.Key)
                ' The license error counter travels with the file. Increments made during
                ' daten_laden become permanent only through this write.
                dateiBinär.Write(prg.lizenzFehler)
                dateiBinär.Write(prg.titelZeiten)
                dateiBinär.Write(file_sicherheitsnummer)
                ' At security level 2 the derived value n*2+9 is stored next to the number, so 5
                ' gives 19. At every other level this slot holds 0.
                If prg.sicherheitsStufe = 2 Then
                    dummy_single = file_sicherheitsnummer * 2 + 9
                Else
                    dummy_single = 0
                End If
                dateiBinär.Write(dummy_single)
                dateiBinär.Write(prg.sicherheitsStufe)
                ' Legend and footer are read back only for file versions 5 and above, together
                ' with the reserved block that follows.
                dateiBinär.Write(prg.legende)
                dateiBinär.Write(prg.fußzeile)
                ' Reserved padding: nine strings here, then ten Singles and ten Int32 values, and
                ' after legendeEigen and exclusiv another eight Booleans. daten_laden and
                ' daten_vomVorjahrübernehmen skip exactly these counts, so using a slot means
                ' changing the matching read in all three places.
                dateiBinär.Write("Reserve")
                dateiBinär.Write("Reserve")
                dateiBinär.Write("Reserve")
                dateiBinär.Write("Reserve")
                dateiBinär.Write("Reserve")
                dateiBinär.Write("Reserve")
                dateiBinär.Write("Reserve")
                dateiBinär.Write("Reserve")
                dateiBinär.Write("Reserve")
                dateiBinär.Write(reserve_single)
                dateiBinär.Write(reserve_single)
                dateiBinär.Write(reserve_single)
                dateiBinär.Write(reserve_single)
                dateiBinär.Write(reserve_single)
                dateiBinär.Write(reserve_single)
                dateiBinär.Write(reserve_single)
                dateiBinär.Write(reserve_single)
                dateiBinär.Write(reserve_single)
                dateiBinär.Write(reserve_single)
                dateiBinär.Write(dummy_int)
                dateiBinär.Write(dummy_int)
                dateiBinär.Write(dummy_int)
                dateiBinär.Write(dummy_int)
                dateiBinär.Write(dummy_int)
                dateiBinär.Write(dummy_int)
                dateiBinär.Write(dummy_int)
                dateiBinär.Write(dummy_int)
                dateiBinär.Write(dummy_int)
                dateiBinär.Write(dummy_int)
                ' These two flags sit between the reserved Int32 and Boolean blocks. Their
                ' position is fixed by the readers, which pick them out after skipping the thirty
                ' reserved values.
                dateiBinär.Write(prg.legendeEigen)
                dateiBinär.Write(prg.exclusiv)
                ' Never assigned, so all eight reserved Boolean slots are written as False.
                Dim dummy_bolean As Boolean
                dateiBinär.Write(dummy_bolean)
                dateiBinär.Write(dummy_bolean)
                dateiBinär.Write(dummy_bolean)
                dateiBinär.Write(dummy_bolean)
                dateiBinär.Write(dummy_bolean)
                dateiBinär.Write(dummy_bolean)
                dateiBinär.Write(dummy_bolean)
                dateiBinär.Write(dummy_bolean)

                ' dummy_single doubles as the row index into benutzer and Rechte. Rows are written
                ' from 0 up to the first row whose name is empty, so rows after such a gap are not
                ' saved.
                dummy_single = 0
                Do While benutzer(dummy_single, 0) > ""
                    ' Each user row is the name, the password shifted the same way as the file
                    ' password, then 51 rights values for indexes 0 to 50.
                    dateiBinär.Write(benutzer(dummy_single, 0))
                    dummy_str = benutzer(dummy_single, 1)
                    For i As Integer = 1 To Len(dummy_str)
                        Mid(dummy_str, i, 1) = Chr(Asc(Mid(dummy_str, i, 1)) + i)
                    Next
                    dateiBinär.Write(dummy_str)
                    For index = 0 To 50
                        dateiBinär.Write(Rechte(dummy_single, index))
                    Next
                    dummy_single += 1
                Loop
                ' The string "-1" ends the user list. Both readers stop when they meet it as a
                ' name, so a user actually named "-1" would cut the list short on load.
                dateiBinär.Write("-1") 'Endekennung

                ' Six point tables of 31 days by 12 months are written day-major within each
                ' table, 6*31*12 = 2232 strings in all. Files older than version 7 hold only five
                ' tables, and both readers allow for that.
                For index = 1 To 6
                    For index2 = 1 To 31
                        For index3 = 1 To 12
                            dateiBinär.Write(punkteWert(index).tag(index2, index3))
                        Next
                    Next
                Next

                ' Minimum staffing: 50 shifts by 10 values, 500 Int32 values in shift-major order.
                ' The row for shift 0 and the column for value 0 are not stored.
                For index = 1 To 50

                    For index2 = 1 To 10
                        dateiBinär.Write(prg.schichtMindestbesetzung(index, index2))
                    Next
                Next

                ' All 100 automatic formulas are always written, each as name, day count and 100
                ' entries, whether or not they are in use. That gives a fixed 100*(2+100) values.
                For index = 1 To 100 ' Automatikformeln
                    dateiBinär.Write(automatik(index).Name)
                    dateiBinär.Write(automatik(index).AnzahlTage)
                    For index2 = 1 To 100
                        dateiBinär.Write(automatik(index)(index2))
                    Next
                Next
                ' Teams are written as a count, then per team the id, name, member count and
                ' member names. daten_laden rebuilds the teams collection keyed by name from this.
                dateiBinär.Write(teams.Count) 'Anzahl Teams

                For Each t As ClassTeam In teams.Values
                    dateiBinär.Write(t.Id)
                    dateiBinär.Write(t.name)
                    dateiBinär.Write(t.Mitarbeiter.Count)
                    For Each m As String In t.Mitarbeiter
                        dateiBinär.Write(m)
                    Next
                Next

                ' The member count comes first, then one fixed-size block per member in the
                ' enumeration order of ma.Values.
                dateiBinär.Write(ma.Count)
                For Each objMa As Class_Mitglieder In ma.Values
                    dateiBinär.Write(objMa.punktebewertung)
                    dateiBinär.Write(objMa.kalender)
                    dateiBinär.Write(objMa.name)
                    dateiBinär.Write(objMa.NameKurz)
                    dateiBinär.Write(objMa.punkte)
                    dateiBinär.Write(objMa.schicht)
                    dateiBinär.Write(objMa.urlaubstage)
                    dateiBinär.Write(objMa.resturlaub)
                    dateiBinär.Write(objMa.Stunden)
                    dateiBinär.Write(objMa.Bemerkung)
                    ' The birthday is stored as ticks so the reader can rebuild the exact Date
                    ' with New Date(ticks).
                    dateiBinär.Write(objMa.Geburtstag.Ticks)
                    dateiBinär.Write(objMa.Tagesarbeitsminuten)
                    dateiBinär.Write(objMa.RestÜberzeit)
                    dateiBinär.Write(objMa.RestZeitkonto)
                    ' The mail field is read back only for file versions 8 and above. Older files
                    ' have no such string here.
                    dateiBinär.Write(objMa.Mail)

                    ' Three day entries per day and month give 31*12*3 = 1116 strings per member.
                    ' Day numbers that do not exist in a month are written too, keeping the block
                    ' size fixed.
                    For index2 = 1 To 31
                        For index3 = 1 To 12
                            dateiBinär.Write(objMa.tag(index2, index3))
                            dateiBinär.Write(objMa.tag(index2, index3, 2))
                            dateiBinär.Write(objMa.tag(index2, index3, 3))
                        Next
                    Next
                    ' Eight working-day flags, indexes 1 to 8.
                    For index = 1 To 8
                        dateiBinär.Write(objMa.Arbeitstage(index))
                    Next
                    ' Time slots run from day 0 to day 31, which gives 32*12*20 = 7680 Double
                    ' minute values per member. The reader rounds each value to whole minutes, so
                    ' fractions of a minute do not survive a save and load.
                    For index = 0 To 31
                        For index2 = 1 To 12
                            For index3 = 1 To 20
                                dateiBinär.Write(objMa.zeiten(index, index2, index3).TotalMinutes)
                                dummy_single = objMa.zeiten(index, index2, index3).TotalMinutes
                            Next
                        Next
                    Next
                    dateiBinär.Write(objMa.Monatsarbeitszeit)
                    ' Weekday working times are stored as Double minutes, so 7.5 hours is written
                    ' as 450.
                    dateiBinär.Write(objMa.ArbeitszeitMontag.TotalMinutes)
                    dateiBinär.Write(objMa.ArbeitszeitDienstag.TotalMinutes)
                    dateiBinär.Write(objMa.ArbeitszeitMittwoch.TotalMinutes)
                    dateiBinär.Write(objMa.ArbeitszeitDonnerstag.TotalMinutes)
                    dateiBinär.Write(objMa.ArbeitszeitFreitag.TotalMinutes)
                    dateiBinär.Write(objMa.ArbeitszeitSamstag.TotalMinutes)
                    dateiBinär.Write(objMa.ArbeitszeitSonntag.TotalMinutes)
                    ' Twelve monthly working times follow, then twelve month-active flags. Files
                    ' older than version 7 lack the flags, and daten_laden then sets every month
                    ' active.
                    For index = 1 To 12
                        dateiBinär.Write(objMa.ArbeitszeitMonat(index).TotalMinutes)
                    Next
                    For index = 1 To 12
                        dateiBinär.Write(objMa.MonatAktiv(index))
                    Next

                Next

                ' The holiday count comes first, and only entries 1 to feiertag_ende are written.
                ' daten_laden may drop some of them again through its filter.
                dateiBinär.Write(feiertag_ende)
                For index As Integer = 1 To feiertag_ende
                    dateiBinär.Write(feiertag(index).art)
                    dateiBinär.Write(feiertag(index).datum.Ticks)
                    dateiBinär.Write(feiertag(index).enable)
                    dateiBinär.Write(feiertag(index).name)
                    dateiBinär.Write(feiertag(index).text)
                    dateiBinär.Write(feiertag(index).typ)
                Next

                ' Boxes are written in the enumeration order of box.Values, with no count and no
                ' key. daten_laden walks its own box.Values and reads one record per box, so both
                ' sides must hold the same boxes in the same order.
                For Each inbox As ClassBox In box.Values
                    dateiBinär.Write(inbox.Abwesenheit)
                    dateiBinär.Write(inbox.Arbeitszeit1.Ticks)
                    dateiBinär.Write(inbox.Arbeitszeit2.Ticks)
                    dateiBinär.Write(inbox.Arbeitszeit3.Ticks)
                    dateiBinär.Write(inbox.Arbeitszeit4.Ticks)
                    dateiBinär.Write(inbox.Arbeitszeit5.Ticks)
                    dateiBinär.Write(inbox.Arbeitszeit6.Ticks)
                    dateiBinär.Write(inbox.Arbeitszeit7.Ticks)
                    dateiBinär.Write(inbox.Arbeitszeit8.Ticks)
                    dateiBinär.Write(inbox.Beschreibung)
                    dateiBinär.Write(inbox.Bezeichnung)
                    ' Colours are stored as 32-bit ARGB integers and restored with Color.FromArgb.
                    dateiBinär.Write(inbox.BoxFarbe.ToArgb)
                    dateiBinär.Write(inbox.BoxRahmenFarbe.ToArgb)
                    ' A Font cannot be written directly, so it is split into name, size and four
                    ' style flags. daten_laden rebuilds it with New Font from these six values.
                    dateiBinär.Write(inbox.Font.Name)
                    dateiBinär.Write(inbox.Font.Size)
                    dateiBinär.Write(inbox.Font.Bold)
                    dateiBinär.Write(inbox.Font.Italic)
                    dateiBinär.Write(inbox.Font.Underline)
                    dateiBinär.Write(inbox.Font.Strikeout)
                    dateiBinär.Write(inbox.FontFarbe.ToArgb)
                    dateiBinär.Write(inbox.KurzBezeichnung)
                Next

                ' The note is the last field. Nothing follows it in the record.
                dateiBinär.Write(notiz)

                ' The stream must be closed before the copy: it was opened with FileShare.None, so
                ' no other handle could read the temporary file while it stayed open.
                fs_temp.Flush()
                fs_temp.Close()
                fs_temp.Dispose()
                If IO.File.Exists(filename_temp) Then
                    ' Overwrites the target in one copy, then removes the temporary file. If the
                    ' copy throws, the temporary file remains on disk and the Catch reports the
                    ' error.
                    IO.File.Copy(filename_temp, filename, True)
                    IO.File.Delete(filename_temp)
                End If
                ' Keeps a list of the five most recent files. A new name pushes every entry down
                ' one slot, drops the old DateiLast5 and takes slot 1. A name already in any slot
                ' leaves the order unchanged.
                If filename <> My.Settings.DateiLast1 And filename <> My.Settings.DateiLast2 And filename <> My.Settings.DateiLast3 And filename <> My.Settings.DateiLast4 And filename <> My.Settings.DateiLast5 Then
                    My.Settings.DateiLast5 = My.Settings.DateiLast4
                    My.Settings.DateiLast4 = My.Settings.DateiLast3
                    My.Settings.DateiLast3 = My.Settings.DateiLast2
                    My.Settings.DateiLast2 = My.Settings.DateiLast1
                    My.Settings.DateiLast1 = filename
                    ' Called only when the list actually changed.
                    FrmMain.set_DateiLast()
                End If

            Catch ex As Exception
                ' Closes the temporary file so it is not left locked. Any backup rename done
                ' earlier stays in place.
                If fs_temp IsNot Nothing Then fs_temp.Close()
                sf.MSG("Fehler beim Speichern der Datei!", ex.Message, ClassSFTool.MyMessageBox.Ok)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Picks the reader by extension. ".sfdpl" uses the binary record written by daten_speichern;
    ''' ".dpl" uses the older comma-separated text format. nurLesen can also be forced on by a lock
    ''' file from another computer, and read-only loads disable the save commands.
    ''' </summary>
    Sub daten_laden(filename As String, nurLesen As Boolean)
        Dim eintragWochenende As Single
        Dim eintragFeiertag As Single
        Dim nutzeWochenEndeEinträge As Single
        Dim dummy As Single
        Dim dateiVersion As Single
        Dim falscheBenutzergruppe As Boolean = False
        Dim passwortInOrdnung As Boolean
        Dim dummy_string As String = ""
        Dim dummy_string1 As String = ""
        ' Starts from the current number and is overwritten only by the text reader.
        Dim dateiSicherheitsNummer As Integer = file_sicherheitsnummer
        Dim lizenzmissbrauchAnzeigen As Boolean
        Dim rechnerID As String = ""
        Dim programmversion As Integer
        Dim filenameWennBackupGenutzt As String = ""
        ' Same five-character cut as the save path, so "plan.sfdpl" has the lock file "plan.lock"
        ' beside it.
        Dim filenameLockFile As String = Left(filename, Len(filename) - 5) & "lock"
        Dim fs1 As IO.FileStream = Nothing


        Try
            If IO.File.Exists(filenameLockFile) Then
                ' Only a lock created today counts. A lock file with an older creation date is
                ' ignored and the file opens normally.
                If IO.File.GetCreationTime(filenameLockFile).Date = Today Then
                    Dim sr As New IO.StreamReader(filenameLockFile)
                    Dim rechner_lock As String = sr.ReadLine
                    sr.Close()
                    ' A lock written by this computer does not block it. Only another computer's
                    ' name forces read-only mode.
                    If rechner_lock <> My.Computer.Name Then
                        MessageBox.Show("Die Datei kann nur lesend geöffnet werden, da sie gerade vom Rechner " & rechner_lock & " benutzt wird.")
                        nurLesen = True
                    End If
                End If
            End If
        Catch ex As Exception
            ' Errors while reading the lock are only shown, and loading continues as if there were
            ' no lock.
            MessageBox.Show(ex.Message)
        End Try

        If Right(filename, 6) = ".sfdpl" Then
            ' The loop runs again only when a load failed and the user accepted the "_Backup"
            ' file. filenameWennBackupGenutzt then replaces filename at the top of the next pass
            ' and is cleared, so a successful pass ends the loop.
            Do 'Wegen Backupdatei Dardlung Datei beschädigt
                Try
                    ' A lock written earlier for a previously opened file is removed before the
                    ' next file is opened.
                    If prg.filenameLock <> "" And IO.File.Exists(prg.filenameLock) Then IO.File.Delete(prg.filenameLock)
                    If filenameWennBackupGenutzt <> "" Then
                        filename = filenameWennBackupGenutzt
                        filenameWennBackupGenutzt = ""
                    End If

                    ' Open the file with exclusive access.
                    fs1 = New IO.FileStream(filename, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.None)

                    ' Create a BinaryReader on the file stream.
                    Dim gbtr As IO.BinaryReader = New IO.BinaryReader(fs1)

                    ' Checks the program name before any state is cleared. Leaving here keeps the
                    ' data of the previously loaded file intact.
                    dummy_string = gbtr.ReadString
                    If dummy_string <> My.Settings.Programmname Then
                        MessageBox.Show("Falsche Programmdatei. Diese kann von diesem Programm nicht gelesen werden!")
                        fs1.Close()
                        Exit Sub
                    End If

                    ' From here on, members and teams are discarded. A later failure leaves them
                    ' empty, and the Catch clears them again.
                    prg.lizenzFehler = 0
                    ma.Clear()
                    teams.Clear()

                    dummy_string = gbtr.ReadString
                    ' Val parses the leading number and the Integer assignment rounds it, so a
                    ' stored "7" gives 7. A file whose version exceeds the running program's
                    ' version is refused.
                    programmversion = Val(dummy_string)
                    If programmversion > Val(My.Settings.Programmversion) Then
                        MessageBox.Show("Die Dateiversion ist zu neu. Starten Sie die Version " & programmversion)
                        fs1.Close()
                        Exit Sub
                    End If

                    ' The stored load counter is raised by one here and written back on the next
                    ' save. Each load followed by a save therefore counts once.
                    sf.FileErstelldatum = New Date(gbtr.ReadInt64)
                    sf.FileAnzahlLaden = gbtr.ReadInt32 + 1

                    ' For a file older than the first three characters of the running version
                    ' string, the license error count and the trial data are reset. With a setting
                    ' of "8.1", a file of version 8 counts as older.
                    If programmversion < Val(Left(My.Settings.Programmversion, 3)) Then 'in 'Beim Öffnen einer Datei mit kleiner Version muss die Lizenz neu aktiviert werden
                        prg.lizenzFehler = 0        'alles bis zum Sept 2006 neu priorisieren
                        sf.FileErstelldatum = Today.Date
                        sf.FileAnzahlLaden = 1
                    End If

                    ' The trial ends when the creation date lies more than 30 days back or the
                    ' file has been loaded more than 50 times. A stored count of 50 becomes 51
                    ' above and trips it.
                    If sf.FileErstelldatum.AddDays(30) < Today Or sf.FileAnzahlLaden > 50 Then
                        sf.trialVorbei = True
                    End If

                    seite.randlinks = gbtr.ReadSingle
                    seite.randoben = gbtr.ReadSingle
                    x_termin = gbtr.ReadSingle
                    w_termin = gbtr.ReadSingle
                    h_termin = gbtr.ReadSingle

                    prg.titel = gbtr.ReadString
                    schalter_titel = gbtr.ReadInt32
                    prg.monatStart = gbtr.ReadInt32
                    ' A start month below 1 is raised to 1, so later month arithmetic never starts
                    ' at 0 or a negative value.
                    If prg.monatStart < 1 Then prg.monatStart = 1
                    eintragSamstag = gbtr.ReadInt32
                    eintragSonntag = gbtr.ReadInt32
                    ModInit.eintragFeiertag = gbtr.ReadInt32
                    prg.jahr = gbtr.ReadInt32
                    prg.ausdruckDrehung = gbtr.ReadString
                    prg.schichtenBerechnung = gbtr.ReadBoolean

                    ' Reverses the save-time shift by subtracting each character's 1-based
                    ' position, so the stored "bd" gives back "ab".
                    dummy_string = gbtr.ReadString
                    For i As Integer = 1 To Len(dummy_string)
                        Mid(dummy_string, i, 1) = Chr(Asc(Mid(dummy_string, i, 1)) - i)
                    Next
                    file_passwort = dummy_string

                    rechnerID = gbtr.ReadString
                    dummy_string1 = gbtr.ReadString
                    prg.lizenzFehler = gbtr.ReadInt32
                    ' Repeats the reset because lizenzFehler was just overwritten with the stored
                    ' count.
                    If programmversion < Val(Left(My.Settings.Programmversion, 3)) Then 'in 'Beim Öffnen einer Datei mit kleiner Version muss die Lizenz neu aktiviert werden
                        prg.lizenzFehler = 0        'alles bis zum Sept 2006 neu priorisieren
                    End If

                    ' A mismatch counts only when the stored key is non-empty and equals this
                    ' installation's key, the program runs as full version, and the stored
                    ' computer id differs from the configured RechnerID, the machine name and the
                    ' MAC address alike. Each such load adds one to lizenzFehler.
                    If dummy_string1 <> "" And dummy_string1 = setting.Key Then
                        If sf.vollversion = True And setting.RechnerID <> rechnerID Then
                            If System.Environment.MachineName <> rechnerID Then
                                If prg.getMacAddress <> rechnerID Then
                                    sf.MSG("Warnung", "Der Freischaltecode wird schon auf einem anderen PC benutzt! Für jeden PC ist ein eigener Freischaltecode erforderlich. Um mit mehreren PC's arbeiten zu können, bestellen Sie bitte weitere Lizenzen. Geben Sie den neuen Freischaltecode unter Hilfe/Freischalten ein." & vbCrLf & "Doppelt benutzter Key: " & setting.Rechnungsnummer & " - " & setting.Key, ClassSFTool.MyMessageBox.Ok)

                                    ' Above 20 counted mismatches, an additional warning is shown
                                    ' before the counter is raised again.
                                    If prg.lizenzFehler > 20 Then
                                        sf.MSG("Warnung", prg.lizenzFehler & " Fehlversuche. Bei weiteren Fehlversuchen sperrt sich die Datei!!! Erwerben Sie bitte eine weitere Lizenz!Jeder PC muss mit einem eigenen Code freigeschalten sein. Sie haben in beiden Programmen den selben Code verwendet!", ClassSFTool.MyMessageBox.Ok)
                                    End If
                                    prg.lizenzFehler += 1
                                End If
                            End If
                        End If
                    End If
                    ' Above 62 mismatches the program stops at once through End. End ends the
                    ' process without running remaining code or closing the file stream first.
                    If prg.lizenzFehler > 62 Then
                        sf.MSG("Warnung", "Die maximale Anzahl der Fehlversuche ist erreicht (Lizenzmissbrauchsversuche). Das Programm wird beendet. Die *.sfdpl Dateien können nur von LanneVel wieder zurückgesetzt werden.", ClassSFTool.MyMessageBox.Ok)
                        End
                    End If


                    prg.titelZeiten = gbtr.ReadString
                    ' The security number read here replaces the module-wide value that
                    ' daten_speichern writes back.
                    file_sicherheitsnummer = gbtr.ReadInt32
                    dummy = gbtr.ReadInt32

                    prg.sicherheitsStufe = gbtr.ReadInt32

                    ' Legend, footer and the reserved block exist only from file version 5 on. For
                    ' older files, prg.legende, prg.fußzeile, prg.legendeEigen and prg.exclusiv
                    ' keep the values they had before this load.
                    If programmversion >= 5 Then
                        prg.legende = gbtr.ReadString
                        prg.fußzeile = gbtr.ReadString

                        ' The nine reserved strings, ten Singles, ten Int32 and eight Booleans are
                        ' read and discarded. This keeps the reader aligned with the writer's
                        ' padding.
                        gbtr.ReadString()
                        gbtr.ReadString()
                        gbtr.ReadString()
                        gbtr.ReadString()
                        gbtr.ReadString()
                        gbtr.ReadString()
                        gbtr.ReadString()
                        gbtr.ReadString()
                        gbtr.ReadString()

                        gbtr.ReadSingle()
                        gbtr.ReadSingle()
                        gbtr.ReadSingle()
                        gbtr.ReadSingle()
                        gbtr.ReadSingle()
                        gbtr.ReadSingle()
                        gbtr.ReadSingle()
                        gbtr.ReadSingle()
                        gbtr.ReadSingle()
                        gbtr.ReadSingle()

                        gbtr.ReadInt32()
                        gbtr.ReadInt32()
                        gbtr.ReadInt32()
                        gbtr.ReadInt32()
                        gbtr.ReadInt32()
                        gbtr.ReadInt32()
                        gbtr.ReadInt32()
                        gbtr.ReadInt32()
                        gbtr.ReadInt32()
                        gbtr.ReadInt32()

                        prg.legendeEigen = gbtr.ReadBoolean
                        prg.exclusiv = gbtr.ReadBoolean

                        gbtr.ReadBoolean()
                        gbtr.ReadBoolean()
                        gbtr.ReadBoolean()
                        gbtr.ReadBoolean()
                        gbtr.ReadBoolean()
                        gbtr.ReadBoolean()
                        gbtr.ReadBoolean()
                        gbtr.ReadBoolean()
                    End If

                    ' User rows are filled from index 0 until the "-1" marker, each as name,
                    ' shifted password and 51 rights values.
                    dummy = 0
                    Do
                        dummy_string = gbtr.ReadString
                        If dummy_string = "-1" Then Exit Do
                        benutzer(dummy, 0) = dummy_string
                        dummy_string = gbtr.ReadString
                        For i As Integer = 1 To Len(dummy_string)
                            Mid(dummy_string, i, 1) = Chr(Asc(Mid(dummy_string, i, 1)) - i)
                        Next
                        benutzer(dummy, 1) = dummy_string
                        For index = 0 To 50
                            Rechte(dummy, index) = gbtr.ReadUInt32
                            ' For files older than version 6, rights above index 32 are forced to
                            ' 1 whatever the file holds.
                            If programmversion < 6 And index > 32 Then Rechte(dummy, index) = 1
                        Next
                        ' After every row, row 0 gets every right set to 1 except right 23, which
                        ' is set to 0, overriding what the file stored for that row.
                        For index = 0 To 50
                            Rechte(0, index) = 1
                        Next
                        Rechte(0, 23) = 0
                        dummy += 1
                    Loop

                    ' Version 7 added a sixth point table. For older files only five are read, and
                    ' table 6 keeps its previous content.
                    If programmversion >= 7 Then 'Übernehmen der Punkttage
                        For index = 1 To 6
                            For index2 = 1 To 31
                                For index3 = 1 To 12
                                    punkteWert(index).tag(index2, index3, 1) = gbtr.ReadString
                                Next
                            Next
                        Next
                    Else
                        For index = 1 To 5
                            For index2 = 1 To 31
                                For index3 = 1 To 12
                                    punkteWert(index).tag(index2, index3, 1) = gbtr.ReadString
                                Next
                            Next
                        Next
                    End If

                    ' Minimum staffing for 50 shifts by 10 values, in the same order as written.
                    For index = 1 To 50 'Alle Schichten
                        For index2 = 1 To 10
                            prg.schichtMindestbesetzung(index, index2) = gbtr.ReadInt32
                        Next
                    Next

                    ' All 100 automatic formulas are read whether or not they are used, so the
                    ' positions of teams and members stay fixed.
                    For index = 1 To 100
                        automatik(index).Name = gbtr.ReadString
                        automatik(index).AnzahlTage = gbtr.ReadInt32
                        For index2 = 1 To 100
                            automatik(index)(index2) = gbtr.ReadString
                        Next
                    Next

                    ' Each team gets a fresh member list before its stored names are added. The
                    ' team is then keyed by its name.
                    dummy = gbtr.ReadInt32 'Anzahl der Teams
                    Dim t As ClassTeam
                    Dim anzeigeMitarbeiter As Integer
                    For index As Integer = 1 To dummy
                        t = New ClassTeam()
                        t.Mitarbeiter = New List(Of String)
                        t.Id = gbtr.ReadInt32
                        t.name = gbtr.ReadString
                        anzeigeMitarbeiter = gbtr.ReadInt32
                        For index2 = 1 To anzeigeMitarbeiter
                            t.Mitarbeiter.Add(gbtr.ReadString)
                        Next
                        teams.Add(t.name, t)

                    Next
                    dummy = gbtr.ReadInt32

                    ' Each member is read into a fresh object. Fields missing from older versions,
                    ' such as Mail before version 8, keep the defaults of Class_Mitglieder.
                    For indexMa As Integer = 1 To dummy 'Anzahl der Mitarbeiter
                        Dim objMa As New Class_Mitglieder
                        With objMa
                            .punktebewertung = gbtr.ReadSingle
                            .kalender = gbtr.ReadSingle
                            .name = gbtr.ReadString
                            .NameKurz = gbtr.ReadString
                            .punkte = gbtr.ReadSingle
                            .schicht = gbtr.ReadSingle
                            .urlaubstage = gbtr.ReadSingle
                            .resturlaub = gbtr.ReadSingle
                            .Stunden = gbtr.ReadSingle
                            .Bemerkung = gbtr.ReadString
                            .Geburtstag = New Date(gbtr.ReadInt64)
                            .Tagesarbeitsminuten = gbtr.ReadSingle
                            .RestÜberzeit = gbtr.ReadSingle
                            .RestZeitkonto = gbtr.ReadSingle
                            If programmversion >= 8 Then
                                .Mail = gbtr.ReadString
                            End If
                            For index2 = 1 To 31
                                For index3 = 1 To 12
                                    .tag(index2, index3) = gbtr.ReadString
                                    .tag(index2, index3, 2) = gbtr.ReadString
                                    .tag(index2, index3, 3) = gbtr.ReadString
                                Next
                            Next
                            For index = 1 To 8
                                .Arbeitstage(index) = gbtr.ReadBoolean
                            Next

                            For index = 0 To 31
                                For index2 = 1 To 12
                                    For index3 = 1 To 20
                                        ' Minutes come back as Double, are rounded by CInt and
                                        ' become a TimeSpan, so 90.4 turns into 90 minutes, i.e.
                                        ' 1:30.
                                        .zeiten(index, index2, index3) = New System.TimeSpan(0, CInt(gbtr.ReadDouble), 0)

                                    Next
                                Next
                            Next
                            .Monatsarbeitszeit = gbtr.ReadBoolean
                            .ArbeitszeitMontag = New System.TimeSpan(0, CInt(gbtr.ReadDouble), 0)
                            .ArbeitszeitDienstag = New System.TimeSpan(0, CInt(gbtr.ReadDouble), 0)
                            .ArbeitszeitMittwoch = New System.TimeSpan(0, CInt(gbtr.ReadDouble), 0)
                            .ArbeitszeitDonnerstag = New System.TimeSpan(0, CInt(gbtr.ReadDouble), 0)
                            .ArbeitszeitFreitag = New System.TimeSpan(0, CInt(gbtr.ReadDouble), 0)
                            .ArbeitszeitSamstag = New System.TimeSpan(0, CInt(gbtr.ReadDouble), 0)
                            .ArbeitszeitSonntag = New System.TimeSpan(0, CInt(gbtr.ReadDouble), 0)

                            For index = 1 To 12
                                .ArbeitszeitMonat(index) = New System.TimeSpan(0, CInt(gbtr.ReadDouble), 0)
                            Next

                            ' Files older than version 7 have no month flags, so every month is
                            ' set active.
                            If programmversion >= 7 Then
                                For index = 1 To 12
                                    .MonatAktiv(index) = gbtr.ReadBoolean
                                Next
                            Else
                                For index = 1 To 12
                                    .MonatAktiv(index) = True
                                Next
                            End If
                            ' If adding the member under its name throws, " Neu " is not inserted;
                            ' instead "Neu " plus a random number from 1 to 9999 is appended
                            ' directly, so "AB" becomes something like "ABNeu 417". A member with
                            ' an empty name is not added at all.
                            Try 'Diese Stecke ist nur eingebaut um Absturz zu verhindern da alte Dateien den Fehler haben, dass mehrere Einträge gleich sind. Weil Mitarbeiternamen noch nicht änderbar waren
                                If objMa.name <> "" Then ma.Add(objMa.name, objMa)
                            Catch ex As Exception
                                objMa.name = objMa.name + "Neu " & CInt(Int((9999 * Rnd()) + 1))
                                ma.Add(objMa.name, objMa)
                            End Try
                        End With

                    Next
                    ' Holidays pass through a filter while being read: tadd counts the kept
                    ' entries and is moved back by one for each dropped entry, so the next entry
                    ' overwrites that slot.
                    feiertag_ende = gbtr.ReadInt32
                    Dim tadd As Integer = 0
                    For index As Integer = 1 To feiertag_ende
                        tadd += 1
                        feiertag(tadd).art = gbtr.ReadString
                        feiertag(tadd).datum = New Date(gbtr.ReadInt64)
                        feiertag(tadd).enable = gbtr.ReadSingle
                        feiertag(tadd).name = gbtr.ReadString
                        feiertag(tadd).text = gbtr.ReadString
                        feiertag(tadd).typ = gbtr.ReadSingle
                        ' An entry is dropped when its name is empty, or when it sits beyond
                        ' position 24 and is disabled. With 30 stored entries where only entry 26
                        ' is disabled, entry 27 lands in slot 26 and feiertag_ende ends at 29.
                        If feiertag(tadd).name = "" Or (tadd > 24 And feiertag(tadd).enable = 0) Then
                            tadd -= 1
                        End If
                    Next
                    feiertag_ende = tadd

                    ' Reads one record per box in box.Values order, matching the writer. For files
                    ' older than version 7, the box labelled "DatumFerien" has no record and is
                    ' skipped. The check uses the label held in memory before it is overwritten
                    ' from the file.
                    For Each inbox As ClassBox In box.Values
                        If programmversion < 7 And inbox.Bezeichnung = "DatumFerien" Then
                        Else
                            inbox.Abwesenheit = gbtr.ReadBoolean
                            inbox.Arbeitszeit1 = New System.TimeSpan(gbtr.ReadInt64)
                            inbox.Arbeitszeit2 = New System.TimeSpan(gbtr.ReadInt64)
                            inbox.Arbeitszeit3 = New System.TimeSpan(gbtr.ReadInt64)
                            inbox.Arbeitszeit4 = New System.TimeSpan(gbtr.ReadInt64)
                            inbox.Arbeitszeit5 = New System.TimeSpan(gbtr.ReadInt64)
                            inbox.Arbeitszeit6 = New System.TimeSpan(gbtr.ReadInt64)
                            inbox.Arbeitszeit7 = New System.TimeSpan(gbtr.ReadInt64)
                            inbox.Arbeitszeit8 = New System.TimeSpan(gbtr.ReadInt64)
                            inbox.Beschreibung = gbtr.ReadString
                            inbox.Bezeichnung = gbtr.ReadString

                            inbox.BoxFarbe = Color.FromArgb(gbtr.ReadInt32)
                            inbox.BoxRahmenFarbe = Color.FromArgb(gbtr.ReadInt32)

                            Dim style As FontStyle = FontStyle.Regular

                            Dim sschriftart As String = gbtr.ReadString
                            Dim sschriftgröße As Single = gbtr.ReadSingle
                            ' A stored font size below 2 is replaced by 5, so a damaged or empty
                            ' size still yields a usable font.
                            If sschriftgröße < 2 Then sschriftgröße = 5
                            Dim schriftFett As Boolean = gbtr.ReadBoolean
                            Dim schriftKurisiv As Boolean = gbtr.ReadBoolean
                            Dim schriftStrich As Boolean = gbtr.ReadBoolean
                            Dim schriftStrike As Boolean = gbtr.ReadBoolean

                            ' The four stored flags are combined into one FontStyle bit mask, so
                            ' bold plus italic gives Bold Or Italic.
                            If schriftFett Then style = style Or FontStyle.Bold
                            If schriftKurisiv Then style = style Or FontStyle.Italic
                            If schriftStrich Then style = style Or FontStyle.Underline
                            If schriftStrike Then style = style Or FontStyle.Strikeout


                            inbox.Font = New Font(sschriftart, sschriftgröße, style)
                            inbox.FontFarbe = System.Drawing.Color.FromArgb(gbtr.ReadInt32)
                            inbox.KurzBezeichnung = gbtr.ReadString
                        End If
                    Next

                    notiz = gbtr.ReadString

                    ' The file is closed before any dialog opens, so the login form below does not
                    ' keep it locked.
                    gbtr.Close()
                    fs1.Close()

                    ' At security level 2 a login dialog is shown unless
                    ' prg.LizenzmissbrauchFreischalten is set. If it leaves user below 0, the
                    ' program ends through End. Otherwise user 0 is used.
                    If prg.sicherheitsStufe = 2 And prg.LizenzmissbrauchFreischalten = False Then
                        Dim newform As New FrmAnmeldung
                        newform.ShowDialog()
                        If user < 0 Then
                            End
                        End If
                    Else
                        user = 0
                    End If

                    prg.dateiSelect = filename
                    FrmMain.StatusBarPanel1.Text = "Aktuelle Datei: " & prg.dateiSelect
                    ' The hint about exclusive access appears when the file was written on another
                    ' machine name, the question was never asked before and exclusive mode is off.
                    ' FrageExclusiv is then set, so it is asked only once.
                    If System.Environment.MachineName <> rechnerID And My.Settings.FrageExclusiv = False And prg.exclusiv = False Then
                        If (sf.MSG("Arbeiten im Netz", "Wenn Sie mit mehreren PC's auf ein sfdpl-Datei zugreifen, können Sie unter Optionen den exklusiven Dateizugriff aktivieren. Damit erreichen Sie, dass gleichzeitig nur ein User die Daten ändern kann. Wollen Sie dies aktivieren?", ClassSFTool.MyMessageBox.Frage)) = "ja" Then
                            With New FormOptionen
                                .TabControl1.SelectedIndex = 1
                                .ShowDialog()
                            End With
                        End If
                        My.Settings.FrageExclusiv = True
                    End If
                    ' In exclusive mode a writable load creates a lock file holding this
                    ' computer's name. Other computers that open the file the same day are
                    ' switched to read-only, and the next load here deletes the lock through
                    ' prg.filenameLock.
                    If prg.exclusiv = True And nurLesen = False Then
                        Dim sw As IO.StreamWriter = New IO.StreamWriter(filenameLockFile)
                        sw.WriteLine(My.Computer.Name)
                        sw.Close()
                        prg.filenameLock = filenameLockFile
                        FrmMain.SpeichernUndFreigebenToolStripMenuItem.Visible = True
                    Else
                        FrmMain.SpeichernUndFreigebenToolStripMenuItem.Visible = False
                    End If
                    ' The main form is filled only when at least one member was loaded. An empty
                    ' roster leaves the menus and lists as they were.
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
                        prg.ComboFill()
                        ' Member view is used when the setting asks for it or when no team exists.
                        ' Both branches select the first list entry and look it up in ma by its
                        ' displayed text, so that text must be a key of ma.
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
                Catch ex As Exception
                    ' On any read error the stream is closed and members and teams are cleared.
                    ' The user may then retry with the "_Backup" file made by daten_speichern.
                    If fs1 IsNot Nothing Then fs1.Close()
                    sf.MSG("Fehler beim Laden der Datei!", " Die Datei scheint defekt zu sein, bitte versuchuchen Sie die Backupdatei zu laden. Fehlermeldung beim Laden: " & ex.Message, ClassSFTool.MyMessageBox.Ok)
                    ma.Clear()
                    teams.Clear()
                    ' The backup name is derived from the file that just failed. After a failed
                    ' backup load it would look for "plan_Backup_Backup.sfdpl", which normally
                    ' does not exist, and the loop ends.
                    Dim filenameBackup As String = Left(filename, Len(filename) - 6) & "_Backup.sfdpl"
                    If IO.File.Exists(filenameBackup) Then
                        If sf.MSG("Backupdatei", "Evtl. ist die Datei defekt. Soll versucht werden die Backupdatei zu laden?", ClassSFTool.MyMessageBox.Frage) = "ja" Then filenameWennBackupGenutzt = filenameBackup
                    End If

                End Try

            Loop Until filenameWennBackupGenutzt = "" 'Bei Backupdatei zwei dateien laden
        ElseIf Right(filename, 4) = ".dpl" Then
            ' Text-format import: state is reset, and a team "Alle Mitarbeiter" is created first
            ' so every member can be added to it at the end.
            prg.lizenzFehler = 0        'alles bis zum Sept 2006 neu priorisieren
            ma.Clear()
            teams.Clear()
            ClassTeam.AddTeam("Alle Mitarbeiter")
            ' The loop body always leaves through Exit Do, on success or in the Catch, so it runs
            ' exactly once.
            Do
                Try
                    Dim f As New IO.FileInfo(filename)
                    If f.Exists() Then
                        ' When a network copy name is set, its timer is stopped and the copy of
                        ' that name in the temp folder is deleted before the new file is read.
                        If file_netzfilename > "" Then  'Bei Pfadwechsel Netzsicherung löschen
                            FrmMain.TimerNetzSpeichern.Enabled = False
                            IO.File.Delete(IO.Path.GetTempPath & IO.Path.GetFileName(file_netzfilename))
                            file_netzfilename = ""
                            FrmMain.StatusBar1.Refresh()

                        End If
                        file_lasttime = f.LastWriteTime

                        ' Uses the fixed file number 1. The Catch closes the same number, so no
                        ' other code may hold file number 1 open during this import.
                        Const fs As Integer = 1
                        FileOpen(fs, filename, OpenMode.Input)
                        Input(fs, dummy_string)
                        ' Set after the first field has been read. The Catch clears filename only
                        ' when this flag is set.
                        passwortInOrdnung = True
                        Input(fs, dummy_string)
                        ' dateiVersion keeps any fractional part for the version checks below,
                        ' while programmversion is rounded to a whole number.
                        dateiVersion = Val(dummy_string)
                        programmversion = CInt(Val(dummy_string))
                        Input(fs, dummy_string)
                        seite.randlinks = Val(dummy_string)
                        Input(fs, dummy_string)
                        seite.randoben = Val(dummy_string)
                        Input(fs, dummy_string)
                        x_termin = Val(dummy_string)
                        Input(fs, dummy_string)
                        w_termin = Val(dummy_string)
                        Input(fs, dummy_string)
                        h_termin = Val(dummy_string)
                        Input(fs, prg.titel)
                        Input(fs, dummy_string)
                        schalter_titel = Val(dummy_string)
                        Input(fs, dummy_string)
                        prg.monatStart = Val(dummy_string)
                        Input(fs, dummy_string)
                        eintragSamstag = Val(dummy_string)
                        Input(fs, dummy_string)
                        eintragSonntag = Val(dummy_string)
                        Input(fs, dummy_string)
                        ModInit.eintragFeiertag = Val(dummy_string)
                        Input(fs, dummy_string)
                        prg.jahr = Val(dummy_string)
                        Input(fs, prg.ausdruckDrehung)
                        Input(fs, prg.schichtenBerechnung)
                        ' Same per-character shift as in the binary format, reversed by
                        ' subtracting each 1-based position.
                        Input(fs, dummy_string)
                        For i As Integer = 1 To Len(dummy_string)
                            Mid(dummy_string, i, 1) = Chr(Asc(Mid(dummy_string, i, 1)) - i)
                        Next
                        file_passwort = dummy_string
                        Input(fs, rechnerID)
                        Input(fs, dummy_string)
                        Input(fs, prg.titelZeiten)
                        ' Many text fields have no counterpart in the current model and are read
                        ' into throwaway variables only to reach the next field.
                        Input(fs, dummy_string) 'Bitmap Team
                        Input(fs, dummy_string) 'Seitenumbruch Team
                        Input(fs, dummy_string) 'Statistik
                        Input(fs, dummy_string) 'Eigen Legende
                        Input(fs, dummy_string) 'Lssung
                        Input(fs, dummy_string) 'linch
                        Input(fs, dummy_string)
                        Input(fs, dummy_string)

                        Input(fs, dummy_string) 'Zeitchkonto Überstunden
                        Input(fs, dummy_string) 'Zeitchkonto Überstunden Ausgeben
                        Input(fs, netzfähig)
                        Input(fs, lizenzmissbrauchAnzeigen)
                        Input(fs, res_boolen)
                        Input(fs, res_boolen)
                        Input(fs, res_boolen)
                        Input(fs, res_boolen)
                        Input(fs, res_boolen)
                        Input(fs, res_boolen)
                        Input(fs, res_boolen)
                        Input(fs, res_boolen)
                        Input(fs, res_boolen)

                        Input(fs, dummy)
                        ' Undoes the n*2+9 form used when saving at security level 2: a stored 19
                        ' gives (19-9)/2 = 5.
                        dummy = (dummy - 9) / 2
                        ' From version 2 on the security number is stored as a string and parsed
                        ' with Val. Earlier files hold it as a plain number.
                        If dateiVersion >= 2 Then
                            Input(fs, dummy_string)
                            dateiSicherheitsNummer = Val(dummy_string)
                        Else
                            Input(fs, dateiSicherheitsNummer)
                        End If
                        Input(fs, dummy)

                        Input(fs, prg.sicherheitsStufe)
                        Input(fs, dummy) 'Boolefeld und Feld Lizenzmissbrauch
                        Input(fs, dummy)

                        ' The file's counter is added to the current lizenzFehler rather than
                        ' replacing it. Above 50 the program ends through End.
                        prg.lizenzFehler += dummy
                        If prg.lizenzFehler > 50 Then 'Sicherheit Raubkopie
                            sf.MSG("Warnung", "Die maximale Anzahl der Fehlversuche ist erreicht. Das Programm wird beendet!", ClassSFTool.MyMessageBox.Ok)
                            End
                        End If

                        Input(fs, dummy) 'Mitarbeitervollbesetung
                        Input(fs, dummy) 'Mindestbesetzung
                        Input(fs, dummy)
                        Input(fs, dummy)

                        ' Box labels are stored as 100 triples of long name, short name and a
                        ' third value that is not kept. Indexes 1-10 map to Sonstiges1-10, 11-20
                        ' to Schicht1-10 and 31-60 to Sonstiges11-40. Indexes 21-30 and 61-100 are
                        ' read and dropped.
                        If dateiVersion >= 2 Then
                            For index = 1 To 100
                                Input(fs, dummy_string)
                                ' For example, index 35 writes into box "Sonstiges15", and index
                                ' 14 into "Schicht4".
                                If index < 11 Then box("Sonstiges" & index).Bezeichnung = dummy_string
                                If index > 10 And index < 21 Then box("Schicht" & index - 10).Bezeichnung = dummy_string
                                If index > 30 And index < 61 Then box("Sonstiges" & index - 20).Bezeichnung = dummy_string
                                Input(fs, dummy_string)
                                If index < 11 Then box("Sonstiges" & index).KurzBezeichnung = dummy_string
                                If index > 10 And index < 21 Then box("Schicht" & index - 10).KurzBezeichnung = dummy_string
                                If index > 30 And index < 61 Then box("Sonstiges" & index - 20).KurzBezeichnung = dummy_string

                                Input(fs, dummy_string)
                            Next
                            dummy = 0
                            Do
                                Input(fs, dummy_string)
                                If dummy_string = "-1" Then Exit Do

                                benutzer(dummy, 0) = dummy_string
                                Input(fs, dummy_string)
                                For dummy2 As Integer = 1 To Len(dummy_string)
                                    Mid(dummy_string, dummy2, 1) = Chr(Asc(Mid(dummy_string, dummy2, 1)) - dummy2)
                                Next
                                benutzer(dummy, 1) = dummy_string
                                ' Each text user row carries one extra field between the password
                                ' and the rights, which is read and dropped.
                                Input(fs, dummy_string)
                                For dummy2 = 0 To 50
                                    Input(fs, Rechte(dummy, dummy2))
                                    If programmversion < 6 And dummy2 > 32 Then Rechte(dummy, dummy2) = 1
                                Next

                                dummy += 1
                            Loop
                        End If

                        ' Two blocks of 50 records from the text format are read only to move past
                        ' them. The values land in local variables and are not applied.
                        For index = 1 To 50
                            Input(fs, dummy_string)
                            Input(fs, dummy_string)
                            Input(fs, eintragWochenende)
                            Input(fs, eintragFeiertag)
                            Input(fs, nutzeWochenEndeEinträge)
                            Input(fs, dummy_string)
                            Input(fs, dummy_string)
                            Input(fs, eintragWochenende)
                            Input(fs, dummy_string)
                            Input(fs, dummy_string)
                        Next

                        For index = 1 To 50
                            Input(fs, dummy_string)
                            Input(fs, eintragWochenende)
                            Input(fs, eintragWochenende)
                            Input(fs, eintragFeiertag)
                            Input(fs, nutzeWochenEndeEinträge)
                            Input(fs, eintragWochenende)
                            Input(fs, eintragFeiertag)
                            Input(fs, nutzeWochenEndeEinträge)
                        Next

                        ' Only five point tables exist in this format. Each day carries four extra
                        ' fields, which are read and dropped.
                        For index = 1 To 5 'Punkteeinträge
                            For index2 = 1 To 31
                                For index3 = 1 To 12
                                    Input(fs, punkteWert(index).tag(index2, index3))
                                    Input(fs, dummy_string)
                                    Input(fs, dummy_string)
                                    Input(fs, dummy_string)
                                    Input(fs, dummy_string)
                                Next
                            Next
                        Next

                        ' From version 2 on, 50 shifts of minimum staffing are stored. Earlier
                        ' files hold only 10, leaving shifts 11 to 50 unchanged.
                        If dateiVersion >= 2 Then 'Evtl. Anzahl der Schichten
                            For index As Integer = 1 To 50 'Alle Schichten
                                For index2 As Integer = 1 To 10
                                    Input(fs, prg.schichtMindestbesetzung(index, index2))
                                Next
                            Next
                        Else 'Maximale Anzahl der Schichten
                            For index As Integer = 1 To 10 'Alle Schichten
                                For index2 As Integer = 1 To 10
                                    Input(fs, prg.schichtMindestbesetzung(index, index2))
                                Next
                            Next
                        End If

                        ' After one dropped field comes the team count, then that many team names,
                        ' each registered through ClassTeam.AddTeam.
                        Input(fs, dummy_string)
                        Input(fs, dummy_string)
                        For i2 As Integer = 1 To Val(dummy_string)
                            Input(fs, dummy_string)
                            ClassTeam.AddTeam(dummy_string)

                        Next

                        Input(fs, dummy_string)
                        Input(fs, dummy)

                        Dim teamname As String = ""
                        For indexMa As Integer = 1 To dummy
                            Dim objMa As New Class_Mitglieder
                            With objMa
                                Input(fs, .punktebewertung)
                                Input(fs, .kalender)
                                Input(fs, .name)
                                ' The text format has no short name, so the first two characters
                                ' of the name are used: "ABC" gives "AB".
                                .NameKurz = Left(.name, 2)
                                Input(fs, .punkte)
                                Input(fs, .schicht)

                                ' Membership is stored as a team name per member. The member is
                                ' added to every existing team whose name matches exactly.
                                Input(fs, teamname)
                                For Each team As ClassTeam In teams.Values
                                    If team.name = teamname Then team.AddMitarbeiter(objMa.name)
                                Next

                                Input(fs, dummy_string) 'Mitarbeiter

                                Input(fs, .urlaubstage)
                                Input(fs, .resturlaub)
                                Input(fs, .Stunden)
                                Input(fs, .Bemerkung)
                                ' The birthday is stored as "day.month" text and rebuilt in the
                                ' year 2000, so "15.7" gives day 15 of month 7. An empty or
                                ' unparseable value keeps the default year-2020 date.
                                Input(fs, dummy_string) 'Geburtstag
                                .Geburtstag = New Date(2020, 1, 1)
                                If dummy_string > "" Then
                                    dummy = InStr(dummy_string, ".")
                                    If dummy > 1 Then
                                        eintragWochenende = Val(Left(dummy_string, dummy - 1))
                                        eintragFeiertag = Val(Right(dummy_string, Len(dummy_string) - dummy))
                                        If eintragWochenende > 0 And eintragWochenende < 32 And eintragFeiertag > 0 And eintragFeiertag < 13 Then
                                            .Geburtstag = New Date(2000, eintragFeiertag, eintragWochenende)
                                        End If
                                    End If
                                End If

                                Input(fs, .Tagesarbeitsminuten)
                                Input(fs, .RestÜberzeit)
                                Input(fs, dummy_string) 'verbrauchte Freie Std. Tage
                                Input(fs, dummy_string) 'noch verfügbare freie Tage
                                Input(fs, dummy_string) 'noch verfügbare Überstunden
                                Input(fs, dummy_string) 'Scrollen
                                Input(fs, .RestZeitkonto)

                                ' Three numbers and one string per member are read and dropped.
                                Input(fs, dummy)
                                Input(fs, dummy)
                                Input(fs, dummy)
                                Input(fs, dummy_string)
                                ' Each day holds five fields, of which the first, second and fifth
                                ' are kept as tag entries 1, 2 and 3.
                                For index52 = 1 To 31
                                    For index62 = 1 To 12
                                        Input(fs, .tag(index52, index62))
                                        Input(fs, .tag(index52, index62, 2))
                                        Input(fs, dummy_string)
                                        Input(fs, dummy_string)
                                        Input(fs, .tag(index52, index62, 3))
                                    Next
                                Next

                                For index52 = 1 To 8
                                    Input(fs, .Arbeitstage(index52))
                                Next

                                ' From version 2 on, times are stored as minute strings, converted
                                ' to Double implicitly by TimeSpan.FromMinutes. Only days 1 to 31
                                ' exist here, so the day-0 slots stay unchanged.
                                If dateiVersion >= 2 Then
                                    Input(fs, dummy_string)
                                    For index = 1 To 31
                                        For index2 = 1 To 12
                                            For index3 = 1 To 20
                                                Input(fs, dummy_string)
                                                .zeiten(index, index2, index3) = System.TimeSpan.FromMinutes(dummy_string)
                                            Next
                                        Next
                                    Next
                                    Input(fs, dummy_string) 'Monatsarbeitszeit
                                    Input(fs, .Monatsarbeitszeit)
                                    Input(fs, dummy_string)
                                    .ArbeitszeitMontag = System.TimeSpan.FromMinutes(dummy_string)
                                    Input(fs, dummy_string)
                                    .ArbeitszeitDienstag = System.TimeSpan.FromMinutes(dummy_string)
                                    Input(fs, dummy_string)
                                    .ArbeitszeitMittwoch = System.TimeSpan.FromMinutes(dummy_string)
                                    Input(fs, dummy_string)
                                    .ArbeitszeitDonnerstag = System.TimeSpan.FromMinutes(dummy_string)
                                    Input(fs, dummy_string)
                                    .ArbeitszeitFreitag = System.TimeSpan.FromMinutes(dummy_string)
                                    Input(fs, dummy_string)
                                    .ArbeitszeitSamstag = System.TimeSpan.FromMinutes(dummy_string)
                                    Input(fs, dummy_string)
                                    .ArbeitszeitSonntag = System.TimeSpan.FromMinutes(dummy_string)
                                    Input(fs, dummy_string)
                                    ' The text format has a single monthly working time, copied
                                    ' into all twelve months.
                                    .ArbeitszeitMonat(1) = System.TimeSpan.FromMinutes(dummy_string)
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
                                Else 'Arbeitzeitworte in Dezimalzahlen wie Krokiformular errechnen
                                    ' Older files carry no time slots. Slot 11 of each day is
                                    ' derived from the third tag entry read as minutes, so "480"
                                    ' gives 8 hours.
                                    For index = 1 To 12
                                        For index2 = 1 To 31
                                            dummy = Val(.tag(index2, index, 3))
                                            .zeiten(index2, index, 11) = System.TimeSpan.FromMinutes(dummy)
                                        Next
                                    Next
                                End If
                                ' Unlike the binary reader, a repeated member name here is not
                                ' renamed. The Add call is not guarded.
                                ma.Add(objMa.name, objMa)
                            End With
                        Next

                        Input(fs, dummy_string)
                        ' Holidays are read in their stored order without the filter the binary
                        ' reader applies.
                        Input(fs, feiertag_ende)
                        For index = 1 To feiertag_ende
                            Input(fs, feiertag(index).art)
                            Input(fs, feiertag(index).datum)
                            Input(fs, feiertag(index).enable)
                            Input(fs, feiertag(index).name)
                            Input(fs, feiertag(index).text)
                            Input(fs, feiertag(index).typ)
                        Next

                        Input(fs, notiz)

                        ' filename always ends in ".dpl" in this branch, so it becomes
                        ' "<name>.sfdpl". The next save therefore writes the binary format under
                        ' that name and leaves the .dpl file untouched.
                        If Right(filename, 4) = ".dpl" Then
                            filename = Left(filename, Len(filename) - 4) & ".sfdpl"
                        End If

                        FileClose(fs)

                        prg.dateiSelect = filename
                        FrmMain.StatusBarPanel1.Text = "Aktuelle Datei: " & prg.dateiSelect
                        ' A title still holding the placeholder "Reserve" is replaced by
                        ' "Zeitkonto".
                        If prg.titelZeiten = "Reserve" Then prg.titelZeiten = "Zeitkonto"
                        If ma.Count > 0 Then
                            ' Every imported member joins "Alle Mitarbeiter", the team created
                            ' before reading.
                            For Each objMa As Class_Mitglieder In ma.Values
                                teams("Alle Mitarbeiter").AddMitarbeiter(objMa.name)
                            Next
                            prg.menuesEinschalten()

                            FrmMain.TextBoxTitel.Text = prg.titel
                            FrmMain.TextBoxTitelZeiten.Text = prg.titelZeiten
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

                    If falscheBenutzergruppe Then
                        filename = ""
                        prg.dateiSelect = ""
                        file_netzfilename = ""
                        sf.MSG("Sicherheitsfehler!", "Die Datei gehört zu einer anderen Benutzergruppe! Lesen Sie in der Hilfe unter: Arbeiten im Netz!", ClassSFTool.MyMessageBox.Ok)
                        falscheBenutzergruppe = False
                    End If

                    FrmMain.StatusBar1.Refresh()
                    FrmMain.Cursor = Cursors.Default

                    FrmMain.TextBoxTitel.Text = prg.titel
                    FrmMain.StatusBar1.Refresh()

                    ' The login dialog is shown only for security level 2 in files of version 2 or
                    ' later. Otherwise user 0 is used.
                    If prg.sicherheitsStufe = 2 And dateiVersion >= 2 Then
                        Dim newform As New FrmAnmeldung
                        newform.ShowDialog()
                        If user < 0 Then
                            End
                        End If
                    Else
                        user = 0
                    End If


                    ' ComboFill runs again here even after the member branch filled it, followed
                    ' by setEinträge.
                    prg.ComboFill()
                    prg.setEinträge()

                    If nurLesen = True Then
                        FrmMain.ToolStripMenuItemSpeichern.Enabled = False
                        FrmMain.ToolStripButtonSpeichern.Enabled = False
                        FrmMain.ToolStripMenuItemSpeichernUnter.Enabled = False
                    End If
                    Exit Do

                Catch ex As Exception
                    ' Reports the failing file by name. filename is cleared only when at least the
                    ' first field was read, then file number 1 is closed.
                    sf.MSG("Fehlermeldung", "Fehler beim Laden der Datei: " & filename & vbCrLf & ex.Message, ClassSFTool.MyMessageBox.Ok)
                    If passwortInOrdnung = True Then filename = ""
                    prg.dateiSelect = ""
                    falscheBenutzergruppe = False
                    FileClose(1)
                    Exit Do
                End Try
            Loop
        End If

        ' For a file older than version 7 whose version differs from the first character of the
        ' program version, the source is kept as "<name> Version <n><ext>". A version-5
        ' "plan.sfdpl" gives "plan Version 5.sfdpl". After a .dpl import, where no .sfdpl exists
        ' yet, the .dpl is copied as "plan Version 5.dpl".
        If programmversion <> Int(Left(My.Settings.Programmversion, 1)) And programmversion < 7 Then
            Try
                Dim quelleAlt As String = filename
                If Not IO.File.Exists(quelleAlt) Then quelleAlt = Left(filename, Len(filename) - 6) & ".dpl"
                My.Computer.FileSystem.CopyFile(quelleAlt, Left(filename, Len(filename) - 6) & " Version " & programmversion & IO.Path.GetExtension(quelleAlt))
                MsgBox("Die Datei wurde auf die aktuelle Version konvertiert, die alte Datei finden Sie unter " & Left(filename, Len(filename) - 6) & " Version " & programmversion & IO.Path.GetExtension(quelleAlt))
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
        ' Runs after either reader, including after a failed load. The early returns for a foreign
        ' or too-new file, and the End calls, skip it.
        ClassAnzeige.InitAnzeige()

    End Sub
    ''' <summary>
    ''' Copies oldfilename into backupdir under a dated name. Any copy error is swallowed, so the
    ''' calling save continues.
    ''' </summary>
    Sub backup(ByVal oldfilename As String, backupdir As String)
        'siehe Frmwahl Backup Sub backup(Byval oldfilename as string)
        Dim target As String
        Dim date_today As Date
        date_today = Today
        ' The name is the source name without extension, a dash and today's date as
        ' year-month-day, plus ".sfdpl". Each day thus gets one backup name per file.
        target = System.IO.Path.GetFileNameWithoutExtension(oldfilename) & String.Format("{0:-yyyy-MM-dd}", date_today) & ".sfdpl"
        Dim filename As String = System.IO.Path.Combine(backupdir, target)
        ' When netzfähig is True, an existing backup for today is kept and only the first save of
        ' the day is copied. Otherwise every save replaces today's copy.
        If System.IO.File.Exists(filename) = False Or netzfähig = False Then
            Try
                System.IO.File.Copy(oldfilename, filename, True)
            Catch ex As Exception
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Reads an earlier file in the binary layout and takes only year, start month and member
    ''' records from it. For each member whose name also exists in the current roster, the
    ''' statistics over the old year set four balances on the current member.
    ''' </summary>
    Sub daten_vomVorjahrübernehmen(filename As String)
        ' The current year and start month are saved here because statistics for the old file need
        ' that file's values. They are restored at the end.
        Dim ausgangsjahr As Integer = prg.jahr
        Dim ausgangsmonatStart As Integer = prg.monatStart
        Dim dateiSicherheitsNummer As Integer = file_sicherheitsnummer
        Dim dummy_string As String
        Dim dummy_single As Single
        Dim dummy_bolean As Boolean
        Dim jahrVorjahr As Integer
        Dim monatStartVorjahr As Integer
        Dim fs1 As IO.FileStream = Nothing
        Try
            ' The file is opened with FileShare.None, so it cannot be one that another process, or
            ' this program, still holds open.
            fs1 = New IO.FileStream(filename, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.None)

            Dim gbtr As IO.BinaryReader = New IO.BinaryReader(fs1)

            dummy_string = gbtr.ReadString
            If dummy_string <> My.Settings.Programmname Then
                MessageBox.Show("Falsche Programmdatei. Diese kann von diesem Programm nicht gelesen werden!")
                fs1.Close()
                Exit Sub
            End If

            dummy_string = gbtr.ReadString
            Dim programmversion As Integer = Val(dummy_string)
            If programmversion > My.Settings.Programmversion Then
                MessageBox.Show("Die Dateiversion ist zu neu. Diese kann von diesem Programm nicht gelesen werden!")
                fs1.Close()
                Exit Sub
            End If


            ' The creation date, load counter and the five layout Singles are read only to advance
            ' through the header. None of them change the current state.
            Dim dateiErstelldatum As Date = New Date(gbtr.ReadInt64)
            dummy_single = gbtr.ReadInt32 + 1

            dummy_single = gbtr.ReadSingle
            dummy_single = gbtr.ReadSingle
            dummy_single = gbtr.ReadSingle
            dummy_single = gbtr.ReadSingle
            dummy_single = gbtr.ReadSingle

            dummy_string = gbtr.ReadString
            dummy_single = gbtr.ReadInt32
            ' Only the old file's start month and year are kept from the header. They are applied
            ' just before each statistics run.
            monatStartVorjahr = gbtr.ReadInt32
            dummy_single = gbtr.ReadInt32
            dummy_single = gbtr.ReadInt32
            dummy_single = gbtr.ReadInt32
            jahrVorjahr = gbtr.ReadInt32
            dummy_string = gbtr.ReadString
            dummy_bolean = gbtr.ReadBoolean

            dummy_string = gbtr.ReadString 'Passwort
            dummy_string = gbtr.ReadString 'Rechnernummer
            dummy_string = gbtr.ReadString
            dummy_single = gbtr.ReadInt32

            dummy_string = gbtr.ReadString
            dummy_single = gbtr.ReadInt32
            dummy_single = gbtr.ReadInt32
            dummy_single = gbtr.ReadInt32

            ' From version 5 on, eleven strings follow: legend, footer and the nine reserved
            ' strings. Then come the ten Singles, ten Int32 and ten Booleans, which daten_laden
            ' reads as two flags plus eight reserved ones.
            If programmversion >= 5 Then
                dummy_string = gbtr.ReadString
                dummy_string = gbtr.ReadString
                dummy_string = gbtr.ReadString
                dummy_string = gbtr.ReadString
                dummy_string = gbtr.ReadString
                dummy_string = gbtr.ReadString
                dummy_string = gbtr.ReadString
                dummy_string = gbtr.ReadString
                dummy_string = gbtr.ReadString
                dummy_string = gbtr.ReadString
                dummy_string = gbtr.ReadString

                dummy_single = gbtr.ReadSingle
                dummy_single = gbtr.ReadSingle
                dummy_single = gbtr.ReadSingle
                dummy_single = gbtr.ReadSingle
                dummy_single = gbtr.ReadSingle
                dummy_single = gbtr.ReadSingle
                dummy_single = gbtr.ReadSingle
                dummy_single = gbtr.ReadSingle
                dummy_single = gbtr.ReadSingle
                dummy_single = gbtr.ReadSingle

                dummy_single = gbtr.ReadInt32
                dummy_single = gbtr.ReadInt32
                dummy_single = gbtr.ReadInt32
                dummy_single = gbtr.ReadInt32
                dummy_single = gbtr.ReadInt32
                dummy_single = gbtr.ReadInt32
                dummy_single = gbtr.ReadInt32
                dummy_single = gbtr.ReadInt32
                dummy_single = gbtr.ReadInt32
                dummy_single = gbtr.ReadInt32

                dummy_bolean = gbtr.ReadBoolean
                dummy_bolean = gbtr.ReadBoolean

                dummy_bolean = gbtr.ReadBoolean
                dummy_bolean = gbtr.ReadBoolean
                dummy_bolean = gbtr.ReadBoolean
                dummy_bolean = gbtr.ReadBoolean
                dummy_bolean = gbtr.ReadBoolean
                dummy_bolean = gbtr.ReadBoolean
                dummy_bolean = gbtr.ReadBoolean
                dummy_bolean = gbtr.ReadBoolean
            End If


            ' User rows are skipped the same way they are written, as name, password and 51 rights
            ' values until the "-1" marker.
            dummy_single = 0
            Do
                dummy_string = gbtr.ReadString
                If dummy_string = "-1" Then Exit Do
                dummy_string = gbtr.ReadString
                For index = 0 To 50
                    dummy_single = gbtr.ReadUInt32
                Next
                dummy_single += 1
            Loop

            ' Version 7 added the sixth point table, so older files hold five.
            Dim anzahlPunkteTabellen As Integer = 6
            If programmversion < 7 Then anzahlPunkteTabellen = 5
            For index = 1 To anzahlPunkteTabellen
                For index2 = 1 To 31
                    For index3 = 1 To 12
                        dummy_string = gbtr.ReadString
                    Next
                Next
            Next

            For index = 1 To 50 'Alle Schichten
                For index2 = 1 To 10
                    dummy_string = gbtr.ReadInt32
                Next
            Next

            For index = 1 To 100
                dummy_string = gbtr.ReadString
                dummy_single = gbtr.ReadInt32
                For index2 = 1 To 100
                    dummy_string = gbtr.ReadString
                Next
            Next

            ' The team count is read into dummy_single. The loop bound is evaluated once when the
            ' For starts, so reusing dummy_single inside the loop does not change the number of
            ' iterations.
            dummy_single = gbtr.ReadInt32
            For index As Integer = 1 To dummy_single
                dummy_single = gbtr.ReadInt32 'Teamnummer
                dummy_string = gbtr.ReadString 'teamname
                Dim dummy_single2 As Integer = gbtr.ReadInt32
                For index2 = 1 To dummy_single2
                    dummy_string = gbtr.ReadString
                Next
            Next
            ' Counts the members whose balances were taken over. It is reported to the user at the
            ' end.
            Dim Zaehler As Integer
            dummy_single = gbtr.ReadInt32
            ' Each member record is read fully into a temporary object so the statistics can run
            ' on the old year's data. MonatAktiv is filled only for files of version 7 or later.
            For indexMa As Integer = 1 To dummy_single 'Anzahl der Mitarbeiter
                Dim objMa As New Class_Mitglieder
                With objMa
                    .punktebewertung = gbtr.ReadSingle
                    .kalender = gbtr.ReadSingle
                    .name = gbtr.ReadString
                    .NameKurz = gbtr.ReadString
                    .punkte = gbtr.ReadSingle
                    .schicht = gbtr.ReadSingle
                    .urlaubstage = gbtr.ReadSingle
                    .resturlaub = gbtr.ReadSingle
                    .Stunden = gbtr.ReadSingle
                    .Bemerkung = gbtr.ReadString
                    .Geburtstag = New Date(gbtr.ReadInt64)
                    .Tagesarbeitsminuten = gbtr.ReadSingle
                    .RestÜberzeit = gbtr.ReadSingle
                    .RestZeitkonto = gbtr.ReadSingle
                    If programmversion >= 8 Then
                        .Mail = gbtr.ReadString
                    End If
                    For index2 = 1 To 31
                        For index3 = 1 To 12
                            .tag(index2, index3) = gbtr.ReadString
                            .tag(index2, index3, 2) = gbtr.ReadString
                            .tag(index2, index3, 3) = gbtr.ReadString

                        Next
                    Next
                    For index = 1 To 8
                        .Arbeitstage(index) = gbtr.ReadBoolean
                    Next

                    For index = 0 To 31
                        For index2 = 1 To 12
                            For index3 = 1 To 20
                                .zeiten(index, index2, index3) = New System.TimeSpan(0, CInt(gbtr.ReadDouble), 0)

                            Next
                        Next
                    Next

                    .Monatsarbeitszeit = gbtr.ReadBoolean
                    .ArbeitszeitMontag = New System.TimeSpan(0, CInt(gbtr.ReadDouble), 0)
                    .ArbeitszeitDienstag = New System.TimeSpan(0, CInt(gbtr.ReadDouble), 0)
                    .ArbeitszeitMittwoch = New System.TimeSpan(0, CInt(gbtr.ReadDouble), 0)
                    .ArbeitszeitDonnerstag = New System.TimeSpan(0, CInt(gbtr.ReadDouble), 0)
                    .ArbeitszeitFreitag = New System.TimeSpan(0, CInt(gbtr.ReadDouble), 0)
                    .ArbeitszeitSamstag = New System.TimeSpan(0, CInt(gbtr.ReadDouble), 0)
                    .ArbeitszeitSonntag = New System.TimeSpan(0, CInt(gbtr.ReadDouble), 0)
                    For index = 1 To 12
                        .ArbeitszeitMonat(index) = New System.TimeSpan(0, CInt(gbtr.ReadDouble), 0)
                    Next
                    If programmversion >= 7 Then
                        For index = 1 To 12
                            .MonatAktiv(index) = gbtr.ReadBoolean
                        Next
                    End If
                End With
                ' Members are matched by exact name. Old members without a match are read and
                ' dropped, and only the first match is updated.
                For Each objMa2 As Class_Mitglieder In ma.Values
                    If objMa2.name = objMa.name Then
                        ' berechneStatistik runs with the old file's year and start month so the
                        ' figures cover that year. The original values are put back after the
                        ' loop.
                        prg.jahr = jahrVorjahr
                        prg.monatStart = monatStartVorjahr
                        mitglied(0).berechneStatistik(objMa)
                        ' Four figures are taken from Class_Mitglieder.statistik right after the
                        ' call: remaining leave, time account, overtime and points. These become
                        ' the starting balances of the current member.
                        objMa2.resturlaub = Class_Mitglieder.statistik(0, 0)
                        objMa2.RestZeitkonto = Class_Mitglieder.statistik(13, 27)
                        objMa2.RestÜberzeit = Class_Mitglieder.statistik(13, 28)
                        objMa2.punkte = Class_Mitglieder.statistik(13, 29)
                        Zaehler += 1
                        Exit For
                    End If
                Next
            Next

            gbtr.Close()
            MessageBox.Show("Es wurden die Daten von " & Zaehler & " Mitarbeitern übernommen.")
        Catch ex As Exception
            If fs1 IsNot Nothing Then fs1.Close()
            sf.MSG("Fehler beim Importieren der Daten!", ex.Message, ClassSFTool.MyMessageBox.Ok)
        End Try

        ' Reached on success and after a caught error alike, so the current year and start month
        ' are always restored. The early returns above leave before these lines, but at that point
        ' neither value has been changed yet.
        prg.jahr = ausgangsjahr
        prg.monatStart = ausgangsmonatStart
    End Sub


End Module
