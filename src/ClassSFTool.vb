Imports System.Security.Cryptography
Imports System.Text
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Tab
Imports Microsoft.Win32

''' <summary>
''' Collects general helpers for a Windows Forms program and exposes its shared state as properties
''' over public fields. Init fills the path properties from the environment. MSG shows a modal
''' FrmMsg dialog laid out by a MyMessageBox value, and the error paths in Init and the mail senders
''' report through it. The other members are standalone helpers for rectangles and colours, registry
''' values under HKEY_CURRENT_USER, sending mail through Outlook or a mailto link, an append-only
''' error log, a licence-key check, time and calendar-week arithmetic, and a test for whether a file
''' is locked.
''' </summary>
Public Class ClassSFTool
    ''' <summary>
    ''' i1 backs ProgrammWort and i2 backs FileAnzahlLaden.
    ''' </summary>
    Public i1, i2 As Integer
    ''' <summary>
    ''' s4–s8 and s10–s13 back the path and file properties below; assigning a field directly skips
    ''' any setter logic, so writing s10 does not create the backup folder.
    ''' </summary>
    Public s1, s2, s3, s4, s5, s6, s7, s8, s9, s10, s11, s12, s13, s14 As String
    Public bool1, bool2, bool3, bool4, bool5, bool6, bool7 As Boolean
    Public date1 As Date

    Public Property ProgrammWort() As Integer
        Get
            Return i1
        End Get
        Set(ByVal value As Integer)
            i1 = value
        End Set
    End Property

#Region "Pfade"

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
            s10 = value
            ' Once the setter runs, the folder exists; if CreateDirectory throws on a bad path,
            ' s10 already holds the new value.
            If IO.Directory.Exists(s10) = False Then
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

    ''' <summary>
    ''' The result is always the text box content, whatever the mode and whichever button closed the
    ''' dialog, so the button pressed is not part of the return value.
    ''' </summary>
    Public Function MSG(ByVal titel As String, ByVal frage As String, ByVal art As MyMessageBox) As String
        Dim form As New FrmMsg
        With form
            With form
                .TextTitel.Text = titel
                .Label1.Text = frage
                Select Case art
                    Case MyMessageBox.Frage
                        .ButtonJa.Visible = True
                        .ButtonNein.Visible = True
                        .ButtonOk.Visible = False
                        .ButtonAbbruch.Visible = False
                        .TextBoxEingabe.Visible = False
                    Case MyMessageBox.Input
                        .ButtonJa.Visible = False
                        .ButtonNein.Visible = False
                        .ButtonOk.Visible = True
                        .ButtonAbbruch.Visible = False
                        .TextBoxEingabe.Visible = True
                    Case MyMessageBox.Ok
                        .ButtonJa.Visible = False
                        .ButtonNein.Visible = False
                        .ButtonOk.Visible = True
                        .TextBoxEingabe.Visible = False
                        .ButtonAbbruch.Visible = False
                    Case MyMessageBox.FrageAbbruch
                        .ButtonJa.Visible = True
                        .ButtonNein.Visible = True
                        .ButtonOk.Visible = False
                        .TextBoxEingabe.Visible = False
                        .ButtonAbbruch.Visible = True
                    Case MyMessageBox.InputAbbruch
                        .TextBoxEingabe.Visible = True
                        .ButtonJa.Visible = False
                        .ButtonNein.Visible = False
                        .ButtonOk.Visible = True
                        .ButtonAbbruch.Visible = True
                        .TextBoxEingabe.Focus()
                End Select
                form.ShowDialog()
            End With
        End With
        ' The text is read after the modal dialog closes but before Dispose releases its controls.
        Dim eingabe As String = form.TextBoxEingabe.Text
        form.Dispose()
        Return eingabe
    End Function

    ''' <summary>
    ''' The paths are set in order inside one Try; if one lookup throws, the message box shows it
    ''' and the properties after it keep their old values.
    ''' </summary>
    Public Sub Init()
        Try
            PfadCurrent = CurDir()
            PfadEigeneDateien = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            PfadTemp = IO.Path.GetTempPath()
            PfadProgramm = Application.StartupPath
            PfadEigeneBilder = Environment.GetFolderPath(Environment.SpecialFolder.MyPictures)
        Catch ex As Exception
            sf.MSG("Fehlermeldung", ex.Message, MyMessageBox.Ok)
        End Try
    End Sub
