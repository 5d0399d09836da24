Partial Class FrmMitglieder
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ListBoxTeams As ListBox
    Friend WithEvents Label1 As Label
    Friend WithEvents ListBoxMitarbeiter As ListBox
    Friend WithEvents Label2 As Label
    Friend WithEvents ButtonDeleteTeam As Button
    Friend WithEvents ButtonDeleteMitglied As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents ButtonNewTeam As Button
    Friend WithEvents ButtonNewMitglied As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents ButtonOk As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents ComboBoxPunkte As ComboBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents TextBoxBemerkung As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents ButtonMOben As Button
    Friend WithEvents ButtonMUnten As Button
    Friend WithEvents Label8 As Label
    Friend WithEvents TextBoxName As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents DateTimePickerMo As DateTimePicker
    Friend WithEvents RadioButtonWoche As RadioButton
    Friend WithEvents Label5 As Label
    Friend WithEvents DateTimePickerDi As DateTimePicker
    Friend WithEvents Label11 As Label
    Friend WithEvents DateTimePickerMi As DateTimePicker
    Friend WithEvents Label16 As Label
    Friend WithEvents DateTimePickerDo As DateTimePicker
    Friend WithEvents Label17 As Label
    Friend WithEvents DateTimePickerFr As DateTimePicker
    Friend WithEvents Label18 As Label
    Friend WithEvents DateTimePickerSa As DateTimePicker
    Friend WithEvents Label19 As Label
    Friend WithEvents DateTimePickerSo As DateTimePicker
    Friend WithEvents Label20 As Label
    Friend WithEvents RadioButtonMonat As RadioButton
    Friend WithEvents NumericUpDownResturlaub As NumericUpDown
    Friend WithEvents Label10 As Label
    Friend WithEvents NumericUpDownRestPunkte As NumericUpDown
    Friend WithEvents NumericUpDownJahresurlaub As NumericUpDown
    Friend WithEvents NumericUpDownStunden1 As NumericUpDown
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents GroupBoxTeam As GroupBox
    Friend WithEvents Label22 As Label
    Friend WithEvents NumericUpDownMinunten1 As NumericUpDown
    Friend WithEvents Label21 As Label
    Friend WithEvents NumericUpDownMinunten12 As NumericUpDown
    Friend WithEvents NumericUpDownStunden12 As NumericUpDown
    Friend WithEvents Label33 As Label
    Friend WithEvents NumericUpDownMinunten11 As NumericUpDown
    Friend WithEvents NumericUpDownStunden11 As NumericUpDown
    Friend WithEvents Label32 As Label
    Friend WithEvents NumericUpDownMinunten10 As NumericUpDown
    Friend WithEvents NumericUpDownStunden10 As NumericUpDown
    Friend WithEvents Label31 As Label
    Friend WithEvents NumericUpDownMinunten9 As NumericUpDown
    Friend WithEvents NumericUpDownStunden9 As NumericUpDown
    Friend WithEvents Label30 As Label
    Friend WithEvents NumericUpDownMinunten8 As NumericUpDown
    Friend WithEvents NumericUpDownStunden8 As NumericUpDown
    Friend WithEvents Label29 As Label
    Friend WithEvents NumericUpDownMinunten7 As NumericUpDown
    Friend WithEvents NumericUpDownStunden7 As NumericUpDown
    Friend WithEvents Label28 As Label
    Friend WithEvents NumericUpDownMinunten6 As NumericUpDown
    Friend WithEvents NumericUpDownStunden6 As NumericUpDown
    Friend WithEvents Label27 As Label
    Friend WithEvents NumericUpDownMinunten5 As NumericUpDown
    Friend WithEvents NumericUpDownStunden5 As NumericUpDown
    Friend WithEvents Label26 As Label
    Friend WithEvents NumericUpDownMinunten4 As NumericUpDown
    Friend WithEvents NumericUpDownStunden4 As NumericUpDown
    Friend WithEvents Label25 As Label
    Friend WithEvents NumericUpDownMinunten3 As NumericUpDown
    Friend WithEvents NumericUpDownStunden3 As NumericUpDown
    Friend WithEvents Label24 As Label
    Friend WithEvents NumericUpDownMinunten2 As NumericUpDown
    Friend WithEvents NumericUpDownStunden2 As NumericUpDown
    Friend WithEvents Label23 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents Label35 As Label
    Friend WithEvents DateTimePickerGeb As DateTimePicker
    Friend WithEvents Label9 As Label
    Friend WithEvents ButtonTeamMitarbeiterDelete As Button
    Friend WithEvents ButtonTeamMitarbeiterAdd As Button
    Friend WithEvents ListBoxTeamMitarbeiter As ListBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents Label38 As Label
    Friend WithEvents CheckedListBoxArbeitstage As CheckedListBox
    Friend WithEvents DateTimePicker8 As DateTimePicker
    Friend WithEvents Label39 As Label
    Friend WithEvents DateTimePicker7 As DateTimePicker
    Friend WithEvents Label40 As Label
    Friend WithEvents DateTimePicker6 As DateTimePicker
    Friend WithEvents Label41 As Label
    Friend WithEvents DateTimePicker5 As DateTimePicker
    Friend WithEvents Label42 As Label
    Friend WithEvents DateTimePicker4 As DateTimePicker
    Friend WithEvents Label43 As Label
    Friend WithEvents DateTimePicker3 As DateTimePicker
    Friend WithEvents Label44 As Label
    Friend WithEvents DateTimePicker2 As DateTimePicker
    Friend WithEvents Label45 As Label
    Friend WithEvents DateTimePicker1 As DateTimePicker
    Friend WithEvents Label46 As Label
    Friend WithEvents ComboBoxWochentag As ComboBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents NumericUpDownRestÜZeitMin As NumericUpDown
    Friend WithEvents NumericUpDownRestÜZeitStd As NumericUpDown
    Friend WithEvents Label36 As Label
    Friend WithEvents NumericUpDownRestZeitMin As NumericUpDown
    Friend WithEvents Label47 As Label
    Friend WithEvents NumericUpDownRestZeitStd As NumericUpDown
    Friend WithEvents ButtonSollzeitenÜbertragen As Button
    Friend WithEvents DateTimePickerUrlaubZeit As DateTimePicker
    Friend WithEvents Label48 As Label
    Friend WithEvents CheckedListBox1 As CheckedListBox
    Friend WithEvents Label49 As Label
    Friend WithEvents TextBoxKürzel As TextBox
    Friend WithEvents Label50 As Label
    Friend WithEvents Label51 As Label
    Friend WithEvents TextBoxMail As TextBox
    Friend WithEvents Label37 As Label

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
