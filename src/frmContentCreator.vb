' Generates numbered content pages. It fills a source template and two source includes with the
' typed title, story, date and tags and the next free number, then saves them under new names.
' Settings live in numbered sets (CC1, CC2, …) in cProject: the combo picks a set, Filllist loads
' that set's list rows and text fields, and Savelist writes them back. CurrentCCNumber marks the
' set on screen, so Savelist must run for the old number before it changes. SuppressChange keeps
' the combo handler idle while its items are cleared.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports SJVars.clsShared
Partial Friend Class frmContentCreator
    Inherits System.Windows.Forms.Form

    Const Modulename As String = "frmContentCreator"

    ''' <summary>
    ''' True only while FillCombo clears the combo, so the index-change handler ignores that clear.
    ''' </summary>
    Private SuppressChange As Boolean
    ''' <summary>
    ''' One-based number of the set on screen; combo index 0 maps to set 1.
    ''' </summary>
    Private CurrentCCNumber As Short

    Private Sub cmdChooseTags_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdChooseTags.Click
        Dim NewTags As New frmPickTags()
        NewTags.ShowDialog()
        ' Nothing chosen leaves the tags as they are.
        If NewTags.SelectedTags = "" Then Exit Sub
        ' Appends with a comma separator, so "a" plus "b, c" gives "a, b, c", which cmdGen later
        ' splits on commas.
        If txtTags.Text <> "" Then
            txtTags.Text = txtTags.Text & ", " & NewTags.SelectedTags
        Else
            txtTags.Text = NewTags.SelectedTags
        End If
    End Sub


    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        ' Stores the current set's fields before hiding, so edits survive closing the form.
        Savelist(CurrentCCNumber)
        Me.Hide()
        Me.DialogResult = DialogResult.OK
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Private Sub cmdGen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdGen.Click
        ' The new number goes where 0000 stands in the include name; without it there is no free
        ' name to find.
        If InStr(txtSourceInclude.Text, "0000") = 0 Then
            MsgBox("The source include name must contain 0000")
            Exit Sub
        End If
        Dim SaveNum As Short
        SaveNum = CurrentCCNumber
        ' Saves the set with the number as typed, before the search loop below moves it on.
        Savelist(SaveNum)
        'Split out the tags into the TAGS_ set
        Dim ts() As String, t As String
        ts = Split(txtTags.Text, ",")
        Dim i As Short
        ' Each non-blank tag is deleted by value and then added to TAGS, so a tag used again is
        ' not stored twice.
        For i = 0 To UBound(ts)
            t = Trim(ts(i))
            If t <> "" Then
                cProject.DeleteFromSetByValue("TAGS", t)
                cProject.AddToSet("TAGS", t)
            End If
        Next
        Dim IncludeText As String = "", TemplateText As String = ""
        Dim incPath As String
        Dim templatePath As String
        Dim ext As String
        templatePath = cPaths.GetTemplatePath()
        incPath = cPaths.GetIncludePath()
        ' Probes include names upward from the typed number. With "content_news0000.inc" and
        ' number 7, it tries content_news0007.inc, then 0008, and stops at the first name not on
        ' disk. The increment relies on Option Strict Off to turn "7" into 8.
        Do Until Not cFile.FileExists(IO.Path.Combine(incPath, Replace(txtSourceInclude.Text, "0000", Format(CInt(txtNumber.Text), "0000"))))
            txtNumber.Text = txtNumber.Text + 1
        Loop
        '2. Load the template source template, replace variables and copy to newtemplate named txtprefix+newnumber in the same directory
        cFile.LoadTextFile(IO.Path.Combine(templatePath, txtSourceTemplate.Text), TemplateText, False)
        ' The extension comes from the source template's own key (its name without ".template"),
        ' then the project default, then ".html". The new template records the same extension
        ' under its name without ".template".
        ext = cProject.sGet("Ext_" & cFile.FileWithoutExt(txtSourceTemplate.Text), cProject.sGet("Extension", ".html"))
        ' Swaps double quotes in the title for single quotes before it is substituted into the
        ' text.
        txtTitle.Text = Replace(txtTitle.Text, """", "'")
        ' Also renames references to both source includes inside the template to the new numbered
        ' names.
        ReplaceVars(TemplateText)
        cFile.SaveTextFile(IO.Path.Combine(templatePath, txtPrefix.Text + Format(CInt(txtNumber.Text), "0000") & ".template"), TemplateText, False)
        ' Key is the new template name without ".template" (e.g. Ext_news0008), matching how the
        ' extension lookup above reads keys.
        cProject.sSet("Ext_" & txtPrefix.Text + Format(CInt(txtNumber.Text), "0000"), ext)
        '3. Load the template for the first include, rename that to be the new number, replace the include name and save it
        cFile.LoadTextFile(IO.Path.Combine(incPath, txtSourceInclude.Text), IncludeText, False)
        ReplaceVars(IncludeText)
        cFile.SaveTextFile(IO.Path.Combine(incPath, Replace(txtSourceInclude.Text, "0000", Format(CInt(txtNumber.Text), "0000"))), IncludeText, False)
        '4. Load the template for the second include, rename that to be the new newstitles number.
        cFile.LoadTextFile(IO.Path.Combine(incPath, txtSourceInclude2.Text), IncludeText, False)
        ReplaceVars(IncludeText)
        cFile.SaveTextFile(IO.Path.Combine(incPath, Replace(txtSourceInclude2.Text, "0000", Format(CInt(txtNumber.Text), "0000"))), IncludeText, False)

        MsgBox(IO.Path.Combine(templatePath, txtPrefix.Text + Format(CInt(txtNumber.Text), "0000") & ".template") & " generated")
        ' Clears only the content fields. txtNumber keeps the generated number, so the next run
        ' starts its search there and moves past the name just created.
        txtTitle.Text = ""
        txtStory.Text = ""
        txtTags.Text = ""
        ' Persists the tags, the extension and the set saved at the start.
        cProject.SaveSettings(modConst.ProjectFile)
    End Sub

    Private Sub cmdNow_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNow.Click
        ' Two-digit day, full month name and four-digit year.
        txtDate.Text = VB.Format(VB.Now, "dd MMMM, yyyy")
    End Sub

    Private Sub frmContentCreator_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Icon = My.Resources.yGen_16
        ' Set 1 matches combo index 0, which FillCombo selects.
        CurrentCCNumber = 1
        ' Selecting index 0 inside FillCombo raises the change handler, but index+1 already equals
        ' CurrentCCNumber, so nothing loads until the Filllist call below.
        FillCombo()

        Filllist(CurrentCCNumber)
        ' Starts the date field at today.
        cmdNow_Click(cmdNow, New System.EventArgs())
    End Sub

    Private Sub FillCombo()
        SuppressChange = True
        Combo1.Items.Clear()
        SuppressChange = False
        Dim i As Integer
        ' Item i-1 shows the CC_i name, falling back to "CCi", so combo position and set number
        ' stay one apart.
        For i = 1 To cProject.SetCount("CC")
            Combo1.Items.Add(cProject.sGet("CC_" & i, "CC" & i))
        Next
        ' An empty project gets one set, so index 0 exists to select.
        If Combo1.Items.Count = 0 Then
            cProject.AddToSet("CC", "CC1")
            Combo1.Items.Add("CC1")
        End If
        ' SuppressChange is already False here, so this selection reaches the handler.
        Combo1.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Include names are replaced first, then each placeholder is wrapped in comment markers, then
    ''' the bare tokens, and the number token last.
    ''' </summary>
    Private Sub ReplaceVars(ByRef ReplaceText As String)
        ' For number 8, "content_news0000.inc" becomes "content_news0008.inc" wherever it appears.
        ReplaceText = Replace(ReplaceText, txtSourceInclude.Text, Replace(txtSourceInclude.Text, "0000", Format(CInt(txtNumber.Text), "0000")))
        ReplaceText = Replace(ReplaceText, txtSourceInclude2.Text, Replace(txtSourceInclude2.Text, "0000", Format(CInt(txtNumber.Text), "0000")))
        ' Appends a num comment holding the number as typed, without zero padding.
        ReplaceText = Replace(ReplaceText, txtStoryVar.Text, "<!-- story -->" & txtStory.Text & "<!-- end story -->" & "<!-- num=" & txtNumber.Text & "-->")
        ReplaceText = Replace(ReplaceText, txtDateVar.Text, "<!-- date -->" & txtDate.Text & "<!-- end date -->")
        ReplaceText = Replace(ReplaceText, txtTitleVar.Text, "<!-- title -->" & txtTitle.Text & "<!-- end title -->")
        ReplaceText = Replace(ReplaceText, txtTagVar.Text, "<!-- tags -->" & txtTags.Text & "<!-- end tags -->")
        ' These tokens insert title and story with no markers around them.
        ReplaceText = Replace(ReplaceText, "$NewsBareTitle$", txtTitle.Text)
        ReplaceText = Replace(ReplaceText, "$NewsBareStory$", txtStory.Text)
        ReplaceText = Replace(ReplaceText, txtNumVar.Text, txtNumber.Text)
    End Sub

    ''' <summary>
    ''' Rows come from five parallel sets read by the same index i, up to the count of the INCFILE
    ''' set; each column has its own default.
    ''' </summary>
    Private Sub Filllist(CCNumber As Short)
        ListView1.Items.Clear()
        Dim i As Short
        Dim li As ListViewItem
        For i = 1 To cProject.SetCount("CC" & CCNumber & "_INCFILE")
            li = ListView1.Items.Add(cProject.sGet("CC" & CCNumber & "_INCFILE" & "_" & i, "complete_newslist.inc"))
            li.SubItems.Add(cProject.sGet("CC" & CCNumber & "_OUTER" & "_" & i, "Complete_Newslist.txt"))
            li.SubItems.Add(cProject.sGet("CC" & CCNumber & "_INNER" & "_" & i, "Newslist_Item.txt"))
            li.SubItems.Add(cProject.sGet("CC" & CCNumber & "_TAGS" & "_" & i, ""))
            li.SubItems.Add(cProject.sGet("CC" & CCNumber & "_COUNT" & "_" & i, "10"))
        Next
        ' These keys have no underscore, e.g. "CC2Number", unlike the per-row set names above.
        txtNumber.Text = cProject.sGet("CC" & CCNumber & "Number", 1)
        txtPrefix.Text = cProject.sGet("CC" & CCNumber & "Prefix", "news")
        txtSourceTemplate.Text = cProject.sGet("CC" & CCNumber & "SourceTemplate", "news0000.template")
        txtSourceInclude.Text = cProject.sGet("CC" & CCNumber & "Include1", "content_news0000.inc")
        txtSourceInclude2.Text = cProject.sGet("CC" & CCNumber & "Include2", "header_news0000.inc")
        ' The title is reset each time a set is loaded.
        txtTitle.Text = "Title here"
    End Sub

    ''' <summary>
    ''' Deletes and rebuilds all five sets in row order, so entry i of each set belongs to row i,
    ''' which is how Filllist reads them back. Any error is logged and the next statement runs.
    ''' </summary>
    Sub Savelist(ByVal CCNumber As Short)
        On Error GoTo perr
        cProject.DeleteASet("CC" & CCNumber & "_INCFILE")
        cProject.DeleteASet("CC" & CCNumber & "_OUTER")
        cProject.DeleteASet("CC" & CCNumber & "_INNER")
        cProject.DeleteASet("CC" & CCNumber & "_TAGS")
        cProject.DeleteASet("CC" & CCNumber & "_COUNT")

        Dim i As Short
        For i = 0 To ListView1.Items.Count - 1
            cProject.AddToSet("CC" & CCNumber & "_INCFILE", ListView1.Items(i).Text)
            cProject.AddToSet("CC" & CCNumber & "_OUTER", ListView1.Items(i).SubItems(1).Text)
            cProject.AddToSet("CC" & CCNumber & "_INNER", ListView1.Items(i).SubItems(2).Text)
            cProject.AddToSet("CC" & CCNumber & "_TAGS", ListView1.Items(i).SubItems(3).Text)
            cProject.AddToSet("CC" & CCNumber & "_COUNT", ListView1.Items(i).SubItems(4).Text)
        Next
        cProject.sSet("CC" & CCNumber & "Number", txtNumber.Text)
        cProject.sSet("CC" & CCNumber & "Prefix", txtPrefix.Text)
        cProject.sSet("CC" & CCNumber & "SourceTemplate", txtSourceTemplate.Text)
        cProject.sSet("CC" & CCNumber & "Include1", txtSourceInclude.Text)
        cProject.sSet("CC" & CCNumber & "Include2", txtSourceInclude2.Text)
        Exit Sub
perr:
        Call cLog.AddAction(Err, System.Reflection.MethodBase.GetCurrentMethod)
        Resume Next
    End Sub


    Private Sub TabPage2_Click(sender As Object, e As EventArgs) Handles TabPage2.Click

    End Sub

    Private Sub FrameAdd1_Paint(sender As Object, e As PaintEventArgs) Handles FrameAdd1.Paint

    End Sub

    Private Sub Combo1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Combo1.SelectedIndexChanged
        If SuppressChange <> True Then
            ' Combo index is zero-based and set numbers are one-based, hence the +1.
            If (Combo1.SelectedIndex + 1) <> CurrentCCNumber Then
                Savelist(CurrentCCNumber)
                CurrentCCNumber = Combo1.SelectedIndex + 1
                Filllist(CurrentCCNumber)
            End If
        End If
    End Sub

    Private Sub cmdNewSet_Click(sender As Object, e As EventArgs) Handles cmdNewSet.Click
        ' The new set is named from the item count, e.g. three items give "CC4". FillCombo then
        ' reselects index 0, which switches to set 1 after saving the current one unless set 1 is
        ' already shown.
        cProject.AddToSet("CC", "CC" & Combo1.Items.Count + 1)
        FillCombo()
    End Sub

    Private Sub txtStory_TextChanged(sender As Object, e As EventArgs) Handles txtStory.TextChanged
    End Sub

    Private Sub ListView1_DoubleClick(sender As Object, e As EventArgs) Handles ListView1.DoubleClick
        If ListView1.FocusedItem Is Nothing Then Exit Sub
        ' Saves only when the editor was confirmed.
        If EditListItem(ListView1.FocusedItem) = True Then
            Savelist(CurrentCCNumber)
        End If
    End Sub

    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Copies the five columns into the editor and writes them back only on OK, returning True in
    ''' that case; saving is left to the caller.
    ''' </summary>
    Private Function EditListItem(ByRef LI As ListViewItem) As Boolean
        EditListItem = False
        Dim frm As New frmContentLineEdit
        frm.txtIncludeFile.Text = LI.SubItems(0).Text
        frm.txtOuterTemplate.Text = LI.SubItems(1).Text
        frm.txtInnerTemplate.Text = LI.SubItems(2).Text
        frm.txtTags.Text = LI.SubItems(3).Text
        frm.txtCount.Text = LI.SubItems(4).Text
        If frm.ShowDialog() = DialogResult.OK Then
            LI.SubItems(0).Text = frm.txtIncludeFile.Text
            LI.SubItems(1).Text = frm.txtOuterTemplate.Text
            LI.SubItems(2).Text = frm.txtInnerTemplate.Text
            LI.SubItems(3).Text = frm.txtTags.Text
            LI.SubItems(4).Text = frm.txtCount.Text
            EditListItem = True
        End If
        ' A form shown with ShowDialog is not disposed on close, so it is released here.
        frm.Dispose()
    End Function

    Private Sub cmdRemove_Click(sender As Object, e As EventArgs) Handles cmdRemove.Click
        Dim i As Integer
        ' Runs backwards because each removal shrinks SelectedItems.
        For i = ListView1.SelectedItems.Count - 1 To 0 Step -1
            ListView1.SelectedItems(i).Remove()
        Next
        Savelist(CurrentCCNumber)
    End Sub

    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        Dim NewLI As ListViewItem
        ' The blank row gets four empty subitems, so indices 0 to 4 exist for EditListItem.
        NewLI = ListView1.Items.Add("")
        NewLI.SubItems.Add("")
        NewLI.SubItems.Add("")
        NewLI.SubItems.Add("")
        NewLI.SubItems.Add("")
        ' A cancelled edit drops the blank row, so nothing is saved for it.
        If EditListItem(NewLI) = False Then
            ListView1.Items.Remove(NewLI)
        Else
            Savelist(CurrentCCNumber)
        End If
    End Sub
End Class
