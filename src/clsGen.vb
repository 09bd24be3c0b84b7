' Turns a site project's template files into web pages and keeps the project's settings and global
' variables on disk. ParseTemplateFile clears the page variables, works out the output path and
' hands the template to GenerateHTMLFile. GenerateHTMLFile substitutes $ tokens, pulls out [var]
' declarations and resolves [includeif] and [include=] directives by recursing into include files.
' It appends each stretch of text to one StringBuilder after [] and {} references are replaced.
' Page variables live in the shared cVars and win over globals in colGlobals, whose file path is
' set only by LoadProject or SaveProject. AddLinkTitles and AddImageAlt separately rewrite
' finished HTML files in place.
Imports SJVars.clsShared

Public Class clsGen

    ''' <summary>
    ''' Path of the globals text file next to the project file; empty until SaveProject or
    ''' LoadProject sets it, and again after ClearProject.
    ''' </summary>
    Private GlobalsFilename As String = ""
    ''' <summary>
    ''' Global variables as clsVar objects keyed by name; being a Collection, its keys ignore case.
    ''' </summary>
    Private colGlobals As New Collection

    ''' <summary>
    ''' Does nothing when no settings object exists yet, so LoadProject or ClearProject has to run
    ''' before a project can be saved.
    ''' </summary>
    Public Sub SaveProject(ProjectFile As String)
        If cProject IsNot Nothing Then
            'make sure the directories exist
            cFile.MkMissingDir(IO.Path.Combine(cFile.PathOnly(ProjectFile), "Templates"))
            cFile.MkMissingDir(IO.Path.Combine(cFile.PathOnly(ProjectFile), "Includes"))
            cFile.MkMissingDir(IO.Path.Combine(cFile.PathOnly(ProjectFile), "ContentCreator"))
            cProject.SaveSettings(ProjectFile)
            ' The globals path is set before SaveGlobals because that method writes to whatever
            ' path this field holds.
            GlobalsFilename = IO.Path.Combine(cFile.PathOnly(ProjectFile), "yGen_Globals.txt")
            SaveGlobals()
        End If

    End Sub
    ''' <summary>
    ''' Creates the settings object on first use, then loads settings and globals from the project's
    ''' folder and marks the project as loaded.
    ''' </summary>
    Public Sub LoadProject(ProjectFile As String)
        If cProject Is Nothing Then cProject = New Lorbeto.clsSettings(cLog)
        cProject.LoadSettings(ProjectFile)
        GlobalsFilename = IO.Path.Combine(cFile.PathOnly(ProjectFile), "yGen_Globals.txt")
        ' LoadGlobals reads from GlobalsFilename, so the path must be set on the line above first.
        LoadGlobals()
        ProjectLoaded = True
    End Sub
    Public Sub ClearProject()
        'clear, free and restart all global variables and the settings object
        Try
            ' Creating the settings object here lets ClearProject start a new project, after which
            ' SaveProject has an object to save.
            If cProject Is Nothing Then cProject = New Lorbeto.clsSettings(cLog)
            colGlobals.Clear()
            GlobalsFilename = ""
            cProject.DeleteAllSettings()

            Cache.ClearCache()

            ProjectLoaded = False
        Catch ex As Exception
            ' Failures are only logged; if the error comes before the flag is reset, ProjectLoaded
            ' keeps its old value.
            cLog.AddAction(Err, Reflection.MethodBase.GetCurrentMethod)
        End Try

    End Sub
    ''' <summary>
    ''' Reads the whole file, walks the anchors from start to end and writes the file back only if
    ''' at least one title was added.
    ''' </summary>
    Public Sub AddLinkTitles(Filename As String)
        'for all text between a href=" and "> add " title='" & same text & "'"

        Dim strText As String = "", strLink As String = ""
        Dim ins As Integer, pos As Integer
        Dim end0 As Integer, end1 As Integer, title As Integer

        On Error GoTo ErrHand

        Dim HasChanged As Boolean
        Const cTitle As String = " title='"

        cFile.ReadTextFile(Filename, strText)

        ' Each pass searches from one past the previous anchor, so the title inserted last pass,
        ' which sits inside that anchor's tag, is not visited again; the walk stops at the first
        ' anchor lacking a later '>' or '</a>', leaving anchors after it unchanged.
        Do
            ins = pos
            pos = InStr(ins + 1, strText, "<a href", vbTextCompare)
            If pos > 0 Then
                end0 = InStr(pos + 1, strText, ">", vbBinaryCompare)
                If end0 > 0 Then
                    end1 = InStr(end0 + 1, strText, "</a>", vbTextCompare)

                    'if there is already a title between the <a and the close tag then don't add again
                    title = InStr(pos, strText, " title=", vbTextCompare)
                    ' Continue Do jumps to the Loop Until test, so an anchor whose title lies
                    ' before its '>' is skipped while this pass's end1 still decides whether the
                    ' walk ends.
                    If title > 0 And title < end0 Then Continue Do

                    If end1 > 0 Then
                        ' The link text is everything between the end of the opening tag and the
                        ' following </a>.
                        strLink = Mid(strText, end0 + 1, end1 - end0 - 1)

                        ' Anchors wrapping an image get no title.
                        If InStr(1, strLink, "<img", vbTextCompare) = 0 Then
                            'delete all html tags
                            strLink = Replace(strLink, "<BR>", " ", , , vbTextCompare)
                            cText.RemoveNonAlphaNumeric(strLink, True)

                            ' The title goes just before the opening tag's '>': <a
                            ' href="x.htm">About us</a> becomes <a href="x.htm" title='...'>About
                            ' us</a>, where the title is the link text after
                            ' RemoveNonAlphaNumeric.
                            strText = Left(strText, end0 - 1) & cTitle & Trim(strLink) & "'" & Mid(strText, end0)

                            HasChanged = True
                        End If

                    End If
                End If
            End If
        Loop Until pos = 0 Or end0 = 0 Or end1 = 0

        If HasChanged Then cFile.WriteTextFile(Filename, strText, False)

        Exit Sub

' Resume Next continues with the statement after the one that failed, so an error is logged and
' the walk goes on instead of ending the sub.
ErrHand: cLog.AddAction(Err, Reflection.MethodBase.GetCurrentMethod)
        Resume Next
    End Sub
    ''' <summary>
    ''' Gives each &lt;img&gt; tag without an alt an alt built from its src, writing the file only
    ''' when one was added.
    ''' </summary>
    Public Sub AddImageAlt(Filename As String)
        'for all text between "<img " and the next ">" with no " alt=" present add " alt='filename'"

        Dim strText As String = "", strLink As String = ""
        Dim ins As Integer, elem As Integer
        Dim st0 As Integer, st1 As Integer, end0 As Integer, alt As Integer

        On Error GoTo ErrHand
        Dim HasChanged As Boolean
        Const cAlt As String = " alt='"

        cFile.ReadTextFile(Filename, strText)

        Do
            ins = elem
            elem = InStr(ins + 1, strText, "<img", vbTextCompare)

            If elem > 0 Then
                end0 = InStr(elem + 1, strText, ">", vbBinaryCompare)
                'if there is already a <alt within the <img... tag then don't add again
                alt = InStr(elem, strText, " alt=", vbTextCompare)
                ' And binds tighter than Or, so this skips a tag with no closing '>' or with an
                ' alt inside it; with end0 = 0 the Loop Until test then ends the walk.
                If end0 = 0 Or alt > 0 And alt < end0 Then Continue Do

                If end0 > 0 Then
                    ' strLink is the tag from '<img' up to, but not including, its '>'.
                    strLink = Mid(strText, elem, end0 - elem)

                    st0 = InStr(1, strLink, "src", vbTextCompare)
                    ' The src value is cut at the first space found from six characters past
                    ' 'src', or at the tag's end; for <img src="pics/logo.png" width=9 the cut and
                    ' the Mid below leave ="pics/logo.png" followed by a space.
                    st1 = InStr(st0 + 6, strLink, " ")
                    If st1 = 0 Then st1 = Len(strLink)

                    strLink = Left(strLink, st1)
                    strLink = Mid(strLink, st0 + 3)

                    'delete leading/trailing single quotes/equals/spaces/double quotes
                    strLink = Replace(strLink, "'", "", , , vbBinaryCompare)
                    strLink = Replace(strLink, "=", "", , , vbBinaryCompare)
                    strLink = Replace(strLink, " ", "", , , vbBinaryCompare)
                    strLink = Replace(strLink, """", "", , , vbBinaryCompare)
                    strLink = Replace(strLink, "/", "\", , , vbBinaryCompare)

                    strLink = cFile.FileOnly(strLink)

                    If strLink <> "" Then
                        ' The alt is inserted before the tag's '>' the same way link titles are.
                        strText = Left(strText, end0 - 1) & cAlt & strLink & "'" & Mid(strText, end0)
                        HasChanged = True
                    End If
                End If
            End If
        Loop Until elem = 0 Or end0 = 0

        If HasChanged Then cFile.WriteTextFile(Filename, strText, False)

        Exit Sub

ErrHand: cLog.AddAction(Err, Reflection.MethodBase.GetCurrentMethod)
        Resume Next
    End Sub

    ''' <summary>
    ''' Reads every [var name = value] declaration into cVars; with Destructive set each declaration
    ''' is also cut out of TemplateData, which is why the search then restarts from position 1.
    ''' </summary>
    Public Sub ExtractVarDeclarations(ByRef TemplateData As String, ByVal Destructive As Boolean)

        Dim term0 As Integer = 1, term1 As Integer = 1
        Dim varpos As Integer

        ' Both markers start at 1 so the loop runs at least once and the first non-destructive
        ' search starts at the beginning.
        Do Until term0 <= 0
            If Destructive Then
                'must be looped to start at the beginning every time 
                term0 = InStr(1, TemplateData, "[var", vbTextCompare)
            Else
                ' Without deletion the search resumes at the previous ']'.
                term0 = InStr(term1, TemplateData, "[var", vbTextCompare)
            End If

            If term0 <= 0 Then Exit Do

            term1 = InStr(term0, TemplateData, "]")
            If term1 <= 0 Then Exit Do

            ' varx runs from '[var' up to, not including, the ']'.
            Dim varx As String = Mid(TemplateData, term0, term1 - term0)

            ' A declaration with no space, or with no '=' further on, stores nothing, though in
            ' destructive mode it is still removed.
            If InStr(varx, " ") > 0 Then

                Dim value As String = ""

                ' For [var colour = red], varx becomes 'colour = red', '=' is at 8, the name is
                ' 'colour' and the value 'red'.
                varx = Mid(varx, InStr(varx, " ") + 1)  'strip out first word up to the space
                varpos = InStr(varx, "=")
                If varpos > 0 Then

                    Dim v2 As New clsVar

                    v2.Name = Left(varx, varpos - 1).Trim
                    ' An '=' as the last character gives an empty value.
                    If varpos = varx.Length Then
                        v2.Value = ""
                    Else
                        value = varx.Substring(varpos).Trim

                        If value.StartsWith("Random(") Then 'need to randomise the contents
                            Try
                                ' Val reads up to the first non-numeric character, so Random(1,6)
                                ' gives 1 here and 6 on the next line; Next excludes its upper
                                ' bound, hence the +1, giving a whole number from 1 to 6.
                                Dim v1 As Integer = Val(Mid(value, InStr(value, "(") + 1))
                                Dim v2Val As Integer = Val(Mid(value, InStr(value, ",") + 1).Trim)

                                Dim r As New Random
                                value = r.Next(v1, v2Val + 1)
                                v2.Value = value

                            Catch ex As Exception
                                ' On failure the value stays unset and the variable is still
                                ' added.
                                cLog.AddAction(ex, Reflection.MethodBase.GetCurrentMethod)
                            End Try
                        Else
                            v2.Value = value
                        End If

                    End If

                    ' Removing before Add makes the newest declaration of a name the one that is
                    ' kept.
                    If cVars.Contains(v2.Name) Then
                        cVars.Remove(v2.Name)
                    End If

                    cVars.Add(v2, v2.Name)

                End If
            End If

            'delete data between the [var] and the following ]
            If Destructive Then
                ' term1 is the 1-based position of ']', which as a 0-based Substring start points
                ' just past it, so each branch drops the characters from '[var' through ']'.
                If term0 = 1 Then
                    TemplateData = TemplateData.Substring(term1)
                ElseIf term1 = Len(TemplateData) Then
                    TemplateData = TemplateData.Substring(0, term0 - 1)
                Else
                    TemplateData = cText.JoinStrings(TemplateData.Substring(0, term0 - 1), TemplateData.Substring(term1))
                End If
            End If

        Loop

    End Sub
    ''' <summary>
    ''' Replaces the fixed $ tokens case-sensitively; the whole block is skipped when the text has
    ''' no '$'.
    ''' </summary>
    Public Sub ReplaceyGenVars(WebpageFilename As String, InputFilename As String, ByRef TemplateData As String)
        'replace any $ vars from strTemp
        If InStr(TemplateData, "$") > 0 Then
            TemplateData = Replace(TemplateData, "$GENERATOR", "yGen " & cSubs.AppVersion, , , vbBinaryCompare)
            TemplateData = Replace(TemplateData, "$AUTHOR", "yGen User", , , vbBinaryCompare)
            ' The creation stamp uses the input file's date and the change stamp the current time,
            ' each as yyyyMMdd, a semicolon, then hours and minutes followed by four literal
            ' zeros.
            TemplateData = Replace(TemplateData, "$FILECREATE", Format(cFile.FileDate(InputFilename), "yyyyMMdd") & ";" & Format(cFile.FileDate(InputFilename), "HHmm0000"), , , vbBinaryCompare)
            TemplateData = Replace(TemplateData, "$FILECHANGE", Format(Now, "yyyyMMdd") & ";" & Format(Now, "HHmm0000"), , , vbBinaryCompare)
            TemplateData = Replace(TemplateData, "$SHORTDATE", Format(Now, "d/MMM/yyyy"), , , vbBinaryCompare)
            TemplateData = Replace(TemplateData, "$LONGDATE", Format(Now, "MMMM d, yyyy"), , , vbBinaryCompare)
            TemplateData = Replace(TemplateData, "$BASEURL", WebSiteUrl, , , vbBinaryCompare)
            TemplateData = Replace(TemplateData, "$PAGEURL", cFile.FileOnly(WebpageFilename), , , vbBinaryCompare)
            TemplateData = Replace(TemplateData, "$FULLURL", cFile.AddForwardSlashIfMissing(WebSiteUrl) & cFile.FileOnly(WebpageFilename), , , vbBinaryCompare)
            TemplateData = Replace(TemplateData, "$PAGETITLE", WebPageTitle, , , vbBinaryCompare)

            Dim TitleUrlEncoded As String
            ' Spaces become %2B, the encoding of '+', so the title 'A & B' is written as
            ' A%2B%26%2BB.
            TitleUrlEncoded = Replace(WebPageTitle, " ", "%2B", , , vbBinaryCompare)
            TitleUrlEncoded = Replace(TitleUrlEncoded, "=", "%3D", , , vbBinaryCompare)
            TitleUrlEncoded = Replace(TitleUrlEncoded, "&", "%26", , , vbBinaryCompare)
            TemplateData = Replace(TemplateData, "$ENCODEDTITLE", TitleUrlEncoded, , , vbBinaryCompare)

            ' The full page URL is encoded separately; '+' is encoded after spaces have become
            ' %20, so no percent sequence is encoded twice, and each colon becomes %3A and each
            ' slash %2F.
            TitleUrlEncoded = cFile.AddForwardSlashIfMissing(WebSiteUrl) & cFile.FileOnly(WebpageFilename)
            TitleUrlEncoded = Replace(TitleUrlEncoded, " ", "%20", , , vbBinaryCompare)
            TitleUrlEncoded = Replace(TitleUrlEncoded, ":", "%3A", , , vbBinaryCompare)
            TitleUrlEncoded = Replace(TitleUrlEncoded, "/", "%2F", , , vbBinaryCompare)
            TitleUrlEncoded = Replace(TitleUrlEncoded, "=", "%3D", , , vbBinaryCompare)
            TitleUrlEncoded = Replace(TitleUrlEncoded, "+", "%2B", , , vbBinaryCompare)
            TitleUrlEncoded = Replace(TitleUrlEncoded, "&", "%26", , , vbBinaryCompare)
            TemplateData = Replace(TemplateData, "$ENCODEDURL", TitleUrlEncoded, , , vbBinaryCompare)
        End If
    End Sub
    ''' <summary>
    ''' Swaps a &lt;name&gt; placeholder in an include file name for that variable's value:
    ''' menu_&lt;lang&gt;.inc with lang set to en gives menu_en.inc, and with lang unset menu_.inc.
    ''' </summary>
    Public Function ReplaceIncludeFilenameVars(IncludeFilename As String) As String
        Dim NewFilename As String

        NewFilename = IncludeFilename

        Dim st As Integer, term As Integer
        Dim VarName As String

        st = InStr(IncludeFilename, "<")
        term = InStr(IncludeFilename, ">")

        ' Only the first '<' and the first '>' are used, so a name with several different
        ' placeholders has only the first resolved.
        If st > 0 And term > 0 Then
            ' st is the 1-based position of '<', which as a 0-based start is the character after
            ' it; the length term - st - 1 then covers exactly the characters before '>'.
            VarName = IncludeFilename.Substring(st, term - (st + 1))

            If cVars.Contains(VarName) Then
                Dim Var As clsVar
                Var = cVars(VarName)

                NewFilename = Replace(IncludeFilename, "<" & VarName & ">", Var.Value, , , vbBinaryCompare)
            Else
                NewFilename = Replace(IncludeFilename, "<" & VarName & ">", "", , , vbBinaryCompare)
            End If

        End If

        Return NewFilename
    End Function
    ''' <summary>
    ''' Appends the expanded content of InputFilename to SB, recursing into each include where its
    ''' directive stands so the output keeps the directives' order.
    ''' </summary>
    Public Sub GenerateHTMLFile(InputFilename As String, ByRef SB As Text.StringBuilder, WebpageFilename As String, SuppressWarnings As Boolean)
        Try
            Dim IncFilePath As String = cPaths.GetIncludePath
            Dim strTemplateData As String, strIncludeFile As String, IncludeName As String

            strTemplateData = Cache.ReadFileOrCache(InputFilename)
            If InStr(1, strTemplateData, "<TITLE>", vbTextCompare) > 0 Then
                ' WebPageTitle is shared, so an include containing a title tag replaces the page's
                ' title for every $ token replaced after it.
                WebPageTitle = cHtml.ExtractBetweenTags(strTemplateData, "<title>", "</title>")
            End If

            ' $ tokens are replaced before [var] extraction, so a declared value may itself
            ' contain one.
            ReplaceyGenVars(WebpageFilename, InputFilename, strTemplateData)

            'extract and delete all [Tags] from the page data
            cHtml.StripBetweenTags(strTemplateData, "[Tags", "]")

            'extract and delete all [var] declarations
            ExtractVarDeclarations(strTemplateData, True)

            Dim pos0 As Integer, pos1 As Integer
            'evaluate and replace all [includeif conditionals] with [include=name.inc]
            Try
                Dim IncludeIfPos As Integer = InStr(strTemplateData, "[includeif", vbTextCompare)
                Dim IncludeIfDecl As String = "", VarName As String = "", FirstInc As String = "", SecondInc As String = ""

                ' Each [includeif name, first.inc, second.inc] becomes [include=first.inc] when
                ' name exists as a page variable, whatever its value, else [include=second.inc],
                ' else nothing; Replace handles every identical copy at once and the search
                ' restarts from the top.
                Do While IncludeIfPos > 0
                    ' A declaration with no closing ']' leaves no valid length, and the exception
                    ' this raises ends the loop through the catch below.
                    IncludeIfDecl = Mid(strTemplateData, IncludeIfPos, InStr(IncludeIfPos, strTemplateData, "]", vbBinaryCompare) - IncludeIfPos + 1)
                    ExtractIncludeIf(IncludeIfDecl, VarName, FirstInc, SecondInc)

                    If cVars.Contains(VarName) Then
                        strTemplateData = Replace(strTemplateData, IncludeIfDecl, "[include=" & FirstInc & "]", , , vbTextCompare)
                    ElseIf SecondInc <> "" Then
                        strTemplateData = Replace(strTemplateData, IncludeIfDecl, "[include=" & SecondInc & "]", , , vbTextCompare)
                    Else
                        strTemplateData = Replace(strTemplateData, IncludeIfDecl, "", , , vbTextCompare)
                    End If

                    If strTemplateData = Nothing Then strTemplateData = ""
                    IncludeIfPos = InStr(strTemplateData, "[includeif", vbTextCompare)
                Loop
            Catch ex As Exception
                cLog.AddAction(Err, Reflection.MethodBase.GetCurrentMethod)
            End Try

            ' Directives still left after an error are removed so they are not copied into the
            ' output.
            If InStr(strTemplateData, "[includeif", vbTextCompare) > 0 Then
                'delete all include ifs from the file
                cHtml.StripBetweenTags(strTemplateData, "[includeif", "]")
            End If

            ' pos1 marks the character before the last directive's ']' (1 at the start) and pos0
            ' the next '[include='; for A[include=x.inc]B the chunks emitted are A and B, with
            ' x.inc's content between them.
            pos0 = 1 : pos1 = 1
            Do Until pos0 <= 0

                pos0 = InStr(pos1, strTemplateData, "[include=", vbTextCompare)

                If pos0 > 0 Then
                    If pos1 = 1 Then
                        strIncludeFile = Mid(strTemplateData, pos1, pos0 - pos1)
                    Else
                        ' pos1 + 2 skips the last character of the previous name and its ']'.
                        strIncludeFile = Mid(strTemplateData, pos1 + 2, pos0 - pos1 - 2)
                    End If

                    ' pos0 and pos1 now bound the include name, from the character after '=' to
                    ' the one before ']'.
                    pos0 = InStr(pos0, strTemplateData, "=", vbBinaryCompare) + 1
                    pos1 = InStr(pos0, strTemplateData, "]", vbBinaryCompare) - 1
                Else
                    If pos1 = 1 Then
                        strIncludeFile = strTemplateData
                    Else
                        strIncludeFile = Mid(strTemplateData, pos1 + 2)
                    End If
                End If

                'replace all [] variables
                strIncludeFile = ReplaceVars(strIncludeFile, "[", "]")

                'now replace all {} variables
                strIncludeFile = ReplaceVars(strIncludeFile, "{", "}")

                ' Variables are replaced per chunk just before it is appended, so a [var] declared
                ' inside an include already applies to the text after that include.
                If strIncludeFile <> "" Then SB.Append(strIncludeFile)

                ' After the last directive pos0 is 0, so only the tail is emitted and the loop
                ' ends.
                If pos0 > 0 And pos1 > 0 Then
                    IncludeName = Mid(strTemplateData, pos0, pos1 - pos0 + 1)
                    IncludeName = Trim(IncludeName)
                    IncludeName = ReplaceIncludeFilenameVars(IncludeName)

                    ' A name containing ':' is used as a full path; any other is looked up in the
                    ' project's include folder.
                    If InStr(IncludeName, ":") > 0 Then
                        strIncludeFile = IncludeName
                    Else
                        strIncludeFile = IO.Path.Combine(IncFilePath, IncludeName)
                    End If

                    If cFile.FileExists(strIncludeFile) Then
                        GenerateHTMLFile(strIncludeFile, SB, WebpageFilename, SuppressWarnings)
                    Else
                        cLog.AddAction(strIncludeFile & " not found in " & InputFilename, "", "")
                        If Not SuppressWarnings Then MsgBox(cFile.FileOnly(strIncludeFile) & " not found in " & cFile.FileOnly(InputFilename))
                        ' A missing include is created as an empty file, so later runs find it and
                        ' include nothing.
                        cFile.WriteTextFile(strIncludeFile, "", False)
                    End If
                End If
            Loop
        Catch ex As Exception
            cLog.AddAction(Err, Reflection.MethodBase.GetCurrentMethod)
        End Try
    End Sub
    ''' <summary>
    ''' Replaces each bracketed reference whose name is a page variable or, failing that, a global;
    ''' unknown references are left as written.
    ''' </summary>
    Private Function ReplaceVars(strText As String, OpenBracket As String, CloseBracket As String) As String
        If strText = "" Then Return ""

        Dim iStart As Integer = InStr(strText, OpenBracket)
        ' The first closing bracket is sought from the first opening one, so a stray closing
        ' bracket before it does not end the search.
        Dim iEnd As Integer = InStr(Math.Max(iStart, 1), strText, CloseBracket)
        Dim strVar As String
        Dim TrimChars As Char() = {CChar(OpenBracket), CChar(CloseBracket)}

        Do Until iStart <= 0 Or iEnd <= iStart  'there is a valid expression

            strVar = Mid(strText, iStart, iEnd - iStart).Trim
            strVar = strVar.Trim(TrimChars)

            ' The reference is replaced as written, spaces inside the brackets included, so
            ' "[name ]" is replaced too.
            If cVars.Contains(strVar) Then
                ' Every identical copy of the reference is replaced at once, and the search
                ' restarts at the same position, so a value that itself holds a reference is
                ' expanded too.
                strText = Replace(strText, Mid(strText, iStart, iEnd - iStart + 1), cVars(strVar).value, , , vbBinaryCompare)
                iStart = InStr(iStart, strText, OpenBracket)

            ElseIf colGlobals.Contains(strVar) Then
                strText = Replace(strText, Mid(strText, iStart, iEnd - iStart + 1), colGlobals(strVar).value, , , vbBinaryCompare)
                iStart = InStr(iStart, strText, OpenBracket)
            Else
                ' An unknown name moves the search past its closing bracket.
                iStart = InStr(iEnd, strText, OpenBracket)
            End If

            If iStart > 0 Then iEnd = InStr(iStart, strText, CloseBracket)
        Loop

        Return strText

    End Function
    Public Sub ParseTemplateFile(TemplateFilename As String, SuppressWarnings As Boolean)

        Dim strBuild As New Text.StringBuilder
        Dim strText As String, strOutFile As String

        ' Page variables are cleared once per template, so declarations are shared between a page
        ' and its includes but not between pages.
        cVars.Clear()
        Try
            ' Everything after the separator and "Templates" is the relative path:
            ' C:\Site\Templates\blog\a.tpl gives blog\a.tpl.
            Dim st As Integer = InStr(TemplateFilename, IO.Path.DirectorySeparatorChar & "Templates")
            st += Len("\Templates")

            strOutFile = cGen.BuildWebFilename(Mid(TemplateFilename, st + 1))
            cFile.MkMissingDir(cFile.PathOnly(strOutFile))
            ' The old output is erased first, so a failed generation leaves no outdated page
            ' behind.
            cFile.EraseFile(strOutFile)

            GenerateHTMLFile(TemplateFilename, strBuild, strOutFile, SuppressWarnings)

            strText = strBuild.ToString
            cText.EatCrapFromEnd(strText)
            cText.EatCrapFromStart(strText)
            cFile.WriteTextFile(strOutFile, strText, False)

        Catch ex As Exception
            cLog.AddAction(Err, Reflection.MethodBase.GetCurrentMethod)
        End Try
    End Sub
    ''' <summary>
    ''' Maps a template path relative to the Templates folder to an output path under ProjectPath
    ''' with the compiled extension; a path containing ':' is refused with a message and an empty
    ''' result.
    ''' </summary>
    Public Function BuildWebFilename(TemplateFilename As String) As String
        On Error GoTo ErrHand

        Dim strWebFilename As String = "", sExt As String

        sExt = cGen.CompiledExtension(TemplateFilename)

        If TemplateFilename.Contains(":") Then
            MsgBox("Fatal error - template file is NOT a relative path: " & TemplateFilename)
            Return strWebFilename
        End If

        strWebFilename = IO.Path.Combine(cPaths.ProjectPath, cFile.FileWithoutExt(TemplateFilename) & sExt)

        Return strWebFilename

