' Holds the main form's menu handlers and the routines that rebuild its template list, CSS menu
' and menu states. DisplayProject is the common refresh: Filllist rescans the template folder into
' ListView1, rebuilds the tag filter and the CSS menu, then SetupMenus enables menus according to
' ProjectLoaded. New and Open save a loaded project before switching ProjectFile. Open editors are
' kept in colEditing, keyed by full template path; EditSelected registers each editor with three
' event handlers and Editor_Finished unhooks and removes it. GenerateVersionFiles fills $ tokens
' in skeleton files from version details files listed in a project text file.
Imports System.IO
Imports Lorbeto
Imports Lorbeto.clsSettings
Imports Lorbeto.clsFile
Imports Lorbeto.clsFileSel
Imports Lorbeto.cDelay
Imports SJVars.clsShared
Imports Lorbeto.clsListPos
Imports Lorbeto.clsText

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Rebuilds ListView1 from the template folder. Each item shows the file name without extension
    ''' and keeps its path in Tag, and only items matching the filter text are kept. It then refills
    ''' cmbFilter with every tag seen across all templates, not only the matched ones, and rebuilds
    ''' the CSS menu. Errors are logged and execution resumes at the next statement, so one failing
    ''' file does not stop the rebuild.
    ''' </summary>
    Private Sub Filllist()
        Dim ListPos As clsListPos
        Dim s As String, t As String
        Dim colTemp As Collection
        On Error GoTo ErrHand
        ' Raised for the duration of the rebuild and lowered at the end; because the handler
        ' resumes rather than exits, the lowering is still reached after a logged error.
        SuppressChange = True
        '-------------------------------
        ListPos = New clsListPos(Me.ListView1)
        ' The filter is trimmed, so "  news " matches exactly as "news" does.
        s = Trim(Me.cmbFilter.Text)
        ' Gathers distinct tags across all files, keyed by the tag text itself, so a tag used by
        ' several templates is added once.
        colTemp = New Collection
        '-------------------------------
        Me.txtKeywords.Text = ""
        Me.txtSuggested.Text = ""
        Me.txtDesc.Text = ""
        Me.txtPageTitle.Text = ""
        Me.txtExt.Text = ""
        '-------------------------------
        Dim strPath As String = cPaths.GetTemplatePath
        Dim col As Collection = New Collection
        ' Patterns are separated by semicolons, and the entries returned are treated as relative
        ' to strPath: they are combined with it below and stored as the item Tag.
        cFile.FillFilesRecursed(strPath, _
            "*.template;*.html;*.htm;*.asp;*.php", col)
        Me.ListView1.BeginUpdate()
        Me.ListView1.Items.Clear()

        For Each v As Object In col
            Dim strFile As String = CStr(v)
            Dim Accept As Boolean = True
            Dim localFilename As String = cFile.FileWithoutExt(strFile)
            ' The tags come back as one comma-separated string, which is both split into filter
            ' entries and searched as a whole by the filter test.
            t = ExtractTags(IO.Path.Combine(strPath, strFile))

            Dim arr() As String = Split(t, ",")

            For Each v1 As String In arr
                ' The key is checked before Add because adding a key that is already present
                ' raises an error.
                If Not colTemp.Contains(v1) Then
                    colTemp.Add(v1, v1)
                End If
            Next

            'note filter is stripped
            If s <> "" Then
                ' The match ignores case. Filter "News" accepts a template tagged "home,news" or
                ' one named "OldNews". With an empty filter this block is skipped and Accept stays
                ' True.
                If InStr(t, s, CompareMethod.Text) > 0 Then
                    Accept = True
                ElseIf InStr(localFilename, s, CompareMethod.Text) > 0 Then
                    Accept = True
                Else
                    Accept = False
                End If
            End If
            If Accept Then
                Dim item As ListViewItem = Me.ListView1.Items.Add(localFilename, localFilename, "")
                item.Tag = strFile
            End If
        Next

        ' An empty list disables every action button. The upload buttons are only disabled here
        ' and never enabled; Timer1_Tick enables them.
        If Me.ListView1.Items.Count = 0 Then
            Me.cmdGenAll.Enabled = False
            Me.cmdGenSelected.Enabled = False
            Me.cmdUploadSel.Enabled = False
            Me.cmdUploadAll.Enabled = False
            Me.cmdPreview.Enabled = False
            Me.cmdClearExt.Enabled = False
            Me.cmdSetExt.Enabled = False
            Me.cmdSuggest.Enabled = False
            Me.cmdSetKwd.Enabled = False
            Me.chkRename.Enabled = False
        Else
            Me.cmdGenSelected.Enabled = True
            Me.cmdGenAll.Enabled = True
            Me.cmdClearExt.Enabled = True
            Me.cmdSetExt.Enabled = True
            Me.cmdPreview.Enabled = True
            Me.cmdSuggest.Enabled = True
            Me.cmdSetKwd.Enabled = True
            Me.chkRename.Enabled = True
            ' Restoring the position and showing the description happen only when there is an item
            ' to point at.
            ListPos.Restore(Me.ListView1)
            ShowDesc()
        End If
        Me.ListView1.EndUpdate()

        ' The combo is refilled after the list, with entries in the order the tags were first
        ' seen.
        Me.cmbFilter.Items.Clear()
        For Each v As Object In colTemp
            Dim str As String = CStr(v)
            Me.cmbFilter.Items.Add(str)
        Next
        ' FindString returns -1 when no entry begins with the filter text, which leaves the combo
        ' with no selected entry.
        Me.cmbFilter.SelectedIndex = Me.cmbFilter.FindString(s)

        Me.ListView1.Focus()

        'load the css files
        col.Clear()
        ' CSS files are looked up in the project folder, and col is reused after being cleared.
        cFile.FillFiles(cPaths.ProjectPath, "*.css", col)
        If col.Count = 0 Then
            mnuCSSFiles.Visible = False
        Else
            mnuCSSFiles.Visible = True
        End If
        ' Menu items are recycled: all are hidden, more are added only when needed, then the first
        ' col.Count are labelled and shown. With 2 items and 5 files, the next loop adds three (i
        ' = 3 to 5) and all five are shown. With 7 items and 3 files, none are added, the first
        ' three are relabelled and the last four stay hidden.
        Dim i As Int16
        For i = 0 To mnuCSSFiles.DropDown.Items.Count - 1
            mnuCSSFiles.DropDown.Items.Item(i).Visible = False
        Next
        For i = mnuCSSFiles.DropDown.Items.Count + 1 To col.Count
            Dim newItem As ToolStripMenuItem = New ToolStripMenuItem
            mnuCSSFiles.DropDown.Items.Add(newItem)
        Next
        For i = 1 To col.Count
            mnuCSSFiles.DropDown.Items(i - 1).Text = CStr(col(i))
            ' Tag holds the 1-based position in col; HandleCssMenu opens the file by the item Text
            ' instead.
            mnuCSSFiles.DropDown.Items(i - 1).Tag = i
            mnuCSSFiles.DropDown.Items.Item(i - 1).Visible = True
        Next
        SuppressChange = False
        Exit Sub
ErrHand:
        ' Error 360 is resumed without logging; any other error is logged and then resumed.
        If Err.Number = 360 Then Resume Next
        cLog.AddAction(Err, System.Reflection.MethodBase.GetCurrentMethod)
        Resume Next
    End Sub

    ''' <summary>
    ''' Reads a project list file whose lines are comma-separated records: output file (in the
    ''' include folder), skeleton file, details file and a line-break flag. For each record it
    ''' writes the skeleton with its $ tokens filled in. Records are skipped when they have fewer
    ''' than four fields, when the skeleton has no '$', when the details file is missing or blank,
    ''' or when it is not newer than the output file.
    ''' </summary>
    Private Sub GenerateVersionFiles()
        On Error GoTo ErrHand
        Dim strCurrent As String = ""
        Dim strOutput As String
        Dim i As Int16, arr() As String, s As String, fd As DateTime, d As String = ""
        Dim strSourceFile As String, strTargetFile As String
        Dim strDetailsFile As String, strIncludePath As String = cPaths.GetIncludePath
        Dim bLineBreaks As Boolean
        Dim FirstLine As String

        'Load the file that lists the templates we have to process
        cFile.LoadTextFile(IO.Path.Combine(cPaths.ProjectPath, _
            cProject.sGet("IniListFilename", "IniFiles.txt")), d, False)
        ' Removing CRs lets a split on LF handle both CRLF and LF line ends, and no field is left
        ' ending in a stray CR.
        d = Replace(d, vbCr, "")

        Dim str As String = ""
        Dim AppMajor As String = "", AppMinor As String = "", AppRev As String = "", AppBuild As String = ""

        'lets process the record in the file listing the template
        '  and the other template
        Dim Records() As String = Split(d, vbLf)
        ' The progress bar advances once per record, skipped ones included, so Value reaches
        ' Maximum on the last record.
        tspProgress.Maximum = Records.Length
        For i = 0 To Records.Length - 1
            tspProgress.Value = i + 1
            arr = Split(Records(i), ",")
            If arr.Length > 3 Then
                ' arr(0) names the file that is written at the end, in the include folder; arr(1)
                ' names the skeleton read from the project folder.
                strSourceFile = IO.Path.Combine(strIncludePath, Trim(arr(0)))
                strTargetFile = IO.Path.Combine(cPaths.ProjectPath, Trim(arr(1)))
                strDetailsFile = IO.Path.Combine(cPaths.ProjectPath, Trim(arr(2)))
                ' CBool accepts "True"/"False" or numbers such as "1" or "0"; any other text
                ' raises an error, which the handler logs before resuming.
                bLineBreaks = CBool(Trim(arr(3)))
                'load the file we have to process and stuff it in the strCurrent variable
                cFile.LoadTextFile(strTargetFile, strCurrent, False)

                ' A skeleton without '$' has no tokens to fill, so nothing is written for it.
                If (InStr(strCurrent, "$") <= 0) Then Continue For

                If cFile.FileExists(strDetailsFile) Then
                    fd = cFile.FileDate(strDetailsFile)
                Else
                    tsbStatus.Text = "File missing"
                    cDelay.RegularDoEvents()
                    Continue For
                End If
                'if the details file is newer than the generated template
                'generate the new template
                If fd <= cFile.FileDate(strSourceFile) Then Continue For
                cFile.ReadTextFile(strDetailsFile, str)
                'If the details file is empty or missing, forget the individual file
                If Trim(str) = "" Then Continue For

                ' With more than one line, the first line is the version as
                ' major.minor[.rev[.build]] and the second is the URL. Missing minor, rev and
                ' build become "0". "@@@" in the URL becomes the version without dots, so
                ' "2.1.5" gives "215".
                If InStr(str, vbCr) > 0 Then
                    'Extract the url and file from the details file
                    Dim DetailLines() As String = Split(str, vbCrLf)
                    ' The branch is chosen by the presence of any CR, and the lines are then split
                    ' on CRLF.
                    FirstLine = Trim(DetailLines(0))
                    Dim VersionParts() As String = Split(FirstLine, ".")

                    AppMajor = VersionParts(0)
                    If UBound(VersionParts) > 0 Then
                        AppMinor = VersionParts(1)
                    Else
                        AppMinor = 0
                    End If
                    If UBound(VersionParts) > 1 Then
                        AppRev = VersionParts(2)
                    Else
                        AppRev = 0
                    End If
                    If UBound(VersionParts) > 2 Then
                        AppBuild = VersionParts(3)
                    Else
                        AppBuild = 0
                    End If
                    s = Trim(DetailLines(1))
                    s = Replace(s, "@@@", Replace(FirstLine, ".", ""))
                Else
                    ' A single line has no version, so none is kept from the record before.
                    FirstLine = str
                    s = ""
                    AppMajor = "" : AppMinor = "" : AppRev = "" : AppBuild = ""
                End If

                'Replace all the skeleton tags in strOutput
                strOutput = strCurrent
                strOutput = Replace(strOutput, "$DATE", Format(fd, "MMM dd, yyyy"), 1, -1, CompareMethod.Text)
                ' $FILE receives the first line: the version text when there are several lines, or
                ' the whole details content when there is a single line.
                strOutput = Replace(strOutput, "$FILE", Trim(FirstLine), 1, -1, CompareMethod.Text)
                strOutput = Replace(strOutput, "$DAY", Format(fd, "dd"), 1, -1, CompareMethod.Text)
                strOutput = Replace(strOutput, "$MONTH", Format(fd, "MM"), 1, -1, CompareMethod.Text)
                strOutput = Replace(strOutput, "$YEAR", Format(fd, "yyyy"), 1, -1, CompareMethod.Text)
                strOutput = Replace(strOutput, "$APPMAJOR", AppMajor, 1, -1, CompareMethod.Text)
                strOutput = Replace(strOutput, "$APPMINOR", AppMinor, 1, -1, CompareMethod.Text)
                strOutput = Replace(strOutput, "$APPREVISION", AppRev, 1, -1, CompareMethod.Text)
                strOutput = Replace(strOutput, "$APPBUILD", AppBuild, 1, -1, CompareMethod.Text)
                ' With no URL, any $URL token is left in the output unchanged.
                If s <> "" Then strOutput = Replace(strOutput, "$URL", Trim(s), 1, -1, CompareMethod.Text)
                ' The $DETAILS text comes from a sibling path, made by swapping "current.txt" for
                ' "details.txt" regardless of case; a path without "current.txt" reads the details
                ' file itself again. str is overwritten here.
                cFile.ReadTextFile(Replace(strDetailsFile, "current.txt", "details.txt", 1, -1, CompareMethod.Text), str)
                strOutput = Replace(strOutput, "$DETAILS", Trim(str), 1, -1, CompareMethod.Text)
                ' Line breaks are converted after all tokens are filled, so the inserted details
                ' text is converted too; only CRLF pairs are changed.
                If bLineBreaks Then strOutput = Replace(strOutput, vbCrLf, "<BR>")
                ' The output file is overwritten with the filled skeleton.
                cFile.WriteTextFile(strSourceFile, strOutput, False)
                tsbStatus.Text = "Wrote " & cFile.FileOnly(strSourceFile)
                cDelay.RegularDoEvents()
            End If
        Next
        Exit Sub
