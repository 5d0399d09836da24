<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormInfo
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

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.LabelProgramm = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LabelVersion = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LabelAutor = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LabelRegister = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.LabelUpdate = New System.Windows.Forms.Label()
        Me.GroupBoxUpgrade = New System.Windows.Forms.GroupBox()
        Me.ButtonUpgrade = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBoxHistorie = New System.Windows.Forms.GroupBox()
        Me.TextBoxHistorie = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBoxUpgrade.SuspendLayout()
        Me.GroupBoxHistorie.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(712, 1050)
        Me.Button1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(138, 44)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Ok"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'LabelProgramm
        '
        Me.LabelProgramm.AutoSize = True
        Me.LabelProgramm.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelProgramm.Location = New System.Drawing.Point(50, 42)
        Me.LabelProgramm.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelProgramm.Name = "LabelProgramm"
        Me.LabelProgramm.Size = New System.Drawing.Size(208, 44)
        Me.LabelProgramm.TabIndex = 1
        Me.LabelProgramm.Text = "Programm"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(88, 127)
        Me.Label2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 25)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Version:"
        '
        'LabelVersion
        '
        Me.LabelVersion.AutoSize = True
        Me.LabelVersion.Location = New System.Drawing.Point(220, 127)
        Me.LabelVersion.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelVersion.Name = "LabelVersion"
        Me.LabelVersion.Size = New System.Drawing.Size(26, 25)
        Me.LabelVersion.TabIndex = 3
        Me.LabelVersion.Text = "V"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(88, 169)
        Me.Label1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 25)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Autor:"
        '
        'LabelAutor
        '
        Me.LabelAutor.Location = New System.Drawing.Point(220, 169)
        Me.LabelAutor.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelAutor.Name = "LabelAutor"
        Me.LabelAutor.Size = New System.Drawing.Size(308, 167)
        Me.LabelAutor.TabIndex = 5
        Me.LabelAutor.Text = "Max"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(88, 348)
        Me.Label3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 25)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Copyright:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(220, 348)
        Me.Label4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(194, 25)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Max Beispiel 2022"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(88, 394)
        Me.Label5.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(79, 25)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Status:"
        '
        'LabelRegister
        '
        Me.LabelRegister.Location = New System.Drawing.Point(220, 394)
        Me.LabelRegister.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelRegister.Name = "LabelRegister"
        Me.LabelRegister.Size = New System.Drawing.Size(582, 73)
        Me.LabelRegister.TabIndex = 9
        Me.LabelRegister.Text = "Sharewareversion - das Programm ist nicht freigeschalten"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ButtonUpdate)
        Me.GroupBox1.Controls.Add(Me.LabelUpdate)
        Me.GroupBox1.Location = New System.Drawing.Point(58, 475)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.GroupBox1.Size = New System.Drawing.Size(792, 165)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Updatestatus"
        Me.GroupBox1.Visible = False
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonUpdate.Location = New System.Drawing.Point(572, 19)
        Me.ButtonUpdate.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(212, 44)
        Me.ButtonUpdate.TabIndex = 1
        Me.ButtonUpdate.Text = "Update laden"
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        Me.ButtonUpdate.Visible = False
        '
        'LabelUpdate
        '
        Me.LabelUpdate.Location = New System.Drawing.Point(30, 85)
        Me.LabelUpdate.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelUpdate.Name = "LabelUpdate"
        Me.LabelUpdate.Size = New System.Drawing.Size(750, 75)
        Me.LabelUpdate.TabIndex = 0
        Me.LabelUpdate.Text = "Das Programm ist auf dem aktuellen Stand"
        '
        'GroupBoxUpgrade
        '
        Me.GroupBoxUpgrade.Controls.Add(Me.ButtonUpgrade)
        Me.GroupBoxUpgrade.Controls.Add(Me.Button2)
        Me.GroupBoxUpgrade.Controls.Add(Me.Label6)
        Me.GroupBoxUpgrade.Location = New System.Drawing.Point(58, 652)
        Me.GroupBoxUpgrade.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.GroupBoxUpgrade.Name = "GroupBoxUpgrade"
        Me.GroupBoxUpgrade.Padding = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.GroupBoxUpgrade.Size = New System.Drawing.Size(792, 165)
        Me.GroupBoxUpgrade.TabIndex = 11
        Me.GroupBoxUpgrade.TabStop = False
        Me.GroupBoxUpgrade.Text = "Upgradestatus"
        Me.GroupBoxUpgrade.Visible = False
        '
        'ButtonUpgrade
        '
        Me.ButtonUpgrade.Location = New System.Drawing.Point(348, 19)
        Me.ButtonUpgrade.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.ButtonUpgrade.Name = "ButtonUpgrade"
        Me.ButtonUpgrade.Size = New System.Drawing.Size(212, 44)
        Me.ButtonUpgrade.TabIndex = 2
        Me.ButtonUpgrade.Text = "Upgrade laden"
        Me.ButtonUpgrade.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(572, 19)
        Me.Button2.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(212, 44)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Mehr Infos"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(30, 85)
        Me.Label6.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(718, 75)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Es gibt eine weiterentwickelte Version des Programms. Ein Upgrade ist kostenpflic" & _
    "htig. Sie können die neue Version kostenlos laden und testen."
        '
        'GroupBoxHistorie
        '
        Me.GroupBoxHistorie.Controls.Add(Me.TextBoxHistorie)
        Me.GroupBoxHistorie.Location = New System.Drawing.Point(66, 829)
        Me.GroupBoxHistorie.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.GroupBoxHistorie.Name = "GroupBoxHistorie"
        Me.GroupBoxHistorie.Padding = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.GroupBoxHistorie.Size = New System.Drawing.Size(784, 210)
        Me.GroupBoxHistorie.TabIndex = 12
        Me.GroupBoxHistorie.TabStop = False
        Me.GroupBoxHistorie.Text = "Historie"
        '
        'TextBoxHistorie
        '
        Me.TextBoxHistorie.Location = New System.Drawing.Point(28, 37)
        Me.TextBoxHistorie.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.TextBoxHistorie.Multiline = True
        Me.TextBoxHistorie.Name = "TextBoxHistorie"
        Me.TextBoxHistorie.ReadOnly = True
        Me.TextBoxHistorie.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxHistorie.Size = New System.Drawing.Size(740, 158)
        Me.TextBoxHistorie.TabIndex = 0
        '
        'FormInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(12.0!, 25.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(900, 1117)
        Me.Controls.Add(Me.GroupBoxHistorie)
        Me.Controls.Add(Me.GroupBoxUpgrade)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.LabelRegister)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.LabelAutor)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LabelVersion)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.LabelProgramm)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormInfo"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Info"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBoxUpgrade.ResumeLayout(False)
        Me.GroupBoxHistorie.ResumeLayout(False)
        Me.GroupBoxHistorie.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
