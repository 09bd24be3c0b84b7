' Stand-in for the maker's helper library: a key/value store kept in a text file, one key=value a line.
Namespace Lorbeto
    Public Class clsSettings
        Private ReadOnly Log As clsLog
        Private ReadOnly Values As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

        Public Sub New(ByVal Log As clsLog)
            Me.Log = Log
        End Sub

        Public Sub LoadSettings(ByVal Filename As String)
            Values.Clear()
            Try
                If Not File.Exists(Filename) Then Exit Sub
                For Each Line As String In File.ReadAllLines(Filename)
                    Dim i As Integer = Line.IndexOf("="c)
                    If i > 0 Then Values(Line.Substring(0, i)) = Line.Substring(i + 1)
                Next
            Catch ex As Exception
                Log.AddAction(ex, Reflection.MethodBase.GetCurrentMethod)
            End Try
        End Sub

        Public Sub SaveSettings(ByVal Filename As String)
            Try
                Dim Folder As String = Path.GetDirectoryName(Filename)
                If Folder <> "" Then Directory.CreateDirectory(Folder)
                Dim sb As New Text.StringBuilder
                For Each Key As String In Values.Keys
                    sb.Append(Key & "=" & Values(Key) & vbLf)
                Next
                File.WriteAllText(Filename, sb.ToString)
            Catch ex As Exception
                Log.AddAction(ex, Reflection.MethodBase.GetCurrentMethod)
            End Try
        End Sub

        Public Function sGet(ByVal Key As String, ByVal DefaultValue As Object) As String
            Dim s As String = Nothing
            If Values.TryGetValue(Key, s) Then Return s
            Return CStr(DefaultValue)
        End Function

        Public Function RetrieveWithDefault(ByVal Key As String, ByVal DefaultValue As Object) As String
            Return sGet(Key, DefaultValue)
        End Function

        Public Sub sSet(ByVal Key As String, ByVal Value As Object)
            If TypeOf Value Is [Enum] Then Value = CInt(Value)
            Values(Key) = Replace(Replace(CStr(Value), vbCr, ""), vbLf, "")
        End Sub

        Public Sub DeleteSettingByName(ByVal Key As String)
            Values.Remove(Key)
        End Sub

        Public Sub DeleteAllSettings()
            Values.Clear()
        End Sub

        ' Item i of set X is the key X_i, counted from 1.
        Public Function SetCount(ByVal SetName As String) As Integer
            Dim i As Integer = 0
            While Values.ContainsKey(SetName & "_" & (i + 1))
                i += 1
            End While
            Return i
        End Function

        Public Sub AddToSet(ByVal SetName As String, ByVal Value As Object)
            sSet(SetName & "_" & (SetCount(SetName) + 1), Value)
        End Sub

        Public Sub DeleteASet(ByVal SetName As String)
            For i As Integer = SetCount(SetName) To 1 Step -1
                Values.Remove(SetName & "_" & i)
            Next
        End Sub

        Public Sub DeleteFromSetByValue(ByVal SetName As String, ByVal Value As String)
            Dim Kept As New List(Of String)
            For i As Integer = 1 To SetCount(SetName)
                If Values(SetName & "_" & i) <> Value Then Kept.Add(Values(SetName & "_" & i))
            Next
            DeleteASet(SetName)
            For Each s As String In Kept
                AddToSet(SetName, s)
            Next
        End Sub

        Public Sub ReadWindowSettings(ByVal Name As String, ByVal Frm As Form, ByVal Flag As Boolean)
            If Not Values.ContainsKey(Name & "Width") Then Exit Sub
            Frm.StartPosition = FormStartPosition.Manual
            Frm.SetBounds(CInt(sGet(Name & "Left", 0)), CInt(sGet(Name & "Top", 0)), CInt(sGet(Name & "Width", Frm.Width)), CInt(sGet(Name & "Height", Frm.Height)))
        End Sub

        Public Sub StoreWindowSettings(ByVal Name As String, ByVal Frm As Form)
            Dim r As Rectangle = If(Frm.WindowState = FormWindowState.Normal, Frm.Bounds, Frm.RestoreBounds)
            sSet(Name & "Left", r.Left)
            sSet(Name & "Top", r.Top)
            sSet(Name & "Width", r.Width)
            sSet(Name & "Height", r.Height)
        End Sub
    End Class
End Namespace
