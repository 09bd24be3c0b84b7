Option Strict Off
Option Explicit On

Imports SJVars.clsShared

Imports Spacejock

Friend Class frmReplace

  Const Modulename As String = "frmReplace"

  Dim ReplacedIn As New Collection

  Private Sub cmdGo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdGo.Click
    Go(True)
  End Sub

  Private Sub cmdList_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdList.Click
    Dim i As Integer
    Dim sMsg As String

    sMsg = ""
    If ReplacedIn.Count > 0 Then
      For i = 1 To ReplacedIn.Count
        sMsg = sMsg & ReplacedIn(i) & ", "
      Next i
    Else
      sMsg = "None"
    End If

    sMsg = "Replaced data in these files: " & vbCrLf & sMsg

    MsgBox(sMsg)

  End Sub

  Private Sub cmdQuit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) _
    Handles cmdQuit.Click

    SaveFormSettings()
    ' Hide does not raise FormClosing, so the path is saved here explicitly.
    Me.Hide()
    Me.DialogResult = DialogResult.OK
    System.Windows.Forms.Application.DoEvents()
  End Sub

  Private Sub cmdFindOnly_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFindOnly.Click
    'A safe test to view which files would have been changed
    'No actual changes are written to disk
    Go(False)
  End Sub

  Private Sub frmReplace_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
    Me.Icon = My.Resources.yGen_16
    ' With no saved path this falls back to the project's Includes folder. The key must match the
    ' one in SaveFormSettings.
    txtSourcePath.Text = cProject.sGet("SearchSourcePath", IO.Path.Combine(cPaths.ProjectPath, "Includes"))
  End Sub

  Private Sub cmdPickPath_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPickPath.Click
    Dim sNewPath As String

    sNewPath = cFileSel.GetPath(txtSourcePath.Text, True)

    ' An empty result leaves the current path as it is.
    If sNewPath <> "" Then
      txtSourcePath.Text = sNewPath
    End If

  End Sub

  Private Sub SaveFormSettings()
    cProject.sSet("SearchSourcePath", txtSourcePath.Text)
  End Sub

  Private Sub frmReplace_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) _
      Handles Me.FormClosing

    ' Settings are only saved when the user closes the form.
    If eventArgs.CloseReason = System.Windows.Forms.CloseReason.UserClosing Then
      SaveFormSettings()
    End If
  End Sub

  Sub Go(ByVal WithReplace As Boolean)
    Dim sCode As String
    'Buffers
    Dim s As String, t As String, d As String
    Dim u As Integer
    Dim v As Integer
    Dim w As Integer
    Dim y As Integer
    Dim z As Integer
    Dim iCount As Integer
    Dim Found As Boolean
    Dim Files As New Collection
    Dim sAsterLeft As String
    Dim sAsterRight As String
    Dim sNewAsterLeft As String
    Dim sNewAsterRight As String
    Dim sOldStr As String
    Dim sNewStr As String
    Dim sSearch As String

    cSubs.BusyMouse()

    ' Cleared on every run, so List only shows the files from the last Test or Replace.
    ReplacedIn.Clear()

    sCode = ""
    sAsterLeft = ""
    sAsterRight = ""
    sNewAsterLeft = ""
    sNewAsterRight = ""

    s = txtOld.Text
    t = txtNew.Text

    If chkRecursive.Checked Then
      cFile.FillFilesRecursed(txtSourcePath.Text, "", Files)
    Else
      cFile.FillFiles(txtSourcePath.Text, "", Files)
    End If

    ' Each pass handles Files(1) and then removes it, so the loop ends when the collection is
    ' empty.
    While Files.Count > 0
      Found = False

      ' Entries in Files are joined to the source path here, so they must be relative to it.
      d = cFile.AddSlashIfMissing(txtSourcePath.Text) & Files(1)

      cFile.LoadTextFile(d, sCode, False)

      ' Only a wildcard in the search string starts pattern matching; without one, an asterisk in
      ' the replacement is plain text.
      If chkWildCard.CheckState = System.Windows.Forms.CheckState.Checked And
          InStr(s, "*") > 0 Then
        'Pattern matching time!
        'Only one asterisk in each so it's not too complicated
        'and we don't need to worry about allowing multiple asterisks

        'Simple edge cases
        u = InStr(s, "*")
        If u = 1 Or u = Len(s) Then
          ' BusyMouse was set at the start, so every early exit restores the cursor first.
          cSubs.NormalMouse()
          MsgBox("Wildcard cannot be first or last character in search string")
          Exit Sub
        ElseIf u > 0 Then
          sAsterLeft = Strings.Left(s, u - 1)
          sAsterRight = Mid(s, u + 1)
          If InStr(u + 1, s, "*") > 0 Then
            cSubs.NormalMouse()
            MsgBox("You can only specify one wildcard per search/replace string")
            Exit Sub
          End If
        End If
        v = InStr(t, "*")
        ' Only a wildcard that is there can be first or last; an empty replacement deletes the
        ' matches.
        If v = 1 Or (v > 0 And v = Len(t)) Then
          cSubs.NormalMouse()
          MsgBox("Wildcard cannot be first or last character in replace string")
          Exit Sub
        ElseIf v > 0 Then
          sNewAsterLeft = Strings.Left(t, v - 1)
          sNewAsterRight = Mid(t, v + 1)
          If InStr(v + 1, t, "*") > 0 Then
            cSubs.NormalMouse()
            MsgBox("You can only specify one wildcard per search/replace string")
            Exit Sub
          End If
        End If

        'After all that, it's really two string searches with a twist,
        'and an additional check for a viable match occuring

        w = InStr(1, sCode, sAsterLeft, CompareMethod.Text)

        ' Worked example: search "a*b" on "xaQQby" gives w=2, y=3 and z=5, so the wildcard part is
        ' "QQ". Because the right part is sought from y+1, the wildcard must match at least one
        ' character, so "ab" is no match.
        While w > 0
          'Position 1 character after the left verb
          y = w + Len(sAsterLeft)

          'Now search for the right verb
          z = InStr(y + 1, sCode, sAsterRight, CompareMethod.Text)

          If z > 0 Then
            'If we actually have the right verb...
            'then we're dealing with a match, and we can assume that y-z is our wildcarded word
            'This is why we don't support multiple wildcards in one line
            sSearch = Mid(sCode, y, z - y)
            sOldStr = sAsterLeft & sSearch & sAsterRight
            ' A replacement without a wildcard replaces the whole match as typed.
            If v > 0 Then sNewStr = sNewAsterLeft & sSearch & sNewAsterRight Else sNewStr = t

            If WithReplace Then
              ' This replaces every occurrence of this exact match in the file, ignoring case, not
              ' only the one at w.
              sCode = Replace(sCode, sOldStr, sNewStr, , , CompareMethod.Text)
            End If

            'Tell the world
            Found = True

          Else
            ' With no right part after this left part, no later left part can have one either, so
            ' the scan stops.
            Exit While
          End If
          ' The next search starts after this match, or after its replacement, and ignores case
          ' like the first.
          w = InStr(w + Len(If(WithReplace, sNewStr, sOldStr)), sCode, sAsterLeft, CompareMethod.Text)
        End While

      Else
        ' Plain search and replace also ignore case.
        If InStr(1, sCode, s, CompareMethod.Text) > 0 Then
          sCode = Replace(sCode, s, t, , , CompareMethod.Text)
          Found = True
        End If
      End If

      'Save it
      If Found Then
        ' In test mode nothing is written, but the file is still counted and listed, so List shows
        ' the files that would change.
        If WithReplace Then
          cFile.WriteTextFile(d, sCode, False)
        End If
        iCount = iCount + 1

        ReplacedIn.Add(cFile.FileOnly(d))
      End If
      Files.Remove(1)

      cDelay.RegularDoEvents()

    End While

    cSubs.NormalMouse()

    If WithReplace Then
      lblStatus.Text = "Replaced data in " & CStr(iCount) & " files"
    Else
      lblStatus.Text = "Found data in " & CStr(iCount) & " files"
    End If
    System.Windows.Forms.Application.DoEvents()

  End Sub

  Private Sub cmdIncludes_Click(sender As Object, e As EventArgs) Handles cmdIncludes.Click
    txtSourcePath.Text = cPaths.GetIncludePath
  End Sub

  Private Sub cmdTemplates_Click(sender As Object, e As EventArgs) Handles cmdTemplates.Click
    txtSourcePath.Text = cPaths.GetTemplatePath
  End Sub

  Private Sub chkWildCard_CheckedChanged(sender As Object, e As EventArgs) Handles chkWildCard.CheckedChanged, _
    chkRecursive.CheckedChanged

  End Sub
End Class