' Resume Next carries on with the statement after the failing one, so the function still reaches
' its Return.
ErrHand: cLog.AddAction(Err, Reflection.MethodBase.GetCurrentMethod)
        Resume Next
    End Function
    ''' <summary>
    ''' Picks the output extension from the project setting Ext_ plus the template's base name, else
    ''' the Extension setting, else .html.
    ''' </summary>
    Public Function CompiledExtension(Filename As String) As String
        Dim sExt As String

        sExt = cProject.sGet("Extension", ".html")

        Filename = cFile.FileOnly(Filename)
        Filename = cFile.FileWithoutExt(Filename)

        Return cProject.sGet("Ext_" & cFile.FileWithoutExt(Filename), sExt)
    End Function
    Public Function CompiledFilename(TemplateFilename As String) As String
        Return cGen.BuildWebFilename(TemplateFilename)
    End Function

    ''' <summary>
    ''' Splits '[includeif Name, first.inc, second.inc]': the name runs from the first space to the
    ''' first comma, the first file from that comma through the first '.inc', and a second file is
    ''' read only when a comma follows '.inc' directly.
    ''' </summary>
    Public Sub ExtractIncludeIf(Decl As String, ByRef Varname As String, ByRef FirstInc As String, ByRef SecondInc As String)
        Dim st As Integer, term As Integer

        'get first line, varname can be a mixture of upper and lower case so copy it directly from the data
        st = InStr(Decl, " ")
        ' The name is copied untrimmed, so a space before the comma stays part of it.
        Varname = Mid(Decl, st + 1, InStr(Decl, ",") - st - 1)

        st = InStr(Decl, ",") + 1
        term = InStr(Decl, ".inc") + 4
        FirstInc = Mid(Decl, st, term - st).Trim

        If InStr(Decl, ".inc,") > 0 Then
            st = InStr(Decl, ".inc,") + 5
            term = InStr(st, Decl, ".inc") + 4
            SecondInc = Mid(Decl, st, term - st).Trim
        Else
            SecondInc = ""
        End If
    End Sub
    Public Sub LoadGlobals()
        'fill the global variables collection from the globals file
        StringToGlobals(GlobalFileContent())
    End Sub
    ''' <summary>
    ''' Rebuilds the globals from lines of the form name, value, discarding whatever was held
    ''' before.
    ''' </summary>
    Public Sub StringToGlobals(strTemp As String)
        Dim v As clsVar
        Dim arr() As String, arr2() As String
        Dim ln As String
        Dim strX As String

        ' contents in format
        ' varname1, text
        ' varname2, text
        ' etc

        colGlobals.Clear()

        arr = Split(Replace(strTemp, vbCr, ""), vbLf)

        For Each ln In arr
            strX = ln.Trim
            ' Blank lines and lines without a comma are ignored.
            If strX <> "" And ln.Contains(",") Then

                ' The limit of 2 keeps commas inside the value. A line ends at LF or CRLF. Collection
                ' keys ignore case, so a later line for the same name replaces the earlier one.
                arr2 = Split(ln, ",", 2, vbBinaryCompare)

                v = New clsVar
                v.Name = arr2(0).Trim
                Try : v.Value = arr2(1).Trim
                Catch ex As Exception
                    v.Value = ""
                End Try

                If colGlobals.Contains(v.Name) Then colGlobals.Remove(v.Name)
                colGlobals.Add(v, v.Name)
            End If
        Next

    End Sub
    ''' <summary>
    ''' Writes the current globals to GlobalsFilename, in the same name, value line form that
    ''' StringToGlobals reads back.
    ''' </summary>
    Public Sub SaveGlobals()
        'build a list of key,value pairs from the global variables collection
        cFile.WriteFileSysEncoded(GlobalsFilename, GlobalsToString())
    End Sub
    Private Function GlobalFileContent() As String
        Dim strText As String = ""

        cFile.ReadTextAuto(GlobalsFilename, strText, True)

        Return strText
    End Function
    ''' <summary>
    ''' One 'name, value' line per global; reading it back trims both parts, so a value's leading
    ''' and trailing spaces do not survive the round trip.
    ''' </summary>
    Public Function GlobalsToString() As String
        Dim sb As New System.Text.StringBuilder
        Dim v As clsVar

        For Each v In colGlobals

            sb.AppendLine(v.Name & ", " & v.Value)

        Next

        Return sb.ToString

    End Function
End Class
