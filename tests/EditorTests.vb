''' <summary>
''' Tests the template editor opened from the main form's list. The areas covered are tag colouring,
''' formatting and insert tools, file drops, markup checks, saving, find and replace, following
''' includes and linked files, and generate and preview. OpenEditor builds a project holding
''' a.template and the include head.inc, opens the main form and then an editor on a.template;
''' EditTemplate opens further editors the same way. Open editors are held in colEditing, keyed by
''' file path, and a successful save takes its editor out of it.
''' </summary>
Public Class EditorTests
    ''' <summary>
    ''' Files are extra path and content pairs added after a.template and head.inc. The main form
    ''' comes back through f so the test can dispose it, and colEditing is emptied so the editor
    ''' opened here is its first entry.
    ''' </summary>
    Private Shared Function OpenEditor(ByRef f As frmMain, ByVal Template As String, ParamArray Files As String()) As frmEditor
        Dim p As String = NewProject("", {"Templates/a.template", Template, "Includes/head.inc", "H"}.Concat(Files).ToArray)
        f = OpenMain(p)
        colEditing.Clear()
        ' As at start, before any Generate.
        WebSiteUrl = Nothing
        Dim ed As frmEditor = EditTemplate(f, "a")
        Assert.True(ed.Visible)
        Return ed
    End Function

    ''' <summary>
    ''' Double-clicking the selected list item opens an editor. The newest one is the last entry of
    ''' colEditing, which counts from 1 as a VB Collection does.
    ''' </summary>
    Private Shared Function EditTemplate(ByVal f As frmMain, ByVal Name As String) As frmEditor
        SelectItems(f, Name)
        CallPrivate(f, "ListView1_DoubleClick", f.ListView1, EventArgs.Empty)
        Return colEditing(colEditing.Count)
    End Function

    ''' <summary>
    ''' Selects Length characters from the first occurrence of Find, or only places the caret when
    ''' Length is 0. Find must be in the text, because a start of -1 makes Select throw.
    ''' </summary>
    Private Shared Sub Caret(ByVal ed As frmEditor, ByVal Find As String, ByVal Length As Integer)
        ed.RichTextBox1.Select(ed.RichTextBox1.Text.IndexOf(Find), Length)
    End Sub

    <Fact>
    Sub EditorColoursFormatsInsertsAndSaves()
        Dim f As frmMain = Nothing
        Dim ed As frmEditor = OpenEditor(f, "[include=head.inc][var v=1]word $PAGEURL", "Templates/b.template", "[var other=1]b")
        ' Before any edit, a.html is expected to hold head.inc's text in place of the include and
        ' nothing for the var tag. $PAGEURL becomes the page's own name, a.html.
        Assert.Equal("Hword a.html", ReadOut(modConst.ProjectFile, "a.html"))
        ' A caret inside a tag is expected to pick up that tag's colour, one colour for includes
        ' and another for vars.
        Caret(ed, "head", 0)
        Assert.Equal(IncludeColour.ToArgb, ed.RichTextBox1.SelectionColor.ToArgb)
        Caret(ed, "v=1", 0)
        Assert.Equal(VarColour.ToArgb, ed.RichTextBox1.SelectionColor.ToArgb)
        Caret(ed, "word", 4)
        ed.tsbBold.PerformClick()
        ' Bolding inserts tags, so the word is found and selected again before colouring, and the
        ' font tag ends up inside the bold one.
        Caret(ed, "word", 4)
        ed.ColorDialog1.Color = Color.Red
        Answering(Sub() ed.tsbColour.PerformClick(), "OK")
        Assert.Contains("<b><font color = '#FF0000'>word</font></b>", ed.RichTextBox1.Text)
        ed.RichTextBox1.Select(0, 0)
        ' The table wizard, answered OK, inserts its default table at the caret and must leave the
        ' editor usable.
        Answering(Sub() ed.TableWizardToolStripMenuItem.PerformClick(), "OK")
        Assert.True(Usable(ed))
        Assert.StartsWith("<table Border=0 Width=100% cellpadding=5 cellspacing=0>" & vbCrLf & "<tr>" & vbCrLf & "<td align=left valign=top>Cell</td>", ed.RichTextBox1.Text)
        ed.RichTextBox1.Select(0, 0)
        ' The include picker is answered with a full path, yet the inserted tag names only the
        ' file, head.inc.
        Answering(Sub() ed.tsbPickInc.PerformClick(), Path.Combine(cPaths.GetIncludePath, "head.inc"))
        ' Each insertion leaves the caret after itself. So includeif, the var template and the [v]
        ' reference line up in that order, ahead of the include added first.
        ed.RichTextBox1.Select(0, 0)
        ed.tsbIncIf.PerformClick()
        ed.ToolStripButton1.PerformClick()
        ' The first entry of the vars menu is v, declared in this template, while b's editor lists
        ' only its own var, other.
        CType(ed.tssVars.DropDownItems(0), ToolStripMenuItem).PerformClick()
        Assert.StartsWith("[includeif VARNAME,IfSet.inc,(IfNotSet.inc)][var X=Value][v][include=head.inc]<table", ed.RichTextBox1.Text)
        Assert.Equal("other", EditTemplate(f, "b").tssVars.DropDownItems.Cast(Of ToolStripItem).Single.Text)
        Assert.True(ed.RichTextBox1.AllowDrop)
        Dim Drop As New DataObject(DataFormats.FileDrop, {Path.Combine(cPaths.ProjectPath, "images", "a.png"), Path.Combine(cPaths.ProjectPath, "doc.pdf")})
        ed.RichTextBox1.Select(0, 0)
        ' Dropping files inserts one line each at the caret: an image tag for the png and a link
        ' for the other file. Both use a path from the project root and the file name as alt or
        ' title.
        CallPrivate(ed, "RichTextBox1_DragDrop", ed.RichTextBox1, New DragEventArgs(Drop, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
        Assert.StartsWith("<img src='/images/a.png' alt='a.png'>" & vbCrLf & "<a href='/doc.pdf' title='doc.pdf'>link text</a>" & vbCrLf, ed.RichTextBox1.Text)
        ' Validation is expected to report the counts of opening and closing table tags, one of
        ' each here.
        Dim Shown = Answering(Sub() ed.ValidateMarkupToolStripMenuItem.PerformClick())
        Assert.Contains("<Table> 1  </Table> 1", Shown.Single)
        ' Kept to check that the later successful save writes exactly this text.
        Dim Text As String = ed.RichTextBox1.Text
        ' A save that fails is reported and the editor stays open.
        Dim Tpl As String = Path.Combine(cPaths.GetTemplatePath, "a.template")
        ' A folder with the template's name makes writing the file fail.
        File.Delete(Tpl)
        Directory.CreateDirectory(Tpl)
        Shown = Answering(Sub() CallPrivate(ed, "cmdSave_Click", ed.cmdSave, EventArgs.Empty))
        Assert.Contains("Could not save", Shown.Single)
        Assert.True(ed.Visible)
        Directory.Delete(Tpl)
        ' With the folder gone the save succeeds, which hides the editor and drops it from
        ' colEditing.
        CallPrivate(ed, "cmdSave_Click", ed.cmdSave, EventArgs.Empty)
        Assert.False(colEditing.Contains(Path.Combine(cPaths.GetTemplatePath, "a.template")))
        Assert.False(ed.Visible)
        Assert.Equal(Text, ReadOut(modConst.ProjectFile, "Templates/a.template"))
        f.Dispose()
    End Sub

    <Fact>
    Sub EditorFindsReplacesFollowsIncludesGeneratesAndPreviews()
        Dim f As frmMain = Nothing
        Dim ed As frmEditor = OpenEditor(f, "cat [include=head.inc] Cat cat <link href='/style.css'>", "style.css", "body{}")
        Dim Found As New List(Of Integer)
        ' Find ignores case until chkCase is set. In "cat [include=head.inc] Cat cat ..." the
        ' first find selects index 0, the second selects the Cat at 23, and Previous goes back to
        ' 0. The case-sensitive Replace All then turns both lower-case cat into dog and keeps Cat.
        Answering(Sub() ed.FindF3ToolStripMenuItem.PerformClick(),
            New Action(Of Form)(Sub(x)
                                    Dim Find As Lorbeto.frmFind = x
                                    Find.txtFind.Text = "cat"
                                    Find.cmdFind.PerformClick()
                                    Find.cmdFind.PerformClick()
                                    Found.Add(ed.RichTextBox1.SelectionStart)
                                    Find.cmdPrevious.PerformClick()
                                    Found.Add(ed.RichTextBox1.SelectionStart)
                                    Find.txtReplace.Text = "dog"
                                    Find.chkCase.Checked = True
                                    Find.cmdReplaceAll.PerformClick()
                                    Find.cmdClose.PerformClick()
                                End Sub))
        Assert.Equal({23, 0}, Found.ToArray)
        Assert.StartsWith("dog [include=head.inc] Cat dog", ed.RichTextBox1.Text)
        Caret(ed, "head.inc", 0)
        ' Double-clicking an include name opens that include in its own editor, keyed by its path
        ' under the include folder.
        CallPrivate(ed, "RichTextBox1_DoubleClick", ed.RichTextBox1, EventArgs.Empty)
        Assert.True(colEditing.Contains(Path.Combine(cPaths.GetIncludePath, "head.inc")))
        Dim Inc As frmEditor = colEditing(Path.Combine(cPaths.GetIncludePath, "head.inc"))
        Assert.Equal("H", Inc.RichTextBox1.Text)
        Inc.RichTextBox1.Text = "Head"
        ' Saved so that the generate below is expected to use Head in place of H.
        CallPrivate(Inc, "cmdSave_Click", Inc.cmdSave, EventArgs.Empty)
        Caret(ed, "style.css", 0)
        ' A site-relative href is expected to open the file of that name under the project folder.
        CallPrivate(ed, "RichTextBox1_DoubleClick", ed.RichTextBox1, EventArgs.Empty)
        Assert.True(colEditing.Contains(Path.Combine(cPaths.ProjectPath, "style.css")))
        CallPrivate(ed, "cmdGenerate_Click", ed.cmdGenerate, EventArgs.Empty)
        ' a.html is expected to carry the replacements made in the editor and the saved include
        ' text.
        Assert.Equal("dog Head Cat dog <link href='/style.css'>", ReadOut(modConst.ProjectFile, "a.html"))
        OpenedFiles()
        ' Preview is expected to open a.html, and the folder menu item the project folder.
        CallPrivate(ed, "cmdPreview_Click", ed.cmdPreview, EventArgs.Empty)
        Assert.Contains("a.html", OpenedFiles())
        ed.OpenProjectFolderToolStripMenuItem.PerformClick()
        Assert.Contains(cPaths.ProjectPath, OpenedFiles())
        ' The Constants message lists placeholders such as $PAGEURL, and the Usage message
        ' explains double-clicking. They come back in that order.
        Dim Shown = Answering(Sub()
                                  ed.ConstantsToolStripMenuItem.PerformClick()
                                  ed.UsageToolStripMenuItem.PerformClick()
                              End Sub)
        Assert.Contains("$PAGEURL", Shown(0))
        Assert.Contains("Double-click includes", Shown(1))
        ' Replace at the caret, then replace adjacent matches with nothing.
        ed.RichTextBox1.Text = "ababab x"
        ' Replace changes only the match at the caret, so "ababab x" becomes "Zabab x". Replace
        ' All with empty text then removes the two adjacent "ab", leaving "Z x".
        ed.RichTextBox1.Select(0, 0)
        Dim Texts As New List(Of String)
        Answering(Sub() ed.FindF3ToolStripMenuItem.PerformClick(),
            New Action(Of Form)(Sub(x)
                                    Dim Find As Lorbeto.frmFind = x
                                    Find.txtFind.Text = "ab"
                                    Find.txtReplace.Text = "Z"
                                    Find.cmdReplace.PerformClick()
                                    Texts.Add(ed.RichTextBox1.Text)
                                    Find.txtReplace.Text = ""
                                    Find.cmdReplaceAll.PerformClick()
                                    Texts.Add(ed.RichTextBox1.Text)
                                    Find.cmdClose.PerformClick()
                                End Sub))
        Assert.Equal({"Zabab x", "Z x"}, Texts.ToArray)
        ' A link start with no ">" after it is reported, not searched for ever.
        ed.RichTextBox1.Text = "x <a href"
        Shown = Answering(Sub() ed.cmdUpdateMarkup.PerformClick())
        Assert.Contains("have not been closed", Shown.Single)
        f.Dispose()
    End Sub
End Class
