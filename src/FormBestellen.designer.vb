<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBestellen
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormBestellen))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.ButtonBestellen = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.ButtonEinfügen = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.LabelFreischaltecode = New System.Windows.Forms.Label
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.ButtonFreischalten = New System.Windows.Forms.Button
        Me.ButtonOk = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.ButtonVideo = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.ButtonBestellen)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(25, 25)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(547, 159)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Bestellen der Vollversion"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(35, 126)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(248, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Die Bezahlung erfolgt vertrauensvoll per Rechnung"
        '
        'ButtonBestellen
        '
        Me.ButtonBestellen.Location = New System.Drawing.Point(407, 112)
        Me.ButtonBestellen.Name = "ButtonBestellen"
        Me.ButtonBestellen.Size = New System.Drawing.Size(115, 27)
        Me.ButtonBestellen.TabIndex = 1
        Me.ButtonBestellen.Text = "Online bestellen"
        Me.ButtonBestellen.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(35, 105)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(252, 13)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "Die Freischaltung erhalten Sie innerhalb 24 Stunden"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(35, 84)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(437, 13)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "Mit der Freischaltung zur Vollversion verschwindet der Hinweis auf dem Ausdruck da" & _
            "uerhaft"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(35, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(285, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Auf Wunsch zusätzliche Lieferung einer CD zzgl. 3,90 Euro"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(20, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(474, 20)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Die Freischaltung des Programms kostet 49,90 Euro je PC"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.ButtonEinfügen)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.LabelFreischaltecode)
        Me.GroupBox2.Controls.Add(Me.TextBox3)
        Me.GroupBox2.Controls.Add(Me.TextBox2)
        Me.GroupBox2.Controls.Add(Me.TextBox1)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.ButtonFreischalten)
        Me.GroupBox2.Location = New System.Drawing.Point(26, 200)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(546, 187)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Freischalten der Sharewareversion zur Vollversion"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(19, 31)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(251, 20)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Eingabe des Freischaltecodes"
        '
        'ButtonEinfügen
        '
        Me.ButtonEinfügen.Location = New System.Drawing.Point(285, 135)
        Me.ButtonEinfügen.Name = "ButtonEinfügen"
        Me.ButtonEinfügen.Size = New System.Drawing.Size(115, 27)
        Me.ButtonEinfügen.TabIndex = 11
        Me.ButtonEinfügen.TabStop = False
        Me.ButtonEinfügen.Text = "Einfügen"
        Me.ButtonEinfügen.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(34, 81)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(376, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Die Rechnung erhalten Sie nach der Bestellung innerhalb 24 Stunden per Mail"
        '
        'LabelFreischaltecode
        '
        Me.LabelFreischaltecode.AutoSize = True
        Me.LabelFreischaltecode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFreischaltecode.Location = New System.Drawing.Point(34, 118)
        Me.LabelFreischaltecode.Name = "LabelFreischaltecode"
        Me.LabelFreischaltecode.Size = New System.Drawing.Size(206, 13)
        Me.LabelFreischaltecode.TabIndex = 9
        Me.LabelFreischaltecode.Text = "Freischaltecode von der Rechnung"
        Me.LabelFreischaltecode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(162, 165)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(134, 20)
        Me.TextBox3.TabIndex = 4
        Me.TextBox3.Visible = False
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(36, 139)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(242, 20)
        Me.TextBox2.TabIndex = 3
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(37, 165)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(114, 20)
        Me.TextBox1.TabIndex = 2
        Me.TextBox1.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(34, 63)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(244, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Den Freischaltecode finden Sie auf der Rechnung"
        '
        'ButtonFreischalten
        '
        Me.ButtonFreischalten.Location = New System.Drawing.Point(406, 135)
        Me.ButtonFreischalten.Name = "ButtonFreischalten"
        Me.ButtonFreischalten.Size = New System.Drawing.Size(115, 27)
        Me.ButtonFreischalten.TabIndex = 0
        Me.ButtonFreischalten.Text = "Freischalten"
        Me.ButtonFreischalten.UseVisualStyleBackColor = True
        '
        'ButtonOk
        '
        Me.ButtonOk.Location = New System.Drawing.Point(232, 543)
        Me.ButtonOk.Name = "ButtonOk"
        Me.ButtonOk.Size = New System.Drawing.Size(134, 28)
        Me.ButtonOk.TabIndex = 2
        Me.ButtonOk.Text = "Weiter"
        Me.ButtonOk.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.ButtonVideo)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Location = New System.Drawing.Point(25, 404)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(547, 116)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(35, 70)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(238, 13)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Entdecken Sie die Möglichkeiten des Programms"
        '
        'ButtonVideo
        '
        Me.ButtonVideo.Image = CType(resources.GetObject("ButtonVideo.Image"), System.Drawing.Image)
        Me.ButtonVideo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonVideo.Location = New System.Drawing.Point(360, 35)
        Me.ButtonVideo.Name = "ButtonVideo"
        Me.ButtonVideo.Size = New System.Drawing.Size(162, 53)
        Me.ButtonVideo.TabIndex = 14
        Me.ButtonVideo.Text = "Download"
        Me.ButtonVideo.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(20, 35)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(287, 20)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Sehen Sie sich unser Lernvideo an"
        '
        'FormBestellen
        '
        Me.AcceptButton = Me.ButtonOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(598, 592)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.ButtonOk)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormBestellen"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bestellen und Freischalten"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonBestellen As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonFreischalten As System.Windows.Forms.Button
    Friend WithEvents ButtonOk As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LabelFreischaltecode As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ButtonEinfügen As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ButtonVideo As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
