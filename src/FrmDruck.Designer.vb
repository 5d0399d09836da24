<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDruck
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents RadioButtonMitarbeiter As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonTeam As System.Windows.Forms.RadioButton
    Friend WithEvents ListBoxMitarbeiter As System.Windows.Forms.ListBox
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxDatum As System.Windows.Forms.CheckBox
    Friend WithEvents RadioButtonLegende As System.Windows.Forms.RadioButton
    Friend WithEvents PrintDocumentLegende As System.Drawing.Printing.PrintDocument
    Friend WithEvents RadioButtonWoche As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonMonat As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonPDF As System.Windows.Forms.Button
    Friend WithEvents ButtonMail As System.Windows.Forms.Button
    Friend WithEvents RadioButtonSchicht As System.Windows.Forms.RadioButton
    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDruck))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonLegende = New System.Windows.Forms.RadioButton()
        Me.CheckBoxDatum = New System.Windows.Forms.CheckBox()
        Me.RadioButtonStatistik = New System.Windows.Forms.RadioButton()
        Me.RadioButtonPunkte = New System.Windows.Forms.RadioButton()
        Me.RadioButtonZeitkonten = New System.Windows.Forms.RadioButton()
        Me.RadioButtonDienstplan = New System.Windows.Forms.RadioButton()
        Me.CheckboxLeerzeile = New System.Windows.Forms.CheckBox()
        Me.Groupbox1 = New System.Windows.Forms.GroupBox()
        Me.ListBoxMitarbeiter = New System.Windows.Forms.ListBox()
        Me.RadioButtonMitarbeiter = New System.Windows.Forms.RadioButton()
        Me.RadioButtonTeam = New System.Windows.Forms.RadioButton()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NumericUpDownBis = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownVon = New System.Windows.Forms.NumericUpDown()
        Me.FrmDrucken = New System.Windows.Forms.Button()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ButtonDrucken = New System.Windows.Forms.Button()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.NumericUpDownPosy = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownPosx = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.NumericUpDownY = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownX = New System.Windows.Forms.NumericUpDown()
        Me.PrintDocumentDienstplan = New System.Drawing.Printing.PrintDocument()
        Me.PrintDocumentZeitkonto = New System.Drawing.Printing.PrintDocument()
        Me.PrintDocumentPunkte = New System.Drawing.Printing.PrintDocument()
        Me.PrintDocumentStatistik = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.PrintDocumentLegende = New System.Drawing.Printing.PrintDocument()
        Me.RadioButtonWoche = New System.Windows.Forms.RadioButton()
        Me.RadioButtonMonat = New System.Windows.Forms.RadioButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.ButtonPDF = New System.Windows.Forms.Button()
        Me.ButtonMail = New System.Windows.Forms.Button()
        Me.RadioButtonSchicht = New System.Windows.Forms.RadioButton()
        Me.GroupBox2.SuspendLayout()
        Me.Groupbox1.SuspendLayout()
        CType(Me.NumericUpDownBis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownVon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.NumericUpDownPosy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownPosx, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RadioButtonSchicht)
        Me.GroupBox2.Controls.Add(Me.RadioButtonLegende)
        Me.GroupBox2.Controls.Add(Me.CheckBoxDatum)
        Me.GroupBox2.Controls.Add(Me.RadioButtonStatistik)
        Me.GroupBox2.Controls.Add(Me.RadioButtonPunkte)
        Me.GroupBox2.Controls.Add(Me.RadioButtonZeitkonten)
        Me.GroupBox2.Controls.Add(Me.RadioButtonDienstplan)
        Me.GroupBox2.Controls.Add(Me.CheckboxLeerzeile)
        Me.GroupBox2.Location = New System.Drawing.Point(64, 44)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(928, 237)
        Me.GroupBox2.TabIndex = 11
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Listenwahl"
        '
        'RadioButtonLegende
        '
        Me.RadioButtonLegende.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RadioButtonLegende.Location = New System.Drawing.Point(448, 88)
        Me.RadioButtonLegende.Name = "RadioButtonLegende"
        Me.RadioButtonLegende.Size = New System.Drawing.Size(304, 30)
        Me.RadioButtonLegende.TabIndex = 12
        Me.RadioButtonLegende.Text = "Legende drucken"
        '
        'CheckBoxDatum
        '
        Me.CheckBoxDatum.AutoSize = True
        Me.CheckBoxDatum.Location = New System.Drawing.Point(448, 174)
        Me.CheckBoxDatum.Name = "CheckBoxDatum"
        Me.CheckBoxDatum.Size = New System.Drawing.Size(315, 29)
        Me.CheckBoxDatum.TabIndex = 11
        Me.CheckBoxDatum.Text = "Erstelldatum mit ausdrucken"
        Me.CheckBoxDatum.UseVisualStyleBackColor = True
        '
        'RadioButtonStatistik
        '
        Me.RadioButtonStatistik.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RadioButtonStatistik.Location = New System.Drawing.Point(32, 177)
        Me.RadioButtonStatistik.Name = "RadioButtonStatistik"
        Me.RadioButtonStatistik.Size = New System.Drawing.Size(304, 30)
        Me.RadioButtonStatistik.TabIndex = 10
        Me.RadioButtonStatistik.Text = "Statistik"
        '
        'RadioButtonPunkte
        '
        Me.RadioButtonPunkte.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RadioButtonPunkte.Location = New System.Drawing.Point(32, 133)
        Me.RadioButtonPunkte.Name = "RadioButtonPunkte"
        Me.RadioButtonPunkte.Size = New System.Drawing.Size(288, 29)
        Me.RadioButtonPunkte.TabIndex = 9
        Me.RadioButtonPunkte.Text = "Punktebewertungen"
        '
        'RadioButtonZeitkonten
        '
        Me.RadioButtonZeitkonten.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RadioButtonZeitkonten.Location = New System.Drawing.Point(32, 89)
        Me.RadioButtonZeitkonten.Name = "RadioButtonZeitkonten"
        Me.RadioButtonZeitkonten.Size = New System.Drawing.Size(288, 29)
        Me.RadioButtonZeitkonten.TabIndex = 8
        Me.RadioButtonZeitkonten.Text = "Zeitkonten"
        '
        'RadioButtonDienstplan
        '
        Me.RadioButtonDienstplan.Checked = True
        Me.RadioButtonDienstplan.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RadioButtonDienstplan.Location = New System.Drawing.Point(32, 44)
        Me.RadioButtonDienstplan.Name = "RadioButtonDienstplan"
        Me.RadioButtonDienstplan.Size = New System.Drawing.Size(304, 30)
        Me.RadioButtonDienstplan.TabIndex = 7
        Me.RadioButtonDienstplan.TabStop = True
        Me.RadioButtonDienstplan.Text = "Dienstplan"
        '
        'CheckboxLeerzeile
        '
        Me.CheckboxLeerzeile.Checked = My.MySettings.Default.DruckLeerzeile
        Me.CheckboxLeerzeile.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "DruckLeerzeile", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckboxLeerzeile.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckboxLeerzeile.Location = New System.Drawing.Point(448, 133)
        Me.CheckboxLeerzeile.Name = "CheckboxLeerzeile"
        Me.CheckboxLeerzeile.Size = New System.Drawing.Size(448, 29)
        Me.CheckboxLeerzeile.TabIndex = 0
        Me.CheckboxLeerzeile.Text = " Drucken einer Leerzeile für Bemerkungen"
        '
        'Groupbox1
        '
        Me.Groupbox1.Controls.Add(Me.ListBoxMitarbeiter)
        Me.Groupbox1.Controls.Add(Me.RadioButtonMitarbeiter)
        Me.Groupbox1.Controls.Add(Me.RadioButtonTeam)
        Me.Groupbox1.Controls.Add(Me.ComboBox1)
        Me.Groupbox1.Location = New System.Drawing.Point(64, 295)
        Me.Groupbox1.Name = "Groupbox1"
        Me.Groupbox1.Size = New System.Drawing.Size(534, 296)
        Me.Groupbox1.TabIndex = 10
        Me.Groupbox1.TabStop = False
        Me.Groupbox1.Text = "Team- oder Mitarbeiterwahl"
        '
        'ListBoxMitarbeiter
        '
        Me.ListBoxMitarbeiter.FormattingEnabled = True
        Me.ListBoxMitarbeiter.ItemHeight = 25
        Me.ListBoxMitarbeiter.Location = New System.Drawing.Point(192, 120)
        Me.ListBoxMitarbeiter.Name = "ListBoxMitarbeiter"
        Me.ListBoxMitarbeiter.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListBoxMitarbeiter.Size = New System.Drawing.Size(288, 154)
        Me.ListBoxMitarbeiter.Sorted = True
        Me.ListBoxMitarbeiter.TabIndex = 15
        '
        'RadioButtonMitarbeiter
        '
        Me.RadioButtonMitarbeiter.AutoSize = True
        Me.RadioButtonMitarbeiter.Location = New System.Drawing.Point(32, 120)
        Me.RadioButtonMitarbeiter.Name = "RadioButtonMitarbeiter"
        Me.RadioButtonMitarbeiter.Size = New System.Drawing.Size(145, 29)
        Me.RadioButtonMitarbeiter.TabIndex = 14
        Me.RadioButtonMitarbeiter.TabStop = True
        Me.RadioButtonMitarbeiter.Text = "Mitarbeiter"
        Me.RadioButtonMitarbeiter.UseVisualStyleBackColor = True
        '
        'RadioButtonTeam
        '
        Me.RadioButtonTeam.AutoSize = True
        Me.RadioButtonTeam.Location = New System.Drawing.Point(32, 61)
        Me.RadioButtonTeam.Name = "RadioButtonTeam"
        Me.RadioButtonTeam.Size = New System.Drawing.Size(141, 29)
        Me.RadioButtonTeam.TabIndex = 13
        Me.RadioButtonTeam.TabStop = True
        Me.RadioButtonTeam.Text = "Teamwahl"
        Me.RadioButtonTeam.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(192, 59)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(288, 33)
        Me.ComboBox1.TabIndex = 10
        Me.ComboBox1.Text = "ComboBox1"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(162, 166)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 25)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "bis"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(152, 105)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 25)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "von"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NumericUpDownBis
        '
        Me.NumericUpDownBis.Location = New System.Drawing.Point(220, 159)
        Me.NumericUpDownBis.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.NumericUpDownBis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownBis.Name = "NumericUpDownBis"
        Me.NumericUpDownBis.Size = New System.Drawing.Size(112, 31)
        Me.NumericUpDownBis.TabIndex = 3
        Me.NumericUpDownBis.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NumericUpDownVon
        '
        Me.NumericUpDownVon.Location = New System.Drawing.Point(220, 103)
        Me.NumericUpDownVon.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.NumericUpDownVon.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownVon.Name = "NumericUpDownVon"
        Me.NumericUpDownVon.Size = New System.Drawing.Size(112, 31)
        Me.NumericUpDownVon.TabIndex = 2
        Me.NumericUpDownVon.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'FrmDrucken
        '
        Me.FrmDrucken.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.FrmDrucken.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrmDrucken.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FrmDrucken.ImageList = Me.ImageList2
        Me.FrmDrucken.Location = New System.Drawing.Point(64, 828)
        Me.FrmDrucken.Name = "FrmDrucken"
        Me.FrmDrucken.Size = New System.Drawing.Size(170, 50)
        Me.FrmDrucken.TabIndex = 8
        Me.FrmDrucken.Text = "Abbruch"
        '
        'ImageList2
        '
        Me.ImageList2.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList2.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.ImageList = Me.ImageList2
        Me.Button2.Location = New System.Drawing.Point(240, 828)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(170, 50)
        Me.Button2.TabIndex = 7
        Me.Button2.Text = "Vorschau"
        '
        'ButtonDrucken
        '
        Me.ButtonDrucken.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonDrucken.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonDrucken.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonDrucken.ImageList = Me.ImageList2
        Me.ButtonDrucken.Location = New System.Drawing.Point(822, 828)
        Me.ButtonDrucken.Name = "ButtonDrucken"
        Me.ButtonDrucken.Size = New System.Drawing.Size(170, 50)
        Me.ButtonDrucken.TabIndex = 6
        Me.ButtonDrucken.Text = "Drucken"
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(392, 292)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.UseAntiAlias = True
        Me.PrintPreviewDialog1.Visible = False
        '
        'Label5
        '
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(48, 59)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(112, 30)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Breite"
        '
        'Label7
        '
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(48, 118)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(112, 30)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Höhe"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.NumericUpDownPosy)
        Me.GroupBox3.Controls.Add(Me.NumericUpDownPosx)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.NumericUpDownY)
        Me.GroupBox3.Controls.Add(Me.NumericUpDownX)
        Me.GroupBox3.Location = New System.Drawing.Point(64, 602)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(928, 192)
        Me.GroupBox3.TabIndex = 17
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Ausdruckgröße und -position"
        '
        'Label4
        '
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(832, 118)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 44)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "mm"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(832, 59)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(64, 44)
        Me.Label10.TabIndex = 23
        Me.Label10.Text = "mm"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(400, 118)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(304, 30)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "Verschiebe hoch / runter"
        '
        'Label12
        '
        Me.Label12.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(400, 59)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(304, 30)
        Me.Label12.TabIndex = 20
        Me.Label12.Text = "Verschiebe links / rechts"
        '
        'NumericUpDownPosy
        '
        Me.NumericUpDownPosy.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "DruckJustierungY", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.NumericUpDownPosy.Location = New System.Drawing.Point(720, 118)
        Me.NumericUpDownPosy.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.NumericUpDownPosy.Name = "NumericUpDownPosy"
        Me.NumericUpDownPosy.Size = New System.Drawing.Size(112, 31)
        Me.NumericUpDownPosy.TabIndex = 22
        Me.NumericUpDownPosy.Value = My.MySettings.Default.DruckJustierungY
        '
        'NumericUpDownPosx
        '
        Me.NumericUpDownPosx.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "DruckJustierungX", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.NumericUpDownPosx.Location = New System.Drawing.Point(720, 59)
        Me.NumericUpDownPosx.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.NumericUpDownPosx.Name = "NumericUpDownPosx"
        Me.NumericUpDownPosx.Size = New System.Drawing.Size(112, 31)
        Me.NumericUpDownPosx.TabIndex = 19
        Me.NumericUpDownPosx.Value = My.MySettings.Default.DruckJustierungX
        '
        'Label9
        '
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(272, 118)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(24, 44)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "%"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(272, 59)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(24, 44)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "%"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NumericUpDownY
        '
        Me.NumericUpDownY.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "DruckProzentY", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.NumericUpDownY.Location = New System.Drawing.Point(160, 118)
        Me.NumericUpDownY.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDownY.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDownY.Name = "NumericUpDownY"
        Me.NumericUpDownY.Size = New System.Drawing.Size(112, 31)
        Me.NumericUpDownY.TabIndex = 16
        Me.NumericUpDownY.Value = My.MySettings.Default.DruckProzentY
        '
        'NumericUpDownX
        '
        Me.NumericUpDownX.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "DruckProzentX", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.NumericUpDownX.Location = New System.Drawing.Point(160, 59)
        Me.NumericUpDownX.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NumericUpDownX.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDownX.Name = "NumericUpDownX"
        Me.NumericUpDownX.Size = New System.Drawing.Size(112, 31)
        Me.NumericUpDownX.TabIndex = 13
        Me.NumericUpDownX.Value = My.MySettings.Default.DruckProzentX
        '
        'PrintDocumentZeitkonto
        '
        '
        'PrintDocumentPunkte
        '
        '
        'PrintDocumentStatistik
        '
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'CheckBox1
        '
        Me.CheckBox1.Checked = My.MySettings.Default.DruckLeerzeile
        Me.CheckBox1.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "DruckLeerzeile", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox1.Location = New System.Drawing.Point(224, 24)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(224, 16)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "Drucken einer Leerzeile für Bemerkungen"
        '
        'PrintDocumentLegende
        '
        '
        'RadioButtonWoche
        '
        Me.RadioButtonWoche.AutoSize = True
        Me.RadioButtonWoche.Location = New System.Drawing.Point(34, 162)
        Me.RadioButtonWoche.Name = "RadioButtonWoche"
        Me.RadioButtonWoche.Size = New System.Drawing.Size(110, 29)
        Me.RadioButtonWoche.TabIndex = 21
        Me.RadioButtonWoche.Text = "Woche"
        Me.RadioButtonWoche.UseVisualStyleBackColor = True
        '
        'RadioButtonMonat
        '
        Me.RadioButtonMonat.AutoSize = True
        Me.RadioButtonMonat.Checked = True
        Me.RadioButtonMonat.Location = New System.Drawing.Point(34, 102)
        Me.RadioButtonMonat.Name = "RadioButtonMonat"
        Me.RadioButtonMonat.Size = New System.Drawing.Size(103, 29)
        Me.RadioButtonMonat.TabIndex = 20
        Me.RadioButtonMonat.TabStop = True
        Me.RadioButtonMonat.Text = "Monat"
        Me.RadioButtonMonat.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.RadioButtonWoche)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.RadioButtonMonat)
        Me.GroupBox4.Controls.Add(Me.NumericUpDownVon)
        Me.GroupBox4.Controls.Add(Me.NumericUpDownBis)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Location = New System.Drawing.Point(628, 295)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(364, 296)
        Me.GroupBox4.TabIndex = 18
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Zeitraum"
        '
        'ButtonPDF
        '
        Me.ButtonPDF.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonPDF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPDF.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonPDF.ImageList = Me.ImageList2
        Me.ButtonPDF.Location = New System.Drawing.Point(646, 828)
        Me.ButtonPDF.Name = "ButtonPDF"
        Me.ButtonPDF.Size = New System.Drawing.Size(170, 50)
        Me.ButtonPDF.TabIndex = 19
        Me.ButtonPDF.Text = "PDF-File"
        '
        'ButtonMail
        '
        Me.ButtonMail.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonMail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonMail.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonMail.ImageList = Me.ImageList2
        Me.ButtonMail.Location = New System.Drawing.Point(469, 828)
        Me.ButtonMail.Name = "ButtonMail"
        Me.ButtonMail.Size = New System.Drawing.Size(170, 50)
        Me.ButtonMail.TabIndex = 20
        Me.ButtonMail.Text = "E-Mail"
        '
        'RadioButtonSchicht
        '
        Me.RadioButtonSchicht.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RadioButtonSchicht.Location = New System.Drawing.Point(448, 44)
        Me.RadioButtonSchicht.Name = "RadioButtonSchicht"
        Me.RadioButtonSchicht.Size = New System.Drawing.Size(304, 30)
        Me.RadioButtonSchicht.TabIndex = 13
        Me.RadioButtonSchicht.Text = "Schichtübersicht"
        '
        'FrmDruck
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(10, 24)
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1057, 919)
        Me.Controls.Add(Me.ButtonMail)
        Me.Controls.Add(Me.ButtonPDF)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Groupbox1)
        Me.Controls.Add(Me.FrmDrucken)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.ButtonDrucken)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmDruck"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Druckoptionen"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Groupbox1.ResumeLayout(False)
        Me.Groupbox1.PerformLayout()
        CType(Me.NumericUpDownBis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownVon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.NumericUpDownPosy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownPosx, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckboxLeerzeile As System.Windows.Forms.CheckBox
    Friend WithEvents Groupbox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents FrmDrucken As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ButtonDrucken As System.Windows.Forms.Button
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents NumericUpDownBis As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownVon As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownX As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownY As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownPosy As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownPosx As System.Windows.Forms.NumericUpDown
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents RadioButtonDienstplan As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonZeitkonten As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonPunkte As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonStatistik As System.Windows.Forms.RadioButton
    Friend WithEvents PrintDocumentDienstplan As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDocumentZeitkonto As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDocumentPunkte As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDocumentStatistik As System.Drawing.Printing.PrintDocument
End Class
