<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmZeiteingaben
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents ButtonAbbruch As System.Windows.Forms.Button
    Friend WithEvents ButtonOk As System.Windows.Forms.Button
    Friend WithEvents DateTimePickerVon1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerBis1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePickerVon2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePickerBis2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePickerVon3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePickerBis3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePickerVon4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePickerBis4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DateTimePickerÜAbzug As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerÜZuwachs As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents DateTimePickerAbzugAnwesenheit As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerZuwachsAnwesenheit As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBoxBemerkung As System.Windows.Forms.TextBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.DateTimePickerVon1 = New System.Windows.Forms.DateTimePicker()
        Me.ButtonOk = New System.Windows.Forms.Button()
        Me.ButtonAbbruch = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.DateTimePickerBis4 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePickerVon4 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePickerBis3 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePickerVon3 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePickerBis2 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePickerVon2 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePickerBis1 = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DateTimePickerÜAbzug = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DateTimePickerÜZuwachs = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TextBoxBemerkung = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.DateTimePickerAbzugAnwesenheit = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.DateTimePickerZuwachsAnwesenheit = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'DateTimePickerVon1
        '
        Me.DateTimePickerVon1.CustomFormat = "HH:mm"
        Me.DateTimePickerVon1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerVon1.Location = New System.Drawing.Point(16, 40)
        Me.DateTimePickerVon1.Name = "DateTimePickerVon1"
        Me.DateTimePickerVon1.ShowUpDown = True
        Me.DateTimePickerVon1.Size = New System.Drawing.Size(64, 20)
        Me.DateTimePickerVon1.TabIndex = 0
        Me.DateTimePickerVon1.Value = New Date(2006, 1, 17, 0, 0, 0, 0)
        '
        'ButtonOk
        '
        Me.ButtonOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonOk.Location = New System.Drawing.Point(289, 285)
        Me.ButtonOk.Name = "ButtonOk"
        Me.ButtonOk.Size = New System.Drawing.Size(72, 24)
        Me.ButtonOk.TabIndex = 11
        Me.ButtonOk.Text = "Ok"
        '
        'ButtonAbbruch
        '
        Me.ButtonAbbruch.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonAbbruch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonAbbruch.Location = New System.Drawing.Point(193, 285)
        Me.ButtonAbbruch.Name = "ButtonAbbruch"
        Me.ButtonAbbruch.Size = New System.Drawing.Size(72, 24)
        Me.ButtonAbbruch.TabIndex = 12
        Me.ButtonAbbruch.Text = "Abbruch"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DateTimePickerBis4)
        Me.GroupBox1.Controls.Add(Me.DateTimePickerVon4)
        Me.GroupBox1.Controls.Add(Me.DateTimePickerBis3)
        Me.GroupBox1.Controls.Add(Me.DateTimePickerVon3)
        Me.GroupBox1.Controls.Add(Me.DateTimePickerBis2)
        Me.GroupBox1.Controls.Add(Me.DateTimePickerVon2)
        Me.GroupBox1.Controls.Add(Me.DateTimePickerBis1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.DateTimePickerVon1)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 24)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(168, 176)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Anwesenheitszeiten"
        '
        'DateTimePickerBis4
        '
        Me.DateTimePickerBis4.CustomFormat = "HH:mm"
        Me.DateTimePickerBis4.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerBis4.Location = New System.Drawing.Point(88, 136)
        Me.DateTimePickerBis4.Name = "DateTimePickerBis4"
        Me.DateTimePickerBis4.ShowUpDown = True
        Me.DateTimePickerBis4.Size = New System.Drawing.Size(64, 20)
        Me.DateTimePickerBis4.TabIndex = 7
        Me.DateTimePickerBis4.Value = New Date(2006, 1, 17, 0, 0, 0, 0)
        '
        'DateTimePickerVon4
        '
        Me.DateTimePickerVon4.CustomFormat = "HH:mm"
        Me.DateTimePickerVon4.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerVon4.Location = New System.Drawing.Point(16, 136)
        Me.DateTimePickerVon4.Name = "DateTimePickerVon4"
        Me.DateTimePickerVon4.ShowUpDown = True
        Me.DateTimePickerVon4.Size = New System.Drawing.Size(64, 20)
        Me.DateTimePickerVon4.TabIndex = 6
        Me.DateTimePickerVon4.Value = New Date(2006, 1, 17, 0, 0, 0, 0)
        '
        'DateTimePickerBis3
        '
        Me.DateTimePickerBis3.CustomFormat = "HH:mm"
        Me.DateTimePickerBis3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerBis3.Location = New System.Drawing.Point(88, 104)
        Me.DateTimePickerBis3.Name = "DateTimePickerBis3"
        Me.DateTimePickerBis3.ShowUpDown = True
        Me.DateTimePickerBis3.Size = New System.Drawing.Size(64, 20)
        Me.DateTimePickerBis3.TabIndex = 5
        Me.DateTimePickerBis3.Value = New Date(2006, 1, 17, 0, 0, 0, 0)
        '
        'DateTimePickerVon3
        '
        Me.DateTimePickerVon3.CustomFormat = "HH:mm"
        Me.DateTimePickerVon3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerVon3.Location = New System.Drawing.Point(16, 104)
        Me.DateTimePickerVon3.Name = "DateTimePickerVon3"
        Me.DateTimePickerVon3.ShowUpDown = True
        Me.DateTimePickerVon3.Size = New System.Drawing.Size(64, 20)
        Me.DateTimePickerVon3.TabIndex = 4
        Me.DateTimePickerVon3.Value = New Date(2006, 1, 17, 0, 0, 0, 0)
        '
        'DateTimePickerBis2
        '
        Me.DateTimePickerBis2.CustomFormat = "HH:mm"
        Me.DateTimePickerBis2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerBis2.Location = New System.Drawing.Point(88, 72)
        Me.DateTimePickerBis2.Name = "DateTimePickerBis2"
        Me.DateTimePickerBis2.ShowUpDown = True
        Me.DateTimePickerBis2.Size = New System.Drawing.Size(64, 20)
        Me.DateTimePickerBis2.TabIndex = 3
        Me.DateTimePickerBis2.Value = New Date(2006, 1, 17, 0, 0, 0, 0)
        '
        'DateTimePickerVon2
        '
        Me.DateTimePickerVon2.CustomFormat = "HH:mm"
        Me.DateTimePickerVon2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerVon2.Location = New System.Drawing.Point(16, 72)
        Me.DateTimePickerVon2.Name = "DateTimePickerVon2"
        Me.DateTimePickerVon2.ShowUpDown = True
        Me.DateTimePickerVon2.Size = New System.Drawing.Size(64, 20)
        Me.DateTimePickerVon2.TabIndex = 2
        Me.DateTimePickerVon2.Value = New Date(2006, 1, 17, 0, 0, 0, 0)
        '
        'DateTimePickerBis1
        '
        Me.DateTimePickerBis1.CustomFormat = "HH:mm"
        Me.DateTimePickerBis1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerBis1.Location = New System.Drawing.Point(88, 40)
        Me.DateTimePickerBis1.Name = "DateTimePickerBis1"
        Me.DateTimePickerBis1.ShowUpDown = True
        Me.DateTimePickerBis1.Size = New System.Drawing.Size(64, 20)
        Me.DateTimePickerBis1.TabIndex = 1
        Me.DateTimePickerBis1.Value = New Date(2006, 1, 17, 0, 0, 0, 0)
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(88, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "bis"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 16)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "von"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DateTimePickerÜAbzug)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.DateTimePickerÜZuwachs)
        Me.GroupBox2.Location = New System.Drawing.Point(193, 120)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(168, 80)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Überzeitenkonto"
        '
        'DateTimePickerÜAbzug
        '
        Me.DateTimePickerÜAbzug.CustomFormat = "HH:mm"
        Me.DateTimePickerÜAbzug.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerÜAbzug.Location = New System.Drawing.Point(88, 44)
        Me.DateTimePickerÜAbzug.Name = "DateTimePickerÜAbzug"
        Me.DateTimePickerÜAbzug.ShowUpDown = True
        Me.DateTimePickerÜAbzug.Size = New System.Drawing.Size(64, 20)
        Me.DateTimePickerÜAbzug.TabIndex = 9
        Me.DateTimePickerÜAbzug.Value = New Date(2006, 1, 17, 0, 0, 0, 0)
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(86, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 15)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Abzug"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(14, 27)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 16)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Zuwachs"
        '
        'DateTimePickerÜZuwachs
        '
        Me.DateTimePickerÜZuwachs.CustomFormat = "HH:mm"
        Me.DateTimePickerÜZuwachs.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerÜZuwachs.Location = New System.Drawing.Point(16, 44)
        Me.DateTimePickerÜZuwachs.Name = "DateTimePickerÜZuwachs"
        Me.DateTimePickerÜZuwachs.ShowUpDown = True
        Me.DateTimePickerÜZuwachs.Size = New System.Drawing.Size(64, 20)
        Me.DateTimePickerÜZuwachs.TabIndex = 8
        Me.DateTimePickerÜZuwachs.Value = New Date(2006, 1, 17, 0, 0, 0, 0)
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TextBoxBemerkung)
        Me.GroupBox3.Location = New System.Drawing.Point(16, 204)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(345, 64)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Bemerkung"
        '
        'TextBoxBemerkung
        '
        Me.TextBoxBemerkung.Location = New System.Drawing.Point(16, 24)
        Me.TextBoxBemerkung.MaxLength = 255
        Me.TextBoxBemerkung.Name = "TextBoxBemerkung"
        Me.TextBoxBemerkung.Size = New System.Drawing.Size(136, 20)
        Me.TextBoxBemerkung.TabIndex = 10
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.DateTimePickerAbzugAnwesenheit)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.DateTimePickerZuwachsAnwesenheit)
        Me.GroupBox4.Location = New System.Drawing.Point(193, 24)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(168, 80)
        Me.GroupBox4.TabIndex = 13
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Ausgleich Anwesenheit"
        '
        'DateTimePickerAbzugAnwesenheit
        '
        Me.DateTimePickerAbzugAnwesenheit.CustomFormat = "HH:mm"
        Me.DateTimePickerAbzugAnwesenheit.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerAbzugAnwesenheit.Location = New System.Drawing.Point(88, 44)
        Me.DateTimePickerAbzugAnwesenheit.Name = "DateTimePickerAbzugAnwesenheit"
        Me.DateTimePickerAbzugAnwesenheit.ShowUpDown = True
        Me.DateTimePickerAbzugAnwesenheit.Size = New System.Drawing.Size(64, 20)
        Me.DateTimePickerAbzugAnwesenheit.TabIndex = 9
        Me.DateTimePickerAbzugAnwesenheit.Value = New Date(2006, 1, 17, 0, 0, 0, 0)
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(86, 27)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 15)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Abzug"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(14, 27)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 16)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Zuwachs"
        '
        'DateTimePickerZuwachsAnwesenheit
        '
        Me.DateTimePickerZuwachsAnwesenheit.CustomFormat = "HH:mm"
        Me.DateTimePickerZuwachsAnwesenheit.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerZuwachsAnwesenheit.Location = New System.Drawing.Point(16, 44)
        Me.DateTimePickerZuwachsAnwesenheit.Name = "DateTimePickerZuwachsAnwesenheit"
        Me.DateTimePickerZuwachsAnwesenheit.ShowUpDown = True
        Me.DateTimePickerZuwachsAnwesenheit.Size = New System.Drawing.Size(64, 20)
        Me.DateTimePickerZuwachsAnwesenheit.TabIndex = 8
        Me.DateTimePickerZuwachsAnwesenheit.Value = New Date(2006, 1, 17, 0, 0, 0, 0)
        '
        'FrmZeiteingaben
        '
        Me.AcceptButton = Me.ButtonOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.ButtonAbbruch
        Me.ClientSize = New System.Drawing.Size(376, 321)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ButtonAbbruch)
        Me.Controls.Add(Me.ButtonOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "FrmZeiteingaben"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Datum"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
