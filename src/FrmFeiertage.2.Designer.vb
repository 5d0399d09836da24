<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFeiertage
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

    'Required by the Windows Form Designer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmFeiertage))
        Me.Label1 = New System.Windows.Forms.Label
        Me.ListBoxAktiv = New System.Windows.Forms.ListBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ListBoxInaktiv = New System.Windows.Forms.ListBox
        Me.MonthCalendar1 = New System.Windows.Forms.MonthCalendar
        Me.ButtonAktiv1 = New System.Windows.Forms.Button
        Me.ButtonInaktiv1 = New System.Windows.Forms.Button
        Me.ButtonOk = New System.Windows.Forms.Button
        Me.TextBoxBezeichnung = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.ButtonNeu = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(200, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Aktive Feiertage"
        '
        'ListBoxAktiv
        '
        Me.ListBoxAktiv.Location = New System.Drawing.Point(16, 48)
        Me.ListBoxAktiv.Name = "ListBoxAktiv"
        Me.ListBoxAktiv.Size = New System.Drawing.Size(192, 264)
        Me.ListBoxAktiv.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(280, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(192, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Inaktive Feiertage"
        '
        'ListBoxInaktiv
        '
        Me.ListBoxInaktiv.Location = New System.Drawing.Point(280, 48)
        Me.ListBoxInaktiv.Name = "ListBoxInaktiv"
        Me.ListBoxInaktiv.Size = New System.Drawing.Size(178, 56)
        Me.ListBoxInaktiv.TabIndex = 3
        '
        'MonthCalendar1
        '
        Me.MonthCalendar1.Location = New System.Drawing.Point(280, 183)
        Me.MonthCalendar1.MaxSelectionCount = 1
        Me.MonthCalendar1.Name = "MonthCalendar1"
        Me.MonthCalendar1.TabIndex = 4
        '
        'ButtonAktiv1
        '
        Me.ButtonAktiv1.BackColor = System.Drawing.Color.Transparent
        Me.ButtonAktiv1.Image = CType(resources.GetObject("ButtonAktiv1.Image"), System.Drawing.Image)
        Me.ButtonAktiv1.Location = New System.Drawing.Point(232, 80)
        Me.ButtonAktiv1.Name = "ButtonAktiv1"
        Me.ButtonAktiv1.Size = New System.Drawing.Size(32, 32)
        Me.ButtonAktiv1.TabIndex = 5
        Me.ButtonAktiv1.UseVisualStyleBackColor = False
        '
        'ButtonInaktiv1
        '
        Me.ButtonInaktiv1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonInaktiv1.Location = New System.Drawing.Point(16, 360)
        Me.ButtonInaktiv1.Name = "ButtonInaktiv1"
        Me.ButtonInaktiv1.Size = New System.Drawing.Size(192, 24)
        Me.ButtonInaktiv1.TabIndex = 6
        Me.ButtonInaktiv1.Text = "Feiertag deaktivieren"
        '
        'ButtonOk
        '
        Me.ButtonOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonOk.Location = New System.Drawing.Point(232, 393)
        Me.ButtonOk.Name = "ButtonOk"
        Me.ButtonOk.Size = New System.Drawing.Size(64, 24)
        Me.ButtonOk.TabIndex = 7
        Me.ButtonOk.Text = "Ok"
        '
        'TextBoxBezeichnung
        '
        Me.TextBoxBezeichnung.Location = New System.Drawing.Point(366, 357)
        Me.TextBoxBezeichnung.Name = "TextBoxBezeichnung"
        Me.TextBoxBezeichnung.Size = New System.Drawing.Size(92, 20)
        Me.TextBoxBezeichnung.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(279, 358)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 24)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Bezeichnung"
        '
        'Label4
        '
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(280, 162)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(192, 16)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Eigene Feiertage erstellen"
        '
        'ButtonNeu
        '
        Me.ButtonNeu.BackColor = System.Drawing.Color.Transparent
        Me.ButtonNeu.Image = CType(resources.GetObject("ButtonNeu.Image"), System.Drawing.Image)
        Me.ButtonNeu.Location = New System.Drawing.Point(232, 256)
        Me.ButtonNeu.Name = "ButtonNeu"
        Me.ButtonNeu.Size = New System.Drawing.Size(32, 32)
        Me.ButtonNeu.TabIndex = 13
        Me.ButtonNeu.UseVisualStyleBackColor = False
        '
        'FrmFeiertage
        '
        Me.AcceptButton = Me.ButtonOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(486, 427)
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
End Class
