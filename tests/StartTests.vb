''' <summary>
''' Starts the program in two ways and checks the result. One way runs it inside the test through
''' OpenMain and checks that the main window shows the project. The other runs it as a separate mono
''' process and checks that quitting saves the project file, and that the /AUTO command line
''' generates pages and then exits. RunProgram gives each child process its own data folder. It
''' reads standard error alongside the run and can drive a visible window with xdotool. It then
''' requires a clean exit.
''' </summary>
Public Class StartTests
    <Fact>
    Sub MainWindowOpensWithMenusAndListsTheProjectTemplates()
        Dim p As String = NewProject("ProjectTitle=My site" & vbLf, "Templates/index.template", "[Tags=home]" & vbLf & "Hi", "Templates/blog/post.template", "Post")
        Dim f As frmMain = OpenMain(p)
        Assert.True(f.Visible)
        Assert.True(f.mnuTools.Enabled)
        Assert.Equal("My site", f.txtProjTitle.Text)
        ' Templates are listed by their path under Templates, without the extension. The list is
        ' sorted here because only its contents are checked, not its order.
        Assert.Equal({"blog/post", "index"}, f.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).OrderBy(Function(s) s).ToArray)
        f.Dispose()
    End Sub

    ''' <summary>
    ''' Runs the program, and xdotool's search of its visible windows with XdoArgs while it runs;
    ''' the program must end by itself with exit code 0 and no exception.
    ''' </summary>
    Private Shared Sub RunProgram(ByVal DataFolder As String, ByVal Args As String, Optional ByVal XdoArgs As String = "")
        Dim psi As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "yGen2.exe") & """ " & Args)
        psi.UseShellExecute = False
        psi.RedirectStandardError = True
        ' XDG_DATA_HOME sends the child's settings file into DataFolder, apart from the folder
        ' that Init set for in-process tests.
        psi.EnvironmentVariables("XDG_DATA_HOME") = DataFolder
        Using proc As Process = Process.Start(psi)
            ' Standard error is read asynchronously before the wait, so a child that writes a lot
            ' to it cannot stall on a full pipe. err.Result is only read after the process has
            ' ended.
            Dim err = proc.StandardError.ReadToEndAsync
            If XdoArgs <> "" Then
                ' With --sync, xdotool waits for a visible window of this process that matches
                ' XdoArgs, then runs any chained commands. It is killed after 30 seconds.
                Using xdo As Process = Process.Start("xdotool", "search --sync --onlyvisible --pid " & proc.Id & " " & XdoArgs)
                    If Not xdo.WaitForExit(30000) Then xdo.Kill()
                End Using
            End If
            Dim Ended As Boolean = proc.WaitForExit(60000)
            ' A hung program is killed before the assertion fails, so it does not outlive the
            ' test.
            If Not Ended Then proc.Kill()
            Assert.True(Ended)
            Assert.DoesNotContain("Exception", err.Result)
            Assert.Equal(0, proc.ExitCode)
        End Using
    End Sub

    <Fact>
    Sub ExitSavesTheProjectAndEndsCleanly()
        Dim p As String = NewProject("", "Templates/index.template", "I")
        Dim Data As String = NewFolder()
        Directory.CreateDirectory(Path.Combine(Data, "Tallbridge Works", "yGen2"))
        ' Writing NoAutoCheck=True before start matches the setting that OpenMain saves for tests
        ' run inside the test process.
        File.WriteAllText(Path.Combine(Data, "Tallbridge Works", "yGen2", "yGen.ini"), "NoAutoCheck=True" & vbLf)
        ' Without the windows released first, about every other quit ended in an exception.
        For i As Integer = 1 To 3
            ' The project file is emptied each round, so any ProjectTitle= found afterwards can
            ' only come from the save on exit.
            File.WriteAllText(p, "")
            ' xdotool waits for the window titled exactly Exit, pauses one second, moves into it
            ' and clicks.
            RunProgram(Data, """" & p & """", "--name ^Exit$ sleep 1 mousemove --window %1 5 5 click 1")
            Assert.Contains("ProjectTitle=", File.ReadAllText(p))
        Next
    End Sub

    <Fact>
    Sub AutoRunGeneratesEveryPageOrTheNamedOnesAndExits()
        ' The template uses an include, plus a variable that is defined after its use. The
        ' expected output is "<title>T</title><p>1</p>".
        Dim p As String = NewProject("ProjectTitle=Site" & vbLf, "Templates/index.template", "[include=head.inc]<p>{x}</p>[var x=1]", "Includes/head.inc", "<title>T</title>", "Templates/other.template", "O")
        Dim Data As String = NewFolder()
        ' /GEN names one template, so only other.html may be written.
        RunProgram(Data, "/AUTO """ & p & """ /GEN other.template")
        Assert.Equal("O", ReadOut(p, "other.html"))
        Assert.False(File.Exists(Path.Combine(Path.GetDirectoryName(p), "index.html")))
        RunProgram(Data, "/AUTO """ & p & """")
        Assert.Equal("<title>T</title><p>1</p>", ReadOut(p, "index.html"))
        ' After an /AUTO run, the settings file records the project last loaded and the window
        ' size, and the project keeps its title.
        Dim Ini As String = File.ReadAllText(Path.Combine(Data, "Tallbridge Works", "yGen2", "yGen.ini"))
        Assert.Contains("LastLoaded=" & p, Ini)
        Assert.Contains("MainWidth=", Ini)
        Assert.Contains("ProjectTitle=Site", File.ReadAllText(p))
    End Sub
End Class
