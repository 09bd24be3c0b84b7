' Builds a plain-text summary from the start of a news story. The story's HTML is flattened into
' single-spaced text, then scanned character by character, counting one word at each space until
' the requested count is reached.
Imports SJVars

Friend Class clsNewsItem
    Public strDate As String
    Public dDate As Date
    Public Title As String
    Public Filename As String
    Public iNum As Short
    Public strStory As String
    Public strTags As String

    Public Function Summary(ByVal NumWords As Short) As String
        Dim s As String = ""
        Dim strText As String
        Dim i As Short
        Try
            Dim out As String = ""
            Dim tmp As String = ""

            strText = strStory
            clsShared.cHtml.MyReplace(strText, "<br>", " ", False)
            clsShared.cHtml.MyReplace(strText, "<br />", " ", False)
            clsShared.cHtml.StripHTML(strText)

            'replace any embedded double spaces with singles

            While InStr(strText, "  ") > 0
                strText = Replace(strText, "  ", " ")
            End While

            ' Each space closes a word and appends it to out. For example, "a b c" with NumWords 2
            ' exits right after the second space, with out holding "a b ".
            For Ptr As Short = 1 To Len(strText)
                Dim ch As String = Mid(strText, Ptr, 1)

                If ch = " " Then
                    'end of word
                    out = out & tmp & " "
                    tmp = ""
                    i = i + 1
                Else
                    tmp = tmp & ch
                End If

                If i = NumWords Then Exit For
            Next

            ' If the text ran out first, the final word has no trailing space and is still held in
            ' tmp, so it is added here. For example, "a b c" with NumWords 5 gives "a b c".
            If i < NumWords Then out = out & tmp

            s = Trim(out)
        Catch ex As Exception
            clsShared.cLog.AddAction(ex, System.Reflection.MethodBase.GetCurrentMethod())
        End Try

        Return s
    End Function
End Class
