' Declares the Win32 GDI function GetDeviceCaps for the main form, giving it access to
' device-context capability values.
Imports System.Threading
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports System.Xml.XPath
Imports System.Net.Mail

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form


#Region " Vom Windows Form-Designer generierter Code "

    'Wird vom Windows Form-Designer benötigt.

#End Region

    ''' <summary>
    ''' nIndex selects which capability of the device context hdc is returned as an integer.
    ''' </summary>
    Private Declare Function GetDeviceCaps Lib "gdi32.dll" (ByVal hdc As IntPtr, _
      ByVal nIndex As Integer) As Integer
End Class
