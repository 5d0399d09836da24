Imports Microsoft.Win32

Public Class ClassSFTool
    ''' <summary>
    ''' Selects which buttons and whether the input box MSG shows: Frage gives Ja/Nein, Input gives
    ''' an input box with Ok, Ok gives only Ok, and the two Abbruch variants add the Abbruch button
    ''' to Frage or InputAbbruch.
    ''' </summary>
    Public Enum MyMessageBox
        Frage
        Input
        Ok
        FrageAbbruch
        InputAbbruch
    End Enum

#Region "Variablen"
    ''' <summary>
    ''' These public fields are the backing stores of the properties below. Writing a field directly
    ''' skips any setter logic; for example, assigning s10 does not create the backup directory the
    ''' way PfadDatenBackup does.
    ''' </summary>
    Public i1 As Integer
    Public i2 As Integer
    Public s1 As String
    Public s2 As String
    Public s3 As String
    Public s4 As String
    Public s5 As String
    Public s6 As String
    Public s7 As String
    Public s8 As String
    Public s9 As String
    Public s10 As String
    Public s11 As String
    Public s12 As String
    Public s13 As String
    Public s14 As String
    Public bool1 As Boolean
    Public bool2 As Boolean
    Public bool3 As Boolean
    Public bool4 As Boolean
    Public bool5 As Boolean
    Public bool6 As Boolean
    Public bool7 As Boolean
    Public date1 As Date
#End Region

