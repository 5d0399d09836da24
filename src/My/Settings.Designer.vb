Option Strict On
Option Explicit On

Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "17.12.0.0"),
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

#Region "Funktion zum automatischen Speichern von My.Settings"
#If _MyType = "WindowsForms" Then
        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
        Private Shared Sub AutoSaveSettings(sender As Global.System.Object, e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub
#End If
#End Region

        Public Shared ReadOnly Property [Default]() As MySettings
            Get

#If _MyType = "WindowsForms" Then
                If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("SYDENOR-Dienstplan")>
        Public ReadOnly Property Programmname() As String
            Get
                Return CType(Me("Programmname"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("8.02")>
        Public ReadOnly Property Programmversion() As String
            Get
                Return CType(Me("Programmversion"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("49.90")>
        Public ReadOnly Property Preis() As String
            Get
                Return CType(Me("Preis"), String)
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property AnsichtSeitenbreite() As Boolean
            Get
                Return CType(Me("AnsichtSeitenbreite"), Boolean)
            End Get
            Set(value As Boolean)
                Me("AnsichtSeitenbreite") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>
        Public Property FormmainPos() As Global.System.Drawing.Point
            Get
                Return CType(Me("FormmainPos"), Global.System.Drawing.Point)
            End Get
            Set(value As Global.System.Drawing.Point)
                Me("FormmainPos") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("800, 600")>
        Public Property FormmainSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("FormmainSize"), Global.System.Drawing.Size)
            End Get
            Set(value As Global.System.Drawing.Size)
                Me("FormmainSize") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0.5")>
        Public Property Zoom() As Single
            Get
                Return CType(Me("Zoom"), Single)
            End Get
            Set(value As Single)
                Me("Zoom") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("100")>
        Public Property DruckProzentX() As Decimal
            Get
                Return CType(Me("DruckProzentX"), Decimal)
            End Get
            Set(value As Decimal)
                Me("DruckProzentX") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("100")>
        Public Property DruckProzentY() As Decimal
            Get
                Return CType(Me("DruckProzentY"), Decimal)
            End Get
            Set(value As Decimal)
                Me("DruckProzentY") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property DruckJustierungX() As Decimal
            Get
                Return CType(Me("DruckJustierungX"), Decimal)
            End Get
            Set(value As Decimal)
                Me("DruckJustierungX") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property DruckJustierungY() As Decimal
            Get
                Return CType(Me("DruckJustierungY"), Decimal)
            End Get
            Set(value As Decimal)
                Me("DruckJustierungY") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property DruckLeerzeile() As Boolean
            Get
                Return CType(Me("DruckLeerzeile"), Boolean)
            End Get
            Set(value As Boolean)
                Me("DruckLeerzeile") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property DruckStatistikTag() As Boolean
            Get
                Return CType(Me("DruckStatistikTag"), Boolean)
            End Get
            Set(value As Boolean)
                Me("DruckStatistikTag") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property DruckStatistikTeam() As Boolean
            Get
                Return CType(Me("DruckStatistikTeam"), Boolean)
            End Get
            Set(value As Boolean)
                Me("DruckStatistikTeam") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property DruckStatistikMitarbeiter() As Boolean
            Get
                Return CType(Me("DruckStatistikMitarbeiter"), Boolean)
            End Get
            Set(value As Boolean)
                Me("DruckStatistikMitarbeiter") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property DruckDienstplan() As Boolean
            Get
                Return CType(Me("DruckDienstplan"), Boolean)
            End Get
            Set(value As Boolean)
                Me("DruckDienstplan") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property DruckZeitkonten() As Boolean
            Get
                Return CType(Me("DruckZeitkonten"), Boolean)
            End Get
            Set(value As Boolean)
                Me("DruckZeitkonten") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property Planen() As Boolean
            Get
                Return CType(Me("Planen"), Boolean)
            End Get
            Set(value As Boolean)
                Me("Planen") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property DialogMeinung() As Boolean
            Get
                Return CType(Me("DialogMeinung"), Boolean)
            End Get
            Set(value As Boolean)
                Me("DialogMeinung") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property AnzeigeMitarbeiter() As Boolean
            Get
                Return CType(Me("AnzeigeMitarbeiter"), Boolean)
            End Get
            Set(value As Boolean)
                Me("AnzeigeMitarbeiter") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property AnzeigeLegende() As Boolean
            Get
                Return CType(Me("AnzeigeLegende"), Boolean)
            End Get
            Set(value As Boolean)
                Me("AnzeigeLegende") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property AnzeigeAnwesenheit() As Boolean
            Get
                Return CType(Me("AnzeigeAnwesenheit"), Boolean)
            End Get
            Set(value As Boolean)
                Me("AnzeigeAnwesenheit") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property ImmerSpeichern() As Boolean
            Get
                Return CType(Me("ImmerSpeichern"), Boolean)
            End Get
            Set(value As Boolean)
                Me("ImmerSpeichern") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property DateiDefault() As String
            Get
                Return CType(Me("DateiDefault"), String)
            End Get
            Set(value As String)
                Me("DateiDefault") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property DateiLast1() As String
            Get
                Return CType(Me("DateiLast1"), String)
            End Get
            Set(value As String)
                Me("DateiLast1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property DateiLast2() As String
            Get
                Return CType(Me("DateiLast2"), String)
            End Get
            Set(value As String)
                Me("DateiLast2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property DateiLast3() As String
            Get
                Return CType(Me("DateiLast3"), String)
            End Get
            Set(value As String)
                Me("DateiLast3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property DateiLast4() As String
            Get
                Return CType(Me("DateiLast4"), String)
            End Get
            Set(value As String)
                Me("DateiLast4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property DateiLast5() As String
            Get
                Return CType(Me("DateiLast5"), String)
            End Get
            Set(value As String)
                Me("DateiLast5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property Anzeige3D() As Boolean
            Get
                Return CType(Me("Anzeige3D"), Boolean)
            End Get
            Set(value As Boolean)
                Me("Anzeige3D") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("80")>
        Public Property Anzeige3DStärke() As Decimal
            Get
                Return CType(Me("Anzeige3DStärke"), Decimal)
            End Get
            Set(value As Decimal)
                Me("Anzeige3DStärke") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property Backupdatei() As Boolean
            Get
                Return CType(Me("Backupdatei"), Boolean)
            End Get
            Set(value As Boolean)
                Me("Backupdatei") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property BackupdateiTag() As Boolean
            Get
                Return CType(Me("BackupdateiTag"), Boolean)
            End Get
            Set(value As Boolean)
                Me("BackupdateiTag") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property Programmstart() As Integer
            Get
                Return CType(Me("Programmstart"), Integer)
            End Get
            Set(value As Integer)
                Me("Programmstart") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property DienstplanTeamGewählt() As Boolean
            Get
                Return CType(Me("DienstplanTeamGewählt"), Boolean)
            End Get
            Set(value As Boolean)
                Me("DienstplanTeamGewählt") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property DruckDatum() As Boolean
            Get
                Return CType(Me("DruckDatum"), Boolean)
            End Get
            Set(value As Boolean)
                Me("DruckDatum") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property BackupVerzeichnis() As String
            Get
                Return CType(Me("BackupVerzeichnis"), String)
            End Get
            Set(value As String)
                Me("BackupVerzeichnis") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("meineMail@absender.de")>
        Public Property MailVon() As String
            Get
                Return CType(Me("MailVon"), String)
            End Get
            Set(value As String)
                Me("MailVon") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Zieladresse@empfaenger.de")>
        Public Property MailTo() As String
            Get
                Return CType(Me("MailTo"), String)
            End Get
            Set(value As String)
                Me("MailTo") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("SYDENOR Dienstplan")>
        Public Property MailBetreff() As String
            Get
                Return CType(Me("MailBetreff"), String)
            End Get
            Set(value As String)
                Me("MailBetreff") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Meine Nachricht")>
        Public Property MailText() As String
            Get
                Return CType(Me("MailText"), String)
            End Get
            Set(value As String)
                Me("MailText") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property NurLesen() As Boolean
            Get
                Return CType(Me("NurLesen"), Boolean)
            End Get
            Set(value As Boolean)
                Me("NurLesen") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property FrageExclusiv() As Boolean
            Get
                Return CType(Me("FrageExclusiv"), Boolean)
            End Get
            Set(value As Boolean)
                Me("FrageExclusiv") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property NichtGezahlt() As Boolean
            Get
                Return CType(Me("NichtGezahlt"), Boolean)
            End Get
            Set(value As Boolean)
                Me("NichtGezahlt") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property UpdatePfad() As String
            Get
                Return CType(Me("UpdatePfad"), String)
            End Get
            Set(value As String)
                Me("UpdatePfad") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property UpdateVorhanden() As String
            Get
                Return CType(Me("UpdateVorhanden"), String)
            End Get
            Set(value As String)
                Me("UpdateVorhanden") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property ProgrammStartAnzahl() As Integer
            Get
                Return CType(Me("ProgrammStartAnzahl"), Integer)
            End Get
            Set(value As Integer)
                Me("ProgrammStartAnzahl") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property UpdateZähler() As Integer
            Get
                Return CType(Me("UpdateZähler"), Integer)
            End Get
            Set(value As Integer)
                Me("UpdateZähler") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property Verzeichnis() As String
            Get
                Return CType(Me("Verzeichnis"), String)
            End Get
            Set(value As String)
                Me("Verzeichnis") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString), Global.System.Configuration.DefaultSettingValueAttribute("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=|DataDirectory|\dravavik.mdb")>
        Public ReadOnly Property ConnectionString() As String
            Get
                Return CType(Me("ConnectionString"), String)
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Print to PDF")>
        Public Property PDF() As String
            Get
                Return CType(Me("PDF"), String)
            End Get
            Set(value As String)
                Me("PDF") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property PDFPfad() As String
            Get
                Return CType(Me("PDFPfad"), String)
            End Get
            Set(value As String)
                Me("PDFPfad") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("MeineAdresse@domain.de")>
        Public Property MailAbsender() As String
            Get
                Return CType(Me("MailAbsender"), String)
            End Get
            Set(value As String)
                Me("MailAbsender") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property MailIstOutlook() As Boolean
            Get
                Return CType(Me("MailIstOutlook"), Boolean)
            End Get
            Set(value As Boolean)
                Me("MailIstOutlook") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property MailBenutzer() As String
            Get
                Return CType(Me("MailBenutzer"), String)
            End Get
            Set(value As String)
                Me("MailBenutzer") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property P() As String
            Get
                Return CType(Me("P"), String)
            End Get
            Set(value As String)
                Me("P") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("smtpserver.de")>
        Public Property MailServer() As String
            Get
                Return CType(Me("MailServer"), String)
            End Get
            Set(value As String)
                Me("MailServer") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("587")>
        Public Property MailPort() As String
            Get
                Return CType(Me("MailPort"), String)
            End Get
            Set(value As String)
                Me("MailPort") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property MailAnhang() As Boolean
            Get
                Return CType(Me("MailAnhang"), Boolean)
            End Get
            Set(value As Boolean)
                Me("MailAnhang") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property MailEmpfänger() As String
            Get
                Return CType(Me("MailEmpfänger"), String)
            End Get
            Set(value As String)
                Me("MailEmpfänger") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property FormmainVollbild() As Boolean
            Get
                Return CType(Me("FormmainVollbild"), Boolean)
            End Get
            Set(value As Boolean)
                Me("FormmainVollbild") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property Landwahl() As String
            Get
                Return CType(Me("Landwahl"), String)
            End Get
            Set(value As String)
                Me("Landwahl") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.DravaVik.My.MySettings
            Get
                Return Global.DravaVik.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
