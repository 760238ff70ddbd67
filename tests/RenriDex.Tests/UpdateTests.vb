Imports System.IO
Imports System.Net
Imports System.Threading

Public Class UpdateTests

    <Fact>
    Sub MenuShowsVersionsAndDownloadsUpdate()
        ' The folder is served as the web root and is also the working folder that the download is
        ' saved into.
        Dim folder As String = Path.Combine(Path.GetTempPath(), "renridex-update-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        ' The file has two lines, the newest version and the download size, which the form shows
        ' as 2.1.0 and 4 MB.
        File.WriteAllText(Path.Combine(folder, "currentversion.php"), "2.1.0" & vbLf & "4 MB" & vbLf)
        ' A VB upper bound of 50000 gives 50001 bytes, the value the progress bar must end on.
        Dim package(50000) As Byte
        ' A fixed seed makes the package content the same on every run.
        Call New Random(7).NextBytes(package)
        File.WriteAllBytes(Path.Combine(folder, "test.msi"), package)

        ' The stand-in serves the folder; the program reaches it as its proxy, as http_proxy does.
        Dim port As Integer = 18000 + New Random().Next(1000)
        ' A background thread does not keep the test process alive after the test ends.
        Dim server As New Thread(Sub() UpdateServer.Program.Main({folder, port.ToString()})) With {.IsBackground = True}
        server.Start()
        ' The pause gives the server time to start listening before the first request.
        Thread.Sleep(500)
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & port)

        Dim main As frmMain = MainWindow()
        Dim update As frmUpdate = RenriDex.My.MyProject.Forms.frmUpdate
        Dim shown() As String = Nothing
        ' Whether the start button can be clicked while the download runs.
        Dim startable As New List(Of Boolean)
        ' Each status text change during the download records whether the start button could be
        ' clicked at that moment.
        Dim watch As EventHandler = Sub() startable.Add(update.cmdStartUpdate.Enabled)
        AddHandler update.lblStatus.TextChanged, watch
        Dim startFolder As String = Directory.GetCurrentDirectory()
        ' The download is written relative to the working folder, so it lands in the served
        ' folder.
        Directory.SetCurrentDirectory(folder)
        Try
            WhenShown(Of frmUpdate)(Sub(f)
                                        shown = {f.lblThisVersion.Text, f.lblCurrentVersion.Text, f.lblUpdateSize.Text}
                                        f.cmdStartUpdate.PerformClick()
                                    End Sub)
            main.mnuHelpUpdate.PerformClick()
        Finally
            ' Restoring in Finally keeps a failed assertion from leaving the process in the temp
            ' folder.
            Directory.SetCurrentDirectory(startFolder)
            RemoveHandler update.lblStatus.TextChanged, watch
        End Try

        Assert.Equal({"2.0.0", "2.1.0", "4 MB"}, shown)
        Assert.NotEmpty(startable)
        ' The start button stayed disabled at every status change, and the next line checks it is
        ' enabled again afterwards.
        Assert.DoesNotContain(True, startable)
        Assert.True(update.cmdStartUpdate.Enabled)
        Assert.False(update.Visible)
        Assert.Equal(package.Length, update.pgStatus.Value)
        Assert.Equal(package.Length, update.pgStatus.Maximum)
        ' Under Mono "C:\test.msi" is one file name in the working folder.
        Assert.Equal(package, File.ReadAllBytes(Path.Combine(folder, "C:\test.msi")))
    End Sub

    <Fact>
    Sub UnreachableVersionServerIsReportedAndFormCloses()
        ' A port that nothing listens on.
        Dim free As New Sockets.TcpListener(IPAddress.Loopback, 0)
        free.Start()
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & CType(free.LocalEndpoint, IPEndPoint).Port)
        free.Stop()

        Dim main As frmMain = MainWindow()
        Dim message As String = Nothing
        WhenMessageShown(Sub(title) message = title)
        main.mnuHelpUpdate.PerformClick()
        Assert.Equal("Fehler", message)
        ' After the error the update form is not left showing.
        Assert.False(RenriDex.My.MyProject.Forms.frmUpdate.Visible)
    End Sub

End Class