#Region "Property"

    Public Property ProgrammWort() As Integer
        Get
            Return i1
        End Get
        Set(ByVal value As Integer)
            i1 = value
        End Set
    End Property

    Public Property FileAnzahlLaden() As Integer
        Get
            Return i2
        End Get
        Set(ByVal value As Integer)
            i2 = value
        End Set
    End Property

    Public Property PfadProgramm() As String
        Get
            Return s4
        End Get
        Set(ByVal value As String)
            s4 = value
        End Set
    End Property

    Public Property PfadEigeneDateien() As String
        Get
            Return s5
        End Get
        Set(ByVal value As String)
            s5 = value
        End Set
    End Property

    Public Property PfadEigeneBilder() As String
        Get
            Return s6
        End Get
        Set(ByVal value As String)
            s6 = value
        End Set
    End Property

    Public Property PfadTemp() As String
        Get
            Return s7
        End Get
        Set(ByVal value As String)
            s7 = value
        End Set
    End Property

    Public Property PfadCurrent() As String
        Get
            Return s8
        End Get
        Set(ByVal value As String)
            s8 = value
        End Set
    End Property

    Public Property PfadDatenBackup() As String
        Get
            Return s10
        End Get
        Set(ByVal value As String)
            ' The path is stored before the existence check, so it is kept even if CreateDirectory
            ' throws. CreateDirectory also creates any missing parent folders.
            s10 = value
            If Not IO.Directory.Exists(s10) Then
                IO.Directory.CreateDirectory(s10)
            End If
        End Set
    End Property

    Public Property ProgrammRegKey() As String
        Get
            Return s11
        End Get
        Set(ByVal value As String)
            s11 = value
        End Set
    End Property

    Public Property FileSelect() As String
        Get
            Return s12
        End Get
        Set(ByVal value As String)
            s12 = value
        End Set
    End Property

    Public Property FileStandard() As String
        Get
            Return s13
        End Get
        Set(ByVal value As String)
            s13 = value
        End Set
    End Property

    Public Property FileErstelldatum() As Date
        Get
            Return date1
        End Get
        Set(ByVal value As Date)
            date1 = value
        End Set
    End Property

    Public Property trialVorbei() As Boolean
        Get
            Return bool2
        End Get
        Set(ByVal value As Boolean)
            bool2 = value
        End Set
    End Property

    Public Property vollversion() As Boolean
        Get
            Return bool3
        End Get
        Set(ByVal value As Boolean)
            bool3 = value
        End Set
    End Property

    Public Property test() As Boolean
        Get
            Return bool7
        End Get
        Set(ByVal value As Boolean)
            bool7 = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Builds a FrmMsg, sets its visible controls from art, shows it modally and returns the text
    ''' of TextBoxEingabe. The return value does not depend on which button was pressed, so callers
    ''' of the Frage variants cannot learn the choice from it.
    ''' </summary>
    Public Function MSG(ByVal titel As String, ByVal frage As String, ByVal art As ClassSFTool.MyMessageBox) As String
        Dim frmMSG As New FrmMsg
        With frmMSG
            .TextTitel.Text = titel
            .Label1.Text = frage
            If art = MyMessageBox.Frage Then
                .ButtonJa.Visible = True
                .ButtonNein.Visible = True
                .ButtonOk.Visible = False
                .ButtonAbbruch.Visible = False
                .TextBoxEingabe.Visible = False
            ElseIf art = MyMessageBox.Input Then
                .ButtonJa.Visible = False
                .ButtonNein.Visible = False
                .ButtonOk.Visible = True
                .ButtonAbbruch.Visible = False
                .TextBoxEingabe.Visible = True
            ElseIf art = MyMessageBox.Ok Then
                .ButtonJa.Visible = False
                .ButtonNein.Visible = False
                .ButtonOk.Visible = True
                .TextBoxEingabe.Visible = False
                .ButtonAbbruch.Visible = False
            ElseIf art = MyMessageBox.FrageAbbruch Then
                .ButtonJa.Visible = True
                .ButtonNein.Visible = True
                .ButtonOk.Visible = False
                .TextBoxEingabe.Visible = False
                .ButtonAbbruch.Visible = True
            ElseIf art = MyMessageBox.InputAbbruch Then
                .TextBoxEingabe.Visible = True
                .ButtonJa.Visible = False
                .ButtonNein.Visible = False
                .ButtonOk.Visible = True
                .ButtonAbbruch.Visible = True
                ' Focus is requested here, before ShowDialog, because ShowDialog blocks until the
                ' form closes.
                .TextBoxEingabe.Focus()
            End If


            frmMSG.ShowDialog()
        End With
        ' The text is read after the modal dialog returns and before the form is disposed.
        Dim eingabe As String = frmMSG.TextBoxEingabe.Text
        frmMSG.Dispose()
        Return eingabe
    End Function

    ''' <summary>
    ''' Fills the path properties from the process state. Errors are caught and shown as a message
    ''' box, so paths that come after a failing call keep their old values.
    ''' </summary>
    Public Sub Init()
        Try
            ' CurDir returns the working directory at the moment Init runs, not the startup path.
            PfadCurrent = CurDir()
            PfadEigeneDateien = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            PfadTemp = IO.Path.GetTempPath()
            PfadProgramm = Application.StartupPath
            PfadEigeneBilder = Environment.GetFolderPath(Environment.SpecialFolder.MyPictures)
        Catch ex As Exception
            sf.MSG("Fehlermeldung", ex.Message, ClassSFTool.MyMessageBox.Ok)
        End Try
    End Sub

#Region "       Convert-Anpassen"
    Public Function RecToRecF(ByVal rec As Rectangle) As RectangleF
        Dim recF As New RectangleF
        recF.X = CSng(rec.X)
        recF.Y = CSng(rec.Y)
        recF.Width = CSng(rec.Width)
        recF.Height = CSng(rec.Height)
        Return recF
    End Function
    Function ZollinMM(ByVal zoll As Single) As Single
        Return zoll * 25.4
    End Function
    Function MMinZoll(ByVal mm As Single) As Single
        Return mm / 25.4
    End Function
    ''' <summary>
    ''' Scales size to fit inside rec with its aspect ratio kept, and centres it in rec. Sizes that
    ''' already fit are not enlarged. Example: rec 100x100 and size 50x200 give zoom 0.25; the
    ''' height is cut to 100 and the width to 25, then X moves by (100-25)/2 = 37.5.
    ''' </summary>
    Function recEinpassen(ByVal rec As RectangleF, ByVal size As Size) As RectangleF
        Dim zoom As Single

        ' The ratio is taken once from the original size, so both clamp steps below keep the same
        ' aspect. A height of 0 makes the ratio infinite or NaN, and the CInt conversions below
        ' then fail.
        zoom = size.Width / size.Height
        'Berechnung
        If size.Width > rec.Width Then
            size.Width = CInt(rec.Width)
            size.Height = CInt(size.Width / zoom)
        End If
        ' This runs after the width clamp, so a size that is too wide and, after scaling, still
        ' too tall is shrunk again by height.
        If size.Height > rec.Height Then
            size.Height = CInt(rec.Height)
            size.Width = CInt(size.Height * zoom)
        End If

        ' rec and size are structures passed ByVal, so changing them here leaves the caller's
        ' copies untouched.
        rec.X += (rec.Width - size.Width) / 2
        rec.Y += (rec.Height - size.Height) / 2
        rec.Width = size.Width
        rec.Height = size.Height

        Return rec
    End Function
    ''' <summary>
    ''' Adds stärke to each of R, G and B and clamps every channel to 0..255. A negative stärke
    ''' darkens the colour. Example: (250, 100, 0) with 10 gives (255, 110, 10).
    ''' </summary>
    Function FarbeHeller(ByVal farbe As Color, ByVal stärke As Integer) As Color
        Dim r As Integer
        Dim g As Integer
        Dim b As Integer
        Dim f As Color

        r = farbe.R + stärke
        If r > 255 Then
            r = 255
        End If
        If r < 0 Then r = 0

        g = farbe.G + stärke
        If g > 255 Then
            g = 255
        End If
        If g < 0 Then g = 0

        b = farbe.B + stärke
        If b > 255 Then
            b = 255
        End If
        If b < 0 Then b = 0

        ' FromArgb with three arguments sets alpha to 255, so any transparency in farbe is lost.
        f = Color.FromArgb(r, g, b)

        Return f
    End Function
