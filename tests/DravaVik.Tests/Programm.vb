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
            gestartet = True
        End If
        ModInit.user = 0
    End Sub
End Module
