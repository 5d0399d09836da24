''' <summary>
''' Persists registration data and a start counter as a binary config.ini under the common
''' application data folder, in a subfolder named from the program name and the first character of
''' its version. save writes the fields in a fixed order with a BinaryWriter, and load reads them
''' back in that same order, so the two must change together. load also counts each call as one
''' start and marks the trial as over once the count passes 50.
''' </summary>
Public Class ClassSettings
    ''' <summary>
    ''' A version setting of "3.2" gives a folder name ending in " 3", so every 3.x version shares
    ''' this file.
    ''' </summary>
    Public settingFile As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Beispielsoft\" & My.Settings.Programmname & " " & Left(My.Settings.Programmversion, 1) & "\config.ini"
    Public Rechnungsnummer As String = ""
    Public Key As String = ""
    Public Code As String = ""
    Public Starts As Integer = 0
    Public RechnerID As String

    Public Sub save()
        Dim d As Single = 0.0F
        Try
            If (System.IO.Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Beispielsoft") = False) Then
                System.IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Beispielsoft")
            End If
            If (System.IO.Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Beispielsoft\" & My.Settings.Programmname & " " & Left(My.Settings.Programmversion, 1)) = False) Then
                System.IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Beispielsoft\" & My.Settings.Programmname & " " & Left(My.Settings.Programmversion, 1))
            End If
            Dim s1 As New System.IO.FileStream(settingFile, System.IO.FileMode.OpenOrCreate, System.IO.FileAccess.Write)
            Dim s2 As IO.BinaryWriter
            s2 = New IO.BinaryWriter(s1)
            s2.Write(Rechnungsnummer)
            s2.Write(Key)
            s2.Write(Code)
            s2.Write(Starts)
            s2.Write(RechnerID)
            ' Five empty strings and five zero Singles pad the record after RechnerID. load stops
            ' reading at RechnerID, so these are not read back.
            s2.Write("")
            s2.Write("")
            s2.Write("")
            s2.Write("")
            s2.Write("")
            s2.Write(d)
            s2.Write(d)
            s2.Write(d)
            s2.Write(d)
            s2.Write(d)
            s1.Close()
        Catch e As Exception
            MessageBox.Show(e.Message + " -Probleme beim Speichern der Einstellungen - Starten Sie das Programm mit Administratorrechten!")
        End Try
    End Sub

    Public Sub load()
        Try
            If (System.IO.File.Exists(settingFile)) Then
                Dim s1 As New System.IO.FileStream(settingFile, IO.FileMode.Open, IO.FileAccess.Read)
                Dim s2 As IO.BinaryReader
                s2 = New IO.BinaryReader(s1)
                Rechnungsnummer = s2.ReadString
                Key = s2.ReadString
                Code = s2.ReadString
                ' Each load adds one to the stored count in memory. The higher count is kept only
                ' when save runs afterwards.
                Starts = s2.ReadInt32 + 1
                Try
                    ' This read has its own Try, so a file that ends right after the count still
                    ' yields the first four values.
                    RechnerID = s2.ReadString
                Catch ex As Exception
                End Try
                s1.Close()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Try
                ' An unreadable file is deleted, so the next save starts it afresh. Fields already
                ' read before the failure keep their new values.
                IO.File.Delete(settingFile)
            Catch
            End Try
        End Try
        ' This check also runs when no file exists. For example, a stored count of 50 becomes 51
        ' above and sets sf.trialVorbei here.
        If Starts > 50 Then
            sf.trialVorbei = True
        End If
    End Sub

End Class
