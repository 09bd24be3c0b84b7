' Edits one HTML-like page file in a RichTextBox, colours its markup by scanning the plain text
' for tag pairs, and saves it back. UpdateMarkup colours an off-screen copy: it resets all
' formatting, runs each Mark scanner in a fixed order so later colours win, and copies the result
' back while keeping the caret. A double-click then reads the colour under the caret to decide
' whether it is on an include, a conditional include or a CSS path, and opens that file in another
' frmEditor. That editor is kept in colEditing by path and reports its Compile, CompileAndPreview
' and Finished requests back to this form. Editors are hidden rather than closed, and ExitForm
' compares the text with LoadedVersion to decide whether to ask before discarding edits.
Imports Lorbeto

Friend Class frmEditor
    Private Const Modulename As String = "frmEditor"
    Private LoadedVersion As String = "" 'this will be set to the loaded text, then we can see whether it has changed to save prompting for exit if unsaved
    Private CurrentFilename As String
    ''' <summary>
    ''' Each event carries a file path. This form raises them with its own CurrentFilename after a
    ''' successful save, and a parent editor created through RunEditor listens to them on its
    ''' children.
    ''' </summary>
    Public Event Compile(ByVal Filename As String)
    Public Event CompileAndPreview(ByVal Filename As String)
    Public Event Finished(ByVal Filename As String)
    ''' <summary>
    ''' Created in frmEditor_Load. Because it is declared WithEvents, its DoFind, DoPrevious,
    ''' DoReplace and DoReplaceAll events reach the Find_ handlers below once it is assigned.
    ''' </summary>
    Private WithEvents Find As Lorbeto.frmFind

    Dim ChangingColours As Boolean

    Dim CurrentLine As Short
    Dim LineChanged As Boolean
    Dim CurrentStart As Short
    Dim CurrentLen As Short
    ''' <summary>
    ''' Find state kept between calls. An empty SearchString means no search has been set yet,
    ''' SearchLoc is the 1-based start of the last match or 0 for none, and CaseSensitive chooses
    ''' binary or text comparison.
    ''' </summary>
    Dim SearchString As String
    Dim SearchLoc As Integer
    Dim CaseSensitive As Boolean

    ''' <summary>
    ''' Must run before the form is shown. It sets the path that every save and raised event uses,
    ''' fills the variable menu from cVars, and records LoadedVersion so that ExitForm can tell
    ''' whether the text was edited.
    ''' </summary>
    Public Sub LoadFile(ByVal Filename As String)

        CurrentFilename = Filename
        Me.Text = clsShared.cFile.FileOnly(Filename)

        Dim Content As String = ""
        clsShared.cFile.LoadTextFile(Filename, Content, False)

        tssVars.DropDownItems.Clear()
        Dim menuitem As ToolStripMenuItem
        ' Each menu item keeps the variable name in Tag, which Clicked_Var reads back when the
        ' item is clicked.
        For Each V As clsVar In cVars
            menuitem = New ToolStripMenuItem
            menuitem.Text = V.Name
            menuitem.Tag = V.Name
            tssVars.DropDownItems.Add(menuitem)
            AddHandler menuitem.Click, AddressOf Clicked_Var
        Next

        RichTextBox1.Text = Content
        Me.Text = clsShared.cFile.FileOnly(Filename)

        'Clear change detection
        LoadedVersion = Content

        ' Colours the text now; frmEditor_Load colours it again once the window exists.
        UpdateMarkup()

        RichTextBox1.Select(0, 0) 'set to start of file
        DisplayCurrentLine()

    End Sub

    ''' <summary>
    ''' Includes are coloured together with their brackets (IncludingTags True), so a double-click
    ''' anywhere on the tag reads IncludeColour and opens the file.
    ''' </summary>
    Public Sub MarkIncludes(ByRef TB As RichTextBox)
        MarkFormatting(TB, "[include=", "]", IncludeColour, False, False, True)
    End Sub

    Public Sub MarkTags(ByRef TB As RichTextBox)
        MarkFormatting(TB, "[tags=", "]", TagColour, False, False, True)
    End Sub

    ''' <summary>
    ''' The start tag ends with a space, so only "[includeif" followed by a space is matched. The
    ''' whole tag is coloured so a double-click on it reads IncludeIfColour.
    ''' </summary>
    Public Sub MarkIncludeIfs(ByRef TB As RichTextBox)
        MarkFormatting(TB, "[includeif ", "]", IncludeIfColour, False, False, True)
    End Sub

    Public Sub MarkVars(ByRef TB As RichTextBox)
        MarkFormatting(TB, "[var ", "]", VarColour, False, False, True)
    End Sub

    ''' <summary>
    ''' For each ".css" the nearest single quote before it is found with InStrRev. Because InStrRev
    ''' gives a 1-based position and Select takes a 0-based index, Select(QuoteLoc, ...) starts on
    ''' the character just after that quote. A ".css" with no quote before it is left uncoloured.
    ''' </summary>
    Public Sub MarkCSSfiles(ByRef TB As RichTextBox)
        'CSS files will be referenced in relative form with forward slashes, starting with /
        'will use single quotes as markers. Double-click will use this path with slashes switched to backslashes
        'We will colour the whole of this as a link, including the single quotes
        On Error GoTo ErrHand

        If InStr(1, TB.Text, ".css", CompareMethod.Text) = 0 Then Exit Sub 'no links

        Dim loc, newloc As Integer
        newloc = 0
        Do
            loc = newloc
            ' Each search starts one past the previous hit, so every ".css" is visited once, and
            ' the loop ends when InStr returns 0.
            newloc = InStr(loc + 1, TB.Text, ".css", CompareMethod.Text)
            If newloc > 0 Then
                Dim QuoteLoc As Integer
                QuoteLoc = InStrRev(TB.Text, "'", newloc, CompareMethod.Binary)
                If QuoteLoc > 0 Then
                    TB.Select(QuoteLoc, (newloc - QuoteLoc) + 3)
                    TB.SelectionColor = CSSColour
                End If
            End If
        Loop Until newloc = 0

        TB.Select(0, 0)
        Exit Sub
