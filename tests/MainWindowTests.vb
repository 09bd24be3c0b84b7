''' <summary>
''' Exercises the main window's template list and page tools on small generated projects. Tests
''' press buttons or menu items and call private handlers directly. Dialogs and message boxes are
''' answered through Answering, and OpenedFiles records what would be opened externally. The
''' features covered are tag filtering, rescanning, page details, preview, per-template extensions,
''' keyword suggestion, template creation and copying, bulk text and tag edits, link and image
''' rewriting, CSS and log menus, include archiving, and the About and help text.
''' </summary>
Public Class MainWindowTests
    ''' <summary>
    ''' The word counts are chosen for keyword suggestion: apple four times, banana twice, cherry
    ''' once.
    ''' </summary>
    Private Const Page As String = "[Tags=news,home][include=header_main.inc]<body>apple apple apple apple banana banana cherry</body>"

    <Fact>
    Sub TemplateListRescansFiltersAndShowsTheSelectedPage()
        Dim p As String = NewProject("", "Templates/a.template", Page, "Templates/b.template", "[Tags=misc]b",
            "Includes/header_main.inc", "<TITLE>Page A</TITLE><META name=""description"" content=""Desc A"" /><META name=""keywords"" content=""k1,k2"">")
        Dim f As frmMain = OpenMain(p)
        ' The filter lists every tag from every template once, in sorted order.
        Assert.Equal({"home", "misc", "news"}, f.cmbFilter.Items.Cast(Of String).ToArray)
        f.cmbFilter.Text = "misc"
        f.cmdApplyFilters.PerformClick()
        Assert.Equal("b", f.ListView1.Items.Cast(Of ListViewItem).Single.Text)
        ' The filter is cleared before rescanning so that the new c.template is listed.
        f.cmbFilter.Text = ""
        File.WriteAllText(Path.Combine(Path.GetDirectoryName(p), "Templates", "c.template"), "c")
        f.mnuRescan.PerformClick()
        Assert.Equal(3, f.ListView1.Items.Count)
        f.cmdGenAll.PerformClick()
        SelectItems(f, "a")
        CallPrivate(f, "ShowDesc")
        ' Title, description and keywords come from header_main.inc's tags. The tags keep their
        ' template order, and the extension falls back to .html.
        Assert.Equal({"Page A", "Desc A", "k1,k2", "news,home", ".html"}, {f.txtPageTitle.Text, f.txtDesc.Text, f.txtKeywords.Text, f.txtTags.Text, f.txtExt.Text})
        f.Dispose()
    End Sub

    <Fact>
    Sub PreviewOpensThePageInTheBrowserOrInIE()
        Dim p As String = NewProject("", "Templates/a.template", "A")
        Dim f As frmMain = OpenMain(p)
        SelectItems(f, "a")
        ' Drains earlier records so that the later checks see only this test's opens.
        OpenedFiles()
        CallPrivate(f, "cmdPreview_Click", f.cmdPreview, EventArgs.Empty)
        Dim Html As String = Path.Combine(Path.GetDirectoryName(p), "a.html")
        Assert.Equal("A", File.ReadAllText(Html))
        Assert.Contains("xdg-open " & Html, OpenedFiles())
        ' The same handler picks Internet Explorer when the sender is the IE button.
        CallPrivate(f, "cmdPreview_Click", f.cmdPreviewInIE, EventArgs.Empty)
        Assert.Contains("Iexplore.exe " & Html, OpenedFiles())
        f.Dispose()
    End Sub

    <Fact>
    Sub ExtensionIsSetAndClearedForSelectedTemplates()
        Dim p As String = NewProject("", "Templates/blog/a.template", "A")
        Dim f As frmMain = OpenMain(p)
        SelectItems(f, "blog/a")
        f.txtExt.Text = ".php"
        f.cmdSetExt.PerformClick()
        ' The setting key uses the bare template name, without its blog folder.
        Assert.Contains("Ext_a=.php", File.ReadAllText(p))
        CallPrivate(f, "Generate", True)
        ' The compiled page keeps the template's subfolder.
        Assert.Equal("A", ReadOut(p, "blog/a.php"))
        f.cmdClearExt.PerformClick()
        Assert.DoesNotContain("Ext_a", File.ReadAllText(p))
        f.Dispose()
    End Sub

    <Fact>
    Sub KeywordsAreSuggestedAndSetInPlaceOrInARenamedHeader()
        Dim p As String = NewProject("", "Templates/a.template", Page, "Includes/header_main.inc", "<head><title>T</title></head>")
        Dim f As frmMain = OpenMain(p)
        SelectItems(f, "a")
        f.cmdSuggest.PerformClick()
        ' The first suggestion gives only words that repeat: apple and banana.
        Assert.Equal("apple,banana", f.txtSuggested.Text)
        f.Button3.PerformClick()
        ' The second button widens the list to include cherry, which appears once.
        Assert.Equal("apple,banana,cherry", f.txtSuggested.Text)
        f.cmdSetKwd.PerformClick()
        ' The header has no keywords tag, so one is inserted after the title, following a blank
        ' line and an indent.
        Assert.Contains("<title>T</title>" & vbCrLf & vbCrLf & "    <META name=""keywords"" content=""apple,banana,cherry"">", ReadOut(p, "Includes/header_main.inc"))
        f.txtSuggested.Text = "pear"
        ' With renaming on, the keywords go into a new header_a.inc. The template is pointed at
        ' that file and the page is rebuilt.
        f.chkRename.Checked = True
        f.cmdSetKwd.PerformClick()
        Assert.Contains("content=""pear""", ReadOut(p, "Includes/header_a.inc"))
        Assert.Contains("[include=header_a.inc]", ReadOut(p, "Templates/a.template"))
        Assert.Contains("content=""pear""", ReadOut(p, "a.html"))
        f.Dispose()
    End Sub

    <Fact>
    Sub NewTemplateAndCopyTemplate()
        Dim p As String = NewProject("Ext_a=.htm" & vbLf, "Templates/a.template", "A")
        Dim Folder As String = Path.Combine(Path.GetDirectoryName(p), "Templates")
        Dim f As frmMain = OpenMain(p)
        Answering(Sub() f.mnuNewTemplate.PerformClick(), Path.Combine(Folder, "new.template"))
        Assert.Equal("", File.ReadAllText(Path.Combine(Folder, "new.template")))
        SelectItems(f, "a")
        Answering(Sub() f.mnuCopyTemplate.PerformClick(), Path.Combine(Folder, "copy.template"))
        Assert.Equal("A", File.ReadAllText(Path.Combine(Folder, "copy.template")))
        Assert.Equal({"a", "copy", "new"}, f.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).OrderBy(Function(s) s).ToArray)
        ' The copy inherits the source's Ext_a extension under its own name.
        Assert.Equal(".htm", cGen.CompiledExtension("copy"))
        f.Dispose()
    End Sub

    <Fact>
    Sub TextAndTagsAreAddedToSelectedTemplates()
        Dim p As String = NewProject("", "Templates/a.template", "[Tags=x]" & vbCrLf & "A", "Templates/b.template", "B")
        Dim f As frmMain = OpenMain(p)
        SelectItems(f, "a")
        Answering(Sub() f.AddTextToSelectedToolStripMenuItem.PerformClick(), "TOP")
        Answering(Sub() f.AddTagsToSelectedTemplatesToolStripMenuItem.PerformClick(), "t1,t2")
        ' New tags merge into the existing Tags line, and the text goes after it with blank lines
        ' on both sides. b is untouched because it was not selected.
        Assert.Equal("[Tags=x,t1,t2]" & vbCrLf & vbCrLf & "TOP" & vbCrLf & vbCrLf & "A", ReadOut(p, "Templates/a.template"))
        Assert.Equal("B", ReadOut(p, "Templates/b.template"))
        f.Dispose()
    End Sub

    <Fact>
    Sub LinkTitlesImageAltAndTidyMetaRewriteTemplatesAndIncludes()
        Dim p As String = NewProject("", "Templates/a.template", "<a href=""x.html"">Home <b>page</b></a><a href=""y"" title='t'>Y</a>",
            "Includes/i.inc", "<img src=""img/logo.png"" width=""1""><img src='b.gif' alt='b'><META name=""keywords"" content=""a, b., c"">")
        Dim f As frmMain = OpenMain(p)
        Answering(Sub() f.mnuAddTitlesToLinks.PerformClick(), "Yes")
        Answering(Sub() f.mnuAddAltToImages.PerformClick(), "Yes")
        Answering(Sub() f.mnuTidyMeta.PerformClick(), "Yes")
        ' The title is taken from the link text with the markup characters removed, so
        ' "<b>page</b>" becomes "bpageb". A link that already has a title is left alone.
        Assert.Equal("<a href=""x.html"" title='Home bpageb'>Home <b>page</b></a><a href=""y"" title='t'>Y</a>", ReadOut(p, "Templates/a.template"))
        ' The alt text is the file name from src, and an existing alt is kept. The keyword tidy
        ' removes the spaces after commas and the trailing periods.
        Assert.Equal("<img src=""img/logo.png"" width=""1"" alt='logo.png'><img src='b.gif' alt='b'><META name=""keywords"" content=""a,b,c"">", ReadOut(p, "Includes/i.inc"))
        f.Dispose()
    End Sub

    <Fact>
    Sub CssMenuOpensTheProjectsCssFile()
        Dim p As String = NewProject("", "style.css", "body{}", "Templates/a.template", "A")
        Dim f As frmMain = OpenMain(p)
        Assert.True(f.mnuCSSFiles.Available OrElse f.mnuCSSFiles.Visible OrElse f.mnuCSSFiles.DropDownItems.Count = 1)
        OpenedFiles()
        f.mnuCSSFiles.DropDownItems(0).PerformClick()
        Assert.Contains(Path.Combine(Path.GetDirectoryName(p), "style.css"), OpenedFiles())
        f.Dispose()
    End Sub

    <Fact>
    Sub UnusedIncludesAreArchived()
        Dim p As String = NewProject("", "Templates/a.template", "[include=used.inc]", "Includes/used.inc", "u", "Includes/unused.inc", "x")
        Dim f As frmMain = OpenMain(p)
        Dim Shown = Answering(Sub() f.ArchiveUnusedIncludeFilesToolStripMenuItem.PerformClick())
        Assert.Contains("Moved 1 unused files", Shown.Single)
        ' Only the include that no template references is moved into Includes/Archives.
        Assert.Equal("x", ReadOut(p, "Includes/Archives/unused.inc"))
        Assert.True(File.Exists(Path.Combine(Path.GetDirectoryName(p), "Includes", "used.inc")))
        f.Dispose()
    End Sub

    <Fact>
    Sub LogAboutUsageAndSiteLinks()
        Dim f As frmMain = OpenMain(NewProject(""))
        OpenedFiles()
        f.ViewLogFileToolStripMenuItem.PerformClick()
        Assert.Contains("log.txt", OpenedFiles())
        Dim Shown = Answering(Sub()
                                  f.mnuAbout.PerformClick()
                                  f.mnuHelpFile.PerformClick()
                              End Sub)
        ' The first message is About and the second is the help usage text.
        Assert.Contains("yGen2 2.0.1", Shown(0))
        Assert.Contains("/AUTO project.ygen2", Shown(1))
        ' Guards against a doubled usage prefix.
        Assert.DoesNotContain("Usage: Usage", Shown(1))
        f.mnuYgenSite.PerformClick()
        Assert.Contains("http://www.softwaremaker.example/yGen2.html", OpenedFiles())
        f.Dispose()
    End Sub
End Class
