Imports SJVars

''' <summary>
''' The rules the jobs rest on: settings sets, file patterns and paths, tag extraction, the
''' password wrapping, and the generator's own parsing.
''' </summary>
Public Class RulesTests
    <Fact>
    Sub SettingsSetsAreNumberedFromOneAndCloseGaps()
        ' Settings sets are numbered from 1 and have case-insensitive names. The second a is
        ' dropped, and deleting a closes the gap, leaving b at 1 and c at 2.
        Init()
        Dim s As New Lorbeto.clsSettings(clsShared.cLog)
        s.AddToSet("TAGS", "a") : s.AddToSet("TAGS", "b") : s.AddToSet("TAGS", "a") : s.AddToSet("TAGS", "c")
        s.DeleteFromSetByValue("TAGS", "a")
        Assert.Equal(2, s.SetCount("TAGS"))
        Assert.Equal({"b", "c"}, {s.sGet("tags_1", ""), s.sGet("TAGS_2", "")})
        ' A checked CheckState is saved as "1" and True as "True".
        s.sSet("Chk", CheckState.Checked)
        s.sSet("Flag", True)
        ' The sub folder does not exist yet, so SaveSettings must create it.
        Dim f As String = Path.Combine(NewFolder(), "sub", "x.ini")
        s.SaveSettings(f)
        Dim t As New Lorbeto.clsSettings(clsShared.cLog)
        t.LoadSettings(f)
        Assert.Equal({"1", "True", "c", "dflt"}, {t.sGet("CHK", 0), t.sGet("flag", False), t.RetrieveWithDefault("TAGS_2", ""), t.sGet("none", "dflt")})
        t.DeleteASet("TAGS")
        Assert.Equal(0, t.SetCount("TAGS"))
        ' Loading a file that does not exist leaves no settings, so the default is returned.
        t.LoadSettings(f & ".missing")
        Assert.Equal("", t.sGet("Chk", ""))
    End Sub

    <Fact>
    Sub FilePatternsAndRelativePaths()
        Dim d As String = NewFolder()
        For Each n As String In {"a.template", "b.HTML", "c.inc", "sub/d.template"}
            Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(d, n)))
            File.WriteAllText(Path.Combine(d, n), "")
        Next
        Dim Names = Function(Patterns As String, Recursed As Boolean)
                        Dim c As New Collection
                        If Recursed Then clsShared.cFile.FillFilesRecursed(d, Patterns, c) Else clsShared.cFile.FillFiles(d, Patterns, c)
                        Return String.Join(",", c.Cast(Of String))
                    End Function
        ' Patterns are split on semicolons or spaces, and the asterisk is optional. Extensions
        ' match regardless of case, as with b.HTML, and an empty pattern matches all files.
        Assert.Equal("a.template,b.HTML", Names("*.template;*.html", False))
        Assert.Equal("a.template,c.inc", Names(".template .inc", False))
        Assert.Equal("a.template,b.HTML,c.inc", Names("", False))
        ' Recursed results are relative paths with forward slashes.
        Assert.Equal("a.template,sub/d.template", Names("*.template", True))
        Dim Missing As New Collection
        ' A folder that does not exist yields an empty collection.
        clsShared.cFile.FillFiles(Path.Combine(d, "none"), "*.*", Missing)
        Assert.Equal(0, Missing.Count)
        Dim cf = clsShared.cFile
        ' The path helpers accept both / and \ as separators.
        Assert.Equal({"C:\site\pages", "home.template", "C:\site\pages\home", ".template", "pages/home"},
                     {cf.PathOnly("C:\site\pages\home.template"), cf.FileOnly("x/y\home.template"), cf.FileWithoutExt("C:\site\pages\home.template"), cf.ExtOnly("a.b/home.template"), cf.FileWithoutExt("pages/home")})
    End Sub

    <Fact>
    Sub TagsAreExtractedAndStrippedIgnoringCase()
        Dim h = clsShared.cHtml
        ' Tag matching ignores case, and only the first pair is returned.
        Assert.Equal("Home", h.ExtractBetweenTags("<TITLE>Home</title><title>x</title>", "<title>", "</TITLE>"))
        ' Without a closing tag the result is empty.
        Assert.Equal("", h.ExtractBetweenTags("<title>Home", "<title>", "</title>"))
        Dim s As String = "[Tags=a]x[TAGS=b]y[tags=c"
        h.StripBetweenTags(s, "[Tags", "]")
        ' Every closed [Tags…] is removed regardless of case. The unterminated one stays.
        Assert.Equal("xy[tags=c", s)
        s = "<p>a &amp; <b>b</b></p>"
        h.HTMLToPlainText(s)
        ' Markup is removed and entities are decoded.
        Assert.Equal("a & b", s)
    End Sub

    <Fact>
    Sub PasswordsWrapAndUnwrap()
        ' Both wrappers round-trip non-ASCII text, spaces and the empty string.
        For Each pw As String In {"secret", "pässwörd with spaces", ""}
            Assert.Equal(pw, clsShared.cDecrypt.DecryptWithUnwrapW(clsShared.cEncrypt.EncryptThenWrapW(pw)))
            Assert.Equal(pw, clsShared.cDecrypt.DecryptWithUnwrap(clsShared.cEncrypt.EncryptThenWrap(pw)))
        Next
        Assert.NotEqual("secret", clsShared.cEncrypt.EncryptThenWrapW("secret"))
        ' Input that cannot be unwrapped gives an empty string.
        Assert.Equal("", clsShared.cDecrypt.DecryptWithUnwrapW("not base64!"))
    End Sub

    <Fact>
    Sub GeneratorParsesIncludeIfsVariablesGlobalsAndSummaries()
        Init()
        Dim v0 As String = "", i1 As String = "", i2 As String = ""
        ' Spaces after commas are trimmed, and a missing second include becomes empty.
        cGen.ExtractIncludeIf("[includeif Side, a.inc, b.inc]", v0, i1, i2)
        Assert.Equal({"Side", "a.inc", "b.inc"}, {v0, i1, i2})
        cGen.ExtractIncludeIf("[includeif Side,a.inc]", v0, i1, i2)
        Assert.Equal({"Side", "a.inc", ""}, {v0, i1, i2})
        cVars.Clear()
        Dim t As String = "[var a=1]x[var a = 2][var b=]y"
        ' A later declaration replaces an earlier one, spaces around = are trimmed, and an empty
        ' value is allowed.
        cGen.ExtractVarDeclarations(t, True)
        Assert.Equal("xy", t)
        Assert.Equal({"2", ""}, {cVars("a").Value, cVars("b").Value})
        ' <a> becomes the variable's value, and an unknown name becomes empty.
        Assert.Equal("menu_2.inc", cGen.ReplaceIncludeFilenameVars("menu_<a>.inc"))
        Assert.Equal("menu_.inc", cGen.ReplaceIncludeFilenameVars("menu_<zz>.inc"))
        ' A line with fewer than two fields is dropped, and X replaces x because names ignore
        ' case.
        cGen.StringToGlobals("x, 1, 2" & vbLf & "noline" & vbCrLf & "X, 3")
        Assert.Equal("X, 3", cGen.GlobalsToString.Trim)
        Dim n As New clsNewsItem With {.strStory = "One<br>two  <i>three</i> four"}
        ' The story's tags are removed and its spaces collapsed, and then the first N words are
        ' kept. With N at 0 the result is empty.
        Assert.Equal({"One two three", ""}, {n.Summary(3), n.Summary(0)})
    End Sub

    <Fact>
    Sub CacheRereadsAChangedFile()
        Dim f As String = Path.Combine(NewFolder(), "x.inc")
        Dim c As New clsCache
        ' A file that does not exist reads as "-1".
        Assert.Equal("-1", c.ReadFileOrCache(f))
        File.WriteAllText(f, "one")
        Assert.Equal("one", c.ReadFileOrCache(f))
        File.WriteAllText(f, "two")
        ' The write time is moved forward so that the second write counts as a change even within
        ' timestamp resolution.
        File.SetLastWriteTime(f, Now.AddMinutes(1))
        Assert.Equal("two", c.ReadFileOrCache(f))
        Assert.True(c.Contains(f))
    End Sub
End Class
