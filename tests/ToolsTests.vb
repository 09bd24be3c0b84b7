''' <summary>
''' Checks that copy-and-renumber, confirmed with Yes, makes numbered copies of the sample template
''' and its include files. In the copies, @@@ becomes the page number, and @@-1 and @@+1 become its
''' neighbours, as in p53 prev 52 next 54.
''' </summary>
Public Class ToolsTests
    <Fact>
    Sub CopyAndRenumberMakesNumberedCopiesOfTheSampleAndItsIncludes()
        Dim p As String = NewProject("", "Hal1Sample_@@@.template", "p@@@ prev @@-1 next @@+1", "content_Hal1Sample_@@@.inc", "c@@@", "header_Hal1Sample_@@@.inc", "h@@@")
        Dim f As frmMain = OpenMain(p)
        Dim Shown = Answering(Sub() CallPrivate(f, "cmdCopyRenum_Click", f.cmdCopyRenum, EventArgs.Empty), "Yes", "OK")
        Assert.Equal(2, Shown.Count)
        Assert.Contains("New files created", Shown(1))
        Assert.Equal("p53 prev 52 next 54", ReadOut(p, "Hal1Sample_53.template"))
        Assert.Equal("c01", ReadOut(p, "content_Hal1Sample_01.inc"))
        Assert.Equal("h07", ReadOut(p, "header_Hal1Sample_07.inc"))
        f.Dispose()
    End Sub
End Class
