Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormUpdate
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
        Me.GroupBoxUpgrade = New System.Windows.Forms.GroupBox()
        Me.ButtonUpgrade = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.LabelUpdate = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LabelInstalliert = New System.Windows.Forms.Label()
        Me.LabelUpdateversion = New System.Windows.Forms.Label()
        Me.LabelUpgradeversion = New System.Windows.Forms.Label()
        Me.GroupBoxUpgrade.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxUpgrade
        '
        Me.GroupBoxUpgrade.Controls.Add(Me.ButtonUpgrade)
        Me.GroupBoxUpgrade.Controls.Add(Me.Button2)
        Me.GroupBoxUpgrade.Controls.Add(Me.Label6)
        Me.GroupBoxUpgrade.Location = New System.Drawing.Point(12, 214)
        Me.GroupBoxUpgrade.Name = "GroupBoxUpgrade"
        Me.GroupBoxUpgrade.Size = New System.Drawing.Size(396, 86)
        Me.GroupBoxUpgrade.TabIndex = 13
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
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ButtonUpdate)
        Me.GroupBox1.Controls.Add(Me.LabelUpdate)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 107)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(396, 86)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Updatestatus"
        Me.GroupBox1.Visible = False
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonUpdate.Location = New System.Drawing.Point(94, 49)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(210, 23)
        Me.ButtonUpdate.TabIndex = 1
        Me.ButtonUpdate.Text = "Update kostenlos laden"
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        Me.ButtonUpdate.Visible = False
        '
        'LabelUpdate
        '
        Me.LabelUpdate.Location = New System.Drawing.Point(6, 25)
        Me.LabelUpdate.Name = "LabelUpdate"
        Me.LabelUpdate.Size = New System.Drawing.Size(384, 24)
        Me.LabelUpdate.TabIndex = 0
        Me.LabelUpdate.Text = "Das Programm ist auf dem aktuellen Stand"
        Me.LabelUpdate.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(339, 320)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(69, 23)
        Me.Button1.TabIndex = 14
        Me.Button1.Text = "Weiter"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(132, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 13)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Installierte Version:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(132, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 13)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Updateversion:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(132, 71)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(94, 13)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Aktuellste Version:"
        '
        'LabelInstalliert
        '
        Me.LabelInstalliert.AutoSize = True
        Me.LabelInstalliert.Location = New System.Drawing.Point(246, 27)
        Me.LabelInstalliert.Name = "LabelInstalliert"
        Me.LabelInstalliert.Size = New System.Drawing.Size(92, 13)
        Me.LabelInstalliert.TabIndex = 18
        Me.LabelInstalliert.Text = "Installierte Version"
        '
        'LabelUpdateversion
        '
        Me.LabelUpdateversion.AutoSize = True
        Me.LabelUpdateversion.Location = New System.Drawing.Point(246, 49)
        Me.LabelUpdateversion.Name = "LabelUpdateversion"
        Me.LabelUpdateversion.Size = New System.Drawing.Size(92, 13)
        Me.LabelUpdateversion.TabIndex = 19
        Me.LabelUpdateversion.Text = "Installierte Version"
        '
        'LabelUpgradeversion
        '
        Me.LabelUpgradeversion.AutoSize = True
        Me.LabelUpgradeversion.Location = New System.Drawing.Point(246, 71)
        Me.LabelUpgradeversion.Name = "LabelUpgradeversion"
        Me.LabelUpgradeversion.Size = New System.Drawing.Size(92, 13)
        Me.LabelUpgradeversion.TabIndex = 20
        Me.LabelUpgradeversion.Text = "Installierte Version"
        '
        'FormUpdate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(420, 351)
        Me.ControlBox = False
        Me.Controls.Add(Me.LabelUpgradeversion)
        Me.Controls.Add(Me.LabelUpdateversion)
        Me.Controls.Add(Me.LabelInstalliert)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBoxUpgrade)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "FormUpdate"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Programmaktuallisierung"
        Me.GroupBoxUpgrade.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBoxUpgrade As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonUpgrade As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonUpdate As System.Windows.Forms.Button
    Friend WithEvents LabelUpdate As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LabelInstalliert As System.Windows.Forms.Label
    Friend WithEvents LabelUpdateversion As System.Windows.Forms.Label
    Friend WithEvents LabelUpgradeversion As System.Windows.Forms.Label
End Class