ErrHand:
        ' Logs the error and continues with the statement after the one that failed, so later
        ' records are still processed.
        cLog.AddAction(Err, System.Reflection.MethodBase.GetCurrentMethod)
        Resume Next
    End Sub

    ''' <summary>
    ''' Both list views open an editor for ListView1's focused item, whichever view was
    ''' double-clicked.
    ''' </summary>
    Private Sub ListView1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ListView1.DoubleClick, ListView2.DoubleClick
        EditSelected()
    End Sub

    Public Sub mnuAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAbout.Click
        Dim frm As New Lorbeto.frmAbout(cLog)
        frm.ShowDialog()
    End Sub

    Public Sub mnuAddTitlesToLinks_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAddTitlesToLinks.Click
        ' Answering No leaves every file untouched.
        If MsgBox("This will add 'title=' tags to all links without them. Are you sure?", MsgBoxStyle.YesNo) = vbNo Then Exit Sub
        Dim i As Short, colTemp As Collection = New Collection
        ' The Templates folder is processed first, then Includes; the file collection is indexed
        ' from 1.
        cFile.FillFiles(IO.Path.Combine(cPaths.ProjectPath, "Templates"), ".template .asp .php .html .htm", colTemp)
        For i = 1 To colTemp.Count
            cGen.AddLinkTitles(IO.Path.Combine(IO.Path.Combine(cPaths.ProjectPath, "Templates"), _
                CStr(colTemp(i))))
        Next
        colTemp.Clear()
        colTemp = New Collection
        cFile.FillFiles(IO.Path.Combine(cPaths.ProjectPath, "Includes"), ".inc", colTemp)
        For i = 1 To colTemp.Count
            cGen.AddLinkTitles(IO.Path.Combine(IO.Path.Combine(cPaths.ProjectPath, "Includes"), _
                CStr(colTemp(i))))
        Next
        colTemp.Clear()
    End Sub

    Public Sub mnuAddAltToImages_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAddAltToImages.Click
        If MsgBox("This will add 'alt=' tags to all images without them. Are you sure?", MsgBoxStyle.YesNo) = vbNo Then Exit Sub
        Dim i As Short, colTemp As Collection = New Collection
        cFile.FillFiles(IO.Path.Combine(cPaths.ProjectPath, "Templates"), ".template .asp .php .html .htm", colTemp)
        For i = 1 To colTemp.Count
            cGen.AddImageAlt(IO.Path.Combine(IO.Path.Combine(cPaths.ProjectPath, "Templates"), _
                CStr(colTemp(i))))
        Next
        colTemp.Clear()
        cFile.FillFiles(IO.Path.Combine(cPaths.ProjectPath, "Includes"), ".inc", colTemp)
        For i = 1 To colTemp.Count
            cGen.AddImageAlt(IO.Path.Combine(IO.Path.Combine(cPaths.ProjectPath, "Includes"), _
                CStr(colTemp(i))))
        Next
        colTemp.Clear()
    End Sub

    Public Sub mnuContentCreator_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuContentCreator.Click
        Dim frm As New frmContentCreator
        Dim i As Int32
        frm.ShowDialog()
        ' After the dialog closes, summaries are regenerated for each content set, numbered from
        ' 1; with zero sets the loop does not run. The list and menus are then refreshed.
        For i = 1 To cProject.SetCount("CC")
            GenerateNewsSummaries(i)
        Next i
        DisplayProject()
    End Sub

    Public Sub mnuCopyTemplate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCopyTemplate.Click
        On Error GoTo ErrHand

        Dim str As String
        Dim d As String = New clsFileSel(cLog).GetOutputFilename("Enter the new template filename", _
            IO.Path.Combine(cPaths.ProjectPath(), "Templates"), "Copy.template", _
            "*.template", "yGen Template (*.template)|*.template|PHP file (*.php)|*.php|ASP file (*.asp)|*.asp|HTML file (*.html)|*.html|HTM file (*.htm)|*.htm", True)

        ' An empty name skips the copy.
        If d <> "" Then
            'make the new template
            cFile.CopyFile(IO.Path.Combine(IO.Path.Combine(cPaths.ProjectPath, "Templates"), CStr(ListView1.FocusedItem.Tag)), d)
            'add the ext:extension line
            str = cGen.CompiledExtension(ListView1.FocusedItem.Text)
            ' Stores the source's compiled extension under "Ext_" plus the new name without
            ' extension, so copying to "Copy.template" sets the key "Ext_Copy".
            cProject.sSet("Ext_" & cFile.FileWithoutExt(cFile.FileOnly(d)), str)
            DisplayProject()
        End If
