' Lets the user choose tags from a list filled from the project's numbered TAGS_ settings and
' returns them in SelectedTags as one comma-separated string. OK builds the string from the
' selection, and Exit leaves it empty. A caller reads SelectedTags after the form closes.
Option Strict Off
Option Explicit On
Imports Lorbeto
Imports yGen2.modGlobals
Partial Friend Class frmPickTags
    Inherits System.Windows.Forms.Form

    Public SelectedTags As String

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        Dim Counter As Short
        Dim Counter2 As Short

        SelectedTags = ""

        If List1.SelectedItems.Count > 0 Then

            For Counter = 0 To List1.Items.Count - 1

                If List1.GetSelected(Counter) Then
                    ' Counter2 counts the selected items seen so far, so the separator is left off
                    ' only after the last one. With A, B, C listed and A and C selected, the
                    ' result is "A, C".
                    Counter2 = Counter2 + 1
                    If Counter2 < List1.SelectedItems.Count Then
                        SelectedTags = SelectedTags & CStr(List1.Items.Item(Counter)) & ", "
                    Else
                        SelectedTags = SelectedTags & CStr(List1.Items.Item(Counter))
                    End If
                End If

            Next Counter
        End If
        Me.Close()

    End Sub

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        SelectedTags = ""
        Me.Close()
    End Sub

    Private Sub frmPickTags_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.yGen_16
        FillTags()

    End Sub

    Private Sub FillTags()

        Dim i As Short
        Dim s As String

        ' Settings are read from TAGS_1 up to the count stored for TAGS; empty entries are skipped
        ' and leave no gap in the list.
        For i = 1 To cProject.SetCount("TAGS")
            s = cProject.RetrieveWithDefault("TAGS_" & i, "")
            If s <> "" Then List1.Items.Add(s)
        Next i
    End Sub

End Class
