Imports System.Drawing.Printing

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region " Vom Windows Form Designer generierter Code "

    ''' <summary>
    ''' Controls declared in this class are not ready before InitializeComponent returns, so setup
    ''' that uses them goes after that call.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        'Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    'Die Form überschreibt den Löschvorgang der Basisklasse, um Komponenten zu bereinigen.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call. From the finalizer, other managed
        ' objects may already be finalized, so they are left alone.
        If disposing Then
            ' components is Nothing when no component needed the container, so it is checked
            ' first.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' This runs on both paths, so the base form always releases its window handle.
        MyBase.Dispose(disposing)
    End Sub

#End Region

End Class
