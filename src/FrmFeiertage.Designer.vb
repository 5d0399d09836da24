Partial Class FrmFeiertage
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

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmFeiertage))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ListBoxAktiv = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ListBoxInaktiv = New System.Windows.Forms.ListBox()
        Me.MonthCalendar1 = New System.Windows.Forms.MonthCalendar()
        Me.ButtonAktiv1 = New System.Windows.Forms.Button()
        Me.ButtonInaktiv1 = New System.Windows.Forms.Button()
        Me.ButtonOk = New System.Windows.Forms.Button()
        Me.TextBoxBezeichnung = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ButtonNeu = New System.Windows.Forms.Button()
        Me.ComboBoxLänder = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(32, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(400, 30)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Aktive Feiertage"
        '
        'ListBoxAktiv
        '
        Me.ListBoxAktiv.ItemHeight = 25
        Me.ListBoxAktiv.Location = New System.Drawing.Point(32, 89)
        Me.ListBoxAktiv.Name = "ListBoxAktiv"
        Me.ListBoxAktiv.Size = New System.Drawing.Size(384, 454)
        Me.ListBoxAktiv.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(560, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(384, 30)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Inaktive Feiertage"
        '
        'ListBoxInaktiv
        '
        Me.ListBoxInaktiv.ItemHeight = 25
        Me.ListBoxInaktiv.Location = New System.Drawing.Point(560, 89)
        Me.ListBoxInaktiv.Name = "ListBoxInaktiv"
        Me.ListBoxInaktiv.Size = New System.Drawing.Size(356, 79)
        Me.ListBoxInaktiv.TabIndex = 3
        '
        'MonthCalendar1
        '
        Me.MonthCalendar1.Location = New System.Drawing.Point(560, 338)
        Me.MonthCalendar1.MaxSelectionCount = 1
        Me.MonthCalendar1.Name = "MonthCalendar1"
        Me.MonthCalendar1.TabIndex = 4
        '
        'ButtonAktiv1
        '
        Me.ButtonAktiv1.BackColor = System.Drawing.Color.Transparent
        Me.ButtonAktiv1.Image = CType(resources.GetObject("ButtonAktiv1.Image"), System.Drawing.Image)
        Me.ButtonAktiv1.Location = New System.Drawing.Point(464, 148)
        Me.ButtonAktiv1.Name = "ButtonAktiv1"
        Me.ButtonAktiv1.Size = New System.Drawing.Size(64, 59)
        Me.ButtonAktiv1.TabIndex = 5
        Me.ButtonAktiv1.UseVisualStyleBackColor = False
        '
        'ButtonInaktiv1
        '
        Me.ButtonInaktiv1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonInaktiv1.Location = New System.Drawing.Point(32, 665)
        Me.ButtonInaktiv1.Name = "ButtonInaktiv1"
        Me.ButtonInaktiv1.Size = New System.Drawing.Size(384, 44)
        Me.ButtonInaktiv1.TabIndex = 6
        Me.ButtonInaktiv1.Text = "Feiertag deaktivieren"
        '
        'ButtonOk
        '
        Me.ButtonOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonOk.Location = New System.Drawing.Point(464, 726)
        Me.ButtonOk.Name = "ButtonOk"
        Me.ButtonOk.Size = New System.Drawing.Size(128, 44)
        Me.ButtonOk.TabIndex = 7
        Me.ButtonOk.Text = "Ok"
        '
        'TextBoxBezeichnung
        '
        Me.TextBoxBezeichnung.Location = New System.Drawing.Point(732, 659)
        Me.TextBoxBezeichnung.Name = "TextBoxBezeichnung"
        Me.TextBoxBezeichnung.Size = New System.Drawing.Size(184, 31)
        Me.TextBoxBezeichnung.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(558, 661)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(160, 44)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Bezeichnung"
        '
        'Label4
        '
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(560, 299)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(384, 30)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Eigene Feiertage erstellen"
        '
        'ButtonNeu
        '
        Me.ButtonNeu.BackColor = System.Drawing.Color.Transparent
        Me.ButtonNeu.Image = CType(resources.GetObject("ButtonNeu.Image"), System.Drawing.Image)
        Me.ButtonNeu.Location = New System.Drawing.Point(464, 473)
        Me.ButtonNeu.Name = "ButtonNeu"
        Me.ButtonNeu.Size = New System.Drawing.Size(64, 59)
        Me.ButtonNeu.TabIndex = 13
        Me.ButtonNeu.UseVisualStyleBackColor = False
        '
        'ComboBoxLänder
        '
        Me.ComboBoxLänder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxLänder.FormattingEnabled = True
        Me.ComboBoxLänder.Items.AddRange(New Object() {"Standard setzen (Land)", "Baden Württemberg", "Bayern", "Berlin", "Brandenburg", "Bremen", "Hamburg", "Hessen", "Mecklenburg-Vorpommern", "Niedersachsen", "Nordrhein-Westfalen", "Rheinland-Pfalz", "Saarland", "Sachsen", "Sachsen-Anhalt", "Schleswig-Holstein", "Thüringen"})
        Me.ComboBoxLänder.Location = New System.Drawing.Point(32, 568)
        Me.ComboBoxLänder.Name = "ComboBoxLänder"
        Me.ComboBoxLänder.Size = New System.Drawing.Size(384, 33)
        Me.ComboBoxLänder.TabIndex = 14
        '
        'FrmFeiertage
        '
        Me.AcceptButton = Me.ButtonOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(10, 24)
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(944, 805)
        Me.Controls.Add(Me.ComboBoxLänder)
        Me.Controls.Add(Me.ButtonNeu)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBoxBezeichnung)
        Me.Controls.Add(Me.ButtonOk)
        Me.Controls.Add(Me.ButtonInaktiv1)
        Me.Controls.Add(Me.ButtonAktiv1)
        Me.Controls.Add(Me.MonthCalendar1)
        Me.Controls.Add(Me.ListBoxInaktiv)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ListBoxAktiv)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmFeiertage"
        Me.ShowInTaskbar = False
        Me.Text = "Feiertagseinstellungen"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ListBoxAktiv As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ListBoxInaktiv As System.Windows.Forms.ListBox
    Friend WithEvents MonthCalendar1 As System.Windows.Forms.MonthCalendar
    Friend WithEvents ButtonOk As System.Windows.Forms.Button
    Friend WithEvents ButtonAktiv1 As System.Windows.Forms.Button
    Friend WithEvents ButtonInaktiv1 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBoxBezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents ComboBoxLänder As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonNeu As System.Windows.Forms.Button
End Class
