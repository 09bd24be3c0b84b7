' Stand-in for the maker's helper library: file and path helpers. Paths may use \ or / as separators.
Namespace Lorbeto
    Public Class clsFile
        Private Shared ReadOnly Seps As Char() = {"\"c, "/"c}

        ''' <summary>
        ''' The frame one level up is the public helper that caught the exception, so the log names
        ''' that method rather than LogError.
        ''' </summary>
        Private Shared Sub LogError(ByVal ex As Exception)
            SJVars.clsShared.cLog.AddAction(ex, New StackFrame(1).GetMethod)
        End Sub

        Public Function FileExists(ByVal Filename As String) As Boolean
            Return File.Exists(Filename)
        End Function

        Public Function FileDate(ByVal Filename As String) As Date
            Return File.GetLastWriteTime(Filename)
        End Function

        Public Sub EraseFile(ByVal Filename As String)
            Try
                If File.Exists(Filename) Then File.Delete(Filename)
            Catch ex As Exception
                LogError(ex)
            End Try
        End Sub

        Public Sub CopyFile(ByVal Source As String, ByVal Dest As String)
            Try
                File.Copy(Source, Dest, True)
            Catch ex As Exception
                LogError(ex)
            End Try
        End Sub

        Public Sub MkMissingDir(ByVal Folder As String)
            Try
                If Folder <> "" Then Directory.CreateDirectory(Folder)
            Catch ex As Exception
                LogError(ex)
            End Try
        End Sub

        Public Function PathOnly(ByVal Filename As String) As String
            Dim i As Integer = Filename.LastIndexOfAny(Seps)
            Return If(i < 0, "", Filename.Substring(0, i))
        End Function

        Public Function FileOnly(ByVal Filename As String) As String
            Return Filename.Substring(Filename.LastIndexOfAny(Seps) + 1)
        End Function

        Public Function ExtOnly(ByVal Filename As String) As String
            Dim Name As String = FileOnly(Filename)
            Dim i As Integer = Name.LastIndexOf("."c)
            Return If(i < 0, "", Name.Substring(i))
        End Function

        Public Function FileWithoutExt(ByVal Filename As String) As String
            Return Filename.Substring(0, Filename.Length - ExtOnly(Filename).Length)
        End Function

        Public Function AddSlashIfMissing(ByVal Folder As String) As String
            If Folder.EndsWith("\") OrElse Folder.EndsWith("/") Then Return Folder
            Return Folder & Path.DirectorySeparatorChar
        End Function

        Public Function AddForwardSlashIfMissing(ByVal Url As String) As String
            ' Nothing counts as "", as in Visual Basic's own string functions.
            Return If(Strings.Right(Url, 1) = "/", Url, Url & "/")
        End Function

        ' The text of a file, its encoding taken from its byte-order mark; a missing file gives "".
        Public Function LoadTextFile(ByVal Filename As String, ByRef Text As String, Optional ByVal Flag As Boolean = False) As Boolean
            Text = ""
            Try
                If Not File.Exists(Filename) Then Return False
                Text = File.ReadAllText(Filename)
                Return True
            Catch ex As Exception
                LogError(ex)
                Return False
            End Try
        End Function

        Public Function ReadTextFile(ByVal Filename As String, ByRef Text As String) As Boolean
            Return LoadTextFile(Filename, Text)
        End Function

        ''' <summary>
        ''' Flag is ignored in this stub, so this does exactly what ReadTextFile does.
        ''' </summary>
        Public Function ReadTextAuto(ByVal Filename As String, ByRef Text As String, ByVal Flag As Boolean) As Boolean
            Return LoadTextFile(Filename, Text)
        End Function

        Public Function WriteTextFile(ByVal Filename As String, ByVal Text As String, Optional ByVal Append As Boolean = False) As Boolean
            Return Write(Filename, Text, Append, New System.Text.UTF8Encoding(False))
        End Function

        Public Function SaveTextFile(ByVal Filename As String, ByVal Text As String, ByVal Append As Boolean) As Boolean
            Return WriteTextFile(Filename, Text, Append)
        End Function

        Public Function WriteFileSysEncoded(ByVal Filename As String, ByVal Text As String) As Boolean
            Return Write(Filename, Text, False, System.Text.Encoding.Default)
        End Function

        Private Function Write(ByVal Filename As String, ByVal Text As String, ByVal Append As Boolean, ByVal Enc As System.Text.Encoding) As Boolean
            Try
                If Append Then File.AppendAllText(Filename, Text, Enc) Else File.WriteAllText(Filename, Text, Enc)
                Return True
            Catch ex As Exception
                LogError(ex)
                Return False
            End Try
        End Function

        ' Patterns are separated by ";" or spaces: "*.template", ".template", "*.*"; "" is every file.
        Private Function Fits(ByVal Name As String, ByVal Patterns As String) As Boolean
            Dim Any As Boolean = False
            For Each p As String In Patterns.Split({";"c, " "c}, StringSplitOptions.RemoveEmptyEntries)
                p = p.TrimStart("*"c)
                If p = ".*" OrElse p = "" OrElse Name.EndsWith(p, StringComparison.OrdinalIgnoreCase) Then Return True
                Any = True
            Next
            Return Not Any
        End Function

        Public Sub FillFiles(ByVal Folder As String, ByVal Patterns As String, ByRef Col As Collection)
            Fill(Folder, Patterns, Col, SearchOption.TopDirectoryOnly)
        End Sub

        ' The same as FillFiles with subfolders; each entry is the path relative to Folder.
        Public Sub FillFilesRecursed(ByVal Folder As String, ByVal Patterns As String, ByRef Col As Collection)
            Fill(Folder, Patterns, Col, SearchOption.AllDirectories)
        End Sub

        Private Sub Fill(ByVal Folder As String, ByVal Patterns As String, ByRef Col As Collection, ByVal Depth As SearchOption)
            Try
                If Not Directory.Exists(Folder) Then Exit Sub
                Dim Root As String = AddSlashIfMissing(Path.GetFullPath(Folder))
                Dim Names As New List(Of String)
                For Each f As String In Directory.GetFiles(Folder, "*", Depth)
                    If Fits(FileOnly(f), Patterns) Then Names.Add(Path.GetFullPath(f).Substring(Root.Length))
                Next
                Names.Sort(StringComparer.OrdinalIgnoreCase)
                For Each n As String In Names
                    Col.Add(n)
                Next
            Catch ex As Exception
                LogError(ex)
            End Try
        End Sub

        ' Moves the file into DestFolder; where DestFolder already has it, the source copy is deleted.
        Public Sub MoveIfMissingAndDelete(ByVal SourceFolder As String, ByVal Name As String, ByVal DestFolder As String)
            Try
                Dim Source As String = Path.Combine(SourceFolder, Name)
                Dim Dest As String = Path.Combine(DestFolder, Name)
                If File.Exists(Dest) Then File.Delete(Source) Else File.Move(Source, Dest)
            Catch ex As Exception
                LogError(ex)
            End Try
        End Sub

        ' Starts a program, or opens a document, folder or address with the program the system
        ' associates with it (here that is xdg-open).
        Public Sub RunFile(ByVal Filename As String, Optional ByVal WorkingFolder As String = "", Optional ByVal Arguments As String = "")
            Try
                Try
                    Start(Filename, Arguments, WorkingFolder)
                Catch ex As ComponentModel.Win32Exception When Arguments = "" AndAlso (File.Exists(Filename) OrElse Directory.Exists(Filename) OrElse Filename.Contains("://"))
                    ' The retry through xdg-open happens only when no arguments were given and the
                    ' target is an existing file or folder, or contains "://".
                    Start("xdg-open", """" & Filename & """", WorkingFolder)
                End Try
            Catch ex As Exception
                SJVars.clsShared.cLog.AddAction("Could not run " & Filename & ": " & ex.Message)
            End Try
        End Sub

        Private Sub Start(ByVal Filename As String, ByVal Arguments As String, ByVal WorkingFolder As String)
            Dim psi As New ProcessStartInfo(Filename, Arguments)
            psi.UseShellExecute = True
            If WorkingFolder <> "" Then psi.WorkingDirectory = WorkingFolder
            Process.Start(psi)
        End Sub
    End Class
End Namespace

Namespace Spacejock
    ' Stand-in for the maker's helper library: a file read at once, with its date.
    Public Class clsFileType
        Public strContent As Byte()
        Public dFileModDate As Date

        ''' <summary>
        ''' Flag is ignored in this stub. Both reads throw straight to the caller when the file is
        ''' missing, since nothing here catches them.
        ''' </summary>
        Public Sub New(ByVal Filename As String, ByVal Flag As Boolean)
            strContent = File.ReadAllBytes(Filename)
            dFileModDate = File.GetLastWriteTime(Filename)
        End Sub
    End Class
End Namespace
