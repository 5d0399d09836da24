<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FormMail
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.PanelEinstellungen = New System.Windows.Forms.Panel()
        Me.ButtonEinstellungOK = New System.Windows.Forms.Button()
        Me.TextBoxPort = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBoxServer = New System.Windows.Forms.TextBox()
        Me.TextBoxPasswort = New System.Windows.Forms.MaskedTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBoxBenutzer = New System.Windows.Forms.TextBox()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CheckBoxAnhang = New System.Windows.Forms.CheckBox()
        Me.ComboBoxAuswahl = New System.Windows.Forms.ComboBox()
        Me.ButtonEinstellungen = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBoxBetreff = New System.Windows.Forms.TextBox()
        Me.TextBoxEmpfänger = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ButtonAbbruch = New System.Windows.Forms.Button()
        Me.ButtonSenden = New System.Windows.Forms.Button()
        Me.TextBoxAbsender = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBoxText = New System.Windows.Forms.TextBox()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DatumToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemRechnungsdatum = New System.Windows.Forms.ToolStripMenuItem()
        Me.FälligkeitsdatumToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RechnungsnummerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KundennummerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnredeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VornameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NachnameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OffenerBetragToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RechnungsbetragToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MahngebührToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BetragMitGebührenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PanelEinstellungen.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelEinstellungen
        '
        Me.PanelEinstellungen.Controls.Add(Me.ButtonEinstellungOK)
        Me.PanelEinstellungen.Controls.Add(Me.TextBoxPort)
        Me.PanelEinstellungen.Controls.Add(Me.Label7)
        Me.PanelEinstellungen.Controls.Add(Me.Label6)
        Me.PanelEinstellungen.Controls.Add(Me.TextBoxServer)
        Me.PanelEinstellungen.Controls.Add(Me.TextBoxPasswort)
        Me.PanelEinstellungen.Controls.Add(Me.Label5)
        Me.PanelEinstellungen.Controls.Add(Me.Label4)
        Me.PanelEinstellungen.Controls.Add(Me.TextBoxBenutzer)
        Me.PanelEinstellungen.Controls.Add(Me.RadioButton2)
        Me.PanelEinstellungen.Controls.Add(Me.RadioButton1)
        Me.PanelEinstellungen.Location = New System.Drawing.Point(954, 0)
        Me.PanelEinstellungen.Name = "PanelEinstellungen"
        Me.PanelEinstellungen.Size = New System.Drawing.Size(936, 652)
        Me.PanelEinstellungen.TabIndex = 123
        '
        'ButtonEinstellungOK
        '
        Me.ButtonEinstellungOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonEinstellungOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEinstellungOK.Location = New System.Drawing.Point(704, 585)
        Me.ButtonEinstellungOK.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonEinstellungOK.Name = "ButtonEinstellungOK"
        Me.ButtonEinstellungOK.Size = New System.Drawing.Size(192, 60)
        Me.ButtonEinstellungOK.TabIndex = 115
        Me.ButtonEinstellungOK.Text = "Ok"
        Me.ButtonEinstellungOK.UseVisualStyleBackColor = True
        '
        'TextBoxPort
        '
        Me.TextBoxPort.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "MailPort", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxPort.Location = New System.Drawing.Point(360, 294)
        Me.TextBoxPort.Name = "TextBoxPort"
        Me.TextBoxPort.Size = New System.Drawing.Size(100, 31)
        Me.TextBoxPort.TabIndex = 10
        Me.TextBoxPort.Text = My.MySettings.Default.MailPort
        Me.ToolTip1.SetToolTip(Me.TextBoxPort, "Der Port ist normal 587, kann aber je nach Anbieter anders lauten.")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(105, 297)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(51, 25)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Port"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(105, 237)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(130, 25)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Smtp Server"
        '
        'TextBoxServer
        '
        Me.TextBoxServer.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "MailServer", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxServer.Location = New System.Drawing.Point(360, 234)
        Me.TextBoxServer.Name = "TextBoxServer"
        Me.TextBoxServer.Size = New System.Drawing.Size(480, 31)
        Me.TextBoxServer.TabIndex = 7
        Me.TextBoxServer.Text = My.MySettings.Default.MailServer
        Me.ToolTip1.SetToolTip(Me.TextBoxServer, "Der Ausgangsserver Ihres Anbieters. Fängt meistens mit smpt.....de. an")
        '
        'TextBoxPasswort
        '
        Me.TextBoxPasswort.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "P", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxPasswort.Location = New System.Drawing.Point(360, 179)
        Me.TextBoxPasswort.Name = "TextBoxPasswort"
        Me.TextBoxPasswort.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBoxPasswort.Size = New System.Drawing.Size(480, 31)
        Me.TextBoxPasswort.TabIndex = 6
        Me.TextBoxPasswort.Text = My.MySettings.Default.P
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(105, 185)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 25)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Passwort"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(105, 130)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(151, 25)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Benutzername"
        '
        'TextBoxBenutzer
        '
        Me.TextBoxBenutzer.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "MailBenutzer", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxBenutzer.Location = New System.Drawing.Point(360, 124)
        Me.TextBoxBenutzer.Name = "TextBoxBenutzer"
        Me.TextBoxBenutzer.Size = New System.Drawing.Size(480, 31)
        Me.TextBoxBenutzer.TabIndex = 2
        Me.TextBoxBenutzer.Text = My.MySettings.Default.MailBenutzer
        Me.ToolTip1.SetToolTip(Me.TextBoxBenutzer, "Anmeldedaten auf das Pop3 E-Mail Konto")
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(53, 373)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(259, 29)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Mit Outlook versenden"
        Me.ToolTip1.SetToolTip(Me.RadioButton2, "Wenn Outlook installiert ist, kann auch darüber versendet werden.")
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(53, 64)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(457, 29)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "SMTP (Versand über Ihr Pop3 E-Mailkonto)"
        Me.ToolTip1.SetToolTip(Me.RadioButton1, "Es wird direkt über das Postfach versendet. Der Zugriff über Pop3 muss beim Anbie" &
        "ter aktiviert sein. Die Einstelldaten erhalten Sie vom Anbieter.")
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.CheckBoxAnhang)
        Me.Panel1.Controls.Add(Me.ComboBoxAuswahl)
        Me.Panel1.Controls.Add(Me.ButtonEinstellungen)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.TextBoxBetreff)
        Me.Panel1.Controls.Add(Me.TextBoxEmpfänger)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.ButtonAbbruch)
        Me.Panel1.Controls.Add(Me.ButtonSenden)
        Me.Panel1.Controls.Add(Me.TextBoxAbsender)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.TextBoxText)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(10)
        Me.Panel1.Size = New System.Drawing.Size(936, 652)
        Me.Panel1.TabIndex = 124
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(45, 234)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(103, 25)
        Me.Label8.TabIndex = 136
        Me.Label8.Text = "Nachricht"
        '
        'CheckBoxAnhang
        '
        Me.CheckBoxAnhang.AutoSize = True
        Me.CheckBoxAnhang.Location = New System.Drawing.Point(50, 516)
        Me.CheckBoxAnhang.Name = "CheckBoxAnhang"
        Me.CheckBoxAnhang.Size = New System.Drawing.Size(325, 29)
        Me.CheckBoxAnhang.TabIndex = 135
        Me.CheckBoxAnhang.Text = "Dokument als PDF anhängen"
        Me.ToolTip1.SetToolTip(Me.CheckBoxAnhang, "Die Rechnung wird als PDF-Datei angehängt.")
        Me.CheckBoxAnhang.UseVisualStyleBackColor = True
        Me.CheckBoxAnhang.Visible = False
        '
        'ComboBoxAuswahl
        '
        Me.ComboBoxAuswahl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxAuswahl.FormattingEnabled = True
        Me.ComboBoxAuswahl.Items.AddRange(New Object() {"Rechnung", "Mahnung", "Eigene Mail"})
        Me.ComboBoxAuswahl.Location = New System.Drawing.Point(395, 130)
        Me.ComboBoxAuswahl.Name = "ComboBoxAuswahl"
        Me.ComboBoxAuswahl.Size = New System.Drawing.Size(514, 33)
        Me.ComboBoxAuswahl.TabIndex = 134
        '
        'ButtonEinstellungen
        '
        Me.ButtonEinstellungen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonEinstellungen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEinstellungen.Location = New System.Drawing.Point(250, 575)
        Me.ButtonEinstellungen.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonEinstellungen.Name = "ButtonEinstellungen"
        Me.ButtonEinstellungen.Size = New System.Drawing.Size(192, 60)
        Me.ButtonEinstellungen.TabIndex = 133
        Me.ButtonEinstellungen.Text = "Einstellungen"
        Me.ToolTip1.SetToolTip(Me.ButtonEinstellungen, "Hier können Sie die Postfachdaten ändern")
        Me.ButtonEinstellungen.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(45, 187)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 25)
        Me.Label3.TabIndex = 130
        Me.Label3.Text = "Betreff"
        '
        'TextBoxBetreff
        '
        Me.TextBoxBetreff.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "MailBetreff", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxBetreff.Location = New System.Drawing.Point(149, 184)
        Me.TextBoxBetreff.MaxLength = 256
        Me.TextBoxBetreff.Name = "TextBoxBetreff"
        Me.TextBoxBetreff.Size = New System.Drawing.Size(760, 31)
        Me.TextBoxBetreff.TabIndex = 129
        Me.TextBoxBetreff.Text = My.MySettings.Default.MailBetreff
        Me.ToolTip1.SetToolTip(Me.TextBoxBetreff, "Betreffzeile der Nachricht")
        '
        'TextBoxEmpfänger
        '
        Me.TextBoxEmpfänger.Location = New System.Drawing.Point(395, 80)
        Me.TextBoxEmpfänger.MaxLength = 50
        Me.TextBoxEmpfänger.Name = "TextBoxEmpfänger"
        Me.TextBoxEmpfänger.Size = New System.Drawing.Size(514, 31)
        Me.TextBoxEmpfänger.TabIndex = 128
        Me.ToolTip1.SetToolTip(Me.TextBoxEmpfänger, "Die E-Mailadresse des Kunden")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(45, 83)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(116, 25)
        Me.Label2.TabIndex = 127
        Me.Label2.Text = "Empfänger"
        '
        'ButtonAbbruch
        '
        Me.ButtonAbbruch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonAbbruch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAbbruch.Location = New System.Drawing.Point(50, 575)
        Me.ButtonAbbruch.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonAbbruch.Name = "ButtonAbbruch"
        Me.ButtonAbbruch.Size = New System.Drawing.Size(192, 60)
        Me.ButtonAbbruch.TabIndex = 126
        Me.ButtonAbbruch.Text = "Abbruch"
        Me.ButtonAbbruch.UseVisualStyleBackColor = True
        '
        'ButtonSenden
        '
        Me.ButtonSenden.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonSenden.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSenden.Location = New System.Drawing.Point(717, 575)
        Me.ButtonSenden.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonSenden.Name = "ButtonSenden"
        Me.ButtonSenden.Size = New System.Drawing.Size(192, 60)
        Me.ButtonSenden.TabIndex = 125
        Me.ButtonSenden.Text = "Senden"
        Me.ToolTip1.SetToolTip(Me.ButtonSenden, "Senden der E-Mail")
        Me.ButtonSenden.UseVisualStyleBackColor = True
        '
        'TextBoxAbsender
        '
        Me.TextBoxAbsender.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "MailAbsender", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxAbsender.Location = New System.Drawing.Point(395, 31)
        Me.TextBoxAbsender.MaxLength = 50
        Me.TextBoxAbsender.Name = "TextBoxAbsender"
        Me.TextBoxAbsender.Size = New System.Drawing.Size(514, 31)
        Me.TextBoxAbsender.TabIndex = 124
        Me.TextBoxAbsender.Text = My.MySettings.Default.MailAbsender
        Me.ToolTip1.SetToolTip(Me.TextBoxAbsender, "Ihre Sendemailadresse")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(45, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 25)
        Me.Label1.TabIndex = 123
        Me.Label1.Text = "Absender"
        '
        'TextBoxText
        '
        Me.TextBoxText.AcceptsReturn = True
        Me.TextBoxText.AcceptsTab = True
        Me.TextBoxText.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "MailText", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxText.Location = New System.Drawing.Point(50, 272)
        Me.TextBoxText.MaxLength = 1024
        Me.TextBoxText.Multiline = True
        Me.TextBoxText.Name = "TextBoxText"
        Me.TextBoxText.Size = New System.Drawing.Size(859, 233)
        Me.TextBoxText.TabIndex = 132
        Me.TextBoxText.Text = My.MySettings.Default.MailText
        Me.ToolTip1.SetToolTip(Me.TextBoxText, "Der Nachrichtentext der E-Mail.")
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5, Me.ToolStripMenuItem6, Me.ToolStripMenuItem7, Me.ToolStripMenuItem8, Me.ToolStripMenuItem9, Me.ToolStripMenuItem10, Me.ToolStripMenuItem11, Me.ToolStripMenuItem12})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(313, 460)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(312, 38)
        Me.ToolStripMenuItem1.Text = "Datum"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(312, 38)
        Me.ToolStripMenuItem2.Text = "Rechnungsdatum"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(312, 38)
        Me.ToolStripMenuItem3.Text = "Fälligkeitsdatum"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(312, 38)
        Me.ToolStripMenuItem4.Text = "Rechnungsnummer"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(312, 38)
        Me.ToolStripMenuItem5.Text = "Kundennummer"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(312, 38)
        Me.ToolStripMenuItem6.Text = "Anrede"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(312, 38)
        Me.ToolStripMenuItem7.Text = "Vorname"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(312, 38)
        Me.ToolStripMenuItem8.Text = "Nachname"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(312, 38)
        Me.ToolStripMenuItem9.Text = "offener Betrag"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(312, 38)
        Me.ToolStripMenuItem10.Text = "Rechnungsbetrag"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(312, 38)
        Me.ToolStripMenuItem11.Text = "Mahngebühr"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(312, 38)
        Me.ToolStripMenuItem12.Text = "Betrag mit Gebühren"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DatumToolStripMenuItem, Me.ToolStripMenuItemRechnungsdatum, Me.FälligkeitsdatumToolStripMenuItem, Me.RechnungsnummerToolStripMenuItem, Me.KundennummerToolStripMenuItem, Me.AnredeToolStripMenuItem, Me.VornameToolStripMenuItem, Me.NachnameToolStripMenuItem, Me.OffenerBetragToolStripMenuItem, Me.RechnungsbetragToolStripMenuItem, Me.MahngebührToolStripMenuItem, Me.BetragMitGebührenToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(313, 460)
        '
        'DatumToolStripMenuItem
        '
        Me.DatumToolStripMenuItem.Name = "DatumToolStripMenuItem"
        Me.DatumToolStripMenuItem.Size = New System.Drawing.Size(312, 38)
        Me.DatumToolStripMenuItem.Text = "Datum"
        '
        'ToolStripMenuItemRechnungsdatum
        '
        Me.ToolStripMenuItemRechnungsdatum.Name = "ToolStripMenuItemRechnungsdatum"
        Me.ToolStripMenuItemRechnungsdatum.Size = New System.Drawing.Size(312, 38)
        Me.ToolStripMenuItemRechnungsdatum.Text = "Rechnungsdatum"
        '
        'FälligkeitsdatumToolStripMenuItem
        '
        Me.FälligkeitsdatumToolStripMenuItem.Name = "FälligkeitsdatumToolStripMenuItem"
        Me.FälligkeitsdatumToolStripMenuItem.Size = New System.Drawing.Size(312, 38)
        Me.FälligkeitsdatumToolStripMenuItem.Text = "Fälligkeitsdatum"
        '
        'RechnungsnummerToolStripMenuItem
        '
        Me.RechnungsnummerToolStripMenuItem.Name = "RechnungsnummerToolStripMenuItem"
        Me.RechnungsnummerToolStripMenuItem.Size = New System.Drawing.Size(312, 38)
        Me.RechnungsnummerToolStripMenuItem.Text = "Rechnungsnummer"
        '
        'KundennummerToolStripMenuItem
        '
        Me.KundennummerToolStripMenuItem.Name = "KundennummerToolStripMenuItem"
        Me.KundennummerToolStripMenuItem.Size = New System.Drawing.Size(312, 38)
        Me.KundennummerToolStripMenuItem.Text = "Kundennummer"
        '
        'AnredeToolStripMenuItem
        '
        Me.AnredeToolStripMenuItem.Name = "AnredeToolStripMenuItem"
        Me.AnredeToolStripMenuItem.Size = New System.Drawing.Size(312, 38)
        Me.AnredeToolStripMenuItem.Text = "Anrede"
        '
        'VornameToolStripMenuItem
        '
        Me.VornameToolStripMenuItem.Name = "VornameToolStripMenuItem"
        Me.VornameToolStripMenuItem.Size = New System.Drawing.Size(312, 38)
        Me.VornameToolStripMenuItem.Text = "Vorname"
        '
        'NachnameToolStripMenuItem
        '
        Me.NachnameToolStripMenuItem.Name = "NachnameToolStripMenuItem"
        Me.NachnameToolStripMenuItem.Size = New System.Drawing.Size(312, 38)
        Me.NachnameToolStripMenuItem.Text = "Nachname"
        '
        'OffenerBetragToolStripMenuItem
        '
        Me.OffenerBetragToolStripMenuItem.Name = "OffenerBetragToolStripMenuItem"
        Me.OffenerBetragToolStripMenuItem.Size = New System.Drawing.Size(312, 38)
        Me.OffenerBetragToolStripMenuItem.Text = "offener Betrag"
        '
        'RechnungsbetragToolStripMenuItem
        '
        Me.RechnungsbetragToolStripMenuItem.Name = "RechnungsbetragToolStripMenuItem"
        Me.RechnungsbetragToolStripMenuItem.Size = New System.Drawing.Size(312, 38)
        Me.RechnungsbetragToolStripMenuItem.Text = "Rechnungsbetrag"
        '
        'MahngebührToolStripMenuItem
        '
        Me.MahngebührToolStripMenuItem.Name = "MahngebührToolStripMenuItem"
        Me.MahngebührToolStripMenuItem.Size = New System.Drawing.Size(312, 38)
        Me.MahngebührToolStripMenuItem.Text = "Mahngebühr"
        '
        'BetragMitGebührenToolStripMenuItem
        '
        Me.BetragMitGebührenToolStripMenuItem.Name = "BetragMitGebührenToolStripMenuItem"
        Me.BetragMitGebührenToolStripMenuItem.Size = New System.Drawing.Size(312, 38)
        Me.BetragMitGebührenToolStripMenuItem.Text = "Betrag mit Gebühren"
        '
        'FormMail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(12.0!, 25.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(2856, 784)
        Me.Controls.Add(Me.PanelEinstellungen)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormMail"
        Me.Padding = New System.Windows.Forms.Padding(15)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "E-Mail senden"
        Me.TopMost = True
        Me.PanelEinstellungen.ResumeLayout(False)
        Me.PanelEinstellungen.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelEinstellungen As Panel
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents Label4 As Label
    Friend WithEvents TextBoxBenutzer As TextBox
    Friend WithEvents TextBoxPasswort As MaskedTextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents TextBoxPort As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents TextBoxServer As TextBox
    Friend WithEvents ButtonEinstellungOK As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents ButtonEinstellungen As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents TextBoxBetreff As TextBox
    Friend WithEvents TextBoxEmpfänger As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents ButtonAbbruch As Button
    Friend WithEvents ButtonSenden As Button
    Friend WithEvents TextBoxAbsender As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents TextBoxText As TextBox
    Friend WithEvents ComboBoxAuswahl As ComboBox
    Friend WithEvents CheckBoxAnhang As CheckBox
    Friend WithEvents PrintDocument1 As Printing.PrintDocument
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents DatumToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemRechnungsdatum As ToolStripMenuItem
    Friend WithEvents FälligkeitsdatumToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RechnungsnummerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents KundennummerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AnredeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VornameToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NachnameToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OffenerBetragToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RechnungsbetragToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MahngebührToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BetragMitGebührenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Label8 As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents ContextMenuStrip2 As ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As ToolStripMenuItem

End Class
