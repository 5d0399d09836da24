Imports SFApi.Datenbank, SFApi.Datenbank.Functions
Imports SFApi.Plugin.Interfaces.EventArg
Imports DravaVik.Core
Imports DravaVik.Core.DesignManual
Imports DravaVik.My.Resources


Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region "Deklarationen - Private"
#End Region

End Class
