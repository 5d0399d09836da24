' Composes and sends an email from a dialog, either through Outlook driven by late-bound COM calls
' or directly over SMTP with server, port and credentials taken from My.Settings. On load the form
' restores the transport and attachment choice from settings, and shows the settings panel first
' only when neither an SMTP user nor Outlook is configured. Choosing an entry in ComboBoxAuswahl
' fills the recipient box from malist. The send button splits that semicolon-separated list,
' optionally attaches a PDF from the temp directory, sends, and closes the dialog only on success.
' Menu items insert #-placeholder tokens into the subject or body at the caret.
Imports System.Net.Mail
Imports System.IO
Public Class FormMail
    Dim seite As Short = 0
    ''' <summary>
    ''' Read only in FormMail_Load, so a caller must set it before the form is shown; True makes the
    ''' load select index 1, which fills the recipients with every member address.
    ''' </summary>
    Public IsMahnung As Boolean

    Private Sub FormMail_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PanelEinstellungen.Left = 0
        CheckBoxAnhang.Checked = My.Settings.MailAnhang


        ' Checking a radio button raises its CheckedChanged handler, which writes the same value
        ' back to My.Settings.MailIstOutlook, so loading leaves the stored choice unchanged.
        If My.Settings.MailIstOutlook = True Then
            RadioButton2.Checked = True
        Else
            RadioButton1.Checked = True
        End If

        ' An empty MailBenutzer with SMTP selected counts as not configured, so the settings panel
        ' is shown in place of the mail panel.
        If My.Settings.MailBenutzer <> "" Or My.Settings.MailIstOutlook Then
            PanelEinstellungen.Visible = False
            Panel1.Visible = True
        Else
            PanelEinstellungen.Visible = True
            Panel1.Visible = False
        End If

        ' Each assignment that changes the index raises ComboBoxAuswahl_SelectedIndexChanged_1,
        ' which looks up teamSel and calls createMalist before filling recipients; index 0 leaves
        ' the recipient box as it is.
        If IsMahnung = False Then
            ComboBoxAuswahl.SelectedIndex = 0
        Else
            ComboBoxAuswahl.SelectedIndex = 0
            ComboBoxAuswahl.SelectedIndex = 1
        End If

    End Sub


    ''' <summary>
    ''' Subject and body reach the settings only when their boxes lose focus, not on each keystroke.
    ''' </summary>
    Private Sub TextBoxBetreff_LostFocus(sender As Object, e As EventArgs) Handles TextBoxBetreff.LostFocus
        My.Settings.MailBetreff = TextBoxBetreff.Text
    End Sub
    Private Sub TextBoxText_LostFocus(sender As Object, e As EventArgs) Handles TextBoxText.LostFocus
        My.Settings.MailText = TextBoxText.Text
    End Sub

    ''' <summary>
    ''' These two handlers keep exactly one of PanelEinstellungen and Panel1 visible at a time.
    ''' </summary>
    Private Sub ButtonEinstellungOK_Click(sender As Object, e As EventArgs) Handles ButtonEinstellungOK.Click
        PanelEinstellungen.Visible = False
        Panel1.Visible = True
    End Sub

    Private Sub ButtonEinstellungen_Click(sender As Object, e As EventArgs) Handles ButtonEinstellungen.Click
        PanelEinstellungen.Visible = True
        Panel1.Visible = False
    End Sub

    Private Sub ButtonSenden_Click_1(sender As Object, e As EventArgs) Handles ButtonSenden.Click

        ' The wait cursor is reset on both exits: in the Catch before returning, and after the Try
        ' before closing.
        Cursor = Cursors.WaitCursor
        Try

            Dim mail As New MailMessage
            Dim Pfad As String = ""
            If CheckBoxAnhang.Checked Then

                Try
                    ' The PDF must already exist at Temp\DravaVik.pdf; this handler only looks for
                    ' it. Pfad is set before the array grows, so if reading prg.tempDateien.Length
                    ' throws, the inner Catch reports it and the file is still attached.
                    If File.Exists(My.Computer.FileSystem.SpecialDirectories.Temp & "\" & "DravaVik.pdf") Then
                        Pfad = My.Computer.FileSystem.SpecialDirectories.Temp & "\" & "DravaVik.pdf"
                        ' The new upper bound equals the old length, so the array grows by one:
                        ' with 3 entries it gets indices 0 to 3 and the path goes into index 3.
                        ReDim Preserve prg.tempDateien(prg.tempDateien.Length)
                        prg.tempDateien(prg.tempDateien.Length - 1) = Pfad
                    Else
                        ' Sending goes on without an attachment, because Pfad stays empty.
                        MsgBox("Der Anhang konnte nicht erstellt werden")
                    End If
                Catch ex As Exception
                    MsgBox("Fehler beim Erstellen des Anhangs: " & ex.Message)
                End Try
            End If

            ' Every Outlook call is late bound; if Outlook is not registered, CreateObject throws
            ' and the outer Catch shows the error with the dialog still open.
            If My.Settings.MailIstOutlook Then

                ' Outlook starten
                Dim oApp = CreateObject("Outlook.Application")

                'Aktuelle Outlook Mappe einbeziehen/öffnen
                Dim oMAPI As Object

                'Neue E-Mail erstellen
                Dim oMsg = oApp.CreateItem(0)

                ' Persönliches Postfach von {Vorname Nachname} auflösen
                oMsg.Recipients.ResolveAll
                oMsg.SentOnBehalfOfName = TextBoxAbsender.Text.Trim

                Dim stmp As String = TextBoxEmpfänger.Text.Trim
                ' The semicolon test uses the untrimmed text and the split uses trimmed stmp.
                ' Entries are not trimmed one by one, so "a@x; b@y" yields "a@x" and " b@y".
                If InStr(TextBoxEmpfänger.Text, ";") = 0 Then
                    oMsg.Recipients.Add(TextBoxEmpfänger.Text.Trim)
                Else
                    Dim i As Integer = 0
                    Do
                        i = i + 1
                        ' The counter reaches 1000 before the 1000th entry is handled, so at most
                        ' 999 recipients are added and any further ones are dropped.
                        If i = 1000 Then Exit Do
                        Dim s As String = ""
                        If InStr(stmp, ";") = 0 Then
                            s = stmp
                            If s <> "" Then oMsg.Recipients.Add(s)
                            Exit Do
                        Else
                            ' Worked case: "a@x;b@y;" has its semicolon at 4, so s is "a@x" and
                            ' stmp becomes the right 8-4 = 4 chars "b@y;". The next pass gives
                            ' "b@y" and "", and the last pass finds no semicolon, skips the empty
                            ' entry and exits.
                            s = Strings.Left(stmp, InStr(stmp, ";") - 1)
                            If s <> "" Then oMsg.Recipients.Add(s)
                            stmp = Strings.Right(stmp, Len(stmp) - InStr(stmp, ";"))
                        End If
                    Loop
                End If
                oMsg.Subject = TextBoxBetreff.Text

                ' The box content is used as the HTML body, so tags typed there are rendered by
                ' the mail client.
                oMsg.HTMLBody = TextBoxText.Text

                'Lesebestätigung verneinen
                oMsg.ReadReceiptRequested = False

                If Pfad <> "" Then
                    Dim akttime As TimeSpan = Now.TimeOfDay
                    ' The file is checked again right before attaching, since it may have been
                    ' removed after the first check.
                    If System.IO.File.Exists(Pfad) Then
                        oMsg.Attachments.Add(Pfad)
                    End If
                End If

                ' Mail Senden und Zurücksetzen
                oMsg.Send
                oMsg = Nothing

                'Einstellungen den EMail Account erstellen und eine Mail senden.

                'Outlook starten
                oApp = CreateObject("Outlook.Application")

                ' Aktives Konto abrufen/prüfen
                oMAPI = oApp.GetNameSpace("MAPI")

                'Neue Mail erstellen
                With oApp.createitem(0)
                End With

                ' Outlook Standard öffnen - Alternative {0 = E-Mail öffnen}
                oMAPI.GetDefaultFolder(6)

            Else
                Dim mailnw As Net.NetworkCredential
                With mail
                    ' MailAddress throws on an empty or malformed sender, which ends in the outer
                    ' Catch with the dialog still open.
                    .From = New MailAddress(TextBoxAbsender.Text.Trim)

                    Dim stmp As String = TextBoxEmpfänger.Text.Trim
                    If InStr(TextBoxEmpfänger.Text, ";") = 0 Then
                        ' An empty recipient box takes this path, so sending with no recipient
                        ' fails in the outer Catch.
                        .To.Add(New MailAddress(TextBoxEmpfänger.Text.Trim))
                    Else
                        Dim i As Integer = 0
                        Do
                            i = i + 1
                            If i = 1000 Then Exit Do
                            Dim s As String = ""
                            ' A trailing ";" leaves an empty last entry. Empty entries are skipped,
                            ' because New MailAddress("") throws.
                            If InStr(stmp, ";") = 0 Then
                                s = stmp
                                If s <> "" Then .To.Add(New MailAddress(s))
                                Exit Do
                            Else
                                s = Strings.Left(stmp, InStr(stmp, ";") - 1)
                                If s <> "" Then .To.Add(New MailAddress(s))
                                stmp = Strings.Right(stmp, Len(stmp) - InStr(stmp, ";"))
                            End If
                        Loop

                    End If
                    'Subject prüfen
                    Dim h As String = TextBoxBetreff.Text
                    .Subject = h
                    ' Matches the Outlook branch, where the same text goes into HTMLBody.
                    .IsBodyHtml = True
                    .Body = TextBoxText.Text
                    .Priority = MailPriority.Normal

                    If Pfad <> "" Then
                        ' The second argument is the media type; the attachment's file name is
                        ' taken from Pfad.
                        Dim data As New Attachment(Pfad, "application/pdf")
                        .Attachments.Add(data)
                    End If

                End With

                mailnw = New Net.NetworkCredential
                Dim smtpClient As New SmtpClient

                ' Benutzerkonto
                mailnw.UserName = My.Settings.MailBenutzer
                mailnw.Password = My.Settings.P
                ' Setting UseDefaultCredentials resets Credentials, so it has to come before the
                ' assignment of mailnw; swapping the two lines would send without the configured
                ' login.
                smtpClient.UseDefaultCredentials = False
                smtpClient.Credentials = mailnw

                'SmtpServer
                smtpClient.Host = My.Settings.MailServer
                ' Val reads the leading number, so "587" gives 587 and "25abc" gives 25. An empty
                ' or non-numeric setting gives 0, which the Port setter rejects with an exception
                ' that the outer Catch reports.
                smtpClient.Port = CInt(Val(My.Settings.MailPort))
                ' With SmtpClient, EnableSsl means upgrading the connection with STARTTLS after
                ' connecting, so the configured port must accept that; ports that expect TLS from
                ' the first byte do not work this way.
                smtpClient.EnableSsl = True
                smtpClient.DeliveryMethod = SmtpDeliveryMethod.Network

                ' SELECT IM FEHLERFALL: 'The server response was: 5.7.1 Client does not have permissions to send as this sender'
                ' Anbieter - Postfachkonfiguration - Sendeberechtigung
                ' Telekom Globalkonto - Einstellungen - Zulassen, E-Mails mit anderer Absenderadresse zu senden
                ' 1und1 - Dienste - E-Mail - email Adressen - Sendeberechtigung ____@1und1.de erteilen für die Domain email.de

                Try
                    ' Send is synchronous, so the form is blocked under the wait cursor until the
                    ' server answers or the call fails.
                    smtpClient.Send(mail)
                Finally
                    ' Under Mono, MailMessage.Dispose leaves the attachment files open.
                    mail.Attachments.Dispose()
                    mail.Dispose()
                End Try

            End If
        Catch ex As Exception
            ' Return skips the Close below, so the user can correct the input and send again.
            Cursor = Cursors.Default
            MessageBox.Show("Fehler beim Senden: " & ex.Message)
            Return

        End Try

        Cursor = Cursors.Default

        ' This runs only after a successful send; after an error the dialog stays open.
        Me.Close()

    End Sub


    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        ' Unchecking also raises this event but writes nothing; only the newly checked button sets
        ' the setting.
        If RadioButton1.Checked Then My.Settings.MailIstOutlook = False
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked Then My.Settings.MailIstOutlook = True
    End Sub


    Private Sub ComboBoxAuswahl_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles ComboBoxAuswahl.SelectedIndexChanged
        ' Runs on every index change, including those set in FormMail_Load, and depends on
        ' FrmDruck.ComboBox1 having a selected item that serves as a key into teams.
        teamSel = teams.Item(FrmDruck.ComboBox1.SelectedItem)
        Class_Mitglieder.createMalist()
        ' Index 1 replaces the box content with all non-empty addresses joined by ";": members
        ' with mails "a@x", "" and "b@y" give "a@x;b@y".
        If ComboBoxAuswahl.SelectedIndex = 1 Then
            TextBoxEmpfänger.Text = ""
            For Each mali As Class_Mitglieder In malist
                If mali.Mail <> "" Then

                    If TextBoxEmpfänger.Text <> "" Then
                        TextBoxEmpfänger.Text += ";"
                    End If
                    TextBoxEmpfänger.Text += mali.Mail
                End If
            Next

        ElseIf ComboBoxAuswahl.SelectedIndex > 1 Then
            For Each mali As Class_Mitglieder In malist
                If mali.name = ComboBoxAuswahl.SelectedItem Then
                    If TextBoxEmpfänger.Text <> "" Then
                        TextBoxEmpfänger.Text += ";"
                    End If
                    TextBoxEmpfänger.Text += mali.Mail
                End If
            Next
        End If
    End Sub

    Private Sub ButtonAbbruch_Click_1(sender As Object, e As EventArgs) Handles ButtonAbbruch.Click
        Me.Close()
    End Sub

    Private Sub TextBoxText_TextChanged(sender As Object, e As EventArgs) Handles TextBoxText.TextChanged

    End Sub

    Private Sub TextBoxBetreff_TextChanged(sender As Object, e As EventArgs) Handles TextBoxBetreff.TextChanged

    End Sub

    Private Sub CheckBoxAnhang_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxAnhang.CheckedChanged
        ' The attachment choice is stored only for index 0 or 1; with a single member selected,
        ' toggling the box affects this send only.
        If ComboBoxAuswahl.SelectedIndex = 0 Then
            My.Settings.MailAnhang = CheckBoxAnhang.Checked
        ElseIf ComboBoxAuswahl.SelectedIndex = 1 Then
            My.Settings.MailAnhang = CheckBoxAnhang.Checked
        End If
    End Sub

    Private Sub PrintDocument1_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

    End Sub

    Private Sub DatumToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DatumToolStripMenuItem.Click
        ' Inserts at the caret without replacing selected text. The caret is then put after the
        ' inserted token, so a second insert follows the first. Text set in code is not limited by
        ' MaxLength.
        PlatzhalterEinfügen(TextBoxText, "#Datum")
    End Sub

    Private Sub PlatzhalterEinfügen(feld As TextBox, token As String)
        ' Assigning Text moves the caret to the start, so the position is read first and restored
        ' after. Example: "Hallo" with the caret at 5 and the 6-character "#Datum" gives
        ' "Hallo#Datum" with the caret at 11.
        Dim pos As Integer = feld.SelectionStart
        feld.Text = feld.Text.Insert(pos, token)
        feld.SelectionStart = pos + token.Length
    End Sub

    Private Sub ToolStripMenuItemRechnungsdatum_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemRechnungsdatum.Click
        PlatzhalterEinfügen(TextBoxText, "#Rechnungsdatum")
    End Sub

    Private Sub FälligkeitsdatumToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FälligkeitsdatumToolStripMenuItem.Click
        PlatzhalterEinfügen(TextBoxText, "#Fälligkeitsdatum")
    End Sub

    Private Sub RechnungsnummerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RechnungsnummerToolStripMenuItem.Click
        PlatzhalterEinfügen(TextBoxText, "#Rechnungsnummer")
    End Sub

    Private Sub KundennummerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KundennummerToolStripMenuItem.Click
        PlatzhalterEinfügen(TextBoxText, "#Kundennummer")
    End Sub

    Private Sub AnredeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnredeToolStripMenuItem.Click
        PlatzhalterEinfügen(TextBoxText, "#Anrede")
    End Sub

    Private Sub VornameToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VornameToolStripMenuItem.Click
        PlatzhalterEinfügen(TextBoxText, "#Vorname")
    End Sub

    Private Sub NachnameToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NachnameToolStripMenuItem.Click
        PlatzhalterEinfügen(TextBoxText, "#Nachname")
    End Sub

    Private Sub OffenerBetragToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OffenerBetragToolStripMenuItem.Click
        PlatzhalterEinfügen(TextBoxText, "#offenerBetrag")
    End Sub

    Private Sub RechnungsbetragToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RechnungsbetragToolStripMenuItem.Click
        PlatzhalterEinfügen(TextBoxText, "#Rechnungsbetrag")
    End Sub

    Private Sub MahngebührToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MahngebührToolStripMenuItem.Click
        PlatzhalterEinfügen(TextBoxText, "#Mahngebühr")
    End Sub

    Private Sub BetragMitGebührenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BetragMitGebührenToolStripMenuItem.Click
        PlatzhalterEinfügen(TextBoxText, "#BetragmitGebühr")
    End Sub

    ''' <summary>
    ''' ToolStripMenuItem1 to ToolStripMenuItem12 insert the same tokens as the body menu, in the
    ''' same order, into the subject box.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        PlatzhalterEinfügen(TextBoxBetreff, "#Datum")
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        PlatzhalterEinfügen(TextBoxBetreff, "#Rechnungsdatum")
    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        PlatzhalterEinfügen(TextBoxBetreff, "#Fälligkeitsdatum")
    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        PlatzhalterEinfügen(TextBoxBetreff, "#Rechnungsnummer")
    End Sub

    Private Sub ToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem5.Click
        PlatzhalterEinfügen(TextBoxBetreff, "#Kundennummer")
    End Sub

    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click
        PlatzhalterEinfügen(TextBoxBetreff, "#Anrede")
    End Sub

    Private Sub ToolStripMenuItem7_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem7.Click
        PlatzhalterEinfügen(TextBoxBetreff, "#Vorname")
    End Sub

    Private Sub ToolStripMenuItem8_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem8.Click
        PlatzhalterEinfügen(TextBoxBetreff, "#Nachname")
    End Sub

    Private Sub ToolStripMenuItem9_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem9.Click
        PlatzhalterEinfügen(TextBoxBetreff, "#offenerBetrag")
    End Sub

    Private Sub ToolStripMenuItem10_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem10.Click
        PlatzhalterEinfügen(TextBoxBetreff, "#Rechnungsbetrag")
    End Sub

    Private Sub ToolStripMenuItem11_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem11.Click
        PlatzhalterEinfügen(TextBoxBetreff, "#Mahngebühr")
    End Sub

    Private Sub ToolStripMenuItem12_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem12.Click
        PlatzhalterEinfügen(TextBoxBetreff, "#BetragmitGebühr")
    End Sub

    Private Sub TextBoxEmpfänger_TextChanged(sender As Object, e As EventArgs) Handles TextBoxEmpfänger.TextChanged

    End Sub
End Class
