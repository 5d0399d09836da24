Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMain))
        Me.StatusBar1 = New System.Windows.Forms.StatusBar()
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel()
        Me.StatusBarPanel2 = New System.Windows.Forms.StatusBarPanel()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ContextMenu2 = New System.Windows.Forms.ContextMenu()
        Me.MenuItemLeer = New System.Windows.Forms.MenuItem()
        Me.MenuItemUrlaub = New System.Windows.Forms.MenuItem()
        Me.MenuItemUrlaubHalb = New System.Windows.Forms.MenuItem()
        Me.MenuItemKrank = New System.Windows.Forms.MenuItem()
        Me.MenuItemDienstreise = New System.Windows.Forms.MenuItem()
        Me.MenuItemLehrgang = New System.Windows.Forms.MenuItem()
        Me.MenuItem31 = New System.Windows.Forms.MenuItem()
        Me.MenuItem34 = New System.Windows.Forms.MenuItem()
        Me.MenuItem33 = New System.Windows.Forms.MenuItem()
        Me.MenuItemSchicht1 = New System.Windows.Forms.MenuItem()
        Me.MenuItemSchicht2 = New System.Windows.Forms.MenuItem()
        Me.MenuItemSchicht3 = New System.Windows.Forms.MenuItem()
        Me.MenuItemSchicht4 = New System.Windows.Forms.MenuItem()
        Me.MenuItemSchicht5 = New System.Windows.Forms.MenuItem()
        Me.MenuItemSchicht6 = New System.Windows.Forms.MenuItem()
        Me.MenuItemSchicht7 = New System.Windows.Forms.MenuItem()
        Me.MenuItemSchicht8 = New System.Windows.Forms.MenuItem()
        Me.MenuItemschicht9 = New System.Windows.Forms.MenuItem()
        Me.MenuItemSchicht10 = New System.Windows.Forms.MenuItem()
        Me.MenuItemSonstiges = New System.Windows.Forms.MenuItem()
        Me.MenuItemSonstiges1 = New System.Windows.Forms.MenuItem()
        Me.MenuItemSonstiges2 = New System.Windows.Forms.MenuItem()
        Me.MenuItemSonstiges3 = New System.Windows.Forms.MenuItem()
        Me.MenuItemSonstiges4 = New System.Windows.Forms.MenuItem()
        Me.MenuItemSonstiges5 = New System.Windows.Forms.MenuItem()
        Me.MenuItemSonstiges6 = New System.Windows.Forms.MenuItem()
        Me.MenuItemSonstiges7 = New System.Windows.Forms.MenuItem()
        Me.MenuItemSonstiges8 = New System.Windows.Forms.MenuItem()
        Me.MenuItemSonstiges9 = New System.Windows.Forms.MenuItem()
        Me.MenuItemSonstiges10 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItemSonstiges11 = New System.Windows.Forms.MenuItem()
        Me.MenuItemSonstiges12 = New System.Windows.Forms.MenuItem()
        Me.MenuItemSonstiges13 = New System.Windows.Forms.MenuItem()
        Me.MenuItemSonstiges14 = New System.Windows.Forms.MenuItem()
        Me.MenuItemSonstiges15 = New System.Windows.Forms.MenuItem()
        Me.MenuItemSonstiges16 = New System.Windows.Forms.MenuItem()
        Me.MenuItemSonstiges17 = New System.Windows.Forms.MenuItem()
        Me.MenuItemSonstiges18 = New System.Windows.Forms.MenuItem()
        Me.MenuItemSonstiges19 = New System.Windows.Forms.MenuItem()
        Me.MenuItemSonstiges20 = New System.Windows.Forms.MenuItem()
        Me.MenuItemSonstiges21 = New System.Windows.Forms.MenuItem()
        Me.MenuItemSonstiges22 = New System.Windows.Forms.MenuItem()
        Me.MenuItemSonstiges23 = New System.Windows.Forms.MenuItem()
        Me.MenuItemSonstiges24 = New System.Windows.Forms.MenuItem()
        Me.MenuItemSonstiges25 = New System.Windows.Forms.MenuItem()
        Me.MenuItemSonstiges26 = New System.Windows.Forms.MenuItem()
        Me.MenuItemSonstiges27 = New System.Windows.Forms.MenuItem()
        Me.MenuItemSonstiges28 = New System.Windows.Forms.MenuItem()
        Me.MenuItemSonstiges29 = New System.Windows.Forms.MenuItem()
        Me.MenuItemSonstiges30 = New System.Windows.Forms.MenuItem()
        Me.MenuItemSonstiges31 = New System.Windows.Forms.MenuItem()
        Me.MenuItemSonstiges32 = New System.Windows.Forms.MenuItem()
        Me.MenuItemSonstiges33 = New System.Windows.Forms.MenuItem()
        Me.MenuItemSonstiges34 = New System.Windows.Forms.MenuItem()
        Me.MenuItemSonstiges35 = New System.Windows.Forms.MenuItem()
        Me.MenuItemSonstiges36 = New System.Windows.Forms.MenuItem()
        Me.MenuItemSonstiges37 = New System.Windows.Forms.MenuItem()
        Me.MenuItemSonstiges38 = New System.Windows.Forms.MenuItem()
        Me.MenuItemSonstiges39 = New System.Windows.Forms.MenuItem()
        Me.MenuItemSonstiges40 = New System.Windows.Forms.MenuItem()
        Me.MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.MenuItemGenehmigen = New System.Windows.Forms.MenuItem()
        Me.MenuItem35 = New System.Windows.Forms.MenuItem()
        Me.MenuItemSchichtautomatik = New System.Windows.Forms.MenuItem()
        Me.MenuItemBemerkung = New System.Windows.Forms.MenuItem()
        Me.MenuItemFerienmarkierung = New System.Windows.Forms.MenuItem()
        Me.ContextMenuTeam = New System.Windows.Forms.ContextMenu()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TextBoxBemerkung = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ComboBoxTeamwahl = New System.Windows.Forms.ComboBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.MenuItem32 = New System.Windows.Forms.MenuItem()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ContextMenuPunkte = New System.Windows.Forms.ContextMenu()
        Me.MenuItemPm3 = New System.Windows.Forms.MenuItem()
        Me.MenuItemPm2 = New System.Windows.Forms.MenuItem()
        Me.MenuItemPm1 = New System.Windows.Forms.MenuItem()
        Me.MenuItemP0 = New System.Windows.Forms.MenuItem()
        Me.MenuItemP1 = New System.Windows.Forms.MenuItem()
        Me.MenuItemP2 = New System.Windows.Forms.MenuItem()
        Me.MenuItemP3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MenuItemFerienzeitAn = New System.Windows.Forms.MenuItem()
        Me.MenuItemFerienzeitAus = New System.Windows.Forms.MenuItem()
        Me.TimerÜberwachung = New System.Windows.Forms.Timer(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.TimerNetzSpeichern = New System.Windows.Forms.Timer(Me.components)
        Me.PanelTabLinks = New System.Windows.Forms.Panel()
        Me.PanelAlleTabPanelLinks = New System.Windows.Forms.Panel()
        Me.PanelTabPageLinks2 = New System.Windows.Forms.Panel()
        Me.PictureBoxHilfeZeitkonten = New System.Windows.Forms.PictureBox()
        Me.ButtonZeitenLöschen = New System.Windows.Forms.Button()
        Me.ButtonAutofillZeitkonto = New System.Windows.Forms.Button()
        Me.ListBoxMitarbeiterZeitkonten = New System.Windows.Forms.ListBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LinkLabelZeitenänder = New System.Windows.Forms.LinkLabel()
        Me.TextBoxTitelZeiten = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.PanelTabPageLinks1 = New System.Windows.Forms.Panel()
        Me.PictureBoxHilfeDienstplan = New System.Windows.Forms.PictureBox()
        Me.ListBoxMitarbeiter = New System.Windows.Forms.ListBox()
        Me.RadioButtonMitarbeiter = New System.Windows.Forms.RadioButton()
        Me.RadioButtonTeam = New System.Windows.Forms.RadioButton()
        Me.ButtonGenehmigen = New System.Windows.Forms.Button()
        Me.CheckBoxPlanen = New System.Windows.Forms.CheckBox()
        Me.GroupboxEinstellungen = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextFußzeile = New System.Windows.Forms.TextBox()
        Me.LinkLabelFarben = New System.Windows.Forms.LinkLabel()
        Me.LinkLabelFonts = New System.Windows.Forms.LinkLabel()
        Me.LinkLabelBezeichnungen = New System.Windows.Forms.LinkLabel()
        Me.CheckBoxLegende = New System.Windows.Forms.CheckBox()
        Me.TextBoxTitel = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CheckBoxAnwesenheit = New System.Windows.Forms.CheckBox()
        Me.ComboBoxEintrag = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LabelHilfe1 = New System.Windows.Forms.Label()
        Me.PanelTabPageLinks4 = New System.Windows.Forms.Panel()
        Me.PictureBoxHilfeStatistik = New System.Windows.Forms.PictureBox()
        Me.ListBoxStatistikMitarbeiter = New System.Windows.Forms.ListBox()
        Me.RadioButtonStatistikMitarbeiter = New System.Windows.Forms.RadioButton()
        Me.RadioButtonStatistikTeam = New System.Windows.Forms.RadioButton()
        Me.ComboBoxStatistikTeam = New System.Windows.Forms.ComboBox()
        Me.PanelTabPageLinks3 = New System.Windows.Forms.Panel()
        Me.PictureBoxHilfeUrlaubspunkte = New System.Windows.Forms.PictureBox()
        Me.ComboBoxPunkte = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.PictureBoxTabPageLinks6 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxTabPageLinks5 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxTabPageLinks4 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxTabPageLinks3 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxTabPageLinks2 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxTabPageLinks1 = New System.Windows.Forms.PictureBox()
        Me.PanelArbeitsbereich = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.PrintDocumentSchnelldruck = New System.Drawing.Printing.PrintDocument()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItemDatei = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemNeu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemÖffnen = New System.Windows.Forms.ToolStripMenuItem()
        Me.LesenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemSpeichern = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemSpeichernUnter = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpeichernUndFreigebenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExportAlsBilddateiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportAlsExcelCSVToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MailSendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItemDrucken = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemOptionen = New System.Windows.Forms.ToolStripMenuItem()
        Me.VorjahresdatenÜbernehmenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.Datei1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Datei2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Datei3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Datei4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Datei5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.EndeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemBearbeiten = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemMitarbeiter = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemSicherheit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemFeiertage = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemMonatLöschen = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemAnsicht = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemAnsicht50 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemAnsicht75 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemAnsicht100 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemAnsicht150 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemAnsicht200 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemAnsichtSeitenbreite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemHilfe = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemHilfeAnzeigen = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemLernvideo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItemHomepage = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemSupport = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemUpdates = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemBestellen = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemFreischalten = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItemInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButtonNeu = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonÖffnen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonSpeichern = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonDrucken = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonSchnelldruck = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonHilfe = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonMitarbeiter = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonOptionen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonNotizen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonSicherheit = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonBestellen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonLernvideo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonUpdate = New System.Windows.Forms.ToolStripButton()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTabLinks.SuspendLayout()
        Me.PanelAlleTabPanelLinks.SuspendLayout()
        Me.PanelTabPageLinks2.SuspendLayout()
        CType(Me.PictureBoxHilfeZeitkonten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.PanelTabPageLinks1.SuspendLayout()
        CType(Me.PictureBoxHilfeDienstplan, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupboxEinstellungen.SuspendLayout()
        Me.PanelTabPageLinks4.SuspendLayout()
        CType(Me.PictureBoxHilfeStatistik, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTabPageLinks3.SuspendLayout()
        CType(Me.PictureBoxHilfeUrlaubspunkte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxTabPageLinks6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxTabPageLinks5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxTabPageLinks4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxTabPageLinks3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxTabPageLinks2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxTabPageLinks1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelArbeitsbereich.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 922)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1, Me.StatusBarPanel2})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(1574, 31)
        Me.StatusBar1.TabIndex = 0
        Me.StatusBar1.Text = "StatusBar1"
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatusBarPanel1.MinWidth = 300
        Me.StatusBarPanel1.Name = "StatusBarPanel1"
        Me.StatusBarPanel1.Width = 1525
        '
        'StatusBarPanel2
        '
        Me.StatusBarPanel2.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.StatusBarPanel2.Name = "StatusBarPanel2"
        Me.StatusBarPanel2.Style = System.Windows.Forms.StatusBarPanelStyle.OwnerDraw
        Me.StatusBarPanel2.Width = 16
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "")
        Me.ImageList1.Images.SetKeyName(5, "")
        Me.ImageList1.Images.SetKeyName(6, "")
        Me.ImageList1.Images.SetKeyName(7, "")
        Me.ImageList1.Images.SetKeyName(8, "")
        Me.ImageList1.Images.SetKeyName(9, "")
        Me.ImageList1.Images.SetKeyName(10, "")
        Me.ImageList1.Images.SetKeyName(11, "")
        Me.ImageList1.Images.SetKeyName(12, "")
        Me.ImageList1.Images.SetKeyName(13, "")
        '
        'ContextMenu2
        '
        Me.ContextMenu2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItemLeer, Me.MenuItemUrlaub, Me.MenuItemUrlaubHalb, Me.MenuItemKrank, Me.MenuItemDienstreise, Me.MenuItemLehrgang, Me.MenuItem31, Me.MenuItem34, Me.MenuItem33, Me.MenuItemSonstiges, Me.MenuItem9, Me.MenuItemGenehmigen, Me.MenuItem35, Me.MenuItemSchichtautomatik, Me.MenuItemBemerkung, Me.MenuItemFerienmarkierung})
        '
        'MenuItemLeer
        '
        Me.MenuItemLeer.Index = 0
        Me.MenuItemLeer.Text = "Kein Eintrag"
        '
        'MenuItemUrlaub
        '
        Me.MenuItemUrlaub.Index = 1
        Me.MenuItemUrlaub.Text = "Urlaub"
        '
        'MenuItemUrlaubHalb
        '
        Me.MenuItemUrlaubHalb.Index = 2
        Me.MenuItemUrlaubHalb.Text = "Urlaub - halber Tag"
        '
        'MenuItemKrank
        '
        Me.MenuItemKrank.Index = 3
        Me.MenuItemKrank.Text = "Krank"
        '
        'MenuItemDienstreise
        '
        Me.MenuItemDienstreise.Index = 4
        Me.MenuItemDienstreise.Text = "Dienstreise"
        '
        'MenuItemLehrgang
        '
        Me.MenuItemLehrgang.Index = 5
        Me.MenuItemLehrgang.Text = "Lehrgang"
        '
        'MenuItem31
        '
        Me.MenuItem31.Index = 6
        Me.MenuItem31.Text = "Überzeit"
        '
        'MenuItem34
        '
        Me.MenuItem34.Index = 7
        Me.MenuItem34.Text = "Gleittag"
        '
        'MenuItem33
        '
        Me.MenuItem33.Index = 8
        Me.MenuItem33.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItemSchicht1, Me.MenuItemSchicht2, Me.MenuItemSchicht3, Me.MenuItemSchicht4, Me.MenuItemSchicht5, Me.MenuItemSchicht6, Me.MenuItemSchicht7, Me.MenuItemSchicht8, Me.MenuItemschicht9, Me.MenuItemSchicht10})
        Me.MenuItem33.Text = "Schicht"
        '
        'MenuItemSchicht1
        '
        Me.MenuItemSchicht1.Index = 0
        Me.MenuItemSchicht1.Text = "Schicht 1"
        '
        'MenuItemSchicht2
        '
        Me.MenuItemSchicht2.Index = 1
        Me.MenuItemSchicht2.Text = "Schicht 2"
        '
        'MenuItemSchicht3
        '
        Me.MenuItemSchicht3.Index = 2
        Me.MenuItemSchicht3.Text = "Schicht 3"
        '
        'MenuItemSchicht4
        '
        Me.MenuItemSchicht4.Index = 3
        Me.MenuItemSchicht4.Text = "Schicht 4"
        '
        'MenuItemSchicht5
        '
        Me.MenuItemSchicht5.Index = 4
        Me.MenuItemSchicht5.Text = "Schicht 5"
        '
        'MenuItemSchicht6
        '
        Me.MenuItemSchicht6.Index = 5
        Me.MenuItemSchicht6.Text = "Schicht 6"
        '
        'MenuItemSchicht7
        '
        Me.MenuItemSchicht7.Index = 6
        Me.MenuItemSchicht7.Text = "Schicht 7"
        '
        'MenuItemSchicht8
        '
        Me.MenuItemSchicht8.Index = 7
        Me.MenuItemSchicht8.Text = "Schicht 8"
        '
        'MenuItemschicht9
        '
        Me.MenuItemschicht9.Index = 8
        Me.MenuItemschicht9.Text = "Schicht 9"
        '
        'MenuItemSchicht10
        '
        Me.MenuItemSchicht10.Index = 9
        Me.MenuItemSchicht10.Text = "Schicht 10"
        '
        'MenuItemSonstiges
        '
        Me.MenuItemSonstiges.Index = 9
        Me.MenuItemSonstiges.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItemSonstiges1, Me.MenuItemSonstiges2, Me.MenuItemSonstiges3, Me.MenuItemSonstiges4, Me.MenuItemSonstiges5, Me.MenuItemSonstiges6, Me.MenuItemSonstiges7, Me.MenuItemSonstiges8, Me.MenuItemSonstiges9, Me.MenuItemSonstiges10, Me.MenuItem2})
        Me.MenuItemSonstiges.Text = "Sonstiges"
        '
        'MenuItemSonstiges1
        '
        Me.MenuItemSonstiges1.Index = 0
        Me.MenuItemSonstiges1.Text = "Sonstiges 1"
        '
        'MenuItemSonstiges2
        '
        Me.MenuItemSonstiges2.Index = 1
        Me.MenuItemSonstiges2.Text = "Sonstiges 2"
        '
        'MenuItemSonstiges3
        '
        Me.MenuItemSonstiges3.Index = 2
        Me.MenuItemSonstiges3.Text = "Sonstiges 3"
        '
        'MenuItemSonstiges4
        '
        Me.MenuItemSonstiges4.Index = 3
        Me.MenuItemSonstiges4.Text = "Sonstiges 4"
        '
        'MenuItemSonstiges5
        '
        Me.MenuItemSonstiges5.Index = 4
        Me.MenuItemSonstiges5.Text = "Sonstiges 5"
        '
        'MenuItemSonstiges6
        '
        Me.MenuItemSonstiges6.Index = 5
        Me.MenuItemSonstiges6.Text = "Sonstiges 6"
        '
        'MenuItemSonstiges7
        '
        Me.MenuItemSonstiges7.Index = 6
        Me.MenuItemSonstiges7.Text = "Sonstiges 7"
        '
        'MenuItemSonstiges8
        '
        Me.MenuItemSonstiges8.Index = 7
        Me.MenuItemSonstiges8.Text = "Sonstiges 8"
        '
        'MenuItemSonstiges9
        '
        Me.MenuItemSonstiges9.Index = 8
        Me.MenuItemSonstiges9.Text = "Sonstiges 9"
        '
        'MenuItemSonstiges10
        '
        Me.MenuItemSonstiges10.Index = 9
        Me.MenuItemSonstiges10.Text = "Sonstiges 10"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 10
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItemSonstiges11, Me.MenuItemSonstiges12, Me.MenuItemSonstiges13, Me.MenuItemSonstiges14, Me.MenuItemSonstiges15, Me.MenuItemSonstiges16, Me.MenuItemSonstiges17, Me.MenuItemSonstiges18, Me.MenuItemSonstiges19, Me.MenuItemSonstiges20, Me.MenuItemSonstiges21, Me.MenuItemSonstiges22, Me.MenuItemSonstiges23, Me.MenuItemSonstiges24, Me.MenuItemSonstiges25, Me.MenuItemSonstiges26, Me.MenuItemSonstiges27, Me.MenuItemSonstiges28, Me.MenuItemSonstiges29, Me.MenuItemSonstiges30, Me.MenuItemSonstiges31, Me.MenuItemSonstiges32, Me.MenuItemSonstiges33, Me.MenuItemSonstiges34, Me.MenuItemSonstiges35, Me.MenuItemSonstiges36, Me.MenuItemSonstiges37, Me.MenuItemSonstiges38, Me.MenuItemSonstiges39, Me.MenuItemSonstiges40})
        Me.MenuItem2.Text = "Erweitert"
        '
        'MenuItemSonstiges11
        '
        Me.MenuItemSonstiges11.Index = 0
        Me.MenuItemSonstiges11.Text = "Sonstiges 11"
        '
        'MenuItemSonstiges12
        '
        Me.MenuItemSonstiges12.Index = 1
        Me.MenuItemSonstiges12.Text = "Sonstiges 12"
        '
        'MenuItemSonstiges13
        '
        Me.MenuItemSonstiges13.Index = 2
        Me.MenuItemSonstiges13.Text = "Sonstiges 13"
        '
        'MenuItemSonstiges14
        '
        Me.MenuItemSonstiges14.Index = 3
        Me.MenuItemSonstiges14.Text = "Sonstiges 14"
        '
        'MenuItemSonstiges15
        '
        Me.MenuItemSonstiges15.Index = 4
        Me.MenuItemSonstiges15.Text = "Sonstiges 15"
        '
        'MenuItemSonstiges16
        '
        Me.MenuItemSonstiges16.Index = 5
        Me.MenuItemSonstiges16.Text = "Sonstiges 16"
        '
        'MenuItemSonstiges17
        '
        Me.MenuItemSonstiges17.Index = 6
        Me.MenuItemSonstiges17.Text = "Sonstiges 17"
        '
        'MenuItemSonstiges18
        '
        Me.MenuItemSonstiges18.Index = 7
        Me.MenuItemSonstiges18.Text = "Sonstiges 18"
        '
        'MenuItemSonstiges19
        '
        Me.MenuItemSonstiges19.Index = 8
        Me.MenuItemSonstiges19.Text = "Sonstiges 19"
        '
        'MenuItemSonstiges20
        '
        Me.MenuItemSonstiges20.Index = 9
        Me.MenuItemSonstiges20.Text = "Sonstiges 20"
        '
        'MenuItemSonstiges21
        '
        Me.MenuItemSonstiges21.Index = 10
        Me.MenuItemSonstiges21.Text = "Sonstiges 21"
        '
        'MenuItemSonstiges22
        '
        Me.MenuItemSonstiges22.Index = 11
        Me.MenuItemSonstiges22.Text = "Sonstiges 22"
        '
        'MenuItemSonstiges23
        '
        Me.MenuItemSonstiges23.Index = 12
        Me.MenuItemSonstiges23.Text = "Sonstiges 23"
        '
        'MenuItemSonstiges24
        '
        Me.MenuItemSonstiges24.Index = 13
        Me.MenuItemSonstiges24.Text = "Sonstiges 24"
        '
        'MenuItemSonstiges25
        '
        Me.MenuItemSonstiges25.Index = 14
        Me.MenuItemSonstiges25.Text = "Sonstiges 25"
        '
        'MenuItemSonstiges26
        '
        Me.MenuItemSonstiges26.Index = 15
        Me.MenuItemSonstiges26.Text = "Sonstiges 26"
        '
        'MenuItemSonstiges27
        '
        Me.MenuItemSonstiges27.Index = 16
        Me.MenuItemSonstiges27.Text = "Sonstiges 27"
        '
        'MenuItemSonstiges28
        '
        Me.MenuItemSonstiges28.Index = 17
        Me.MenuItemSonstiges28.Text = "Sonstiges 28"
        '
        'MenuItemSonstiges29
        '
        Me.MenuItemSonstiges29.Index = 18
        Me.MenuItemSonstiges29.Text = "Sonstiges 29"
        '
        'MenuItemSonstiges30
        '
        Me.MenuItemSonstiges30.Index = 19
        Me.MenuItemSonstiges30.Text = "Sonstiges 30"
        '
        'MenuItemSonstiges31
        '
        Me.MenuItemSonstiges31.Index = 20
        Me.MenuItemSonstiges31.Text = "Sonstiges 31"
        '
        'MenuItemSonstiges32
        '
        Me.MenuItemSonstiges32.Index = 21
        Me.MenuItemSonstiges32.Text = "Sonstiges 32"
        '
        'MenuItemSonstiges33
        '
        Me.MenuItemSonstiges33.Index = 22
        Me.MenuItemSonstiges33.Text = "Sonstiges 33"
        '
        'MenuItemSonstiges34
        '
        Me.MenuItemSonstiges34.Index = 23
        Me.MenuItemSonstiges34.Text = "Sonstiges 34"
        '
        'MenuItemSonstiges35
        '
        Me.MenuItemSonstiges35.Index = 24
        Me.MenuItemSonstiges35.Text = "Sonstiges 35"
        '
        'MenuItemSonstiges36
        '
        Me.MenuItemSonstiges36.Index = 25
        Me.MenuItemSonstiges36.Text = "Sonstiges 36"
        '
        'MenuItemSonstiges37
        '
        Me.MenuItemSonstiges37.Index = 26
        Me.MenuItemSonstiges37.Text = "Sonstiges 37"
        '
        'MenuItemSonstiges38
        '
        Me.MenuItemSonstiges38.Index = 27
        Me.MenuItemSonstiges38.Text = "Sonstiges 38"
        '
        'MenuItemSonstiges39
        '
        Me.MenuItemSonstiges39.Index = 28
        Me.MenuItemSonstiges39.Text = "Sonstiges 39"
        '
        'MenuItemSonstiges40
        '
        Me.MenuItemSonstiges40.Index = 29
        Me.MenuItemSonstiges40.Text = "Sonstiges 40"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 10
        Me.MenuItem9.Text = "-"
        '
        'MenuItemGenehmigen
        '
        Me.MenuItemGenehmigen.Index = 11
        Me.MenuItemGenehmigen.Text = "Genehmigen"
        '
        'MenuItem35
        '
        Me.MenuItem35.Index = 12
        Me.MenuItem35.Text = "Markierungen aufheben"
        '
        'MenuItemSchichtautomatik
        '
        Me.MenuItemSchichtautomatik.Index = 13
        Me.MenuItemSchichtautomatik.Text = "Schichtautomatik"
        '
        'MenuItemBemerkung
        '
        Me.MenuItemBemerkung.Index = 14
        Me.MenuItemBemerkung.Text = "Bemerkung"
        '
        'MenuItemFerienmarkierung
        '
        Me.MenuItemFerienmarkierung.Index = 15
        Me.MenuItemFerienmarkierung.Text = "Ferienmarkierung an/aus"
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.TextBoxBemerkung)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 44)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1206, 796)
        Me.Panel1.TabIndex = 2
        '
        'TextBoxBemerkung
        '
        Me.TextBoxBemerkung.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.TextBoxBemerkung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxBemerkung.Location = New System.Drawing.Point(306, 146)
        Me.TextBoxBemerkung.Multiline = True
        Me.TextBoxBemerkung.Name = "TextBoxBemerkung"
        Me.TextBoxBemerkung.ReadOnly = True
        Me.TextBoxBemerkung.Size = New System.Drawing.Size(300, 77)
        Me.TextBoxBemerkung.TabIndex = 1
        Me.TextBoxBemerkung.Text = "Bemerkung"
        Me.TextBoxBemerkung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBoxBemerkung.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1210, 530)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'ComboBoxTeamwahl
        '
        Me.ComboBoxTeamwahl.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBoxTeamwahl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxTeamwahl.Location = New System.Drawing.Point(22, 44)
        Me.ComboBoxTeamwahl.Name = "ComboBoxTeamwahl"
        Me.ComboBoxTeamwahl.Size = New System.Drawing.Size(282, 33)
        Me.ComboBoxTeamwahl.TabIndex = 5
        Me.ComboBoxTeamwahl.TabStop = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.DefaultExt = "sfdpl"
        Me.OpenFileDialog1.Title = "Dienstplandatei laden"
        '
        'MenuItem32
        '
        Me.MenuItem32.Index = -1
        Me.MenuItem32.Text = ""
        '
        'ContextMenuPunkte
        '
        Me.ContextMenuPunkte.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItemPm3, Me.MenuItemPm2, Me.MenuItemPm1, Me.MenuItemP0, Me.MenuItemP1, Me.MenuItemP2, Me.MenuItemP3, Me.MenuItem4, Me.MenuItemFerienzeitAn, Me.MenuItemFerienzeitAus})
        '
        'MenuItemPm3
        '
        Me.MenuItemPm3.Index = 0
        Me.MenuItemPm3.Text = "-3 Punkte"
        '
        'MenuItemPm2
        '
        Me.MenuItemPm2.Index = 1
        Me.MenuItemPm2.Text = "-2 Punkte"
        '
        'MenuItemPm1
        '
        Me.MenuItemPm1.Index = 2
        Me.MenuItemPm1.Text = "-1 Punkt"
        '
        'MenuItemP0
        '
        Me.MenuItemP0.Index = 3
        Me.MenuItemP0.Text = "0 Punkte"
        '
        'MenuItemP1
        '
        Me.MenuItemP1.Index = 4
        Me.MenuItemP1.Text = "1 Punkt"
        '
        'MenuItemP2
        '
        Me.MenuItemP2.Index = 5
        Me.MenuItemP2.Text = "2 Punkte"
        '
        'MenuItemP3
        '
        Me.MenuItemP3.Index = 6
        Me.MenuItemP3.Text = "3 Punkte"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 7
        Me.MenuItem4.Text = "Markierungen aufheben"
        '
        'MenuItemFerienzeitAn
        '
        Me.MenuItemFerienzeitAn.Index = 8
        Me.MenuItemFerienzeitAn.Text = "Ferienzeit an"
        '
        'MenuItemFerienzeitAus
        '
        Me.MenuItemFerienzeitAus.Index = 9
        Me.MenuItemFerienzeitAus.Text = "Ferienzeit aus"
        '
        'TimerÜberwachung
        '
        Me.TimerÜberwachung.Interval = 5000
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = ""
        '
        'TimerNetzSpeichern
        '
        Me.TimerNetzSpeichern.Interval = 400
        '
        'PanelTabLinks
        '
        Me.PanelTabLinks.AutoScroll = True
        Me.PanelTabLinks.Controls.Add(Me.PanelAlleTabPanelLinks)
        Me.PanelTabLinks.Controls.Add(Me.PictureBoxTabPageLinks6)
        Me.PanelTabLinks.Controls.Add(Me.PictureBoxTabPageLinks5)
        Me.PanelTabLinks.Controls.Add(Me.PictureBoxTabPageLinks4)
        Me.PanelTabLinks.Controls.Add(Me.PictureBoxTabPageLinks3)
        Me.PanelTabLinks.Controls.Add(Me.PictureBoxTabPageLinks2)
        Me.PanelTabLinks.Controls.Add(Me.PictureBoxTabPageLinks1)
        Me.PanelTabLinks.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelTabLinks.Location = New System.Drawing.Point(0, 82)
        Me.PanelTabLinks.Name = "PanelTabLinks"
        Me.PanelTabLinks.Size = New System.Drawing.Size(368, 840)
        Me.PanelTabLinks.TabIndex = 4
        '
        'PanelAlleTabPanelLinks
        '
        Me.PanelAlleTabPanelLinks.BackColor = System.Drawing.SystemColors.Control
        Me.PanelAlleTabPanelLinks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelAlleTabPanelLinks.Controls.Add(Me.PanelTabPageLinks2)
        Me.PanelAlleTabPanelLinks.Controls.Add(Me.PanelTabPageLinks1)
        Me.PanelAlleTabPanelLinks.Controls.Add(Me.PanelTabPageLinks4)
        Me.PanelAlleTabPanelLinks.Controls.Add(Me.PanelTabPageLinks3)
        Me.PanelAlleTabPanelLinks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelAlleTabPanelLinks.Location = New System.Drawing.Point(0, 266)
        Me.PanelAlleTabPanelLinks.Name = "PanelAlleTabPanelLinks"
        Me.PanelAlleTabPanelLinks.Size = New System.Drawing.Size(368, 574)
        Me.PanelAlleTabPanelLinks.TabIndex = 8
        '
        'PanelTabPageLinks2
        '
        Me.PanelTabPageLinks2.AutoScroll = True
        Me.PanelTabPageLinks2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelTabPageLinks2.Controls.Add(Me.PictureBoxHilfeZeitkonten)
        Me.PanelTabPageLinks2.Controls.Add(Me.ButtonZeitenLöschen)
        Me.PanelTabPageLinks2.Controls.Add(Me.ButtonAutofillZeitkonto)
        Me.PanelTabPageLinks2.Controls.Add(Me.ListBoxMitarbeiterZeitkonten)
        Me.PanelTabPageLinks2.Controls.Add(Me.Label6)
        Me.PanelTabPageLinks2.Controls.Add(Me.GroupBox1)
        Me.PanelTabPageLinks2.Controls.Add(Me.Label7)
        Me.PanelTabPageLinks2.Location = New System.Drawing.Point(0, 266)
        Me.PanelTabPageLinks2.Name = "PanelTabPageLinks2"
        Me.PanelTabPageLinks2.Size = New System.Drawing.Size(352, 144)
        Me.PanelTabPageLinks2.TabIndex = 7
        Me.PanelTabPageLinks2.Visible = False
        '
        'PictureBoxHilfeZeitkonten
        '
        Me.PictureBoxHilfeZeitkonten.Image = CType(resources.GetObject("PictureBoxHilfeZeitkonten.Image"), System.Drawing.Image)
        Me.PictureBoxHilfeZeitkonten.Location = New System.Drawing.Point(136, 641)
        Me.PictureBoxHilfeZeitkonten.Name = "PictureBoxHilfeZeitkonten"
        Me.PictureBoxHilfeZeitkonten.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxHilfeZeitkonten.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxHilfeZeitkonten.TabIndex = 21
        Me.PictureBoxHilfeZeitkonten.TabStop = False
        '
        'ButtonZeitenLöschen
        '
        Me.ButtonZeitenLöschen.Location = New System.Drawing.Point(22, 587)
        Me.ButtonZeitenLöschen.Name = "ButtonZeitenLöschen"
        Me.ButtonZeitenLöschen.Size = New System.Drawing.Size(266, 43)
        Me.ButtonZeitenLöschen.TabIndex = 20
        Me.ButtonZeitenLöschen.Text = "Alle Eingaben löschen"
        Me.ButtonZeitenLöschen.UseVisualStyleBackColor = True
        '
        'ButtonAutofillZeitkonto
        '
        Me.ButtonAutofillZeitkonto.Location = New System.Drawing.Point(22, 534)
        Me.ButtonAutofillZeitkonto.Name = "ButtonAutofillZeitkonto"
        Me.ButtonAutofillZeitkonto.Size = New System.Drawing.Size(266, 42)
        Me.ButtonAutofillZeitkonto.TabIndex = 8
        Me.ButtonAutofillZeitkonto.Text = "Automatisch füllen"
        Me.ButtonAutofillZeitkonto.UseVisualStyleBackColor = True
        '
        'ListBoxMitarbeiterZeitkonten
        '
        Me.ListBoxMitarbeiterZeitkonten.FormattingEnabled = True
        Me.ListBoxMitarbeiterZeitkonten.ItemHeight = 25
        Me.ListBoxMitarbeiterZeitkonten.Location = New System.Drawing.Point(18, 61)
        Me.ListBoxMitarbeiterZeitkonten.Name = "ListBoxMitarbeiterZeitkonten"
        Me.ListBoxMitarbeiterZeitkonten.Size = New System.Drawing.Size(286, 154)
        Me.ListBoxMitarbeiterZeitkonten.Sorted = True
        Me.ListBoxMitarbeiterZeitkonten.TabIndex = 19
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(16, 28)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(256, 29)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Mitarbeiter"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LinkLabelZeitenänder)
        Me.GroupBox1.Controls.Add(Me.TextBoxTitelZeiten)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 242)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(288, 192)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Einstellungen"
        '
        'LinkLabelZeitenänder
        '
        Me.LinkLabelZeitenänder.Location = New System.Drawing.Point(16, 133)
        Me.LinkLabelZeitenänder.Name = "LinkLabelZeitenänder"
        Me.LinkLabelZeitenänder.Size = New System.Drawing.Size(256, 29)
        Me.LinkLabelZeitenänder.TabIndex = 13
        Me.LinkLabelZeitenänder.TabStop = True
        Me.LinkLabelZeitenänder.Text = "Arbeitszeiten ändern"
        '
        'TextBoxTitelZeiten
        '
        Me.TextBoxTitelZeiten.Location = New System.Drawing.Point(16, 74)
        Me.TextBoxTitelZeiten.Name = "TextBoxTitelZeiten"
        Me.TextBoxTitelZeiten.Size = New System.Drawing.Size(240, 31)
        Me.TextBoxTitelZeiten.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(256, 30)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Titel"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(16, 449)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(288, 88)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Klicken Sie auf einen Tag, um die Arbeitszeiten eingeben zu können."
        '
        'PanelTabPageLinks1
        '
        Me.PanelTabPageLinks1.AutoScroll = True
        Me.PanelTabPageLinks1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelTabPageLinks1.Controls.Add(Me.PictureBoxHilfeDienstplan)
        Me.PanelTabPageLinks1.Controls.Add(Me.ListBoxMitarbeiter)
        Me.PanelTabPageLinks1.Controls.Add(Me.RadioButtonMitarbeiter)
        Me.PanelTabPageLinks1.Controls.Add(Me.RadioButtonTeam)
        Me.PanelTabPageLinks1.Controls.Add(Me.ButtonGenehmigen)
        Me.PanelTabPageLinks1.Controls.Add(Me.CheckBoxPlanen)
        Me.PanelTabPageLinks1.Controls.Add(Me.GroupboxEinstellungen)
        Me.PanelTabPageLinks1.Controls.Add(Me.ComboBoxEintrag)
        Me.PanelTabPageLinks1.Controls.Add(Me.Label2)
        Me.PanelTabPageLinks1.Controls.Add(Me.ComboBoxTeamwahl)
        Me.PanelTabPageLinks1.Controls.Add(Me.LabelHilfe1)
        Me.PanelTabPageLinks1.Location = New System.Drawing.Point(0, 15)
        Me.PanelTabPageLinks1.Name = "PanelTabPageLinks1"
        Me.PanelTabPageLinks1.Size = New System.Drawing.Size(352, 245)
        Me.PanelTabPageLinks1.TabIndex = 3
        Me.PanelTabPageLinks1.Visible = False
        '
        'PictureBoxHilfeDienstplan
        '
        Me.PictureBoxHilfeDienstplan.Image = CType(resources.GetObject("PictureBoxHilfeDienstplan.Image"), System.Drawing.Image)
        Me.PictureBoxHilfeDienstplan.Location = New System.Drawing.Point(138, 958)
        Me.PictureBoxHilfeDienstplan.Name = "PictureBoxHilfeDienstplan"
        Me.PictureBoxHilfeDienstplan.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxHilfeDienstplan.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxHilfeDienstplan.TabIndex = 23
        Me.PictureBoxHilfeDienstplan.TabStop = False
        '
        'ListBoxMitarbeiter
        '
        Me.ListBoxMitarbeiter.FormattingEnabled = True
        Me.ListBoxMitarbeiter.ItemHeight = 25
        Me.ListBoxMitarbeiter.Location = New System.Drawing.Point(22, 137)
        Me.ListBoxMitarbeiter.Name = "ListBoxMitarbeiter"
        Me.ListBoxMitarbeiter.Size = New System.Drawing.Size(282, 154)
        Me.ListBoxMitarbeiter.Sorted = True
        Me.ListBoxMitarbeiter.TabIndex = 18
        '
        'RadioButtonMitarbeiter
        '
        Me.RadioButtonMitarbeiter.AutoSize = True
        Me.RadioButtonMitarbeiter.Location = New System.Drawing.Point(22, 94)
        Me.RadioButtonMitarbeiter.Name = "RadioButtonMitarbeiter"
        Me.RadioButtonMitarbeiter.Size = New System.Drawing.Size(145, 29)
        Me.RadioButtonMitarbeiter.TabIndex = 17
        Me.RadioButtonMitarbeiter.TabStop = True
        Me.RadioButtonMitarbeiter.Text = "Mitarbeiter"
        Me.RadioButtonMitarbeiter.UseVisualStyleBackColor = True
        '
        'RadioButtonTeam
        '
        Me.RadioButtonTeam.AutoSize = True
        Me.RadioButtonTeam.Location = New System.Drawing.Point(22, 6)
        Me.RadioButtonTeam.Name = "RadioButtonTeam"
        Me.RadioButtonTeam.Size = New System.Drawing.Size(97, 29)
        Me.RadioButtonTeam.TabIndex = 15
        Me.RadioButtonTeam.TabStop = True
        Me.RadioButtonTeam.Text = "Team"
        Me.RadioButtonTeam.UseVisualStyleBackColor = True
        '
        'ButtonGenehmigen
        '
        Me.ButtonGenehmigen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonGenehmigen.Location = New System.Drawing.Point(16, 462)
        Me.ButtonGenehmigen.Name = "ButtonGenehmigen"
        Me.ButtonGenehmigen.Size = New System.Drawing.Size(288, 44)
        Me.ButtonGenehmigen.TabIndex = 14
        Me.ButtonGenehmigen.Text = "Eintrag genehmigen"
        '
        'CheckBoxPlanen
        '
        Me.CheckBoxPlanen.Checked = Global.DravaVik.My.MySettings.Default.Planen
        Me.CheckBoxPlanen.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.DravaVik.My.MySettings.Default, "Planen", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxPlanen.Location = New System.Drawing.Point(16, 402)
        Me.CheckBoxPlanen.Name = "CheckBoxPlanen"
        Me.CheckBoxPlanen.Size = New System.Drawing.Size(288, 45)
        Me.CheckBoxPlanen.TabIndex = 13
        Me.CheckBoxPlanen.Text = "Einträge planen"
        '
        'GroupboxEinstellungen
        '
        Me.GroupboxEinstellungen.Controls.Add(Me.Label1)
        Me.GroupboxEinstellungen.Controls.Add(Me.TextFußzeile)
        Me.GroupboxEinstellungen.Controls.Add(Me.LinkLabelFarben)
        Me.GroupboxEinstellungen.Controls.Add(Me.LinkLabelFonts)
        Me.GroupboxEinstellungen.Controls.Add(Me.LinkLabelBezeichnungen)
        Me.GroupboxEinstellungen.Controls.Add(Me.CheckBoxLegende)
        Me.GroupboxEinstellungen.Controls.Add(Me.TextBoxTitel)
        Me.GroupboxEinstellungen.Controls.Add(Me.Label3)
        Me.GroupboxEinstellungen.Controls.Add(Me.CheckBoxAnwesenheit)
        Me.GroupboxEinstellungen.Location = New System.Drawing.Point(16, 535)
        Me.GroupboxEinstellungen.Name = "GroupboxEinstellungen"
        Me.GroupboxEinstellungen.Size = New System.Drawing.Size(288, 414)
        Me.GroupboxEinstellungen.TabIndex = 12
        Me.GroupboxEinstellungen.TabStop = False
        Me.GroupboxEinstellungen.Text = "Einstellungen"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 234)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(256, 30)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Fußzeile"
        '
        'TextFußzeile
        '
        Me.TextFußzeile.Location = New System.Drawing.Point(22, 266)
        Me.TextFußzeile.Name = "TextFußzeile"
        Me.TextFußzeile.Size = New System.Drawing.Size(234, 31)
        Me.TextFußzeile.TabIndex = 17
        '
        'LinkLabelFarben
        '
        Me.LinkLabelFarben.Location = New System.Drawing.Point(16, 378)
        Me.LinkLabelFarben.Name = "LinkLabelFarben"
        Me.LinkLabelFarben.Size = New System.Drawing.Size(256, 30)
        Me.LinkLabelFarben.TabIndex = 15
        Me.LinkLabelFarben.TabStop = True
        Me.LinkLabelFarben.Text = "Farben ändern"
        '
        'LinkLabelFonts
        '
        Me.LinkLabelFonts.Location = New System.Drawing.Point(16, 349)
        Me.LinkLabelFonts.Name = "LinkLabelFonts"
        Me.LinkLabelFonts.Size = New System.Drawing.Size(256, 29)
        Me.LinkLabelFonts.TabIndex = 14
        Me.LinkLabelFonts.TabStop = True
        Me.LinkLabelFonts.Text = "Schriften ändern"
        '
        'LinkLabelBezeichnungen
        '
        Me.LinkLabelBezeichnungen.Location = New System.Drawing.Point(16, 319)
        Me.LinkLabelBezeichnungen.Name = "LinkLabelBezeichnungen"
        Me.LinkLabelBezeichnungen.Size = New System.Drawing.Size(256, 30)
        Me.LinkLabelBezeichnungen.TabIndex = 13
        Me.LinkLabelBezeichnungen.TabStop = True
        Me.LinkLabelBezeichnungen.Text = "Bezeichnungen ändern"
        '
        'CheckBoxLegende
        '
        Me.CheckBoxLegende.AutoSize = True
        Me.CheckBoxLegende.Checked = Global.DravaVik.My.MySettings.Default.AnzeigeLegende
        Me.CheckBoxLegende.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxLegende.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.DravaVik.My.MySettings.Default, "AnzeigeLegende", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxLegende.Location = New System.Drawing.Point(16, 177)
        Me.CheckBoxLegende.Name = "CheckBoxLegende"
        Me.CheckBoxLegende.Size = New System.Drawing.Size(128, 29)
        Me.CheckBoxLegende.TabIndex = 12
        Me.CheckBoxLegende.Text = "Legende"
        '
        'TextBoxTitel
        '
        Me.TextBoxTitel.Location = New System.Drawing.Point(16, 74)
        Me.TextBoxTitel.Name = "TextBoxTitel"
        Me.TextBoxTitel.Size = New System.Drawing.Size(240, 31)
        Me.TextBoxTitel.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(256, 30)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Titel"
        '
        'CheckBoxAnwesenheit
        '
        Me.CheckBoxAnwesenheit.AutoSize = True
        Me.CheckBoxAnwesenheit.Checked = Global.DravaVik.My.MySettings.Default.AnzeigeAnwesenheit
        Me.CheckBoxAnwesenheit.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.DravaVik.My.MySettings.Default, "AnzeigeAnwesenheit", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxAnwesenheit.Location = New System.Drawing.Point(16, 133)
        Me.CheckBoxAnwesenheit.Name = "CheckBoxAnwesenheit"
        Me.CheckBoxAnwesenheit.Size = New System.Drawing.Size(167, 29)
        Me.CheckBoxAnwesenheit.TabIndex = 9
        Me.CheckBoxAnwesenheit.Text = "Anwesenheit"
        '
        'ComboBoxEintrag
        '
        Me.ComboBoxEintrag.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBoxEintrag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxEintrag.Location = New System.Drawing.Point(16, 343)
        Me.ComboBoxEintrag.Name = "ComboBoxEintrag"
        Me.ComboBoxEintrag.Size = New System.Drawing.Size(288, 33)
        Me.ComboBoxEintrag.TabIndex = 8
        Me.ComboBoxEintrag.TabStop = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 314)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(256, 29)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Tageseintrag"
        '
        'LabelHilfe1
        '
        Me.LabelHilfe1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHilfe1.Location = New System.Drawing.Point(16, 665)
        Me.LabelHilfe1.Name = "LabelHilfe1"
        Me.LabelHilfe1.Size = New System.Drawing.Size(288, 103)
        Me.LabelHilfe1.TabIndex = 2
        Me.LabelHilfe1.Text = "Selektieren Sie ein Datum (Mehrfachselektion durch Taste Strg) und wählen Sie mit" & _
    " der rechten Maustaste den Eintragungstyp. "
        '
        'PanelTabPageLinks4
        '
        Me.PanelTabPageLinks4.AutoScroll = True
        Me.PanelTabPageLinks4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelTabPageLinks4.Controls.Add(Me.PictureBoxHilfeStatistik)
        Me.PanelTabPageLinks4.Controls.Add(Me.ListBoxStatistikMitarbeiter)
        Me.PanelTabPageLinks4.Controls.Add(Me.RadioButtonStatistikMitarbeiter)
        Me.PanelTabPageLinks4.Controls.Add(Me.RadioButtonStatistikTeam)
        Me.PanelTabPageLinks4.Controls.Add(Me.ComboBoxStatistikTeam)
        Me.PanelTabPageLinks4.Location = New System.Drawing.Point(0, 768)
        Me.PanelTabPageLinks4.Name = "PanelTabPageLinks4"
        Me.PanelTabPageLinks4.Size = New System.Drawing.Size(320, 177)
        Me.PanelTabPageLinks4.TabIndex = 6
        Me.PanelTabPageLinks4.Visible = False
        '
        'PictureBoxHilfeStatistik
        '
        Me.PictureBoxHilfeStatistik.Image = CType(resources.GetObject("PictureBoxHilfeStatistik.Image"), System.Drawing.Image)
        Me.PictureBoxHilfeStatistik.Location = New System.Drawing.Point(122, 314)
        Me.PictureBoxHilfeStatistik.Name = "PictureBoxHilfeStatistik"
        Me.PictureBoxHilfeStatistik.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxHilfeStatistik.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxHilfeStatistik.TabIndex = 25
        Me.PictureBoxHilfeStatistik.TabStop = False
        '
        'ListBoxStatistikMitarbeiter
        '
        Me.ListBoxStatistikMitarbeiter.FormattingEnabled = True
        Me.ListBoxStatistikMitarbeiter.ItemHeight = 25
        Me.ListBoxStatistikMitarbeiter.Location = New System.Drawing.Point(22, 144)
        Me.ListBoxStatistikMitarbeiter.Name = "ListBoxStatistikMitarbeiter"
        Me.ListBoxStatistikMitarbeiter.Size = New System.Drawing.Size(282, 154)
        Me.ListBoxStatistikMitarbeiter.Sorted = True
        Me.ListBoxStatistikMitarbeiter.TabIndex = 22
        '
        'RadioButtonStatistikMitarbeiter
        '
        Me.RadioButtonStatistikMitarbeiter.AutoSize = True
        Me.RadioButtonStatistikMitarbeiter.Location = New System.Drawing.Point(22, 102)
        Me.RadioButtonStatistikMitarbeiter.Name = "RadioButtonStatistikMitarbeiter"
        Me.RadioButtonStatistikMitarbeiter.Size = New System.Drawing.Size(145, 29)
        Me.RadioButtonStatistikMitarbeiter.TabIndex = 21
        Me.RadioButtonStatistikMitarbeiter.TabStop = True
        Me.RadioButtonStatistikMitarbeiter.Text = "Mitarbeiter"
        Me.RadioButtonStatistikMitarbeiter.UseVisualStyleBackColor = True
        '
        'RadioButtonStatistikTeam
        '
        Me.RadioButtonStatistikTeam.AutoSize = True
        Me.RadioButtonStatistikTeam.Location = New System.Drawing.Point(22, 13)
        Me.RadioButtonStatistikTeam.Name = "RadioButtonStatistikTeam"
        Me.RadioButtonStatistikTeam.Size = New System.Drawing.Size(97, 29)
        Me.RadioButtonStatistikTeam.TabIndex = 20
        Me.RadioButtonStatistikTeam.TabStop = True
        Me.RadioButtonStatistikTeam.Text = "Team"
        Me.RadioButtonStatistikTeam.UseVisualStyleBackColor = True
        '
        'ComboBoxStatistikTeam
        '
        Me.ComboBoxStatistikTeam.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBoxStatistikTeam.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxStatistikTeam.Location = New System.Drawing.Point(22, 52)
        Me.ComboBoxStatistikTeam.Name = "ComboBoxStatistikTeam"
        Me.ComboBoxStatistikTeam.Size = New System.Drawing.Size(282, 33)
        Me.ComboBoxStatistikTeam.TabIndex = 19
        Me.ComboBoxStatistikTeam.TabStop = False
        '
        'PanelTabPageLinks3
        '
        Me.PanelTabPageLinks3.AutoScroll = True
        Me.PanelTabPageLinks3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelTabPageLinks3.Controls.Add(Me.PictureBoxHilfeUrlaubspunkte)
        Me.PanelTabPageLinks3.Controls.Add(Me.ComboBoxPunkte)
        Me.PanelTabPageLinks3.Controls.Add(Me.Label5)
        Me.PanelTabPageLinks3.Controls.Add(Me.Label8)
        Me.PanelTabPageLinks3.Location = New System.Drawing.Point(6, 487)
        Me.PanelTabPageLinks3.Name = "PanelTabPageLinks3"
        Me.PanelTabPageLinks3.Size = New System.Drawing.Size(346, 178)
        Me.PanelTabPageLinks3.TabIndex = 5
        Me.PanelTabPageLinks3.Visible = False
        '
        'PictureBoxHilfeUrlaubspunkte
        '
        Me.PictureBoxHilfeUrlaubspunkte.Image = CType(resources.GetObject("PictureBoxHilfeUrlaubspunkte.Image"), System.Drawing.Image)
        Me.PictureBoxHilfeUrlaubspunkte.Location = New System.Drawing.Point(136, 521)
        Me.PictureBoxHilfeUrlaubspunkte.Name = "PictureBoxHilfeUrlaubspunkte"
        Me.PictureBoxHilfeUrlaubspunkte.Size = New System.Drawing.Size(16, 16)
        Me.PictureBoxHilfeUrlaubspunkte.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxHilfeUrlaubspunkte.TabIndex = 24
        Me.PictureBoxHilfeUrlaubspunkte.TabStop = False
        '
        'ComboBoxPunkte
        '
        Me.ComboBoxPunkte.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBoxPunkte.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxPunkte.Items.AddRange(New Object() {"Punktewert", "-3", "-2", "-1", "0", "1", "2", "3"})
        Me.ComboBoxPunkte.Location = New System.Drawing.Point(16, 61)
        Me.ComboBoxPunkte.Name = "ComboBoxPunkte"
        Me.ComboBoxPunkte.Size = New System.Drawing.Size(288, 33)
        Me.ComboBoxPunkte.TabIndex = 10
        Me.ComboBoxPunkte.TabStop = False
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(16, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(256, 30)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Urlaubspunkte"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(16, 118)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(272, 452)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = resources.GetString("Label8.Text")
        '
        'PictureBoxTabPageLinks6
        '
        Me.PictureBoxTabPageLinks6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PictureBoxTabPageLinks6.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBoxTabPageLinks6.Enabled = False
        Me.PictureBoxTabPageLinks6.Location = New System.Drawing.Point(0, 222)
        Me.PictureBoxTabPageLinks6.Name = "PictureBoxTabPageLinks6"
        Me.PictureBoxTabPageLinks6.Size = New System.Drawing.Size(368, 44)
        Me.PictureBoxTabPageLinks6.TabIndex = 9
        Me.PictureBoxTabPageLinks6.TabStop = False
        '
        'PictureBoxTabPageLinks5
        '
        Me.PictureBoxTabPageLinks5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PictureBoxTabPageLinks5.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBoxTabPageLinks5.Enabled = False
        Me.PictureBoxTabPageLinks5.Location = New System.Drawing.Point(0, 177)
        Me.PictureBoxTabPageLinks5.Name = "PictureBoxTabPageLinks5"
        Me.PictureBoxTabPageLinks5.Size = New System.Drawing.Size(368, 45)
        Me.PictureBoxTabPageLinks5.TabIndex = 7
        Me.PictureBoxTabPageLinks5.TabStop = False
        '
        'PictureBoxTabPageLinks4
        '
        Me.PictureBoxTabPageLinks4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PictureBoxTabPageLinks4.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBoxTabPageLinks4.Enabled = False
        Me.PictureBoxTabPageLinks4.Location = New System.Drawing.Point(0, 133)
        Me.PictureBoxTabPageLinks4.Name = "PictureBoxTabPageLinks4"
        Me.PictureBoxTabPageLinks4.Size = New System.Drawing.Size(368, 44)
        Me.PictureBoxTabPageLinks4.TabIndex = 6
        Me.PictureBoxTabPageLinks4.TabStop = False
        '
        'PictureBoxTabPageLinks3
        '
        Me.PictureBoxTabPageLinks3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PictureBoxTabPageLinks3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBoxTabPageLinks3.Enabled = False
        Me.PictureBoxTabPageLinks3.Location = New System.Drawing.Point(0, 89)
        Me.PictureBoxTabPageLinks3.Name = "PictureBoxTabPageLinks3"
        Me.PictureBoxTabPageLinks3.Size = New System.Drawing.Size(368, 44)
        Me.PictureBoxTabPageLinks3.TabIndex = 2
        Me.PictureBoxTabPageLinks3.TabStop = False
        '
        'PictureBoxTabPageLinks2
        '
        Me.PictureBoxTabPageLinks2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PictureBoxTabPageLinks2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBoxTabPageLinks2.Enabled = False
        Me.PictureBoxTabPageLinks2.Location = New System.Drawing.Point(0, 44)
        Me.PictureBoxTabPageLinks2.Name = "PictureBoxTabPageLinks2"
        Me.PictureBoxTabPageLinks2.Size = New System.Drawing.Size(368, 45)
        Me.PictureBoxTabPageLinks2.TabIndex = 1
        Me.PictureBoxTabPageLinks2.TabStop = False
        '
        'PictureBoxTabPageLinks1
        '
        Me.PictureBoxTabPageLinks1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PictureBoxTabPageLinks1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBoxTabPageLinks1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxTabPageLinks1.Name = "PictureBoxTabPageLinks1"
        Me.PictureBoxTabPageLinks1.Size = New System.Drawing.Size(368, 44)
        Me.PictureBoxTabPageLinks1.TabIndex = 0
        Me.PictureBoxTabPageLinks1.TabStop = False
        Me.PictureBoxTabPageLinks1.Visible = False
        '
        'PanelArbeitsbereich
        '
        Me.PanelArbeitsbereich.BackColor = System.Drawing.SystemColors.Window
        Me.PanelArbeitsbereich.Controls.Add(Me.Panel1)
        Me.PanelArbeitsbereich.Controls.Add(Me.TabControl1)
        Me.PanelArbeitsbereich.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelArbeitsbereich.Location = New System.Drawing.Point(368, 82)
        Me.PanelArbeitsbereich.Name = "PanelArbeitsbereich"
        Me.PanelArbeitsbereich.Size = New System.Drawing.Size(1206, 840)
        Me.PanelArbeitsbereich.TabIndex = 5
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Controls.Add(Me.TabPage10)
        Me.TabControl1.Controls.Add(Me.TabPage11)
        Me.TabControl1.Controls.Add(Me.TabPage12)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.HotTrack = True
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1206, 44)
        Me.TabControl1.TabIndex = 4
        Me.TabControl1.Visible = False
        '
        'TabPage1
        '
        Me.TabPage1.Location = New System.Drawing.Point(8, 39)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(1190, 0)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Januar"
        '
        'TabPage2
        '
        Me.TabPage2.Location = New System.Drawing.Point(8, 39)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(1190, 0)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Februar"
        Me.TabPage2.Visible = False
        '
        'TabPage3
        '
        Me.TabPage3.Location = New System.Drawing.Point(8, 39)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1190, 0)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "März"
        Me.TabPage3.Visible = False
        '
        'TabPage4
        '
        Me.TabPage4.Location = New System.Drawing.Point(8, 39)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1190, 0)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "April"
        Me.TabPage4.Visible = False
        '
        'TabPage5
        '
        Me.TabPage5.Location = New System.Drawing.Point(8, 39)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(1190, 0)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Mai"
        Me.TabPage5.Visible = False
        '
        'TabPage6
        '
        Me.TabPage6.Location = New System.Drawing.Point(8, 39)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(1190, 0)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Juni"
        Me.TabPage6.Visible = False
        '
        'TabPage7
        '
        Me.TabPage7.Location = New System.Drawing.Point(8, 39)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(1190, 0)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Juli"
        Me.TabPage7.Visible = False
        '
        'TabPage8
        '
        Me.TabPage8.Location = New System.Drawing.Point(8, 39)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(1190, 0)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "August"
        Me.TabPage8.Visible = False
        '
        'TabPage9
        '
        Me.TabPage9.Location = New System.Drawing.Point(8, 39)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(1190, 0)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "September"
        Me.TabPage9.Visible = False
        '
        'TabPage10
        '
        Me.TabPage10.Location = New System.Drawing.Point(8, 39)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(1190, 0)
        Me.TabPage10.TabIndex = 9
        Me.TabPage10.Text = "Oktober"
        Me.TabPage10.Visible = False
        '
        'TabPage11
        '
        Me.TabPage11.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage11.Location = New System.Drawing.Point(8, 39)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Size = New System.Drawing.Size(1190, 0)
        Me.TabPage11.TabIndex = 10
        Me.TabPage11.Text = "November"
        Me.TabPage11.Visible = False
        '
        'TabPage12
        '
        Me.TabPage12.Location = New System.Drawing.Point(8, 39)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Size = New System.Drawing.Size(1190, 0)
        Me.TabPage12.TabIndex = 11
        Me.TabPage12.Text = "Dezember"
        Me.TabPage12.Visible = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.GripMargin = New System.Windows.Forms.Padding(2, 2, 0, 2)
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemDatei, Me.ToolStripMenuItemBearbeiten, Me.ToolStripMenuItemAnsicht, Me.ToolStripMenuItemHilfe})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1574, 40)
        Me.MenuStrip1.TabIndex = 6
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolStripMenuItemDatei
        '
        Me.ToolStripMenuItemDatei.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemNeu, Me.ToolStripMenuItemÖffnen, Me.LesenToolStripMenuItem, Me.ToolStripMenuItemSpeichern, Me.ToolStripMenuItemSpeichernUnter, Me.SpeichernUndFreigebenToolStripMenuItem, Me.ToolStripSeparator6, Me.ExportAlsBilddateiToolStripMenuItem, Me.ExportAlsExcelCSVToolStripMenuItem, Me.MailSendenToolStripMenuItem, Me.ToolStripSeparator1, Me.ToolStripMenuItemDrucken, Me.ToolStripMenuItemOptionen, Me.VorjahresdatenÜbernehmenToolStripMenuItem, Me.ToolStripSeparator2, Me.Datei1ToolStripMenuItem, Me.Datei2ToolStripMenuItem, Me.Datei3ToolStripMenuItem, Me.Datei4ToolStripMenuItem, Me.Datei5ToolStripMenuItem, Me.ToolStripSeparator7, Me.EndeToolStripMenuItem})
        Me.ToolStripMenuItemDatei.Name = "ToolStripMenuItemDatei"
        Me.ToolStripMenuItemDatei.Size = New System.Drawing.Size(91, 36)
        Me.ToolStripMenuItemDatei.Text = "&Datei"
        '
        'ToolStripMenuItemNeu
        '
        Me.ToolStripMenuItemNeu.Image = CType(resources.GetObject("ToolStripMenuItemNeu.Image"), System.Drawing.Image)
        Me.ToolStripMenuItemNeu.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.ToolStripMenuItemNeu.Name = "ToolStripMenuItemNeu"
        Me.ToolStripMenuItemNeu.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.ToolStripMenuItemNeu.Size = New System.Drawing.Size(453, 44)
        Me.ToolStripMenuItemNeu.Text = "Neues Jahr"
        '
        'ToolStripMenuItemÖffnen
        '
        Me.ToolStripMenuItemÖffnen.Image = CType(resources.GetObject("ToolStripMenuItemÖffnen.Image"), System.Drawing.Image)
        Me.ToolStripMenuItemÖffnen.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.ToolStripMenuItemÖffnen.Name = "ToolStripMenuItemÖffnen"
        Me.ToolStripMenuItemÖffnen.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.ToolStripMenuItemÖffnen.Size = New System.Drawing.Size(453, 44)
        Me.ToolStripMenuItemÖffnen.Text = "Öffnen"
        '
        'LesenToolStripMenuItem
        '
        Me.LesenToolStripMenuItem.Image = CType(resources.GetObject("LesenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LesenToolStripMenuItem.Name = "LesenToolStripMenuItem"
        Me.LesenToolStripMenuItem.Size = New System.Drawing.Size(453, 44)
        Me.LesenToolStripMenuItem.Text = "Lesen"
        '
        'ToolStripMenuItemSpeichern
        '
        Me.ToolStripMenuItemSpeichern.Enabled = False
        Me.ToolStripMenuItemSpeichern.Image = CType(resources.GetObject("ToolStripMenuItemSpeichern.Image"), System.Drawing.Image)
        Me.ToolStripMenuItemSpeichern.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.ToolStripMenuItemSpeichern.Name = "ToolStripMenuItemSpeichern"
        Me.ToolStripMenuItemSpeichern.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.ToolStripMenuItemSpeichern.Size = New System.Drawing.Size(453, 44)
        Me.ToolStripMenuItemSpeichern.Text = "Speichern"
        '
        'ToolStripMenuItemSpeichernUnter
        '
        Me.ToolStripMenuItemSpeichernUnter.Enabled = False
        Me.ToolStripMenuItemSpeichernUnter.Name = "ToolStripMenuItemSpeichernUnter"
        Me.ToolStripMenuItemSpeichernUnter.Size = New System.Drawing.Size(453, 44)
        Me.ToolStripMenuItemSpeichernUnter.Text = "Speichern unter ..."
        '
        'SpeichernUndFreigebenToolStripMenuItem
        '
        Me.SpeichernUndFreigebenToolStripMenuItem.Name = "SpeichernUndFreigebenToolStripMenuItem"
        Me.SpeichernUndFreigebenToolStripMenuItem.Size = New System.Drawing.Size(453, 44)
        Me.SpeichernUndFreigebenToolStripMenuItem.Text = "Speichern und Freigeben"
        Me.SpeichernUndFreigebenToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(450, 6)
        '
        'ExportAlsBilddateiToolStripMenuItem
        '
        Me.ExportAlsBilddateiToolStripMenuItem.Enabled = False
        Me.ExportAlsBilddateiToolStripMenuItem.Name = "ExportAlsBilddateiToolStripMenuItem"
        Me.ExportAlsBilddateiToolStripMenuItem.Size = New System.Drawing.Size(453, 44)
        Me.ExportAlsBilddateiToolStripMenuItem.Text = "Export als Bilddatei"
        '
        'ExportAlsExcelCSVToolStripMenuItem
        '
        Me.ExportAlsExcelCSVToolStripMenuItem.Enabled = False
        Me.ExportAlsExcelCSVToolStripMenuItem.Name = "ExportAlsExcelCSVToolStripMenuItem"
        Me.ExportAlsExcelCSVToolStripMenuItem.Size = New System.Drawing.Size(453, 44)
        Me.ExportAlsExcelCSVToolStripMenuItem.Text = "Export als Excel *.csv"
        '
        'MailSendenToolStripMenuItem
        '
        Me.MailSendenToolStripMenuItem.Enabled = False
        Me.MailSendenToolStripMenuItem.Name = "MailSendenToolStripMenuItem"
        Me.MailSendenToolStripMenuItem.Size = New System.Drawing.Size(453, 44)
        Me.MailSendenToolStripMenuItem.Text = "Als Mail versenden"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(450, 6)
        '
        'ToolStripMenuItemDrucken
        '
        Me.ToolStripMenuItemDrucken.Enabled = False
        Me.ToolStripMenuItemDrucken.Image = CType(resources.GetObject("ToolStripMenuItemDrucken.Image"), System.Drawing.Image)
        Me.ToolStripMenuItemDrucken.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.ToolStripMenuItemDrucken.Name = "ToolStripMenuItemDrucken"
        Me.ToolStripMenuItemDrucken.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.ToolStripMenuItemDrucken.Size = New System.Drawing.Size(453, 44)
        Me.ToolStripMenuItemDrucken.Text = "Drucken"
        '
        'ToolStripMenuItemOptionen
        '
        Me.ToolStripMenuItemOptionen.Enabled = False
        Me.ToolStripMenuItemOptionen.Image = CType(resources.GetObject("ToolStripMenuItemOptionen.Image"), System.Drawing.Image)
        Me.ToolStripMenuItemOptionen.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.ToolStripMenuItemOptionen.Name = "ToolStripMenuItemOptionen"
        Me.ToolStripMenuItemOptionen.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.ToolStripMenuItemOptionen.Size = New System.Drawing.Size(453, 44)
        Me.ToolStripMenuItemOptionen.Text = "Optionen"
        '
        'VorjahresdatenÜbernehmenToolStripMenuItem
        '
        Me.VorjahresdatenÜbernehmenToolStripMenuItem.Enabled = False
        Me.VorjahresdatenÜbernehmenToolStripMenuItem.Name = "VorjahresdatenÜbernehmenToolStripMenuItem"
        Me.VorjahresdatenÜbernehmenToolStripMenuItem.Size = New System.Drawing.Size(453, 44)
        Me.VorjahresdatenÜbernehmenToolStripMenuItem.Text = "Vorjahresdaten übernehmen"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(450, 6)
        '
        'Datei1ToolStripMenuItem
        '
        Me.Datei1ToolStripMenuItem.Name = "Datei1ToolStripMenuItem"
        Me.Datei1ToolStripMenuItem.Size = New System.Drawing.Size(453, 44)
        Me.Datei1ToolStripMenuItem.Text = "Datei 1"
        Me.Datei1ToolStripMenuItem.Visible = False
        '
        'Datei2ToolStripMenuItem
        '
        Me.Datei2ToolStripMenuItem.Name = "Datei2ToolStripMenuItem"
        Me.Datei2ToolStripMenuItem.Size = New System.Drawing.Size(453, 44)
        Me.Datei2ToolStripMenuItem.Text = "Datei 2"
        Me.Datei2ToolStripMenuItem.Visible = False
        '
        'Datei3ToolStripMenuItem
        '
        Me.Datei3ToolStripMenuItem.Name = "Datei3ToolStripMenuItem"
        Me.Datei3ToolStripMenuItem.Size = New System.Drawing.Size(453, 44)
        Me.Datei3ToolStripMenuItem.Text = "Datei 3"
        Me.Datei3ToolStripMenuItem.Visible = False
        '
        'Datei4ToolStripMenuItem
        '
        Me.Datei4ToolStripMenuItem.Name = "Datei4ToolStripMenuItem"
        Me.Datei4ToolStripMenuItem.Size = New System.Drawing.Size(453, 44)
        Me.Datei4ToolStripMenuItem.Text = "Datei 4"
        Me.Datei4ToolStripMenuItem.Visible = False
        '
        'Datei5ToolStripMenuItem
        '
        Me.Datei5ToolStripMenuItem.Name = "Datei5ToolStripMenuItem"
        Me.Datei5ToolStripMenuItem.Size = New System.Drawing.Size(453, 44)
        Me.Datei5ToolStripMenuItem.Text = "Datei 5"
        Me.Datei5ToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(450, 6)
        '
        'EndeToolStripMenuItem
        '
        Me.EndeToolStripMenuItem.Image = CType(resources.GetObject("EndeToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EndeToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.EndeToolStripMenuItem.Name = "EndeToolStripMenuItem"
        Me.EndeToolStripMenuItem.Size = New System.Drawing.Size(453, 44)
        Me.EndeToolStripMenuItem.Text = "Beenden"
        '
        'ToolStripMenuItemBearbeiten
        '
        Me.ToolStripMenuItemBearbeiten.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemMitarbeiter, Me.ToolStripMenuItemSicherheit, Me.ToolStripMenuItemFeiertage, Me.ToolStripMenuItemMonatLöschen})
        Me.ToolStripMenuItemBearbeiten.Enabled = False
        Me.ToolStripMenuItemBearbeiten.Name = "ToolStripMenuItemBearbeiten"
        Me.ToolStripMenuItemBearbeiten.Size = New System.Drawing.Size(150, 36)
        Me.ToolStripMenuItemBearbeiten.Text = "&Bearbeiten"
        '
        'ToolStripMenuItemMitarbeiter
        '
        Me.ToolStripMenuItemMitarbeiter.Image = CType(resources.GetObject("ToolStripMenuItemMitarbeiter.Image"), System.Drawing.Image)
        Me.ToolStripMenuItemMitarbeiter.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.ToolStripMenuItemMitarbeiter.Name = "ToolStripMenuItemMitarbeiter"
        Me.ToolStripMenuItemMitarbeiter.Size = New System.Drawing.Size(453, 44)
        Me.ToolStripMenuItemMitarbeiter.Text = "Mitarbeiter"
        '
        'ToolStripMenuItemSicherheit
        '
        Me.ToolStripMenuItemSicherheit.Image = CType(resources.GetObject("ToolStripMenuItemSicherheit.Image"), System.Drawing.Image)
        Me.ToolStripMenuItemSicherheit.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.ToolStripMenuItemSicherheit.Name = "ToolStripMenuItemSicherheit"
        Me.ToolStripMenuItemSicherheit.Size = New System.Drawing.Size(453, 44)
        Me.ToolStripMenuItemSicherheit.Text = "Sicherheitseinstellungen"
        '
        'ToolStripMenuItemFeiertage
        '
        Me.ToolStripMenuItemFeiertage.Image = CType(resources.GetObject("ToolStripMenuItemFeiertage.Image"), System.Drawing.Image)
        Me.ToolStripMenuItemFeiertage.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.ToolStripMenuItemFeiertage.Name = "ToolStripMenuItemFeiertage"
        Me.ToolStripMenuItemFeiertage.Size = New System.Drawing.Size(453, 44)
        Me.ToolStripMenuItemFeiertage.Text = "Feiertage"
        '
        'ToolStripMenuItemMonatLöschen
        '
        Me.ToolStripMenuItemMonatLöschen.Image = CType(resources.GetObject("ToolStripMenuItemMonatLöschen.Image"), System.Drawing.Image)
        Me.ToolStripMenuItemMonatLöschen.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.ToolStripMenuItemMonatLöschen.Name = "ToolStripMenuItemMonatLöschen"
        Me.ToolStripMenuItemMonatLöschen.Size = New System.Drawing.Size(453, 44)
        Me.ToolStripMenuItemMonatLöschen.Text = "Alle Monatseinträge löschen"
        '
        'ToolStripMenuItemAnsicht
        '
        Me.ToolStripMenuItemAnsicht.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemAnsicht50, Me.ToolStripMenuItemAnsicht75, Me.ToolStripMenuItemAnsicht100, Me.ToolStripMenuItemAnsicht150, Me.ToolStripMenuItemAnsicht200, Me.ToolStripMenuItemAnsichtSeitenbreite})
        Me.ToolStripMenuItemAnsicht.Name = "ToolStripMenuItemAnsicht"
        Me.ToolStripMenuItemAnsicht.Size = New System.Drawing.Size(113, 36)
        Me.ToolStripMenuItemAnsicht.Text = "&Ansicht"
        '
        'ToolStripMenuItemAnsicht50
        '
        Me.ToolStripMenuItemAnsicht50.Name = "ToolStripMenuItemAnsicht50"
        Me.ToolStripMenuItemAnsicht50.Size = New System.Drawing.Size(278, 44)
        Me.ToolStripMenuItemAnsicht50.Text = "50 %"
        '
        'ToolStripMenuItemAnsicht75
        '
        Me.ToolStripMenuItemAnsicht75.Name = "ToolStripMenuItemAnsicht75"
        Me.ToolStripMenuItemAnsicht75.Size = New System.Drawing.Size(278, 44)
        Me.ToolStripMenuItemAnsicht75.Text = "75 %"
        '
        'ToolStripMenuItemAnsicht100
        '
        Me.ToolStripMenuItemAnsicht100.Name = "ToolStripMenuItemAnsicht100"
        Me.ToolStripMenuItemAnsicht100.Size = New System.Drawing.Size(278, 44)
        Me.ToolStripMenuItemAnsicht100.Text = "100 %"
        '
        'ToolStripMenuItemAnsicht150
        '
        Me.ToolStripMenuItemAnsicht150.Name = "ToolStripMenuItemAnsicht150"
        Me.ToolStripMenuItemAnsicht150.Size = New System.Drawing.Size(278, 44)
        Me.ToolStripMenuItemAnsicht150.Text = "150 %"
        '
        'ToolStripMenuItemAnsicht200
        '
        Me.ToolStripMenuItemAnsicht200.Name = "ToolStripMenuItemAnsicht200"
        Me.ToolStripMenuItemAnsicht200.Size = New System.Drawing.Size(278, 44)
        Me.ToolStripMenuItemAnsicht200.Text = "200 %"
        '
        'ToolStripMenuItemAnsichtSeitenbreite
        '
        Me.ToolStripMenuItemAnsichtSeitenbreite.Name = "ToolStripMenuItemAnsichtSeitenbreite"
        Me.ToolStripMenuItemAnsichtSeitenbreite.Size = New System.Drawing.Size(278, 44)
        Me.ToolStripMenuItemAnsichtSeitenbreite.Text = "Seitenbreite"
        '
        'ToolStripMenuItemHilfe
        '
        Me.ToolStripMenuItemHilfe.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemHilfeAnzeigen, Me.ToolStripMenuItemLernvideo, Me.ToolStripSeparator3, Me.ToolStripMenuItemHomepage, Me.ToolStripMenuItemSupport, Me.ToolStripMenuItemUpdates, Me.ToolStripMenuItemBestellen, Me.ToolStripMenuItemFreischalten, Me.ToolStripSeparator4, Me.ToolStripMenuItemInfo})
        Me.ToolStripMenuItemHilfe.Name = "ToolStripMenuItemHilfe"
        Me.ToolStripMenuItemHilfe.Size = New System.Drawing.Size(85, 36)
        Me.ToolStripMenuItemHilfe.Text = "&Hilfe"
        '
        'ToolStripMenuItemHilfeAnzeigen
        '
        Me.ToolStripMenuItemHilfeAnzeigen.Image = CType(resources.GetObject("ToolStripMenuItemHilfeAnzeigen.Image"), System.Drawing.Image)
        Me.ToolStripMenuItemHilfeAnzeigen.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.ToolStripMenuItemHilfeAnzeigen.Name = "ToolStripMenuItemHilfeAnzeigen"
        Me.ToolStripMenuItemHilfeAnzeigen.Size = New System.Drawing.Size(369, 44)
        Me.ToolStripMenuItemHilfeAnzeigen.Text = "Hilfe anzeigen"
        '
        'ToolStripMenuItemLernvideo
        '
        Me.ToolStripMenuItemLernvideo.Image = CType(resources.GetObject("ToolStripMenuItemLernvideo.Image"), System.Drawing.Image)
        Me.ToolStripMenuItemLernvideo.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.ToolStripMenuItemLernvideo.Name = "ToolStripMenuItemLernvideo"
        Me.ToolStripMenuItemLernvideo.Size = New System.Drawing.Size(369, 44)
        Me.ToolStripMenuItemLernvideo.Text = "Lernvideo"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(366, 6)
        '
        'ToolStripMenuItemHomepage
        '
        Me.ToolStripMenuItemHomepage.Image = CType(resources.GetObject("ToolStripMenuItemHomepage.Image"), System.Drawing.Image)
        Me.ToolStripMenuItemHomepage.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.ToolStripMenuItemHomepage.Name = "ToolStripMenuItemHomepage"
        Me.ToolStripMenuItemHomepage.Size = New System.Drawing.Size(369, 44)
        Me.ToolStripMenuItemHomepage.Text = "WelsaTec"
        '
        'ToolStripMenuItemSupport
        '
        Me.ToolStripMenuItemSupport.Image = CType(resources.GetObject("ToolStripMenuItemSupport.Image"), System.Drawing.Image)
        Me.ToolStripMenuItemSupport.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.ToolStripMenuItemSupport.Name = "ToolStripMenuItemSupport"
        Me.ToolStripMenuItemSupport.Size = New System.Drawing.Size(369, 44)
        Me.ToolStripMenuItemSupport.Text = "Support"
        '
        'ToolStripMenuItemUpdates
        '
        Me.ToolStripMenuItemUpdates.Image = CType(resources.GetObject("ToolStripMenuItemUpdates.Image"), System.Drawing.Image)
        Me.ToolStripMenuItemUpdates.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.ToolStripMenuItemUpdates.Name = "ToolStripMenuItemUpdates"
        Me.ToolStripMenuItemUpdates.Size = New System.Drawing.Size(369, 44)
        Me.ToolStripMenuItemUpdates.Text = "Updates suchen"
        '
        'ToolStripMenuItemBestellen
        '
        Me.ToolStripMenuItemBestellen.Image = CType(resources.GetObject("ToolStripMenuItemBestellen.Image"), System.Drawing.Image)
        Me.ToolStripMenuItemBestellen.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.ToolStripMenuItemBestellen.Name = "ToolStripMenuItemBestellen"
        Me.ToolStripMenuItemBestellen.Size = New System.Drawing.Size(369, 44)
        Me.ToolStripMenuItemBestellen.Text = "Vollversion bestellen"
        '
        'ToolStripMenuItemFreischalten
        '
        Me.ToolStripMenuItemFreischalten.Image = CType(resources.GetObject("ToolStripMenuItemFreischalten.Image"), System.Drawing.Image)
        Me.ToolStripMenuItemFreischalten.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.ToolStripMenuItemFreischalten.Name = "ToolStripMenuItemFreischalten"
        Me.ToolStripMenuItemFreischalten.Size = New System.Drawing.Size(369, 44)
        Me.ToolStripMenuItemFreischalten.Text = "Freischalten"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(366, 6)
        '
        'ToolStripMenuItemInfo
        '
        Me.ToolStripMenuItemInfo.Image = CType(resources.GetObject("ToolStripMenuItemInfo.Image"), System.Drawing.Image)
        Me.ToolStripMenuItemInfo.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.ToolStripMenuItemInfo.Name = "ToolStripMenuItemInfo"
        Me.ToolStripMenuItemInfo.Size = New System.Drawing.Size(369, 44)
        Me.ToolStripMenuItemInfo.Text = "Info"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonNeu, Me.ToolStripButtonÖffnen, Me.ToolStripButtonSpeichern, Me.ToolStripButtonDrucken, Me.ToolStripButtonSchnelldruck, Me.ToolStripButtonHilfe, Me.ToolStripSeparator5, Me.ToolStripButtonMitarbeiter, Me.ToolStripButtonOptionen, Me.ToolStripButtonNotizen, Me.ToolStripButtonSicherheit, Me.ToolStripButtonBestellen, Me.ToolStripButtonLernvideo, Me.ToolStripButtonUpdate})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 40)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1574, 42)
        Me.ToolStrip1.TabIndex = 7
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButtonNeu
        '
        Me.ToolStripButtonNeu.Image = CType(resources.GetObject("ToolStripButtonNeu.Image"), System.Drawing.Image)
        Me.ToolStripButtonNeu.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonNeu.Name = "ToolStripButtonNeu"
        Me.ToolStripButtonNeu.Size = New System.Drawing.Size(88, 36)
        Me.ToolStripButtonNeu.Text = "Neu"
        Me.ToolStripButtonNeu.ToolTipText = "Neuen Dienstplan anlegen"
        '
        'ToolStripButtonÖffnen
        '
        Me.ToolStripButtonÖffnen.Image = CType(resources.GetObject("ToolStripButtonÖffnen.Image"), System.Drawing.Image)
        Me.ToolStripButtonÖffnen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonÖffnen.Name = "ToolStripButtonÖffnen"
        Me.ToolStripButtonÖffnen.Size = New System.Drawing.Size(118, 36)
        Me.ToolStripButtonÖffnen.Text = "Öffnen"
        '
        'ToolStripButtonSpeichern
        '
        Me.ToolStripButtonSpeichern.Enabled = False
        Me.ToolStripButtonSpeichern.Image = CType(resources.GetObject("ToolStripButtonSpeichern.Image"), System.Drawing.Image)
        Me.ToolStripButtonSpeichern.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonSpeichern.Name = "ToolStripButtonSpeichern"
        Me.ToolStripButtonSpeichern.Size = New System.Drawing.Size(149, 36)
        Me.ToolStripButtonSpeichern.Text = "Speichern"
        '
        'ToolStripButtonDrucken
        '
        Me.ToolStripButtonDrucken.Enabled = False
        Me.ToolStripButtonDrucken.Image = CType(resources.GetObject("ToolStripButtonDrucken.Image"), System.Drawing.Image)
        Me.ToolStripButtonDrucken.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonDrucken.Name = "ToolStripButtonDrucken"
        Me.ToolStripButtonDrucken.Size = New System.Drawing.Size(132, 36)
        Me.ToolStripButtonDrucken.Text = "Drucken"
        '
        'ToolStripButtonSchnelldruck
        '
        Me.ToolStripButtonSchnelldruck.Enabled = False
        Me.ToolStripButtonSchnelldruck.Image = CType(resources.GetObject("ToolStripButtonSchnelldruck.Image"), System.Drawing.Image)
        Me.ToolStripButtonSchnelldruck.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonSchnelldruck.Name = "ToolStripButtonSchnelldruck"
        Me.ToolStripButtonSchnelldruck.Size = New System.Drawing.Size(179, 36)
        Me.ToolStripButtonSchnelldruck.Text = "Schnelldruck"
        '
        'ToolStripButtonHilfe
        '
        Me.ToolStripButtonHilfe.Image = CType(resources.GetObject("ToolStripButtonHilfe.Image"), System.Drawing.Image)
        Me.ToolStripButtonHilfe.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonHilfe.Name = "ToolStripButtonHilfe"
        Me.ToolStripButtonHilfe.Size = New System.Drawing.Size(93, 36)
        Me.ToolStripButtonHilfe.Text = "Hilfe"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 42)
        '
        'ToolStripButtonMitarbeiter
        '
        Me.ToolStripButtonMitarbeiter.Enabled = False
        Me.ToolStripButtonMitarbeiter.Image = CType(resources.GetObject("ToolStripButtonMitarbeiter.Image"), System.Drawing.Image)
        Me.ToolStripButtonMitarbeiter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonMitarbeiter.Name = "ToolStripButtonMitarbeiter"
        Me.ToolStripButtonMitarbeiter.Size = New System.Drawing.Size(161, 36)
        Me.ToolStripButtonMitarbeiter.Text = "Mitarbeiter"
        '
        'ToolStripButtonOptionen
        '
        Me.ToolStripButtonOptionen.Enabled = False
        Me.ToolStripButtonOptionen.Image = CType(resources.GetObject("ToolStripButtonOptionen.Image"), System.Drawing.Image)
        Me.ToolStripButtonOptionen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonOptionen.Name = "ToolStripButtonOptionen"
        Me.ToolStripButtonOptionen.Size = New System.Drawing.Size(144, 36)
        Me.ToolStripButtonOptionen.Text = "Optionen"
        '
        'ToolStripButtonNotizen
        '
        Me.ToolStripButtonNotizen.Enabled = False
        Me.ToolStripButtonNotizen.Image = CType(resources.GetObject("ToolStripButtonNotizen.Image"), System.Drawing.Image)
        Me.ToolStripButtonNotizen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonNotizen.Name = "ToolStripButtonNotizen"
        Me.ToolStripButtonNotizen.Size = New System.Drawing.Size(127, 36)
        Me.ToolStripButtonNotizen.Text = "Notizen"
        '
        'ToolStripButtonSicherheit
        '
        Me.ToolStripButtonSicherheit.Enabled = False
        Me.ToolStripButtonSicherheit.Image = CType(resources.GetObject("ToolStripButtonSicherheit.Image"), System.Drawing.Image)
        Me.ToolStripButtonSicherheit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonSicherheit.Name = "ToolStripButtonSicherheit"
        Me.ToolStripButtonSicherheit.Size = New System.Drawing.Size(149, 36)
        Me.ToolStripButtonSicherheit.Text = "Sicherheit"
        '
        'ToolStripButtonBestellen
        '
        Me.ToolStripButtonBestellen.Image = CType(resources.GetObject("ToolStripButtonBestellen.Image"), System.Drawing.Image)
        Me.ToolStripButtonBestellen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonBestellen.Name = "ToolStripButtonBestellen"
        Me.ToolStripButtonBestellen.Size = New System.Drawing.Size(159, 36)
        Me.ToolStripButtonBestellen.Text = "Vollversion"
        '
        'ToolStripButtonLernvideo
        '
        Me.ToolStripButtonLernvideo.Image = CType(resources.GetObject("ToolStripButtonLernvideo.Image"), System.Drawing.Image)
        Me.ToolStripButtonLernvideo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonLernvideo.Name = "ToolStripButtonLernvideo"
        Me.ToolStripButtonLernvideo.Size = New System.Drawing.Size(148, 36)
        Me.ToolStripButtonLernvideo.Text = "Lernvideo"
        '
        'ToolStripButtonUpdate
        '
        Me.ToolStripButtonUpdate.Image = CType(resources.GetObject("ToolStripButtonUpdate.Image"), System.Drawing.Image)
        Me.ToolStripButtonUpdate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonUpdate.Name = "ToolStripButtonUpdate"
        Me.ToolStripButtonUpdate.Size = New System.Drawing.Size(186, 36)
        Me.ToolStripButtonUpdate.Text = "Aktuallisieren"
        Me.ToolStripButtonUpdate.Visible = False
        '
        'FrmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(10, 24)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1574, 953)
        Me.Controls.Add(Me.PanelArbeitsbereich)
        Me.Controls.Add(Me.PanelTabLinks)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TableOfContents)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(600, 400)
        Me.Name = "FrmMain"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DravaVik"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTabLinks.ResumeLayout(False)
        Me.PanelAlleTabPanelLinks.ResumeLayout(False)
        Me.PanelTabPageLinks2.ResumeLayout(False)
        Me.PanelTabPageLinks2.PerformLayout()
        CType(Me.PictureBoxHilfeZeitkonten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.PanelTabPageLinks1.ResumeLayout(False)
        Me.PanelTabPageLinks1.PerformLayout()
        CType(Me.PictureBoxHilfeDienstplan, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupboxEinstellungen.ResumeLayout(False)
        Me.GroupboxEinstellungen.PerformLayout()
        Me.PanelTabPageLinks4.ResumeLayout(False)
        Me.PanelTabPageLinks4.PerformLayout()
        CType(Me.PictureBoxHilfeStatistik, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTabPageLinks3.ResumeLayout(False)
        Me.PanelTabPageLinks3.PerformLayout()
        CType(Me.PictureBoxHilfeUrlaubspunkte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxTabPageLinks6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxTabPageLinks5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxTabPageLinks4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxTabPageLinks3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxTabPageLinks2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxTabPageLinks1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelArbeitsbereich.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
