Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Builds small projects in temporary folders, reaches the forms' private members, and answers
''' the message boxes a job shows so that no test waits on one.
''' </summary>
Module TestSupport
    Private Initialised As Boolean
    Public Opened As String

    ''' <summary>
    ''' What the desktop opener or the browser was asked to open since the last call.
    ''' </summary>
    Function OpenedFiles() As String
        If Not WaitForFile(Opened) Then Return ""
        Threading.Thread.Sleep(200)
        Dim s As String = File.ReadAllText(Opened)
        File.Delete(Opened)
        Return s
    End Function

    ''' <summary>
    ''' A fresh data folder (yGen.ini, log.txt) for the whole run, and the program's settings file.
    ''' </summary>
    Sub Init()
        If Initialised Then Exit Sub
        Initialised = True
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", NewFolder())
        ' Stand-ins for the desktop's opener and for Internet Explorer record what they are given.
        Dim Bin As String = NewFolder()
        Opened = Path.Combine(Bin, "opened.txt")
        For Each Name As String In {"xdg-open", "Iexplore.exe"}
            WriteScript(Path.Combine(Bin, Name), "echo ""$0 $@"" >> '" & Opened & "'")
        Next
        Environment.SetEnvironmentVariable("PATH", Bin & ":" & Environment.GetEnvironmentVariable("PATH"))
        Datapath = SJVars.clsShared.cSpecialFolders.LocalAppFolderNoVersion()
        SETTINGSFILE = Path.Combine(Datapath, "yGen.ini")
    End Sub

    ''' <summary>
    ''' A shell script that programs started by the program can run.
    ''' </summary>
    Sub WriteScript(ByVal Filename As String, ByVal Body As String)
        File.WriteAllText(Filename, "#!/bin/sh" & vbLf & Body & vbLf)
        Process.Start("chmod", "+x """ & Filename & """").WaitForExit()
    End Sub

    ''' <summary>
    ''' Waits up to five seconds for a file that another process writes.
    ''' </summary>
    Function WaitForFile(ByVal Filename As String) As Boolean
        For i As Integer = 1 To 50
            If File.Exists(Filename) Then Return True
            Threading.Thread.Sleep(100)
        Next
        Return False
    End Function

    Function NewFolder() As String
        Dim d As String = Path.Combine(Path.GetTempPath(), "ygen2test", Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(d)
        Return d
    End Function

    ''' <summary>
    ''' A project file with Templates/ and Includes/ beside it: each pair is a relative path and
    ''' its text. Returns the project file.
    ''' </summary>
    Function NewProject(ByVal Settings As String, ParamArray Files As String()) As String
        Init()
        Dim d As String = NewFolder()
        Directory.CreateDirectory(Path.Combine(d, "Templates"))
        Directory.CreateDirectory(Path.Combine(d, "Includes"))
        For i As Integer = 0 To Files.Length - 1 Step 2
            Dim f As String = Path.Combine(d, Files(i))
            Directory.CreateDirectory(Path.GetDirectoryName(f))
            File.WriteAllText(f, Files(i + 1))
        Next
        Dim p As String = Path.Combine(d, "site.ygen2")
        File.WriteAllText(p, Settings)
        Return p
    End Function

    Function ReadOut(ByVal ProjectFile As String, ByVal Name As String) As String
        Return File.ReadAllText(Path.Combine(Path.GetDirectoryName(ProjectFile), Name))
    End Function

    ''' <summary>
    ''' Opens the main window, loading ProjectFile as frmMain.LoadProject does.
    ''' </summary>
    Function OpenMain(Optional ByVal ProjectFile As String = "") As frmMain
        Init()
        ' Windows left open by an earlier test are closed first.
        For Each Old As Form In Application.OpenForms.Cast(Of Form).ToList
            Old.Dispose()
        Next
        SJVars.clsShared.cSettings.sSet("NoAutoCheck", True)
        SJVars.clsShared.cSettings.SaveSettings(SETTINGSFILE)
        Dim f As New frmMain
        f.Show()
        Application.DoEvents()
        If ProjectFile <> "" Then
            modConst.ProjectFile = ProjectFile
            CallPrivate(f, "LoadProject")
        End If
        Return f
    End Function

    Function CallPrivate(ByVal Target As Object, ByVal Name As String, ParamArray Args As Object()) As Object
        Dim m As MethodInfo = Target.GetType.GetMethod(Name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
        Try
            Return m.Invoke(Target, Args)
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Function

    Function Field(ByVal Target As Object, ByVal Name As String) As Object
        Dim Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
        Dim f As FieldInfo = Target.GetType.GetField(Name, Flags)
        Return If(f Is Nothing, Target.GetType.GetProperty(Name, Flags).GetValue(Target), f.GetValue(Target))
    End Function

    Sub Click(ByVal Target As Object, ByVal Name As String)
        CType(Field(Target, Name), Object).PerformClick()
    End Sub

    Sub SelectItems(ByVal Main As frmMain, ParamArray Names As String())
        For Each item As ListViewItem In Main.ListView1.Items
            item.Selected = Array.IndexOf(Names, item.Name) >= 0
        Next
        If Names.Length > 0 Then Main.ListView1.FocusedItem = Main.ListView1.Items(Names(0))
    End Sub

    ''' <summary>
    ''' Runs Action; each modal dialog it opens is answered in turn from Answers: a button's text is
    ''' clicked, an Action(Of Form) is run on the dialog, and any other text is typed into the
    ''' dialog's first text box before OK, Open or Save is clicked. Unanswered dialogs get OK.
    ''' Returns the text each dialog showed.
    ''' </summary>
    Function Answering(ByVal Action As Action, ParamArray Answers As Object()) As List(Of String)
        Dim Shown As New List(Of String)
        Dim Seen As New Dictionary(Of Form, Date)
        Dim Opened As New Dictionary(Of Form, Date)
        Dim Failure As Exception = Nothing
        Dim Timer As New Timer With {.Interval = 50}
        AddHandler Timer.Tick,
            Sub()
                For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList
                    If Not frm.Modal OrElse Not frm.Visible Then Continue For
                    ' A dialog still open long after it was answered is closed, so a failing test ends.
                    If Seen.ContainsKey(frm) Then
                        If (Now - Seen(frm)).TotalSeconds > 20 Then frm.Close()
                        Continue For
                    End If
                    ' Mono's file dialog makes thumbnails on a thread that a quick answer deadlocks
                    ' with, so a file dialog is answered once it has been open for a second.
                    If AllControls(frm).Any(Function(c) c.GetType.Name = "MWFFileView") Then
                        If Not Opened.ContainsKey(frm) Then Opened.Add(frm, Now)
                        If (Now - Opened(frm)).TotalSeconds < 1 Then Continue For
                    End If
                    Seen.Add(frm, Now)
                    Dim Answer As Object = If(Shown.Count < Answers.Length, Answers(Shown.Count), "OK")
                    Shown.Add(frm.Text & ": " & String.Join(" ", AllControls(frm).Where(Function(c) TypeOf c Is Label).Select(Function(c) c.Text)) & MessageText(frm))
                    If TypeOf Answer Is Action(Of Form) Then
                        Dim Work As Action(Of Form) = Answer
                        frm.BeginInvoke(Sub()
                                            Try
                                                Work(frm)
                                            Catch ex As Exception
                                                If Failure Is Nothing Then Failure = ex
                                                frm.Close()
                                            End Try
                                        End Sub)
                        Continue For
                    End If
                    Reply(frm, CStr(Answer))
                Next
            End Sub
        Timer.Start()
        Try
            Action()
        Finally
            Timer.Stop()
        End Try
        If Failure IsNot Nothing Then Throw New Exception("In a dialog: " & Failure.Message & " after " & String.Join(" | ", Shown), Failure)
        Return Shown
    End Function

    ''' <summary>
    ''' Clicks the dialog's button with this text; failing that, types the text into its first text
    ''' box and clicks OK, Open or Save.
    ''' </summary>
    Sub Reply(ByVal frm As Form, ByVal Text As String)
        Dim Buttons = AllControls(frm).OfType(Of Button).ToList
        Dim b As Button = Buttons.FirstOrDefault(Function(x) x.Text.Replace("&", "") = Text)
        If b Is Nothing Then
            Dim Box As Control = AllControls(frm).FirstOrDefault(Function(c) TypeOf c Is TextBox OrElse (TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown))
            If Box IsNot Nothing Then Box.Text = Text
            b = Buttons.FirstOrDefault(Function(x) {"OK", "Open", "Save"}.Contains(x.Text.Replace("&", "")))
        End If
        If b IsNot Nothing Then b.PerformClick() Else frm.Close()
    End Sub

    ''' <summary>
    ''' Whether a user's click reaches the window: Mono disables a modal dialog's owners apart
    ''' from their Enabled property.
    ''' </summary>
    Function Usable(ByVal frm As Form) As Boolean
        Dim XplatUI As Type = GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUI")
        Return XplatUI.GetMethod("IsEnabled", BindingFlags.Static Or BindingFlags.NonPublic).Invoke(Nothing, {frm.Handle})
    End Function

    Private Function MessageText(ByVal frm As Form) As String
        Dim f As FieldInfo = frm.GetType.GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
        Return If(f Is Nothing, "", CStr(f.GetValue(frm)))
    End Function

    Function AllControls(ByVal Parent As Control) As IEnumerable(Of Control)
        Return Parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function
End Module
