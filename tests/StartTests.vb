Public Class StartTests
    <Fact>
    Sub MainWindowOpensWithMenusAndListsTheProjectTemplates()
        Dim p As String = NewProject("ProjectTitle=My site" & vbLf, "Templates/index.template", "[Tags=home]" & vbLf & "Hi", "Templates/blog/post.template", "Post")
        Dim f As frmMain = OpenMain(p)
        Assert.True(f.Visible)
        Assert.True(f.mnuTools.Enabled)
        Assert.Equal("My site", f.txtProjTitle.Text)
        Assert.Equal({"blog/post", "index"}, f.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).OrderBy(Function(s) s).ToArray)
        f.Dispose()
    End Sub

    Private Shared Sub RunProgram(ByVal DataFolder As String, ByVal Args As String)
        Dim psi As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "yGen2.exe") & """ " & Args)
        psi.UseShellExecute = False
        psi.RedirectStandardError = True
        psi.EnvironmentVariables("XDG_DATA_HOME") = DataFolder
        Using proc As Process = Process.Start(psi)
            Dim err As String = proc.StandardError.ReadToEnd
            Assert.True(proc.WaitForExit(60000))
            Assert.DoesNotContain("Exception", err)
        End Using
    End Sub

    <Fact>
    Sub AutoRunGeneratesEveryPageOrTheNamedOnesAndExits()
        Dim p As String = NewProject("ProjectTitle=Site" & vbLf, "Templates/index.template", "[include=head.inc]<p>{x}</p>[var x=1]", "Includes/head.inc", "<title>T</title>", "Templates/other.template", "O")
        Dim Data As String = NewFolder()
        RunProgram(Data, "/AUTO """ & p & """ /GEN other.template")
        Assert.Equal("O", ReadOut(p, "other.html"))
        Assert.False(File.Exists(Path.Combine(Path.GetDirectoryName(p), "index.html")))
        RunProgram(Data, "/AUTO """ & p & """")
        Assert.Equal("<title>T</title><p>1</p>", ReadOut(p, "index.html"))
        Dim Ini As String = File.ReadAllText(Path.Combine(Data, "Tallbridge Works", "yGen2", "yGen.ini"))
        Assert.Contains("LastLoaded=" & p, Ini)
        Assert.Contains("MainWidth=", Ini)
        Assert.Contains("ProjectTitle=Site", File.ReadAllText(p))
    End Sub
End Class
