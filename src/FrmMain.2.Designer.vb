Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuItemP0 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemP1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemP2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemP3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents ComboBoxTeamwahl As System.Windows.Forms.ComboBox
    Friend WithEvents TimerÜberwachung As System.Windows.Forms.Timer
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents TimerNetzSpeichern As System.Windows.Forms.Timer
    Friend WithEvents StatusBarPanel2 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents PanelTabLinks As System.Windows.Forms.Panel
    Friend WithEvents PictureBoxTabPageLinks3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxTabPageLinks2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxTabPageLinks1 As System.Windows.Forms.PictureBox
    Friend WithEvents PanelTabPageLinks1 As System.Windows.Forms.Panel
    Friend WithEvents PanelTabPageLinks3 As System.Windows.Forms.Panel
    Friend WithEvents PictureBoxTabPageLinks4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxTabPageLinks5 As System.Windows.Forms.PictureBox
    Friend WithEvents PanelAlleTabPanelLinks As System.Windows.Forms.Panel
    Friend WithEvents LabelHilfe1 As System.Windows.Forms.Label
    Friend WithEvents PanelTabPageLinks4 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxEintrag As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxAnwesenheit As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBoxTitel As System.Windows.Forms.TextBox
    Friend WithEvents GroupboxEinstellungen As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoxPlanen As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonGenehmigen As System.Windows.Forms.Button
    Friend WithEvents CheckBoxLegende As System.Windows.Forms.CheckBox
    Friend WithEvents LinkLabelBezeichnungen As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabelFonts As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabelFarben As System.Windows.Forms.LinkLabel
    Friend WithEvents PanelTabPageLinks2 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LinkLabelZeitenänder As System.Windows.Forms.LinkLabel
    Friend WithEvents TextBoxTitelZeiten As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents PanelArbeitsbereich As System.Windows.Forms.Panel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage

End Class
