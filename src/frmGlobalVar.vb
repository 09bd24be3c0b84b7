''' <summary>
''' Lets the user edit the project's global variables as plain text. On load the textbox is filled
''' from cGen.GlobalsToString. Apply, or Save &amp; Exit (which also hides the form), passes the
''' text to cGen.StringToGlobals and then cGen.SaveGlobals. A menu command rewrites bracketed "[var
''' ...]" lines before saving.
''' </summary>
Public Class frmGlobalVar

    Private Sub StripvarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StripvarToolStripMenuItem.Click
        ' Remove "var="
        Dim vars As String() = Split(Replace(TextBox1.Text, vbCr, ""), vbLf)
        Dim sb As New System.Text.StringBuilder
        For Each v In vars
            If v.StartsWith("[") Then
                If InStr(v, "=") > 0 Then
                    ' Only the first "=" becomes ",": "[var x=a=b]" becomes "[var x,a=b]", then
                    ' loses the prefix (matched case-insensitively) and the closing bracket to
                    ' give "x,a=b".
                    v = Replace(v, "=", ",", 1, 1)
                End If
                v = Replace(v, "[var ", "", 1, -1, CompareMethod.Text)
                If v.EndsWith("]") Then
                    v = Strings.Left(v, v.Length - 1)
                End If
            End If
            sb.AppendLine(v)
        Next
        TextBox1.Text = sb.ToString
    End Sub


    Private Sub frmGlobalVar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        TextBox1.Text = cGen.GlobalsToString
        TextBox1.Select(0, 0)

    End Sub

    Private Sub cmdSaveExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveExit.Click
        Save()
        Me.Hide()
    End Sub

    Private Sub cmdApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApply.Click
        Save()
    End Sub

    Private Sub Save()
        cGen.StringToGlobals(TextBox1.Text)
        cGen.SaveGlobals()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        MsgBox("Variables defined here are global to the project. Local declarations override globals.")
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub
End Class