#End Region

#Region "       Registry"
    ''' <summary>
    ''' Writes RegValue as a string value named RegKey under HKEY_CURRENT_USER\RegSub. The key is
    ''' opened writable or created if missing, with any missing parent keys. Returns False only when
    ''' neither step yields a key.
    ''' </summary>
    Public Function RegistrySet(ByVal RegSub As String, ByVal RegKey As String, ByVal RegValue As String) As Boolean
        Dim Reg As RegistryKey
        Reg = Registry.CurrentUser

        Reg = Reg.OpenSubKey(RegSub, True)
        If Reg Is Nothing Then
            Reg = Registry.CurrentUser.CreateSubKey(RegSub)
        End If

        If Reg IsNot Nothing Then
            Reg.SetValue(RegKey, RegValue)
        Else
            Return False
        End If
        Reg.Close()
        Return True
    End Function

    ''' <summary>
    ''' Deletes the value RegKey under HKEY_CURRENT_USER\RegSub. Returns False if the key does not
    ''' exist or DeleteValue throws, for example when the value is missing.
    ''' </summary>
    Public Function RegistryDelete(ByVal RegSub As String, ByVal RegKey As String, ByVal RegValue As String) As Boolean
        Dim Reg As RegistryKey
        Reg = Registry.CurrentUser

        Reg = Reg.OpenSubKey(RegSub, True)
        If Reg Is Nothing Then
            Return False
        Else
            If Reg IsNot Nothing Then
                Try
                    Reg.DeleteValue(RegKey)
                Catch
                    Return False
                Finally
                    ' Finally closes the key on both the success path and the Return False path.
                    Reg.Close()
                End Try
            End If
        End If
        Return True
    End Function

#End Region

#Region "       Outlook"
    ''' <summary>
    ''' Sends the mail through Outlook by late-bound COM. Any failure, including a missing Outlook
    ''' installation or anhang being Nothing, ends in the catch block and its message box.
    ''' </summary>
    Public Shared Sub MailSendenOutlook(ByVal von As String, ByVal nach As String, ByVal Betreff As String, ByVal Text As String, ByVal anhang As String())
        Try
            'Outlook Interop Debug - 11ff.
            Dim myOLApp As Object 'Outlook Objekt
            'Code for sending the e-mail message 
            myOLApp = CreateObject("Outlook.Application")

            ' You should always be accessing an existing instance of Outlook. 
            Dim myItem, myAddressBook, myNameSpace, myOutBox, myRecips, myAttachments As Object 'Outlookobjekte
            ' Item type 0 in the Outlook object model is a mail item.
            myItem = myOLApp.CreateItem(0)
            myRecips = myItem.Recipients
            myRecips.Add(nach)

            myItem.Subject = Betreff ' Subject for the mail message 
            myItem.Body = Text ' Body text for the mail message 
            myItem.ReadReceiptRequested = False ' No receipt request 

            ' If there's more than one file, add the files to the attachments 
            Dim m As Integer
            ' An empty array has an upper bound of -1, so no attachment is added. Paths that do
            ' not exist are skipped without notice.
            If anhang.GetUpperBound(0) >= 0 Then
                For m = 0 To anhang.GetUpperBound(0)
                    If System.IO.File.Exists(anhang(m)) = True Then
                        myAttachments = myItem.Attachments
                        myAttachments.Add(anhang(m)) 
                        ' Name and path to the file to be attached 
                    End If
                Next
            End If

            myItem.Send() ' Send the e-mail 
            myItem = Nothing
            myOLApp = Nothing

            ' ... Objects for the Outlook email directory object model 
            Dim myNameSpaceOLApp As Object 'Outlook Objekt

            ' A second Application object is created here. The namespace, item and folder fetched
            ' from it do not take part in sending the mail above.
            myOLApp = CreateObject("Outlook.Application")
            myNameSpaceOLApp = myOLApp.GetNameSpace("MAPI")
            myItem = myOLApp.createitem(0)

            ' Get the Inbox Default Folder Object. 
            myOutBox = myNameSpaceOLApp.GetDefaultFolder(6)
        Catch
            sf.MSG("Fehlermeldung", "Keine Verbindung zu Outlook möglich!", ClassSFTool.MyMessageBox.Ok)
        End Try
    End Sub

    ''' <summary>
    ''' Same as the overload above, without attachments.
    ''' </summary>
    Public Shared Sub MailSendenOutlook(ByVal von As String, ByVal nach As String, ByVal Betreff As String, ByVal Text As String)
        Try
            'Outlook Interop Debug - 11ff.
            Dim myOLApp As Object 'Outlook Objekt
            'Code for sending the e-mail message 
            myOLApp = CreateObject("Outlook.Application")

            ' You should always be accessing an existing instance of Outlook. 
            Dim myItem, myAddressBook, myNameSpace, myOutBox, myRecips, myAttachments As Object 'Outlookobjekte
            myItem = myOLApp.CreateItem(0)
            myRecips = myItem.Recipients
            myRecips.Add(nach)


            myItem.Subject = Betreff ' Subject for the mail message 
            myItem.Body = Text ' Body text for the mail message 
            myItem.ReadReceiptRequested = False ' No receipt request 

            myItem.Send() ' Send the e-mail 
            myItem = Nothing
            myOLApp = Nothing

            ' ... Objects for the Outlook email directory object model 
            Dim myNameSpaceOLApp As Object 'Outlook Objekt

            myOLApp = CreateObject("Outlook.Application")
            myNameSpaceOLApp = myOLApp.GetNameSpace("MAPI")
            myItem = myOLApp.createitem(0)

            ' Get the Inbox Default Folder Object. 
            myOutBox = myNameSpaceOLApp.GetDefaultFolder(6)

        Catch
            sf.MSG("Fehlermeldung", "Keine Verbindung zu Outlook möglich!", MyMessageBox.Ok)
        End Try
    End Sub

    ''' <summary>
    ''' Hands a mailto URI to the shell, which opens the default mail handler with recipient,
    ''' subject and body filled in. Subject and body are percent-encoded; nach is inserted as given.
    ''' Every exception is swallowed, so a failure leaves no trace.
    ''' </summary>
    Public Shared Sub MailSendenEasy(ByVal nach As String, ByVal Betreff As String, ByVal Text As String)
        Try
            Dim start As New System.Diagnostics.ProcessStartInfo("mailto:" & nach & _
                                                                 "?subject=" & Uri.EscapeDataString(Betreff) & _
                                                                 "&body=" & Uri.EscapeDataString(Text))
            System.Diagnostics.Process.Start(start)
        Catch
        End Try
    End Sub
#End Region

#Region "       Logdatei"
    Public Sub fehlerLog(ByVal text As String)
        ' Each entry starts with the date and time of day on one line, followed by the message.
        text = Today.ToString & " " & Now.TimeOfDay.ToString & vbNewLine & text
        ' The fixed file number 9 requires that no other code holds number 9 open at this moment.
        ' Append mode creates Fehler.log in the program folder if it is missing.
        FileOpen(9, ModInit.sf.PfadProgramm & "\Fehler.log", OpenMode.Append)
        ' VB WriteLine writes the string enclosed in quotation marks, so each log entry appears
        ' quoted in the file.
        WriteLine(9, text)
        FileClose(9)
    End Sub
#End Region

#Region "       Lizenz"
    ''' <summary>
    ''' Derives a MAC from the invoice number, the code, the program name and the major version,
    ''' keyed by a password built around ReNr. Only the first 8 hex characters of the MAC are
    ''' compared with Key. If ReNr or Key is empty, the check is skipped and the result is False.
    ''' </summary>
    Public Function Lizenz(ByVal ReNr As String, ByVal Key As String, ByVal Code As String) As Boolean
        Dim Password As String = "<LICENSE_KEY_PREFIX>" & ReNr & "<LICENSE_KEY_SUFFIX>"
        Dim Zusatz As String
        If Not ReNr = "" And Not Key = "" Then
            Dim PasswordByte As Byte() = System.Text.Encoding.UTF8.GetBytes(Password)
            ' Takes the part of Programmversion before the first dot, which requires that the
            ' version contains a dot. It is padded to two digits, so version 3.x gives 03 and 12.x
            ' gives 12.
            Zusatz = Strings.Left(My.Settings.Programmversion, InStr(My.Settings.Programmversion, ".") - 1)
            If Len(Zusatz) < 2 Then
                Zusatz = "0" & Zusatz
            End If
            Dim Text As String = ReNr & Code & My.Settings.Programmname & Zusatz & "<LICENSE_SALT>"
            Dim TextByte As Byte() = System.Text.Encoding.UTF8.GetBytes(Text)
            Dim kodiert As Security.Cryptography.MACTripleDES = New Security.Cryptography.MACTripleDES(PasswordByte)
            Dim verschluesselt As Byte() = kodiert.ComputeHash(TextByte)

            'Ergebnis vergleichen
            If Key = Strings.Left(System.BitConverter.ToString(verschluesselt).Replace("-", ""), 8) Then
                Return True
            End If
        End If
        Return False
    End Function
