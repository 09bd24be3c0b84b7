Imports System.IO
Imports Spacejock
Imports SJVars.clsShared

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    Private Const ProgName As String = "yGen2"

    Private Sub ExitProgram()
        ' Exit is refused while any editor window is open, before anything is saved.
        If colEditing.Count > 0 Then
            MsgBox("Please close all editor windows first")
            Exit Sub
        End If
        cSettings.StoreWindowSettings("Main", Me)
        cSettings.SaveSettings(SETTINGSFILE)

        'save current project changes if desired
        If ProjectLoaded = True Then
            If GetFilenameAndSaveProject() Then
                cLog.AddAction("Project saved")
            Else
                cLog.AddAction("User declined to save project")
            End If
        End If

        cLog.AddAction("Program end")
        cLog.WriteActionsToLog()
        ' Hiding and pumping messages lets the window disappear before the update file is started
        ' and the process ends.
        Me.Hide() 'hide this window asap
        Application.DoEvents()

        If Not RunOnExit = "" Then
            cLog.LogEvent("Running " & RunOnExit)
            cFile.RunFile(RunOnExit)
            ' The pause keeps this process alive briefly after starting RunOnExit, since End below
            ' terminates it at once.
            cDelay.Delay(3)
        End If

        ' The windows are released while the display is still open; under Mono, End would leave
        ' them to finalizers that run after it has gone.
        For i As Integer = Application.OpenForms.Count - 1 To 0 Step -1
            Application.OpenForms(i).Dispose()
        Next
        End

    End Sub

    Private Function ShowSettings() As Boolean
        Dim SetForm As New frmSettings
        AddHandler SetForm.CheckForUpdate, AddressOf SetForm_CheckForUpdate
        SetForm.ShowDialog()
        ' A cancelled dialog leaves the result False and the display unchanged.
        If Not SetForm.Cancelled Then
            ShowSettings = True
            DisplayProject() 'Display options
        End If
        RemoveHandler SetForm.CheckForUpdate, AddressOf SetForm_CheckForUpdate
        SetForm.Dispose()
    End Function

    Private Sub SaveCurrentProject()
        cProject.sSet("ProjectTitle", txtProjTitle.Text)
        cGen.SaveProject(ProjectFile)
    End Sub

    Private Sub LoadProject()
        Try
            InitProject()
            cGen.LoadProject(ProjectFile)
            DisplayProject()
            ' LastLoaded is saved only after the load succeeds; an exception skips it and is
            ' logged instead.
            cSettings.sSet("LastLoaded", ProjectFile)
            cSettings.SaveSettings(SETTINGSFILE)

        Catch ex As Exception
            cLog.AddAction(Err, Reflection.MethodBase.GetCurrentMethod())
        End Try
    End Sub

    Private Sub CheckForUpdate(SuppressForm As Boolean, ByVal Beta As Boolean)
        Dim sRemoteVersion As String = cWWW.GenVersionLink(ProgName, Beta)
        Dim sDetailsURL As String = cWWW.GenDetailsLink(ProgName, Beta)

        Dim sUpdaterFilename As String
        If Beta Then
            sUpdaterFilename = "yGen2BetaUpd.exe"
        Else
            sUpdaterFilename = "yGen2Upd.exe"
        End If

        Updater.CheckForUpdate(SuppressForm, sRemoteVersion, sDetailsURL, sUpdaterFilename, Datapath, My.Application.Info.Version.ToString, My.Application.Info.ProductName)
    End Sub

    Private Sub Updater_NewVersionAvailable(VersionString As String) Handles Updater.NewVersionAvailable
        tsbStatus.Text = VersionString & " is available. Click here for details."
    End Sub
    Sub Updater_Finished() Handles Updater.Finished
        cLog.LogEvent("Updater has finished.")
    End Sub
    Sub Updater_Status(Message As String) Handles Updater.Status
        tsbStatus.Text = Message
    End Sub
    Sub Updater_InstallFile(SaveToFolder As String, UpdateFilename As String) Handles Updater.InstallFile
        ' ExitProgram runs this file just before the process ends.
        RunOnExit = Path.Combine(SaveToFolder, UpdateFilename)
    End Sub

    Private Sub TimerUpdate_Tick(eventSender As System.Object, eventArgs As System.EventArgs) Handles TimerUpdate.Tick
        On Error GoTo eTrap

        ' Disabled first so the check runs at most once per enabling of the timer, even if an
        ' error follows.
        TimerUpdate.Enabled = False

        If Updater.NoAutoCheck Then
            Exit Sub
        End If

        If Updater.DoCheckNow Then
            CheckForUpdate(True, False) 'SECOND OPTION = IsBeta
        End If

        Exit Sub
