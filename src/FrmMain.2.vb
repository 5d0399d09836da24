Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region "Vom Designer verwaltete Elemente"

#End Region
End Class