ErrHand:
        clsShared.cLog.AddAction(Err, System.Reflection.MethodBase.GetCurrentMethod)
        Resume Next

    End Sub

    ''' <summary>
    ''' Colours and underlines the visible text between the '&gt;' of each "&lt;a href" tag and the
    ''' next "&lt;/a&gt;", leaving the tags themselves plain. Each search for the next link starts
    ''' at the previous "&lt;/a&gt;", so a start tag inside an earlier link is not handled
    ''' separately.
    ''' </summary>
    Public Sub MarkLinks(ByRef TB As RichTextBox)
        On Error GoTo ErrHand

        If InStr(1, TB.Text, "<a href", CompareMethod.Text) = 0 Then Exit Sub 'no links

        'create underline font
        Dim LinkFont As New Font(TB.Font, FontStyle.Underline)
        'now iterate through any instances of <a href and format it. Keep looking for additional </a>
        Dim loc, newloc, maxloc, CloseLoc As Integer
        Dim LoopLimit As Boolean
        newloc = 0
        Do
            ' When the previous tag had no "</a>", CloseLoc is 0, so the search restarts at the
            ' top and finds a tag that lies before the last '>' seen. The check below treats that
            ' as an unclosed link: it sets the warning and stops the loop rather than revisiting
            ' the same tags forever.
            loc = CloseLoc
            newloc = InStr(loc + 1, TB.Text, "<a href", CompareMethod.Text)
            If newloc < maxloc Then 'looks like a closing tag
                If newloc <> 0 Then LoopLimit = True
                newloc = 0 'don't format this one, because it doesn't have a closing tag
            End If
            If newloc > 0 Then
                'there is another link
                maxloc = InStr(newloc + 1, TB.Text, ">", CompareMethod.Binary) 'must be a preceding one
                If maxloc > 0 Then
                    CloseLoc = InStr(maxloc + 1, TB.Text, "</a>", CompareMethod.Text)
                    If CloseLoc > 0 Then
                        'it's a valid HREF tag - colour it maxloc + 1
                        TB.Select(maxloc, (CloseLoc - maxloc) - 1)
                        TB.SelectionColor = Color.Blue
                        TB.SelectionFont = LinkFont
                    End If
                Else
                    ' No ">" follows, so this tag cannot be closed either; it ends the loop with
                    ' the warning.
                    LoopLimit = True
                    newloc = 0
                End If
            End If
        Loop Until newloc = 0

        TB.Select(0, 0)
        If LoopLimit Then
            MsgBox("Warning - one or more HREF tags have not been closed with a matching '</a>'")
        End If
        Exit Sub
