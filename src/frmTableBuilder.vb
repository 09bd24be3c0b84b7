Friend Class frmTableBuilder
    Inherits System.Windows.Forms.Form

    Public Cancelled As Boolean
    Public TableString As String

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        ' Hidden rather than closed, so the caller can still read Cancelled and TableString. Set
        ' here too, because Load does not run again when the form is shown again.
        Cancelled = True
        Me.Hide()
        Me.DialogResult = DialogResult.Cancel
        Application.DoEvents()
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click

        Cancelled = False

        Call BuildTableString()

        Me.Hide()
        Me.DialogResult = DialogResult.OK
        Application.DoEvents()
    End Sub

    Private Sub frmTableBuilder_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.yGen_16
        Me.Text = "Table Builder"
        ' Starts as cancelled so that Cancel or closing the window leaves it True; only OK clears
        ' it.
        Cancelled = True
    End Sub

    Private Sub BuildTableString()
        Dim strTableCreate As String
        Dim strTableFinish As String
        Dim iCol As Short
        Dim iRow As Short

        strTableCreate = "<table " & txtTableSettings.Text & ">" & vbCrLf
        ' A table built before, when the form is shown again, is not kept.
        TableString = ""
        ' Counts come from the read-only boxes the sliders fill, minimum 1. For 2 rows and 3
        ' columns this gives two tr blocks of three td cells each.
        For iRow = 1 To CShort(Val(txtRows.Text))
            TableString = TableString & "<tr>" & vbCrLf
            For iCol = 1 To CShort(Val(txtCols.Text))
                TableString = TableString & "<td " & Trim(txtCellFormat.Text) & ">Cell</td>" & vbCrLf
            Next iCol
            TableString = TableString & "</tr>" & vbCrLf
        Next iRow
        strTableFinish = "</table>" & vbCrLf

        TableString = strTableCreate & TableString & strTableFinish

    End Sub

    Private Sub TrackBarRows_Scroll(ByVal sender As Object, ByVal e As EventArgs) Handles TrackBarRows.Scroll
        txtRows.Text = CStr(TrackBarRows.Value)
    End Sub

    Private Sub TrackBarCols_Scroll(ByVal sender As Object, ByVal e As EventArgs) Handles TrackBarCols.Scroll
        txtCols.Text = CStr(TrackBarCols.Value)
    End Sub
End Class