#End Region

#Region "Größen -"

    Public Function RecToRecF(ByVal rec As Rectangle) As RectangleF
        Return New RectangleF(rec.X, rec.Y, rec.Width, rec.Height)
    End Function

    Public Function ZollinMM(ByVal zoll As Single) As Single
        Return zoll * 25.4
    End Function

    Public Function MMinZoll(ByVal mm As Single) As Single
        Return mm / 25.4
    End Function

    ''' <summary>
    ''' Shrinks size to fit inside rec while keeping its proportions, then centres it; smaller sizes
    ''' are not enlarged. Size holds integers, so scaled values are rounded: 30x80 in a 100x50 rec
    ''' gives ratio 0.375, height 50 and width 18.75 rounded to 19, with X moved right by (100-19)/2
    ''' = 40.5.
    ''' </summary>
    Public Function recEinpassen(ByVal rec As RectangleF, ByVal size As Size) As RectangleF

        ' The ratio is taken before clamping, so both steps scale by the original proportions.
        Dim aspectRatio As Single = size.Width / size.Height

        If size.Width > rec.Width Then
            size.Width = rec.Width

            size.Height = size.Width / aspectRatio
        End If
        ' This second check catches a height that is still too large after the width step or when
        ' the width already fitted; 200x100 in 100x50 becomes 100x50 in the first step and passes
        ' here unchanged.
        If size.Height > rec.Height Then
            size.Height = rec.Height
            size.Width = size.Height * aspectRatio
        End If

        rec.X += (rec.Width - size.Width) / 2
        rec.Y += (rec.Height - size.Height) / 2
        rec.Width = size.Width
        rec.Height = size.Height


        Return rec
    End Function

    ''' <summary>
    ''' Adds stärke to each channel and clamps it to 0–255, so negative values darken; (250,10,100)
    ''' with 20 gives (255,30,120). The three-argument FromArgb makes the result fully opaque,
    ''' dropping the input alpha.
    ''' </summary>
    Public Function FarbeHeller(ByVal farbe As Color, ByVal stärke As Integer) As Color
        Dim f1 As Integer = farbe.R + stärke
        If f1 > 255 Then
            f1 = 255
        End If
        If f1 < 0 Then
            f1 = 0
        End If
        Dim f2 As Integer = farbe.G + stärke
        If f2 > 255 Then
            f2 = 255
        End If
        If f2 < 0 Then
            f2 = 0
        End If
        Dim f3 As Integer = farbe.B + stärke
        If f3 > 255 Then
            f3 = 255
        End If
        If f3 < 0 Then
            f3 = 0
        End If
        Return System.Drawing.Color.FromArgb(f1, f2, f3)
    End Function

#End Region

#Region "Registry"

    ''' <summary>
    ''' Opens the subkey for writing and creates it when missing; False only when neither yields a
    ''' key, while exceptions from SetValue reach the caller. The value is stored as a string.
    ''' </summary>
    Public Function RegistrySet(ByVal RegSub As String, ByVal RegKey As String, ByVal RegValue As String) As Boolean
        Dim RegnewVal As Microsoft.Win32.RegistryKey
        RegnewVal = Microsoft.Win32.Registry.CurrentUser
        RegnewVal = RegnewVal.OpenSubKey(RegSub, True)
        If RegnewVal Is Nothing Then
            RegnewVal = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(RegSub)
        End If
        If Not RegnewVal Is Nothing Then
            RegnewVal.SetValue(RegKey, RegValue)
        Else
            Return False
        End If
        RegnewVal.Close()
        Return True
    End Function

    ''' <summary>
    ''' Returns False when the subkey does not exist or DeleteValue throws, for example when the
    ''' named value is absent. Only RegSub and RegKey decide what is deleted.
    ''' </summary>
    Public Function RegistryDelete(ByVal RegSub As String, ByVal RegKey As String, ByVal RegValue As String) As Boolean
        Dim RegnewVal As Microsoft.Win32.RegistryKey
        RegnewVal = Microsoft.Win32.Registry.CurrentUser
        RegnewVal = RegnewVal.OpenSubKey(RegSub, True)
        If RegnewVal Is Nothing Then
            Return False
        Else
            Try
                If Not RegnewVal Is Nothing Then
                    RegnewVal.DeleteValue(RegKey)
                End If
            Catch
                Return False
            Finally
                ' Finally closes the key on both the success and the failure path.
                RegnewVal.Close()
            End Try
        End If
        Return True
    End Function

#End Region

#Region "Mailing"

    ''' <summary>
    ''' Uses late-bound COM automation, so Outlook must be installed; any failure, including a
    ''' Nothing array, ends in the error dialog. Only nach is added as a recipient.
    ''' </summary>
    Public Shared Sub MailSendenOutlook(ByVal von As String, ByVal nach As String, ByVal Betreff As String, ByVal Text As String, ByVal anhang() As String)
        Try
            Dim omsg, ons
            omsg = CreateObject("Outlook.Application").CreateItem(0)
            omsg.Recipients.Add(nach)
            omsg.Subject = Betreff
            omsg.Body = Text
            omsg.ReadReceiptRequested = False

            ' For an empty array the upper bound is -1, so no attachment is added; paths that do
            ' not exist are skipped silently.
            If anhang.GetUpperBound(0) >= 0 Then
                For i = 0 To anhang.GetUpperBound(0)
                    If IO.File.Exists(anhang(i)) Then
                        omsg.Attachments.Add(anhang(i))
                    End If
                Next
            End If

            omsg.Send()
            omsg = Nothing
            'Release the MAPI session
            Dim s
            s = CreateObject("Outlook.Application")
            ons = s.GetNameSpace("MAPI")
            s.createitem(0)

            ons.GetDefaultFolder(6)

        Catch
            sf.MSG("Fehlermeldung", "Keine Verbindung zu Outlook möglich!", MyMessageBox.Ok)
        End Try
    End Sub

    ''' <summary>
    ''' Same sequence as the overload above, without attachments.
    ''' </summary>
    Public Shared Sub MailSendenOutlook(ByVal von As String, ByVal nach As String, ByVal Betreff As String, ByVal Text As String)
        Try
            Dim omsg, ons
            omsg = CreateObject("Outlook.Application").CreateItem(0)
            omsg.Recipients.Add(nach)
            omsg.Subject = Betreff
            omsg.Body = Text
            omsg.ReadReceiptRequested = False
            omsg.Send()
            omsg = Nothing
            'Release the MAPI session
            Dim s
            s = CreateObject("Outlook.Application")
            ons = s.GetNameSpace("MAPI")
            s.createitem(0)

            ons.GetDefaultFolder(6)
        Catch
            sf.MSG("Fehlermeldung", "Keine Verbindung zu Outlook möglich!", MyMessageBox.Ok)
        End Try
    End Sub

    ''' <summary>
    ''' Hands a mailto URI to the default mail handler. Subject and body are percent-encoded but the
    ''' recipient is inserted as given, and all failures are swallowed.
    ''' </summary>
    Public Shared Sub MailSendenEasy(ByVal nach As String, ByVal Betreff As String, ByVal Text As String)
        Try
            System.Diagnostics.Process.Start("mailto:" & nach & "?subject=" & Uri.EscapeDataString(Betreff) & "&body=" & Uri.EscapeDataString(Text))
        Catch
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Prefixes the entry with the current date and time on its own line and appends it to
    ''' Fehler.log in the program folder. FileSystem.WriteLine writes the string in quotation marks.
    ''' </summary>
    Public Sub fehlerLog(ByVal text As String)
        text = Today.ToString & " " & Now.TimeOfDay.ToString & vbNewLine & text
        FileOpen(9, sf.PfadProgramm & "\Fehler.log", OpenMode.Append)
        WriteLine(9, text)
        FileClose(9)
    End Sub

