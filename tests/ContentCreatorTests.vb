''' <summary>
''' Drives the news content creator from the main form through a scripted run of its dialogs, then
''' checks the files it writes. Items generated from the news0000 source are expected to get the
''' next four-digit numbers, 0001 and 0002. Each gets its own template and include copies, and a
''' place in the summary lists defined by the project settings and the line editor. A last item
''' written straight to disk checks that a full generate still lists it.
''' </summary>
Public Class ContentCreatorTests
    <Fact>
    Sub NewsItemsAreCreatedTaggedAndSummarised()
        ' The news templates keep their source's extension; a first summary row lists only the newest item.
        Dim p As String = NewProject("Ext_news0000=.php" & vbLf & "CC1_INCFILE_1=latest.inc" & vbLf & "CC1_OUTER_1=outer.txt" & vbLf & "CC1_INNER_1=inner.txt" & vbLf & "CC1_TAGS_1=" & vbLf & "CC1_COUNT_1=1" & vbLf,
            "Templates/news0000.template", "[include=header_news0000.inc][include=content_news0000.inc]",
            "Includes/header_news0000.inc", "<title>$NewsBareTitle$</title>", "Includes/content.inc", "C",
            "Includes/content_news0000.inc", "<h1>$NewsTitle$</h1>$NewsDate$ $NewsStory$ $NewsTags$",
            "ContentCreator/outer.txt", "<ul>$inner$</ul>", "ContentCreator/inner.txt", "<li>$NewsNum$ $NewsTitle$ $NewsLink$</li>")
        ' The Ext_news0000 setting gives the .php extension that the created items' links carry.
        ' The CC1 keys describe the first summary row, which writes latest.inc from outer.txt and
        ' inner.txt.
        Dim f As frmMain = OpenMain(p)
        Dim Picked As String = ""
        ' The answers follow the order the prompts appear in. First come the creator window and
        ' the line editor opened by the add handler. Then two OKs answer the two generate
        ' messages. After that come the tag picker and Cancel for the second tag choice. A last OK
        ' answers the refused source include. The Shown indices asserted below follow this order.
        Dim Shown = Answering(Sub() f.mnuContentCreator.PerformClick(),
            New Action(Of Form)(Sub(x)
                                    Dim cc As frmContentCreator = x
                                    ' The date box starts at today's date, written as day, full
                                    ' month name and year.
                                    Assert.Equal(Now.ToString("dd MMMM, yyyy"), cc.txtDate.Text)
                                    ' The line editor answered next saves a row with a count of
                                    ' -1, and news_list.inc is then expected to hold both items.
                                    CallPrivate(cc, "cmdAdd_Click", cc.cmdAdd, EventArgs.Empty)
                                    cc.txtTitle.Text = "First" : cc.txtStory.Text = "Story one" : cc.txtTags.Text = "a, b" : cc.txtDate.Text = "01 January, 2026"
                                    cc.cmdGen.PerformClick()
                                    cc.txtTitle.Text = "Second" : cc.txtStory.Text = "Story two" : cc.txtTags.Text = "b" : cc.txtDate.Text = "02 February, 2026"
                                    cc.cmdGen.PerformClick()
                                    ' The picker is expected to offer each tag once, a and b,
                                    ' although b is on both items. Picking index 1 leaves txtTags
                                    ' as b, and Cancel on the second choice keeps it.
                                    cc.cmdChooseTags.PerformClick()
                                    cc.cmdChooseTags.PerformClick()
                                    Picked = cc.txtTags.Text
                                    ' A source include whose name lacks 0000 is refused with a
                                    ' message, the seventh prompt. The name is set back before the
                                    ' window closes.
                                    cc.txtSourceInclude.Text = "content.inc"
                                    cc.cmdGen.PerformClick()
                                    cc.txtSourceInclude.Text = "content_news0000.inc"
                                    cc.cmdExit.PerformClick()
                                End Sub),
            New Action(Of Form)(Sub(x)
                                    Dim le As frmContentLineEdit = x
                                    le.txtIncludeFile.Text = "news_list.inc" : le.txtOuterTemplate.Text = "outer.txt" : le.txtInnerTemplate.Text = "inner.txt" : le.txtCount.Text = "-1"
                                    le.cmdSave.PerformClick()
                                End Sub),
            "OK", "OK",
            New Action(Of Form)(Sub(x)
                                    Dim pt As frmPickTags = x
                                    Assert.Equal({"a", "b"}, pt.List1.Items.Cast(Of String).ToArray)
                                    pt.List1.SetSelected(1, True)
                                    pt.cmdOK.PerformClick()
                                End Sub), "Cancel", "OK")
        ' Shown(3) is the message after the second generate, and Shown(6) is the refusal.
        Assert.Contains("news0002.template generated", Shown(3))
        Assert.Contains("must contain 0000", Shown(6))
        Assert.Equal("b", Picked)
        ' $NewsTitle$ is written between title markers, while $NewsBareTitle$ in the header gets
        ' the title alone.
        Assert.Contains("<!-- title -->Second<!-- end title -->", ReadOut(p, "Includes/content_news0002.inc"))
        Assert.Equal("<title>First</title>", ReadOut(p, "Includes/header_news0001.inc"))
        ' The copied template's include names are renumbered from 0000 to 0002.
        Assert.Equal("[include=header_news0002.inc][include=content_news0002.inc]", ReadOut(p, "Templates/news0002.template"))
        ' The list runs newest first, and each link is the page name with the .php extension set
        ' for news0000.
        Assert.Equal("<ul><li>0002 Second news0002.php</li><li>0001 First news0001.php</li></ul>", ReadOut(p, "Includes/news_list.inc"))
        Assert.Equal("<ul><li>0002 Second news0002.php</li></ul>", ReadOut(p, "Includes/latest.inc"))
        ' An item whose date has no end marker is still listed.
        File.WriteAllText(Path.Combine(cPaths.GetTemplatePath, "news0003.template"), "[include=content_news0003.inc]")
        File.WriteAllText(Path.Combine(cPaths.GetIncludePath, "content_news0003.inc"), "<!-- title -->Third<!-- end title --><!-- date -->03 March, 2026")
        f.cmdGenAll.PerformClick()
        Assert.Contains("<li>0003 Third news0003.html</li>", ReadOut(p, "Includes/news_list.inc"))
        f.Dispose()
    End Sub
End Class
