''' <summary>
''' Drives full and selected builds through the main form's buttons and checks the written pages.
''' Each test builds a throwaway project from settings text plus path and content pairs, opens it in
''' the form, clicks a generate button, and reads the output back. The tests cover include and
''' includeif expansion, local and global variables, per-template extensions, URL tokens, the
''' after-compile script, missing includes, and version files built from IniFiles.txt.
''' </summary>
Public Class GenerateTests
    <Fact>
    Sub GenerateAllBuildsPagesFromTemplatesIncludesAndVariables()
        Dim p As String = NewProject("Extension=.htm" & vbLf & "Ext_b=.php" & vbLf & "WEBSITEURL=http://site.example/" & vbLf & "RunAfterCompile=" & Path.Combine(Path.GetTempPath, "none") & vbLf,
            "Templates/a.template", "[Tags=x][var side=1][var n=Random(3,3)][include=head.inc][includeif side, on.inc, off.inc][includeif nope, on.inc, off.inc]{n} [g] $PAGEURL $FULLURL",
            "Templates/b.template", "[include=head.inc]b",
            "Includes/head.inc", "<title>T [var g=local]</title>",
            "Includes/on.inc", "ON ", "Includes/off.inc", "OFF ",
            "yGen_Globals.txt", "g, global" & vbCrLf & "h, 2")
        Dim f As frmMain = OpenMain(p)
        f.cmdGenAll.PerformClick()
        ' Directives leave no text, and head.inc's local g hides the global g. side is defined, so
        ' on.inc is used; nope is not, so off.inc is used. n is 3 because Random(3,3) has one
        ' possible value.
        Assert.Equal("<title>T </title>ON OFF 3 local a.htm http://site.example/a.htm", ReadOut(p, "a.htm"))
        ' Ext_b overrides the project-wide .htm, so b is written as b.php.
        Assert.Equal("<title>T </title>b", ReadOut(p, "b.php"))
        Assert.Equal("Compilation successful", f.tsbStatus.Text)
        f.Dispose()
    End Sub

    <Fact>
    Sub GlobalsAndRunAfterCompile()
        Dim Marker As String = Path.Combine(NewFolder(), "ran")
        Dim Script As String = Path.Combine(NewFolder(), "after.sh")
        WriteScript(Script, "touch '" & Marker & "'")
        ' A stray "]" before the first name, a space inside the brackets, and the time in minutes.
        Dim p As String = NewProject("RunAfterCompile=" & Script & vbLf, "Templates/a.template", "] [g]{h} [g ] $FILECHANGE", "yGen_Globals.txt", "g, global" & vbCrLf & "h, 2")
        Dim f As frmMain = OpenMain(p)
        ' The minute is taken before and after generation, so a build that crosses a minute
        ' boundary still matches one of the two.
        Dim Before As String = Format(Now, "yyyyMMdd;HHmm0000")
        f.cmdGenAll.PerformClick()
        Assert.Contains(ReadOut(p, "a.html"), {"] global2 global " & Before, "] global2 global " & Format(Now, "yyyyMMdd;HHmm0000")})
        ' Polls for the marker, because the script may finish after the click returns.
        Assert.True(WaitForFile(Marker))
        f.Dispose()
    End Sub

    <Fact>
    Sub MissingIncludeIsReportedAndCreatedEmpty()
        Dim p As String = NewProject("", "Templates/a.template", "x[include=gone.inc]y")
        Dim f As frmMain = OpenMain(p)
        SelectItems(f, "a")
        Dim Shown = Answering(Sub() f.cmdGenSelected.PerformClick())
        Assert.Contains("gone.inc not found in a.template", Shown.Single)
        ' The missing include expands to nothing and is then created as an empty file.
        Assert.Equal("xy", ReadOut(p, "a.html"))
        Assert.Equal("", ReadOut(p, "Includes/gone.inc"))
        f.Dispose()
    End Sub

    <Fact>
    Sub VersionFilesAreWrittenFirstWhenSet()
        Dim p As String = NewProject("DoVersionsFirst=1" & vbLf,
            "IniFiles.txt", "ver.inc, ver.tpl, app_current.txt, False" & vbLf & "one.inc, one.tpl, one_current.txt, False" & vbLf,
            "one.tpl", "[$APPMAJOR.$APPMINOR] $FILE", "one_current.txt", "Single line",
            "ver.tpl", "v$APPMAJOR.$APPMINOR.$APPREVISION $URL $DETAILS",
            "app_current.txt", "2.1.5" & vbCrLf & "http://x.example/app@@@.zip",
            "app_details.txt", "Fixes",
            "Templates/a.template", "[include=ver.inc]")
        Dim f As frmMain = OpenMain(p)
        f.cmdGenAll.PerformClick()
        ' ver.inc is built from app_current.txt before the page includes it. The @@@ in the URL
        ' becomes the version digits without dots: 2.1.5 gives 215.
        Assert.Equal("v2.1.5 http://x.example/app215.zip Fixes", ReadOut(p, "a.html"))
        ' one_current.txt has a single line, so major and minor are empty and give "[.]".
        Assert.Equal("[.] Single line", ReadOut(p, "Includes/one.inc"))
        f.Dispose()
    End Sub
End Class
