' Stand-in for the maker's helper library: the program's log file.
Namespace Lorbeto
    Public Class clsLog
        Private LogFilename As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "log.txt")
        Private ReadOnly Actions As New List(Of String)

        Public Sub OverrideLogFilename(ByVal Filename As String)
            LogFilename = Filename
        End Sub

        Public Function CurrentLogFilename() As String
            Return LogFilename
        End Function

        Public Sub AddAction(ByVal Message As String)
            SyncLock Actions
                Actions.Add(Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & Message)
            End SyncLock
        End Sub

        Public Sub AddAction(ByVal Message As String, ByVal Procedure As String, ByVal Modulename As String)
            AddAction(Trim(Modulename & " " & Procedure) & If(Procedure & Modulename = "", "", ": ") & Message)
        End Sub

        Public Sub AddAction(ByVal e As ErrObject, ByVal Method As Reflection.MethodBase)
            AddAction("Error " & e.Number & " in " & MethodName(Method) & ": " & e.Description)
        End Sub

        Public Sub AddAction(ByVal ex As Exception, ByVal Method As Reflection.MethodBase)
            AddAction("Error " & ex.HResult & " in " & MethodName(Method) & ": " & ex.Message)
        End Sub

        Private Function MethodName(ByVal Method As Reflection.MethodBase) As String
            If Method Is Nothing Then Return "?"
            Return Method.DeclaringType.Name & "." & Method.Name
        End Function

        Public Sub WriteActionsToLog()
            SyncLock Actions
                If Actions.Count = 0 Then Exit Sub
                Try
                    File.AppendAllText(LogFilename, String.Join(vbLf, Actions) & vbLf)
                    Actions.Clear()
                Catch
                End Try
            End SyncLock
        End Sub

        Public Sub LogEvent(ByVal Message As String, Optional ByVal Flag As Boolean = False)
            AddAction(Message)
            WriteActionsToLog()
        End Sub
    End Class
End Namespace
