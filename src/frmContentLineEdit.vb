' Dialog for setting up a content line. Save and Cancel set DialogResult and then hide the form
' rather than closing it, which leaves its fields in place for the caller. The two edit buttons
' open the outer or inner template file named in their text boxes.
Imports Spacejock
Imports SJVars

Public Class frmContentLineEdit
    'Does the setting up and editing of content lines

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Me.DialogResult = DialogResult.OK
        Me.Hide()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Hide()
    End Sub

    Private Sub txtIncludeFile_TextChanged(sender As Object, e As EventArgs) Handles txtIncludeFile.TextChanged

    End Sub

    Private Sub cmdEditOuter_Click(sender As Object, e As EventArgs) Handles cmdEditOuter.Click
        clsShared.cFile.RunFile(txtOuterTemplate.Text)
    End Sub

    Private Sub cmdEditInner_Click(sender As Object, e As EventArgs) Handles cmdEditInner.Click
        clsShared.cFile.RunFile(txtInnerTemplate.Text)
    End Sub
End Class
