<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormOptionen
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ButtonOk = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.ComboBoxMonat = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CheckBoxFeiertag = New System.Windows.Forms.CheckBox()
        Me.CheckBoxSonntag = New System.Windows.Forms.CheckBox()
        Me.CheckBoxSamstag = New System.Windows.Forms.CheckBox()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.CheckBoxLesendÖffnen = New System.Windows.Forms.CheckBox()
        Me.CheckBoxExclusiv = New System.Windows.Forms.CheckBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.ButtonBackupverzeichnis = New System.Windows.Forms.Button()
        Me.TextBoxBackupverzeichnis = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ButtonVerzeichnis = New System.Windows.Forms.Button()
        Me.CheckBoxBackupdatei = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxBackup = New System.Windows.Forms.CheckBox()
        Me.TextBoxVerzeichnis = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.NumericUpDownHoehe = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.NumericUpDownBreite = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.NumericUpDownNamen = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.NumericUpDownOben = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownLinks = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.NumericUpDownBoxRahmenStärke = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown3D = New System.Windows.Forms.NumericUpDown()
        Me.CheckBox3D = New System.Windows.Forms.CheckBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.ButtonFarbeRahmenlinie = New System.Windows.Forms.Button()
        Me.ButtonFarbeRahmen = New System.Windows.Forms.Button()
        Me.ButtonSchriftart = New System.Windows.Forms.Button()
        Me.ButtonFarbeSchrift = New System.Windows.Forms.Button()
        Me.LabelRahmenlinieFarbe = New System.Windows.Forms.Label()
        Me.LabelRahmenfarbe = New System.Windows.Forms.Label()
        Me.LabelSchriftfarbe = New System.Windows.Forms.Label()
        Me.LabelSchriftart = New System.Windows.Forms.Label()
        Me.ListBoxAuswahlBox = New System.Windows.Forms.ListBox()
        Me.CheckBoxAbwesenheit = New System.Windows.Forms.CheckBox()
        Me.TextBoxKurzbezeichnung = New System.Windows.Forms.TextBox()
        Me.TextBoxBezeichnung = New System.Windows.Forms.TextBox()
        Me.LabelBezeichnungKurz = New System.Windows.Forms.Label()
        Me.LabelBezeichnung = New System.Windows.Forms.Label()
        Me.LabelBeschreibung = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.TextBoxSchichtKurzbezeichnung = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TextBoxSchichtBezeichnung = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.DateTimePicker8 = New System.Windows.Forms.DateTimePicker()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.DateTimePicker7 = New System.Windows.Forms.DateTimePicker()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.DateTimePicker6 = New System.Windows.Forms.DateTimePicker()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.DateTimePicker5 = New System.Windows.Forms.DateTimePicker()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.DateTimePicker4 = New System.Windows.Forms.DateTimePicker()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.DateTimePicker3 = New System.Windows.Forms.DateTimePicker()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ComboBoxSchicht = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.CheckBoxSchicht = New System.Windows.Forms.CheckBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.NumericUpDownAutoTagEintrag = New System.Windows.Forms.NumericUpDown()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.ComboBoxAutoEintrag = New System.Windows.Forms.ComboBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.TextBoxAutoName = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.NumericUpDownAutoNummer = New System.Windows.Forms.NumericUpDown()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.NumericUpDownAutoAnzahlTage = New System.Windows.Forms.NumericUpDown()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TextBoxAutoVorschau = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.ButtonÜbernehmen = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.NumericUpDownHoehe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownBreite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownNamen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownOben, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownLinks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.NumericUpDownBoxRahmenStärke, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown3D, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.NumericUpDownAutoTagEintrag, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        CType(Me.NumericUpDownAutoNummer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownAutoAnzahlTage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonOk
        '
        Me.ButtonOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonOk.Location = New System.Drawing.Point(872, 626)
        Me.ButtonOk.Margin = New System.Windows.Forms.Padding(8)
        Me.ButtonOk.Name = "ButtonOk"
        Me.ButtonOk.Size = New System.Drawing.Size(112, 44)
        Me.ButtonOk.TabIndex = 0
        Me.ButtonOk.Text = "Ok"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.TabControl1.HotTrack = True
        Me.TabControl1.Location = New System.Drawing.Point(16, 15)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(968, 600)
        Me.TabControl1.TabIndex = 2
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(8, 39)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(952, 553)
        Me.TabPage1.TabIndex = 4
        Me.TabPage1.Text = "Allgemein"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.ComboBoxMonat)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Location = New System.Drawing.Point(42, 233)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(876, 127)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Monatsstart"
        '
        'ComboBoxMonat
        '
        Me.ComboBoxMonat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMonat.Items.AddRange(New Object() {"Januar", "Februar", "März", "April", "Mai", "Juni", "Juli", "August", "September", "Oktober", "November", "Dezember"})
        Me.ComboBoxMonat.Location = New System.Drawing.Point(528, 61)
        Me.ComboBoxMonat.Name = "ComboBoxMonat"
        Me.ComboBoxMonat.Size = New System.Drawing.Size(336, 33)
        Me.ComboBoxMonat.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(26, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(336, 30)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Erster Monat im Jahr"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CheckBoxFeiertag)
        Me.GroupBox1.Controls.Add(Me.CheckBoxSonntag)
        Me.GroupBox1.Controls.Add(Me.CheckBoxSamstag)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(42, 61)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(876, 127)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Eintrags- und Markierungsmöglichkeiten (Arbeitstage)"
        '
        'CheckBoxFeiertag
        '
        Me.CheckBoxFeiertag.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBoxFeiertag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxFeiertag.Location = New System.Drawing.Point(704, 66)
        Me.CheckBoxFeiertag.Name = "CheckBoxFeiertag"
        Me.CheckBoxFeiertag.Size = New System.Drawing.Size(160, 30)
        Me.CheckBoxFeiertag.TabIndex = 2
        Me.CheckBoxFeiertag.Text = "Feiertag"
        '
        'CheckBoxSonntag
        '
        Me.CheckBoxSonntag.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBoxSonntag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxSonntag.Location = New System.Drawing.Point(364, 66)
        Me.CheckBoxSonntag.Name = "CheckBoxSonntag"
        Me.CheckBoxSonntag.Size = New System.Drawing.Size(144, 30)
        Me.CheckBoxSonntag.TabIndex = 1
        Me.CheckBoxSonntag.Text = "Sonntag"
        '
        'CheckBoxSamstag
        '
        Me.CheckBoxSamstag.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBoxSamstag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxSamstag.Location = New System.Drawing.Point(32, 66)
        Me.CheckBoxSamstag.Name = "CheckBoxSamstag"
        Me.CheckBoxSamstag.Size = New System.Drawing.Size(160, 30)
        Me.CheckBoxSamstag.TabIndex = 0
        Me.CheckBoxSamstag.Text = "Samstag"
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage7.Controls.Add(Me.CheckBoxLesendÖffnen)
        Me.TabPage7.Controls.Add(Me.CheckBoxExclusiv)
        Me.TabPage7.Controls.Add(Me.Label32)
        Me.TabPage7.Controls.Add(Me.ButtonBackupverzeichnis)
        Me.TabPage7.Controls.Add(Me.TextBoxBackupverzeichnis)
        Me.TabPage7.Controls.Add(Me.Label5)
        Me.TabPage7.Controls.Add(Me.ButtonVerzeichnis)
        Me.TabPage7.Controls.Add(Me.CheckBoxBackupdatei)
        Me.TabPage7.Controls.Add(Me.CheckBox1)
        Me.TabPage7.Controls.Add(Me.CheckBoxBackup)
        Me.TabPage7.Controls.Add(Me.TextBoxVerzeichnis)
        Me.TabPage7.Location = New System.Drawing.Point(8, 39)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(952, 553)
        Me.TabPage7.TabIndex = 7
        Me.TabPage7.Text = "Datenanbindung"
        '
        'CheckBoxLesendÖffnen
        '
        Me.CheckBoxLesendÖffnen.AutoSize = True
        Me.CheckBoxLesendÖffnen.Checked = My.MySettings.Default.NurLesen
        Me.CheckBoxLesendÖffnen.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "NurLesen", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxLesendÖffnen.Location = New System.Drawing.Point(54, 137)
        Me.CheckBoxLesendÖffnen.Name = "CheckBoxLesendÖffnen"
        Me.CheckBoxLesendÖffnen.Size = New System.Drawing.Size(499, 29)
        Me.CheckBoxLesendÖffnen.TabIndex = 30
        Me.CheckBoxLesendÖffnen.Text = "Dieser Rechner kann Dateien nur lesend öffnen"
        Me.CheckBoxLesendÖffnen.UseVisualStyleBackColor = True
        '
        'CheckBoxExclusiv
        '
        Me.CheckBoxExclusiv.AutoSize = True
        Me.CheckBoxExclusiv.Location = New System.Drawing.Point(54, 94)
        Me.CheckBoxExclusiv.Name = "CheckBoxExclusiv"
        Me.CheckBoxExclusiv.Size = New System.Drawing.Size(679, 29)
        Me.CheckBoxExclusiv.TabIndex = 29
        Me.CheckBoxExclusiv.Text = "Exclusiver Dateizugriff (Sperren der Datei bei Mehrfachbenutzung)"
        Me.CheckBoxExclusiv.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(48, 354)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(193, 25)
        Me.Label32.TabIndex = 28
        Me.Label32.Text = "Backupverzeichnis"
        '
        'ButtonBackupverzeichnis
        '
        Me.ButtonBackupverzeichnis.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonBackupverzeichnis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonBackupverzeichnis.Location = New System.Drawing.Point(842, 354)
        Me.ButtonBackupverzeichnis.Name = "ButtonBackupverzeichnis"
        Me.ButtonBackupverzeichnis.Size = New System.Drawing.Size(58, 37)
        Me.ButtonBackupverzeichnis.TabIndex = 27
        Me.ButtonBackupverzeichnis.Text = "..."
        '
        'TextBoxBackupverzeichnis
        '
        Me.TextBoxBackupverzeichnis.Location = New System.Drawing.Point(396, 354)
        Me.TextBoxBackupverzeichnis.Name = "TextBoxBackupverzeichnis"
        Me.TextBoxBackupverzeichnis.Size = New System.Drawing.Size(434, 31)
        Me.TextBoxBackupverzeichnis.TabIndex = 26
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(48, 402)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(243, 25)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "Immer diese Datei laden"
        '
        'ButtonVerzeichnis
        '
        Me.ButtonVerzeichnis.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonVerzeichnis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonVerzeichnis.Location = New System.Drawing.Point(842, 402)
        Me.ButtonVerzeichnis.Name = "ButtonVerzeichnis"
        Me.ButtonVerzeichnis.Size = New System.Drawing.Size(58, 37)
        Me.ButtonVerzeichnis.TabIndex = 14
        Me.ButtonVerzeichnis.Text = "..."
        '
        'CheckBoxBackupdatei
        '
        Me.CheckBoxBackupdatei.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBoxBackupdatei.Checked = My.MySettings.Default.Backupdatei
        Me.CheckBoxBackupdatei.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxBackupdatei.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "Backupdatei", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxBackupdatei.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBoxBackupdatei.Location = New System.Drawing.Point(54, 234)
        Me.CheckBoxBackupdatei.Name = "CheckBoxBackupdatei"
        Me.CheckBoxBackupdatei.Size = New System.Drawing.Size(672, 45)
        Me.CheckBoxBackupdatei.TabIndex = 25
        Me.CheckBoxBackupdatei.Text = "Backupdatei beim Speichern erstellen"
        Me.CheckBoxBackupdatei.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        Me.CheckBox1.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox1.Checked = My.MySettings.Default.ImmerSpeichern
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "ImmerSpeichern", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox1.Location = New System.Drawing.Point(54, 179)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(672, 44)
        Me.CheckBox1.TabIndex = 24
        Me.CheckBox1.Text = "Beim Beenden immer speichern"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'CheckBoxBackup
        '
        Me.CheckBoxBackup.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBoxBackup.Checked = My.MySettings.Default.BackupdateiTag
        Me.CheckBoxBackup.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "BackupdateiTag", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxBackup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBoxBackup.Location = New System.Drawing.Point(54, 290)
        Me.CheckBoxBackup.Name = "CheckBoxBackup"
        Me.CheckBoxBackup.Size = New System.Drawing.Size(672, 39)
        Me.CheckBoxBackup.TabIndex = 17
        Me.CheckBoxBackup.Text = "Für jeden Tag eine neue Backupdatei erstellen"
        Me.CheckBoxBackup.UseVisualStyleBackColor = False
        '
        'TextBoxVerzeichnis
        '
        Me.TextBoxVerzeichnis.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "DateiDefault", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxVerzeichnis.Location = New System.Drawing.Point(396, 402)
        Me.TextBoxVerzeichnis.Name = "TextBoxVerzeichnis"
        Me.TextBoxVerzeichnis.Size = New System.Drawing.Size(434, 31)
        Me.TextBoxVerzeichnis.TabIndex = 13
        Me.TextBoxVerzeichnis.Text = My.MySettings.Default.DateiDefault
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Location = New System.Drawing.Point(8, 39)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(952, 553)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Ansicht"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.RadioButton2)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.RadioButton1)
        Me.GroupBox3.Controls.Add(Me.NumericUpDownHoehe)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.NumericUpDownBreite)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.NumericUpDownNamen)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.NumericUpDownOben)
        Me.GroupBox3.Controls.Add(Me.NumericUpDownLinks)
        Me.GroupBox3.Location = New System.Drawing.Point(38, 39)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(874, 338)
        Me.GroupBox3.TabIndex = 24
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Gößen"
        '
        'Label6
        '
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label6.Location = New System.Drawing.Point(16, 258)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(192, 30)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "Seitenausrichtung"
        '
        'RadioButton2
        '
        Me.RadioButton2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RadioButton2.Location = New System.Drawing.Point(444, 249)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(208, 45)
        Me.RadioButton2.TabIndex = 8
        Me.RadioButton2.Text = "Hochformat"
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(18, 65)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(192, 29)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Seitenrand links"
        '
        'Label4
        '
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Location = New System.Drawing.Point(18, 113)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(176, 29)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Seitenrand oben"
        '
        'RadioButton1
        '
        Me.RadioButton1.Checked = True
        Me.RadioButton1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RadioButton1.Location = New System.Drawing.Point(256, 249)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(208, 45)
        Me.RadioButton1.TabIndex = 7
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Querformat"
        '
        'NumericUpDownHoehe
        '
        Me.NumericUpDownHoehe.Location = New System.Drawing.Point(734, 109)
        Me.NumericUpDownHoehe.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDownHoehe.Name = "NumericUpDownHoehe"
        Me.NumericUpDownHoehe.Size = New System.Drawing.Size(128, 31)
        Me.NumericUpDownHoehe.TabIndex = 23
        Me.NumericUpDownHoehe.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label7
        '
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label7.Location = New System.Drawing.Point(18, 161)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(192, 29)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "Namensfeldbreite"
        '
        'NumericUpDownBreite
        '
        Me.NumericUpDownBreite.Location = New System.Drawing.Point(734, 65)
        Me.NumericUpDownBreite.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDownBreite.Name = "NumericUpDownBreite"
        Me.NumericUpDownBreite.Size = New System.Drawing.Size(128, 31)
        Me.NumericUpDownBreite.TabIndex = 22
        Me.NumericUpDownBreite.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label8.Location = New System.Drawing.Point(526, 65)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(192, 29)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "Tagrahmenbreite"
        '
        'NumericUpDownNamen
        '
        Me.NumericUpDownNamen.Location = New System.Drawing.Point(258, 157)
        Me.NumericUpDownNamen.Name = "NumericUpDownNamen"
        Me.NumericUpDownNamen.Size = New System.Drawing.Size(128, 31)
        Me.NumericUpDownNamen.TabIndex = 21
        '
        'Label9
        '
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label9.Location = New System.Drawing.Point(526, 109)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(176, 29)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "Tagrahmenhöhe"
        '
        'NumericUpDownOben
        '
        Me.NumericUpDownOben.Location = New System.Drawing.Point(258, 109)
        Me.NumericUpDownOben.Name = "NumericUpDownOben"
        Me.NumericUpDownOben.Size = New System.Drawing.Size(128, 31)
        Me.NumericUpDownOben.TabIndex = 18
        '
        'NumericUpDownLinks
        '
        Me.NumericUpDownLinks.Location = New System.Drawing.Point(258, 65)
        Me.NumericUpDownLinks.Name = "NumericUpDownLinks"
        Me.NumericUpDownLinks.Size = New System.Drawing.Size(128, 31)
        Me.NumericUpDownLinks.TabIndex = 17
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.NumericUpDownBoxRahmenStärke)
        Me.GroupBox2.Controls.Add(Me.NumericUpDown3D)
        Me.GroupBox2.Controls.Add(Me.CheckBox3D)
        Me.GroupBox2.Location = New System.Drawing.Point(36, 388)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(876, 134)
        Me.GroupBox2.TabIndex = 19
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Allgemein"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(398, 68)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(74, 25)
        Me.Label10.TabIndex = 11
        Me.Label10.Text = "Stärke"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(526, 59)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(129, 25)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Linienstärke"
        '
        'NumericUpDownBoxRahmenStärke
        '
        Me.NumericUpDownBoxRahmenStärke.DecimalPlaces = 2
        Me.NumericUpDownBoxRahmenStärke.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDownBoxRahmenStärke.Location = New System.Drawing.Point(734, 55)
        Me.NumericUpDownBoxRahmenStärke.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.NumericUpDownBoxRahmenStärke.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDownBoxRahmenStärke.Name = "NumericUpDownBoxRahmenStärke"
        Me.NumericUpDownBoxRahmenStärke.Size = New System.Drawing.Size(128, 31)
        Me.NumericUpDownBoxRahmenStärke.TabIndex = 9
        Me.NumericUpDownBoxRahmenStärke.Value = New Decimal(New Integer() {1, 0, 0, 65536})
        '
        'NumericUpDown3D
        '
        Me.NumericUpDown3D.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "Anzeige3DStärke", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.NumericUpDown3D.Location = New System.Drawing.Point(258, 55)
        Me.NumericUpDown3D.Name = "NumericUpDown3D"
        Me.NumericUpDown3D.Size = New System.Drawing.Size(128, 31)
        Me.NumericUpDown3D.TabIndex = 8
        Me.NumericUpDown3D.Value = My.MySettings.Default.Anzeige3DStärke
        '
        'CheckBox3D
        '
        Me.CheckBox3D.AutoSize = True
        Me.CheckBox3D.Checked = My.MySettings.Default.Anzeige3D
        Me.CheckBox3D.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox3D.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "Anzeige3D", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox3D.Location = New System.Drawing.Point(24, 59)
        Me.CheckBox3D.Name = "CheckBox3D"
        Me.CheckBox3D.Size = New System.Drawing.Size(149, 29)
        Me.CheckBox3D.TabIndex = 7
        Me.CheckBox3D.Text = "3D-Ansicht"
        Me.CheckBox3D.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage5.Controls.Add(Me.ButtonFarbeRahmenlinie)
        Me.TabPage5.Controls.Add(Me.ButtonFarbeRahmen)
        Me.TabPage5.Controls.Add(Me.ButtonSchriftart)
        Me.TabPage5.Controls.Add(Me.ButtonFarbeSchrift)
        Me.TabPage5.Controls.Add(Me.LabelRahmenlinieFarbe)
        Me.TabPage5.Controls.Add(Me.LabelRahmenfarbe)
        Me.TabPage5.Controls.Add(Me.LabelSchriftfarbe)
        Me.TabPage5.Controls.Add(Me.LabelSchriftart)
        Me.TabPage5.Controls.Add(Me.ListBoxAuswahlBox)
        Me.TabPage5.Controls.Add(Me.CheckBoxAbwesenheit)
        Me.TabPage5.Controls.Add(Me.TextBoxKurzbezeichnung)
        Me.TabPage5.Controls.Add(Me.TextBoxBezeichnung)
        Me.TabPage5.Controls.Add(Me.LabelBezeichnungKurz)
        Me.TabPage5.Controls.Add(Me.LabelBezeichnung)
        Me.TabPage5.Controls.Add(Me.LabelBeschreibung)
        Me.TabPage5.Location = New System.Drawing.Point(8, 39)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(952, 553)
        Me.TabPage5.TabIndex = 5
        Me.TabPage5.Text = "Rahmen und Schriften"
        '
        'ButtonFarbeRahmenlinie
        '
        Me.ButtonFarbeRahmenlinie.BackColor = System.Drawing.Color.LightGray
        Me.ButtonFarbeRahmenlinie.Location = New System.Drawing.Point(672, 401)
        Me.ButtonFarbeRahmenlinie.Name = "ButtonFarbeRahmenlinie"
        Me.ButtonFarbeRahmenlinie.Size = New System.Drawing.Size(240, 44)
        Me.ButtonFarbeRahmenlinie.TabIndex = 18
        Me.ButtonFarbeRahmenlinie.UseVisualStyleBackColor = False
        '
        'ButtonFarbeRahmen
        '
        Me.ButtonFarbeRahmen.BackColor = System.Drawing.Color.LightGray
        Me.ButtonFarbeRahmen.Location = New System.Drawing.Point(672, 345)
        Me.ButtonFarbeRahmen.Name = "ButtonFarbeRahmen"
        Me.ButtonFarbeRahmen.Size = New System.Drawing.Size(240, 45)
        Me.ButtonFarbeRahmen.TabIndex = 17
        Me.ButtonFarbeRahmen.UseVisualStyleBackColor = False
        '
        'ButtonSchriftart
        '
        Me.ButtonSchriftart.Location = New System.Drawing.Point(672, 212)
        Me.ButtonSchriftart.Name = "ButtonSchriftart"
        Me.ButtonSchriftart.Size = New System.Drawing.Size(240, 43)
        Me.ButtonSchriftart.TabIndex = 16
        Me.ButtonSchriftart.Text = "Times New Roman"
        Me.ButtonSchriftart.UseVisualStyleBackColor = True
        '
        'ButtonFarbeSchrift
        '
        Me.ButtonFarbeSchrift.BackColor = System.Drawing.Color.LightGray
        Me.ButtonFarbeSchrift.Location = New System.Drawing.Point(672, 266)
        Me.ButtonFarbeSchrift.Name = "ButtonFarbeSchrift"
        Me.ButtonFarbeSchrift.Size = New System.Drawing.Size(240, 44)
        Me.ButtonFarbeSchrift.TabIndex = 15
        Me.ButtonFarbeSchrift.UseVisualStyleBackColor = False
        '
        'LabelRahmenlinieFarbe
        '
        Me.LabelRahmenlinieFarbe.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LabelRahmenlinieFarbe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRahmenlinieFarbe.Location = New System.Drawing.Point(408, 412)
        Me.LabelRahmenlinieFarbe.Name = "LabelRahmenlinieFarbe"
        Me.LabelRahmenlinieFarbe.Size = New System.Drawing.Size(256, 29)
        Me.LabelRahmenlinieFarbe.TabIndex = 14
        Me.LabelRahmenlinieFarbe.Text = "Rahmenlinienfarbe"
        '
        'LabelRahmenfarbe
        '
        Me.LabelRahmenfarbe.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LabelRahmenfarbe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRahmenfarbe.Location = New System.Drawing.Point(408, 356)
        Me.LabelRahmenfarbe.Name = "LabelRahmenfarbe"
        Me.LabelRahmenfarbe.Size = New System.Drawing.Size(256, 30)
        Me.LabelRahmenfarbe.TabIndex = 13
        Me.LabelRahmenfarbe.Text = "Rahmenfarbe"
        '
        'LabelSchriftfarbe
        '
        Me.LabelSchriftfarbe.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LabelSchriftfarbe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSchriftfarbe.Location = New System.Drawing.Point(408, 277)
        Me.LabelSchriftfarbe.Name = "LabelSchriftfarbe"
        Me.LabelSchriftfarbe.Size = New System.Drawing.Size(256, 29)
        Me.LabelSchriftfarbe.TabIndex = 12
        Me.LabelSchriftfarbe.Text = "Schriftfarbe"
        '
        'LabelSchriftart
        '
        Me.LabelSchriftart.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LabelSchriftart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSchriftart.Location = New System.Drawing.Point(408, 222)
        Me.LabelSchriftart.Name = "LabelSchriftart"
        Me.LabelSchriftart.Size = New System.Drawing.Size(256, 29)
        Me.LabelSchriftart.TabIndex = 11
        Me.LabelSchriftart.Text = "Schriftart"
        '
        'ListBoxAuswahlBox
        '
        Me.ListBoxAuswahlBox.FormattingEnabled = True
        Me.ListBoxAuswahlBox.ItemHeight = 25
        Me.ListBoxAuswahlBox.Location = New System.Drawing.Point(36, 18)
        Me.ListBoxAuswahlBox.Name = "ListBoxAuswahlBox"
        Me.ListBoxAuswahlBox.Size = New System.Drawing.Size(346, 404)
        Me.ListBoxAuswahlBox.TabIndex = 9
        '
        'CheckBoxAbwesenheit
        '
        Me.CheckBoxAbwesenheit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBoxAbwesenheit.Location = New System.Drawing.Point(408, 500)
        Me.CheckBoxAbwesenheit.Name = "CheckBoxAbwesenheit"
        Me.CheckBoxAbwesenheit.Size = New System.Drawing.Size(426, 30)
        Me.CheckBoxAbwesenheit.TabIndex = 7
        Me.CheckBoxAbwesenheit.Text = "Eintrag erzeugt eine Abwesenheit "
        '
        'TextBoxKurzbezeichnung
        '
        Me.TextBoxKurzbezeichnung.Location = New System.Drawing.Point(672, 140)
        Me.TextBoxKurzbezeichnung.Name = "TextBoxKurzbezeichnung"
        Me.TextBoxKurzbezeichnung.Size = New System.Drawing.Size(240, 31)
        Me.TextBoxKurzbezeichnung.TabIndex = 3
        '
        'TextBoxBezeichnung
        '
        Me.TextBoxBezeichnung.Location = New System.Drawing.Point(672, 92)
        Me.TextBoxBezeichnung.Name = "TextBoxBezeichnung"
        Me.TextBoxBezeichnung.Size = New System.Drawing.Size(240, 31)
        Me.TextBoxBezeichnung.TabIndex = 2
        '
        'LabelBezeichnungKurz
        '
        Me.LabelBezeichnungKurz.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LabelBezeichnungKurz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBezeichnungKurz.Location = New System.Drawing.Point(408, 146)
        Me.LabelBezeichnungKurz.Name = "LabelBezeichnungKurz"
        Me.LabelBezeichnungKurz.Size = New System.Drawing.Size(256, 29)
        Me.LabelBezeichnungKurz.TabIndex = 2
        Me.LabelBezeichnungKurz.Text = "Kurzbezeichnung"
        '
        'LabelBezeichnung
        '
        Me.LabelBezeichnung.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LabelBezeichnung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBezeichnung.Location = New System.Drawing.Point(408, 98)
        Me.LabelBezeichnung.Name = "LabelBezeichnung"
        Me.LabelBezeichnung.Size = New System.Drawing.Size(256, 29)
        Me.LabelBezeichnung.TabIndex = 1
        Me.LabelBezeichnung.Text = "Bezeichnung"
        '
        'LabelBeschreibung
        '
        Me.LabelBeschreibung.Location = New System.Drawing.Point(402, 28)
        Me.LabelBeschreibung.Name = "LabelBeschreibung"
        Me.LabelBeschreibung.Size = New System.Drawing.Size(510, 70)
        Me.LabelBeschreibung.TabIndex = 10
        Me.LabelBeschreibung.Text = "Beschreibung"
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage6.Controls.Add(Me.GroupBox6)
        Me.TabPage6.Controls.Add(Me.GroupBox5)
        Me.TabPage6.Location = New System.Drawing.Point(8, 39)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(952, 553)
        Me.TabPage6.TabIndex = 6
        Me.TabPage6.Text = "Schicht"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.TextBoxSchichtKurzbezeichnung)
        Me.GroupBox6.Controls.Add(Me.Label34)
        Me.GroupBox6.Controls.Add(Me.TextBoxSchichtBezeichnung)
        Me.GroupBox6.Controls.Add(Me.Label33)
        Me.GroupBox6.Controls.Add(Me.DateTimePicker8)
        Me.GroupBox6.Controls.Add(Me.Label23)
        Me.GroupBox6.Controls.Add(Me.DateTimePicker7)
        Me.GroupBox6.Controls.Add(Me.Label24)
        Me.GroupBox6.Controls.Add(Me.DateTimePicker6)
        Me.GroupBox6.Controls.Add(Me.Label25)
        Me.GroupBox6.Controls.Add(Me.DateTimePicker5)
        Me.GroupBox6.Controls.Add(Me.Label26)
        Me.GroupBox6.Controls.Add(Me.DateTimePicker4)
        Me.GroupBox6.Controls.Add(Me.Label22)
        Me.GroupBox6.Controls.Add(Me.DateTimePicker3)
        Me.GroupBox6.Controls.Add(Me.Label21)
        Me.GroupBox6.Controls.Add(Me.DateTimePicker2)
        Me.GroupBox6.Controls.Add(Me.Label13)
        Me.GroupBox6.Controls.Add(Me.DateTimePicker1)
        Me.GroupBox6.Controls.Add(Me.Label12)
        Me.GroupBox6.Controls.Add(Me.Label11)
        Me.GroupBox6.Controls.Add(Me.Label14)
        Me.GroupBox6.Controls.Add(Me.ComboBoxSchicht)
        Me.GroupBox6.Controls.Add(Me.NumericUpDown4)
        Me.GroupBox6.Controls.Add(Me.Label16)
        Me.GroupBox6.Controls.Add(Me.NumericUpDown3)
        Me.GroupBox6.Controls.Add(Me.NumericUpDown2)
        Me.GroupBox6.Controls.Add(Me.Label18)
        Me.GroupBox6.Controls.Add(Me.NumericUpDown1)
        Me.GroupBox6.Controls.Add(Me.Label19)
        Me.GroupBox6.Controls.Add(Me.Label20)
        Me.GroupBox6.Controls.Add(Me.Label17)
        Me.GroupBox6.Location = New System.Drawing.Point(32, 174)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(886, 358)
        Me.GroupBox6.TabIndex = 15
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Schichteinstellungen"
        '
        'TextBoxSchichtKurzbezeichnung
        '
        Me.TextBoxSchichtKurzbezeichnung.Location = New System.Drawing.Point(728, 91)
        Me.TextBoxSchichtKurzbezeichnung.MaxLength = 4
        Me.TextBoxSchichtKurzbezeichnung.Name = "TextBoxSchichtKurzbezeichnung"
        Me.TextBoxSchichtKurzbezeichnung.Size = New System.Drawing.Size(128, 31)
        Me.TextBoxSchichtKurzbezeichnung.TabIndex = 33
        '
        'Label34
        '
        Me.Label34.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(517, 89)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(210, 33)
        Me.Label34.TabIndex = 32
        Me.Label34.Text = "Kurzbezeichnung"
        '
        'TextBoxSchichtBezeichnung
        '
        Me.TextBoxSchichtBezeichnung.Location = New System.Drawing.Point(208, 89)
        Me.TextBoxSchichtBezeichnung.Name = "TextBoxSchichtBezeichnung"
        Me.TextBoxSchichtBezeichnung.Size = New System.Drawing.Size(240, 31)
        Me.TextBoxSchichtBezeichnung.TabIndex = 31
        '
        'Label33
        '
        Me.Label33.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(23, 91)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(256, 29)
        Me.Label33.TabIndex = 30
        Me.Label33.Text = "Bezeichnung"
        '
        'DateTimePicker8
        '
        Me.DateTimePicker8.CustomFormat = "HH:mm"
        Me.DateTimePicker8.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker8.Location = New System.Drawing.Point(728, 217)
        Me.DateTimePicker8.Name = "DateTimePicker8"
        Me.DateTimePicker8.ShowUpDown = True
        Me.DateTimePicker8.Size = New System.Drawing.Size(128, 31)
        Me.DateTimePicker8.TabIndex = 29
        Me.DateTimePicker8.Value = New Date(2006, 1, 17, 0, 0, 0, 0)
        '
        'Label23
        '
        Me.Label23.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(662, 219)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(54, 33)
        Me.Label23.TabIndex = 28
        Me.Label23.Text = "bis"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DateTimePicker7
        '
        Me.DateTimePicker7.CustomFormat = "HH:mm"
        Me.DateTimePicker7.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker7.Location = New System.Drawing.Point(522, 215)
        Me.DateTimePicker7.Name = "DateTimePicker7"
        Me.DateTimePicker7.ShowUpDown = True
        Me.DateTimePicker7.Size = New System.Drawing.Size(128, 31)
        Me.DateTimePicker7.TabIndex = 27
        Me.DateTimePicker7.Value = New Date(2006, 1, 17, 0, 0, 0, 0)
        '
        'Label24
        '
        Me.Label24.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(456, 217)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(54, 33)
        Me.Label24.TabIndex = 26
        Me.Label24.Text = "von"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DateTimePicker6
        '
        Me.DateTimePicker6.CustomFormat = "HH:mm"
        Me.DateTimePicker6.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker6.Location = New System.Drawing.Point(320, 217)
        Me.DateTimePicker6.Name = "DateTimePicker6"
        Me.DateTimePicker6.ShowUpDown = True
        Me.DateTimePicker6.Size = New System.Drawing.Size(128, 31)
        Me.DateTimePicker6.TabIndex = 25
        Me.DateTimePicker6.Value = New Date(2006, 1, 17, 0, 0, 0, 0)
        '
        'Label25
        '
        Me.Label25.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(254, 219)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(54, 33)
        Me.Label25.TabIndex = 24
        Me.Label25.Text = "bis"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DateTimePicker5
        '
        Me.DateTimePicker5.CustomFormat = "HH:mm"
        Me.DateTimePicker5.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker5.Location = New System.Drawing.Point(114, 215)
        Me.DateTimePicker5.Name = "DateTimePicker5"
        Me.DateTimePicker5.ShowUpDown = True
        Me.DateTimePicker5.Size = New System.Drawing.Size(128, 31)
        Me.DateTimePicker5.TabIndex = 23
        Me.DateTimePicker5.Value = New Date(2006, 1, 17, 0, 0, 0, 0)
        '
        'Label26
        '
        Me.Label26.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(48, 217)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(54, 33)
        Me.Label26.TabIndex = 22
        Me.Label26.Text = "von"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DateTimePicker4
        '
        Me.DateTimePicker4.CustomFormat = "HH:mm"
        Me.DateTimePicker4.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker4.Location = New System.Drawing.Point(728, 169)
        Me.DateTimePicker4.Name = "DateTimePicker4"
        Me.DateTimePicker4.ShowUpDown = True
        Me.DateTimePicker4.Size = New System.Drawing.Size(128, 31)
        Me.DateTimePicker4.TabIndex = 21
        Me.DateTimePicker4.Value = New Date(2006, 1, 17, 0, 0, 0, 0)
        '
        'Label22
        '
        Me.Label22.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(662, 171)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(54, 33)
        Me.Label22.TabIndex = 20
        Me.Label22.Text = "bis"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DateTimePicker3
        '
        Me.DateTimePicker3.CustomFormat = "HH:mm"
        Me.DateTimePicker3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker3.Location = New System.Drawing.Point(522, 167)
        Me.DateTimePicker3.Name = "DateTimePicker3"
        Me.DateTimePicker3.ShowUpDown = True
        Me.DateTimePicker3.Size = New System.Drawing.Size(128, 31)
        Me.DateTimePicker3.TabIndex = 19
        Me.DateTimePicker3.Value = New Date(2006, 1, 17, 0, 0, 0, 0)
        '
        'Label21
        '
        Me.Label21.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(456, 169)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(54, 33)
        Me.Label21.TabIndex = 18
        Me.Label21.Text = "von"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.CustomFormat = "HH:mm"
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker2.Location = New System.Drawing.Point(320, 169)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.ShowUpDown = True
        Me.DateTimePicker2.Size = New System.Drawing.Size(128, 31)
        Me.DateTimePicker2.TabIndex = 17
        Me.DateTimePicker2.Value = New Date(2006, 1, 17, 0, 0, 0, 0)
        '
        'Label13
        '
        Me.Label13.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(254, 171)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(54, 33)
        Me.Label13.TabIndex = 16
        Me.Label13.Text = "bis"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "HH:mm"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(114, 167)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.ShowUpDown = True
        Me.DateTimePicker1.Size = New System.Drawing.Size(128, 31)
        Me.DateTimePicker1.TabIndex = 15
        Me.DateTimePicker1.Value = New Date(2006, 1, 17, 0, 0, 0, 0)
        '
        'Label12
        '
        Me.Label12.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(48, 169)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(54, 33)
        Me.Label12.TabIndex = 14
        Me.Label12.Text = "von"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(22, 132)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(256, 29)
        Me.Label11.TabIndex = 13
        Me.Label11.Text = "Arbeitszeiten:"
        '
        'Label14
        '
        Me.Label14.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(354, 33)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(150, 47)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Schicht"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBoxSchicht
        '
        Me.ComboBoxSchicht.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxSchicht.Location = New System.Drawing.Point(522, 31)
        Me.ComboBoxSchicht.Name = "ComboBoxSchicht"
        Me.ComboBoxSchicht.Size = New System.Drawing.Size(334, 33)
        Me.ComboBoxSchicht.TabIndex = 1
        '
        'NumericUpDown4
        '
        Me.NumericUpDown4.Location = New System.Drawing.Point(776, 311)
        Me.NumericUpDown4.Name = "NumericUpDown4"
        Me.NumericUpDown4.Size = New System.Drawing.Size(80, 31)
        Me.NumericUpDown4.TabIndex = 11
        '
        'Label16
        '
        Me.Label16.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(22, 266)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(256, 29)
        Me.Label16.TabIndex = 3
        Me.Label16.Text = "Mindestbesetzung:"
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.Location = New System.Drawing.Point(570, 311)
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Size = New System.Drawing.Size(80, 31)
        Me.NumericUpDown3.TabIndex = 10
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Location = New System.Drawing.Point(368, 311)
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(80, 31)
        Me.NumericUpDown2.TabIndex = 9
        '
        'Label18
        '
        Me.Label18.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(302, 315)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(54, 33)
        Me.Label18.TabIndex = 5
        Me.Label18.Text = "Sa"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(162, 311)
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(80, 31)
        Me.NumericUpDown1.TabIndex = 8
        '
        'Label19
        '
        Me.Label19.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(506, 315)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(52, 33)
        Me.Label19.TabIndex = 6
        Me.Label19.Text = "So"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(640, 317)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(124, 29)
        Me.Label20.TabIndex = 7
        Me.Label20.Text = "Feiertag"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(12, 313)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(130, 37)
        Me.Label17.TabIndex = 4
        Me.Label17.Text = "Wochentag"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.CheckBoxSchicht)
        Me.GroupBox5.Location = New System.Drawing.Point(32, 33)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(886, 124)
        Me.GroupBox5.TabIndex = 14
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Allgemeine Schichteneinstellung"
        '
        'CheckBoxSchicht
        '
        Me.CheckBoxSchicht.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBoxSchicht.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBoxSchicht.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxSchicht.Location = New System.Drawing.Point(28, 35)
        Me.CheckBoxSchicht.Name = "CheckBoxSchicht"
        Me.CheckBoxSchicht.Size = New System.Drawing.Size(846, 78)
        Me.CheckBoxSchicht.TabIndex = 13
        Me.CheckBoxSchicht.Text = "Fehlende Mindestbesetzung von Schichten wird in der Anwesenheitsanzeige mit einem schwarzem Kreis gekennzeichnet"
        Me.CheckBoxSchicht.UseVisualStyleBackColor = False
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.GroupBox8)
        Me.TabPage3.Controls.Add(Me.GroupBox7)
        Me.TabPage3.Controls.Add(Me.Label30)
        Me.TabPage3.Controls.Add(Me.TextBoxAutoVorschau)
        Me.TabPage3.Controls.Add(Me.Label41)
        Me.TabPage3.Location = New System.Drawing.Point(8, 39)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(952, 553)
        Me.TabPage3.TabIndex = 8
        Me.TabPage3.Text = "Automatik"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Label28)
        Me.GroupBox8.Controls.Add(Me.NumericUpDownAutoTagEintrag)
        Me.GroupBox8.Controls.Add(Me.Label29)
        Me.GroupBox8.Controls.Add(Me.ComboBoxAutoEintrag)
        Me.GroupBox8.Location = New System.Drawing.Point(50, 338)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(438, 177)
        Me.GroupBox8.TabIndex = 40
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Tageseinträge der Automatik"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(34, 65)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(49, 25)
        Me.Label28.TabIndex = 33
        Me.Label28.Text = "Tag"
        '
        'NumericUpDownAutoTagEintrag
        '
        Me.NumericUpDownAutoTagEintrag.Location = New System.Drawing.Point(268, 61)
        Me.NumericUpDownAutoTagEintrag.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownAutoTagEintrag.Name = "NumericUpDownAutoTagEintrag"
        Me.NumericUpDownAutoTagEintrag.Size = New System.Drawing.Size(128, 31)
        Me.NumericUpDownAutoTagEintrag.TabIndex = 34
        Me.NumericUpDownAutoTagEintrag.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(32, 122)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(80, 25)
        Me.Label29.TabIndex = 35
        Me.Label29.Text = "Eintrag"
        '
        'ComboBoxAutoEintrag
        '
        Me.ComboBoxAutoEintrag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxAutoEintrag.FormattingEnabled = True
        Me.ComboBoxAutoEintrag.Location = New System.Drawing.Point(154, 116)
        Me.ComboBoxAutoEintrag.Name = "ComboBoxAutoEintrag"
        Me.ComboBoxAutoEintrag.Size = New System.Drawing.Size(242, 33)
        Me.ComboBoxAutoEintrag.TabIndex = 36
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.TextBoxAutoName)
        Me.GroupBox7.Controls.Add(Me.Label31)
        Me.GroupBox7.Controls.Add(Me.Label15)
        Me.GroupBox7.Controls.Add(Me.NumericUpDownAutoNummer)
        Me.GroupBox7.Controls.Add(Me.Label27)
        Me.GroupBox7.Controls.Add(Me.NumericUpDownAutoAnzahlTage)
        Me.GroupBox7.Location = New System.Drawing.Point(50, 96)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(438, 205)
        Me.GroupBox7.TabIndex = 39
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Automatik"
        '
        'TextBoxAutoName
        '
        Me.TextBoxAutoName.Location = New System.Drawing.Point(154, 148)
        Me.TextBoxAutoName.Name = "TextBoxAutoName"
        Me.TextBoxAutoName.Size = New System.Drawing.Size(242, 31)
        Me.TextBoxAutoName.TabIndex = 34
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(34, 153)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(68, 25)
        Me.Label31.TabIndex = 33
        Me.Label31.Text = "Name"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(34, 55)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(92, 25)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "Nummer"
        '
        'NumericUpDownAutoNummer
        '
        Me.NumericUpDownAutoNummer.Location = New System.Drawing.Point(268, 52)
        Me.NumericUpDownAutoNummer.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownAutoNummer.Name = "NumericUpDownAutoNummer"
        Me.NumericUpDownAutoNummer.Size = New System.Drawing.Size(128, 31)
        Me.NumericUpDownAutoNummer.TabIndex = 0
        Me.NumericUpDownAutoNummer.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(34, 103)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(170, 25)
        Me.Label27.TabIndex = 31
        Me.Label27.Text = "Anzahl der Tage"
        '
        'NumericUpDownAutoAnzahlTage
        '
        Me.NumericUpDownAutoAnzahlTage.Location = New System.Drawing.Point(268, 100)
        Me.NumericUpDownAutoAnzahlTage.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownAutoAnzahlTage.Name = "NumericUpDownAutoAnzahlTage"
        Me.NumericUpDownAutoAnzahlTage.Size = New System.Drawing.Size(128, 31)
        Me.NumericUpDownAutoAnzahlTage.TabIndex = 32
        Me.NumericUpDownAutoAnzahlTage.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(514, 96)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(103, 25)
        Me.Label30.TabIndex = 38
        Me.Label30.Text = "Vorschau"
        '
        'TextBoxAutoVorschau
        '
        Me.TextBoxAutoVorschau.Location = New System.Drawing.Point(520, 126)
        Me.TextBoxAutoVorschau.Multiline = True
        Me.TextBoxAutoVorschau.Name = "TextBoxAutoVorschau"
        Me.TextBoxAutoVorschau.ReadOnly = True
        Me.TextBoxAutoVorschau.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxAutoVorschau.Size = New System.Drawing.Size(388, 389)
        Me.TextBoxAutoVorschau.TabIndex = 37
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(44, 42)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(636, 25)
        Me.Label41.TabIndex = 30
        Me.Label41.Text = "Damit lassen sich Schichten im Dienstplan automatisch eintragen"
        '
        'FontDialog1
        '
        Me.FontDialog1.AllowScriptChange = False
        Me.FontDialog1.ShowEffects = False
        '
        'ButtonÜbernehmen
        '
        Me.ButtonÜbernehmen.Location = New System.Drawing.Point(658, 628)
        Me.ButtonÜbernehmen.Name = "ButtonÜbernehmen"
        Me.ButtonÜbernehmen.Size = New System.Drawing.Size(200, 42)
        Me.ButtonÜbernehmen.TabIndex = 3
        Me.ButtonÜbernehmen.Text = "Übernehmen"
        Me.ButtonÜbernehmen.UseVisualStyleBackColor = True
        '
        'FormOptionen
        '
        Me.AcceptButton = Me.ButtonOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(10, 24)
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1078, 777)
        Me.Controls.Add(Me.ButtonÜbernehmen)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ButtonOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormOptionen"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Optionen"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.NumericUpDownHoehe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownBreite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownNamen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownOben, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownLinks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.NumericUpDownBoxRahmenStärke, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown3D, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        CType(Me.NumericUpDownAutoTagEintrag, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.NumericUpDownAutoNummer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownAutoAnzahlTage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents ButtonOk As System.Windows.Forms.Button
    Friend WithEvents NumericUpDownHoehe As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownBreite As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownNamen As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownOben As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownLinks As System.Windows.Forms.NumericUpDown
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoxSamstag As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxSonntag As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxFeiertag As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBoxMonat As System.Windows.Forms.ComboBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents LabelBezeichnung As System.Windows.Forms.Label
    Friend WithEvents LabelBezeichnungKurz As System.Windows.Forms.Label
    Friend WithEvents TextBoxBezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxKurzbezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxAbwesenheit As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxSchicht As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents CheckBoxSchicht As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents CheckBoxBackup As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonVerzeichnis As System.Windows.Forms.Button
    Friend WithEvents TextBoxVerzeichnis As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ListBoxAuswahlBox As System.Windows.Forms.ListBox
    Friend WithEvents LabelBeschreibung As System.Windows.Forms.Label
    Friend WithEvents ButtonFarbeRahmen As System.Windows.Forms.Button
    Friend WithEvents ButtonSchriftart As System.Windows.Forms.Button
    Friend WithEvents ButtonFarbeSchrift As System.Windows.Forms.Button
    Friend WithEvents LabelRahmenlinieFarbe As System.Windows.Forms.Label
    Friend WithEvents LabelRahmenfarbe As System.Windows.Forms.Label
    Friend WithEvents LabelSchriftfarbe As System.Windows.Forms.Label
    Friend WithEvents LabelSchriftart As System.Windows.Forms.Label
    Friend WithEvents ButtonFarbeRahmenlinie As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents NumericUpDown3D As System.Windows.Forms.NumericUpDown
    Friend WithEvents CheckBox3D As System.Windows.Forms.CheckBox
    Friend WithEvents NumericUpDownBoxRahmenStärke As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ButtonÜbernehmen As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker8 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker7 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker6 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker5 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownAutoNummer As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxAutoEintrag As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownAutoTagEintrag As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownAutoAnzahlTage As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TextBoxAutoVorschau As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxAutoName As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxBackupdatei As System.Windows.Forms.CheckBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents ButtonBackupverzeichnis As System.Windows.Forms.Button
    Friend WithEvents TextBoxBackupverzeichnis As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxExclusiv As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxLesendÖffnen As System.Windows.Forms.CheckBox
    Friend WithEvents TextBoxSchichtKurzbezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents TextBoxSchichtBezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
End Class
