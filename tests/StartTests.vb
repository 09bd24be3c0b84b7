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

    <Fact>
    Sub AutoRunGeneratesEveryPageAndExits()
        Dim p As String = NewProject("", "Templates/index.template", "[include=head.inc]<p>{x}</p>[var x=1]", "Includes/head.inc", "<title>T</title>")
        Dim psi As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "yGen2.exe") & """ /AUTO """ & p & """")
        psi.UseShellExecute = False
        psi.RedirectStandardError = True
        psi.EnvironmentVariables("XDG_DATA_HOME") = NewFolder()
        Using proc As Process = Process.Start(psi)
            Dim err As String = proc.StandardError.ReadToEnd
            Assert.True(proc.WaitForExit(60000))
            Assert.True(err = "", err)
        End Using
        Assert.Equal("<title>T</title><p>1</p>", ReadOut(p, "index.html"))
    End Sub
End Class
