Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
	Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
	Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
	Friend WithEvents TabPage12 As System.Windows.Forms.TabPage
	Friend WithEvents PrintDocumentSchnelldruck As System.Drawing.Printing.PrintDocument
	Friend WithEvents ComboBoxPunkte As System.Windows.Forms.ComboBox
	Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemSonstiges11 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemSonstiges12 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemSonstiges13 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemSonstiges14 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemSonstiges15 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemSonstiges16 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemSonstiges17 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemSonstiges18 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemSonstiges19 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemSonstiges20 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemSonstiges21 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemSonstiges22 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemSonstiges23 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemSonstiges24 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemSonstiges25 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemSonstiges26 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemSonstiges27 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemSonstiges28 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemSonstiges29 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemSonstiges30 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemSonstiges31 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemSonstiges32 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemSonstiges33 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemSonstiges34 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemSonstiges35 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemSonstiges36 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemSonstiges37 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemSonstiges38 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemSonstiges39 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemSonstiges40 As System.Windows.Forms.MenuItem
	Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItemDatei As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemNeu As System.Windows.Forms.ToolStripMenuItem

End Class
