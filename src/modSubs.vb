' Keeps the open project as the shared settings object cProject and provides routines to load,
' save and clear it, plus folder paths derived from where it lives. ProjectPath falls back to the
' application folder until a project is loaded, and the template, include and archive paths all
' build on it. Two HTML routines read a file, add title attributes to links or alt attributes to
' images that lack them, and write the file back only if something changed. Errors are sent to the
' shared cLog.
Imports System.Reflection

Module modSubs

    Private Const Modulename As String = "modSubs"

    ''' <summary>
    ''' Stays Nothing until LoadProject or ClearProject creates it; SaveProject does nothing while
    ''' it is Nothing.
    ''' </summary>
    Public cProject As Spacejock.clsSettings

    ''' <summary>
    ''' Before saving, passes the Templates, Includes and ContentCreator folders beside the project
    ''' file to cFile.MkMissingDir.
    ''' </summary>
    Public Sub SaveProject(ByVal ProjectFile As String)
        If Not cProject Is Nothing Then
            cFile.MkMissingDir(System.IO.Path.Combine(cFile.PathOnly(ProjectFile), "Templates"))
            cFile.MkMissingDir(System.IO.Path.Combine(cFile.PathOnly(ProjectFile), "Includes"))
            cFile.MkMissingDir(System.IO.Path.Combine(cFile.PathOnly(ProjectFile), "ContentCreator"))
            cProject.SaveSettings(ProjectFile)
        End If
    End Sub

    ''' <summary>
    ''' Reuses any existing cProject. ProjectLoaded is set only after LoadSettings returns, and that
    ''' switches ProjectPath over to the project's stored path.
    ''' </summary>
    Public Sub LoadProject(ByVal ProjectFile As String)
        If cProject Is Nothing Then cProject = New Spacejock.clsSettings
        cProject.LoadSettings(ProjectFile)
        ProjectLoaded = True
    End Sub

    Public Sub ClearProject()
        Try
            ' Creates the object first so DeleteAllSettings has something to clear. If the delete
            ' throws, ProjectLoaded keeps its old value and the error is logged.
            If cProject Is Nothing Then cProject = New Spacejock.clsSettings
            cProject.DeleteAllSettings()
            ProjectLoaded = False
        Catch ex As Exception
            cLog.AddAction("Error in " & Assembly.GetExecutingAssembly.GetName.Name & "." & MethodBase.GetCurrentMethod.DeclaringType.Name & "." & MethodBase.GetCurrentMethod.Name & ": " & ex.Message, "", "")
        End Try
    End Sub

    Public Function ProjectPath() As String
        If Not ProjectLoaded Then
            ProjectPath = App.PathWithSlash
        Else
            ' Reads the stored "ProjectPath" setting, with App.Path as the default.
            ProjectPath = cProject.sGetWD("ProjectPath", App.Path)
            ' A rooted stored value is replaced by the folder of ProjectFile, so only a relative
            ' value is returned as stored.
            If System.IO.Path.IsPathRooted(ProjectPath) Then
                ProjectPath = cFile.PathOnly(ProjectFile)
            End If
        End If
    End Function

    Public Function GetTemplatePath() As String
        GetTemplatePath = System.IO.Path.Combine(ProjectPath, "Templates") & "\"
    End Function

    Public Function GetIncludePath() As String
        ' Unlike GetTemplatePath's Path.Combine, this appends directly, so ProjectPath must end in
        ' a separator: "C:\Site\" gives "C:\Site\Includes\" and archives
        ' "C:\Site\Includes\Archives\".
        GetIncludePath = ProjectPath() & "Includes\"
    End Function

    Public Function GetArchivePath() As String
        GetArchivePath = GetIncludePath() & "Archives\"
    End Function

    Public Sub AddLinkTitles(ByVal Filename As String)
        Dim LinkStart As Integer
        Dim Changes As Boolean
        Dim Title As String
        Dim TagEnd As Integer
        Dim LastEnd As Integer
        Dim LinkEnd As Integer
        Dim TitlePos As Integer

        On Error GoTo Cleanup

        Dim TextToSearch As String = ""
        cFile.ReadTextFile(Filename, TextToSearch)

        Do
            LastEnd = LinkEnd
            ' Starts searching after the previous link's "</a>", so a link already handled is not
            ' found again.
            LinkStart = InStr(LastEnd + 1, TextToSearch, "<a href", CompareMethod.Text)
            If LinkStart > 0 Then
                TagEnd = InStr(LinkStart + 1, TextToSearch, ">", CompareMethod.Binary)
                If TagEnd > 0 Then
                    LinkEnd = InStr(TagEnd + 1, TextToSearch, "</a>", CompareMethod.Text)

                    TitlePos = InStr(LinkStart, TextToSearch, " title=", CompareMethod.Text)
                    ' " title=" is searched from LinkStart, so one found beyond TagEnd belongs to
                    ' a later tag and does not count.
                    If TitlePos > 0 And TitlePos < TagEnd Then GoTo CheckLoopAgain

                    If LinkEnd > 0 Then
                        Title = Mid(TextToSearch, TagEnd + 1, LinkEnd - TagEnd - 1)
                        ' Links whose text contains an image get no title. For "<a
                        ' href='x'>Home<BR>Page</a>", the <BR> becomes a space before
                        ' cText.RemoveNonAlphaNumeric is applied.
                        If InStr(1, Title, "<img", CompareMethod.Text) = 0 Then
                            Title = Replace(Title, "<BR>", " ", 1, -1, CompareMethod.Text)
                            cText.RemoveNonAlphaNumeric(Title)
                            ' Splits at TagEnd so the attribute lands just before '>', giving "<a
                            ' href='x' title='Home Page'>".
                            TextToSearch = Left(TextToSearch, TagEnd - 1) & " title='" & Trim(Title) & "'" & Mid(TextToSearch, TagEnd)
                            Changes = True
                        End If
                    End If
                End If
            End If
