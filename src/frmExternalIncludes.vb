''' <summary>
''' Edits the version-file list that frmMain.GenerateVersionFiles reads: one record a line,
''' "output include, template, details file, line breaks".
''' </summary>
Friend Class frmExternalIncludes
    Inherits System.Windows.Forms.Form

    Public WithEvents txtList As New TextBox With {.Multiline = True, .ScrollBars = ScrollBars.Both, .WordWrap = False, .Dock = DockStyle.Fill, .AcceptsReturn = True}
    Public WithEvents cmdOK As New Button With {.Text = "OK", .Dock = DockStyle.Right}
    Public WithEvents cmdCancel As New Button With {.Text = "Cancel", .Dock = DockStyle.Right}

    Private Function ListFilename() As String
        Return IO.Path.Combine(cPaths.ProjectPath, cProject.sGet("IniListFilename", "IniFiles.txt"))
    End Function

    Public Sub New()
        Dim Buttons As New Panel With {.Dock = DockStyle.Bottom, .Height = 32}
        Dim Hint As New Label With {.Dock = DockStyle.Top, .Text = "One line per file: output include, template, details file, line breaks (True/False)"}
        Buttons.Controls.Add(cmdOK)
        Buttons.Controls.Add(cmdCancel)
        ' txtList is added before the Top and Bottom docked controls, so it is docked last and
        ' fills only the space the hint label and button panel leave.
        Controls.Add(txtList)
        Controls.Add(Hint)
        Controls.Add(Buttons)
        Text = "Version files"
        Size = New Size(640, 400)
        ' Esc maps to Cancel, and no AcceptButton is set, so Enter stays in the multiline list as
        ' a new line.
        CancelButton = cmdCancel
    End Sub

    Private Sub frmExternalIncludes_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.yGen_16
        Dim s As String = ""
        ' The text box shows whatever LoadTextFile leaves in s, which starts empty.
        clsShared.cFile.LoadTextFile(ListFilename(), s, False)
        txtList.Text = s
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOK.Click
        ' The whole text box replaces the file's contents; closing by Cancel or the window frame
        ' discards edits without asking.
        clsShared.cFile.WriteTextFile(ListFilename(), txtList.Text, False)
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
End Class