' Reached both after a successful copy and on any error; nothing is logged.
ErrHand:
    End Sub

    Private Sub mnuCSSFiles_DropDownItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles mnuCSSFiles.DropDownItemClicked
        Try
            ' Exceptions are logged here rather than passed back into the menu event.
            HandleCssMenu(e.ClickedItem)
        Catch ex As Exception
            cLog.AddAction(ex, System.Reflection.MethodBase.GetCurrentMethod)
        End Try
    End Sub

    Private Sub HandleCssMenu(item As ToolStripItem)
        If item Is Nothing Then Return
        ' The item text is the file name Filllist placed there, resolved against the project
        ' folder.
        cFile.RunFile(IO.Path.Combine(cPaths.ProjectPath, item.Text))
    End Sub

    Public Sub mnuHelpFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpFile.Click
        MsgBox(UsageString)
    End Sub

    ''' <summary>
    ''' Cancelling the file dialog restores the previous ProjectFile. Cancelling settings clears the
    ''' new project, empties ProjectFile and shows no project.
    ''' </summary>
    Public Sub mnuNewProject_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuNewProject.Click
        ' The current project is saved before ProjectFile is replaced.
        If ProjectLoaded Then SaveCurrentProject()

        ' Keeps the old path so a cancelled dialog can restore it.
        Dim s As String = ProjectFile
        ProjectFile = New clsFileSel(cLog).GetOutputFilename("Enter your new project file", _
            cSpecialFolders.MyDocsFolder, "New Project.ygen2", "*.ygen2")

        If ProjectFile = "" Then
            ProjectFile = s
            Exit Sub
        End If
        '-------------------------------------------------------------
        'ProjectFile is correctly set here
        '-------------------------------------------------------------
        cGen.ClearProject()
        Me.txtProjTitle.Text = "New Project"

        If ShowSettings() Then
            SaveCurrentProject()
            ' ProjectLoaded is set after saving and before the refresh, so SetupMenus enables the
            ' project menus.
            ProjectLoaded = True
            DisplayProject()
        Else
            cGen.ClearProject()
            ProjectFile = ""
            DisplayProject()
        End If
    End Sub

    Public Sub mnuNewTemplate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuNewTemplate.Click
        Dim s As String
        On Error GoTo ErrHand
        s = New clsFileSel(cLog).GetOutputFilename("Specify your template file", _
            IO.Path.Combine(cPaths.ProjectPath, "Templates"), "New.template", _
            "*.template", "yGen Template (*.template)|*.template|PHP file (*.php)|*.php|ASP file (*.asp)|*.asp|HTML file (*.html)|*.html|HTM file (*.htm)|*.htm", True)
        If s <> "" Then
            cFile.SaveTextFile(s, "", False)
            DisplayProject()
        End If
