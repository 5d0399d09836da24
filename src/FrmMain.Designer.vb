Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
	Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
	Friend WithEvents ContextMenu2 As System.Windows.Forms.ContextMenu
	Friend WithEvents MenuItem33 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem32 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemUrlaub As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemKrank As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemLeer As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemSchicht1 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemSchicht2 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemSchicht3 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemSchicht4 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemSchicht5 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemDienstreise As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemLehrgang As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemSonstiges As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemSonstiges1 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemSonstiges2 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemSonstiges3 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemSonstiges4 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItemSonstiges5 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem31 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem34 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem35 As System.Windows.Forms.MenuItem
	Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
	Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
	Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemGenehmigen As System.Windows.Forms.MenuItem
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents MenuItemSonstiges6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemSonstiges7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemSonstiges8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemSonstiges9 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemSonstiges10 As System.Windows.Forms.MenuItem
    Friend WithEvents ContextMenuTeam As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItemSchicht6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemSchicht7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemSchicht8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemschicht9 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemSchicht10 As System.Windows.Forms.MenuItem
    Friend WithEvents ContextMenuPunkte As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItemPm3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemPm2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemPm1 As System.Windows.Forms.MenuItem
End Class
