''' <summary>
''' Drives the tool windows opened from the main window: search and replace, global variables, and
''' settings with its proxy and version-list dialogs. The tests check what these windows write to
''' disk and that the main window accepts clicks again afterwards. Each test builds a project with
''' NewProject and loads it with OpenMain, so cPaths.GetIncludePath and the output paths point into
''' that project. Answering replies to each modal dialog a click opens, in the order opened, and
''' returns their texts for checking.
''' </summary>
Public Class ToolFormTests
    <Fact>
    Sub ReplaceTestsReplacesWithWildcardInSubfoldersAndListsFiles()
        Dim p As String = NewProject("", "Includes/a.inc", "say Hello there", "Includes/sub/b.inc", "x<b>bold</b>y", "Includes/c.inc", "none")
        Dim f As frmMain = OpenMain(p)
        Dim r As New frmReplace
        r.Show()
        ' Without chkRecursive, sub/b.inc is not searched. The match ignores case, so "hello"
        ' finds only a.inc, giving "1 files".
        r.txtSourcePath.Text = cPaths.GetIncludePath
        r.txtOld.Text = "hello"
        r.txtNew.Text = "Bye"
        ' Find only counts matches and leaves the file unchanged, as the next assertion shows.
        r.cmdFindOnly.PerformClick()
        Assert.Equal("Found data in 1 files", r.lblStatus.Text)
        Assert.Equal("say Hello there", ReadOut(p, "Includes/a.inc"))
        r.cmdGo.PerformClick()
        Assert.Equal("say Bye there", ReadOut(p, "Includes/a.inc"))
        r.chkRecursive.Checked = True
        r.chkWildCard.Checked = True
        ' The * in the search matches "bold". The * in the replacement puts that text back, giving
        ' "x<i>bold</i>y".
        r.txtOld.Text = "<b>*</b>"
        r.txtNew.Text = "<i>*</i>"
        r.cmdGo.PerformClick()
        Assert.Equal("x<i>bold</i>y", ReadOut(p, "Includes/sub/b.inc"))
        ' List shows one message box whose text names the matching files, including b.inc from the
        ' subfolder.
        Dim Shown = Answering(Sub() r.cmdList.PerformClick())
        Assert.Contains("b.inc", Shown.Single)
        ' A pattern that starts or ends with * is refused with a single message box.
        r.txtOld.Text = "*b"
        Shown = Answering(Sub() r.cmdGo.PerformClick())
        Assert.Contains("Wildcard cannot be first or last", Shown.Single)
        File.WriteAllText(Path.Combine(cPaths.GetIncludePath, "c.inc"), "<b>a</b> <b>c</b>")
        r.txtOld.Text = "<b>*</b>"
        r.txtNew.Text = ""
        ' Two matches in c.inc still count as one file.
        r.cmdFindOnly.PerformClick()
        Assert.Equal("Found data in 1 files", r.lblStatus.Text)
        ' A replacement without a wildcard replaces the whole match; one in the replacement alone
        ' is plain text.
        r.txtNew.Text = "B"
        r.cmdGo.PerformClick()
        Assert.Equal("B B", ReadOut(p, "Includes/c.inc"))
        r.txtOld.Text = "Bye"
        r.txtNew.Text = "So*"
        r.cmdGo.PerformClick()
        Assert.Equal("say So* there", ReadOut(p, "Includes/a.inc"))
        r.Dispose()
        f.Dispose()
    End Sub

    <Fact>
    Sub GlobalVariablesAreStrippedAppliedAndSaved()
        Dim p As String = NewProject("", "Templates/a.template", "[colour] [size]")
        Dim f As frmMain = OpenMain(p)
        ' The menu item opens the global variables window without blocking, so it is fetched from
        ' the open forms.
        f.EditGlobalVariablesToolStripMenuItem.PerformClick()
        Dim g As frmGlobalVar = Application.OpenForms.OfType(Of frmGlobalVar).Single
        g.TextBox1.Text = "[var colour=red]" & vbLf & "size, 2"
        ' Strip var turns "[var colour=red]" into "colour,red" and keeps the line already in comma
        ' form. StartsWith allows for text that follows.
        g.StripvarToolStripMenuItem.PerformClick()
        Assert.StartsWith("colour,red" & vbLf & "size, 2", g.TextBox1.Text)
        ' Apply makes the values available for generation without saving them, so generating gives
        ' "red 2".
        g.cmdApply.PerformClick()
        f.cmdGenAll.PerformClick()
        Assert.Equal("red 2", ReadOut(p, "a.html"))
        g.TextBox1.Text = "colour, blue"
        ' Save and exit hides the window and writes its text to yGen_Globals.txt beside the
        ' project file.
        g.cmdSaveExit.PerformClick()
        Assert.False(g.Visible)
        Assert.Equal("colour, blue", ReadOut(p, "yGen_Globals.txt").Trim)
        g.Dispose()
        f.Dispose()
    End Sub

    <Fact>
    Sub DialogsGiveTheMainWindowBack()
        Dim p As String = NewProject("", "Templates/a.template", "A")
        Dim f As frmMain = OpenMain(p)
        Answering(Sub() f.mnuSettings.PerformClick(), "OK")
        ' Usable asks Mono directly, because an owner window can be disabled while its Enabled
        ' property stays True.
        Assert.True(Usable(f))
        Answering(Sub() f.mnuReplace.PerformClick(), "Exit")
        Assert.True(Usable(f))
        Answering(Sub() f.mnuContentCreator.PerformClick(), "Exit")
        Assert.True(Usable(f))
        ' Generating afterwards shows that the main window still works with the loaded project.
        f.cmdGenAll.PerformClick()
        Assert.Equal("A", ReadOut(p, "a.html"))
        f.Dispose()
    End Sub

    <Fact>
    Sub SettingsProxyVersionFilesAndUpdateCheck()
        Dim p As String = NewProject("IniListFilename=list.txt" & vbLf, "list.txt", "old")
        Dim f As frmMain = OpenMain(p)
        ' A local update server makes the update check fail, which the assertion on Shown(3)
        ' expects.
        SJVars.clsShared.cSettings.sSet("UpdateServer", "http://127.0.0.1:9/")
        ' Dialogs are answered in the order they open: the settings dialog itself, then the proxy
        ' dialog and the version-list dialog opened from it, then OK on the failed-check message,
        ' which is Shown(3).
        Dim Shown = Answering(Sub() f.mnuSettings.PerformClick(),
            New Action(Of Form)(Sub(s)
                                    ' Late binding through CObj reaches the settings dialog's
                                    ' controls without naming its type.
                                    CObj(s).txtURL.Text = "127.0.0.1"
                                    CObj(s).cmdProxy.PerformClick()
                                    CObj(s).cmdSetupVersions.PerformClick()
                                    CObj(s).cmdCheckUpdate.PerformClick()
                                End Sub),
            New Action(Of Form)(Sub(x)
                                    CType(x, Spacejock.frmProxy).Boxes(0).Text = "proxy.local"
                                    CType(x, Spacejock.frmProxy).cmdOK.PerformClick()
                                End Sub),
            New Action(Of Form)(Sub(x)
                                    ' The version list is written to the file named by
                                    ' IniListFilename in the project, replacing "old".
                                    CObj(x).txtList.Text = "v.inc, v.tpl, d.txt, False"
                                    CObj(x).cmdOK.PerformClick()
                                End Sub),
            "OK")
        Assert.Contains("Could not check for updates", Shown(3))
        Assert.Contains("BaseURL=127.0.0.1", File.ReadAllText(p))
        Assert.Equal("proxy.local", SJVars.clsShared.cSettings.sGet("ProxyServer", ""))
        Assert.Equal("v.inc, v.tpl, d.txt, False", ReadOut(p, "list.txt"))
        f.Dispose()
    End Sub
End Class
