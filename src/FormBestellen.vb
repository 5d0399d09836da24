''' <summary>
''' Handles ordering and unlocking of the program. The unlock handler splits the pasted or typed
''' code into invoice number, key and check part, then tests length, version and a check digit
''' before handing the parts to sf.Lizenz. On success it stores them through setting.save, switches
''' sf.vollversion on, retitles FrmMain and calls prg.freischalten. The key-press and text-changed
''' handlers restrict and normalise input and move focus between the text boxes. The other buttons
''' open the order page, paste from the clipboard or play a tutorial video found locally or
''' downloaded.
''' </summary>
Public Class FormBestellen
    Private pause As Single = 2

    Private Sub ButtonOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOk.Click
        Me.Close()
    End Sub

    Private Sub ButtonFreischalten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFreischalten.Click
        Dim Rechnungsnummer As String
        Dim Key As String
        Dim FreischalteVersion As String
        Dim Code As String
        Dim myInt As Integer

        ' Input layout: characters 1–7 are the invoice number, 8–17 the key (its first two being
        ' the major version), 18–19 the check part, and the last character a check digit over
        ' everything before it.
        If TextBox2.Text <> "" Then
            TextBox2.Text = Trim(TextBox2.Text)
            Rechnungsnummer = Microsoft.VisualBasic.Left(TextBox2.Text, 7)
            Key = Mid(TextBox2.Text, 8, 10)
            FreischalteVersion = Mid(Key, 1, 2)
            Code = Microsoft.VisualBasic.Left(TextBox2.Text, Len(TextBox2.Text) - 1)
            Dim Pruefcode As String = Mid(Code, 18, 2)

            Try
                ' Asc on the remaining substring returns only its first character's code, so this
                ' sums the codes of every character of Code. For example, Code "AB" gives 65 + 66
                ' = 131, so the expected check digit is "1".
                For i As Integer = 1 To Len(Code)
                    myInt += Asc(Mid(Code, i))
                Next i
                If Len(Code) < 16 Then

                    MessageBox.Show("Die Eingabe ist zu kurz!", "Hinweis")
                    Exit Try
                End If
                ' CInt throws on a non-numeric version pair, which the outer Catch reports. Only
                ' the integer part of the installed version is compared, e.g. "12.3" against the
                ' code's "12".
                If CInt(FreischalteVersion) <> Int(Val(My.Settings.Programmversion)) Then ' Falsche Version

                    prg.GetUpdate()
                    ' The download is offered only when the available version exceeds the
                    ' installed one by more than 0.6. The mismatch hint below is shown either way.
                    If Val(prg.VersionUpgrade) > Val(My.Settings.Programmversion) + 0.6 Then
                        If MessageBox.Show("Sie haben eine veraltete Version des Programms installiert. Sie müssen die aktuelle Version installieren, um es freischalten zu können. Wollen Sie die aktuelle Version von unserer Homepage laden?", "Wichtig", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                            Try
                                System.Diagnostics.Process.Start(prg.VersionUpgradeLink)
                            Catch
                            End Try
                        End If
                    End If
                    MessageBox.Show("Installieren Sie das richtige Programm in der richtigen Version .Zu diesem Freischaltecode müssen Sie die Version " & FreischalteVersion & " starten, oder Sie haben das falsche Programm benutzt.", "Hinweis")
                    Exit Try
                ElseIf Len(Code) < 17 Then
                    MessageBox.Show("Die Eingabe ist zu kurz!", "Hinweis")
                    Exit Try
                ElseIf Microsoft.VisualBasic.Right(myInt.ToString(), 1) <> Microsoft.VisualBasic.Right(TextBox2.Text, 1) Then
                    MessageBox.Show("Sie haben sich vertippt, ein Zeichen passt nicht überein. Überprüfen Sie Zeichen des Freischaltecodes und probieren Sie es bitte noch einmal.", "Hinweis")
                    Exit Try
                End If


                ' Only the last eight key characters (input positions 10–17) are passed on, since
                ' the first two were the version.
                Key = Microsoft.VisualBasic.Right(Key, 8)
                If sf.Lizenz(Rechnungsnummer, Key, Pruefcode) Then
                    setting.Rechnungsnummer = Rechnungsnummer
                    setting.Key = Key
                    setting.Code = Pruefcode
                    setting.save()
                    sf.vollversion = True
                    FrmMain.Text = My.Settings.Programmname & "  Version " & My.Settings.Programmversion
                    prg.freischalten()
                    MessageBox.Show("Die Freischaltung war erfolgreich!", "Hinweis")
                Else
                    MessageBox.Show("Die Eingaben sind fehlerhaft! Bitte kontrollieren Sie die Eingabe! Verwechseln Sie die Null nicht mit dem O!", "Hinweis")
                End If

            Catch ex As Exception
                MessageBox.Show(ex.Message)

            End Try


            If sf.vollversion Then
                Me.Close()
            Else
                ' The loop bound is read once at the start, so each failed attempt raises pause by
                ' 0.5 for every whole step of its value at that moment.
                For i As Integer = 1 To pause
                    pause += 0.5
                Next
            End If
        End If

    End Sub

    Private Sub ButtonBestellen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBestellen.Click
        Try
            ' Errors from starting the browser are ignored, and the form closes either way.
            System.Diagnostics.Process.Start("http://www.shop.example/steuerung.aspx?seite=bestellen&programm=" & My.Settings.Programmname & "&version=" & My.Settings.Programmversion)
        Catch
        End Try
        Me.Close()
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Allows only digits and control keys such as Backspace, so the invoice field takes no
        ' letters.
        If Char.IsNumber(e.KeyChar) Or Char.IsControl(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' After the seventh digit, focus jumps to the code field.
        If Len(TextBox1.Text) = 7 Then TextBox2.Focus()
    End Sub

    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        ' Letters, digits and control keys are accepted. Lowercase is uppercased in
        ' TextBox2_TextChanged.
        If Char.IsNumber(e.KeyChar) Or Char.IsLetter(e.KeyChar) Or Char.IsControl(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

        For i As Integer = 1 To Len(TextBox2.Text)
            If Char.IsLower(CChar(Mid(TextBox2.Text, i, 1))) Then
                ' Assigning through Mid writes the whole Text back, which raises this event again.
                ' The repeat ends once no lowercase letter remains.
                Mid(TextBox2.Text, i, 1) = UCase(Mid(TextBox2.Text, i, 1))
            End If
        Next i
        ' Rewriting Text moves the caret, so it is put back at the end to keep typing in order.
        TextBox2.SelectionStart = Len(TextBox2.Text)
        If Len(TextBox2.Text) = 18 Then TextBox3.Focus()
    End Sub

    Private Sub FormBestellen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim Version As String = My.Settings.Programmversion

        ' Reduces the version to its major part: "9.4" becomes "9" and "12.1" becomes "12". This
        ' assumes at most two digits before the dot.
        If Mid(Version, 2, 1) = "." Then
            Version = Microsoft.VisualBasic.Left(Version, 1)
        Else
            Version = Microsoft.VisualBasic.Left(Version, 2)
        End If

        Label1.Text = "Die Freischaltung des Programms kostet " & My.Settings.Preis & " Euro / PC"
        Me.Text = "Bestellen und Freischalten von " & My.Settings.Programmname & "  Version " & Version
        LabelFreischaltecode.Text = "Freischaltecode für Version " & Version

    End Sub

    Private Sub ButtonEinfügen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEinfügen.Click
        Try
            ' An empty clipboard only shows the hint. The field is still overwritten with the
            ' empty text.
            If Windows.Forms.Clipboard.GetText = "" Then
                MessageBox.Show("Kopieren Sie den Code von der Mail mit der Freischaltung")
            End If
            TextBox2.Text = Windows.Forms.Clipboard.GetText
        Catch ex As Exception

        End Try

    End Sub

    Private Sub ButtonVideo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVideo.Click
        ' Looks for the video in the program folder first, then in the user's documents folder,
        ' and offers the download only if neither has it.
        If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\DravaVik.wmv") Then
            Try
                System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\DravaVik.wmv")
            Catch
            End Try
        ElseIf System.IO.File.Exists(System.Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\DravaVik.wmv") Then

            Try
                System.Diagnostics.Process.Start(System.Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\DravaVik.wmv")
            Catch
            End Try

        Else
            If MessageBox.Show("Das Video muss erst vom Internet geladen werden. Das kann mehrere Minuten dauern. Wollen Sie dies?", "Lernvideo laden", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                Try
                    System.Diagnostics.Process.Start("http://www.shop.example/download/Cast/DravaVik.wmv")
                Catch
                End Try
            End If
        End If

    End Sub


End Class
