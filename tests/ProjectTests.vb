''' <summary>
''' Covers opening, saving, creating and saving-as projects through the main form's menus. Dialogs
''' are answered with a path or handled by a callback that inspects and drives the form. The tests
''' then check modConst.ProjectFile, the template list and the saved settings text.
''' ProjectDialogTests also checks that the FTP password survives in the settings form but is not
''' written to the file, and that cancelling a new project unloads the form.
''' </summary>
Public Class ProjectTests
    <Fact>
    Sub OpenAndSaveProject()
        Dim p As String = NewProject("ProjectTitle=Old" & vbLf, "Templates/a.template", "A")
        Dim f As frmMain = OpenMain()
        ' The open dialog starts in the project folder, so it lists site.ygen2.
        SJVars.clsShared.cSettings.sSet("PreviousPath", Path.GetDirectoryName(p))
        Dim Shown = Answering(Sub() f.mnuOpenProject.PerformClick(),
            New Action(Of Form)(Sub(d)
                                    Assert.Contains("site.ygen2", AllControls(d).OfType(Of ListView).Single.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                                    Reply(d, p)
                                End Sub))
        Assert.Equal(p, modConst.ProjectFile)
        Assert.Equal("a", f.ListView1.Items(0).Text)
        f.txtProjTitle.Text = "New title"
        f.mnuSaveProject.PerformClick()
        ' Saving writes the edited title back into the project file.
        Assert.Contains("ProjectTitle=New title", File.ReadAllText(p))
        f.Dispose()
    End Sub
End Class

Public Class ProjectDialogTests
    <Fact>
    Sub NewProjectWithSettingsThenSaveAs()
        Dim Folder As String = NewFolder()
        Dim f As frmMain = OpenMain()
        ' The path answers the save dialog, and the callback then fills in and confirms the
        ' settings form.
        Dim Shown = Answering(Sub() f.mnuNewProject.PerformClick(), Path.Combine(Folder, "new.ygen2"),
            New Action(Of Form)(Sub(s)
                                    ' Late binding through Object reaches the settings form's
                                    ' controls without a typed reference.
                                    Dim Settings As Object = s
                                    Settings.optHTM.Checked = True
                                    Settings.txtFTPPassword.Text = "pw"
                                    Settings.cmdOK.PerformClick()
                                End Sub))
        ' Two dialogs were shown: the file dialog and the settings form.
        Assert.Equal(2, Shown.Count)
        Assert.True(ProjectLoaded)
        Dim Saved As String = File.ReadAllText(Path.Combine(Folder, "new.ygen2"))
        Assert.Contains("Extension=.htm", Saved)
        ' The password typed in settings is not stored in plain text in the project file.
        Assert.DoesNotContain("=pw", Saved)
        Assert.True(Directory.Exists(Path.Combine(Folder, "Templates")))
        Answering(Sub() f.mnuSaveProjectAs.PerformClick(), Path.Combine(Folder, "copy.ygen2"))
        Assert.Equal(Path.Combine(Folder, "copy.ygen2"), modConst.ProjectFile)
        Assert.Contains("Extension=.htm", File.ReadAllText(Path.Combine(Folder, "copy.ygen2")))
        Answering(Sub() f.mnuSettings.PerformClick(), New Action(Of Form)(Sub(s)
                                                                              ' The password is still available to the settings
                                                                              ' form after the save-as.
                                                                              Assert.Equal("pw", CObj(s).txtFTPPassword.Text)
                                                                              CObj(s).cmdExit.PerformClick()
                                                                          End Sub))
        ' Cancelling a new project's settings leaves no project shown.
        Answering(Sub() f.mnuNewProject.PerformClick(), Path.Combine(Folder, "other.ygen2"), "Cancel")
        ' No project file stays current and saving is disabled.
        Assert.Equal("", modConst.ProjectFile)
        Assert.False(f.mnuSaveProject.Enabled)
        f.Dispose()
    End Sub
End Class
