Public Class ProjectTests
    <Fact>
    Sub OpenAndSaveProject()
        Dim p As String = NewProject("ProjectTitle=Old" & vbLf, "Templates/a.template", "A")
        Dim f As frmMain = OpenMain()
        Dim Shown = Answering(Sub() f.mnuOpenProject.PerformClick(), p)
        Assert.Equal(p, modConst.ProjectFile)
        Assert.Equal("a", f.ListView1.Items(0).Text)
        f.txtProjTitle.Text = "New title"
        f.mnuSaveProject.PerformClick()
        Assert.Contains("ProjectTitle=New title", File.ReadAllText(p))
        f.Dispose()
    End Sub
End Class
