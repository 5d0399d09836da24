Partial Class FormOptionen
#Region "Vom Windows Form-Designer erzeugter Code "

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.ButtonOk = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.ComboBoxMonat = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CheckBoxFeiertag = New System.Windows.Forms.CheckBox
        Me.CheckBoxSonntag = New System.Windows.Forms.CheckBox
        Me.CheckBoxSamstag = New System.Windows.Forms.CheckBox
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.CheckBoxLesendÖffnen = New System.Windows.Forms.CheckBox
        Me.CheckBoxExclusiv = New System.Windows.Forms.CheckBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.ButtonBackupverzeichnis = New System.Windows.Forms.Button
        Me.TextBoxBackupverzeichnis = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.ButtonVerzeichnis = New System.Windows.Forms.Button
        Me.CheckBoxBackupdatei = New System.Windows.Forms.CheckBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CheckBoxBackup = New System.Windows.Forms.CheckBox
        Me.TextBoxVerzeichnis = New System.Windows.Forms.TextBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.NumericUpDownHoehe = New System.Windows.Forms.NumericUpDown
        Me.Label7 = New System.Windows.Forms.Label
        Me.NumericUpDownBreite = New System.Windows.Forms.NumericUpDown
        Me.Label8 = New System.Windows.Forms.Label
        Me.NumericUpDownNamen = New System.Windows.Forms.NumericUpDown
        Me.Label9 = New System.Windows.Forms.Label
        Me.NumericUpDownOben = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDownLinks = New System.Windows.Forms.NumericUpDown
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.NumericUpDownBoxRahmenStärke = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown3D = New System.Windows.Forms.NumericUpDown
        Me.CheckBox3D = New System.Windows.Forms.CheckBox
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.ButtonFarbeRahmenlinie = New System.Windows.Forms.Button
        Me.ButtonFarbeRahmen = New System.Windows.Forms.Button
        Me.ButtonSchriftart = New System.Windows.Forms.Button
        Me.ButtonFarbeSchrift = New System.Windows.Forms.Button
        Me.LabelRahmenlinieFarbe = New System.Windows.Forms.Label
        Me.LabelRahmenfarbe = New System.Windows.Forms.Label
        Me.LabelSchriftfarbe = New System.Windows.Forms.Label
        Me.LabelSchriftart = New System.Windows.Forms.Label
        Me.ListBoxAuswahlBox = New System.Windows.Forms.ListBox
        Me.CheckBoxAbwesenheit = New System.Windows.Forms.CheckBox
        Me.TextBoxKurzbezeichnung = New System.Windows.Forms.TextBox
        Me.TextBoxBezeichnung = New System.Windows.Forms.TextBox
        Me.LabelBezeichnungKurz = New System.Windows.Forms.Label
        Me.LabelBezeichnung = New System.Windows.Forms.Label
        Me.LabelBeschreibung = New System.Windows.Forms.Label
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.DateTimePicker8 = New System.Windows.Forms.DateTimePicker
        Me.Label23 = New System.Windows.Forms.Label
        Me.DateTimePicker7 = New System.Windows.Forms.DateTimePicker
        Me.Label24 = New System.Windows.Forms.Label
        Me.DateTimePicker6 = New System.Windows.Forms.DateTimePicker
        Me.Label25 = New System.Windows.Forms.Label
        Me.DateTimePicker5 = New System.Windows.Forms.DateTimePicker
        Me.Label26 = New System.Windows.Forms.Label
        Me.DateTimePicker4 = New System.Windows.Forms.DateTimePicker
        Me.Label22 = New System.Windows.Forms.Label
        Me.DateTimePicker3 = New System.Windows.Forms.DateTimePicker
        Me.Label21 = New System.Windows.Forms.Label
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker
        Me.Label13 = New System.Windows.Forms.Label
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.ComboBoxSchicht = New System.Windows.Forms.ComboBox
        Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown
        Me.Label16 = New System.Windows.Forms.Label
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown
        Me.Label18 = New System.Windows.Forms.Label
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.CheckBoxSchicht = New System.Windows.Forms.CheckBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.NumericUpDownAutoTagEintrag = New System.Windows.Forms.NumericUpDown
        Me.Label29 = New System.Windows.Forms.Label
        Me.ComboBoxAutoEintrag = New System.Windows.Forms.ComboBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.TextBoxAutoName = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.NumericUpDownAutoNummer = New System.Windows.Forms.NumericUpDown
        Me.Label27 = New System.Windows.Forms.Label
        Me.NumericUpDownAutoAnzahlTage = New System.Windows.Forms.NumericUpDown
        Me.Label30 = New System.Windows.Forms.Label
        Me.TextBoxAutoVorschau = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.FontDialog1 = New System.Windows.Forms.FontDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.ButtonÜbernehmen = New System.Windows.Forms.Button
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
        Me.ButtonOk.Location = New System.Drawing.Point(436, 339)
        Me.ButtonOk.Name = "ButtonOk"
        Me.ButtonOk.Size = New System.Drawing.Size(56, 24)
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
        Me.TabControl1.Location = New System.Drawing.Point(8, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(484, 325)
        Me.TabControl1.TabIndex = 2
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(476, 299)
        Me.TabPage1.TabIndex = 4
        Me.TabPage1.Text = "Allgemein"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.ComboBoxMonat)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Location = New System.Drawing.Point(21, 126)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(438, 69)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Monatsstart"
        '
        'ComboBoxMonat
        '
        Me.ComboBoxMonat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMonat.Items.AddRange(New Object() {"Januar", "Februar", "März", "April", "Mai", "Juni", "Juli", "August", "September", "Oktober", "November", "Dezember"})
        Me.ComboBoxMonat.Location = New System.Drawing.Point(264, 33)
        Me.ComboBoxMonat.Name = "ComboBoxMonat"
        Me.ComboBoxMonat.Size = New System.Drawing.Size(168, 21)
        Me.ComboBoxMonat.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(13, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(168, 16)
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
        Me.GroupBox1.Location = New System.Drawing.Point(21, 33)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(438, 69)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Eintrags- und Markierungsmöglichkeiten (Arbeitstage)"
        '
        'CheckBoxFeiertag
        '
        Me.CheckBoxFeiertag.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBoxFeiertag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxFeiertag.Location = New System.Drawing.Point(352, 36)
        Me.CheckBoxFeiertag.Name = "CheckBoxFeiertag"
        Me.CheckBoxFeiertag.Size = New System.Drawing.Size(80, 16)
        Me.CheckBoxFeiertag.TabIndex = 2
        Me.CheckBoxFeiertag.Text = "Feiertag"
        '
        'CheckBoxSonntag
        '
        Me.CheckBoxSonntag.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBoxSonntag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxSonntag.Location = New System.Drawing.Point(182, 36)
        Me.CheckBoxSonntag.Name = "CheckBoxSonntag"
        Me.CheckBoxSonntag.Size = New System.Drawing.Size(72, 16)
        Me.CheckBoxSonntag.TabIndex = 1
        Me.CheckBoxSonntag.Text = "Sonntag"
        '
        'CheckBoxSamstag
        '
        Me.CheckBoxSamstag.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBoxSamstag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxSamstag.Location = New System.Drawing.Point(16, 36)
        Me.CheckBoxSamstag.Name = "CheckBoxSamstag"
        Me.CheckBoxSamstag.Size = New System.Drawing.Size(80, 16)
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
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(476, 299)
        Me.TabPage7.TabIndex = 7
        Me.TabPage7.Text = "Datenanbindung"
        '
        'CheckBoxLesendÖffnen
        '
        Me.CheckBoxLesendÖffnen.AutoSize = True
        Me.CheckBoxLesendÖffnen.Checked = My.MySettings.Default.NurLesen
        Me.CheckBoxLesendÖffnen.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "NurLesen", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxLesendÖffnen.Location = New System.Drawing.Point(27, 74)
        Me.CheckBoxLesendÖffnen.Name = "CheckBoxLesendÖffnen"
        Me.CheckBoxLesendÖffnen.Size = New System.Drawing.Size(252, 17)
        Me.CheckBoxLesendÖffnen.TabIndex = 30
        Me.CheckBoxLesendÖffnen.Text = "Dieser Rechner kann Dateien nur lesend öffnen"
        Me.CheckBoxLesendÖffnen.UseVisualStyleBackColor = True
        '
        'CheckBoxExclusiv
        '
        Me.CheckBoxExclusiv.AutoSize = True
        Me.CheckBoxExclusiv.Location = New System.Drawing.Point(27, 51)
        Me.CheckBoxExclusiv.Name = "CheckBoxExclusiv"
        Me.CheckBoxExclusiv.Size = New System.Drawing.Size(337, 17)
        Me.CheckBoxExclusiv.TabIndex = 29
        Me.CheckBoxExclusiv.Text = "Exclusiver Dateizugriff (Sperren der Datei bei Mehrfachbenutzung)"
        Me.CheckBoxExclusiv.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(24, 192)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(97, 13)
        Me.Label32.TabIndex = 28
        Me.Label32.Text = "Backupverzeichnis"
        '
        'ButtonBackupverzeichnis
        '
        Me.ButtonBackupverzeichnis.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonBackupverzeichnis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonBackupverzeichnis.Location = New System.Drawing.Point(421, 192)
        Me.ButtonBackupverzeichnis.Name = "ButtonBackupverzeichnis"
        Me.ButtonBackupverzeichnis.Size = New System.Drawing.Size(29, 20)
        Me.ButtonBackupverzeichnis.TabIndex = 27
        Me.ButtonBackupverzeichnis.Text = "..."
        '
        'TextBoxBackupverzeichnis
        '
        Me.TextBoxBackupverzeichnis.Location = New System.Drawing.Point(198, 192)
        Me.TextBoxBackupverzeichnis.Name = "TextBoxBackupverzeichnis"
        Me.TextBoxBackupverzeichnis.Size = New System.Drawing.Size(217, 20)
        Me.TextBoxBackupverzeichnis.TabIndex = 26
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(24, 218)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 13)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "Immer diese Datei laden"
        '
        'ButtonVerzeichnis
        '
        Me.ButtonVerzeichnis.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonVerzeichnis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonVerzeichnis.Location = New System.Drawing.Point(421, 218)
        Me.ButtonVerzeichnis.Name = "ButtonVerzeichnis"
        Me.ButtonVerzeichnis.Size = New System.Drawing.Size(29, 20)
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
        Me.CheckBoxBackupdatei.Location = New System.Drawing.Point(27, 127)
        Me.CheckBoxBackupdatei.Name = "CheckBoxBackupdatei"
        Me.CheckBoxBackupdatei.Size = New System.Drawing.Size(336, 24)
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
        Me.CheckBox1.Location = New System.Drawing.Point(27, 97)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(336, 24)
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
        Me.CheckBoxBackup.Location = New System.Drawing.Point(27, 157)
        Me.CheckBoxBackup.Name = "CheckBoxBackup"
        Me.CheckBoxBackup.Size = New System.Drawing.Size(336, 21)
        Me.CheckBoxBackup.TabIndex = 17
        Me.CheckBoxBackup.Text = "Für jeden Tag eine neue Backupdatei erstellen"
        Me.CheckBoxBackup.UseVisualStyleBackColor = False
        '
        'TextBoxVerzeichnis
        '
        Me.TextBoxVerzeichnis.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "DateiDefault", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxVerzeichnis.Location = New System.Drawing.Point(198, 218)
        Me.TextBoxVerzeichnis.Name = "TextBoxVerzeichnis"
        Me.TextBoxVerzeichnis.Size = New System.Drawing.Size(217, 20)
        Me.TextBoxVerzeichnis.TabIndex = 13
        Me.TextBoxVerzeichnis.Text = My.MySettings.Default.DateiDefault
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(476, 299)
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
        Me.GroupBox3.Location = New System.Drawing.Point(19, 21)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(437, 183)
        Me.GroupBox3.TabIndex = 24
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Gößen"
        '
        'Label6
        '
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label6.Location = New System.Drawing.Point(8, 140)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 16)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "Seitenausrichtung"
        '
        'RadioButton2
        '
        Me.RadioButton2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RadioButton2.Location = New System.Drawing.Point(222, 135)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(104, 24)
        Me.RadioButton2.TabIndex = 8
        Me.RadioButton2.Text = "Hochformat"
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(9, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 16)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Seitenrand links"
        '
        'Label4
        '
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Location = New System.Drawing.Point(9, 61)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 16)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Seitenrand oben"
        '
        'RadioButton1
        '
        Me.RadioButton1.Checked = True
        Me.RadioButton1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RadioButton1.Location = New System.Drawing.Point(128, 135)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(104, 24)
        Me.RadioButton1.TabIndex = 7
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Querformat"
        '
        'NumericUpDownHoehe
        '
        Me.NumericUpDownHoehe.Location = New System.Drawing.Point(367, 59)
        Me.NumericUpDownHoehe.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDownHoehe.Name = "NumericUpDownHoehe"
        Me.NumericUpDownHoehe.Size = New System.Drawing.Size(64, 20)
        Me.NumericUpDownHoehe.TabIndex = 23
        Me.NumericUpDownHoehe.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label7
        '
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label7.Location = New System.Drawing.Point(9, 87)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(96, 16)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "Namensfeldbreite"
        '
        'NumericUpDownBreite
        '
        Me.NumericUpDownBreite.Location = New System.Drawing.Point(367, 35)
        Me.NumericUpDownBreite.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDownBreite.Name = "NumericUpDownBreite"
        Me.NumericUpDownBreite.Size = New System.Drawing.Size(64, 20)
        Me.NumericUpDownBreite.TabIndex = 22
        Me.NumericUpDownBreite.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label8.Location = New System.Drawing.Point(263, 35)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(96, 16)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "Tagrahmenbreite"
        '
        'NumericUpDownNamen
        '
        Me.NumericUpDownNamen.Location = New System.Drawing.Point(129, 85)
        Me.NumericUpDownNamen.Name = "NumericUpDownNamen"
        Me.NumericUpDownNamen.Size = New System.Drawing.Size(64, 20)
        Me.NumericUpDownNamen.TabIndex = 21
        '
        'Label9
        '
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label9.Location = New System.Drawing.Point(263, 59)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(88, 16)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "Tagrahmenhöhe"
        '
        'NumericUpDownOben
        '
        Me.NumericUpDownOben.Location = New System.Drawing.Point(129, 59)
        Me.NumericUpDownOben.Name = "NumericUpDownOben"
        Me.NumericUpDownOben.Size = New System.Drawing.Size(64, 20)
        Me.NumericUpDownOben.TabIndex = 18
        '
        'NumericUpDownLinks
        '
        Me.NumericUpDownLinks.Location = New System.Drawing.Point(129, 35)
        Me.NumericUpDownLinks.Name = "NumericUpDownLinks"
        Me.NumericUpDownLinks.Size = New System.Drawing.Size(64, 20)
        Me.NumericUpDownLinks.TabIndex = 17
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.NumericUpDownBoxRahmenStärke)
        Me.GroupBox2.Controls.Add(Me.NumericUpDown3D)
        Me.GroupBox2.Controls.Add(Me.CheckBox3D)
        Me.GroupBox2.Location = New System.Drawing.Point(18, 210)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(438, 73)
        Me.GroupBox2.TabIndex = 19
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Allgemein"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(199, 37)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(38, 13)
        Me.Label10.TabIndex = 11
        Me.Label10.Text = "Stärke"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(263, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Linienstärke"
        '
        'NumericUpDownBoxRahmenStärke
        '
        Me.NumericUpDownBoxRahmenStärke.DecimalPlaces = 2
        Me.NumericUpDownBoxRahmenStärke.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDownBoxRahmenStärke.Location = New System.Drawing.Point(367, 30)
        Me.NumericUpDownBoxRahmenStärke.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.NumericUpDownBoxRahmenStärke.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDownBoxRahmenStärke.Name = "NumericUpDownBoxRahmenStärke"
        Me.NumericUpDownBoxRahmenStärke.Size = New System.Drawing.Size(64, 20)
        Me.NumericUpDownBoxRahmenStärke.TabIndex = 9
        Me.NumericUpDownBoxRahmenStärke.Value = New Decimal(New Integer() {1, 0, 0, 65536})
        '
        'NumericUpDown3D
        '
        Me.NumericUpDown3D.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "Anzeige3DStärke", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.NumericUpDown3D.Location = New System.Drawing.Point(129, 30)
        Me.NumericUpDown3D.Name = "NumericUpDown3D"
        Me.NumericUpDown3D.Size = New System.Drawing.Size(64, 20)
        Me.NumericUpDown3D.TabIndex = 8
        Me.NumericUpDown3D.Value = My.MySettings.Default.Anzeige3DStärke
        '
        'CheckBox3D
        '
        Me.CheckBox3D.AutoSize = True
        Me.CheckBox3D.Checked = My.MySettings.Default.Anzeige3D
        Me.CheckBox3D.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox3D.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "Anzeige3D", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox3D.Location = New System.Drawing.Point(12, 32)
        Me.CheckBox3D.Name = "CheckBox3D"
        Me.CheckBox3D.Size = New System.Drawing.Size(78, 17)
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
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(476, 299)
        Me.TabPage5.TabIndex = 5
        Me.TabPage5.Text = "Rahmen und Schriften"
        '
        'ButtonFarbeRahmenlinie
        '
        Me.ButtonFarbeRahmenlinie.BackColor = System.Drawing.Color.LightGray
        Me.ButtonFarbeRahmenlinie.Location = New System.Drawing.Point(336, 217)
        Me.ButtonFarbeRahmenlinie.Name = "ButtonFarbeRahmenlinie"
        Me.ButtonFarbeRahmenlinie.Size = New System.Drawing.Size(120, 24)
        Me.ButtonFarbeRahmenlinie.TabIndex = 18
        Me.ButtonFarbeRahmenlinie.UseVisualStyleBackColor = False
        '
        'ButtonFarbeRahmen
        '
        Me.ButtonFarbeRahmen.BackColor = System.Drawing.Color.LightGray
        Me.ButtonFarbeRahmen.Location = New System.Drawing.Point(336, 187)
        Me.ButtonFarbeRahmen.Name = "ButtonFarbeRahmen"
        Me.ButtonFarbeRahmen.Size = New System.Drawing.Size(120, 24)
        Me.ButtonFarbeRahmen.TabIndex = 17
        Me.ButtonFarbeRahmen.UseVisualStyleBackColor = False
        '
        'ButtonSchriftart
        '
        Me.ButtonSchriftart.Location = New System.Drawing.Point(336, 115)
        Me.ButtonSchriftart.Name = "ButtonSchriftart"
        Me.ButtonSchriftart.Size = New System.Drawing.Size(120, 23)
        Me.ButtonSchriftart.TabIndex = 16
        Me.ButtonSchriftart.Text = "Times New Roman"
        Me.ButtonSchriftart.UseVisualStyleBackColor = True
        '
        'ButtonFarbeSchrift
        '
        Me.ButtonFarbeSchrift.BackColor = System.Drawing.Color.LightGray
        Me.ButtonFarbeSchrift.Location = New System.Drawing.Point(336, 144)
        Me.ButtonFarbeSchrift.Name = "ButtonFarbeSchrift"
        Me.ButtonFarbeSchrift.Size = New System.Drawing.Size(120, 24)
        Me.ButtonFarbeSchrift.TabIndex = 15
        Me.ButtonFarbeSchrift.UseVisualStyleBackColor = False
        '
        'LabelRahmenlinieFarbe
        '
        Me.LabelRahmenlinieFarbe.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LabelRahmenlinieFarbe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRahmenlinieFarbe.Location = New System.Drawing.Point(204, 223)
        Me.LabelRahmenlinieFarbe.Name = "LabelRahmenlinieFarbe"
        Me.LabelRahmenlinieFarbe.Size = New System.Drawing.Size(128, 16)
        Me.LabelRahmenlinieFarbe.TabIndex = 14
        Me.LabelRahmenlinieFarbe.Text = "Rahmenlinienfarbe"
        '
        'LabelRahmenfarbe
        '
        Me.LabelRahmenfarbe.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LabelRahmenfarbe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRahmenfarbe.Location = New System.Drawing.Point(204, 193)
        Me.LabelRahmenfarbe.Name = "LabelRahmenfarbe"
        Me.LabelRahmenfarbe.Size = New System.Drawing.Size(128, 16)
        Me.LabelRahmenfarbe.TabIndex = 13
        Me.LabelRahmenfarbe.Text = "Rahmenfarbe"
        '
        'LabelSchriftfarbe
        '
        Me.LabelSchriftfarbe.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LabelSchriftfarbe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSchriftfarbe.Location = New System.Drawing.Point(204, 150)
        Me.LabelSchriftfarbe.Name = "LabelSchriftfarbe"
        Me.LabelSchriftfarbe.Size = New System.Drawing.Size(128, 16)
        Me.LabelSchriftfarbe.TabIndex = 12
        Me.LabelSchriftfarbe.Text = "Schriftfarbe"
        '
        'LabelSchriftart
        '
        Me.LabelSchriftart.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LabelSchriftart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSchriftart.Location = New System.Drawing.Point(204, 120)
        Me.LabelSchriftart.Name = "LabelSchriftart"
        Me.LabelSchriftart.Size = New System.Drawing.Size(128, 16)
        Me.LabelSchriftart.TabIndex = 11
        Me.LabelSchriftart.Text = "Schriftart"
        '
        'ListBoxAuswahlBox
        '
        Me.ListBoxAuswahlBox.FormattingEnabled = True
        Me.ListBoxAuswahlBox.Location = New System.Drawing.Point(18, 10)
        Me.ListBoxAuswahlBox.Name = "ListBoxAuswahlBox"
        Me.ListBoxAuswahlBox.Size = New System.Drawing.Size(173, 251)
        Me.ListBoxAuswahlBox.TabIndex = 9
        '
        'CheckBoxAbwesenheit
        '
        Me.CheckBoxAbwesenheit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBoxAbwesenheit.Location = New System.Drawing.Point(204, 271)
        Me.CheckBoxAbwesenheit.Name = "CheckBoxAbwesenheit"
        Me.CheckBoxAbwesenheit.Size = New System.Drawing.Size(213, 16)
        Me.CheckBoxAbwesenheit.TabIndex = 7
        Me.CheckBoxAbwesenheit.Text = "Eintrag erzeugt eine Abwesenheit "
        '
        'TextBoxKurzbezeichnung
        '
        Me.TextBoxKurzbezeichnung.Location = New System.Drawing.Point(336, 76)
        Me.TextBoxKurzbezeichnung.Name = "TextBoxKurzbezeichnung"
        Me.TextBoxKurzbezeichnung.Size = New System.Drawing.Size(120, 20)
        Me.TextBoxKurzbezeichnung.TabIndex = 3
        '
        'TextBoxBezeichnung
        '
        Me.TextBoxBezeichnung.Location = New System.Drawing.Point(336, 50)
        Me.TextBoxBezeichnung.Name = "TextBoxBezeichnung"
        Me.TextBoxBezeichnung.Size = New System.Drawing.Size(120, 20)
        Me.TextBoxBezeichnung.TabIndex = 2
        '
        'LabelBezeichnungKurz
        '
        Me.LabelBezeichnungKurz.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LabelBezeichnungKurz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBezeichnungKurz.Location = New System.Drawing.Point(204, 79)
        Me.LabelBezeichnungKurz.Name = "LabelBezeichnungKurz"
        Me.LabelBezeichnungKurz.Size = New System.Drawing.Size(128, 16)
        Me.LabelBezeichnungKurz.TabIndex = 2
        Me.LabelBezeichnungKurz.Text = "Kurzbezeichnung"
        '
        'LabelBezeichnung
        '
        Me.LabelBezeichnung.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LabelBezeichnung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBezeichnung.Location = New System.Drawing.Point(204, 53)
        Me.LabelBezeichnung.Name = "LabelBezeichnung"
        Me.LabelBezeichnung.Size = New System.Drawing.Size(128, 16)
        Me.LabelBezeichnung.TabIndex = 1
        Me.LabelBezeichnung.Text = "Bezeichnung"
        '
        'LabelBeschreibung
        '
        Me.LabelBeschreibung.Location = New System.Drawing.Point(201, 15)
        Me.LabelBeschreibung.Name = "LabelBeschreibung"
        Me.LabelBeschreibung.Size = New System.Drawing.Size(255, 38)
        Me.LabelBeschreibung.TabIndex = 10
        Me.LabelBeschreibung.Text = "Beschreibung"
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage6.Controls.Add(Me.GroupBox6)
        Me.TabPage6.Controls.Add(Me.GroupBox5)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(476, 299)
        Me.TabPage6.TabIndex = 6
        Me.TabPage6.Text = "Schicht"
        '
        'GroupBox6
        '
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
        Me.GroupBox6.Location = New System.Drawing.Point(16, 94)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(443, 194)
        Me.GroupBox6.TabIndex = 15
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Schichteinstellungen"
        '
        'DateTimePicker8
        '
        Me.DateTimePicker8.CustomFormat = "HH:mm"
        Me.DateTimePicker8.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker8.Location = New System.Drawing.Point(364, 99)
        Me.DateTimePicker8.Name = "DateTimePicker8"
        Me.DateTimePicker8.ShowUpDown = True
        Me.DateTimePicker8.Size = New System.Drawing.Size(64, 20)
        Me.DateTimePicker8.TabIndex = 29
        Me.DateTimePicker8.Value = New Date(2006, 1, 17, 0, 0, 0, 0)
        '
        'Label23
        '
        Me.Label23.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(331, 100)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(27, 18)
        Me.Label23.TabIndex = 28
        Me.Label23.Text = "bis"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DateTimePicker7
        '
        Me.DateTimePicker7.CustomFormat = "HH:mm"
        Me.DateTimePicker7.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker7.Location = New System.Drawing.Point(261, 98)
        Me.DateTimePicker7.Name = "DateTimePicker7"
        Me.DateTimePicker7.ShowUpDown = True
        Me.DateTimePicker7.Size = New System.Drawing.Size(64, 20)
        Me.DateTimePicker7.TabIndex = 27
        Me.DateTimePicker7.Value = New Date(2006, 1, 17, 0, 0, 0, 0)
        '
        'Label24
        '
        Me.Label24.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(228, 99)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(27, 18)
        Me.Label24.TabIndex = 26
        Me.Label24.Text = "von"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DateTimePicker6
        '
        Me.DateTimePicker6.CustomFormat = "HH:mm"
        Me.DateTimePicker6.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker6.Location = New System.Drawing.Point(160, 99)
        Me.DateTimePicker6.Name = "DateTimePicker6"
        Me.DateTimePicker6.ShowUpDown = True
        Me.DateTimePicker6.Size = New System.Drawing.Size(64, 20)
        Me.DateTimePicker6.TabIndex = 25
        Me.DateTimePicker6.Value = New Date(2006, 1, 17, 0, 0, 0, 0)
        '
        'Label25
        '
        Me.Label25.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(127, 100)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(27, 18)
        Me.Label25.TabIndex = 24
        Me.Label25.Text = "bis"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DateTimePicker5
        '
        Me.DateTimePicker5.CustomFormat = "HH:mm"
        Me.DateTimePicker5.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker5.Location = New System.Drawing.Point(57, 98)
        Me.DateTimePicker5.Name = "DateTimePicker5"
        Me.DateTimePicker5.ShowUpDown = True
        Me.DateTimePicker5.Size = New System.Drawing.Size(64, 20)
        Me.DateTimePicker5.TabIndex = 23
        Me.DateTimePicker5.Value = New Date(2006, 1, 17, 0, 0, 0, 0)
        '
        'Label26
        '
        Me.Label26.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(24, 99)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(27, 18)
        Me.Label26.TabIndex = 22
        Me.Label26.Text = "von"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DateTimePicker4
        '
        Me.DateTimePicker4.CustomFormat = "HH:mm"
        Me.DateTimePicker4.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker4.Location = New System.Drawing.Point(364, 73)
        Me.DateTimePicker4.Name = "DateTimePicker4"
        Me.DateTimePicker4.ShowUpDown = True
        Me.DateTimePicker4.Size = New System.Drawing.Size(64, 20)
        Me.DateTimePicker4.TabIndex = 21
        Me.DateTimePicker4.Value = New Date(2006, 1, 17, 0, 0, 0, 0)
        '
        'Label22
        '
        Me.Label22.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(331, 74)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(27, 18)
        Me.Label22.TabIndex = 20
        Me.Label22.Text = "bis"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DateTimePicker3
        '
        Me.DateTimePicker3.CustomFormat = "HH:mm"
        Me.DateTimePicker3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker3.Location = New System.Drawing.Point(261, 72)
        Me.DateTimePicker3.Name = "DateTimePicker3"
        Me.DateTimePicker3.ShowUpDown = True
        Me.DateTimePicker3.Size = New System.Drawing.Size(64, 20)
        Me.DateTimePicker3.TabIndex = 19
        Me.DateTimePicker3.Value = New Date(2006, 1, 17, 0, 0, 0, 0)
        '
        'Label21
        '
        Me.Label21.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(228, 73)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(27, 18)
        Me.Label21.TabIndex = 18
        Me.Label21.Text = "von"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.CustomFormat = "HH:mm"
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker2.Location = New System.Drawing.Point(160, 73)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.ShowUpDown = True
        Me.DateTimePicker2.Size = New System.Drawing.Size(64, 20)
        Me.DateTimePicker2.TabIndex = 17
        Me.DateTimePicker2.Value = New Date(2006, 1, 17, 0, 0, 0, 0)
        '
        'Label13
        '
        Me.Label13.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(127, 74)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(27, 18)
        Me.Label13.TabIndex = 16
        Me.Label13.Text = "bis"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "HH:mm"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(57, 72)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.ShowUpDown = True
        Me.DateTimePicker1.Size = New System.Drawing.Size(64, 20)
        Me.DateTimePicker1.TabIndex = 15
        Me.DateTimePicker1.Value = New Date(2006, 1, 17, 0, 0, 0, 0)
        '
        'Label12
        '
        Me.Label12.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(24, 73)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(27, 18)
        Me.Label12.TabIndex = 14
        Me.Label12.Text = "von"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(11, 53)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(128, 16)
        Me.Label11.TabIndex = 13
        Me.Label11.Text = "Arbeitszeiten:"
        '
        'Label14
        '
        Me.Label14.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(180, 22)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(75, 24)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Schicht"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBoxSchicht
        '
        Me.ComboBoxSchicht.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxSchicht.Location = New System.Drawing.Point(261, 19)
        Me.ComboBoxSchicht.Name = "ComboBoxSchicht"
        Me.ComboBoxSchicht.Size = New System.Drawing.Size(167, 21)
        Me.ComboBoxSchicht.TabIndex = 1
        '
        'NumericUpDown4
        '
        Me.NumericUpDown4.Location = New System.Drawing.Point(388, 162)
        Me.NumericUpDown4.Name = "NumericUpDown4"
        Me.NumericUpDown4.Size = New System.Drawing.Size(40, 20)
        Me.NumericUpDown4.TabIndex = 11
        '
        'Label16
        '
        Me.Label16.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(11, 132)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(128, 16)
        Me.Label16.TabIndex = 3
        Me.Label16.Text = "Mindestbesetzung:"
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.Location = New System.Drawing.Point(285, 162)
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Size = New System.Drawing.Size(40, 20)
        Me.NumericUpDown3.TabIndex = 10
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Location = New System.Drawing.Point(184, 162)
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(40, 20)
        Me.NumericUpDown2.TabIndex = 9
        '
        'Label18
        '
        Me.Label18.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(151, 164)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(27, 18)
        Me.Label18.TabIndex = 5
        Me.Label18.Text = "Sa"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(81, 162)
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(40, 20)
        Me.NumericUpDown1.TabIndex = 8
        '
        'Label19
        '
        Me.Label19.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(253, 164)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(26, 18)
        Me.Label19.TabIndex = 6
        Me.Label19.Text = "So"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(320, 165)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(62, 16)
        Me.Label20.TabIndex = 7
        Me.Label20.Text = "Feiertag"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(6, 163)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(65, 20)
        Me.Label17.TabIndex = 4
        Me.Label17.Text = "Wochentag"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.CheckBoxSchicht)
        Me.GroupBox5.Location = New System.Drawing.Point(16, 18)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(443, 67)
        Me.GroupBox5.TabIndex = 14
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Allgemeine Schichteneinstellung"
        '
        'CheckBoxSchicht
        '
        Me.CheckBoxSchicht.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBoxSchicht.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBoxSchicht.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxSchicht.Location = New System.Drawing.Point(14, 19)
        Me.CheckBoxSchicht.Name = "CheckBoxSchicht"
        Me.CheckBoxSchicht.Size = New System.Drawing.Size(423, 42)
        Me.CheckBoxSchicht.TabIndex = 13
        Me.CheckBoxSchicht.Text = "Fehlende Mindestbesetzung von Schichten wird in der Anwesenheitsanzeige mit einem " & _
            "schwarzem Kreis gekennzeichnet"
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
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(476, 299)
        Me.TabPage3.TabIndex = 8
        Me.TabPage3.Text = "Automatik"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Label28)
        Me.GroupBox8.Controls.Add(Me.NumericUpDownAutoTagEintrag)
        Me.GroupBox8.Controls.Add(Me.Label29)
        Me.GroupBox8.Controls.Add(Me.ComboBoxAutoEintrag)
        Me.GroupBox8.Location = New System.Drawing.Point(25, 183)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(219, 96)
        Me.GroupBox8.TabIndex = 40
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Tageseinträge der Automatik"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(17, 35)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(26, 13)
        Me.Label28.TabIndex = 33
        Me.Label28.Text = "Tag"
        '
        'NumericUpDownAutoTagEintrag
        '
        Me.NumericUpDownAutoTagEintrag.Location = New System.Drawing.Point(134, 33)
        Me.NumericUpDownAutoTagEintrag.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownAutoTagEintrag.Name = "NumericUpDownAutoTagEintrag"
        Me.NumericUpDownAutoTagEintrag.Size = New System.Drawing.Size(64, 20)
        Me.NumericUpDownAutoTagEintrag.TabIndex = 34
        Me.NumericUpDownAutoTagEintrag.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(16, 66)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(40, 13)
        Me.Label29.TabIndex = 35
        Me.Label29.Text = "Eintrag"
        '
        'ComboBoxAutoEintrag
        '
        Me.ComboBoxAutoEintrag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxAutoEintrag.FormattingEnabled = True
        Me.ComboBoxAutoEintrag.Location = New System.Drawing.Point(77, 63)
        Me.ComboBoxAutoEintrag.Name = "ComboBoxAutoEintrag"
        Me.ComboBoxAutoEintrag.Size = New System.Drawing.Size(121, 21)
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
        Me.GroupBox7.Location = New System.Drawing.Point(25, 52)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(219, 111)
        Me.GroupBox7.TabIndex = 39
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Automatik"
        '
        'TextBoxAutoName
        '
        Me.TextBoxAutoName.Location = New System.Drawing.Point(77, 80)
        Me.TextBoxAutoName.Name = "TextBoxAutoName"
        Me.TextBoxAutoName.Size = New System.Drawing.Size(121, 20)
        Me.TextBoxAutoName.TabIndex = 34
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(17, 83)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(35, 13)
        Me.Label31.TabIndex = 33
        Me.Label31.Text = "Name"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(17, 30)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(46, 13)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "Nummer"
        '
        'NumericUpDownAutoNummer
        '
        Me.NumericUpDownAutoNummer.Location = New System.Drawing.Point(134, 28)
        Me.NumericUpDownAutoNummer.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownAutoNummer.Name = "NumericUpDownAutoNummer"
        Me.NumericUpDownAutoNummer.Size = New System.Drawing.Size(64, 20)
        Me.NumericUpDownAutoNummer.TabIndex = 0
        Me.NumericUpDownAutoNummer.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(17, 56)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(85, 13)
        Me.Label27.TabIndex = 31
        Me.Label27.Text = "Anzahl der Tage"
        '
        'NumericUpDownAutoAnzahlTage
        '
        Me.NumericUpDownAutoAnzahlTage.Location = New System.Drawing.Point(134, 54)
        Me.NumericUpDownAutoAnzahlTage.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownAutoAnzahlTage.Name = "NumericUpDownAutoAnzahlTage"
        Me.NumericUpDownAutoAnzahlTage.Size = New System.Drawing.Size(64, 20)
        Me.NumericUpDownAutoAnzahlTage.TabIndex = 32
        Me.NumericUpDownAutoAnzahlTage.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(257, 52)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(52, 13)
        Me.Label30.TabIndex = 38
        Me.Label30.Text = "Vorschau"
        '
        'TextBoxAutoVorschau
        '
        Me.TextBoxAutoVorschau.Location = New System.Drawing.Point(260, 68)
        Me.TextBoxAutoVorschau.Multiline = True
        Me.TextBoxAutoVorschau.Name = "TextBoxAutoVorschau"
        Me.TextBoxAutoVorschau.ReadOnly = True
        Me.TextBoxAutoVorschau.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxAutoVorschau.Size = New System.Drawing.Size(194, 211)
        Me.TextBoxAutoVorschau.TabIndex = 37
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(22, 23)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(313, 13)
        Me.Label41.TabIndex = 30
        Me.Label41.Text = "Damit lassen sich Schichten im Dienstplan automatisch eintragen"
        '
        'FontDialog1
        '
        Me.FontDialog1.AllowScriptChange = False
        Me.FontDialog1.MinSize = 2
        Me.FontDialog1.ShowEffects = False
        '
        'ButtonÜbernehmen
        '
        Me.ButtonÜbernehmen.Location = New System.Drawing.Point(329, 340)
        Me.ButtonÜbernehmen.Name = "ButtonÜbernehmen"
        Me.ButtonÜbernehmen.Size = New System.Drawing.Size(100, 23)
        Me.ButtonÜbernehmen.TabIndex = 3
        Me.ButtonÜbernehmen.Text = "Übernehmen"
        Me.ButtonÜbernehmen.UseVisualStyleBackColor = True
        '
        'FormOptionen
        '
        Me.AcceptButton = Me.ButtonOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(510, 383)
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
#End Region
End Class
