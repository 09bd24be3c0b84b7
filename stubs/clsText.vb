' Stand-in for the maker's helper library: HTML and plain-text string helpers.
Namespace Lorbeto
    Public Class clsHtml
        ' The text between the first StartTag and the EndTag after it, ignoring case; "" when either is missing.
        Public Function ExtractBetweenTags(ByVal Text As String, ByVal StartTag As String, ByVal EndTag As String) As String
            Dim i As Integer = Text.IndexOf(StartTag, StringComparison.OrdinalIgnoreCase)
            If i < 0 Then Return ""
            i += StartTag.Length
            Dim j As Integer = Text.IndexOf(EndTag, i, StringComparison.OrdinalIgnoreCase)
            If j < 0 Then Return ""
            Return Text.Substring(i, j - i)
        End Function

        ' Removes every span from StartTag to the EndTag after it, tags included.
        Public Sub StripBetweenTags(ByRef Text As String, ByVal StartTag As String, ByVal EndTag As String)
            Dim i As Integer = Text.IndexOf(StartTag, StringComparison.OrdinalIgnoreCase)
            While i >= 0
                Dim j As Integer = Text.IndexOf(EndTag, i + StartTag.Length, StringComparison.OrdinalIgnoreCase)
                If j < 0 Then Exit While
                Text = Text.Remove(i, j + EndTag.Length - i)
                i = Text.IndexOf(StartTag, i, StringComparison.OrdinalIgnoreCase)
            End While
        End Sub

        Public Sub StripHTML(ByRef Text As String)
            Text = System.Text.RegularExpressions.Regex.Replace(Text, "<[^>]*>", "")
        End Sub

        Public Sub HTMLToPlainText(ByRef Text As String)
            StripHTML(Text)
            Text = Net.WebUtility.HtmlDecode(Text)
        End Sub

        Public Sub MyReplace(ByRef Text As String, ByVal Find As String, ByVal ReplaceWith As String, ByVal CaseSensitive As Boolean)
            Text = Replace(Text, Find, ReplaceWith, 1, -1, If(CaseSensitive, CompareMethod.Binary, CompareMethod.Text))
        End Sub

        ' The bytes as text, encoding from the byte-order mark, else UTF-8.
        Public Function ByteArrayToString(ByVal Bytes As Byte()) As String
            Using r As New StreamReader(New MemoryStream(Bytes), System.Text.Encoding.UTF8, True)
                Return r.ReadToEnd
            End Using
        End Function
    End Class

    Public Class clsText
        Private Shared ReadOnly Crap As Char() = {" "c, ChrW(9), ChrW(10), ChrW(13)}

        Public Function AddQuotes(ByVal s As String) As String
            Return """" & s & """"
        End Function

        Public Sub CRLFToSpaces(ByRef s As String)
            s = Replace(Replace(s, vbCrLf, " "), vbLf, " ")
        End Sub

        Public Sub EatCrapFromStart(ByRef s As String)
            s = s.TrimStart(Crap)
        End Sub

        Public Sub EatCrapFromEnd(ByRef s As String)
            s = s.TrimEnd(Crap)
        End Sub

        Public Sub HighlightText(ByVal Box As TextBox)
            Box.SelectAll()
        End Sub

        Public Function JoinStrings(ByVal a As String, ByVal b As String) As String
            Return a & b
        End Function

        Public Function RemoveDblSpaces(ByVal s As String) As String
            While s.Contains("  ")
                s = s.Replace("  ", " ")
            End While
            Return s
        End Function

        Public Sub RemoveNonAlphaNumeric(ByRef s As String, Optional ByVal KeepSpaces As Boolean = False)
            Dim sb As New System.Text.StringBuilder
            For Each c As Char In s
                If Char.IsLetterOrDigit(c) OrElse (KeepSpaces AndAlso c = " "c) Then sb.Append(c)
            Next
            s = sb.ToString
        End Sub

        Public Function StringsEqual(ByVal a As String, ByVal b As String) As Boolean
            Return String.Equals(a, b, StringComparison.OrdinalIgnoreCase)
        End Function
    End Class
End Namespace
