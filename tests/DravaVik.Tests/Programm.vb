' Gemeinsamer Start für alle Tests: das Programm hält seinen Zustand in Modulen, daher laufen die
' Tests nacheinander und ModInit.main läuft einmal je Prozess, wie beim Laden von FrmMain.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module Programm
    Private gestartet As Boolean

    Public Sub Start()
        If Not gestartet Then
            ' Wie beim Programmstart: erst entsteht das Hauptfenster, dann initialisiert sein Load main.
            Dim hauptfenster As FrmMain = DravaVik.My.MyProject.Forms.FrmMain
            ' FrmMain_Load misst vor main die Bildschirmauflösung (Pixel je Millimeter).
            ModInit.x_screen = 96 / 25.4
            ModInit.y_screen = 96 / 25.4
            ModInit.main()
            ' Die Frage nach dem exklusiven Dateizugriff beim Öffnen ist schon beantwortet.
            DravaVik.My.MySettings.Default.FrageExclusiv = True
            gestartet = True
        End If
        ModInit.user = 0
    End Sub

    ' Ruft einen Ereignis-Handler des Formulars auf, wie ein Klick es täte.
    Public Sub Aufruf(frm As Object, methode As String)
        frm.GetType().GetMethod(methode, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, {Nothing, EventArgs.Empty})
    End Sub

    ' Wählt das Team aus diesen Mitarbeitern, wie die Teamansicht.
    Public Sub TeamAnzeigen(ParamArray namen() As String)
        DravaVik.My.MySettings.Default.AnzeigeMitarbeiter = False
        ModInit.teamSel = ModInit.teams("Alle Mitarbeiter")
        ModInit.teamSel.Mitarbeiter.Clear()
        ModInit.teamSel.Mitarbeiter.AddRange(namen)
        Class_Mitglieder.createMalist()
    End Sub

    ' Führt den Handler aus; jeder modale Dialog darin bekommt von einem Timer die Antwort.
    Public Sub MitDialog(antwort As Action(Of Form), handler As Action)
        Dim timer As New Timer With {.Interval = 700}
        AddHandler timer.Tick, Sub()
                                   Dim dialog = Application.OpenForms(Application.OpenForms.Count - 1)
                                   If dialog.Modal Then antwort(dialog)
                               End Sub
        timer.Start()
        handler()
        timer.Dispose()
    End Sub

    Public ReadOnly Bestaetigen As Action(Of Form) = Sub(dialog) dialog.AcceptButton.PerformClick()

    ' Wie MitDialog mit Bestaetigen; gibt die Texte der Meldungen zurück, etwa einen Fehler beim Bildaufbau.
    Public Function Meldungen(handler As Action) As List(Of String)
        Dim texte As New List(Of String)
        MitDialog(Sub(dialog)
                      If TypeOf dialog Is FrmMsg Then texte.Add(CType(dialog, FrmMsg).Label1.Text)
                      Bestaetigen(dialog)
                  End Sub, handler)
        Return texte
    End Function
End Module
