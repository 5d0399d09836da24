Partial Class FrmMsg
    Inherits System.Windows.Forms.Form

#Region " Windows Form-Designer generierter Code "

    'Form überschreibt Dispose, um Komponentenliste zu bereinigen.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    Friend WithEvents TextBoxEingabe As System.Windows.Forms.TextBox
    Friend WithEvents ButtonNein As System.Windows.Forms.Button
    Friend WithEvents ButtonJa As System.Windows.Forms.Button
    Friend WithEvents ButtonOk As System.Windows.Forms.Button
    Friend WithEvents TextTitel As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents ButtonAbbruch As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.TextBoxEingabe = New System.Windows.Forms.TextBox()
        Me.ButtonNein = New System.Windows.Forms.Button()
        Me.ButtonJa = New System.Windows.Forms.Button()
        Me.ButtonOk = New System.Windows.Forms.Button()
        Me.TextTitel = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ButtonAbbruch = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout
        Me.Panel3.SuspendLayout
        Me.SuspendLayout
        '
        'TextBoxEingabe
        '
        Me.TextBoxEingabe.Font = New System.Drawing.Font("Times New Roman", 9.75!)
        Me.TextBoxEingabe.Location = New System.Drawing.Point(32, 139)
        Me.TextBoxEingabe.MaxLength = 255
        Me.TextBoxEingabe.Name = "TextBoxEingabe"
        Me.TextBoxEingabe.Size = New System.Drawing.Size(224, 22)
        Me.TextBoxEingabe.TabIndex = 1
        '
        'ButtonNein
        '
        Me.ButtonNein.BackColor = System.Drawing.SystemColors.Control
        Me.ButtonNein.DialogResult = System.Windows.Forms.DialogResult.No
        Me.ButtonNein.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonNein.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Bold)
        Me.ButtonNein.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonNein.Location = New System.Drawing.Point(208, 192)
        Me.ButtonNein.Name = "ButtonNein"
        Me.ButtonNein.Size = New System.Drawing.Size(64, 24)
        Me.ButtonNein.TabIndex = 4
        Me.ButtonNein.Text = "Nein"
        Me.ButtonNein.UseVisualStyleBackColor = false
        '
        'ButtonJa
        '
        Me.ButtonJa.BackColor = System.Drawing.SystemColors.Control
        Me.ButtonJa.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonJa.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonJa.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Bold)
        Me.ButtonJa.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonJa.Location = New System.Drawing.Point(136, 192)
        Me.ButtonJa.Name = "ButtonJa"
        Me.ButtonJa.Size = New System.Drawing.Size(64, 24)
        Me.ButtonJa.TabIndex = 3
        Me.ButtonJa.Text = "Ja"
        Me.ButtonJa.UseVisualStyleBackColor = false
        '
        'ButtonOk
        '
        Me.ButtonOk.BackColor = System.Drawing.SystemColors.Control
        Me.ButtonOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonOk.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Bold)
        Me.ButtonOk.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonOk.Location = New System.Drawing.Point(120, 192)
        Me.ButtonOk.Name = "ButtonOk"
        Me.ButtonOk.Size = New System.Drawing.Size(64, 24)
        Me.ButtonOk.TabIndex = 2
        Me.ButtonOk.Text = "Ok"
        Me.ButtonOk.UseVisualStyleBackColor = false
        '
        'TextTitel
        '
        Me.TextTitel.BackColor = System.Drawing.Color.Transparent
        Me.TextTitel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextTitel.Font = New System.Drawing.Font("Arial", 10!, System.Drawing.FontStyle.Bold)
        Me.TextTitel.ForeColor = System.Drawing.Color.MintCream
        Me.TextTitel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TextTitel.Location = New System.Drawing.Point(0, 0)
        Me.TextTitel.Name = "TextTitel"
        Me.TextTitel.Size = New System.Drawing.Size(296, 24)
        Me.TextTitel.TabIndex = 5
        Me.TextTitel.Text = "Mitgliederverwaltung"
        Me.TextTitel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(35,Byte),Integer), CType(CType(90,Byte),Integer), CType(CType(203,Byte),Integer))
        Me.Panel1.Controls.Add(Me.TextTitel)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(296, 24)
        Me.Panel1.TabIndex = 4
        '
        'ButtonAbbruch
        '
        Me.ButtonAbbruch.BackColor = System.Drawing.SystemColors.Control
        Me.ButtonAbbruch.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonAbbruch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonAbbruch.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Bold)
        Me.ButtonAbbruch.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonAbbruch.Location = New System.Drawing.Point(16, 192)
        Me.ButtonAbbruch.Name = "ButtonAbbruch"
        Me.ButtonAbbruch.Size = New System.Drawing.Size(80, 24)
        Me.ButtonAbbruch.TabIndex = 5
        Me.ButtonAbbruch.Text = "Abbruch"
        Me.ButtonAbbruch.UseVisualStyleBackColor = false
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.Controls.Add(Me.TextBoxEingabe)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.ButtonAbbruch)
        Me.Panel3.Controls.Add(Me.ButtonOk)
        Me.Panel3.Controls.Add(Me.ButtonJa)
        Me.Panel3.Controls.Add(Me.ButtonNein)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 24)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(296, 238)
        Me.Panel3.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(256, 114)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Label1"
        '
        'FrmMsg
        '
        Me.AcceptButton = Me.ButtonOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoSize = true
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(296, 262)
        Me.ControlBox = false
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "FrmMsg"
        Me.ShowIcon = false
        Me.ShowInTaskbar = false
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = true
        Me.Panel1.ResumeLayout(false)
        Me.Panel3.ResumeLayout(false)
        Me.Panel3.PerformLayout
        Me.ResumeLayout(false)

End Sub

#End Region

End Class