ErrHand:
        clsShared.cLog.AddAction(Err, System.Reflection.MethodBase.GetCurrentMethod)
        Resume Next

    End Sub

    Public Sub MarkCommented(ByRef TB As RichTextBox)
        MarkFormatting(TB, "<!--", "-->", System.Drawing.Color.Gray, False, False)
    End Sub

    Private Sub MarkBold(ByRef TB As RichTextBox)
        MarkFormatting(TB, "<B>", "</B>", System.Drawing.SystemColors.WindowText, True, False)
    End Sub

    ''' <summary>
    ''' Colours the text between each "&lt;font ...&gt;" and the next "&lt;/font&gt;" with the
    ''' colour given in its color attribute. Accepted values are blue, red, green, gray or grey, or
    ''' a 3- or 6-digit hex value after '#' or '&amp;H'; any other value gives WindowText. The local
    ''' SearchString hides the form's find field, so this scan leaves the find state alone.
    ''' </summary>
    Private Sub MarkFonts(ByRef TB As RichTextBox)
        On Error GoTo ErrHand

        If InStr(1, TB.Text, "<font", CompareMethod.Text) = 0 Then Exit Sub

        Dim Scolor As String = ""
        Dim CurrentLoc As Integer = 0
        Dim SearchString As String = "<font"
        Dim EndString As String = "</font>"
        Do
            Dim SearchLoc As Integer
            SearchLoc = CurrentLoc
            CurrentLoc = InStr(SearchLoc + 1, TB.Text, SearchString, CompareMethod.Text)

            If CurrentLoc > 0 Then
                Dim EndLoc As Integer = InStr(CurrentLoc, TB.Text, ">", CompareMethod.Binary)

                Dim FoundLoc As Integer = InStr(CurrentLoc + 1, TB.Text, EndString, CompareMethod.Text)
                If FoundLoc > 0 Then
                    'got a pair
                    Scolor = ""
                    ' Example, using the tag tsbColour writes, "<font color = '#FF8000'>": the
                    ' steps below give "color='#FF8000'", then Scolor "#FF8000", then "FF8000",
                    ' which ConvertHexToColour turns into 255, 128, 0.
                    Dim FontString As String = Mid(TB.Text, CurrentLoc, EndLoc - CurrentLoc)
                    FontString = Mid(FontString, Len(SearchString) + 1)
                    FontString = Trim(FontString)
                    FontString = Replace(FontString, " = ", "=")
                    Dim Coloursearch As Short = InStr(1, FontString, "color=", CompareMethod.Text)
                    If Coloursearch > 0 Then
                        'we have a font colour
                        Scolor = Mid(FontString, Coloursearch + 6)
                        ' Only the first word after "color=" is kept, so any attributes after it
                        ' are dropped.
                        If InStr(Scolor, " ", CompareMethod.Binary) > 0 Then
                            Scolor = Microsoft.VisualBasic.Left(Scolor, InStr(Scolor, " ", CompareMethod.Binary) - 1)
                        End If
                        'strip anything else
                        Scolor = Scolor.Replace(">", "")
                        Scolor = Scolor.Replace("'", "")
                        Scolor = Scolor.Replace("""", "")

                    End If
                    Dim FontColor As Color
                    If Scolor <> "" Then
                        FontColor = SystemColors.WindowText
                        ' Names are compared in lower case. A value that is neither a known name
                        ' nor convertible hex keeps the WindowText set just above.
                        Select Case LCase(Scolor)
                            Case "blue"
                                FontColor = Color.Blue
                            Case "red"
                                FontColor = Color.Red
                            Case "green"
                                FontColor = Color.Green
                            Case "gray", "grey"
                                FontColor = Color.Gray
                            Case Else
                                'check hex
                                If Scolor.StartsWith("#") Then Scolor = "&H" & Scolor.Substring(1)
                                If Scolor.StartsWith("&H") Then
                                    Scolor = Scolor.Substring(2)
                                    If Scolor.Length = 3 Then
                                        'nnn
                                        FontColor = ConvertHexToColour(Scolor)
                                    ElseIf Scolor.Length = 6 Then
                                        'nnnnnn
                                        FontColor = ConvertHexToColour(Scolor)
                                    End If
                                End If
                        End Select
                    End If
                    ' Same arithmetic as in MarkLinks: the 1-based '>' position used as a 0-based
                    ' index starts the span just after the tag, and the length stops it just
                    ' before "</font>".
                    TB.Select(EndLoc, FoundLoc - EndLoc - 1)
                    TB.SelectionColor = FontColor
                End If
            End If
        Loop Until CurrentLoc = 0

        TB.Select(0, 0)
        Exit Sub
ErrHand:
        clsShared.cLog.AddAction(Err, System.Reflection.MethodBase.GetCurrentMethod)
        Resume Next

    End Sub

    ''' <summary>
    ''' Italic markup is shown by colour rather than by font: AsItalic True makes MarkFormatting
    ''' paint the span DarkGreen.
    ''' </summary>
    Private Sub MarkItalics(ByRef TB As RichTextBox)
        MarkFormatting(TB, "<i>", "</i>", System.Drawing.SystemColors.WindowText, False, True)
    End Sub

    ''' <summary>
    ''' Colours every span from StartTag to the next EndTag. Both tags are matched
    ''' case-insensitively, so "&lt;B&gt;" also matches the "&lt;b&gt;" that the bold button
    ''' inserts. Without IncludingTags only the text between the tags is selected; with it, the tags
    ''' are selected too. Each search resumes one past the previous start tag, not past the end tag,
    ''' so a second start tag inside a span gets its own span.
    ''' </summary>
    Public Sub MarkFormatting(ByRef TB As RichTextBox, ByVal StartTag As String, ByVal EndTag As String, ByVal Colour As Color, ByVal AsBold As Boolean, ByVal AsItalic As Boolean, Optional ByVal IncludingTags As Boolean = False)
        On Error GoTo ErrHand

        If InStr(TB.Text, StartTag, CompareMethod.Text) = 0 Then Exit Sub

        Dim StartPos As Integer
        Dim loc, newloc, maxloc As Integer
        loc = 0 : newloc = 0
        Do
            loc = newloc
            newloc = InStr(loc + 1, TB.Text, StartTag, CompareMethod.Text)
            If newloc > 0 Then
                maxloc = InStr(newloc + 1, TB.Text, EndTag, CompareMethod.Text)
                If maxloc > 0 Then
                    'it's a valid comment
                    If IncludingTags Then
                        ' Example: in "a<!--x-->" the start tag is at 2 and "-->" at 7 (1-based).
                        ' Including tags, StartPos = 1 and the length is (7-1-1)+3 = 8, which
                        ' selects "<!--x-->". Without tags, StartPos = 2+4-1 = 5 and the length is
                        ' 7-5-1 = 1, which selects "x".
                        StartPos = newloc - 1
                        TB.Select(StartPos, (maxloc - StartPos - 1) + Len(EndTag))
                    Else
                        StartPos = newloc + Len(StartTag) - 1
                        TB.Select(StartPos, (maxloc - StartPos - 1))
                    End If
                    TB.SelectionColor = Colour
                    ' The span gets a bold font built from its current font's family and size.
                    If AsBold Then TB.SelectionFont = New Font(TB.SelectionFont, FontStyle.Bold)
                    If AsItalic Then TB.SelectionColor = Color.DarkGreen
                End If
            End If
        Loop Until newloc = 0

        TB.Select(0, 0)
        cDelay.RegularDoEvents()
        Exit Sub
ErrHand:
        clsShared.cLog.AddAction(Err, System.Reflection.MethodBase.GetCurrentMethod)
        Resume Next
    End Sub

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        ExitForm()
    End Sub


    ''' <summary>
    ''' Wraps the selection in the two strings; with an empty selection this simply inserts them at
    ''' the caret. It then re-colours the whole text, so every toolbar button that goes through here
    ''' shows its new tag coloured at once.
    ''' </summary>
    Private Sub FormatSelected(ByRef TB As RichTextBox, ByVal StartTag As String, ByVal EndTag As String)
        TB.SelectedText = StartTag & TB.SelectedText & EndTag
        UpdateMarkup()
    End Sub

    ''' <summary>
    ''' A file from the project's Includes folder is written by name only, and any other file by its
    ''' full path; a double-click later resolves names without ':' against the include path. The tag
    ''' is placed before the selection, and only includes are re-coloured, not the full markup.
    ''' </summary>
    Private Sub PickInclude()
        On Error GoTo ErrHand

        Dim FS As New frmFileSelect(clsShared.cLog)
        FS.Filepattern = "*.inc"
        FS.DefaultPath = IO.Path.Combine(cPaths.ProjectPath, "Includes")
        FS.GetFilename()
        If Not FS.Cancelled Then
            Dim IncludeName As String
            If clsShared.cText.StringsEqual(FS.SelectedPath, IO.Path.Combine(cPaths.ProjectPath, "Includes")) Then
                IncludeName = FS.SelectedFilename
            Else
                IncludeName = IO.Path.Combine(FS.SelectedPath, FS.SelectedFilename)
            End If
            Dim inc As String = "[include=" & IncludeName & "]"
            RichTextBox1.SelectedText = inc & RichTextBox1.SelectedText
            MarkIncludes(RichTextBox1)
            RichTextBox1.Focus()
        End If
        FS = Nothing
        Exit Sub
ErrHand:
        clsShared.cLog.AddAction(Err, System.Reflection.MethodBase.GetCurrentMethod)
        Resume Next
    End Sub


    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        'compile method save & exit
        Try
            ' A failed save stops here with the form still open. The message comes from
            ' SaveCurrent.
            If Not SaveCurrent() Then Exit Sub
            RaiseEvent Finished(CurrentFilename)
        Catch ex As Exception

        End Try
        ' Errors from Finished handlers are discarded, and the form hides regardless of them.
        Me.Hide()
        Application.DoEvents()
    End Sub

    Private Sub cmdUpdateMarkup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdateMarkup.Click
        UpdateMarkup()
    End Sub


    Private Sub frmEditor_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    'prevent closure of form via button
    Private Sub frmEditor_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only closes started by the user are routed through ExitForm; other close reasons close
        ' the form normally. The form is hidden rather than disposed, so it can be shown again
        ' from colEditing.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            ExitForm()
        End If
    End Sub


    Private Sub frmEditor_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' The find dialog has to exist before any find handler or find menu item is used.
        Find = New frmFind(clsShared.cLog, clsShared.cLang)
        ' Uses the same "Editor" key as StoreWindowSettings in RunEditor and ExitForm, so each
        ' editor opens where the last one was saved.
        clsShared.cSettings.ReadWindowSettings("Editor", Me, True)
        ' Under Mono the colours set by LoadFile before the window existed are lost when it is
        ' created, so the markup is coloured again here.
        UpdateMarkup()

    End Sub

    ''' <summary>
    ''' Colours a hidden copy and then copies its RTF back in one step, so the visible box changes
    ''' once instead of after every marker. The markers run in a fixed order and later ones override
    ''' earlier colours. Comments are marked last, so anything inside "&lt;!-- --&gt;" shows gray
    ''' whatever tags it holds.
    ''' </summary>
    Private Sub UpdateMarkup()

        'Forcing a repaint (including buildout) could be used to detect when a change has been made to the content, allowing it to be saved continuously, or prompting ability
        'We could check for string changes without showing intermediate steps, but this shows the users how the markup is working.
        Try
            ' The caret is saved because assigning Rtf resets the selection. The saved position
            ' stays valid because only formatting changes, not the text.
            Dim StartPos As Integer = RichTextBox1.SelectionStart
            Dim RTB As New RichTextBox
            ' The copy is given the box's font so that resetting to RTB.Font below restores the
            ' editor's font rather than a default one.
            RTB.Font = RichTextBox1.Font
            RTB.Rtf = RichTextBox1.Rtf
            RTB.Select(0, Len(RTB.Text)) 'select everything
            ' Colour and font are reset here, so bold and underline from earlier runs go where
            ' their tags have gone.
            RTB.SelectionColor = SystemColors.WindowText 'de-colour everything
            RTB.SelectionFont = RTB.Font
            MarkIncludes(RTB)
            MarkIncludeIfs(RTB)
            MarkVars(RTB)
            MarkTags(RTB)
            MarkBold(RTB)
            MarkFonts(RTB)
            MarkItalics(RTB)
            'special inserted tags here
            MarkLinks(RTB)

            MarkCSSfiles(RTB)
            MarkCommented(RTB)

            RTB.Select(0, 0)

            RichTextBox1.SuspendLayout()

            'Update back to Rich
            Dim TextLength As Integer = RichTextBox1.TextLength
            RichTextBox1.Rtf = RTB.Rtf
            RTB.Dispose()
            ' Under Mono the Rtf round trip adds empty lines at the end; they are taken off again.
            If RichTextBox1.TextLength > TextLength Then RichTextBox1.Select(TextLength, RichTextBox1.TextLength - TextLength) : RichTextBox1.SelectedText = ""

            RichTextBox1.SelectionLength = 0
            RichTextBox1.SelectionStart = StartPos
            RichTextBox1.ResumeLayout()

            cDelay.DoEvents()
            RichTextBox1.Focus()
        Catch ex As Exception
            clsShared.cLog.AddAction(ex, System.Reflection.MethodBase.GetCurrentMethod)
        End Try
    End Sub

    ''' <summary>
    ''' Each dropped file is inserted at the caret: jpg, png and gif files as an img tag, anything
    ''' else as an a tag with placeholder link text. The project path is cut out wherever it appears
    ''' in the path (case-insensitive), and backslashes become forward slashes, giving a
    ''' site-relative path. SelectionLength is cleared first so that a drop never overwrites
    ''' selected text.
    ''' </summary>
    Private Sub RichTextBox1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles RichTextBox1.DragDrop

        RichTextBox1.SelectionLength = 0

        If e.Effect = DragDropEffects.Copy Then
            Dim filedata As Object
            filedata = e.Data.GetData(DataFormats.FileDrop)

            Dim LoadFilename As String

            Dim i As Integer
            ' filedata is the array of paths from the FileDrop format. Each insertion leaves the
            ' caret after its text, so the files appear in drop order.
            For i = 0 To UBound(filedata)
                LoadFilename = filedata(i)
                LoadFilename = Replace(LoadFilename, cPaths.ProjectPath, "", 1, -1, CompareMethod.Text)
                LoadFilename = Replace(LoadFilename, "\", "/")
                ' The file counts as a picture when its extension appears inside the string
                ' ".jpg.png.gif", compared case-insensitively.
                If clsShared.cFile.ExtOnly(LoadFilename) <> "" AndAlso InStr(1, ".jpg.png.gif", clsShared.cFile.ExtOnly(LoadFilename), CompareMethod.Text) > 0 Then
                    'picture
                    RichTextBox1.SelectedText = Replace(Replace("<img src='@' alt='#'>" & vbCrLf, "@", LoadFilename), "#", clsShared.cFile.FileOnly(LoadFilename))
                Else
                    'other
                    RichTextBox1.SelectedText = Replace(Replace("<a href='@' title='#'>link text</a>" & vbCrLf, "@", LoadFilename), "#", clsShared.cFile.FileOnly(LoadFilename))
                End If
            Next
        End If
    End Sub


    Private Sub RichTextBox1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles RichTextBox1.DragEnter
        ' Only file drops are accepted, and DragDrop acts only on the Copy effect set here.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub


    Private Sub RichTextBox1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RichTextBox1.TextChanged
        DisplayCurrentLine()
    End Sub

    ''' <summary>
    ''' The colour under the selection, left by the last markup pass, decides what kind of link was
    ''' clicked. IncludeColour, IncludeIfColour and CSSColour therefore have to differ from each
    ''' other and from the other marker colours. Text typed since the last pass has no such colour,
    ''' so double-clicking it does nothing.
    ''' </summary>
    Private Sub RichTextBox1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RichTextBox1.DoubleClick
        'If we double-click on an include line, then search for the nearest [ and the previous ], and if they exist, display that path as a filename for editing
        'as long as it's a .inc file in the includes directory (tba)
        'If we double-click inside an includeif, then run a similar search behind for an [includeif, and a ]. This time, look for ,
        '... if a variable is used before, then the part before the , can be followed, otherwise if a , can be found, the part after can be followed, at point of failure
        'If we double-click .css' on a colored link, then follow single quotes either side for a link.
        Dim Directory As String
        Dim startloc, endloc As Integer
        Dim LinkLoc As String
        If RichTextBox1.SelectionColor.ToArgb = IncludeColour.ToArgb Then
            ' The nearest '[' at or before the caret and the next ']' after it bound the tag.
            ' Example: from "[include=menu.inc]" the text after the first '=', with the bracket
            ' removed, is "menu.inc". Its variables are then replaced, and because it has no ':'
            ' it is combined with the include path.
            startloc = InStrRev(RichTextBox1.Text, "[", RichTextBox1.SelectionStart, CompareMethod.Binary)
            endloc = InStr(startloc, RichTextBox1.Text, "]", CompareMethod.Binary)
            RichTextBox1.SelectionLength = 0
            If startloc <> 0 And endloc <> 0 Then
                'retrieve the text
                LinkLoc = Mid(RichTextBox1.Text, startloc, endloc - startloc + 1)
                'extract the filename
                LinkLoc = Mid(LinkLoc, InStr(LinkLoc, "=", CompareMethod.Binary) + 1)
                'Strip the final bracket
                LinkLoc = Replace(LinkLoc, "]", "", 1, -1, CompareMethod.Binary)
                LinkLoc = cGen.ReplaceIncludeFilenameVars(LinkLoc)
                If LinkLoc.Contains("<") Then
                    'Var that isn't defined - what filename do we use?
                    MsgBox("Unknown <variable> in your include file. Please fix it before double-clicking to edit.")
                    Exit Sub
                End If
                'check it's an includes file.
                Directory = cPaths.GetIncludePath()
                'we could add something to check that the filename is used in the Includes
                If InStr(LinkLoc, ":", CompareMethod.Binary) = 0 Then
                    LinkLoc = IO.Path.Combine(Directory, LinkLoc)
                End If
                RunEditor(LinkLoc)
            End If
        ElseIf RichTextBox1.SelectionColor.ToArgb = IncludeIfColour.ToArgb Then
            startloc = InStrRev(RichTextBox1.Text, "[", RichTextBox1.SelectionStart, CompareMethod.Binary)
            endloc = InStr(startloc, RichTextBox1.Text, "]", CompareMethod.Binary)
            RichTextBox1.SelectionLength = 0
            If startloc <> 0 And endloc <> 0 Then
                'retrieve the text
                LinkLoc = Mid(RichTextBox1.Text, startloc, endloc - startloc + 1)
                Dim VariableName As String = ""
                Dim LinkOn As String = ""
                Dim LinkOff As String = ""
                cGen.ExtractIncludeIf(LinkLoc, VariableName, LinkOn, LinkOff)
                Directory = cPaths.GetIncludePath()
                ' If the variable is defined, the first file is opened, otherwise the second.
                If cVars.Contains(VariableName) Then
                    LinkLoc = LinkOn
                Else
                    LinkLoc = LinkOff
                    If LinkOff = "" And LinkOn <> "" Then
                        'if there's an include on each rather than just one, then default to the first include if we can't find the var
                        LinkLoc = LinkOn
                    End If
                End If
                ' An includeif that names no file opens nothing.
                If LinkLoc <> "" Then
                    If InStr(LinkLoc, ":", CompareMethod.Binary) = 0 Then
                        LinkLoc = IO.Path.Combine(Directory, LinkLoc)
                    End If
                    RunEditor(LinkLoc)
                End If
            End If
        ElseIf RichTextBox1.SelectionColor.ToArgb = CSSColour.ToArgb Then
            'Search back to the first single quote, and forward to the second
            startloc = InStrRev(RichTextBox1.Text, "'", RichTextBox1.SelectionStart, CompareMethod.Binary)
            endloc = InStr(startloc + 1, RichTextBox1.Text, "'", CompareMethod.Binary)
            RichTextBox1.SelectionLength = 0
            If startloc <> 0 And endloc <> 0 Then
                'retrieve the file path
                LinkLoc = Mid(RichTextBox1.Text, startloc, endloc - startloc + 1)
                'remove single quotes
                LinkLoc = Replace(LinkLoc, "'", "", 1, -1, CompareMethod.Binary)
                LinkLoc = Replace(LinkLoc, "/", "\", 1, -1, CompareMethod.Binary)
                ' The leading backslash is removed because Path.Combine returns a rooted second
                ' argument unchanged, which would drop ProjectPath. Example: "'/css/site.css'"
                ' becomes "css\site.css" under ProjectPath.
                If Microsoft.VisualBasic.Left(LinkLoc, 1) = "\" Then LinkLoc = Mid(LinkLoc, 2)
                LinkLoc = IO.Path.Combine(cPaths.ProjectPath, LinkLoc)
                RunEditor(LinkLoc)
            End If
        End If
    End Sub

    Private Sub DisplayCurrentLine()
        On Error Resume Next
        ' The displayed line is 1-based. Errors are ignored because this runs on every text and
        ' selection change.
        lblLine.Text = "Line: " & CStr(RichTextBox1.GetLineFromCharIndex(RichTextBox1.SelectionStart) + 1)
        lblSelLen.Text = "Selected Char: " & CStr(RichTextBox1.SelectionLength)
    End Sub

    Private Sub RichTextBox1_SelectionChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RichTextBox1.SelectionChanged
        DisplayCurrentLine()
    End Sub

    ''' <summary>
    ''' Counts case-insensitive occurrences of sTag, each search starting one past the previous hit,
    ''' and returns 0 when the tag is absent. It counts a prefix, so "&lt;p" also counts any tag
    ''' whose name starts with p.
    ''' </summary>
    Public Function CountTag(ByRef TB As RichTextBox, ByVal sTag As String) As Integer
        On Error GoTo ErrHand
        If InStr(1, TB.Text, sTag, CompareMethod.Text) = 0 Then Exit Function
        Dim loc, newloc As Integer
        loc = 0 : newloc = 0
        Do
            loc = newloc
            newloc = InStr(loc + 1, TB.Text, sTag, CompareMethod.Text)
            If newloc > 0 Then
                CountTag += 1
            End If
        Loop Until newloc = 0
        Exit Function
ErrHand:
        clsShared.cLog.AddAction(Err, System.Reflection.MethodBase.GetCurrentMethod)
        Resume Next
    End Function

    Private Sub Frame1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub tsbColour_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbColour.Click
        Me.ColorDialog1.AllowFullOpen = True
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            Dim c As Color = ColorDialog1.Color
            Dim Colourstring As String
            ' Writes the colour as "#RRGGBB" in upper-case hex, inside a tag with " = " around the
            ' equals sign; MarkFonts reads this form back. Example: (255, 128, 0) gives "#FF8000".
            Colourstring = "#" & c.R.ToString("X2") & c.G.ToString("X2") & c.B.ToString("X2")
            RichTextBox1.SelectedText = "<font color = '" & Colourstring & "'>" & RichTextBox1.SelectedText & "</font>"
            RichTextBox1.Focus()
            UpdateMarkup()
        End If
    End Sub

    ''' <summary>
    ''' colEditing holds one editor per file path, so opening a file that is already being edited
    ''' just shows that window. New editors report Compile, CompileAndPreview and Finished to this
    ''' form. Window settings are stored first so that the new editor's Load reads this window's
    ''' position and size.
    ''' </summary>
    Private Sub RunEditor(ByVal IncludeFile As String)
        If colEditing.Contains(IncludeFile) Then
            Dim Editor As frmEditor
            Editor = colEditing.Item(IncludeFile)
            Editor.Show()
            Editor.BringToFront()
        Else
            clsShared.cSubs.BusyMouse()
            clsShared.cSettings.StoreWindowSettings("Editor", Me)
            Dim Editor As New frmEditor
            AddHandler Editor.CompileAndPreview, AddressOf Editor_CompileAndPreview
            AddHandler Editor.Compile, AddressOf Editor_Compile
            AddHandler Editor.Finished, AddressOf Editor_Finished
            Editor.LoadFile(IncludeFile)
            colEditing.Add(Editor, IncludeFile)
            clsShared.cSubs.NormalMouse()
            Editor.Show()
        End If
    End Sub

    ''' <summary>
    ''' A child editor has finished. Removing it from colEditing lets the next double-click build a
    ''' fresh one, and this editor comes back to the front.
    ''' </summary>
    Private Sub Editor_Finished(ByVal Filename As String)
        colEditing.Remove(Filename)
        MyBase.Show()
        Me.BringToFront()
    End Sub

    Private Sub Editor_CompileAndPreview(ByVal Filename As String)
        ' The child's Filename is not passed on. This editor saves its own file and raises the
        ' event with its own path, so a request from a nested include passes up through each
        ' parent editor in turn, saving each one on the way.
        If Not SaveCurrent() Then Exit Sub
        RaiseEvent CompileAndPreview(CurrentFilename)
    End Sub

    Private Sub Editor_Compile(ByVal Filename As String)
        If Not SaveCurrent() Then Exit Sub
        RaiseEvent Compile(CurrentFilename)
    End Sub

    Private Sub cmdPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPreview.Click
        ' Saves first; nothing is raised if the write fails.
        If Not SaveCurrent() Then Exit Sub
        RaiseEvent CompileAndPreview(CurrentFilename)
    End Sub

    Private Sub tsbBold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbBold.Click
        FormatSelected(RichTextBox1, "<b>", "</b>")
    End Sub

    Private Sub tsbHR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbHR.Click
        FormatSelected(RichTextBox1, "<hr />", "")
    End Sub

    Private Sub tsbH4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbH4.Click
        FormatSelected(RichTextBox1, "<h4>", "</h4>")
    End Sub

    Private Sub tsbH2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbH2.Click
        FormatSelected(RichTextBox1, "<h2>", "</h2>")
    End Sub

    Private Sub tsbH3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbH3.Click
        FormatSelected(RichTextBox1, "<h3>", "</h3>")
    End Sub

    Private Sub tsbH1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbH1.Click
        FormatSelected(RichTextBox1, "<h1>", "</h1>")
    End Sub

    Private Sub tsbImg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbImg.Click
        FormatSelected(RichTextBox1, "<img src='' alt='Desc' />", "")
    End Sub

    Private Sub tsbBR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbBR.Click
        FormatSelected(RichTextBox1, "<br />", "")
    End Sub

    Private Sub tsbAHref_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAHref.Click
        FormatSelected(RichTextBox1, "<a href='' title=''>", "</a>")
    End Sub

    Private Sub tsbUnderline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbUnderline.Click
        FormatSelected(RichTextBox1, "<u>", "</u>")
    End Sub

    Private Sub tsbItalic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbItalic.Click
        FormatSelected(RichTextBox1, "<i>", "</i>")
    End Sub

    Private Sub OpenProjectFolderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenProjectFolderToolStripMenuItem.Click
        clsShared.cFile.RunFile(cPaths.ProjectPath)
    End Sub

    Private Sub TableWizardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TableWizardToolStripMenuItem.Click
        Dim TB As New frmTableBuilder
        TB.ShowDialog()
        If Not TB.Cancelled Then
            ' The built table is placed before the selection. It is not coloured until the next
            ' markup pass.
            RichTextBox1.SelectedText = TB.TableString & RichTextBox1.SelectedText
        End If
    End Sub

    Private Sub ValidateMarkupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ValidateMarkupToolStripMenuItem.Click
        ' Shows opening and closing counts side by side so that unbalanced tags stand out. "<a "
        ' has a trailing space so that other tags starting with a are not counted.
        MsgBox("<Table> " & CountTag(RichTextBox1, "<table") & "  </Table> " & CountTag(RichTextBox1, "</table") & vbCrLf &
               "<tr> " & CountTag(RichTextBox1, "<tr") & "  </tr> " & CountTag(RichTextBox1, "</tr") & vbCrLf &
               "<td> " & CountTag(RichTextBox1, "<td") & "  </td> " & CountTag(RichTextBox1, "</td") & vbCrLf &
               "<a> " & CountTag(RichTextBox1, "<a ") & "  </a> " & CountTag(RichTextBox1, "</a") & vbCrLf &
               "<p> " & CountTag(RichTextBox1, "<p") & "  </p> " & CountTag(RichTextBox1, "</p") & vbCrLf)
    End Sub

    Private Sub tsbTDTR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbTDTR.Click
        FormatSelected(RichTextBox1, "</td></tr>", "")
    End Sub

    Private Sub tsbTRTD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbTRTD.Click
        FormatSelected(RichTextBox1, "<tr><td>", "")
    End Sub
    Private Sub tsbTD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbTD.Click
        FormatSelected(RichTextBox1, "<td>", "")
    End Sub

    Private Sub tsbTR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbTR.Click
        FormatSelected(RichTextBox1, "<tr>", "")
    End Sub
    Private Sub tsbTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbTable.Click
        FormatSelected(RichTextBox1, "<table width=100% align='center'><tr><td>", "</td></tr></table>")
    End Sub

    Private Sub tsbPC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPC.Click
        FormatSelected(RichTextBox1, "<p align='center'>", "</p>")
    End Sub

    Private Sub tsbPL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPL.Click
        FormatSelected(RichTextBox1, "<p align='left'>", "</p>")
    End Sub

    Private Sub tsbPR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPR.Click
        FormatSelected(RichTextBox1, "<p align='right'>", "</p>")
    End Sub

    Private Sub tsbP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbP.Click
        FormatSelected(RichTextBox1, "<p>", "</p>")
    End Sub

    Private Sub tsbNBSP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNBSP.Click
        FormatSelected(RichTextBox1, "&nbsp;", "")
    End Sub

    Private Sub tsbCenter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCenter.Click
        FormatSelected(RichTextBox1, "<center>", "</center>")
    End Sub

    Private Sub tsbMetaDesc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbMetaDesc.Click
        FormatSelected(RichTextBox1, "<META name=" & clsShared.cText.AddQuotes("description") & " content=" & clsShared.cText.AddQuotes("") & ">", "")
    End Sub

    Private Sub tsbMetaKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbMetaKey.Click
        FormatSelected(RichTextBox1, "<META name=" & clsShared.cText.AddQuotes("keywords") & " content=" & clsShared.cText.AddQuotes("") & ">", "")
    End Sub

    Private Sub tsbIL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbIL.Click
        FormatSelected(RichTextBox1, "<il>", "</il>")
    End Sub

    Private Sub tsbUL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbUL.Click
        FormatSelected(RichTextBox1, "<ul>", "</ul>")
    End Sub

    Private Sub tsbDiv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDiv.Click
        FormatSelected(RichTextBox1, "<div><p>", "</p></div>")
    End Sub

    Private Sub tsbInc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbInc.Click
        FormatSelected(RichTextBox1, "[include=IncFile.inc]", "")
    End Sub

    Private Sub tsbPickInc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPickInc.Click
        PickInclude()
    End Sub

    Private Sub tsbIncIf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbIncIf.Click
        FormatSelected(RichTextBox1, "[includeif VARNAME,IfSet.inc,(IfNotSet.inc)]", "")
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        FormatSelected(RichTextBox1, "[var X=Value]", "")
    End Sub

    Private Sub Find_DoFind(ByVal NewSearchString As String, ByVal IsCaseSensitive As Boolean) Handles Find.DoFind
        On Error GoTo ErrHand

        ' A changed search string or case setting resets the dialog's controls. SearchLoc is not
        ' reset, so a new string is searched from the last match onward. After a miss SearchLoc is
        ' 0, and the next search starts at the top.
        If NewSearchString <> SearchString Or IsCaseSensitive <> CaseSensitive Then
            Find.ResetControls(False, False)
        End If
        SearchString = NewSearchString
        CaseSensitive = IsCaseSensitive
        FindNext()
        Exit Sub
ErrHand:
        clsShared.cLog.AddAction(Err, System.Reflection.MethodBase.GetCurrentMethod)
        Resume Next
    End Sub

    Private Sub Find_DoPrevious(ByVal NewSearchString As String, ByVal IsCaseSensitive As Boolean) Handles Find.DoPrevious
        SearchString = NewSearchString
        CaseSensitive = IsCaseSensitive
        FindPrevious()
    End Sub

    Private Sub ShowFind()
        Find.ResetControls(False, False)
        Find.ShowDialog()
    End Sub

    ''' <summary>
    ''' Searches forward from one past the last match's start, so overlapping matches are also
    ''' found. Example: "aa" in "aaa" is found at 1 and then at 2. The match is selected by turning
    ''' its 1-based position into a 0-based index.
    ''' </summary>
    Private Sub FindNext()
        On Error GoTo ErrHand
        'First time, start from the top - pick a search string
        If SearchString = "" Then
            ShowFind()
        Else
            Dim Thetext As String
            Thetext = RichTextBox1.Text
            'Subsequent times, Start from the last location and move to the next
            If CaseSensitive Then
                SearchLoc = InStr(SearchLoc + 1, Thetext, SearchString, CompareMethod.Binary)
            Else
                SearchLoc = InStr(SearchLoc + 1, Thetext, SearchString, CompareMethod.Text)
            End If
            If SearchLoc > 0 Then RichTextBox1.Select(SearchLoc - 1, SearchString.Length)
        End If
        Exit Sub
ErrHand:
        clsShared.cLog.AddAction(Err, System.Reflection.MethodBase.GetCurrentMethod)
        Resume Next
    End Sub

    ''' <summary>
    ''' Looks for a match that ends before the start of the current one, by running InStrRev from
    ''' SearchLoc - 1. Example: "abc" in "abcabc" with SearchLoc 4 searches from 3 and finds 1,
    ''' which selects the first copy. When SearchLoc is not greater than the string's length, no
    ''' earlier whole match can fit, so nothing changes.
    ''' </summary>
    Private Sub FindPrevious()
        On Error GoTo ErrHand
        If SearchString <> "" Then
            Dim Thetext As String
            Thetext = RichTextBox1.Text
            Dim TargetLoc As Integer = SearchLoc
            ' With no previous match, the backward search starts from the end of the text, so a
            ' match ending at the last character is found.
            If SearchLoc = 0 Then SearchLoc = Len(Thetext) + 1
            If SearchLoc > Len(SearchString) Then
                If CaseSensitive Then
                    SearchLoc = InStrRev(Thetext, SearchString, SearchLoc - 1, CompareMethod.Binary)
                Else
                    SearchLoc = InStrRev(Thetext, SearchString, SearchLoc - 1, CompareMethod.Text)
                End If
                If SearchLoc > 0 And Not (SearchLoc = TargetLoc) Then RichTextBox1.Select(SearchLoc - 1, SearchString.Length)
            End If
        End If
        Exit Sub
ErrHand:
        clsShared.cLog.AddAction(Err, System.Reflection.MethodBase.GetCurrentMethod)
        Resume Next
    End Sub

    Private Sub FindF3ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FindF3ToolStripMenuItem.Click
        Find.ShowDialog()
    End Sub

    Private Sub FindNextToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FindNextToolStripMenuItem.Click
        If SearchString = "" Then
            Find.ShowDialog()
        Else
            FindNext()
        End If
    End Sub
    Private Sub FindPreviousToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FindPreviousToolStripMenuItem.Click
        If SearchString = "" Then
            Find.ShowDialog()
        Else
            FindPrevious()
        End If
    End Sub

    ''' <summary>
    ''' The parameters and the local SearchLoc hide the form's find fields, so replacing does not
    ''' move FindNext's position. The case-insensitive search lower-cases both strings and then
    ''' compares them binary.
    ''' </summary>
    Private Sub Find_DoReplace(ByVal SearchString As String, ByVal ReplaceWith As String, ByVal Sensitive As Boolean) Handles Find.DoReplace
        On Error GoTo ErrHand
        ' After ReplaceAt the replacement is selected, so the search starts after the selection
        ' and does not match it again. With nothing selected it starts at the caret.
        Dim SearchLoc As Integer = RichTextBox1.SelectionStart + RichTextBox1.SelectionLength
        Dim OldLoc As Integer = SearchLoc
        If Sensitive Then
            SearchLoc = InStr(SearchLoc + 1, RichTextBox1.Text, SearchString, CompareMethod.Binary)
        Else
            'Creates new strings here.. optimise for big strings when eventually written as a document tool
            SearchLoc = InStr(SearchLoc + 1, LCase(RichTextBox1.Text), LCase(SearchString), CompareMethod.Binary)
        End If
        If SearchLoc > 0 Then
            ' ReplaceAt takes a 0-based index, hence SearchLoc - 1.
            ReplaceAt((SearchLoc - 1), SearchString, ReplaceWith)
        Else
            ' The recursive call runs with the caret at 0, so OldLoc is 0 and it cannot ask a
            ' second time.
            If OldLoc > 0 Then
                If MsgBox("Search string not found. Start at top?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    RichTextBox1.Select(0, 0)
                    Find_DoReplace(SearchString, ReplaceWith, Sensitive)
                End If
            Else
                MsgBox("No matches")
            End If
        End If
        Exit Sub
ErrHand:
        clsShared.cLog.AddAction(Err, System.Reflection.MethodBase.GetCurrentMethod)
        Resume Next
    End Sub

    Private Sub Find_DoReplaceAll(ByVal SearchString As String, ByVal ReplaceWith As String, ByVal Sensitive As Boolean) Handles Find.DoReplaceAll
        'Ignore update markup for now until the end - update markup is slow when we have a lot of matches.
        On Error GoTo ErrHand
        ' The replace-all is skipped when the two strings are equal, or, in case-insensitive mode,
        ' when cText.StringsEqual judges them equal.
        If Sensitive And SearchString = ReplaceWith Then Exit Sub
        If Not Sensitive And clsShared.cText.StringsEqual(SearchString, ReplaceWith) Then Exit Sub

        Dim SearchLoc As Integer
        If Sensitive Then
            SearchLoc = InStr(1, RichTextBox1.Text, SearchString, CompareMethod.Binary)
        Else
            SearchLoc = InStr(1, RichTextBox1.Text, SearchString, CompareMethod.Text)
        End If
        If SearchLoc <= 0 Then Exit Sub
        Dim OldLoc As Integer
        Dim ReplaceLen As Integer = Len(ReplaceWith)
        Dim TextLen As Integer
        Do While SearchLoc > 0
            ReplaceAt((SearchLoc - 1), SearchString, ReplaceWith)
            TextLen = Len(RichTextBox1.Text)
            ' Stops when the replacement reaches the end of the text, since no match can follow
            ' it.
            If SearchLoc + ReplaceLen > TextLen Then Exit Do
            OldLoc = SearchLoc
            If Sensitive Then
                ' The next search starts at SearchLoc + ReplaceLen, the first character after the
                ' inserted text, so the replacement is never searched again. Example: replacing
                ' "a" with "bb" in "xaxa" replaces at 2, giving "xbbxa", then searches from 4 and
                ' finds the "a" at 5.
                SearchLoc = InStr(SearchLoc + ReplaceLen, RichTextBox1.Text, SearchString, CompareMethod.Binary)
            Else
                SearchLoc = InStr(SearchLoc + ReplaceLen, RichTextBox1.Text, SearchString, CompareMethod.Text)
            End If
            ' InStr returns 0 when nothing more is found, which ends the loop. An empty
            ' replacement can leave the next match at the same place.
            If SearchLoc < OldLoc Then Exit Do
        Loop
        RichTextBox1.Select(0, 0)
        Exit Sub
ErrHand:
        clsShared.cLog.AddAction(Err, System.Reflection.MethodBase.GetCurrentMethod)
        Resume Next
    End Sub

    ''' <summary>
    ''' Selects the match, types the replacement over it and leaves the replacement selected.
    ''' Find_DoReplace relies on that selection to start its next search after it. Errors are
    ''' ignored.
    ''' </summary>
    Private Sub ReplaceAt(ByVal CursorLoc As Integer, ByVal SearchString As String, ByVal ReplaceWith As String)

        Try
            RichTextBox1.Select(CursorLoc, Len(SearchString))
            RichTextBox1.SelectedText = ReplaceWith
            RichTextBox1.Select(CursorLoc, Len(ReplaceWith))
        Catch ex As Exception

        End Try

    End Sub

    Private Sub cmdGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGenerate.Click
        If Not SaveCurrent() Then Exit Sub
        RaiseEvent Compile(CurrentFilename)
    End Sub

    ''' <summary>
    ''' Leaves without asking when the text still equals LoadedVersion; otherwise any answer but No
    ''' discards the changes. Finished is raised before hiding so that the owner can drop this
    ''' editor from colEditing and show itself. Returns False when the user chooses to keep editing.
    ''' </summary>
    Private Function ExitForm() As Boolean
        ExitForm = False
        If LoadedVersion = RichTextBox1.Text OrElse MsgBox("You will lose your changes. Are you sure?", MsgBoxStyle.YesNo) <> MsgBoxResult.No Then
            'confirmed to exit
            clsShared.cSettings.StoreWindowSettings("Editor", Me)
            ExitForm = True
            RaiseEvent Finished(CurrentFilename)
            Me.Hide()
            Application.DoEvents()
        End If

    End Function


    Private Function ConvertHexToColour(ByVal Colourstring As String) As System.Drawing.Color
        Try
            ' The string splits into three equal parts. Example: "ff8000" gives 255, 128, 0. "f80"
            ' doubles each digit, so R=&HFF=255, G=&H88=136, B=0. Invalid hex returns
            ' WindowText.
            Dim rlen As Integer = Colourstring.Length \ 3
            Dim rstring As String = Colourstring.Substring(0, rlen)
            Dim gstring As String = Colourstring.Substring(rlen, rlen)
            Dim bstring As String = Colourstring.Substring(rlen * 2, rlen)
            If rlen = 1 Then
                rstring = rstring & rstring
                gstring = gstring & gstring
                bstring = bstring & bstring
            End If
            ' CInt accepts the "&H" prefix and reads the digits after it as hexadecimal.
            Dim r As Integer = CInt("&H" & rstring)
            Dim g As Integer = CInt("&H" & gstring)
            Dim b As Integer = CInt("&H" & bstring)
            Return Color.FromArgb(r, g, b)
        Catch ex As Exception
            Return SystemColors.WindowText
        End Try
    End Function

    Private Sub ConstantsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConstantsToolStripMenuItem.Click
        MsgBox("$SHORTDATE, $LONGDATE, $BASEURL, $PAGEURL, $ENCODEDURL, $FULLURL, $PAGETITLE, $ENCODEDTITLE")
    End Sub

    Private Sub UsageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsageToolStripMenuItem.Click
        MsgBox("Double-click includes or CSS files to edit them. Drag & drop files and images to create html links at the text insert position. To include a var inside an include, use < > instead of [ ]")
    End Sub

    ''' <summary>
    ''' sender is one of the menu items built in LoadFile, and its Tag holds the variable name. With
    ''' nothing selected this inserts "[NAME]"; with text selected, that text lands between the name
    ''' and "]".
    ''' </summary>
    Private Sub Clicked_Var(ByVal sender As Object, ByVal e As System.EventArgs)
        FormatSelected(RichTextBox1, "[" & sender.tag, "]")
    End Sub

    Private Function SaveCurrent() As Boolean
        Try
            ' An exception leaves the result at its default False, so it takes the same path as a
            ' write that reports failure.
            SaveCurrent = clsShared.cFile.WriteTextFile(CurrentFilename, RichTextBox1.Text, False)
        Catch ex As Exception
            clsShared.cLog.AddAction(ex, System.Reflection.MethodBase.GetCurrentMethod)
        End Try
        ' LoadedVersion is updated only after the write succeeds, so a failed save keeps the exit
        ' prompt. The user is told, and the callers stop.
        If SaveCurrent Then LoadedVersion = RichTextBox1.Text Else MsgBox("Could not save " & CurrentFilename)
    End Function
End Class
