<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmNotizen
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

    Friend WithEvents TextBoxNotiz As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxNeu As System.Windows.Forms.TextBox
    Friend WithEvents ButtonOk As System.Windows.Forms.Button
    Friend WithEvents ButtonNeu As System.Windows.Forms.Button

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmNotizen))
        Me.TextBoxNotiz = New System.Windows.Forms.TextBox()
        Me.TextBoxNeu = New System.Windows.Forms.TextBox()
        Me.ButtonOk = New System.Windows.Forms.Button()
        Me.ButtonNeu = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'TextBoxNotiz
        '
        Me.TextBoxNotiz.AcceptsReturn = True
        Me.TextBoxNotiz.Location = New System.Drawing.Point(16, 16)
        Me.TextBoxNotiz.Multiline = True
        Me.TextBoxNotiz.Name = "TextBoxNotiz"
        Me.TextBoxNotiz.ReadOnly = True
        Me.TextBoxNotiz.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxNotiz.Size = New System.Drawing.Size(312, 216)
        Me.TextBoxNotiz.TabIndex = 0
        Me.TextBoxNotiz.TabStop = False
        '
        'TextBoxNeu
        '
        Me.TextBoxNeu.AcceptsReturn = True
        Me.TextBoxNeu.Location = New System.Drawing.Point(16, 248)
        Me.TextBoxNeu.MaxLength = 1000
        Me.TextBoxNeu.Multiline = True
        Me.TextBoxNeu.Name = "TextBoxNeu"
        Me.TextBoxNeu.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxNeu.Size = New System.Drawing.Size(312, 64)
        Me.TextBoxNeu.TabIndex = 0
        '
        'ButtonOk
        '
        Me.ButtonOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonOk.Location = New System.Drawing.Point(272, 328)
        Me.ButtonOk.Name = "ButtonOk"
        Me.ButtonOk.Size = New System.Drawing.Size(56, 24)
        Me.ButtonOk.TabIndex = 2
        Me.ButtonOk.Text = "Ok"
        '
        'ButtonNeu
        '
        Me.ButtonNeu.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonNeu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonNeu.Location = New System.Drawing.Point(16, 328)
        Me.ButtonNeu.Name = "ButtonNeu"
        Me.ButtonNeu.Size = New System.Drawing.Size(136, 24)
        Me.ButtonNeu.TabIndex = 3
        Me.ButtonNeu.Text = "Notiz Hinzufügen"
        '
        'FrmNotizen
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(347, 368)
        Me.ControlBox = False
        Me.Controls.Add(Me.ButtonNeu)
        Me.Controls.Add(Me.ButtonOk)
        Me.Controls.Add(Me.TextBoxNeu)
        Me.Controls.Add(Me.TextBoxNotiz)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmNotizen"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Notizen"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