#Region "Lizenzierung"

    ''' <summary>
    ''' Chooses which buttons and whether the input box MSG shows.
    ''' </summary>
    Public Enum MyMessageBox
        Frage
        Input
        Ok
        FrageAbbruch
        InputAbbruch
    End Enum

    ''' <summary>
    ''' Returns True only when both ReNr and Key are non-empty and Key equals the first 8 hex digits
    ''' of a MACTripleDES over ReNr, Code, program name and padded major version. BitConverter
    ''' produces upper-case hex, so a lower-case key fails.
    ''' </summary>
    Public Function Lizenz(ByVal ReNr As String, ByVal Key As String, ByVal Code As String) As Boolean
        If ReNr <> "" And Key <> "" Then
            ' The MAC key is the UTF-8 bytes of "SF", ReNr and a fixed suffix, so the length of
            ' ReNr decides whether the key length is one TripleDES accepts; if not, the
            ' constructor throws.
            Dim HashKey1 As Byte() = System.Text.Encoding.UTF8.GetBytes("SF" & ReNr & "Fehlermeldung: ")
            ' Programmversion must contain a dot; without one, InStr gives 0 and Left receives -1,
            ' which throws.
            Dim auflistung As String = Left(My.Settings.Programmversion, InStr(My.Settings.Programmversion, ".") - 1)
            If Len(auflistung) < 2 Then auflistung = "0" & auflistung 'nullvorstellen bei "4" = "04"
            Dim HashKEy2 As String = ReNr & Code & My.Settings.Programmname & auflistung & "omkh"
            Dim input As Byte() = System.Text.Encoding.UTF8.GetBytes(HashKEy2)

            Dim key00 As New System.Security.Cryptography.MACTripleDES(HashKey1)
            Dim output As Byte() = key00.ComputeHash(input)

            If Key = Microsoft.VisualBasic.Strings.Left(System.BitConverter.ToString(output).Replace("-", ""), 8) Then
                Return True
            End If
        End If

        Return False
    End Function

