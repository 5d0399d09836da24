' Ferientermine und Update-Prüfung über den Web-Stand-in (stubs/web), der im Test auf 127.0.0.1
' läuft; das Programm erreicht ihn wie mit http_proxy über den Standard-Proxy.
Public Class WebTests

    ''' <summary>
    ''' Puts version.xml, copied from the stubs/web tree five levels above the test output, and a
    ''' generated ferien.xml into dravavik-web/download in the temp folder. It then serves the
    ''' parent folder on a free port and sends all web requests through it as the default proxy.
    ''' Callers must stop the returned listener.
    ''' </summary>
    Private Shared Function StandIn() As Net.Sockets.TcpListener
        Dim ordner = IO.Path.Combine(IO.Path.GetTempPath(), "dravavik-web", "download")
        IO.Directory.CreateDirectory(ordner)
        IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "..", "stubs", "web", "www", "download", "version.xml"), IO.Path.Combine(ordner, "version.xml"), True)
        ' Bayern2025 appears three times, while the Hessen2025 entry must stay unmarked.
        IO.File.WriteAllText(IO.Path.Combine(ordner, "ferien.xml"),
            "<Ferien><Bayern2025 Start=""03.03.2025"" Ende=""07.03.2025"" /><Hessen2025 Start=""10.03.2025"" Ende=""11.03.2025"" />" &
            "<Bayern2025 Start=""22.12.2025"" Ende=""05.01.2026"" /><Bayern2025 Start=""01.06.2025"" Ende=""30.08.2025"" /></Ferien>")
        Dim listener = Global.WebStandIn.WebStandIn.Starten(0, IO.Path.GetDirectoryName(ordner))
        ' The port is read back from the listener because port 0 let the system choose it.
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:" & CType(listener.LocalEndpoint, Net.IPEndPoint).Port)
        Return listener
    End Function

    <Fact>
    Public Sub FerienMarkiertDieTageDesLandesImPlanjahr()
        Programm.Start()
        ModInit.prg.jahr = 2025
        ModInit.prg.monatStart = 1
        For m = 1 To 12
            For t = 1 To 31
                ' Field 6 is cleared first, so only marks made by GetFerien are counted.
                ModInit.punkteWert(6).tag(t, m) = ""
            Next
        Next
        Dim listener = StandIn()
        Try
            ' 3.–7.3. und 22.–31.12.; Januar 2026 liegt außerhalb, die 91 Tage im Sommer werden übergangen.
            Assert.Equal(15, ModInit.prg.GetFerien("Bayern2025"))
        Finally
            listener.Stop()
        End Try
        Dim markiert As New List(Of String)
        For m = 1 To 12
            For t = 1 To 31
                If ModInit.punkteWert(6).tag(t, m) = "Ferien" Then markiert.Add(t & "." & m)
            Next
        Next
        ' Five March days plus 22 to 31 December give 15, the same as the return value.
        Assert.Equal(15, markiert.Count)
        Assert.Contains("3.3", markiert)
        Assert.Contains("31.12", markiert)
        Assert.DoesNotContain("10.3", markiert)
        Assert.DoesNotContain("1.7", markiert)
    End Sub

    <Fact>
    Public Sub UpdateLiestVersionenUndScheitertOhneServer()
        Programm.Start()
        Dim listener = StandIn()
        Try
            Assert.True(ModInit.prg.GetUpdate())
        Finally
            listener.Stop()
        End Try
        Assert.Equal("8.05", ModInit.prg.VersionAktuell)
        Assert.Equal("9.01", ModInit.prg.VersionUpgrade)
        Assert.Equal("9.01", DravaVik.My.MySettings.Default.UpdateVorhanden)
        ' With the listener stopped the server is unreachable, and GetUpdate returns False.
        Assert.False(ModInit.prg.GetUpdate())
    End Sub
End Class
