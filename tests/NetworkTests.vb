Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' Upload to a local FTP server (Debian's pyftpdlib) and update checks against a local HTTP
''' server, both on 127.0.0.1.
''' </summary>
Public Class NetworkTests
    ''' <summary>
    ''' Binding to port 0 makes the OS choose a free port. The port is read and then released for
    ''' the server to use.
    ''' </summary>
    Private Shared Function FreePort() As Integer
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        Dim Port As Integer = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
        Return Port
    End Function

    ''' <summary>
    ''' Tries to connect up to 100 times, 100 ms apart, so it waits about ten seconds for the server
    ''' to listen. It returns the process whether or not a connection succeeded.
    ''' </summary>
    Private Shared Function StartServer(ByVal Args As String, ByVal Port As Integer) As Process
        Dim s As Process = Process.Start(New ProcessStartInfo("/usr/bin/python3", Args) With {.UseShellExecute = False, .RedirectStandardError = True, .RedirectStandardOutput = True})
        For i As Integer = 1 To 100
            Try
                Using c As New TcpClient("127.0.0.1", Port)
                End Using
                Exit For
            Catch
                Threading.Thread.Sleep(100)
            End Try
        Next
        Return s
    End Function

    <Fact>
    Sub UploadPagesFilesAndImagesThenAFailedLogin()
        Dim Port As Integer = FreePort()
        Dim Remote As String = NewFolder()
        Directory.CreateDirectory(Path.Combine(Remote, "images"))
        ' -d serves the Remote folder and -w allows writes, so uploads land where the test can
        ' read them.
        Dim Server As Process = StartServer("-m pyftpdlib -i 127.0.0.1 -p " & Port & " -u user -P secret -d """ & Remote & """ -w", Port)
        Try
            Dim p As String = NewProject("FTPLoginName=user" & vbLf & "FTPPort=" & Port & vbLf & "FTPPath=/" & vbLf & "BaseURL=127.0.0.1" & vbLf & "FTPPassword=secret" & vbLf,
                "Templates/a.template", "Page A", "Templates/b.template", "Page B", "Images/logo.png", "PNG", "notes.txt", "N")
            Dim f As frmMain = OpenMain(p)
            f.cmdGenAll.PerformClick()
            ' An empty result means the upload showed no dialogs.
            Assert.Empty(Answering(Sub() CallPrivate(f, "cmdUploadAll_Click", f.cmdUploadAll, EventArgs.Empty)))
            Assert.Equal("Remember to upload your images, css files, etc.", f.tsbStatus.Text)
            Assert.Equal("Page A", File.ReadAllText(Path.Combine(Remote, "a.html")))
            Assert.Equal("Page B", File.ReadAllText(Path.Combine(Remote, "b.html")))
            ' After the upload, the plain-text password key is empty. The password is held wrapped
            ' under FTPPassword3, which the test later overwrites.
            Assert.Equal("", cProject.sGet("FTPPassword", ""))
            Answering(Sub() f.UploadAsciiFileToolStripMenuItem.PerformClick(), Path.Combine(Path.GetDirectoryName(p), "notes.txt"))
            Assert.Equal("N", File.ReadAllText(Path.Combine(Remote, "notes.txt")))
            Answering(Sub() f.UploadImageToolStripMenuItem.PerformClick(), Path.Combine(Path.GetDirectoryName(p), "Images", "logo.png"))
            Assert.Equal("PNG", File.ReadAllText(Path.Combine(Remote, "images", "logo.png")))
            cProject.sSet("FTPPassword3", SJVars.clsShared.cEncrypt.EncryptThenWrapW("wrong"))
            SelectItems(f, "a")
            ' A bad password gives no dialog, only a status message.
            Assert.Empty(Answering(Sub() CallPrivate(f, "cmdUploadSel_Click", f.cmdUploadSel, EventArgs.Empty)))
            Assert.Equal("Could not connect to 127.0.0.1", f.tsbStatus.Text)
            cProject.sSet("FTPPassword3", SJVars.clsShared.cEncrypt.EncryptThenWrapW("secret"))
            File.Delete(Path.Combine(Remote, "a.html"))
            File.Delete(Path.Combine(Remote, "b.html"))
            ' The stop request is raised before the next upload-all, which then sends a.html but
            ' not b.html.
            CallPrivate(f, "cmdStopUpload_Click", f.cmdStopUpload, EventArgs.Empty)
            Assert.Empty(Answering(Sub() CallPrivate(f, "cmdUploadAll_Click", f.cmdUploadAll, EventArgs.Empty)))
            Assert.True(File.Exists(Path.Combine(Remote, "a.html")))
            Assert.False(File.Exists(Path.Combine(Remote, "b.html")))
            f.Dispose()
        Finally
            Server.Kill()
        End Try
    End Sub

    <Fact>
    Sub UpdateCheckNewerSameAndUnreachable()
        Dim Port As Integer = FreePort()
        Dim Site As String = NewFolder()
        ' 9.0.0 is newer than the running 2.0.1 and the beta file equals it. This gives one update
        ' case and one up-to-date case.
        File.WriteAllText(Path.Combine(Site, "yGen2Version.txt"), "9.0.0")
        File.WriteAllText(Path.Combine(Site, "yGen2Details.txt"), "Lots of fixes")
        File.WriteAllText(Path.Combine(Site, "yGen2Upd.exe"), "UPDATER")
        File.WriteAllText(Path.Combine(Site, "yGen2BetaVersion.txt"), "2.0.1")
        Dim Server As Process = StartServer("-m http.server --bind 127.0.0.1 --directory """ & Site & """ " & Port, Port)
        Try
            Dim f As frmMain = OpenMain(NewProject(""))
            SJVars.clsShared.cSettings.sSet("UpdateServer", "http://127.0.0.1:" & Port & "/")
            SJVars.clsShared.cSettings.sSet("NoAutoCheck", False)
            ' Clearing the last-check time keeps the timer from skipping the check.
            SJVars.clsShared.cSettings.DeleteSettingByName("LastUpdateCheck")
            CallPrivate(f, "TimerUpdate_Tick", f.TimerUpdate, EventArgs.Empty)
            Assert.Equal("9.0.0 is available. Click here for details.", f.tsbStatus.Text)
            ' Answering Yes downloads the updater into Datapath and records it to run on exit.
            Dim Shown = Answering(Sub() f.tsbStatus.PerformClick(), "Yes")
            Assert.Contains("Lots of fixes", Shown.Single)
            Assert.Equal("UPDATER", File.ReadAllText(Path.Combine(Datapath, "yGen2Upd.exe")))
            Assert.Equal(Path.Combine(Datapath, "yGen2Upd.exe"), Field(f, "RunOnExit"))
            Shown = Answering(Sub() f.CheckForBetaVersionToolStripMenuItem.PerformClick())
            Assert.Contains("up to date", f.tsbStatus.Text)
            ' A fresh free port with no server behind it makes the check fail.
            SJVars.clsShared.cSettings.sSet("UpdateServer", "http://127.0.0.1:" & FreePort() & "/")
            Shown = Answering(Sub() f.CheckForUpdateToolStripMenuItem1.PerformClick())
            Assert.StartsWith("Could not check for updates", f.tsbStatus.Text)
            f.Dispose()
        Finally
            Server.Kill()
        End Try
    End Sub
End Class
