' Stand-in for the maker's helper library: file and folder choosers, splash, about, find and proxy forms.
Namespace Lorbeto
    Public Class clsFileSel
        Private ReadOnly Log As clsLog

        ''' <summary>
        ''' Log is stored, but no method of this stub reads it.
        ''' </summary>
        Public Sub New(ByVal Log As clsLog)
            Me.Log = Log
        End Sub

        ' Mono's dialogs match patterns by case, so each pattern is listed in every case of its
        ' letters, after the patterns as given: they then match any case, as on Windows.
        Private Shared Function PatternFilter(ByVal Patterns As String) As String
            Dim p As String = Replace(Patterns, " ", "")
            Dim Cases As New List(Of String)(p.Split(";"c))
            For Each Pattern As String In p.Split(";"c)
                Dim Found As New List(Of String) From {""}
                For Each c As Char In Pattern
                    Dim Longer As New List(Of String)
                    For Each s As String In Found
                        Longer.Add(s & Char.ToLower(c))
                        If Char.ToUpper(c) <> Char.ToLower(c) Then Longer.Add(s & Char.ToUpper(c))
                    Next
                    Found = Longer
                Next
                For Each s As String In Found
                    If Not Cases.Contains(s) Then Cases.Add(s)
                Next
            Next
            Return p & "|" & String.Join(";", Cases)
        End Function

        ' Opens an existing file; "" when cancelled.
        Public Function AskForFilename(ByVal Title As String, ByVal Folder As String, ByVal Patterns As String) As String
            Using d As New OpenFileDialog
                d.Title = Title
                d.InitialDirectory = Folder
                d.Filter = PatternFilter(Patterns)
                Return If(d.ShowDialog = DialogResult.OK, d.FileName, "")
            End Using
        End Function

        ' Asks where to save; "" when cancelled.
        Public Function GetOutputFilename(ByVal Title As String, ByVal Folder As String, ByVal DefaultName As String, ByVal Pattern As String, Optional ByVal Filter As String = "", Optional ByVal Flag As Boolean = False) As String
            Using d As New SaveFileDialog
                d.Title = Title
                d.InitialDirectory = Folder
                d.FileName = DefaultName
                d.Filter = If(Filter.Contains("|"), Filter, PatternFilter(Pattern))
                Return If(d.ShowDialog = DialogResult.OK, d.FileName, "")
            End Using
        End Function

        ' One or more files, full paths; Nothing when cancelled.
        Public Function GetFiles(ByVal Folder As String, ByVal Title As String, ByVal Patterns As String) As Collection
            Using d As New OpenFileDialog
                d.Title = Title
                d.InitialDirectory = Folder
                d.Filter = PatternFilter(Patterns)
                d.Multiselect = True
                If d.ShowDialog <> DialogResult.OK Then Return Nothing
                Dim Col As New Collection
                For Each f As String In d.FileNames
                    Col.Add(f)
                Next
                Return Col
            End Using
        End Function

        ' A folder; "" when cancelled.
        Public Function GetPath(ByVal Folder As String, ByVal Flag As Boolean) As String
            Using d As New FolderBrowserDialog
                d.SelectedPath = Folder
                Return If(d.ShowDialog = DialogResult.OK, d.SelectedPath, "")
            End Using
        End Function
    End Class

    Public Class frmFileSelect
        Public Filepattern As String = "*.*"
        Public DefaultPath As String = ""
        Public Cancelled As Boolean = True
        Public SelectedPath As String = ""
        Public SelectedFilename As String = ""
        Private ReadOnly Log As clsLog

        Public Sub New(ByVal Log As clsLog)
            Me.Log = Log
        End Sub

        Public Sub GetFilename()
            Dim f As String = New clsFileSel(Log).AskForFilename("Select a file", DefaultPath, Filepattern)
            Cancelled = (f = "")
            If Not Cancelled Then
                SelectedPath = Path.GetDirectoryName(f)
                SelectedFilename = Path.GetFileName(f)
            End If
        End Sub
    End Class

    Public Class frmSplash
        Inherits Form
        Public lblStatus As New Label

        Public Sub New(ByVal Picture As Image)
            FormBorderStyle = FormBorderStyle.None
            StartPosition = FormStartPosition.CenterScreen
            ShowInTaskbar = False
            Size = New Size(400, 250)
            Dim pic As New PictureBox With {.Image = Picture, .Dock = DockStyle.Fill, .SizeMode = PictureBoxSizeMode.Zoom}
            lblStatus.Dock = DockStyle.Bottom
            Controls.Add(pic)
            Controls.Add(lblStatus)
        End Sub
    End Class

    Public Class frmAbout
        Inherits Form

        <Runtime.CompilerServices.MethodImpl(Runtime.CompilerServices.MethodImplOptions.NoInlining)>
        Public Sub New(ByVal Log As clsLog)
            Dim a As Reflection.Assembly = Reflection.Assembly.GetCallingAssembly
            Dim Copyright = CType(Attribute.GetCustomAttribute(a, GetType(Reflection.AssemblyCopyrightAttribute)), Reflection.AssemblyCopyrightAttribute)
            Text = "About"
            Size = New Size(360, 180)
            StartPosition = FormStartPosition.CenterParent
            Dim lbl As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter,
                .Text = a.GetName.Name & " " & a.GetName.Version.ToString(3) & vbLf & If(Copyright Is Nothing, "", Copyright.Copyright)}
            Dim ok As New Button With {.Text = "OK", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.OK}
            Controls.Add(lbl)
            Controls.Add(ok)
            AcceptButton = ok
        End Sub
    End Class

    Public Class frmFind
        Inherits Form
        Public Event DoFind(ByVal SearchString As String, ByVal CaseSensitive As Boolean)
        Public Event DoPrevious(ByVal SearchString As String, ByVal CaseSensitive As Boolean)
        Public Event DoReplace(ByVal SearchString As String, ByVal ReplaceWith As String, ByVal CaseSensitive As Boolean)
        Public Event DoReplaceAll(ByVal SearchString As String, ByVal ReplaceWith As String, ByVal CaseSensitive As Boolean)

        Public txtFind As New TextBox, txtReplace As New TextBox
        Public chkCase As New CheckBox With {.Text = "Case sensitive"}
        Public WithEvents cmdFind As New Button With {.Text = "Find next"}
        Public WithEvents cmdPrevious As New Button With {.Text = "Previous"}
        Public WithEvents cmdReplace As New Button With {.Text = "Replace"}
        Public WithEvents cmdReplaceAll As New Button With {.Text = "Replace all"}
        Public WithEvents cmdClose As New Button With {.Text = "Close"}

        ''' <summary>
        ''' Log and Lang are ignored in this stub, so every caption stays the fixed English text set
        ''' on the fields.
        ''' </summary>
        Public Sub New(ByVal Log As clsLog, ByVal Lang As clsLocalise)
            Text = "Find"
            Size = New Size(420, 200)
            FormBorderStyle = FormBorderStyle.FixedDialog
            Dim Flow As New FlowLayoutPanel With {.Dock = DockStyle.Fill}
            txtFind.Width = 380
            txtReplace.Width = 380
            Flow.Controls.AddRange(New Control() {txtFind, txtReplace, chkCase, cmdFind, cmdPrevious, cmdReplace, cmdReplaceAll, cmdClose})
            Controls.Add(Flow)
            AcceptButton = cmdFind
            CancelButton = cmdClose
        End Sub

        ' Puts the buttons back to their first state.
        Public Sub ResetControls(ByVal Flag1 As Boolean, ByVal Flag2 As Boolean)
            For Each b As Button In {cmdFind, cmdPrevious, cmdReplace, cmdReplaceAll, cmdClose}
                b.Enabled = True
            Next
        End Sub

        Private Sub cmdFind_Click(sender As Object, e As EventArgs) Handles cmdFind.Click
            RaiseEvent DoFind(txtFind.Text, chkCase.Checked)
        End Sub

        Private Sub cmdPrevious_Click(sender As Object, e As EventArgs) Handles cmdPrevious.Click
            RaiseEvent DoPrevious(txtFind.Text, chkCase.Checked)
        End Sub

        Private Sub cmdReplace_Click(sender As Object, e As EventArgs) Handles cmdReplace.Click
            RaiseEvent DoReplace(txtFind.Text, txtReplace.Text, chkCase.Checked)
        End Sub

        Private Sub cmdReplaceAll_Click(sender As Object, e As EventArgs) Handles cmdReplaceAll.Click
            RaiseEvent DoReplaceAll(txtFind.Text, txtReplace.Text, chkCase.Checked)
        End Sub

        Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
            Hide()
        End Sub
    End Class
End Namespace

Namespace Spacejock
    ' Proxy server, port, user name, password and a use-proxy box, kept in the settings it is given.
    Public Class frmProxy
        Inherits Form
        Private ReadOnly Settings As Lorbeto.clsSettings
        Private ReadOnly Keys As String() = {"ProxyServer", "ProxyPort", "ProxyUser", "ProxyPassword"}
        Public Boxes As TextBox() = {New TextBox, New TextBox, New TextBox, New TextBox With {.UseSystemPasswordChar = True}}
        Public chkUseProxy As New CheckBox With {.Text = "Use proxy"}
        Public WithEvents cmdOK As New Button With {.Text = "OK"}
        Public WithEvents cmdCancel As New Button With {.Text = "Cancel"}

        ''' <summary>
        ''' Log is ignored in this stub.
        ''' </summary>
        Public Sub New(ByVal Settings As Lorbeto.clsSettings, ByVal Log As Lorbeto.clsLog)
            Me.Settings = Settings
            Text = "Proxy Setup"
            Size = New Size(320, 300)
            Dim Flow As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .FlowDirection = FlowDirection.TopDown}
            For i As Integer = 0 To Keys.Length - 1
                Flow.Controls.Add(New Label With {.Text = Keys(i).Substring(5), .AutoSize = True})
                Boxes(i).Text = Settings.sGet(Keys(i), "")
                Boxes(i).Width = 280
                Flow.Controls.Add(Boxes(i))
            Next
            chkUseProxy.Checked = CBool(Settings.sGet("UseProxy", False))
            Flow.Controls.AddRange(New Control() {chkUseProxy, cmdOK, cmdCancel})
            Controls.Add(Flow)
            AcceptButton = cmdOK
            CancelButton = cmdCancel
        End Sub

        Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
            For i As Integer = 0 To Keys.Length - 1
                Settings.sSet(Keys(i), Boxes(i).Text)
            Next
            Settings.sSet("UseProxy", chkUseProxy.Checked)
            DialogResult = DialogResult.OK
        End Sub

        Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
            DialogResult = DialogResult.Cancel
        End Sub
    End Class
End Namespace
