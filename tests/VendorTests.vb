' Help > Check for Updates against the vendor web site stand-in, stubs/vendor/server.py.
Public Class VendorTests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own temporary folders. downloads ends with a separator because
    ''' file names are appended to it directly.
    ''' </summary>
    Private ReadOnly site As String = Path.Combine(Path.GetTempPath(), "dirt-site-" & Guid.NewGuid.ToString("N"))
    Private ReadOnly downloads As String = Path.Combine(Path.GetTempPath(), "dirt-downloads-" & Guid.NewGuid.ToString("N")) & Path.DirectorySeparatorChar
    Private vendor As Process
    Private ReadOnly port As Integer

    Public Sub New()
        CleanUp()
        Directory.CreateDirectory(site)
        Directory.CreateDirectory(downloads)
        File.WriteAllText(Path.Combine(site, "dirtsetup.exe"), "setup")
        ' Binding port 0 lets the system choose a free port; the listener is then stopped so the
        ' Python server can use that port.
        Dim listener As New Sockets.TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        port = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        ' Web requests then go through the local server as their proxy, so requests to the vendor
        ' URLs reach it whatever their host.
        WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", port)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Kills the server process if one was started, then removes both folders and the registry
        ' and data state.
        If vendor IsNot Nothing Then vendor.Kill()
        Directory.Delete(site, True)
        Directory.Delete(downloads, True)
        CleanUp()
    End Sub

    Private Sub StartVendorSite(latestVersion As String)
        ' The version file holds only the version followed by a line feed.
        File.WriteAllText(Path.Combine(site, "dirtversioninfo.txt"), latestVersion & vbLf)
        Dim root = New FileInfo(GetType(VendorTests).Assembly.Location).Directory
        ' Walks up from the test assembly's folder until a parent contains the stubs directory.
        Do Until File.Exists(Path.Combine(root.FullName, "stubs", "vendor", "server.py"))
            root = root.Parent
        Loop
        vendor = Process.Start(New ProcessStartInfo("python3", String.Join(" ", Path.Combine(root.FullName, "stubs", "vendor", "server.py"), port, site)) With {.UseShellExecute = False})
        ' Polls up to 100 times, 100 ms apart (about ten seconds), until a TCP connection
        ' succeeds; if none does, the test goes on anyway.
        For tries = 1 To 100
            Try
                Using client As New Sockets.TcpClient("127.0.0.1", port)
                End Using
                Exit For
            Catch ex As Sockets.SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
    End Sub

    Private Function CheckForUpdates(ParamArray answers() As DialogResult) As List(Of String)
        Dim form = LoadedDIRT()
        Using answerer As New ModalAnswerer(answers)
            ' The last two arguments place the version-info file and any downloaded setup file in
            ' the temporary downloads folder.
            CallPrivate(form, "subCheckForNewVersion", stringDIRTcurrentVersion, stringDIRTsetupURL, stringDIRTversionInfoURL, downloads & "LVI.txt", downloads)
            Return answerer.Texts
        End Using
    End Function

    <Fact>
    Public Sub NewerVersion_IsOffered_AndUnregisteredYesDownloadsNothing()
        StartVendorSite("99.0.0.0")

        ' Yes accepts the offered update. The unregistered user then gets the refusal, answered
        ' with OK, and no setup file is downloaded.
        Dim texts = CheckForUpdates(DialogResult.Yes, DialogResult.OK)

        Assert.Contains("The latest available version is:  99.0.0.0", texts(0))
        Assert.StartsWith("Only registered users are entitled to FREE updates.", texts(1))
        Assert.False(File.Exists(downloads & "dirtsetup.exe"))
    End Sub

    <Fact>
    Public Sub SameVersion_IsTheLatest()
        StartVendorSite(stringDIRTcurrentVersion)

        Assert.Equal({"You are using the latest version."}, CheckForUpdates(DialogResult.OK))
    End Sub

    <Fact>
    Public Sub UnreachableSite_SaysToCheckInternetAccess()
        ' No server was started, so the proxy connection fails and the only message asks the user
        ' to check internet access.
        Assert.StartsWith("Make sure that you have internet access.", CheckForUpdates(DialogResult.OK).Single())
    End Sub

End Class
