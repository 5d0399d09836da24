<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormMail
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

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ButtonSenden = New System.Windows.Forms.Button()
        Me.ButtonAbbruch = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBoxVon = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBoxTo = New System.Windows.Forms.TextBox()
        Me.TextBoxBetreff = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBoxNachricht = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ButtonSenden
        '
        Me.ButtonSenden.Location = New System.Drawing.Point(436, 326)
        Me.ButtonSenden.Name = "ButtonSenden"
        Me.ButtonSenden.Size = New System.Drawing.Size(114, 34)
        Me.ButtonSenden.TabIndex = 0
        Me.ButtonSenden.Text = "Senden"
        Me.ButtonSenden.UseVisualStyleBackColor = True
        '
        'ButtonAbbruch
        '
        Me.ButtonAbbruch.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonAbbruch.Location = New System.Drawing.Point(316, 326)
        Me.ButtonAbbruch.Name = "ButtonAbbruch"
        Me.ButtonAbbruch.Size = New System.Drawing.Size(114, 34)
        Me.ButtonAbbruch.TabIndex = 1
        Me.ButtonAbbruch.Text = "Abbruch"
        Me.ButtonAbbruch.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(27, 84)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Ihre Mailadresse"
        '
        'TextBoxVon
        '
        Me.TextBoxVon.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "MailVon", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxVon.Location = New System.Drawing.Point(197, 74)
        Me.TextBoxVon.Name = "TextBoxVon"
        Me.TextBoxVon.Size = New System.Drawing.Size(353, 20)
        Me.TextBoxVon.TabIndex = 3
        Me.TextBoxVon.Text = My.MySettings.Default.MailVon
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(27, 113)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(142, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Mailadresse des Empfängers"
        '
        'TextBoxTo
        '
        Me.TextBoxTo.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "MailTo", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxTo.Location = New System.Drawing.Point(197, 100)
        Me.TextBoxTo.Name = "TextBoxTo"
        Me.TextBoxTo.Size = New System.Drawing.Size(353, 20)
        Me.TextBoxTo.TabIndex = 5
        Me.TextBoxTo.Text = My.MySettings.Default.MailTo
        '
        'TextBoxBetreff
        '
        Me.TextBoxBetreff.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "MailBetreff", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxBetreff.Location = New System.Drawing.Point(197, 126)
        Me.TextBoxBetreff.Name = "TextBoxBetreff"
        Me.TextBoxBetreff.Size = New System.Drawing.Size(353, 20)
        Me.TextBoxBetreff.TabIndex = 7
        Me.TextBoxBetreff.Text = My.MySettings.Default.MailBetreff
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(27, 139)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Betreff"
        '
        'TextBoxNachricht
        '
        Me.TextBoxNachricht.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "MailText", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxNachricht.Location = New System.Drawing.Point(197, 152)
        Me.TextBoxNachricht.Multiline = True
        Me.TextBoxNachricht.Name = "TextBoxNachricht"
        Me.TextBoxNachricht.Size = New System.Drawing.Size(353, 151)
        Me.TextBoxNachricht.TabIndex = 9
        Me.TextBoxNachricht.Text = My.MySettings.Default.MailText
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(27, 165)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Nachricht"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(27, 31)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(470, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Hiermit können Sie den Plan als JPG-File mittels Outlook verschicken. Outlook mu" & _
            "ss installiert sein."
        '
        'FormMail
        '
        Me.AcceptButton = Me.ButtonSenden
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.CancelButton = Me.ButtonAbbruch
        Me.ClientSize = New System.Drawing.Size(577, 382)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextBoxNachricht)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextBoxBetreff)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBoxTo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBoxVon)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ButtonAbbruch)
        Me.Controls.Add(Me.ButtonSenden)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FormMail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Versenden einer Mail"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBoxVon As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTo As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxNachricht As System.Windows.Forms.TextBox
End Class
