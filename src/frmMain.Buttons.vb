' Button handlers and startup logic for the main form of a template compiler: generating pages,
' previewing and uploading them, and editing per-template settings and keywords. Generate is the
' central path: it clears variables, optionally builds version files, builds news summaries for
' each "CC" set, then parses every chosen template with cGen.ParseTemplateFile while driving the
' status text and progress bar. The StopCompiling and StopUploading flags are shared state; every
' Generate exit goes through FinishedTask, which clears both flags and re-enables the UI.
' frmMain_Load sets up the data folder, log and settings, then picks the project from the command
' line or the last session. In /AUTO mode it generates and then calls ExitProgram.
Imports System.IO
Imports Lorbeto

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Assigned only near the end of frmMain_Load, immediately before TimerUpdate is enabled.
    ''' </summary>
    Private WithEvents Updater As Lorbeto.frmUpdater

    ''' <summary>
    ''' Removes the "Ext_" setting for each selected template, using the same key that cmdSetExt
    ''' writes, then saves the project once after the loop.
    ''' </summary>
    Private Sub cmdClearExt_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClearExt.Click
        Dim i As Short
        For i = 0 To ListView1.Items.Count - 1
            If ListView1.Items(i).Selected Then
                cProject.DeleteSettingByName("Ext_" & clsShared.cFile.FileOnly(ListView1.Items(i).Text))
            End If
        Next
        SaveCurrentProject()
    End Sub

	''' <summary>
	''' Expands three master files into 53 numbered copies each. For FileNumIdx = 7, "@@@" becomes
	''' "07", "@@-1" becomes "06" and "@@+1" becomes "08", and the output is named
	''' Hal1Sample_07.template. At the ends of the range, "@@-1" gives "00" for 1 and "@@+1" gives
	''' "54" for 53.
	''' </summary>
	Private Sub cmdCopyRenum_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCopyRenum.Click, Button1.Click
		' Copies @@@.template files
		Dim MyFile As String
		Dim FileNumIdx As Short
		Dim FileString As String = ""
        Dim NewFileString As String = ""

        ' The template master is required before anything is written. If it is missing, the
        ' handler warns and produces no files.
        MyFile = IO.Path.Combine(cPaths.ProjectPath(), "Hal1Sample_@@@.template")
		If Not clsShared.cFile.FileExists(MyFile) Then
            MsgBox("You need to create a file called " & MyFile, MsgBoxStyle.Exclamation, My.Application.Info.Title)
			Exit Sub
		End If
		' The literal 1 and 53 in the prompt match the bounds of the three loops below.
		If MsgBox("Copies " & clsShared.cFile.FileOnly(MyFile) & " to files from '" & 1 & ".template' up to '" & 53 & ".template', and replaces any '@@@' in the files with the same number. Go ahead?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
		clsShared.cFile.ReadTextFile(MyFile, FileString)
		For FileNumIdx = 1 To 53
            ' "@@@" is replaced first, so text such as "@@@-1" becomes "07-1" and is not caught by
            ' the "@@-1" pattern.
            NewFileString = Replace(FileString, "@@@", Format(FileNumIdx, "00"), 1, -1, CompareMethod.Binary)
            NewFileString = Replace(NewFileString, "@@-1", Format(FileNumIdx - 1, "00"), 1, -1, CompareMethod.Binary)
            NewFileString = Replace(NewFileString, "@@+1", Format(FileNumIdx + 1, "00"), 1, -1, CompareMethod.Binary)
            clsShared.cFile.SaveTextFile(Replace(MyFile, "@@@", Format(FileNumIdx, "00"), 1, -1, CompareMethod.Binary), NewFileString, False)
        Next

        ' -----CONTENT-----
        MyFile = IO.Path.Combine(cPaths.ProjectPath(), "content_Hal1Sample_@@@.inc")
		' Reaching this point means all template copies are already written. A missing content
		' master stops here without the final "New files created" message.
		If Not clsShared.cFile.FileExists(MyFile) Then
			MsgBox("I can't see " & MyFile)
			Exit Sub
		End If
		clsShared.cFile.ReadTextFile(MyFile, FileString)
		For FileNumIdx = 1 To 53
            NewFileString = Replace(FileString, "@@@", Format(FileNumIdx, "00"), 1, -1, CompareMethod.Binary)
            NewFileString = Replace(NewFileString, "@@-1", Format(FileNumIdx - 1, "00"), 1, -1, CompareMethod.Binary)
            NewFileString = Replace(NewFileString, "@@+1", Format(FileNumIdx + 1, "00"), 1, -1, CompareMethod.Binary)
			clsShared.cFile.SaveTextFile(Replace(MyFile, "@@@", Format(FileNumIdx, "00"), 1, -1, CompareMethod.Binary), NewFileString, False)
		Next

        ' -----HEADER-----
        MyFile = IO.Path.Combine(cPaths.ProjectPath(), "header_Hal1Sample_@@@.inc")
        ' The template and content copies already exist at this point, so a missing header master
        ' leaves a partial set behind.
        If Not clsShared.cFile.FileExists(MyFile) Then
            MsgBox("I can't see " & MyFile)
            Exit Sub
        End If
        clsShared.cFile.ReadTextFile(MyFile, FileString)
        For FileNumIdx = 1 To 53
            NewFileString = Replace(FileString, "@@@", Format(FileNumIdx, "00"), 1, -1, CompareMethod.Binary)
            NewFileString = Replace(NewFileString, "@@-1", Format(FileNumIdx - 1, "00"), 1, -1, CompareMethod.Binary)
            NewFileString = Replace(NewFileString, "@@+1", Format(FileNumIdx + 1, "00"), 1, -1, CompareMethod.Binary)
            clsShared.cFile.SaveTextFile(Replace(MyFile, "@@@", Format(FileNumIdx, "00"), 1, -1, CompareMethod.Binary), NewFileString, False)
        Next

		MsgBox("New files created")
	End Sub

	''' <summary>
	''' Shared by cmdExit and Button2.
	''' </summary>
	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click, Button2.Click
		ExitProgram()
	End Sub

	''' <summary>
	''' With SelectedOnly False, the list is refreshed from the project and every item is compiled.
	''' With True, only the currently selected items are compiled.
	''' </summary>
	Private Sub Generate(ByVal SelectedOnly As Boolean)
		' StopCompiling is polled after each stage and after every list item. Resetting it here
		' stops a flag left set earlier from cancelling this run at once.
		StopCompiling = False
		' Captures the list position so that the Finally block can restore it. This matters
		' because DisplayProject may rebuild the list during the run.
		Dim lpos As New Lorbeto.clsListPos(ListView1)
		Try
			Dim item As ListViewItem
			Dim Counter As Integer
			Dim sFilename As String
			Dim TemplatePath As String

            TimerUpdate.Enabled = False
            cVars.Clear()

            WebSiteUrl = cProject.sGet("WEBSITEURL", "")
            TemplatePath = cPaths.GetTemplatePath()

            ' Version files are built only when the project setting is on; it defaults to False.
            If cProject.sGet("DoVersionsFirst", False) Then
                tsbStatus.Text = "Generating Version Files"
                cDelay.RegularDoEvents()
                GenerateVersionFiles()
            End If
            If StopCompiling Then FinishedTask() : Exit Sub

            tsbStatus.Text = "Generating News Summaries"
            cDelay.RegularDoEvents()

            Dim Count As Short
            ' One news-summary pass runs for each "CC" set, numbered from 1. With zero sets the
            ' loop does not run.
            For Count = 1 To cProject.SetCount("CC")
                Call GenerateNewsSummaries(Count)
            Next
            If StopCompiling Then FinishedTask() : Exit Sub

            Dim TemplateFileCount As Long
            tsbStatus.Text = ""
			' In full mode the list is rebuilt before counting, so the progress maximum matches
			' the items that will actually be processed.
			If Not SelectedOnly Then
				DisplayProject()
				TemplateFileCount = ListView1.Items.Count
			Else
				TemplateFileCount = ListView1.SelectedItems.Count
			End If

			tspProgress.Maximum = TemplateFileCount
			DisableControls()
			cmdStopCompile.Enabled = True
			clsShared.cSubs.BusyMouse()
			Counter = 0
			' The condition passes every item when SelectedOnly is False and only selected ones
			' when it is True. Counter counts processed items only, so with 3 of 10 items selected
			' the progress bar goes 1, 2, 3 against a maximum of 3.
			For Each item In ListView1.Items
				If Not SelectedOnly Or item.Selected Then
					Counter = Counter + 1
					sFilename = IO.Path.Combine(TemplatePath, CStr(item.Tag))
					tsbStatus.Text = "Compiling file " & Counter & " of " & TemplateFileCount & " (" & clsShared.cFile.FileOnly(sFilename) & ")"
					' Runs of more than five files yield to the message loop on each file, so the
					' UI and the stop button stay responsive.
					If TemplateFileCount > 5 Then
						cDelay.RegularDoEvents()
					End If
					cGen.ParseTemplateFile(sFilename, False)
					tspProgress.Value = Counter
				End If
				' Exit Sub inside the Try still runs the Finally block, so the list position is
				' restored after FinishedTask has run.
				If StopCompiling Then FinishedTask() : Exit Sub
			Next item
			tspProgress.Value = TemplateFileCount
			tsbStatus.Text = "Compilation successful"
			Application.DoEvents()

            Dim sExec As String
            ' The post-compile command runs only when every template was parsed without a stop or
            ' an exception.
            sExec = cProject.sGet("RunAfterCompile", "")
            If sExec.Length > 0 Then
                clsShared.cFile.RunFile(sExec)
            End If

        Catch ex As Exception
            ' Errors are logged rather than shown. Control then falls through Finally to
            ' FinishedTask, so the controls are re-enabled either way.
            clsShared.cLog.AddAction(Err, System.Reflection.MethodBase.GetCurrentMethod)
        Finally
            lpos.Restore(ListView1)
            cDelay.RegularDoEvents()
        End Try

        FinishedTask()

    End Sub

    ''' <summary>
    ''' Called on every exit from Generate. It clears both stop flags, so a pending stop request
    ''' never carries over into the next task.
    ''' </summary>
    Private Sub FinishedTask()
        ShowDesc()
        EnableControls()
        cmdStopCompile.Enabled = False
        cmdStopUpload.Enabled = False
        StopUploading = False
        StopCompiling = False
        clsShared.cSubs.NormalMouse()
    End Sub

    Private Sub cmdGenAll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdGenAll.Click
		Generate(False)
	End Sub

	Private Sub cmdGenSelected_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdGenSelected.Click
		Generate(True)
	End Sub

	''' <summary>
	''' One handler serves both preview buttons; the sender decides which browser path is used.
	''' </summary>
	Private Sub cmdPreview_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPreview.Click, cmdPreviewInIE.Click
		If eventSender.Equals(cmdPreviewInIE) Then
			PreviewSelected(True)
		Else
			PreviewSelected(False)
		End If
	End Sub

	''' <summary>
	''' Works from the focused item, not the selection. If that item's output file is missing,
	''' Generate(True) compiles the selected items, so the file appears only if the focused item is
	''' among them.
	''' </summary>
	Private Sub PreviewSelected(ByVal UseIE As Boolean)
		If ListView1.FocusedItem Is Nothing Then
			tsbStatus.Text = "Please select a file"
			cDelay.DoEvents()
			Exit Sub
		End If
        tsbStatus.Text = "Opening in browser"
        cDelay.DoEvents()
        Dim sFilename As String
        sFilename = cGen.BuildWebFilename(ListView1.FocusedItem.Text)
        If Not clsShared.cFile.FileExists(sFilename) Then
            Generate(True)
        End If
		If UseIE Then
			' Opens the file as an argument to the named browser executable instead of using the
			' default file association.
			clsShared.cFile.RunFile("Iexplore.exe", "", sFilename)
		Else
			clsShared.cFile.RunFile(sFilename)
		End If
        tsbStatus.Text = ""
        cDelay.DoEvents()
    End Sub

    Private Sub cmdSetExt_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSetExt.Click
		Dim i As Short
		For i = 0 To ListView1.Items.Count - 1
			If ListView1.Items(i).Selected Then
                ' The key "Ext_" plus the bare template name is the one CompiledExtension reads
                ' and cmdClearExt removes.
                Call cProject.sSet("Ext_" & clsShared.cFile.FileOnly(ListView1.Items(i).Text), Trim(txtExt.Text))
			End If
        Next
        SaveCurrentProject()
    End Sub

    ''' <summary>
    ''' Adds or replaces a keywords META tag in the header include that the focused template
    ''' references. If no item has focus, reading its Tag throws and the Catch logs the error.
    ''' </summary>
    Private Sub cmdSetKwd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSetKwd.Click
		Try
			Dim idx As Int32
            Dim IncFilename As String = ""
            Dim IncPathFilename As String

            Dim FileString As String = ""
            clsShared.cFile.LoadTextFile(IO.Path.Combine(cPaths.GetTemplatePath(), CStr(ListView1.FocusedItem.Tag)), FileString, False)
			' The include name runs from just after "=header_" minus the "=" up to the next "]".
			' For "[x=header_home.inc]", Mid starts at "h" and yields "header_home.inc".
			idx = InStr(FileString, "=header_")
			If idx = 0 Then
				MsgBox("Can't find the header include (must start with header_)")
				Exit Sub
			End If
			IncFilename = Mid(FileString, idx + 1, InStr(idx, FileString, "]") - (idx + 1))
			Dim HdrFilename As String
			Dim MetaIdx As Int32
			Dim MetaEndIdx As Int32
            Dim HeadIdx As Int32
            Dim IncFileString As String = ""
            IncPathFilename = IO.Path.Combine(cPaths.GetIncludePath(), IncFilename)
            clsShared.cFile.LoadTextFile(IncPathFilename, IncFileString, False)
            ' Builds a per-template header name from the Tag. For a Tag of "about.html" this gives
            ' "header_about.inc", with any folder dropped.
            HdrFilename = "header_" & clsShared.cFile.FileOnly(clsShared.cFile.FileWithoutExt(ListView1.FocusedItem.Tag)) & ".inc"
			' This search is case-insensitive. The end searches below use binary comparison.
			MetaIdx = InStr(1, IncFileString, "<META name=" & Chr(34) & "keywords" & Chr(34), CompareMethod.Text)
            If MetaIdx > 0 Then
                ' MetaIdx+11 skips the 11 characters of "<META name=", so the next "=" found is
                ' the one in content=, and +1 points at its opening quote. For content="a,b", Left
                ' keeps the text through that quote and Mid resumes at the closing quote, so only
                ' "a,b" is replaced.
                MetaIdx = InStr(MetaIdx + 11, IncFileString, "=") + 1
                MetaEndIdx = InStr(MetaIdx, IncFileString, Chr(34) & ">")
                If MetaEndIdx > 0 Then
                    IncFileString = Microsoft.VisualBasic.Left(IncFileString, MetaIdx) & txtSuggested.Text & Mid(IncFileString, MetaEndIdx)
                End If
            Else
                ' "</title>" is 8 characters. Left(HeadIdx+7) keeps the whole tag and
                ' Mid(HeadIdx+8) resumes right after it, so the new tag lands directly below the
                ' title.
                HeadIdx = InStr(1, IncFileString, "</title>", CompareMethod.Text)
                If HeadIdx > 0 Then
                    'Appends the keywords Meta tag after </title>
                    IncFileString = Microsoft.VisualBasic.Left(IncFileString, HeadIdx + 7) & vbCrLf & vbCrLf & "    " & "<META name=" & Chr(34) & "keywords" & Chr(34) & " content=" & Chr(34) & txtSuggested.Text & Chr(34) & ">" & vbCrLf & Mid(IncFileString, HeadIdx + 8)
                Else
                    ' Fallback when there is no title tag: Left(HeadIdx-1) stops before "</head>"
                    ' and Mid(HeadIdx) starts at it, so the META is inserted just before the
                    ' closing head tag.
                    HeadIdx = InStr(1, IncFileString, "</head>", CompareMethod.Text)
                    If HeadIdx = 0 Then
                        MsgBox("Can't find a " & Chr(39) & "</HEAD>" & Chr(39) & " or " & Chr(39) & "</TITLE>" & Chr(39) & " tag in " & IncFilename)
                        Exit Sub
                    End If
                    IncFileString = Microsoft.VisualBasic.Left(IncFileString, HeadIdx - 1) & vbCrLf & vbCrLf & "    " & "<META name=" & Chr(34) & "keywords" & Chr(34) & " content=" & Chr(34) & txtSuggested.Text & Chr(34) & ">" & vbCrLf & Mid(IncFileString, HeadIdx)
                End If
            End If
            ' When checked, the edited header goes into a new per-template include and the
            ' template's reference is rewritten to point at it. The original include stays as it
            ' was. Otherwise the shared include is overwritten, which changes it for any template
            ' that references the same file.
            If chkRename.CheckState = System.Windows.Forms.CheckState.Checked Then
                clsShared.cFile.WriteTextFile(IO.Path.Combine(cPaths.GetIncludePath(), HdrFilename), IncFileString, False)
                ' Left(FileString, idx) keeps everything through the "=", and the text resumes at
                ' "]", so only the include name between them is swapped.
                FileString = Microsoft.VisualBasic.Left(FileString, idx) & HdrFilename & Mid(FileString, InStr(idx, FileString, "]"))
                clsShared.cFile.WriteTextFile(IO.Path.Combine(cPaths.GetTemplatePath(), CStr(ListView1.FocusedItem.Tag)), FileString, False)
            Else
                clsShared.cFile.WriteTextFile(IO.Path.Combine(cPaths.GetIncludePath(), IncFilename), IncFileString, False)
            End If
            ' Regenerates the selected items so their output picks up the new keywords.
            Generate(True)
			ShowDesc()
		Catch ex As Exception
            clsShared.cLog.AddAction(Err, System.Reflection.MethodBase.GetCurrentMethod)
		End Try
	End Sub

    Private Sub cmdStopUpload_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdStopUpload.Click
		StopUploading = True
	End Sub

	''' <summary>
	''' Button3 requests the True variant; cmdSuggest requests False.
	''' </summary>
	Private Sub cmdSuggest_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSuggest.Click, Button3.Click
		If eventSender.Equals(Button3) Then
			SuggestKeywordsFromHTML(True)
		Else
			SuggestKeywordsFromHTML(False)
		End If
	End Sub

	Private Sub cmdView_Click()
        EditSelected()
    End Sub

	''' <summary>
	''' Asks for confirmation above 40 items. Unlike cmdUploadSel, it queues every output name
	''' without checking whether the file exists.
	''' </summary>
	Private Sub cmdUploadAll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUploadAll.Click
		If ListView1.Items.Count = 0 Then Exit Sub
		If ListView1.Items.Count > 40 Then
			If MsgBox("About to upload " & ListView1.Items.Count & " items. Are you sure?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
		End If
        Dim col As New Collection

        Dim item As ListViewItem
        For Each item In ListView1.Items
            Dim FileToUpload As String
            FileToUpload = cGen.BuildWebFilename(item.Text)
            col.Add(FileToUpload)
        Next item
        DoUpload(col, "", True)
    End Sub

	''' <summary>
	''' Missing output files are left out of the upload rather than aborting it. The warning appears
	''' only after the existing files have been passed to DoUpload.
	''' </summary>
	Private Sub cmdUploadSel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUploadSel.Click
		Dim item As ListViewItem
        If ListView1.SelectedItems.Count = 0 Then Exit Sub
        Dim list As New Collection

        Dim FileToUpload As String

        Dim OneOrMoreDoNotExist As Boolean
        For Each item In ListView1.SelectedItems
            FileToUpload = cGen.BuildWebFilename(item.Text)
            If clsShared.cFile.FileExists(FileToUpload) Then
				list.Add(FileToUpload)
			Else
				OneOrMoreDoNotExist = True
			End If
		Next item
        DoUpload(list, "", True)
        If OneOrMoreDoNotExist Then MsgBox("One or more of the HTML files you tried to upload don't exist yet. Please generate selected files, then upload again.")
	End Sub

	''' <summary>
	''' A user-initiated close is cancelled and routed through ExitProgram. Closes for any other
	''' reason proceed normally.
	''' </summary>
	Private Sub frmMain_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            ExitProgram()
        End If
    End Sub

    Private Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.yGen_16
        Dim splash As New Lorbeto.frmSplash(My.Resources.yGen2Splash)

        Dim AutoRun As Boolean
        Dim PostGenerateList As New Collection
        ' The data folder is created before the log is redirected into it, so the log file has a
        ' directory to land in.
        Datapath = clsShared.cSpecialFolders.LocalAppFolderNoVersion()
        clsShared.cFile.MkMissingDir(Datapath)
        clsShared.cLog.OverrideLogFilename(Path.Combine(Datapath, "log.txt"))
        clsShared.cLog.LogEvent("Program startup", True)
        splash.lblStatus.Text = "Starting up"
        Application.DoEvents()
        Dim item As String
        Dim i As Integer
        Try
            splash.Show()
            Application.DoEvents()

            cDelay.Delay(0.25!)

            ' The batch-copy button is shown only when running inside the IDE.
            If clsShared.cSubs.InIDE Then
                cmdCopyRenum.Visible = True
            Else
                cmdCopyRenum.Visible = False
            End If
        Catch ex As Exception
            clsShared.cLog.AddAction(Err, System.Reflection.MethodBase.GetCurrentMethod)
        End Try

        Try
            InitProject()
            SETTINGSFILE = Path.Combine(Datapath, "yGen.ini")

            clsShared.cSettings.LoadSettings(SETTINGSFILE)
        Catch ex As Exception
            clsShared.cLog.AddAction(Err, System.Reflection.MethodBase.GetCurrentMethod)
        End Try

        ' Failures while restoring the window layout are ignored, so startup continues with the
        ' default layout.
        Try
            clsShared.cSettings.ReadWindowSettings("Main", Me, True)
        Catch ex As Exception

        End Try

		' A single argument is treated as a project path with its quotes stripped. If the file is
		' missing, ProjectFile is cleared and the empty-project display below runs.
		If My.Application.CommandLineArgs.Count = 1 Then
			ProjectFile = Replace(My.Application.CommandLineArgs.Item(0), Chr(34), "")
            If Not clsShared.cFile.FileExists(ProjectFile) Then
                MsgBox("Could not find " & ProjectFile)
                ProjectFile = ""
            Else
                splash.lblStatus.Text = "Loading " & clsShared.cFile.FileOnly(ProjectFile)
                Application.DoEvents()
				LoadProject()
			End If
        ElseIf My.Application.CommandLineArgs.Count > 1 Then
            Try
                If My.Application.CommandLineArgs.Item(0) = "/AUTO" Then
                    AutoRun = True
                    ProjectFile = Replace(My.Application.CommandLineArgs.Item(1), Chr(34), "")
                    If Not clsShared.cFile.FileExists(ProjectFile) Then
                        splash.Hide()
                        MsgBox("Could not find " & ProjectFile & vbCrLf & UsageString)
                        End
                    End If
                    ' "/GEN" needs at least one name after it, hence four or more arguments. Each
                    ' name is reduced to its bare base name to match the list keys, so
                    ' "pages\index.html" becomes "index".
                    If My.Application.CommandLineArgs.Count >= 4 Then
                        If My.Application.CommandLineArgs.Item(2) = "/GEN" Then
                            For i = 3 To My.Application.CommandLineArgs.Count - 1
                                PostGenerateList.Add(clsShared.cFile.FileOnly(clsShared.cFile.FileWithoutExt(My.Application.CommandLineArgs.Item(i))))
                            Next
                        End If
                    End If
                    splash.lblStatus.Text = "Loading " & clsShared.cFile.FileOnly(ProjectFile)
                    Application.DoEvents()
                    LoadProject()
                    If PostGenerateList.Count > 0 Then
                        For Each item In PostGenerateList
                            If ListView1.Items.ContainsKey(item) Then
                                ListView1.Items.Item(item).Selected = True
                            Else
                                clsShared.cLog.AddAction(item & " not recognised in /GEN command line.", "", "")
                            End If
                        Next item
                    End If
                End If
            Catch ex As Exception
                clsShared.cLog.AddAction(Err, System.Reflection.MethodBase.GetCurrentMethod)
            End Try
        Else
            ' No command line args,
            ' so just load the last project that was opened.
            Try
                ' Without arguments, the LastLoaded setting is used, falling back to the bundled
                ' sample project. A path that no longer exists is cleared rather than loaded.
                Dim SampleProject As String = Path.Combine(Path.Combine(cPaths.ProjectPath, "Sample"), "Sample.yGen2")
                ProjectFile = clsShared.cSettings.sGet("LastLoaded", SampleProject)
                If ProjectFile <> "" Then
                    If Not clsShared.cFile.FileExists(ProjectFile) Then
                        ProjectFile = ""
                    Else
                        splash.lblStatus.Text = "Loading " & clsShared.cFile.FileOnly(ProjectFile)
                        Application.DoEvents()
                        LoadProject()
                    End If
                End If
            Catch ex As Exception
                clsShared.cLog.AddAction(Err, System.Reflection.MethodBase.GetCurrentMethod)
            End Try
        End If

        Try
            ' When no project was loaded, DisplayProject still runs so the list reflects an empty
            ' state.
            If ProjectFile = "" Then
                DisplayProject()
            End If
        Catch ex As Exception
            clsShared.cLog.AddAction(Err, System.Reflection.MethodBase.GetCurrentMethod)
        End Try

        splash.Hide()
        Application.DoEvents()

        Try
            ' In auto mode, the selection made from the /GEN names is what Generate(True)
            ' compiles. Without /GEN, everything is compiled, and then ExitProgram is called.
            If AutoRun Then
                Me.Show()
                Application.DoEvents()
                If PostGenerateList.Count > 0 Then
                    Generate(True)
                Else
                    Generate(False)
                End If
                ExitProgram()
            End If
        Catch ex As Exception
            clsShared.cLog.AddAction(Err, System.Reflection.MethodBase.GetCurrentMethod)
        End Try

        Updater = New Lorbeto.frmUpdater(clsShared.cSettings, clsShared.cLog, False)
        TimerUpdate.Enabled = True
        Application.DoEvents()

    End Sub

End Class