eTrap:
        cLog.AddAction(Err, Reflection.MethodBase.GetCurrentMethod())
        Resume Next
    End Sub

    Private Sub SetForm_CheckForUpdate()
        CheckForUpdate(False, False) 'SECOND OPTION = IsBeta
    End Sub

    Private Sub cFTP_TransferProgress(NumBytes As Integer, TotalBytes As Long)
        ' TotalBytes must fit in an Integer and NumBytes must not exceed it, or the progress bar
        ' throws.
        tspProgress.Maximum = CInt(TotalBytes)
        tspProgress.Value = NumBytes
    End Sub

    Private Sub cFTP_TransferStatus(Message As String)
        tsbStatus.Text = Message
    End Sub

    Private Sub cFTP_TransferError(ErrorMessage As String, Errornum As Integer)
        ' Only this error number shows a message box; every error is still flagged, logged and
        ' shown in the status bar.
        If Errornum = 12163 Then
            cSubs.NormalMouse()
            MsgBox("Unable to connect. Please open Internet Explorer and UNTICK 'work offline' in the File menu.")
        End If

        UploadError = True
        cLog.AddAction(Errornum & " - " & ErrorMessage)
        tsbStatus.Text = (Errornum & " - " & ErrorMessage)
        Application.DoEvents()
    End Sub

    Private Sub UploadFile(Optional asAscii As Boolean = False)


        Dim cFS As New clsFileSel(cLog)
        Dim sFilename As String = cFS.AskForFilename("Select the file to upload", cPaths.ProjectPath, "*.*")

        Dim FileColl As New Collection

        ' An empty filename means nothing was chosen, so nothing is uploaded.
        If Not sFilename = "" Then
            Call FileColl.Add(sFilename)
            ' Any local path containing "images" and the separator in any case goes to the remote
            ' images/ folder; everything else goes to the root.
            If InStr(1, sFilename, "images" & IO.Path.DirectorySeparatorChar, CompareMethod.Text) Then
                Call DoUpload(FileColl, "images/", asAscii)
            Else
                Call DoUpload(FileColl, "", asAscii)
            End If
        End If

    End Sub

    Private Function UseProxy() As Boolean
        cLog.AddAction("FIXME: Stub function 'UseProxy'")
        Return False
    End Function

    Private Sub EnableControls()
        On Error GoTo eTrap
        Dim ctrlItem As Object
        Me.SuspendLayout()
        ' Only direct children of the form are visited; controls inside containers are left as
        ' they are.
        For Each ctrlItem In Me.Controls
            If TypeOf ctrlItem Is Button Then
                ctrlItem.Enabled = True
            End If
            If TypeOf ctrlItem Is ComboBox Then
                ctrlItem.Enabled = True
            End If
            If TypeOf ctrlItem Is Label Then
                ctrlItem.Enabled = True
            End If
            If TypeOf ctrlItem Is CheckBox Then
                ctrlItem.Enabled = True
            End If
            If TypeOf ctrlItem Is TextBox Then 'if you use .enabled with these, they will never flash on the screen...
                ctrlItem.Readonly = False
            End If
        Next
        Me.ResumeLayout()

        Application.DoEvents()
        Timer1.Enabled = True

        Exit Sub
eTrap:
        Resume Next
    End Sub

    Private Sub DisableControls()
        On Error GoTo eTrap
        Dim ctrlItem As Object

        Me.SuspendLayout()
        ' Timer1 is stopped here and restarted by EnableControls.
        Timer1.Enabled = False
        For Each ctrlItem In Me.Controls
            If TypeOf ctrlItem Is Button Then
                ctrlItem.Enabled = False
            End If
            If TypeOf ctrlItem Is ComboBox Then
                ctrlItem.Enabled = False
            End If
            If TypeOf ctrlItem Is CheckBox Then
                ctrlItem.Enabled = False
            End If
            If TypeOf ctrlItem Is TextBox Then 'if you use .enabled with these, they will never flash on the screen...
                ctrlItem.readonly = True
            End If
        Next
        Me.ResumeLayout()
        Application.DoEvents()
        Exit Sub