#End Region

#Region "Berechnungen"

    ''' <summary>
    ''' Int rounds down, so 3.0 gives True, 3.5 gives False, and -2.5 gives -2.5 - (-3) = 0.5, also
    ''' False.
    ''' </summary>
    Public Function nachkommaGleichNull(ByVal zahl As Single) As Boolean
        If zahl - Int(zahl) = 0 Then Return True Else Return False
    End Function

    ''' <summary>
    ''' Integer division truncates toward zero, so -125 gives Stunden 2 and neueMinuten |125 - 120|
    ''' = 5, returned as "-2:05"; -30 gives "-0:30". Minutes are padded to two digits, hours are
    ''' not.
    ''' </summary>
    Public Function zeitToString(ByVal minuten As Integer) As String
        Dim Stunden As Integer = System.Math.Abs(minuten \ 60)
        Dim neueMinuten As Integer = System.Math.Abs(System.Math.Abs(minuten) - Stunden * 60)
        Dim min As String = neueMinuten
        If Len(min) = 1 Then
            min = "0" & neueMinuten
        End If
        If minuten < 0 Then
            Return "-" & Stunden & ":" & min
        Else
            Return Stunden & ":" & min
        End If
    End Function

    ''' <summary>
    ''' Acts as a ceiling: Math.Round rounds halves to even, so 2.5 becomes 2 and is then raised to
    ''' 3, 2.6 rounds to 3 and stays, and -2.5 becomes -2 and stays.
    ''' </summary>
    Public Function rundeAuf(ByVal zahl As Single) As Integer
        Dim i As Integer = Math.Round(zahl)
        If zahl > i Then
            Return i + 1
        Else
            Return i
        End If
    End Function

    ''' <summary>
    ''' Pixels divided by dpi gives inches, times 25.4 gives millimetres; 96 px at 96 dpi is 25.4
    ''' mm.
    ''' </summary>
    Public Function pixelInMillimeter(ByVal pixel As Single, ByVal dpi As Single) As Double
        Return (pixel / dpi) * 25.4
    End Function

#End Region

#Region "Datum"
    ''' <summary>
    ''' Renumbers .NET's Sunday = 0 to Monday = 1 through Sunday = 7: Sunday gives (0+6) Mod 7 + 1 =
    ''' 7 and Monday gives 1.
    ''' </summary>
    Public Shared Function GetDayOfWeek(ByVal [date] As Date) As Integer
        Return (CInt([date].DayOfWeek) + 6) Mod 7 + 1
    End Function

    ''' <summary>
    ''' Week 1 is the week containing 4 January. The method steps back to that week's Monday, then
    ''' adds whole weeks; if 4 January is a Thursday (4), week 1 starts three days earlier, on 1
    ''' January.
    ''' </summary>
    Public Shared Function GetStartOfCalendarWeek(ByVal year As Integer, ByVal calendarWeek As Integer) As Date
        Dim baseDate As Date = New Date(year, 1, 4)
        Dim dayOfWeek As Integer = GetDayOfWeek(baseDate)
        Return baseDate.AddDays(1 - dayOfWeek).AddDays((calendarWeek - 1) * 7)
    End Function

    ''' <summary>
    ''' Immutable week/year pair; the year can differ from the calendar year of the date it came
    ''' from. ToString gives "KW", the week and the year.
    ''' </summary>
    Public Structure CalendarWeek
        Public ReadOnly Week As Integer
        Public ReadOnly Year As Integer

        Public Sub New(ByVal week As Integer, ByVal year As Integer)
            Me.Week = week
            Me.Year = year
        End Sub

        Public Overrides Function ToString() As String
            Return String.Format("KW {0} {1}", Me.Week, Me.Year)
        End Function
    End Structure

    ''' <summary>
    ''' The gap between two consecutive week-1 Mondays is 364 or 371 days, giving 52 or 53 weeks.
    ''' </summary>
    Public Shared Function GetNumberOfCalenderWeeks(ByVal year As Integer) As Integer
        Dim numberOfDays As TimeSpan = GetStartOfCalendarWeek(year + 1, 1).Subtract(GetStartOfCalendarWeek(year, 1))
        Return numberOfDays.Days \ 7
    End Function

    ''' <summary>
    ''' Dates on or after next year's week-1 Monday fall in week 1 of the next year. Dates before
    ''' this year's week-1 Monday fall in the last week of the previous year. All others count whole
    ''' weeks from this year's week-1 Monday.
    ''' </summary>
    Public Shared Function GetCalendarWeek(ByVal dateOfInterest As Date) As CalendarWeek
        Dim year As Integer = dateOfInterest.Year
        Dim firstInYear As Date = GetStartOfCalendarWeek(year, 1)
        Dim firstNextYear As Date = GetStartOfCalendarWeek(year + 1, 1)

        If (dateOfInterest >= firstNextYear) Then
            Return New CalendarWeek(1, year + 1)
        ElseIf (dateOfInterest >= firstInYear) Then
            Return New CalendarWeek(dateOfInterest.Subtract(firstInYear).Days \ 7 + 1, year)
        Else
            Return New CalendarWeek(GetNumberOfCalenderWeeks(year - 1), year - 1)
        End If
    End Function
#End Region

#Region "DateiZugriff"
    ''' <summary>
    ''' Tries to open the file exclusively for reading and writing; any exception, including a
    ''' permission error, counts as open. A missing file returns False.
    ''' </summary>
    Public Function DateiGeöffnet(ByVal file As String) As Boolean
        Dim isOpen As Boolean = False
        If IO.File.Exists(file) Then
            Try
                Dim ff As Short = FreeFile()
                FileOpen(ff, file, OpenMode.Binary, OpenAccess.ReadWrite, OpenShare.LockReadWrite)
                FileClose(ff)
            Catch
                isOpen = True
            End Try
        End If
        Return isOpen
    End Function
#End Region
End Class
