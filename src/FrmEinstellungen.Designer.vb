<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEinstellungen
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents CheckBoxÜbernehmen As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBoxMonat As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxJahr As System.Windows.Forms.ComboBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxTeams As System.Windows.Forms.CheckBox
    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ComboBoxJahr = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ComboBoxMonat = New System.Windows.Forms.ComboBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.CheckBoxÜbernehmen = New System.Windows.Forms.CheckBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.CheckBoxTeams = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ComboBoxJahr)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.ComboBoxMonat)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(48, 44)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(720, 207)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Einstellen des Zeitraums"
        '
        'ComboBoxJahr
        '
        Me.ComboBoxJahr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxJahr.Location = New System.Drawing.Point(384, 103)
        Me.ComboBoxJahr.Name = "ComboBoxJahr"
        Me.ComboBoxJahr.Size = New System.Drawing.Size(272, 33)
        Me.ComboBoxJahr.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(384, 59)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(256, 30)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Kalenderjahr"
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(48, 59)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(256, 30)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Startmonat"
        '
        'ComboBoxMonat
        '
        Me.ComboBoxMonat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMonat.Items.AddRange(New Object() {"Januar", "Februar", "März", "April", "Mai", "Juni", "Juli", "August", "September", "Oktober", "November", "Dezember"})
        Me.ComboBoxMonat.Location = New System.Drawing.Point(48, 103)
        Me.ComboBoxMonat.Name = "ComboBoxMonat"
        Me.ComboBoxMonat.Size = New System.Drawing.Size(272, 33)
        Me.ComboBoxMonat.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.ImageIndex = 0
        Me.Button1.Location = New System.Drawing.Point(544, 650)
        Me.Button1.Margin = New System.Windows.Forms.Padding(3, 3, 20, 20)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(224, 59)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Ok"
        '
        'CheckBoxÜbernehmen
        '
        Me.CheckBoxÜbernehmen.Checked = True
        Me.CheckBoxÜbernehmen.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxÜbernehmen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBoxÜbernehmen.Location = New System.Drawing.Point(48, 397)
        Me.CheckBoxÜbernehmen.Name = "CheckBoxÜbernehmen"
        Me.CheckBoxÜbernehmen.Size = New System.Drawing.Size(670, 44)
        Me.CheckBoxÜbernehmen.TabIndex = 3
        Me.CheckBoxÜbernehmen.Text = "Übernahme der Einstellungen von der aktuell geladenen Datei"
        '
        'Button2
        '
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.ImageIndex = 1
        Me.Button2.Location = New System.Drawing.Point(288, 650)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(224, 59)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "Abbruch"
        '
        'CheckBoxTeams
        '
        Me.CheckBoxTeams.Checked = True
        Me.CheckBoxTeams.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxTeams.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBoxTeams.Location = New System.Drawing.Point(96, 456)
        Me.CheckBoxTeams.Name = "CheckBoxTeams"
        Me.CheckBoxTeams.Size = New System.Drawing.Size(608, 44)
        Me.CheckBoxTeams.TabIndex = 5
        Me.CheckBoxTeams.Text = "Übernahme der aktuellen Mitarbeiter"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(42, 290)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(720, 103)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Wenn Sie Daten übernehmen wollen (Mitarbeiter..) müssen Sie die gewünschte sfdpl-" & _
            "Datei zuerst laden und dann auf mit ""Neu"" ein neues Jahr anlegen."
        '
        'FrmEinstellungen
        '
        Me.AcceptButton = Me.Button1
        Me.AutoScaleBaseSize = New System.Drawing.Size(10, 24)
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1046, 869)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.CheckBoxTeams)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.CheckBoxÜbernehmen)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmEinstellungen"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Neues Jahr"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
