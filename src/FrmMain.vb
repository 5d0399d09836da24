' Adds menu items, a toolbar button and a native GDI function import to the main window form, for
' use by the class's other partial parts.
Option Explicit On


Imports System.Runtime.CompilerServices
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Xml.Serialization
Imports System.Threading
Imports DravaVik.FrmMain

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' WithEvents lets methods anywhere in the partial class attach to these items' events through
    ''' Handles clauses, and assigning a new object to a field moves those handlers onto it.
    ''' </summary>
    Friend WithEvents Datei4ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Datei5ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FerientermineLadenToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' One menu item per German federal state, kept under their names as they stand, including
    ''' SchleswigHolsteniToolStripMenuItem; Hessen is declared last.
    ''' </summary>
    Friend WithEvents BayerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BadenWürttembergToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BerlinToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BrandenburgToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BremenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HamburgToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MecklenburgVorpommernToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NiedersachsenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NordrheinWestfalenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RheinlandPfalzToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SaarlandToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SachsenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SachsenAnhaltToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SchleswigHolsteniToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ThüringenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HessenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripButtonSchichten As ToolStripButton
    Friend WithEvents ToolStripMenuItemInfo As ToolStripMenuItem

    ''' <summary>
    ''' Win32 GetDeviceCaps returns the capability chosen by nIndex for the device context hdc, so
    ''' hdc must be a valid handle when it is called.
    ''' </summary>
    Private Declare Function GetDeviceCaps Lib "gdi32.dll" (ByVal hdc As IntPtr, ByVal nIndex As Integer) As Integer
End Class