eTrap:
        cLog.AddAction(Err, Reflection.MethodBase.GetCurrentMethod())
        Resume Next
    End Sub

    Private Function ExtractMeta(Filename As String, MetaTag As String) As String
        Dim sContent As String = ""
        cFile.LoadTextFile(Filename, sContent)
        ' The first try expects a self-closing tag, so the result still ends with the content's
        ' closing quote and any space before "/>", which the Trim below removes. E.g.
        ' content="a,b" /> yields a,b.
        ExtractMeta = cHtml.ExtractBetweenTags(sContent, "<META name=" & cText.AddQuotes(MetaTag) & " content=""", "/>")
        If ExtractMeta.Length = 0 Then 'try finding badly formed ending tag >
            ExtractMeta = cHtml.ExtractBetweenTags(sContent, "<META name=" & cText.AddQuotes(MetaTag) & " content=""", """>")
            ' This is logged whenever the "/>" form is missing, even if the fallback also finds
            ' nothing.
            cLog.AddAction("Closing meta tag is incorrect in " & Filename)
        End If
        ExtractMeta = ExtractMeta.Trim(Chr(34), " ") 'trim any spaces left hanging and quotes
    End Function

    Private Sub ShowDesc()
        'Show the current file description and defaults
        On Error GoTo eTrap

        ' With no focused item the fields keep whatever they last showed.
        If ListView1.FocusedItem Is Nothing Then
            Exit Sub
        End If

        txtExt.Text = cGen.CompiledExtension(ListView1.FocusedItem.Text)
        txtSuggested.Text = ""

        'get the meta data from the current web file and display it (if available)
        Dim sWebFilename As String = cGen.BuildWebFilename(ListView1.FocusedItem.Text)
        ' Tag holds the template file name. Description, title and keywords come from the
        ' generated page, tags from its source template.
        Dim sSourceTemplateFilePath As String = Path.Combine(cPaths.GetTemplatePath, ListView1.FocusedItem.Tag)

        txtDesc.Text = ExtractMeta(sWebFilename, "description")
        txtPageTitle.Text = ExtractPageTitle(sWebFilename)
        txtKeywords.Text = ExtractMeta(sWebFilename, "keywords")
        txtTags.Text = ExtractTags(sSourceTemplateFilePath)

        Exit Sub
eTrap:
        cLog.AddAction(Err, Reflection.MethodBase.GetCurrentMethod())
        Resume Next
    End Sub

    Private Sub SuggestKeywordsFromHTML(WithMore As Boolean)
        'suggest how to start coding the keywords based on used words
        txtSuggested.Text = ""
        Dim sText As String = ""
        Dim sPath As String = cGen.BuildWebFilename(ListView1.FocusedItem.Text)
        If Not cFile.FileExists(sPath) Then
            Generate(True) 'silently generate if doesn't exist
        End If
        cFile.ReadTextFile(sPath, sText)

        'strip out all the stuff above and below the BODY if possible
        'to allow the comments and same-page links to show. Helps weed out odd words
        Dim StartPos As Integer
        StartPos = sText.IndexOf("<Body", StringComparison.CurrentCultureIgnoreCase)
        If StartPos > 0 Then
            sText = sText.Substring(StartPos)
        End If
        Dim EndPos As Integer
        EndPos = sText.IndexOf("</Body>", StringComparison.CurrentCultureIgnoreCase)
        If EndPos > 0 Then
            sText = sText.Substring(0, EndPos)
        End If

        'strip out all comments and anchors
        cHtml.StripBetweenTags(sText, "<!--", "-->")
        ' Link text is removed so anchor captions do not become suggested keywords.
        cHtml.StripBetweenTags(sText, "<a href", "</a>")

        cHtml.HTMLToPlainText(sText)

        txtSuggested.Text = CleanAndSplit(sText, WithMore)
    End Sub

    Private Sub SuggestKeywordsFromIncludes()
        'clunkier way to prepare the keywords
        txtSuggested.Text = ""
        'get current page template file
        Dim sSrcPath As String = cPaths.GetTemplatePath
        Dim sSrcString As String = ""
        Call cFile.LoadTextFile(Path.Combine(sSrcPath, ListView1.FocusedItem.Tag), sSrcString)

        'get include filename used for body in this page - Format [include=content_pagename.inc]
        Dim sIncludePath As String = cPaths.GetIncludePath
        Dim IncludeFN As String
        Dim InstrPos As Integer
        InstrPos = InStr(1, sSrcString, "[include=content_", CompareMethod.Text)
        If Not InstrPos = 0 Then
            ' 17 is the length of "[include=content_", so InstrPos now points at the first
            ' character of the page name.
            InstrPos = InstrPos + 17
            Dim RSBPos As Integer
            RSBPos = InStr(InstrPos, sSrcString, ".inc]", CompareMethod.Text)
            If Not RSBPos = 0 Then
                ' For example "[include=content_about.inc]" loads content_about.inc from the
                ' include folder. Only the first such tag is used; with no tag, or no ".inc]"
                ' after it, the suggestions stay empty.
                IncludeFN = Path.Combine(sIncludePath, "content_" & Mid(sSrcString, InstrPos, RSBPos - InstrPos) & ".inc")

                Dim IncludeString As String = ""
                Call cFile.LoadTextFile(IncludeFN, IncludeString)

                'strip out all comments
                Call cHtml.StripBetweenTags(IncludeString, "<!--", "-->")

                Call cHtml.HTMLToPlainText(IncludeString)

                txtSuggested.Text = CleanAndSplit(IncludeString, False)
            End If
        End If

    End Sub

    Private Sub CleanContent(ByRef Content As String)
        Call cText.CRLFToSpaces(Content) ' strip cr/lf combos
        Content = Replace(Content, vbTab, " ") 'replace all tabs with a space
        Content = Replace(Content, "(", " ") 'replace all ( with a space
        Content = Replace(Content, ")", " ") 'replace all ) with a space
        Content = Replace(Content, "?", " ") 'replace all ? with a space
        Content = Replace(Content, "!", " ") 'replace all ! with a space
        Content = Replace(Content, ",", " ") 'replace all , with a space
        Content = Replace(Content, ":", " ") 'replace all : with a space
        Content = Replace(Content, ";", " ") 'replace all ; with a space
        ' Dots are removed without a space, so "e.g." becomes "eg" and a missing space after a
        ' full stop joins two words into one.
        Content = Replace(Content, ".", "") 'replace all dots with nothing
        Content = Replace(Content, vbCr, " ") 'replace all crs with a space
        Content = Replace(Content, vbLf, " ") 'replace all lfs with a space
        Content = Replace(Content, "'s", "", 1, , CompareMethod.Text)
        Content = Replace(Content, "'re", "", 1, , CompareMethod.Text)
        Content = Replace(Content, "'ll", "", 1, , CompareMethod.Text)
        ' "n't" must be removed before "'t", so "don't" becomes "do" rather than "don".
        Content = Replace(Content, "n't", "", 1, , CompareMethod.Text)
        Content = Replace(Content, "'t", "", 1, , CompareMethod.Text)
        ' These stop words match only with a space on each side, so one at the very start or end
        ' of Content is kept.
        Content = Replace(Content, " will ", " ", 1, , CompareMethod.Text)
        Content = Replace(Content, " just ", " ", 1, , CompareMethod.Text)
        Content = Replace(Content, " which ", " ", 1, , CompareMethod.Text)
        Content = Replace(Content, " you're ", " ", 1, , CompareMethod.Text)
        Content = Replace(Content, " your ", " ", 1, , CompareMethod.Text)
        Content = Replace(Content, " your ", " ", 1, , CompareMethod.Text)
        Content = Replace(Content, " this ", " ", 1, , CompareMethod.Text)
        Content = Replace(Content, """", "", 1, , CompareMethod.Text)
        ' Bare apostrophes are removed only after the contractions above have been matched.
        Content = Replace(Content, "'", "", 1, , CompareMethod.Text)
        Content = cText.RemoveDblSpaces(Content)
    End Sub

    Private Function CleanAndSplit(Content As String, WithMore As Boolean) As String
        'do some heavy tidying up
        'create a CSV
        Dim WithMoreSet As Boolean = True
        ' Score is Short, so a word occurring more than 32767 times overflows it.
        Dim Score() As Short
        Dim RowCount As Integer
        Dim Counter As Integer
        Dim Counter2 As Integer
        Dim Refine As Short

        'do tidying on this with the CSV being return
        CleanContent(Content)

        'split the content into words
        Dim Words() As String
        Words = Split(Content, " ")

        'return if nothing 
        If UBound(Words) < 1 Then
            ' Fewer than two split entries, a single word included, gives no suggestions.
            Return ""
        End If

        ReDim Score(UBound(Words))

        'search for duplicate values. Give one instance a score of +1 for each duplicate. Blank out dupes
        Dim Keywords As String = ""

        'first step: blank out all words less than 3 letters or that occur more than once
        For Counter = 0 To UBound(Words)
            'Get rid of short words and really short words
            If Len(Trim(Words(Counter))) > 3 Then
                ' Only words longer than three characters after trimming are kept. The score
                ' counts every occurrence, and later duplicates are blanked so the first
                ' occurrence carries the total.
                Score(Counter) = 1
                'dupe check
                For Counter2 = Counter + 1 To UBound(Words)
                    If cText.StringsEqual(Words(Counter), Words(Counter2)) Then
                        Words(Counter2) = ""
                        Score(Counter) = Score(Counter) + 1
                    End If
                Next
            Else
                Words(Counter) = ""
            End If

            '2nd pass: Get rid of anything with image plugin images in as well
            If (InStr(Words(Counter), "[", CompareMethod.Binary) > 0) Or (InStr(Words(Counter), "]", CompareMethod.Binary) > 0) Then
                ' Words holding [ or ] are blanked after scoring, and their duplicates are already
                ' gone, so they give no keyword at all.
                Words(Counter) = ""
            End If
        Next

        'code this block so that it can have a min and max # of results
        'ie start at 2 > if <2 set to 1 and try again
        ' if >25 set to 3 and try again
        ' if >25 set to 4 and try again
        Refine = 2
        Do
            RowCount = 0
            For Counter = 0 To UBound(Words)
                If Trim(Words(Counter)) <> "" Then
                    If Score(Counter) >= Refine Then
                        ' Each kept word gets a trailing comma, e.g. "apple apple pear" gives
                        ' "apple," which becomes "apple" below.
                        Keywords = Keywords & Trim(Words(Counter)) & ","
                        RowCount = RowCount + 1
                    End If
                End If
            Next
            ' WithMoreSet starts True, so these range checks only run on a pass after the WithMore
            ' branch has cleared it. With WithMore False the loop makes one pass at Refine 2,
            ' giving only words found at least twice.
            If WithMoreSet = False Then
                'check for too few or two many results only if they want the limited list
                If Refine = 2 And RowCount < 2 Then
                    Refine = 1
                    Keywords = ""
                    Continue Do
                End If
                If Refine = 2 And RowCount > 25 Then
                    Refine = 3
                    Keywords = ""
                    Continue Do
                End If
                If Refine = 3 And RowCount > 25 Then
                    Refine = 4
                    Keywords = ""
                    Continue Do
                End If
            End If
            If WithMore And RowCount < 25 And WithMoreSet = True Then
                ' More lists the words found fewer times as well, each once.
                WithMoreSet = False
                Refine = Refine - 1
                Keywords = ""
                Continue Do
            End If
            Exit Do

        Loop

        'remove the trailing comma
        If Len(Keywords) > 3 Then
            Keywords = Strings.Left(Keywords, (Len(Keywords)) - 1)
        End If

        Return Keywords
    End Function

    Private Sub TidyMeta(sPath As String)

        'Strips out tags from meta description and keywords tags
        'This is because the site generator adds spaces between the tags,
        'which in-turn puts spaces after commas and other punctuation so SEO folk
        'moan that they have to read ... commas if left in
        'GUI should have it's own version of this that handles name... and not just keywords.



        Dim sTargetFileContent As String
        Dim sMetaPrefix As String = "<META name=" & cText.AddQuotes("keywords") & " content=""" 'Only strip commas from keywords
        Dim iStartPos As Integer
        Dim iEndPos As Integer

        'If can find meta and keywords then strip commas in this order, then pass sTargetFileConent by reference
        'to the writefile function

        Dim Files As New Collection
        Call cFile.FillFiles(sPath, "", Files)
        If Not Files.Count = 0 Then
            sTargetFileContent = ""
            For Each sFile As String In Files
                sFile = Path.Combine(sPath, sFile)
                cFile.ReadTextFile(sFile, sTargetFileContent)

                'get start and end positions of meta
                iStartPos = InStr(1, sTargetFileContent, sMetaPrefix, CompareMethod.Text)
                If iStartPos > 0 Then
                    ' InStr is 1-based, so iStartPos now points at the first character of the
                    ' keywords value.
                    iStartPos = iStartPos + Len(sMetaPrefix)
                    ' Only the first keywords tag in each file is changed, and it must end with ">
                    ' exactly; otherwise the file is not rewritten.
                    iEndPos = InStr(iStartPos, sTargetFileContent, """>", CompareMethod.Binary)
                    If iEndPos > 0 Then
                        Dim sMeta As String
                        sMeta = Mid(sTargetFileContent, iStartPos, iEndPos - iStartPos)

                        'strip out any unwanted chars in the meta (and store back in the sMeta string)
                        sMeta = Replace(sMeta, ", ", ",")
                        ' Order matters: "a, b., c" becomes "a,b.,c" after the line above, then
                        ' "a,b,c" here.
                        sMeta = Replace(sMeta, ".,", ",")

                        'reconstruct the whole string with the new meta within
                        sTargetFileContent = Strings.Left(sTargetFileContent, iStartPos - 1) & sMeta & Mid(sTargetFileContent, iEndPos)

                        'save back to the file
                        cFile.WriteTextFile(sFile, sTargetFileContent)
                    End If
                End If
            Next
        End If

    End Sub


End Class