CheckLoopAgain:
        Loop Until LinkStart = 0 Or TagEnd = 0 Or LinkEnd = 0

        If Changes Then cFile.WriteTextFile(Filename, TextToSearch)

        Exit Sub

Cleanup:
        cLog.AddAction(Err.Description & " (" & Err.Number & ")", MethodBase.GetCurrentMethod.Name, MethodBase.GetCurrentMethod.DeclaringType.Name)
        ' Resume Next continues with the statement after the one that failed, rather than leaving
        ' the routine.
        Resume Next
    End Sub

    Public Sub AddImageAlt(ByVal Filename As String)
        Dim ImageStart As Integer
        Dim Changes As Boolean
        Dim Image As String
        Dim ImageEnd As Integer
        Dim LastEnd As Integer
        Dim SrcStart As Integer
        Dim SrcEnd As Integer
        Dim AltPos As Integer

        On Error GoTo Cleanup

        Dim TextToSearch As String = ""
        cFile.ReadTextFile(Filename, TextToSearch)

        Do
            LastEnd = ImageEnd
            ImageStart = InStr(LastEnd + 1, TextToSearch, "<img", CompareMethod.Text)
            If ImageStart > 0 Then
                ImageEnd = InStr(ImageStart + 1, TextToSearch, ">", CompareMethod.Binary)
                AltPos = InStr(ImageStart, TextToSearch, " alt=", CompareMethod.Text)
                ' A tag without '>' also ends the loop, because ImageEnd is 0.
                If ImageEnd = 0 Or (AltPos > 0 And AltPos < ImageEnd) Then GoTo CheckLoopAgain

                If ImageEnd > 0 Then
                    ' Tracing '<img src="pics/a.png" width=5>', this takes the tag without '>',
                    ' finds "src" at 6 and a space before "width", then keeps '="pics/a.png" '.
                    ' Stripping quotes, '=' and spaces and turning / into \ gives "pics\a.png" for
                    ' cFile.FileOnly.
                    Image = Mid(TextToSearch, ImageStart, ImageEnd - ImageStart)
                    SrcStart = InStr(1, Image, "src", CompareMethod.Text)
                    SrcEnd = InStr(SrcStart + 6, Image, " ", CompareMethod.Binary)
                    ' Without a later space, src is the last attribute, so the whole tag text is
                    ' kept.
                    If SrcEnd = 0 Then SrcEnd = Len(Image)
                    Image = Left(Image, SrcEnd)
                    Image = Mid(Image, SrcStart + 3)
                    Image = Replace(Image, "'", "")
                    Image = Replace(Image, "=", "")
                    Image = Replace(Image, " ", "")
                    Image = Replace(Image, """", "")
                    Image = Replace(Image, "/", "\")
                    Image = cFile.FileOnly(Image)
                    If Image <> "" Then
                        TextToSearch = Left(TextToSearch, ImageEnd - 1) & " alt='" & Image & "'" & Mid(TextToSearch, ImageEnd)
                        Changes = True
                    End If
                End If
            End If
CheckLoopAgain:
        Loop Until ImageStart = 0 Or ImageEnd = 0

        If Changes Then cFile.WriteTextFile(Filename, TextToSearch)

        Exit Sub

Cleanup:
        cLog.AddAction(Err.Description & " (" & Err.Number & ")", MethodBase.GetCurrentMethod.Name, MethodBase.GetCurrentMethod.DeclaringType.Name)
        Resume Next
    End Sub

End Module
