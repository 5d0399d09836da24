Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripButtonNotizen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonBestellen As System.Windows.Forms.ToolStripButton
    Friend WithEvents MenuItemUrlaubHalb As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemSchichtautomatik As System.Windows.Forms.MenuItem
    Friend WithEvents RadioButtonMitarbeiter As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonTeam As System.Windows.Forms.RadioButton
    Friend WithEvents ListBoxMitarbeiter As System.Windows.Forms.ListBox
    Friend WithEvents ListBoxMitarbeiterZeitkonten As System.Windows.Forms.ListBox
    Friend WithEvents ListBoxStatistikMitarbeiter As System.Windows.Forms.ListBox
    Friend WithEvents RadioButtonStatistikMitarbeiter As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonStatistikTeam As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBoxStatistikTeam As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonAutofillZeitkonto As System.Windows.Forms.Button
    Friend WithEvents ToolStripButtonLernvideo As System.Windows.Forms.ToolStripButton
    Friend WithEvents PictureBoxTabPageLinks6 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonZeitenLöschen As System.Windows.Forms.Button
    Friend WithEvents ExportAlsBilddateiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemBemerkung As System.Windows.Forms.MenuItem
    Friend WithEvents TextBoxBemerkung As System.Windows.Forms.TextBox
    Friend WithEvents TextFußzeile As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExportAlsExcelCSVToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MailSendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VorjahresdatenÜbernehmenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LesenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpeichernUndFreigebenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBoxHilfeZeitkonten As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxHilfeDienstplan As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxHilfeUrlaubspunkte As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxHilfeStatistik As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripButtonUpdate As System.Windows.Forms.ToolStripButton
    Friend WithEvents MenuItemFerienzeitAn As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemFerienzeitAus As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemFerienmarkierung As System.Windows.Forms.MenuItem
    Friend WithEvents Datei1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Datei2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Datei3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator

End Class
