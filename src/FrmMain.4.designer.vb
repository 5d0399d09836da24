Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripMenuItemÖffnen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemSpeichern As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemSpeichernUnter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItemDrucken As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemOptionen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EndeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemBearbeiten As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemAnsicht As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemHilfe As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemMitarbeiter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemSicherheit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemFeiertage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemMonatLöschen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemAnsicht200 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemAnsicht50 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemAnsicht75 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemAnsicht100 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemAnsicht150 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemAnsichtSeitenbreite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemHilfeAnzeigen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemLernvideo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItemHomepage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemSupport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemUpdates As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemBestellen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemFreischalten As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButtonNeu As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonÖffnen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonSpeichern As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonDrucken As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonSchnelldruck As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonHilfe As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonMitarbeiter As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonOptionen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonSicherheit As System.Windows.Forms.ToolStripButton
End Class
