<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormAutomatik
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CheckBoxÜberschreiben = New System.Windows.Forms.CheckBox()
        Me.NumericUpDownAnzahlFüllungen = New System.Windows.Forms.NumericUpDown()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.ComboBoxAutomatik = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ButtonFüllen = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.GroupBox1.SuspendLayout()
        CType(Me.NumericUpDownAnzahlFüllungen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CheckBoxÜberschreiben)
        Me.GroupBox1.Controls.Add(Me.NumericUpDownAnzahlFüllungen)
        Me.GroupBox1.Controls.Add(Me.RadioButton3)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Controls.Add(Me.ComboBoxAutomatik)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(28, 27)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(400, 249)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Automatisches Füllen des Dienstplanes ab der ersten Markierung"
        '
        'CheckBoxÜberschreiben
        '
        Me.CheckBoxÜberschreiben.AutoSize = True
        Me.CheckBoxÜberschreiben.Checked = True
        Me.CheckBoxÜberschreiben.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxÜberschreiben.Location = New System.Drawing.Point(21, 198)
        Me.CheckBoxÜberschreiben.Name = "CheckBoxÜberschreiben"
        Me.CheckBoxÜberschreiben.Size = New System.Drawing.Size(118, 17)
        Me.CheckBoxÜberschreiben.TabIndex = 6
        Me.CheckBoxÜberschreiben.Text = "Alles überschreiben"
        Me.CheckBoxÜberschreiben.UseVisualStyleBackColor = True
        '
        'NumericUpDownAnzahlFüllungen
        '
        Me.NumericUpDownAnzahlFüllungen.Location = New System.Drawing.Point(311, 105)
        Me.NumericUpDownAnzahlFüllungen.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownAnzahlFüllungen.Name = "NumericUpDownAnzahlFüllungen"
        Me.NumericUpDownAnzahlFüllungen.Size = New System.Drawing.Size(66, 20)
        Me.NumericUpDownAnzahlFüllungen.TabIndex = 5
        Me.NumericUpDownAnzahlFüllungen.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(21, 151)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(151, 17)
        Me.RadioButton3.TabIndex = 4
        Me.RadioButton3.Text = "Füllen bis Ende des Jahres"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(21, 128)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(155, 17)
        Me.RadioButton2.TabIndex = 3
        Me.RadioButton2.Text = "Füllen bis Ende des Monats"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(21, 105)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(124, 17)
        Me.RadioButton1.TabIndex = 2
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Anzahl der Füllungen"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'ComboBoxAutomatik
        '
        Me.ComboBoxAutomatik.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxAutomatik.FormattingEnabled = True
        Me.ComboBoxAutomatik.Location = New System.Drawing.Point(137, 52)
        Me.ComboBoxAutomatik.Name = "ComboBoxAutomatik"
        Me.ComboBoxAutomatik.Size = New System.Drawing.Size(240, 21)
        Me.ComboBoxAutomatik.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Schichtautomatik"
        '
        'ButtonFüllen
        '
        Me.ButtonFüllen.Location = New System.Drawing.Point(353, 298)
        Me.ButtonFüllen.Name = "ButtonFüllen"
        Me.ButtonFüllen.Size = New System.Drawing.Size(75, 23)
        Me.ButtonFüllen.TabIndex = 1
        Me.ButtonFüllen.Text = "Füllen"
        Me.ButtonFüllen.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(272, 298)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "Abbruch"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(25, 308)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(52, 13)
        Me.LinkLabel1.TabIndex = 3
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Einstellen"
        '
        'FormAutomatik
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(457, 340)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.ButtonFüllen)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormAutomatik"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Schichtautomatik"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.NumericUpDownAnzahlFüllungen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBoxAutomatik As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ButtonFüllen As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents NumericUpDownAnzahlFüllungen As System.Windows.Forms.NumericUpDown
    Friend WithEvents CheckBoxÜberschreiben As System.Windows.Forms.CheckBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
End Class
