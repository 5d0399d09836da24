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
    Private components As System.ComponentModel.IContainer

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
        Me.Button1.Location = New System.Drawing.Point(356, 546)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(69, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Ok"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'LabelProgramm
        '
        Me.LabelProgramm.AutoSize = True
        Me.LabelProgramm.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelProgramm.Location = New System.Drawing.Point(25, 22)
        Me.LabelProgramm.Name = "LabelProgramm"
        Me.LabelProgramm.Size = New System.Drawing.Size(106, 24)
        Me.LabelProgramm.TabIndex = 1
        Me.LabelProgramm.Text = "Programm"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(44, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Version:"
        '
        'LabelVersion
        '
        Me.LabelVersion.AutoSize = True
        Me.LabelVersion.Location = New System.Drawing.Point(110, 66)
        Me.LabelVersion.Name = "LabelVersion"
        Me.LabelVersion.Size = New System.Drawing.Size(14, 13)
        Me.LabelVersion.TabIndex = 3
        Me.LabelVersion.Text = "V"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(44, 88)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Autor:"
        '
        'LabelAutor
        '
        Me.LabelAutor.Location = New System.Drawing.Point(110, 88)
        Me.LabelAutor.Name = "LabelAutor"
        Me.LabelAutor.Size = New System.Drawing.Size(154, 87)
        Me.LabelAutor.TabIndex = 5
        Me.LabelAutor.Text = "Max"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(44, 181)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Copyright:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(110, 181)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Max Mustermann 2023"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(44, 205)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Status:"
        '
        'LabelRegister
        '
        Me.LabelRegister.Location = New System.Drawing.Point(110, 205)
        Me.LabelRegister.Name = "LabelRegister"
        Me.LabelRegister.Size = New System.Drawing.Size(291, 38)
        Me.LabelRegister.TabIndex = 9
        Me.LabelRegister.Text = "Sharewareversion - das Programm ist nicht freigeschalten"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ButtonUpdate)
        Me.GroupBox1.Controls.Add(Me.LabelUpdate)
        Me.GroupBox1.Location = New System.Drawing.Point(29, 247)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(396, 86)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Updatestatus"
        Me.GroupBox1.Visible = False
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonUpdate.Location = New System.Drawing.Point(286, 10)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(106, 23)
        Me.ButtonUpdate.TabIndex = 1
        Me.ButtonUpdate.Text = "Update laden"
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        Me.ButtonUpdate.Visible = False
        '
        'LabelUpdate
        '
        Me.LabelUpdate.Location = New System.Drawing.Point(15, 44)
        Me.LabelUpdate.Name = "LabelUpdate"
        Me.LabelUpdate.Size = New System.Drawing.Size(375, 39)
        Me.LabelUpdate.TabIndex = 0
        Me.LabelUpdate.Text = "Das Programm ist auf dem aktuellen Stand"
        '
        'GroupBoxUpgrade
        '
        Me.GroupBoxUpgrade.Controls.Add(Me.ButtonUpgrade)
        Me.GroupBoxUpgrade.Controls.Add(Me.Button2)
        Me.GroupBoxUpgrade.Controls.Add(Me.Label6)
        Me.GroupBoxUpgrade.Location = New System.Drawing.Point(29, 339)
        Me.GroupBoxUpgrade.Name = "GroupBoxUpgrade"
        Me.GroupBoxUpgrade.Size = New System.Drawing.Size(396, 86)
        Me.GroupBoxUpgrade.TabIndex = 11
        Me.GroupBoxUpgrade.TabStop = False
        Me.GroupBoxUpgrade.Text = "Upgradestatus"
        Me.GroupBoxUpgrade.Visible = False
        '
        'ButtonUpgrade
        '
        Me.ButtonUpgrade.Location = New System.Drawing.Point(174, 10)
        Me.ButtonUpgrade.Name = "ButtonUpgrade"
        Me.ButtonUpgrade.Size = New System.Drawing.Size(106, 23)
        Me.ButtonUpgrade.TabIndex = 2
        Me.ButtonUpgrade.Text = "Upgrade laden"
        Me.ButtonUpgrade.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(286, 10)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(106, 23)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Mehr Infos"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(15, 44)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(359, 39)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Es gibt eine weiterentwickelte Version des Programms. Ein Upgrade ist kostenpflic" &
    "htig. Sie können die neue Version kostenlos laden und testen."
        '
        'GroupBoxHistorie
        '
        Me.GroupBoxHistorie.Controls.Add(Me.TextBoxHistorie)
        Me.GroupBoxHistorie.Location = New System.Drawing.Point(33, 431)
        Me.GroupBoxHistorie.Name = "GroupBoxHistorie"
        Me.GroupBoxHistorie.Size = New System.Drawing.Size(392, 109)
        Me.GroupBoxHistorie.TabIndex = 12
        Me.GroupBoxHistorie.TabStop = False
        Me.GroupBoxHistorie.Text = "Historie"
        '
        'TextBoxHistorie
        '
        Me.TextBoxHistorie.Location = New System.Drawing.Point(14, 19)
        Me.TextBoxHistorie.Multiline = True
        Me.TextBoxHistorie.Name = "TextBoxHistorie"
        Me.TextBoxHistorie.ReadOnly = True
        Me.TextBoxHistorie.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxHistorie.Size = New System.Drawing.Size(372, 84)
        Me.TextBoxHistorie.TabIndex = 0
        '
        'FormInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(450, 552)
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
    Friend WithEvents Button1 As Button
    Friend WithEvents LabelProgramm As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents LabelVersion As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents LabelAutor As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents LabelRegister As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents LabelUpdate As Label
    Friend WithEvents ButtonUpdate As Button
    Friend WithEvents GroupBoxUpgrade As GroupBox
    Friend WithEvents Button2 As Button
    Friend WithEvents Label6 As Label
    Friend WithEvents ButtonUpgrade As Button
    Friend WithEvents GroupBoxHistorie As GroupBox
    Friend WithEvents TextBoxHistorie As TextBox
End Class