#End Region

#Region "       Andere Funktionen"
    ''' <summary>
    ''' Int rounds down, so the difference is the fractional part in 0..1. It is zero only for whole
    ''' numbers. Example: -2.5 minus Int(-2.5) = -3 gives 0.5, so the result is False.
    ''' </summary>
    Public Function nachkommaGleichNull(ByVal zahl As Single) As Boolean
        Dim ganz As Single
        ganz = zahl - Int(zahl)
        If ganz = 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Formats a minute count as h:mm with a leading minus for negative values. Example: 125 gives
    ''' 2:05 and -125 gives -2:05.
    ''' </summary>
    Public Function zeitToString(ByVal minuten As Integer) As String
        Dim strMin As String
        Dim Time As Integer
        Dim Hour As Integer

        ' Integer division truncates toward zero, so -125 \ 60 is -2, and Abs makes it 2. The
        ' minutes then come from the absolute total: 125 - 120 = 5.
        Hour = Math.Abs(minuten \ 60)
        Time = Math.Abs(Math.Abs(minuten) - (Hour * 60))

        strMin = Time
        If Len(strMin) = 1 Then
            strMin = "0" & Time
        End If

        If minuten < 0 Then
            zeitToString = "-" & Hour & ":" & strMin
        Else
            zeitToString = Hour & ":" & strMin
        End If
    End Function
    ''' <summary>
    ''' Returns the ceiling of zahl. CInt rounds to the nearest value, with halves to even, so 2.5
    ''' becomes 2 and the comparison then raises it to 3. For 2.7, CInt already gives 3 and nothing
    ''' is added. For -2.7, CInt gives -3 and the comparison raises it to -2.
    ''' </summary>
    Public Function rundeAuf(ByVal zahl As Single) As Integer
        Dim ganz As Integer
        ganz = CInt(zahl)
        If zahl > ganz Then
            ganz = ganz + 1
        End If
        Return ganz
    End Function
    ''' <summary>
    ''' Inches are pixels divided by dpi, times 25.4 mm per inch. Example: 96 px at 96 dpi gives
    ''' 25.4. A dpi of 0 yields infinity or NaN.
    ''' </summary>
    Public Function pixelInMillimeter(ByVal pixel As Single, ByVal dpi As Single) As Double
        Return (pixel / dpi) * 25.4
    End Function
#End Region

#Region "       Kalenderwoche"

    ''' <summary>
    ''' An ISO 8601 week number together with the week-based year it belongs to. Around New Year
    ''' this year can differ from the calendar year of the date.
    ''' </summary>
    Public Structure CalendarWeek
        Public ReadOnly Week As Integer
        Public ReadOnly Year As Integer

        Public Sub New(ByVal week As Integer, ByVal year As Integer)
            Me.Week = week
            Me.Year = year
        End Sub

        Public Overrides Function ToString() As String
            Return String.Format("KW {0} {1}", Week, Year)
        End Function
    End Structure

    Public Shared Function GetDayOfWeek(ByVal [date] As Date) As Integer
        ' Maps .NET DayOfWeek, where Sunday is 0, to ISO numbering with Monday as 1 and Sunday as
        ' 7. Sunday gives (0+6) Mod 7 + 1 = 7; Monday gives (1+6) Mod 7 + 1 = 1.
        Return (CInt([date].DayOfWeek) + 6) Mod 7 + 1
    End Function

    Public Shared Function GetStartOfCalendarWeek(ByVal year As Integer, ByVal calendarWeek As Integer) As Date
        ' Week 1 is the week that contains January 4, so its Monday is January 4 moved back by
        ' (ISO weekday - 1) days. If the 4th is a Thursday (4), week 1 starts on the 1st.
        Dim JANUARY_4TH As Date = New Date(year, 1, 4)
        Dim dayOfWeek As Integer = GetDayOfWeek(JANUARY_4TH)
        Return (JANUARY_4TH.AddDays(1 - dayOfWeek)).AddDays((calendarWeek - 1) * 7)
    End Function

    Public Shared Function GetNumberOfCalenderWeeks(ByVal year As Integer) As Integer
        ' The span between two consecutive week-1 Mondays is always a whole number of weeks, 52 or
        ' 53.
        Dim dateDiff As TimeSpan = (GetStartOfCalendarWeek(year + 1, 1)).Subtract(GetStartOfCalendarWeek(year, 1))
        Return dateDiff.Days \ 7
    End Function

    ''' <summary>
    ''' Picks one of three cases. On or after next year's week-1 Monday, the date is in week 1 of
    ''' next year. On or after this year's week-1 Monday, the week is the number of elapsed days \ 7
    ''' + 1. Before that, the date is in the last week of the previous year.
    ''' </summary>
    Public Shared Function GetCalendarWeek(ByVal dateOfInterest As Date) As CalendarWeek
        Dim year As Integer = dateOfInterest.Year

        Dim startOfCurrentYear As Date = GetStartOfCalendarWeek(year, 1)
        Dim startOfNextYear As Date = GetStartOfCalendarWeek(year + 1, 1)

        If dateOfInterest >= startOfNextYear Then
            Return New CalendarWeek(1, year + 1)
        ElseIf dateOfInterest >= startOfCurrentYear Then
            Return New CalendarWeek(dateOfInterest.Subtract(startOfCurrentYear).Days \ 7 + 1, year)
        Else
            Return New CalendarWeek(GetNumberOfCalenderWeeks(year - 1), year - 1)
        End If
    End Function

#End Region

#Region "       Datei Geöffnet"
    ''' <summary>
    ''' Tests whether another process holds the file by opening it with an exclusive lock. A missing
    ''' file gives False. Any failure to open, including missing permissions, is reported as True.
    ''' </summary>
    Function DateiGeöffnet(ByVal file As String) As Boolean
        DateiGeöffnet = False
        If System.IO.File.Exists(file) = True Then
            Try
                Dim x As Short
                x = FreeFile()
                FileOpen(x, file, OpenMode.Binary, OpenAccess.ReadWrite, OpenShare.LockReadWrite)
                ' The file is closed at once, so the check leaves no lock behind. The result is
                ' only a snapshot, and the file may be opened by another process right after the
                ' check.
                FileClose(x)
            Catch
                DateiGeöffnet = True
            End Try
        End If
    End Function
#End Region

End Class
