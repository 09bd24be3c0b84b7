Option Strict Off
Option Explicit On

Imports Spacejock

Friend Class clsCache
    'Implements a simple in-memory cache for files to reduce the number of times we hit the storage disk
    Private ColData As Collection

    Public Sub New()
        ColData = New Collection()
    End Sub

    Public Sub ClearCache()
        ColData.Clear()
    End Sub

    Public Function Contains(ByVal FilePlusPath As String) As Boolean
        Return ColData.Contains(FilePlusPath)
    End Function

    Private Function AddToCache(ByVal Filename As String) As Boolean
        'Add the requested file to the cache
        Dim r As Boolean = True

        Try
            ' Collection.Add throws on a duplicate key, so any old entry must go first.
            If ColData.Contains(Filename) Then ColData.Remove(Filename)

            Dim cf As New Spacejock.clsFileType(Filename, True)
            ' Keyed by the path string. Collection keys ignore case, so two spellings of one path
            ' share an entry.
            ColData.Add(cf, Filename)
        Catch ex As Exception
            r = False
        End Try

        Return r
    End Function

    ''' <summary>
    ''' Returns the file text, rereading from disk when the stored modification date no longer
    ''' matches. Returns "-1" when the file is missing or cannot be loaded.
    ''' </summary>
    Public Function ReadFileOrCache(ByVal Filename As String) As String
        Dim sOut As String = ""

        If ColData.Contains(Filename) Then
            'Check if file on disk has changed since cache was written - ignore cache if so - and delete item...
            Dim cf As clsFileType = ColData.Item(Filename)
            ' Any date difference, older or newer, counts as changed, so a restored backup is
            ' still reread.
            If SJVars.clsShared.cFile.FileDate(Filename) = cf.dFileModDate Then
                sOut = SJVars.clsShared.cHtml.ByteArrayToString(cf.strContent)
            Else    'Changed on disk ==> need to read again
                ColData.Remove(Filename)
                'Fall thru to next test below
            End If
        End If

        If (Not ColData.Contains(Filename)) Then
            'get from file
            sOut = -1
            If (SJVars.clsShared.cFile.FileExists(Filename)) Then
                If AddToCache(Filename) Then
                    Dim cf As clsFileType = ColData.Item(Filename)
                    sOut = SJVars.clsShared.cHtml.ByteArrayToString(cf.strContent)
                End If
            End If

        End If

        Return sOut
    End Function
End Class
