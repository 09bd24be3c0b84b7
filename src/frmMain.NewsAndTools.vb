' Builds news listing include files from numbered news templates, and handles the form's
' template-editing, archiving, upload and filter events. GenerateNewsSummaries keeps the templates
' whose names start with the configured prefix. For each one it finds the content include file and
' pulls the title, date, story and tags from marker comments in that file, then sorts the items by
' date. For each configured news source it fills an inner template once per chosen item and wraps
' the result in an outer template. The handlers share the status label, the progress bar and the
' SuppressChange flag.
Imports Lorbeto
Imports SJVars

Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' CCNumber picks the family of project settings ("CC" &amp; CCNumber &amp; ...) that configure
	''' this run; the method returns early, writing nothing, when no template matches or no source
	''' is set.
	''' </summary>
	Public Sub GenerateNewsSummaries(ByVal CCNumber As Short)
		Dim sPath As String
		sPath = cPaths.GetTemplatePath
		Dim colNews As New Collection
		Dim colNewsItems As New Collection
		Dim cNewsItem As clsNewsItem
		Dim sTemp As String
		Dim sContents As String = ""
		Dim iPos1 As Integer
		Dim iPos2 As Integer
		Dim iPos3 As Integer

        ' Only bare file names are collected, so every later read combines them with sPath again.
        clsShared.cFile.FillFiles(sPath, ".template", colNews)

		If colNews.Count = 0 Then Exit Sub

		Dim iTemp As Short
		' The prefix comes from the project setting and defaults to "news".
		Dim sNewsCode As String = cProject.sGet("CC" & CCNumber & "Prefix", "news")

        ' Walks backwards so Remove does not shift items not yet visited. A name survives only if
        ' the prefix starts it (case-insensitive, position 1), and the exact name prefix &
        ' "0000.template" is dropped.
        For iTemp = colNews.Count To 1 Step -1
            If InStr(1, colNews.Item(iTemp), sNewsCode, CompareMethod.Text) <> 1 Then
                colNews.Remove(iTemp)
            ElseIf colNews.Item(iTemp) = sNewsCode & "0000.template" Then
                colNews.Remove(iTemp)
            End If
        Next
        clsShared.cCol.SortSimpleCollection_DeletesKeys(colNews)

        Const sTitleTag As String = "title"
        Const sDateTag As String = "date"
        Const sStoryTag As String = "story"
        Const sTagsTag As String = "tags"
        Dim DateText As String = ""
        Dim sTempNewsInc As String = ""
        Dim sIncPath As String
		sIncPath = cPaths.GetIncludePath

        tsbStatus.Text = "Extracting news data"
        Lorbeto.cDelay.RegularDoEvents()
        tspProgress.Maximum = colNews.Count
        ' Items are taken from last to first, and progress runs 0 to Maximum-1; with 5 templates
        ' the bar shows 0,1,2,3,4.
        For iTemp = colNews.Count To 1 Step -1
            tspProgress.Value = tspProgress.Maximum - iTemp
            cNewsItem = New clsNewsItem
			cNewsItem.Filename = cGen.CompiledFilename(colNews.Item(iTemp))
            ' The number is the last four characters of the name without extension:
            ' "news0012.template" gives "news0012", then "0012", then 12. Val gives 0 when those
            ' characters are not digits.
            cNewsItem.iNum = Val(Strings.Right(clsShared.cFile.FileWithoutExt(colNews.Item(iTemp)), 4))
            clsShared.cFile.ReadTextFile(System.IO.Path.Combine(sPath, colNews.Item(iTemp)), sContents)
            ' The case-sensitive search is for "content_" plus prefix plus the four-digit number,
            ' e.g. "content_news0012"; a template without it yields no item at all.
            iPos1 = InStr(sContents, "content_" & sNewsCode & Format(cNewsItem.iNum, "0000"), CompareMethod.Binary)
            If iPos1 > 0 Then
                ' The text from that point up to, but not including, the next "]" is the include
                ' file name, read from the include folder.
                sTemp = Mid(sContents, iPos1, InStr(iPos1, sContents, "]", CompareMethod.Binary) - iPos1)

                clsShared.cFile.ReadTextFile(System.IO.Path.Combine(sIncPath, sTemp), sTempNewsInc)
                iPos2 = InStr(sTempNewsInc, "<!-- " & sTitleTag & " -->", CompareMethod.Binary)
                If iPos2 > 0 Then
                    iPos3 = InStr(iPos2, sTempNewsInc, "<!-- end " & sTitleTag & " -->", CompareMethod.Binary)
                    If iPos3 > 0 Then
                        ' 14 is the length of "<!-- title -->", so the title starts just after the
                        ' marker and stops before "<!-- end title -->".
                        cNewsItem.Title = Mid(sTempNewsInc, iPos2 + 14, iPos3 - (iPos2 + 14))
                        ' Only the title has its line breaks removed; the story and tags keep
                        ' theirs.
                        cNewsItem.Title = Replace(cNewsItem.Title, vbCr, "")
                        cNewsItem.Title = Replace(cNewsItem.Title, vbLf, "")
                    End If
                End If
                ' The date marker "<!-- date -->" is 13 characters long, hence the offset 13
                ' below.
                iPos2 = InStr(sTempNewsInc, "<!-- " & sDateTag & " -->", CompareMethod.Binary)
                If iPos2 > 0 Then
                    iPos3 = InStr(iPos2, sTempNewsInc, "<!-- end " & sDateTag & " -->", CompareMethod.Binary)
                    ' With no end marker the date is left empty, like a date that does not parse.
                    If iPos3 > 0 Then DateText = Mid(sTempNewsInc, iPos2 + 13, iPos3 - (iPos2 + 13)) Else DateText = ""
                    cNewsItem.strDate = DateText
                    ' Everything up to three characters past the first "pm" is dropped: "2pm, 5
                    ' March 2009" has "pm" at 2, so the text from 5 on, " 5 March 2009", remains.
                    ' The "am" line works the same way.
                    If InStr(cNewsItem.strDate, "pm") > 0 Then cNewsItem.strDate = Mid(cNewsItem.strDate, InStr(cNewsItem.strDate, "pm") + 3) '16th pm
                    If InStr(cNewsItem.strDate, "am") > 0 Then cNewsItem.strDate = Mid(cNewsItem.strDate, InStr(cNewsItem.strDate, "am") + 3)
                    Try
                        ' DateValue keeps only the date part. If the text does not parse, the
                        ' first four letters of each full month name followed by a space are
                        ' replaced with the full name (with September, "Sept 3 2010" becomes
                        ' "September 3 2010"), and TryParse is tried once more. Short names such
                        ' as "May" are unchanged by this.
                        If IsDate(cNewsItem.strDate) Then
                            cNewsItem.dDate = DateValue(cNewsItem.strDate)
                        Else
                            For iTemp2 As Integer = 1 To 12
                                cNewsItem.strDate = Replace(cNewsItem.strDate, Strings.Left(clsShared.cDateSubs.FullEnglishMonthNames(iTemp2), 4) & " ", clsShared.cDateSubs.FullEnglishMonthNames(iTemp2) & " ")
                            Next
                            Dim dNewDate As Date
                            ' A failed parse leaves dDate as clsNewsItem holds it, and the
                            ' exceptions below are swallowed, so one bad date does not stop the
                            ' run.
                            If Date.TryParse(cNewsItem.strDate, dNewDate) Then cNewsItem.dDate = dNewDate
                        End If
                    Catch ex As System.InvalidCastException
                    Catch ex As System.Exception
                    End Try
                End If
                ' "<!-- story -->" is 14 characters long, the same offset as the title.
                iPos2 = InStr(sTempNewsInc, "<!-- " & sStoryTag & " -->", CompareMethod.Binary)
                If iPos2 > 0 Then
                    iPos3 = InStr(iPos2, sTempNewsInc, "<!-- end " & sStoryTag & " -->", CompareMethod.Binary)
                    If iPos3 > 0 Then
                        cNewsItem.strStory = Mid(sTempNewsInc, iPos2 + 14, iPos3 - (iPos2 + 14))
                    End If
                End If

                colNewsItems.Add(cNewsItem)

                ' "<!-- tags -->" is 13 characters long; tags are kept as raw text and later
                ' matched by substring.
                iPos2 = InStr(sTempNewsInc, "<!-- " & sTagsTag & " -->", CompareMethod.Binary)
                If iPos2 > 0 Then
                    iPos3 = InStr(iPos2, sTempNewsInc, "<!-- end " & sTagsTag & " -->", CompareMethod.Binary)
                    If iPos3 > 0 Then
                        cNewsItem.strTags = Mid(sTempNewsInc, iPos2 + 13, iPos3 - (iPos2 + 13))
                    End If
                End If

            End If
        Next

        tsbStatus.Text = "Sorting news stories"
        Lorbeto.cDelay.RegularDoEvents()
        ' A cocktail sort orders the items by dDate, oldest first. Each forward pass carries the
        ' latest date up to iHigh, and each backward pass carries the earliest down to iLow; both
        ' bounds then shrink. Equal dates are never swapped, so their order is kept. With zero or
        ' one item both passes are empty, and the loop ends at once.
        Dim sortDone As Boolean
        Dim iLow As Short = 1
        Dim iHigh As Short = colNewsItems.Count
        Do
            sortDone = True
            For iTemp = iLow To iHigh - 1
                If colNewsItems(iTemp).dDate > colNewsItems(iTemp + 1).dDate Then
                    sortDone = False
                    cNewsItem = colNewsItems(iTemp)
                    colNewsItems.Remove(iTemp)
                    ' The swap removes item iTemp, which moves the next item into slot iTemp, then
                    ' re-adds the removed item after it at iTemp+1.
                    colNewsItems.Add(item:=cNewsItem, after:=iTemp)
                End If
            Next
            iLow += 1
            For iTemp = iHigh To iLow Step -1
                If colNewsItems(iTemp).dDate < colNewsItems(iTemp - 1).dDate Then
                    sortDone = False
                    cNewsItem = colNewsItems(iTemp)
                    colNewsItems.Remove(iTemp)
                    ' Mirror swap: the removed item is re-added before slot iTemp-1, so the two
                    ' trade places.
                    colNewsItems.Add(item:=cNewsItem, before:=iTemp - 1)
                End If
            Next
            iHigh -= 1
        Loop Until sortDone

        ' Source i reads the keys _INCFILE_i, _TAGS_i, _COUNT_i, _OUTER_i and _INNER_i; the
        ' numbering runs from 1.
        Dim iNewsSources As Short = cProject.SetCount("CC" & CCNumber & "_INCFILE")
        If iNewsSources = 0 Then Exit Sub

        tsbStatus.Text = "Loading News Source Files"
        Lorbeto.cDelay.RegularDoEvents()

        ' Each array gets iNewsSources+2 slots, but only indexes 1 to iNewsSources are used.
        Dim sOuter(iNewsSources + 1) As String
        Dim sInner(iNewsSources + 1) As String
        Dim sTagsIn(iNewsSources + 1) As String
        Dim iCounts(iNewsSources + 1) As Integer
        Dim sNewsEntry(iNewsSources + 1) As String
        Dim sNewsList(iNewsSources + 1) As String
        Dim sIncFiles(iNewsSources + 1) As String
        Dim sCreatorPath As String

        sCreatorPath = System.IO.Path.Combine(cPaths.ProjectPath, "ContentCreator")

		For iTemp = 1 To iNewsSources
			sIncFiles(iTemp) = cProject.sGet("CC" & CCNumber & "_INCFILE_" & iTemp, "")
            sTagsIn(iTemp) = cProject.sGet("CC" & CCNumber & "_TAGS_" & iTemp, "")
            ' The count is read as a setting string and converted to Integer; -1 means no limit,
            ' as handled below.
            iCounts(iTemp) = cProject.sGet("CC" & CCNumber & "_COUNT_" & iTemp, "")
            ' Outer and inner template files live in the ContentCreator folder under the project.
            clsShared.cFile.LoadTextFile(System.IO.Path.Combine(sCreatorPath, cProject.sGet("CC" & CCNumber & "_OUTER_" & iTemp, "")), sOuter(iTemp), False)
            clsShared.cFile.LoadTextFile(System.IO.Path.Combine(sCreatorPath, cProject.sGet("CC" & CCNumber & "_INNER_" & iTemp, "")), sInner(iTemp), False)
        Next

        tspProgress.Maximum = iNewsSources
        Dim sWantedTags() As String
        Dim iMaxNews As Short
        For iSource As Short = 1 To iNewsSources
            tspProgress.Value = iSource
            ' A source with empty inner text is skipped, and its include file is not rewritten.
            If sInner(iSource) = "" Then Continue For
            ' Wanted tags are comma-separated; each is trimmed, and blank entries are ignored in
            ' the loop below.
            sWantedTags = Split(sTagsIn(iSource), ",")

            ' A count of -1 sets the limit to 0, so every matching item is listed. Otherwise the
            ' limit is Count minus the wanted number.
            ' For example, 10 items with a count of 3 give 7, so items 10, 9 and 8 (the newest)
            ' are taken. A count at or above the item total lists every item.
            If iCounts(iSource) = -1 Then
                iMaxNews = 0
            Else
                iMaxNews = colNewsItems.Count - iCounts(iSource)
            End If
            ' Items run from newest to oldest, and the loop stops once the index falls to the
            ' current limit.
            For iTemp = colNewsItems.Count To 1 Step -1
                If Not (iTemp > iMaxNews) Then Exit For
                cNewsItem = colNewsItems(iTemp)
                Dim TagMatched As Boolean = True
                If sTagsIn(iSource) <> "" Then
                    TagMatched = False
                    For iTag As Short = 0 To UBound(sWantedTags)
                        Dim sCurrentTag As String
                        sCurrentTag = Trim(sWantedTags(iTag))
                        If sCurrentTag = "" Then Continue For
                        ' A match is a case-insensitive substring test against the item's tag
                        ' text, so one wanted tag found anywhere is enough; "art" also matches
                        ' "smart".
                        If InStr(1, colNewsItems(iTemp).strTags, sCurrentTag, vbTextCompare) > 0 Then
                            TagMatched = True
                            Exit For
                        End If
                    Next
                    ' A non-matching item lowers the limit by one, widening the window by one
                    ' older item, so the wanted number of tagged items is still sought. With no
                    ' limit this drops below 0, and every remaining item still passes.
                    If TagMatched = False Then iMaxNews -= 1
                End If

                If TagMatched = True Then
                    ' Placeholders are replaced case-sensitively in the inner template. $NewsLink$
                    ' gets only the file part of the compiled filename, and $NewsSummary$ gets
                    ' Summary(20) followed by " [...]". Entries are joined newest first.
                    sNewsEntry(iSource) = Replace(sInner(iSource), "$NewsNum$", Format(cNewsItem.iNum, "0000"), , , CompareMethod.Binary)
                    sNewsEntry(iSource) = Replace(sNewsEntry(iSource), "$NewsTitle$", cNewsItem.Title, , , CompareMethod.Binary)
                    sNewsEntry(iSource) = Replace(sNewsEntry(iSource), "$NewsDate$", cNewsItem.strDate, , , CompareMethod.Binary)
                    sNewsEntry(iSource) = Replace(sNewsEntry(iSource), "$NewsStory$", cNewsItem.strStory, , , CompareMethod.Binary)
                    sNewsEntry(iSource) = Replace(sNewsEntry(iSource), "$NewsLink$", clsShared.cFile.FileOnly(cNewsItem.Filename), , , CompareMethod.Binary)
                    sNewsEntry(iSource) = Replace(sNewsEntry(iSource), "$NewsSummary$", cNewsItem.Summary(20) & " [...]", , , CompareMethod.Binary)
                    sNewsEntry(iSource) = Replace(sNewsEntry(iSource), "$NewsTags$", cNewsItem.strTags, , , CompareMethod.Binary)
                    sNewsList(iSource) &= sNewsEntry(iSource)
                End If
            Next
            ' With no matching items the list is empty, so the outer template is written with
            ' $inner$ replaced by nothing.
            sOuter(iSource) = Replace(sOuter(iSource), "$inner$", sNewsList(iSource), , , CompareMethod.Binary)

            ' The result goes to the include folder under the source's configured file name; the
            ' status text names it after the write.
            clsShared.cFile.WriteTextFile(System.IO.Path.Combine(sIncPath, sIncFiles(iSource)), sOuter(iSource), False)
            tsbStatus.Text = "Writing " & sIncFiles(iSource)
            Lorbeto.cDelay.RegularDoEvents()

        Next
        tspProgress.Value = tspProgress.Maximum

    End Sub

    ''' <summary>
    ''' Returns the text between &lt;TITLE&gt; and &lt;/TITLE&gt; in the given compiled file, as
    ''' ExtractBetweenTags finds it.
    ''' </summary>
    Private Function ExtractPageTitle(ByVal CompiledFilename As String) As String
		Dim sFileContents As String = ""

		clsShared.cFile.LoadTextFile(CompiledFilename, sFileContents, False)
        Return clsShared.cHtml.ExtractBetweenTags(sFileContents, "<TITLE>", "</TITLE>")
	End Function

    ''' <summary>
    ''' Takes the text between "[TAGS" and "]", then removes every "=" and trims: "[TAGS=a,b]" gives
    ''' "=a,b", then "a,b". An "=" inside a tag is removed as well.
    ''' </summary>
    Private Function ExtractTags(ByVal TemplateFilename As String) As String
		Dim sFileContents As String = ""
		Dim sTags As String

		clsShared.cFile.LoadTextFile(TemplateFilename, sFileContents, False)
        sTags = clsShared.cHtml.ExtractBetweenTags(sFileContents, "[TAGS", "]")
		sTags = Trim(Replace(sTags, "=", ""))
		Return sTags
	End Function

    Private Sub ListView1_ItemSelectionChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ListViewItemSelectionChangedEventArgs)
		ShowDesc()
	End Sub

    Private Sub tsbStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbStatus.Click
		CheckForUpdate(False, False)
	End Sub

	Private Sub cmdStopCompile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdStopCompile.Click
		' This only sets the shared flag; nothing in this handler halts the compile itself.
		StopCompiling = True
	End Sub
	Private Sub ListView1_DragDrop(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.DragEventArgs) Handles ListView1.DragDrop
	End Sub
	''' <summary>
	''' Both list views share this handler, and ShowDesc is skipped while SuppressChange is set;
	''' cmbFilter follows the same rule for DisplayProject.
	''' </summary>
	Private Sub ListView1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ListView1.SelectedIndexChanged, ListView2.SelectedIndexChanged
		If Not SuppressChange Then
			ShowDesc()
		End If
	End Sub
	Private Sub WhyFreeToolStripMenuItem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles WhyFreeToolStripMenuItem.Click
		clsShared.cWWW.WebSiteVisit("http://www.lorbeto.com.au/WhyFree.html")
	End Sub
	''' <summary>
	''' The ASCII item passes True to UploadFile, and the binary item below passes False.
	''' </summary>
	Private Sub UploadAsciiFileToolStripMenuItem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UploadAsciiFileToolStripMenuItem.Click
		UploadFile(True)
	End Sub
	Private Sub UploadBinaryFileToolStripMenuItem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UploadBinaryFileToolStripMenuItem.Click
		UploadFile(False)
	End Sub
	Private Sub ArchiveUnusedIncludeFilesToolStripMenuItem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ArchiveUnusedIncludeFilesToolStripMenuItem.Click

		Dim sFilename As String
		Dim iMoved As Integer

		Dim sIncludePath As String
		sIncludePath = cPaths.GetIncludePath
		Dim sArchivePath As String
		sArchivePath = cPaths.GetArchivePath
		Dim colIncFiles As New Collection

		clsShared.cSubs.BusyMouse()

		clsShared.cFile.MkMissingDir(sArchivePath)

        ' The cache is cleared and a fresh Generate refills it first, so the membership test below
        ' reflects the files the current generation uses. Checking without this would test against
        ' whatever the cache held before.
        Cache.ClearCache()
        Generate(False)

		clsShared.cFile.FillFiles(sIncludePath, "*.inc", colIncFiles)

		For Each sFilename In colIncFiles
            ' Any .inc file whose full include path is not in the cache goes to the archive
            ' folder. iMoved counts every file handed to MoveIfMissingAndDelete.
            If Cache.Contains(System.IO.Path.Combine(sIncludePath, sFilename)) = False Then
                clsShared.cFile.MoveIfMissingAndDelete(sIncludePath, sFilename, sArchivePath)
				iMoved += 1
			End If
		Next

		clsShared.cSubs.NormalMouse()
		If iMoved = 0 Then
            MsgBox("No unused files found")
        Else
            MsgBox("Moved " & iMoved & " unused files")
        End If
	End Sub

	''' <summary>
	''' This pairs with RemoveFTPHandlers, which must detach the same three delegates. A clsFTP
	''' given handlers twice raises each event into the form twice.
	''' </summary>
	Private Sub AddFTPHandlers(ByRef cFTP As clsFTP)
		AddHandler cFTP.TransferError, AddressOf cFTP_TransferError
		AddHandler cFTP.TransferProgress, AddressOf cFTP_TransferProgress
		AddHandler cFTP.TransferStatus, AddressOf cFTP_TransferStatus
	End Sub

	Private Sub RemoveFTPHandlers(ByRef cFTP As clsFTP)
		RemoveHandler cFTP.TransferError, AddressOf cFTP_TransferError
		RemoveHandler cFTP.TransferProgress, AddressOf cFTP_TransferProgress
		RemoveHandler cFTP.TransferStatus, AddressOf cFTP_TransferStatus
	End Sub

	Private Sub AddTextToSelectedToolStripMenuItem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AddTextToSelectedToolStripMenuItem.Click
		Dim sNewText As String
		Dim sFileContents As String
		Dim sPath As String
		Dim sFilename As String
		Dim iCount As Integer
		Dim item As System.Windows.Forms.ListViewItem

		' InputBox returns "" on Cancel as well as on empty input, and either way nothing is
		' changed.
		sNewText = InputBox("This string will be added to the top of all selected templates", "Insert string")

		If sNewText = "" Then Exit Sub

		sFileContents = ""
        sPath = cPaths.GetTemplatePath()

        clsShared.cSubs.BusyMouse()
        tspProgress.Maximum = ListView1.SelectedItems.Count
        For Each item In ListView1.SelectedItems
            iCount += 1
            tspProgress.Value = iCount
            ' item.Tag holds the template's file name relative to the template folder; the new
            ' text and a CRLF are put in front of the whole file.
            sFilename = System.IO.Path.Combine(sPath, item.Tag)
            tsbStatus.Text = "Adding text to " & clsShared.cFile.FileOnly(sFilename)
            clsShared.cFile.LoadTextFile(sFilename, sFileContents, False)
            clsShared.cFile.WriteTextFile(sFilename, sNewText & vbCrLf & sFileContents, False)
        Next

        tsbStatus.Text = "Finished adding text to selected templates"
        clsShared.cSubs.NormalMouse()
        System.Windows.Forms.Application.DoEvents()
	End Sub

    Private Sub AddTagsToSelectedTemplatesToolStripMenuItem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AddTagsToSelectedTemplatesToolStripMenuItem.Click
        Dim sNewTags As String
        Dim sFileContents As String
        Dim sPath As String
        Dim sFilename As String
        Dim iCount As Integer
        Dim item As System.Windows.Forms.ListViewItem
        Dim sTags As String

        sNewTags = InputBox("These tags will be added to all selected templates", "Tags (e.g. tag1,tag2,etc")

        If sNewTags = "" Then Exit Sub

        sFileContents = ""
        sPath = cPaths.GetTemplatePath()

        clsShared.cSubs.BusyMouse()
        tspProgress.Maximum = ListView1.SelectedItems.Count
        For Each item In ListView1.SelectedItems
            iCount += 1
            tspProgress.Value = iCount
            sFilename = System.IO.Path.Combine(sPath, item.Tag)
            tsbStatus.Text = "Adding tags to " & clsShared.cFile.FileOnly(sFilename)

            ' The existing tags are read first, and then the file is loaded again so the old
            ' [Tags...] block can be stripped. With "[Tags=news]" and input "sport", the new first
            ' line is "[Tags=news,sport]". Tags already present are not checked, so "news" added
            ' to "news" gives "news,news".
            sTags = Me.ExtractTags(sFilename)
            clsShared.cFile.LoadTextFile(sFilename, sFileContents, False)
            clsShared.cHtml.StripBetweenTags(sFileContents, "[Tags", "]")
            If sTags = "" Then
                sTags = sNewTags
            Else
                sTags = sTags & "," & sNewTags
            End If
            sFileContents = "[Tags=" & sTags & "]" & vbCrLf & vbCrLf & sFileContents

            ' Each run of three CRLFs becomes two in one non-overlapping pass, so the blank lines
            ' added above do not build up; a run of four becomes three, not two.
            sFileContents = Replace(sFileContents, vbCrLf & vbCrLf & vbCrLf, vbCrLf & vbCrLf)

            clsShared.cFile.WriteTextFile(sFilename, sFileContents, False)
        Next

        tsbStatus.Text = "Finished adding tags to selected templates"
        clsShared.cSubs.NormalMouse()
        ' The project list is redrawn so the filters see the new tags.
        DisplayProject()
        System.Windows.Forms.Application.DoEvents()
    End Sub

	Private Sub cmdApplyFilters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApplyFilters.Click
		DisplayProject()
	End Sub
	Private Sub cmbFilter_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbFilter.SelectedIndexChanged
		If Not SuppressChange Then
			DisplayProject()
		End If
	End Sub
	Private Sub txtKeywords_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtKeywords.TextChanged
    End Sub
    Private Sub UploadImageToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UploadImageToolStripMenuItem.Click
        Dim colFiles As Collection
        ' The picker opens in the project's Images folder and returns Nothing on cancel. Files go
        ' to the WebImagesFolder setting, which defaults to "images/".
        colFiles = New clsFileSel(clsShared.cLog).GetFiles(System.IO.Path.Combine(cPaths.ProjectPath, "Images"), "Select image file(s) to upload", "*.*")
        If colFiles Is Nothing Then Exit Sub
        DoUpload(colFiles, cProject.sGet("WebImagesFolder", "images/"), False)
    End Sub
End Class
