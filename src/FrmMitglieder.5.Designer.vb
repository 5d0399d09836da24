Partial Class FrmMitglieder
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMitglieder))
        Me.ListBoxTeams = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ListBoxMitarbeiter = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ButtonDeleteTeam = New System.Windows.Forms.Button()
        Me.ButtonDeleteMitglied = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ButtonNewMitglied = New System.Windows.Forms.Button()
        Me.ButtonMUnten = New System.Windows.Forms.Button()
        Me.ButtonMOben = New System.Windows.Forms.Button()
        Me.ButtonNewTeam = New System.Windows.Forms.Button()
        Me.NumericUpDownStunden1 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownJahresurlaub = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownRestPunkte = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.NumericUpDownResturlaub = New System.Windows.Forms.NumericUpDown()
        Me.RadioButtonMonat = New System.Windows.Forms.RadioButton()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.DateTimePickerSo = New System.Windows.Forms.DateTimePicker()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.DateTimePickerSa = New System.Windows.Forms.DateTimePicker()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.DateTimePickerFr = New System.Windows.Forms.DateTimePicker()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.DateTimePickerDo = New System.Windows.Forms.DateTimePicker()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.DateTimePickerMi = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DateTimePickerDi = New System.Windows.Forms.DateTimePicker()
        Me.RadioButtonWoche = New System.Windows.Forms.RadioButton()
        Me.TextBoxName = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComboBoxPunkte = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBoxBemerkung = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.DateTimePickerMo = New System.Windows.Forms.DateTimePicker()
        Me.ButtonOk = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.TextBoxMail = New System.Windows.Forms.TextBox()
        Me.TextBoxKürzel = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.CheckedListBox1 = New System.Windows.Forms.CheckedListBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.NumericUpDownRestÜZeitMin = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownRestÜZeitStd = New System.Windows.Forms.NumericUpDown()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.NumericUpDownRestZeitMin = New System.Windows.Forms.NumericUpDown()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.NumericUpDownRestZeitStd = New System.Windows.Forms.NumericUpDown()
        Me.DateTimePickerGeb = New System.Windows.Forms.DateTimePicker()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.DateTimePickerUrlaubZeit = New System.Windows.Forms.DateTimePicker()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.ComboBoxWochentag = New System.Windows.Forms.ComboBox()
        Me.DateTimePicker8 = New System.Windows.Forms.DateTimePicker()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.DateTimePicker7 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.DateTimePicker6 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker3 = New System.Windows.Forms.DateTimePicker()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.DateTimePicker5 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker4 = New System.Windows.Forms.DateTimePicker()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CheckedListBoxArbeitstage = New System.Windows.Forms.CheckedListBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.ButtonSollzeitenÜbertragen = New System.Windows.Forms.Button()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.NumericUpDownMinunten12 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownStunden12 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownMinunten11 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownStunden11 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownMinunten10 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownStunden10 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownMinunten9 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownStunden9 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownMinunten8 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownStunden8 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownMinunten7 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownStunden7 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownMinunten6 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownStunden6 = New System.Windows.Forms.NumericUpDown()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.NumericUpDownMinunten5 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownStunden5 = New System.Windows.Forms.NumericUpDown()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.NumericUpDownMinunten4 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownStunden4 = New System.Windows.Forms.NumericUpDown()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.NumericUpDownMinunten3 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownStunden3 = New System.Windows.Forms.NumericUpDown()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.NumericUpDownMinunten2 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownStunden2 = New System.Windows.Forms.NumericUpDown()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.NumericUpDownMinunten1 = New System.Windows.Forms.NumericUpDown()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.GroupBoxTeam = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ButtonTeamMitarbeiterDelete = New System.Windows.Forms.Button()
        Me.ButtonTeamMitarbeiterAdd = New System.Windows.Forms.Button()
        Me.ListBoxTeamMitarbeiter = New System.Windows.Forms.ListBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        CType(Me.NumericUpDownStunden1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownJahresurlaub, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRestPunkte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownResturlaub, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.NumericUpDownRestÜZeitMin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRestÜZeitStd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRestZeitMin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRestZeitStd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.NumericUpDownMinunten12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownStunden12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownMinunten11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownStunden11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownMinunten10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownStunden10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownMinunten9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownStunden9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownMinunten8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownStunden8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownMinunten7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownStunden7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownMinunten6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownStunden6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownMinunten5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownStunden5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownMinunten4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownStunden4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownMinunten3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownStunden3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownMinunten2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownStunden2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownMinunten1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxTeam.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListBoxTeams
        '
        Me.ListBoxTeams.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBoxTeams.ItemHeight = 26
        Me.ListBoxTeams.Location = New System.Drawing.Point(46, 94)
        Me.ListBoxTeams.Name = "ListBoxTeams"
        Me.ListBoxTeams.Size = New System.Drawing.Size(304, 160)
        Me.ListBoxTeams.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.ListBoxTeams, "Mitarbeiter können in Teams zusammen gefasst werden. Diese Teams werden hier aufg" &
        "elistet.")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(50, 63)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 26)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Teams"
        '
        'ListBoxMitarbeiter
        '
        Me.ListBoxMitarbeiter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBoxMitarbeiter.ItemHeight = 26
        Me.ListBoxMitarbeiter.Location = New System.Drawing.Point(46, 94)
        Me.ListBoxMitarbeiter.Name = "ListBoxMitarbeiter"
        Me.ListBoxMitarbeiter.Size = New System.Drawing.Size(310, 160)
        Me.ListBoxMitarbeiter.Sorted = True
        Me.ListBoxMitarbeiter.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.ListBoxMitarbeiter, "Alphabetische Liste aller Mitarbeiter")
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(50, 59)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(240, 30)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Mitarbeiter"
        '
        'ButtonDeleteTeam
        '
        Me.ButtonDeleteTeam.Enabled = False
        Me.ButtonDeleteTeam.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonDeleteTeam.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonDeleteTeam.Location = New System.Drawing.Point(46, 281)
        Me.ButtonDeleteTeam.Name = "ButtonDeleteTeam"
        Me.ButtonDeleteTeam.Size = New System.Drawing.Size(146, 44)
        Me.ButtonDeleteTeam.TabIndex = 5
        Me.ButtonDeleteTeam.Text = "Entfernen"
        Me.ToolTip1.SetToolTip(Me.ButtonDeleteTeam, "Entfernt das selektierte Team (Mitarbeiter bleiben bestehen)")
        '
        'ButtonDeleteMitglied
        '
        Me.ButtonDeleteMitglied.Enabled = False
        Me.ButtonDeleteMitglied.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonDeleteMitglied.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonDeleteMitglied.Location = New System.Drawing.Point(46, 281)
        Me.ButtonDeleteMitglied.Name = "ButtonDeleteMitglied"
        Me.ButtonDeleteMitglied.Size = New System.Drawing.Size(146, 44)
        Me.ButtonDeleteMitglied.TabIndex = 7
        Me.ButtonDeleteMitglied.Text = "Entfernen"
        Me.ToolTip1.SetToolTip(Me.ButtonDeleteMitglied, "Löscht den selektierten Mitarbeiter und dessen Daten")
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ButtonNewMitglied)
        Me.GroupBox1.Controls.Add(Me.ListBoxMitarbeiter)
        Me.GroupBox1.Controls.Add(Me.ButtonDeleteMitglied)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(32, 30)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(398, 354)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Mitarbeiterliste"
        '
        'ButtonNewMitglied
        '
        Me.ButtonNewMitglied.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonNewMitglied.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonNewMitglied.Location = New System.Drawing.Point(210, 281)
        Me.ButtonNewMitglied.Name = "ButtonNewMitglied"
        Me.ButtonNewMitglied.Size = New System.Drawing.Size(146, 44)
        Me.ButtonNewMitglied.TabIndex = 6
        Me.ButtonNewMitglied.Text = "Hinzufügen"
        Me.ToolTip1.SetToolTip(Me.ButtonNewMitglied, "Fügt einen Mitarbeiter hinzu")
        '
        'ButtonMUnten
        '
        Me.ButtonMUnten.BackColor = System.Drawing.Color.Silver
        Me.ButtonMUnten.Image = CType(resources.GetObject("ButtonMUnten.Image"), System.Drawing.Image)
        Me.ButtonMUnten.Location = New System.Drawing.Point(632, 42)
        Me.ButtonMUnten.Name = "ButtonMUnten"
        Me.ButtonMUnten.Size = New System.Drawing.Size(48, 45)
        Me.ButtonMUnten.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.ButtonMUnten, "Verändert die Reihenfolge der Mitarbeiter im Team")
        Me.ButtonMUnten.UseVisualStyleBackColor = False
        '
        'ButtonMOben
        '
        Me.ButtonMOben.BackColor = System.Drawing.Color.Silver
        Me.ButtonMOben.Image = CType(resources.GetObject("ButtonMOben.Image"), System.Drawing.Image)
        Me.ButtonMOben.Location = New System.Drawing.Point(580, 42)
        Me.ButtonMOben.Name = "ButtonMOben"
        Me.ButtonMOben.Size = New System.Drawing.Size(48, 45)
        Me.ButtonMOben.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.ButtonMOben, "Verändert die Reihenfolge der Mitarbeiter im Team")
        Me.ButtonMOben.UseVisualStyleBackColor = False
        '
        'ButtonNewTeam
        '
        Me.ButtonNewTeam.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonNewTeam.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonNewTeam.Location = New System.Drawing.Point(204, 281)
        Me.ButtonNewTeam.Name = "ButtonNewTeam"
        Me.ButtonNewTeam.Size = New System.Drawing.Size(148, 44)
        Me.ButtonNewTeam.TabIndex = 1
        Me.ButtonNewTeam.Text = "Hinzufügen"
        Me.ToolTip1.SetToolTip(Me.ButtonNewTeam, "Fügt ein Team hinzu")
        '
        'NumericUpDownStunden1
        '
        Me.NumericUpDownStunden1.Location = New System.Drawing.Point(528, 198)
        Me.NumericUpDownStunden1.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.NumericUpDownStunden1.Name = "NumericUpDownStunden1"
        Me.NumericUpDownStunden1.Size = New System.Drawing.Size(96, 31)
        Me.NumericUpDownStunden1.TabIndex = 59
        Me.NumericUpDownStunden1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownStunden1.Value = New Decimal(New Integer() {999, 0, 0, 0})
        '
        'NumericUpDownJahresurlaub
        '
        Me.NumericUpDownJahresurlaub.DecimalPlaces = 1
        Me.NumericUpDownJahresurlaub.Location = New System.Drawing.Point(350, 179)
        Me.NumericUpDownJahresurlaub.Maximum = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.NumericUpDownJahresurlaub.Name = "NumericUpDownJahresurlaub"
        Me.NumericUpDownJahresurlaub.Size = New System.Drawing.Size(132, 31)
        Me.NumericUpDownJahresurlaub.TabIndex = 58
        Me.ToolTip1.SetToolTip(Me.NumericUpDownJahresurlaub, "Geben Sie hier die Anzahl der Urlaubstage des Mitarbeiters ein, die er in diesem J" &
        "ahr zur Verfügung hat.")
        '
        'NumericUpDownRestPunkte
        '
        Me.NumericUpDownRestPunkte.Location = New System.Drawing.Point(350, 275)
        Me.NumericUpDownRestPunkte.Maximum = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.NumericUpDownRestPunkte.Minimum = New Decimal(New Integer() {99999, 0, 0, -2147483648})
        Me.NumericUpDownRestPunkte.Name = "NumericUpDownRestPunkte"
        Me.NumericUpDownRestPunkte.Size = New System.Drawing.Size(132, 31)
        Me.NumericUpDownRestPunkte.TabIndex = 57
        Me.ToolTip1.SetToolTip(Me.NumericUpDownRestPunkte, "Geben Sie hier eventuell vorhandene Punkte für die Urlaubsantragshilfe ein")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(24, 363)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(304, 26)
        Me.Label10.TabIndex = 55
        Me.Label10.Text = "Restarbeitszeiten vom Vorjahr"
        '
        'NumericUpDownResturlaub
        '
        Me.NumericUpDownResturlaub.DecimalPlaces = 1
        Me.NumericUpDownResturlaub.Location = New System.Drawing.Point(350, 227)
        Me.NumericUpDownResturlaub.Maximum = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.NumericUpDownResturlaub.Minimum = New Decimal(New Integer() {99999, 0, 0, -2147483648})
        Me.NumericUpDownResturlaub.Name = "NumericUpDownResturlaub"
        Me.NumericUpDownResturlaub.Size = New System.Drawing.Size(132, 31)
        Me.NumericUpDownResturlaub.TabIndex = 53
        Me.ToolTip1.SetToolTip(Me.NumericUpDownResturlaub, "Geben Sie hier die vom Vorjahr übrigen Urlaubstage ein")
        '
        'RadioButtonMonat
        '
        Me.RadioButtonMonat.Location = New System.Drawing.Point(426, 100)
        Me.RadioButtonMonat.Name = "RadioButtonMonat"
        Me.RadioButtonMonat.Size = New System.Drawing.Size(352, 44)
        Me.RadioButtonMonat.TabIndex = 52
        Me.RadioButtonMonat.Text = "Monatssollarbeitszeit"
        Me.ToolTip1.SetToolTip(Me.RadioButtonMonat, "Damit wird eine Sollzeit nur am Anfang des Monats dazugerechnet")
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(420, 201)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(78, 26)
        Me.Label20.TabIndex = 51
        Me.Label20.Text = "Januar"
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(46, 425)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(144, 29)
        Me.Label19.TabIndex = 49
        Me.Label19.Text = "Sonntag"
        '
        'DateTimePickerSo
        '
        Me.DateTimePickerSo.CustomFormat = "HH:mm"
        Me.DateTimePickerSo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerSo.Location = New System.Drawing.Point(202, 417)
        Me.DateTimePickerSo.Name = "DateTimePickerSo"
        Me.DateTimePickerSo.ShowUpDown = True
        Me.DateTimePickerSo.Size = New System.Drawing.Size(128, 31)
        Me.DateTimePickerSo.TabIndex = 48
        Me.DateTimePickerSo.Value = New Date(2006, 1, 17, 0, 0, 0, 0)
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(46, 380)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(144, 30)
        Me.Label18.TabIndex = 47
        Me.Label18.Text = "Samstag"
        '
        'DateTimePickerSa
        '
        Me.DateTimePickerSa.CustomFormat = "HH:mm"
        Me.DateTimePickerSa.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerSa.Location = New System.Drawing.Point(202, 373)
        Me.DateTimePickerSa.Name = "DateTimePickerSa"
        Me.DateTimePickerSa.ShowUpDown = True
        Me.DateTimePickerSa.Size = New System.Drawing.Size(128, 31)
        Me.DateTimePickerSa.TabIndex = 46
        Me.DateTimePickerSa.Value = New Date(2006, 1, 17, 0, 0, 0, 0)
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(46, 336)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(144, 30)
        Me.Label17.TabIndex = 45
        Me.Label17.Text = "Freitag"
        '
        'DateTimePickerFr
        '
        Me.DateTimePickerFr.CustomFormat = "HH:mm"
        Me.DateTimePickerFr.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerFr.Location = New System.Drawing.Point(202, 329)
        Me.DateTimePickerFr.Name = "DateTimePickerFr"
        Me.DateTimePickerFr.ShowUpDown = True
        Me.DateTimePickerFr.Size = New System.Drawing.Size(128, 31)
        Me.DateTimePickerFr.TabIndex = 44
        Me.DateTimePickerFr.Value = New Date(2006, 1, 17, 0, 0, 0, 0)
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(46, 292)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(144, 29)
        Me.Label16.TabIndex = 43
        Me.Label16.Text = "Donnerstag"
        '
        'DateTimePickerDo
        '
        Me.DateTimePickerDo.CustomFormat = "HH:mm"
        Me.DateTimePickerDo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerDo.Location = New System.Drawing.Point(202, 284)
        Me.DateTimePickerDo.Name = "DateTimePickerDo"
        Me.DateTimePickerDo.ShowUpDown = True
        Me.DateTimePickerDo.Size = New System.Drawing.Size(128, 31)
        Me.DateTimePickerDo.TabIndex = 42
        Me.DateTimePickerDo.Value = New Date(2006, 1, 17, 0, 0, 0, 0)
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(46, 247)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(144, 30)
        Me.Label11.TabIndex = 41
        Me.Label11.Text = "Mittwoch"
        '
        'DateTimePickerMi
        '
        Me.DateTimePickerMi.CustomFormat = "HH:mm"
        Me.DateTimePickerMi.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerMi.Location = New System.Drawing.Point(202, 240)
        Me.DateTimePickerMi.Name = "DateTimePickerMi"
        Me.DateTimePickerMi.ShowUpDown = True
        Me.DateTimePickerMi.Size = New System.Drawing.Size(128, 31)
        Me.DateTimePickerMi.TabIndex = 40
        Me.DateTimePickerMi.Value = New Date(2006, 1, 17, 0, 0, 0, 0)
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(46, 203)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(144, 30)
        Me.Label5.TabIndex = 39
        Me.Label5.Text = "Dienstag"
        '
        'DateTimePickerDi
        '
        Me.DateTimePickerDi.CustomFormat = "HH:mm"
        Me.DateTimePickerDi.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerDi.Location = New System.Drawing.Point(202, 196)
        Me.DateTimePickerDi.Name = "DateTimePickerDi"
        Me.DateTimePickerDi.ShowUpDown = True
        Me.DateTimePickerDi.Size = New System.Drawing.Size(128, 31)
        Me.DateTimePickerDi.TabIndex = 38
        Me.DateTimePickerDi.Value = New Date(2006, 1, 17, 0, 0, 0, 0)
        '
        'RadioButtonWoche
        '
        Me.RadioButtonWoche.Location = New System.Drawing.Point(52, 100)
        Me.RadioButtonWoche.Name = "RadioButtonWoche"
        Me.RadioButtonWoche.Size = New System.Drawing.Size(288, 44)
        Me.RadioButtonWoche.TabIndex = 37
        Me.RadioButtonWoche.Text = "Tägliche Sollarbeitszeit"
        Me.ToolTip1.SetToolTip(Me.RadioButtonWoche, "Die Sollzeiten werden täglich wie hier eingetragen dazugerechnet")
        '
        'TextBoxName
        '
        Me.TextBoxName.BackColor = System.Drawing.SystemColors.Window
        Me.TextBoxName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxName.Location = New System.Drawing.Point(352, 39)
        Me.TextBoxName.MaxLength = 255
        Me.TextBoxName.Name = "TextBoxName"
        Me.TextBoxName.Size = New System.Drawing.Size(732, 32)
        Me.TextBoxName.TabIndex = 31
        Me.ToolTip1.SetToolTip(Me.TextBoxName, "Die Eingabe des Mitarbeiternames muß eindeutig sein. Sie können auch Vor- und Nac" &
        "hnamen eintragen")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(24, 39)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(231, 26)
        Me.Label8.TabIndex = 30
        Me.Label8.Text = "Name des Mitarbeiters"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(24, 408)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(282, 26)
        Me.Label6.TabIndex = 28
        Me.Label6.Text = "Restüberzeiten vom Vorjahr"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(24, 225)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(170, 26)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Resturlaubstage"
        '
        'ComboBoxPunkte
        '
        Me.ComboBoxPunkte.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBoxPunkte.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxPunkte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxPunkte.ItemHeight = 26
        Me.ComboBoxPunkte.Location = New System.Drawing.Point(858, 182)
        Me.ComboBoxPunkte.Name = "ComboBoxPunkte"
        Me.ComboBoxPunkte.Size = New System.Drawing.Size(224, 34)
        Me.ComboBoxPunkte.TabIndex = 17
        Me.ToolTip1.SetToolTip(Me.ComboBoxPunkte, "Wählen Sie hier die Art der Punkteberechnung für die Urlaubsantragshilfe ein")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(600, 182)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(254, 26)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Urlaubspunktberechnung"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(24, 177)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(226, 26)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Jahresurlaub in Tagen"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(600, 286)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(119, 26)
        Me.Label12.TabIndex = 22
        Me.Label12.Text = "Geburtstag"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(600, 232)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(130, 26)
        Me.Label13.TabIndex = 24
        Me.Label13.Text = "Bemerkung:"
        '
        'TextBoxBemerkung
        '
        Me.TextBoxBemerkung.BackColor = System.Drawing.SystemColors.Window
        Me.TextBoxBemerkung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxBemerkung.Location = New System.Drawing.Point(858, 232)
        Me.TextBoxBemerkung.MaxLength = 255
        Me.TextBoxBemerkung.Name = "TextBoxBemerkung"
        Me.TextBoxBemerkung.Size = New System.Drawing.Size(224, 32)
        Me.TextBoxBemerkung.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.TextBoxBemerkung, "Hier können Sie Bemerkungen eintragen (Hinweise für Sie)")
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(24, 278)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(246, 26)
        Me.Label14.TabIndex = 11
        Me.Label14.Text = "Restpunkte vom Vorjahr"
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(46, 159)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(144, 29)
        Me.Label15.TabIndex = 35
        Me.Label15.Text = "Montag"
        '
        'DateTimePickerMo
        '
        Me.DateTimePickerMo.CustomFormat = "HH:mm"
        Me.DateTimePickerMo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerMo.Location = New System.Drawing.Point(202, 151)
        Me.DateTimePickerMo.Name = "DateTimePickerMo"
        Me.DateTimePickerMo.ShowUpDown = True
        Me.DateTimePickerMo.Size = New System.Drawing.Size(128, 31)
        Me.DateTimePickerMo.TabIndex = 34
        Me.DateTimePickerMo.Value = New Date(2006, 1, 17, 0, 0, 0, 0)
        '
        'ButtonOk
        '
        Me.ButtonOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonOk.Location = New System.Drawing.Point(1008, 964)
        Me.ButtonOk.Margin = New System.Windows.Forms.Padding(3, 3, 10, 10)
        Me.ButtonOk.Name = "ButtonOk"
        Me.ButtonOk.Size = New System.Drawing.Size(160, 44)
        Me.ButtonOk.TabIndex = 11
        Me.ButtonOk.Text = "Ok"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(32, 425)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1136, 528)
        Me.TabControl1.TabIndex = 13
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.Label51)
        Me.TabPage1.Controls.Add(Me.TextBoxMail)
        Me.TabPage1.Controls.Add(Me.TextBoxKürzel)
        Me.TabPage1.Controls.Add(Me.Label50)
        Me.TabPage1.Controls.Add(Me.CheckedListBox1)
        Me.TabPage1.Controls.Add(Me.Label49)
        Me.TabPage1.Controls.Add(Me.NumericUpDownRestÜZeitMin)
        Me.TabPage1.Controls.Add(Me.NumericUpDownRestÜZeitStd)
        Me.TabPage1.Controls.Add(Me.Label36)
        Me.TabPage1.Controls.Add(Me.NumericUpDownRestZeitMin)
        Me.TabPage1.Controls.Add(Me.Label47)
        Me.TabPage1.Controls.Add(Me.NumericUpDownRestZeitStd)
        Me.TabPage1.Controls.Add(Me.DateTimePickerGeb)
        Me.TabPage1.Controls.Add(Me.NumericUpDownJahresurlaub)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.NumericUpDownRestPunkte)
        Me.TabPage1.Controls.Add(Me.TextBoxBemerkung)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.NumericUpDownResturlaub)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.ComboBoxPunkte)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.TextBoxName)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Location = New System.Drawing.Point(8, 39)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1120, 481)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Allgemein"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.BackColor = System.Drawing.SystemColors.Control
        Me.Label51.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(24, 85)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(74, 26)
        Me.Label51.TabIndex = 76
        Me.Label51.Text = "E-Mail"
        '
        'TextBoxMail
        '
        Me.TextBoxMail.BackColor = System.Drawing.SystemColors.Window
        Me.TextBoxMail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxMail.Location = New System.Drawing.Point(352, 85)
        Me.TextBoxMail.MaxLength = 255
        Me.TextBoxMail.Name = "TextBoxMail"
        Me.TextBoxMail.Size = New System.Drawing.Size(732, 32)
        Me.TextBoxMail.TabIndex = 77
        Me.ToolTip1.SetToolTip(Me.TextBoxMail, "Die Eingabe des Mitarbeiternames muß eindeutig sein. Sie können auch Vor- und Nac" &
        "hnamen eintragen")
        '
        'TextBoxKürzel
        '
        Me.TextBoxKürzel.BackColor = System.Drawing.SystemColors.Window
        Me.TextBoxKürzel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxKürzel.Location = New System.Drawing.Point(352, 132)
        Me.TextBoxKürzel.MaxLength = 3
        Me.TextBoxKürzel.Name = "TextBoxKürzel"
        Me.TextBoxKürzel.Size = New System.Drawing.Size(130, 32)
        Me.TextBoxKürzel.TabIndex = 75
        Me.ToolTip1.SetToolTip(Me.TextBoxKürzel, "Die Eingabe des Mitarbeiternames muß eindeutig sein. Sie können auch Vor- und Nac" &
        "hnamen eintragen")
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.BackColor = System.Drawing.SystemColors.Control
        Me.Label50.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(24, 132)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(74, 26)
        Me.Label50.TabIndex = 74
        Me.Label50.Text = "Kürzel"
        '
        'CheckedListBox1
        '
        Me.CheckedListBox1.FormattingEnabled = True
        Me.CheckedListBox1.Items.AddRange(New Object() {"Januar", "Februar", "März", "April", "Mai", "Juni", "Juli", "August", "September", "Oktober", "November", "Dezember"})
        Me.CheckedListBox1.Location = New System.Drawing.Point(858, 341)
        Me.CheckedListBox1.Name = "CheckedListBox1"
        Me.CheckedListBox1.Size = New System.Drawing.Size(224, 116)
        Me.CheckedListBox1.TabIndex = 73
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.BackColor = System.Drawing.SystemColors.Control
        Me.Label49.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(600, 341)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(150, 26)
        Me.Label49.TabIndex = 72
        Me.Label49.Text = "Aktive Monate"
        '
        'NumericUpDownRestÜZeitMin
        '
        Me.NumericUpDownRestÜZeitMin.Location = New System.Drawing.Point(480, 406)
        Me.NumericUpDownRestÜZeitMin.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.NumericUpDownRestÜZeitMin.Name = "NumericUpDownRestÜZeitMin"
        Me.NumericUpDownRestÜZeitMin.Size = New System.Drawing.Size(94, 31)
        Me.NumericUpDownRestÜZeitMin.TabIndex = 71
        Me.NumericUpDownRestÜZeitMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownRestÜZeitMin.Value = New Decimal(New Integer() {59, 0, 0, 0})
        '
        'NumericUpDownRestÜZeitStd
        '
        Me.NumericUpDownRestÜZeitStd.Location = New System.Drawing.Point(350, 406)
        Me.NumericUpDownRestÜZeitStd.Maximum = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.NumericUpDownRestÜZeitStd.Minimum = New Decimal(New Integer() {99999, 0, 0, -2147483648})
        Me.NumericUpDownRestÜZeitStd.Name = "NumericUpDownRestÜZeitStd"
        Me.NumericUpDownRestÜZeitStd.Size = New System.Drawing.Size(118, 31)
        Me.NumericUpDownRestÜZeitStd.TabIndex = 70
        Me.NumericUpDownRestÜZeitStd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(482, 330)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(47, 26)
        Me.Label36.TabIndex = 69
        Me.Label36.Text = "Min"
        '
        'NumericUpDownRestZeitMin
        '
        Me.NumericUpDownRestZeitMin.Location = New System.Drawing.Point(480, 360)
        Me.NumericUpDownRestZeitMin.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.NumericUpDownRestZeitMin.Name = "NumericUpDownRestZeitMin"
        Me.NumericUpDownRestZeitMin.Size = New System.Drawing.Size(94, 31)
        Me.NumericUpDownRestZeitMin.TabIndex = 68
        Me.NumericUpDownRestZeitMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownRestZeitMin.Value = New Decimal(New Integer() {59, 0, 0, 0})
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(346, 328)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(45, 26)
        Me.Label47.TabIndex = 67
        Me.Label47.Text = "Std"
        '
        'NumericUpDownRestZeitStd
        '
        Me.NumericUpDownRestZeitStd.Location = New System.Drawing.Point(350, 360)
        Me.NumericUpDownRestZeitStd.Maximum = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.NumericUpDownRestZeitStd.Minimum = New Decimal(New Integer() {99999, 0, 0, -2147483648})
        Me.NumericUpDownRestZeitStd.Name = "NumericUpDownRestZeitStd"
        Me.NumericUpDownRestZeitStd.Size = New System.Drawing.Size(118, 31)
        Me.NumericUpDownRestZeitStd.TabIndex = 66
        Me.NumericUpDownRestZeitStd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DateTimePickerGeb
        '
        Me.DateTimePickerGeb.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickerGeb.Location = New System.Drawing.Point(858, 280)
        Me.DateTimePickerGeb.Name = "DateTimePickerGeb"
        Me.DateTimePickerGeb.Size = New System.Drawing.Size(224, 31)
        Me.DateTimePickerGeb.TabIndex = 59
        Me.ToolTip1.SetToolTip(Me.DateTimePickerGeb, "Wenn Sie hier ein Datum selektieren, erscheint im Dienstplan ein kleiner Hinweis " &
        "am Geburtstag")
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.GroupBox3)
        Me.TabPage3.Controls.Add(Me.GroupBox2)
        Me.TabPage3.Controls.Add(Me.Label38)
        Me.TabPage3.Location = New System.Drawing.Point(8, 39)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1120, 481)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Arbeitszeiten"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.DateTimePickerUrlaubZeit)
        Me.GroupBox3.Controls.Add(Me.Label48)
        Me.GroupBox3.Controls.Add(Me.DateTimePicker1)
        Me.GroupBox3.Controls.Add(Me.ComboBoxWochentag)
        Me.GroupBox3.Controls.Add(Me.DateTimePicker8)
        Me.GroupBox3.Controls.Add(Me.Label46)
        Me.GroupBox3.Controls.Add(Me.Label39)
        Me.GroupBox3.Controls.Add(Me.Label45)
        Me.GroupBox3.Controls.Add(Me.DateTimePicker7)
        Me.GroupBox3.Controls.Add(Me.DateTimePicker2)
        Me.GroupBox3.Controls.Add(Me.Label40)
        Me.GroupBox3.Controls.Add(Me.Label44)
        Me.GroupBox3.Controls.Add(Me.DateTimePicker6)
        Me.GroupBox3.Controls.Add(Me.DateTimePicker3)
        Me.GroupBox3.Controls.Add(Me.Label41)
        Me.GroupBox3.Controls.Add(Me.Label43)
        Me.GroupBox3.Controls.Add(Me.DateTimePicker5)
        Me.GroupBox3.Controls.Add(Me.DateTimePicker4)
        Me.GroupBox3.Controls.Add(Me.Label42)
        Me.GroupBox3.Location = New System.Drawing.Point(434, 81)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(648, 360)
        Me.GroupBox3.TabIndex = 84
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Tagesarbeitszeiten"
        '
        'DateTimePickerUrlaubZeit
        '
        Me.DateTimePickerUrlaubZeit.CustomFormat = "HH:mm"
        Me.DateTimePickerUrlaubZeit.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerUrlaubZeit.Location = New System.Drawing.Point(398, 305)
        Me.DateTimePickerUrlaubZeit.Name = "DateTimePickerUrlaubZeit"
        Me.DateTimePickerUrlaubZeit.ShowUpDown = True
        Me.DateTimePickerUrlaubZeit.Size = New System.Drawing.Size(128, 31)
        Me.DateTimePickerUrlaubZeit.TabIndex = 84
        Me.ToolTip1.SetToolTip(Me.DateTimePickerUrlaubZeit, "Diese Zeiten werden angerechnet, wenn die Monatsollarbeitszeit aktiviert ist und " &
        "der Mitarbeiter Urlaub, Krankheit, Dienstreise, Lehrgang oder Überzeitausgleich " &
        "eingetragen hat")
        Me.DateTimePickerUrlaubZeit.Value = New Date(2006, 1, 17, 0, 0, 0, 0)
        '
        'Label48
        '
        Me.Label48.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(60, 308)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(326, 34)
        Me.Label48.TabIndex = 83
        Me.Label48.Text = "Arbeitszeit bei Urlaub, K, D u. L"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "HH:mm"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(192, 111)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.ShowUpDown = True
        Me.DateTimePicker1.Size = New System.Drawing.Size(128, 31)
        Me.DateTimePicker1.TabIndex = 68
        Me.DateTimePicker1.Value = New Date(2006, 1, 17, 0, 0, 0, 0)
        '
        'ComboBoxWochentag
        '
        Me.ComboBoxWochentag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxWochentag.Items.AddRange(New Object() {"Montag", "Dienstag", "Mittwoch", "Donnerstag", "Freitag", "Samstag", "Sonntag", "Feiertag"})
        Me.ComboBoxWochentag.Location = New System.Drawing.Point(136, 61)
        Me.ComboBoxWochentag.Name = "ComboBoxWochentag"
        Me.ComboBoxWochentag.Size = New System.Drawing.Size(390, 33)
        Me.ComboBoxWochentag.TabIndex = 65
        '
        'DateTimePicker8
        '
        Me.DateTimePicker8.CustomFormat = "HH:mm"
        Me.DateTimePicker8.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker8.Location = New System.Drawing.Point(398, 257)
        Me.DateTimePicker8.Name = "DateTimePicker8"
        Me.DateTimePicker8.ShowUpDown = True
        Me.DateTimePicker8.Size = New System.Drawing.Size(128, 31)
        Me.DateTimePicker8.TabIndex = 82
        Me.DateTimePicker8.Value = New Date(2006, 1, 17, 0, 0, 0, 0)
        '
        'Label46
        '
        Me.Label46.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(130, 116)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(54, 34)
        Me.Label46.TabIndex = 67
        Me.Label46.Text = "von"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label39
        '
        Me.Label39.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(332, 260)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(54, 34)
        Me.Label39.TabIndex = 81
        Me.Label39.Text = "bis"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label45
        '
        Me.Label45.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(332, 116)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(54, 34)
        Me.Label45.TabIndex = 69
        Me.Label45.Text = "bis"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DateTimePicker7
        '
        Me.DateTimePicker7.CustomFormat = "HH:mm"
        Me.DateTimePicker7.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker7.Location = New System.Drawing.Point(192, 255)
        Me.DateTimePicker7.Name = "DateTimePicker7"
        Me.DateTimePicker7.ShowUpDown = True
        Me.DateTimePicker7.Size = New System.Drawing.Size(128, 31)
        Me.DateTimePicker7.TabIndex = 80
        Me.DateTimePicker7.Value = New Date(2006, 1, 17, 0, 0, 0, 0)
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.CustomFormat = "HH:mm"
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker2.Location = New System.Drawing.Point(398, 113)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.ShowUpDown = True
        Me.DateTimePicker2.Size = New System.Drawing.Size(128, 31)
        Me.DateTimePicker2.TabIndex = 70
        Me.DateTimePicker2.Value = New Date(2006, 1, 17, 0, 0, 0, 0)
        '
        'Label40
        '
        Me.Label40.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(130, 260)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(54, 34)
        Me.Label40.TabIndex = 79
        Me.Label40.Text = "von"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label44
        '
        Me.Label44.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(130, 164)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(54, 34)
        Me.Label44.TabIndex = 71
        Me.Label44.Text = "von"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DateTimePicker6
        '
        Me.DateTimePicker6.CustomFormat = "HH:mm"
        Me.DateTimePicker6.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker6.Location = New System.Drawing.Point(398, 209)
        Me.DateTimePicker6.Name = "DateTimePicker6"
        Me.DateTimePicker6.ShowUpDown = True
        Me.DateTimePicker6.Size = New System.Drawing.Size(128, 31)
        Me.DateTimePicker6.TabIndex = 78
        Me.DateTimePicker6.Value = New Date(2006, 1, 17, 0, 0, 0, 0)
        '
        'DateTimePicker3
        '
        Me.DateTimePicker3.CustomFormat = "HH:mm"
        Me.DateTimePicker3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker3.Location = New System.Drawing.Point(192, 159)
        Me.DateTimePicker3.Name = "DateTimePicker3"
        Me.DateTimePicker3.ShowUpDown = True
        Me.DateTimePicker3.Size = New System.Drawing.Size(128, 31)
        Me.DateTimePicker3.TabIndex = 72
        Me.DateTimePicker3.Value = New Date(2006, 1, 17, 0, 0, 0, 0)
        '
        'Label41
        '
        Me.Label41.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(332, 212)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(54, 34)
        Me.Label41.TabIndex = 77
        Me.Label41.Text = "bis"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label43
        '
        Me.Label43.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(332, 164)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(54, 34)
        Me.Label43.TabIndex = 73
        Me.Label43.Text = "bis"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DateTimePicker5
        '
        Me.DateTimePicker5.CustomFormat = "HH:mm"
        Me.DateTimePicker5.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker5.Location = New System.Drawing.Point(192, 207)
        Me.DateTimePicker5.Name = "DateTimePicker5"
        Me.DateTimePicker5.ShowUpDown = True
        Me.DateTimePicker5.Size = New System.Drawing.Size(128, 31)
        Me.DateTimePicker5.TabIndex = 76
        Me.DateTimePicker5.Value = New Date(2006, 1, 17, 0, 0, 0, 0)
        '
        'DateTimePicker4
        '
        Me.DateTimePicker4.CustomFormat = "HH:mm"
        Me.DateTimePicker4.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker4.Location = New System.Drawing.Point(398, 161)
        Me.DateTimePicker4.Name = "DateTimePicker4"
        Me.DateTimePicker4.ShowUpDown = True
        Me.DateTimePicker4.Size = New System.Drawing.Size(128, 31)
        Me.DateTimePicker4.TabIndex = 74
        Me.DateTimePicker4.Value = New Date(2006, 1, 17, 0, 0, 0, 0)
        '
        'Label42
        '
        Me.Label42.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(130, 212)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(54, 34)
        Me.Label42.TabIndex = 75
        Me.Label42.Text = "von"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CheckedListBoxArbeitstage)
        Me.GroupBox2.Location = New System.Drawing.Point(38, 81)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(352, 360)
        Me.GroupBox2.TabIndex = 83
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Arbeitstage"
        '
        'CheckedListBoxArbeitstage
        '
        Me.CheckedListBoxArbeitstage.FormattingEnabled = True
        Me.CheckedListBoxArbeitstage.Items.AddRange(New Object() {"Montag", "Dienstag", "Mittwoch", "Donnerstag", "Freitag", "Samstag", "Sonntag", "Feiertage"})
        Me.CheckedListBoxArbeitstage.Location = New System.Drawing.Point(66, 61)
        Me.CheckedListBoxArbeitstage.Name = "CheckedListBoxArbeitstage"
        Me.CheckedListBoxArbeitstage.Size = New System.Drawing.Size(210, 144)
        Me.CheckedListBoxArbeitstage.TabIndex = 63
        Me.ToolTip1.SetToolTip(Me.CheckedListBoxArbeitstage, "Selektieren Sie hier die Tage, an dem der Mitarbeiter üblicherweise arbeitet. Die" &
        " Tage werden für die Berechung der Anwesenheit benötigt.")
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(32, 28)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(738, 25)
        Me.Label38.TabIndex = 0
        Me.Label38.Text = "Mit diesen Angaben können Sie die Zeitkonten automatisch auffüllen lassen"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.ButtonSollzeitenÜbertragen)
        Me.TabPage2.Controls.Add(Me.Label37)
        Me.TabPage2.Controls.Add(Me.Label34)
        Me.TabPage2.Controls.Add(Me.Label35)
        Me.TabPage2.Controls.Add(Me.NumericUpDownMinunten12)
        Me.TabPage2.Controls.Add(Me.NumericUpDownStunden12)
        Me.TabPage2.Controls.Add(Me.NumericUpDownMinunten11)
        Me.TabPage2.Controls.Add(Me.NumericUpDownStunden11)
        Me.TabPage2.Controls.Add(Me.NumericUpDownMinunten10)
        Me.TabPage2.Controls.Add(Me.NumericUpDownStunden10)
        Me.TabPage2.Controls.Add(Me.NumericUpDownMinunten9)
        Me.TabPage2.Controls.Add(Me.NumericUpDownStunden9)
        Me.TabPage2.Controls.Add(Me.NumericUpDownMinunten8)
        Me.TabPage2.Controls.Add(Me.NumericUpDownStunden8)
        Me.TabPage2.Controls.Add(Me.NumericUpDownMinunten7)
        Me.TabPage2.Controls.Add(Me.NumericUpDownStunden7)
        Me.TabPage2.Controls.Add(Me.NumericUpDownMinunten6)
        Me.TabPage2.Controls.Add(Me.NumericUpDownStunden6)
        Me.TabPage2.Controls.Add(Me.Label27)
        Me.TabPage2.Controls.Add(Me.NumericUpDownMinunten5)
        Me.TabPage2.Controls.Add(Me.NumericUpDownStunden5)
        Me.TabPage2.Controls.Add(Me.Label26)
        Me.TabPage2.Controls.Add(Me.NumericUpDownMinunten4)
        Me.TabPage2.Controls.Add(Me.NumericUpDownStunden4)
        Me.TabPage2.Controls.Add(Me.Label25)
        Me.TabPage2.Controls.Add(Me.NumericUpDownMinunten3)
        Me.TabPage2.Controls.Add(Me.NumericUpDownStunden3)
        Me.TabPage2.Controls.Add(Me.Label24)
        Me.TabPage2.Controls.Add(Me.NumericUpDownMinunten2)
        Me.TabPage2.Controls.Add(Me.NumericUpDownStunden2)
        Me.TabPage2.Controls.Add(Me.Label23)
        Me.TabPage2.Controls.Add(Me.Label22)
        Me.TabPage2.Controls.Add(Me.NumericUpDownMinunten1)
        Me.TabPage2.Controls.Add(Me.Label21)
        Me.TabPage2.Controls.Add(Me.NumericUpDownStunden1)
        Me.TabPage2.Controls.Add(Me.RadioButtonWoche)
        Me.TabPage2.Controls.Add(Me.RadioButtonMonat)
        Me.TabPage2.Controls.Add(Me.DateTimePickerMo)
        Me.TabPage2.Controls.Add(Me.Label20)
        Me.TabPage2.Controls.Add(Me.Label15)
        Me.TabPage2.Controls.Add(Me.Label19)
        Me.TabPage2.Controls.Add(Me.DateTimePickerDi)
        Me.TabPage2.Controls.Add(Me.DateTimePickerSo)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.Label18)
        Me.TabPage2.Controls.Add(Me.DateTimePickerMi)
        Me.TabPage2.Controls.Add(Me.DateTimePickerSa)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.Label17)
        Me.TabPage2.Controls.Add(Me.DateTimePickerDo)
        Me.TabPage2.Controls.Add(Me.DateTimePickerFr)
        Me.TabPage2.Controls.Add(Me.Label16)
        Me.TabPage2.Controls.Add(Me.Label33)
        Me.TabPage2.Controls.Add(Me.Label32)
        Me.TabPage2.Controls.Add(Me.Label31)
        Me.TabPage2.Controls.Add(Me.Label30)
        Me.TabPage2.Controls.Add(Me.Label29)
        Me.TabPage2.Controls.Add(Me.Label28)
        Me.TabPage2.Location = New System.Drawing.Point(8, 39)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1120, 481)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Sollarbeitszeiten"
        '
        'ButtonSollzeitenÜbertragen
        '
        Me.ButtonSollzeitenÜbertragen.Location = New System.Drawing.Point(708, 102)
        Me.ButtonSollzeitenÜbertragen.Name = "ButtonSollzeitenÜbertragen"
        Me.ButtonSollzeitenÜbertragen.Size = New System.Drawing.Size(382, 42)
        Me.ButtonSollzeitenÜbertragen.TabIndex = 99
        Me.ButtonSollzeitenÜbertragen.Text = "Auf alle Mitarbeiter übertragen"
        Me.ButtonSollzeitenÜbertragen.UseVisualStyleBackColor = True
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(46, 24)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(1044, 74)
        Me.Label37.TabIndex = 98
        Me.Label37.Text = "Die Sollzeiten sind die Zeiten für die Zeitkonten die geleistet werden sollen. Si" &
    "e können damit die Fehl- bzw. Überstunden erkennen. Die Sollzeiten können täglic" &
    "h oder monatlich dazugerechnet werden."
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(996, 166)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(47, 26)
        Me.Label34.TabIndex = 97
        Me.Label34.Text = "Min"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(882, 166)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(45, 26)
        Me.Label35.TabIndex = 96
        Me.Label35.Text = "Std"
        '
        'NumericUpDownMinunten12
        '
        Me.NumericUpDownMinunten12.Location = New System.Drawing.Point(996, 417)
        Me.NumericUpDownMinunten12.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.NumericUpDownMinunten12.Name = "NumericUpDownMinunten12"
        Me.NumericUpDownMinunten12.Size = New System.Drawing.Size(94, 31)
        Me.NumericUpDownMinunten12.TabIndex = 95
        Me.NumericUpDownMinunten12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownMinunten12.Value = New Decimal(New Integer() {59, 0, 0, 0})
        '
        'NumericUpDownStunden12
        '
        Me.NumericUpDownStunden12.Location = New System.Drawing.Point(888, 419)
        Me.NumericUpDownStunden12.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.NumericUpDownStunden12.Name = "NumericUpDownStunden12"
        Me.NumericUpDownStunden12.Size = New System.Drawing.Size(96, 31)
        Me.NumericUpDownStunden12.TabIndex = 94
        Me.NumericUpDownStunden12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownStunden12.Value = New Decimal(New Integer() {999, 0, 0, 0})
        '
        'NumericUpDownMinunten11
        '
        Me.NumericUpDownMinunten11.Location = New System.Drawing.Point(996, 375)
        Me.NumericUpDownMinunten11.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.NumericUpDownMinunten11.Name = "NumericUpDownMinunten11"
        Me.NumericUpDownMinunten11.Size = New System.Drawing.Size(94, 31)
        Me.NumericUpDownMinunten11.TabIndex = 92
        Me.NumericUpDownMinunten11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownMinunten11.Value = New Decimal(New Integer() {59, 0, 0, 0})
        '
        'NumericUpDownStunden11
        '
        Me.NumericUpDownStunden11.Location = New System.Drawing.Point(888, 377)
        Me.NumericUpDownStunden11.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.NumericUpDownStunden11.Name = "NumericUpDownStunden11"
        Me.NumericUpDownStunden11.Size = New System.Drawing.Size(96, 31)
        Me.NumericUpDownStunden11.TabIndex = 91
        Me.NumericUpDownStunden11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownStunden11.Value = New Decimal(New Integer() {999, 0, 0, 0})
        '
        'NumericUpDownMinunten10
        '
        Me.NumericUpDownMinunten10.Location = New System.Drawing.Point(996, 332)
        Me.NumericUpDownMinunten10.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.NumericUpDownMinunten10.Name = "NumericUpDownMinunten10"
        Me.NumericUpDownMinunten10.Size = New System.Drawing.Size(94, 31)
        Me.NumericUpDownMinunten10.TabIndex = 89
        Me.NumericUpDownMinunten10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownMinunten10.Value = New Decimal(New Integer() {59, 0, 0, 0})
        '
        'NumericUpDownStunden10
        '
        Me.NumericUpDownStunden10.Location = New System.Drawing.Point(888, 334)
        Me.NumericUpDownStunden10.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.NumericUpDownStunden10.Name = "NumericUpDownStunden10"
        Me.NumericUpDownStunden10.Size = New System.Drawing.Size(96, 31)
        Me.NumericUpDownStunden10.TabIndex = 88
        Me.NumericUpDownStunden10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownStunden10.Value = New Decimal(New Integer() {999, 0, 0, 0})
        '
        'NumericUpDownMinunten9
        '
        Me.NumericUpDownMinunten9.Location = New System.Drawing.Point(996, 288)
        Me.NumericUpDownMinunten9.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.NumericUpDownMinunten9.Name = "NumericUpDownMinunten9"
        Me.NumericUpDownMinunten9.Size = New System.Drawing.Size(94, 31)
        Me.NumericUpDownMinunten9.TabIndex = 86
        Me.NumericUpDownMinunten9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownMinunten9.Value = New Decimal(New Integer() {59, 0, 0, 0})
        '
        'NumericUpDownStunden9
        '
        Me.NumericUpDownStunden9.Location = New System.Drawing.Point(888, 290)
        Me.NumericUpDownStunden9.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.NumericUpDownStunden9.Name = "NumericUpDownStunden9"
        Me.NumericUpDownStunden9.Size = New System.Drawing.Size(96, 31)
        Me.NumericUpDownStunden9.TabIndex = 85
        Me.NumericUpDownStunden9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownStunden9.Value = New Decimal(New Integer() {999, 0, 0, 0})
        '
        'NumericUpDownMinunten8
        '
        Me.NumericUpDownMinunten8.Location = New System.Drawing.Point(996, 242)
        Me.NumericUpDownMinunten8.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.NumericUpDownMinunten8.Name = "NumericUpDownMinunten8"
        Me.NumericUpDownMinunten8.Size = New System.Drawing.Size(94, 31)
        Me.NumericUpDownMinunten8.TabIndex = 83
        Me.NumericUpDownMinunten8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownMinunten8.Value = New Decimal(New Integer() {59, 0, 0, 0})
        '
        'NumericUpDownStunden8
        '
        Me.NumericUpDownStunden8.Location = New System.Drawing.Point(888, 244)
        Me.NumericUpDownStunden8.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.NumericUpDownStunden8.Name = "NumericUpDownStunden8"
        Me.NumericUpDownStunden8.Size = New System.Drawing.Size(96, 31)
        Me.NumericUpDownStunden8.TabIndex = 82
        Me.NumericUpDownStunden8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownStunden8.Value = New Decimal(New Integer() {999, 0, 0, 0})
        '
        'NumericUpDownMinunten7
        '
        Me.NumericUpDownMinunten7.Location = New System.Drawing.Point(996, 196)
        Me.NumericUpDownMinunten7.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.NumericUpDownMinunten7.Name = "NumericUpDownMinunten7"
        Me.NumericUpDownMinunten7.Size = New System.Drawing.Size(94, 31)
        Me.NumericUpDownMinunten7.TabIndex = 80
        Me.NumericUpDownMinunten7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownMinunten7.Value = New Decimal(New Integer() {59, 0, 0, 0})
        '
        'NumericUpDownStunden7
        '
        Me.NumericUpDownStunden7.Location = New System.Drawing.Point(888, 198)
        Me.NumericUpDownStunden7.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.NumericUpDownStunden7.Name = "NumericUpDownStunden7"
        Me.NumericUpDownStunden7.Size = New System.Drawing.Size(96, 31)
        Me.NumericUpDownStunden7.TabIndex = 79
        Me.NumericUpDownStunden7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownStunden7.Value = New Decimal(New Integer() {999, 0, 0, 0})
        '
        'NumericUpDownMinunten6
        '
        Me.NumericUpDownMinunten6.Location = New System.Drawing.Point(636, 419)
        Me.NumericUpDownMinunten6.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.NumericUpDownMinunten6.Name = "NumericUpDownMinunten6"
        Me.NumericUpDownMinunten6.Size = New System.Drawing.Size(94, 31)
        Me.NumericUpDownMinunten6.TabIndex = 77
        Me.NumericUpDownMinunten6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownMinunten6.Value = New Decimal(New Integer() {59, 0, 0, 0})
        '
        'NumericUpDownStunden6
        '
        Me.NumericUpDownStunden6.Location = New System.Drawing.Point(528, 421)
        Me.NumericUpDownStunden6.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.NumericUpDownStunden6.Name = "NumericUpDownStunden6"
        Me.NumericUpDownStunden6.Size = New System.Drawing.Size(96, 31)
        Me.NumericUpDownStunden6.TabIndex = 76
        Me.NumericUpDownStunden6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownStunden6.Value = New Decimal(New Integer() {999, 0, 0, 0})
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(420, 425)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(52, 26)
        Me.Label27.TabIndex = 75
        Me.Label27.Text = "Juni"
        '
        'NumericUpDownMinunten5
        '
        Me.NumericUpDownMinunten5.Location = New System.Drawing.Point(636, 375)
        Me.NumericUpDownMinunten5.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.NumericUpDownMinunten5.Name = "NumericUpDownMinunten5"
        Me.NumericUpDownMinunten5.Size = New System.Drawing.Size(94, 31)
        Me.NumericUpDownMinunten5.TabIndex = 74
        Me.NumericUpDownMinunten5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownMinunten5.Value = New Decimal(New Integer() {59, 0, 0, 0})
        '
        'NumericUpDownStunden5
        '
        Me.NumericUpDownStunden5.Location = New System.Drawing.Point(528, 377)
        Me.NumericUpDownStunden5.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.NumericUpDownStunden5.Name = "NumericUpDownStunden5"
        Me.NumericUpDownStunden5.Size = New System.Drawing.Size(96, 31)
        Me.NumericUpDownStunden5.TabIndex = 73
        Me.NumericUpDownStunden5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownStunden5.Value = New Decimal(New Integer() {999, 0, 0, 0})
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(420, 380)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(47, 26)
        Me.Label26.TabIndex = 72
        Me.Label26.Text = "Mai"
        '
        'NumericUpDownMinunten4
        '
        Me.NumericUpDownMinunten4.Location = New System.Drawing.Point(636, 330)
        Me.NumericUpDownMinunten4.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.NumericUpDownMinunten4.Name = "NumericUpDownMinunten4"
        Me.NumericUpDownMinunten4.Size = New System.Drawing.Size(94, 31)
        Me.NumericUpDownMinunten4.TabIndex = 71
        Me.NumericUpDownMinunten4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownMinunten4.Value = New Decimal(New Integer() {59, 0, 0, 0})
        '
        'NumericUpDownStunden4
        '
        Me.NumericUpDownStunden4.Location = New System.Drawing.Point(528, 332)
        Me.NumericUpDownStunden4.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.NumericUpDownStunden4.Name = "NumericUpDownStunden4"
        Me.NumericUpDownStunden4.Size = New System.Drawing.Size(96, 31)
        Me.NumericUpDownStunden4.TabIndex = 70
        Me.NumericUpDownStunden4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownStunden4.Value = New Decimal(New Integer() {999, 0, 0, 0})
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(420, 336)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(56, 26)
        Me.Label25.TabIndex = 69
        Me.Label25.Text = "April"
        '
        'NumericUpDownMinunten3
        '
        Me.NumericUpDownMinunten3.Location = New System.Drawing.Point(636, 286)
        Me.NumericUpDownMinunten3.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.NumericUpDownMinunten3.Name = "NumericUpDownMinunten3"
        Me.NumericUpDownMinunten3.Size = New System.Drawing.Size(94, 31)
        Me.NumericUpDownMinunten3.TabIndex = 68
        Me.NumericUpDownMinunten3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownMinunten3.Value = New Decimal(New Integer() {59, 0, 0, 0})
        '
        'NumericUpDownStunden3
        '
        Me.NumericUpDownStunden3.Location = New System.Drawing.Point(528, 288)
        Me.NumericUpDownStunden3.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.NumericUpDownStunden3.Name = "NumericUpDownStunden3"
        Me.NumericUpDownStunden3.Size = New System.Drawing.Size(96, 31)
        Me.NumericUpDownStunden3.TabIndex = 67
        Me.NumericUpDownStunden3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownStunden3.Value = New Decimal(New Integer() {999, 0, 0, 0})
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(420, 292)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(60, 26)
        Me.Label24.TabIndex = 66
        Me.Label24.Text = "März"
        '
        'NumericUpDownMinunten2
        '
        Me.NumericUpDownMinunten2.Location = New System.Drawing.Point(636, 242)
        Me.NumericUpDownMinunten2.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.NumericUpDownMinunten2.Name = "NumericUpDownMinunten2"
        Me.NumericUpDownMinunten2.Size = New System.Drawing.Size(94, 31)
        Me.NumericUpDownMinunten2.TabIndex = 65
        Me.NumericUpDownMinunten2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownMinunten2.Value = New Decimal(New Integer() {59, 0, 0, 0})
        '
        'NumericUpDownStunden2
        '
        Me.NumericUpDownStunden2.Location = New System.Drawing.Point(528, 244)
        Me.NumericUpDownStunden2.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.NumericUpDownStunden2.Name = "NumericUpDownStunden2"
        Me.NumericUpDownStunden2.Size = New System.Drawing.Size(96, 31)
        Me.NumericUpDownStunden2.TabIndex = 64
        Me.NumericUpDownStunden2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownStunden2.Value = New Decimal(New Integer() {999, 0, 0, 0})
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(420, 247)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(87, 26)
        Me.Label23.TabIndex = 63
        Me.Label23.Text = "Februar"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(638, 166)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(47, 26)
        Me.Label22.TabIndex = 62
        Me.Label22.Text = "Min"
        '
        'NumericUpDownMinunten1
        '
        Me.NumericUpDownMinunten1.Location = New System.Drawing.Point(636, 196)
        Me.NumericUpDownMinunten1.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.NumericUpDownMinunten1.Name = "NumericUpDownMinunten1"
        Me.NumericUpDownMinunten1.Size = New System.Drawing.Size(94, 31)
        Me.NumericUpDownMinunten1.TabIndex = 61
        Me.NumericUpDownMinunten1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownMinunten1.Value = New Decimal(New Integer() {59, 0, 0, 0})
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(524, 166)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(45, 26)
        Me.Label21.TabIndex = 60
        Me.Label21.Text = "Std"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(778, 423)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(113, 26)
        Me.Label33.TabIndex = 93
        Me.Label33.Text = "Dezember"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(778, 380)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(113, 26)
        Me.Label32.TabIndex = 90
        Me.Label32.Text = "November"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(778, 338)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(89, 26)
        Me.Label31.TabIndex = 87
        Me.Label31.Text = "Oktober"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(778, 294)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(119, 26)
        Me.Label30.TabIndex = 84
        Me.Label30.Text = "September"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(778, 247)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(80, 26)
        Me.Label29.TabIndex = 81
        Me.Label29.Text = "August"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(778, 201)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(45, 26)
        Me.Label28.TabIndex = 78
        Me.Label28.Text = "Juli"
        '
        'GroupBoxTeam
        '
        Me.GroupBoxTeam.Controls.Add(Me.ButtonMUnten)
        Me.GroupBoxTeam.Controls.Add(Me.Label9)
        Me.GroupBoxTeam.Controls.Add(Me.ButtonMOben)
        Me.GroupBoxTeam.Controls.Add(Me.ButtonTeamMitarbeiterDelete)
        Me.GroupBoxTeam.Controls.Add(Me.ButtonTeamMitarbeiterAdd)
        Me.GroupBoxTeam.Controls.Add(Me.ListBoxTeamMitarbeiter)
        Me.GroupBoxTeam.Controls.Add(Me.Label1)
        Me.GroupBoxTeam.Controls.Add(Me.ButtonDeleteTeam)
        Me.GroupBoxTeam.Controls.Add(Me.ButtonNewTeam)
        Me.GroupBoxTeam.Controls.Add(Me.ListBoxTeams)
        Me.GroupBoxTeam.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxTeam.Location = New System.Drawing.Point(442, 30)
        Me.GroupBoxTeam.Name = "GroupBoxTeam"
        Me.GroupBoxTeam.Size = New System.Drawing.Size(726, 354)
        Me.GroupBoxTeam.TabIndex = 14
        Me.GroupBoxTeam.TabStop = False
        Me.GroupBoxTeam.Text = "Zuordnung der Mitarbeiter zu Teams"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(380, 59)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(170, 26)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "Teammitarbeiter"
        '
        'ButtonTeamMitarbeiterDelete
        '
        Me.ButtonTeamMitarbeiterDelete.Enabled = False
        Me.ButtonTeamMitarbeiterDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonTeamMitarbeiterDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonTeamMitarbeiterDelete.Location = New System.Drawing.Point(376, 281)
        Me.ButtonTeamMitarbeiterDelete.Name = "ButtonTeamMitarbeiterDelete"
        Me.ButtonTeamMitarbeiterDelete.Size = New System.Drawing.Size(146, 44)
        Me.ButtonTeamMitarbeiterDelete.TabIndex = 8
        Me.ButtonTeamMitarbeiterDelete.Text = "Entfernen"
        Me.ToolTip1.SetToolTip(Me.ButtonTeamMitarbeiterDelete, "Entfernt die Zuordnung des Mitarbeiters zum Team (nicht den Mitarbeiter selber)")
        '
        'ButtonTeamMitarbeiterAdd
        '
        Me.ButtonTeamMitarbeiterAdd.Enabled = False
        Me.ButtonTeamMitarbeiterAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonTeamMitarbeiterAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonTeamMitarbeiterAdd.Location = New System.Drawing.Point(532, 281)
        Me.ButtonTeamMitarbeiterAdd.Name = "ButtonTeamMitarbeiterAdd"
        Me.ButtonTeamMitarbeiterAdd.Size = New System.Drawing.Size(148, 44)
        Me.ButtonTeamMitarbeiterAdd.TabIndex = 7
        Me.ButtonTeamMitarbeiterAdd.Text = "Hinzufügen"
        Me.ToolTip1.SetToolTip(Me.ButtonTeamMitarbeiterAdd, "Ordnet einen Mitarbeiter dem selektiertem Team zu")
        '
        'ListBoxTeamMitarbeiter
        '
        Me.ListBoxTeamMitarbeiter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBoxTeamMitarbeiter.ItemHeight = 26
        Me.ListBoxTeamMitarbeiter.Location = New System.Drawing.Point(376, 94)
        Me.ListBoxTeamMitarbeiter.Name = "ListBoxTeamMitarbeiter"
        Me.ListBoxTeamMitarbeiter.Size = New System.Drawing.Size(304, 160)
        Me.ListBoxTeamMitarbeiter.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.ListBoxTeamMitarbeiter, "Hier werden alle Mitarbeiter aufgelistet, die dem selektiertem Team zugeordnet si" &
        "nd.")
        '
        'FrmMitglieder
        '
        Me.AcceptButton = Me.ButtonOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(10, 24)
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1268, 1085)
        Me.Controls.Add(Me.GroupBoxTeam)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ButtonOk)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmMitglieder"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Verwaltung der Mitarbeiter"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.NumericUpDownStunden1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownJahresurlaub, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRestPunkte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownResturlaub, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.NumericUpDownRestÜZeitMin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRestÜZeitStd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRestZeitMin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRestZeitStd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.NumericUpDownMinunten12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownStunden12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownMinunten11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownStunden11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownMinunten10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownStunden10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownMinunten9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownStunden9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownMinunten8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownStunden8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownMinunten7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownStunden7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownMinunten6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownStunden6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownMinunten5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownStunden5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownMinunten4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownStunden4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownMinunten3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownStunden3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownMinunten2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownStunden2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownMinunten1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxTeam.ResumeLayout(False)
        Me.GroupBoxTeam.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