ErrHand:
    End Sub

    Public Sub mnuOpenProject_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOpenProject.Click
        Dim s As String
        Dim p As String
        On Error GoTo ErrHand

        If ProjectLoaded Then
            ' Switching is refused while any editor is open, because colEditing holds editors
            ' keyed to the current project's template paths.
            If colEditing.Count > 0 Then
                MsgBox("Please close all editor windows first")
                Exit Sub
            End If
            SaveCurrentProject()
        End If

        ' The starting folder is remembered in settings across sessions and defaults to My
        ' Documents.
        p = cSettings.sGet("PreviousPath", My.Computer.FileSystem.SpecialDirectories.MyDocuments)
        ' '-------------------------------------------------------------
        s = cFileSel.AskForFilename("Select a project file", p _
            , "*.YGN; *.yGen2")

        If s <> "" Then
            ' The old project is cleared before ProjectFile changes and LoadProject runs.
            cGen.ClearProject()
            ProjectFile = s
            ' Saves the chosen folder for the next open.
            cSettings.sSet("PreviousPath", cFile.PathOnly(ProjectFile))
            '-------------------------------------------------------------
            LoadProject()
        End If
        Exit Sub
ErrHand:
        cLog.AddAction(Err, System.Reflection.MethodBase.GetCurrentMethod)
        ' Logs the error and resumes at the next statement.
        Resume Next
    End Sub

    Public Sub mnuQuit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuQuit.Click
        ExitProgram()
    End Sub
    Public Sub mnuReplace_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuReplace.Click
        Dim frm As New frmReplace
        frm.ShowDialog()
    End Sub

    Public Sub mnuRescan_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRescan.Click
        DisplayProject()
    End Sub

    Public Sub mnuSaveProject_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSaveProject.Click
        If ProjectLoaded Then
            SaveCurrentProject()
        End If
    End Sub

    Public Sub mnuSaveProjectAs_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSaveProjectAs.Click
        If ProjectLoaded Then
            Dim s As String = ProjectFile
            ' Emptying ProjectFile makes GetFilenameAndSaveProject prompt for a name; if the
            ' prompt is cancelled it returns False and the old path is put back.
            ProjectFile = ""
            If Not GetFilenameAndSaveProject() Then
                ProjectFile = s
            End If
        End If
    End Sub

    Public Sub mnuSettings_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSettings.Click
        ' The result of ShowSettings is ignored; when a project is loaded, its settings are
        ' written to ProjectFile either way.
        ShowSettings()
        If ProjectLoaded Then cProject.SaveSettings(ProjectFile)
    End Sub

    Public Sub mnuLorbetoSite_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuLorbetoSite.Click
        cWWW.WebSiteVisit("http://www.softwaremaker.example")
    End Sub

    Public Sub mnuTidyMeta_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTidyMeta.Click
        If MsgBox("This will remove spaces in keyword lists. E.g. ebook, book becomes ebook,book. Proceed?", MsgBoxStyle.YesNo) = vbNo Then Exit Sub
        ' Templates is tidied first, then Includes.
        TidyMeta(IO.Path.Combine(cPaths.ProjectPath, "Templates"))
        TidyMeta(IO.Path.Combine(cPaths.ProjectPath, "Includes"))
    End Sub

    Public Sub mnuYgenSite_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuYgenSite.Click
        cWWW.WebSiteVisit("http://www.softwaremaker.example/yGen2.html")
    End Sub

    ''' <summary>
    ''' Re-evaluates the buttons on every tick, separately from Filllist. The second block decides
    ''' cmdPreview: a list with items but no focused item ends with Preview disabled, because the
    ''' second block overwrites the first.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        If Me.ListView1.Items.Count = 0 Then
            Me.cmdGenAll.Enabled = False
            Me.cmdUploadAll.Enabled = False
            Me.cmdPreview.Enabled = False
        Else
            Me.cmdGenAll.Enabled = True
            Me.cmdUploadAll.Enabled = True
            Me.cmdPreview.Enabled = True
        End If
        '------------------------------
        If Me.ListView1.FocusedItem Is Nothing Then
            Me.cmdGenSelected.Enabled = False
            Me.cmdUploadSel.Enabled = False
            Me.cmdPreview.Enabled = False
        Else
            Me.cmdGenSelected.Enabled = True
            Me.cmdUploadSel.Enabled = True
            Me.cmdPreview.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Opens an editor for the focused template, or raises the one already open. colEditing is
    ''' keyed by full path, so each file has at most one editor.
    ''' </summary>
    Private Sub EditSelected()
        If Me.ListView1.FocusedItem Is Nothing Then Exit Sub

        Dim TempEditor As frmEditor
        Dim s As String = IO.Path.Combine(cPaths.GetTemplatePath, CStr(Me.ListView1.FocusedItem.Tag))
        ' Parsed first, so a new editor's Vars menu lists this page's variables.
        cGen.ParseTemplateFile(s, True)
        If colEditing.Contains(s) Then
            TempEditor = colEditing(s)
            TempEditor.Show()
            TempEditor.BringToFront()
        Else
            TempEditor = New frmEditor()
            ' The key is the same full path that Editor_Finished must receive to find and remove
            ' this editor.
            colEditing.Add(TempEditor, s)
            ' The three handlers are attached only when an editor is created, so each editor is
            ' subscribed once; Editor_Finished detaches them.
            AddHandler TempEditor.CompileAndPreview, AddressOf Me.Editor_CompileAndPreview
            AddHandler TempEditor.Compile, AddressOf Me.Editor_Compile
            AddHandler TempEditor.Finished, AddressOf Me.Editor_Finished
            TempEditor.LoadFile(s)
            TempEditor.Show()
        End If
    End Sub

    ''' <summary>
    ''' The filename argument is not used; Generate and PreviewSelected act on the main form's own
    ''' state and selection.
    ''' </summary>
    Public Sub Editor_CompileAndPreview(ByVal TemplateFilename As String)
        Generate(True)
        PreviewSelected(False)
    End Sub

    Public Sub Editor_Compile(ByVal TemplateFilename As String)
        Generate(True)
    End Sub

    ''' <summary>
    ''' Unhooks and forgets the editor registered under TemplateFile; a name that is not a key
    ''' removes nothing. The two Try blocks are separate so the refresh still runs if unhooking
    ''' fails.
    ''' </summary>
    Public Sub Editor_Finished(ByVal TemplateFile As String)
        Try
            If colEditing.Contains(TemplateFile) Then
                Dim tempeditor As frmEditor = colEditing(TemplateFile)
                RemoveHandler tempeditor.CompileAndPreview, AddressOf Me.Editor_CompileAndPreview
                RemoveHandler tempeditor.Compile, AddressOf Me.Editor_Compile
                RemoveHandler tempeditor.Finished, AddressOf Me.Editor_Finished
                colEditing.Remove(TemplateFile)
            End If
        Catch ex As Exception
            cLog.AddAction(ex, System.Reflection.MethodBase.GetCurrentMethod)
        End Try

        Try
            DisplayProject()
            If colEditing.Count > 0 Then
                ' Collection indexes start at 1, so Count is the most recently added editor still
                ' open; show and bringtofront are resolved at run time.
                colEditing(colEditing.Count).show()
                colEditing(colEditing.Count).bringtofront()
            End If
        Catch ex As Exception
            cLog.AddAction(ex, System.Reflection.MethodBase.GetCurrentMethod)
        End Try

    End Sub

    Private Sub txtProjTitle_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtProjTitle.Enter, TextBox1.Enter
        ' A failure to highlight is ignored.
        On Error Resume Next
        cText.HighlightText(eventSender)
    End Sub

    Private Sub DisplayProject()
        ' The list is rebuilt before the menus are set.
        Filllist()
        SetupMenus()
    End Sub

    ''' <summary>
    ''' Returns True when the project was saved. It prompts only when ProjectFile is empty; a
    ''' cancelled prompt leaves ProjectFile empty, skips the save and returns False.
    ''' </summary>
    Private Function GetFilenameAndSaveProject() As Boolean
        GetFilenameAndSaveProject = False

        If ProjectFile = "" Then
            Dim s As String
            s = New clsFileSel(cLog).GetOutputFilename("New yGen2 Project", _
                cSpecialFolders.MyDocsFolder, "New Project.ygen2", "*.yGen2", True)

            If s <> "" Then
                GetFilenameAndSaveProject = True
                ProjectFile = s
            End If
        End If
        '-----------------------------------------------------------
        If ProjectFile <> "" Then
            '-----------------------------------------------------------
            ' ensure directories are in place before saving
            '-----------------------------------------------------------
            cFile.MkMissingDir(IO.Path.Combine(cPaths.ProjectPath, "Templates"))
            cFile.MkMissingDir(IO.Path.Combine(cPaths.ProjectPath, "Includes"))
            cFile.MkMissingDir(IO.Path.Combine(cPaths.ProjectPath, "ContentCreator"))

            SaveCurrentProject()
            GetFilenameAndSaveProject = True
        End If
    End Function

    ''' <summary>
    ''' Resets the loaded state, project data and list; any failure is logged.
    ''' </summary>
    Private Sub InitProject()
        Try
            ProjectLoaded = False
            cGen.ClearProject()
            Me.ListView1.Items.Clear()
        Catch ex As Exception
            cLog.AddAction(Err, System.Reflection.MethodBase.GetCurrentMethod)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the title box from the project's "ProjectTitle" setting, or a placeholder when no
    ''' project is loaded, and enables or disables the project menus to match.
    ''' </summary>
    Private Sub SetupMenus()
        On Error GoTo ErrHand
        ' Layout is suspended while menus change; because the handler resumes, ResumeLayout is
        ' still reached after an error.
        Me.SuspendLayout()

        If ProjectLoaded Then
            Me.txtProjTitle.Text = cProject.sGet("ProjectTitle", "Project Title")
            Me.mnuTools.Enabled = True
            Me.mnuSaveProject.Enabled = True
            Me.mnuTemplateMain.Enabled = True
            Me.UploadToolStripMenuItem.Enabled = True
            Me.mnuSaveProjectAs.Enabled = True
            Me.mnuContentCreator.Enabled = True
        Else
            Me.txtProjTitle.Text = "Project Title"
            Me.mnuTools.Enabled = False
            Me.mnuTemplateMain.Enabled = False
            Me.UploadToolStripMenuItem.Enabled = False
            Me.mnuSaveProject.Enabled = False
            Me.mnuSaveProjectAs.Enabled = False
            Me.mnuContentCreator.Enabled = False
        End If
        Me.ResumeLayout()
        Exit Sub

ErrHand:
        cLog.AddAction(Err, System.Reflection.MethodBase.GetCurrentMethod)
        Resume Next
    End Sub

End Class
