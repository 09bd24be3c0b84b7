' Uploads a collection of local files to the project's FTP server and keeps the main form's status
' bar, progress bar and log in step with each file. DoUpload reads the FTP settings, carrying a
' stored password forward from older setting names. It then opens one connection, changes to the
' target folder and uploads the files one by one. Failures come back through the shared
' UploadError flag, and the user can retry the current file or stop everything. The shared
' StopUploading flag lets the user end the run between files. The remaining handlers open the
' update check, the log file, the quickstart page and the global-variables form.
Option Strict Off
Option Explicit On

Imports SJVars.clsShared
Imports Lorbeto
Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub DoUpload(ByVal colFiles As Collection, ByVal DestFolder As String, ByVal AsciiMode As Boolean)

        If colFiles.Count = 0 Then Return

        ' Exceptions from UploadFile are discarded below, so this flag is the only per-file
        ' failure signal; it must start cleared so an earlier run's error does not stop the first
        ' file.
        UploadError = False

        Dim sFTPLogin, sFTPPassword, sFTPPath, sFTPPort, sBaseURL As String

        sFTPLogin = cProject.sGet("FTPLoginName", "")
        sFTPPort = cProject.sGet("FTPPort", "21")
        ' Password lookup falls back through older setting names. If FTPPassword3 decrypts to
        ' empty, FTPPassword2 is read, re-saved as FTPPassword3 and deleted. If that is also
        ' empty, the plain FTPPassword setting is read and moved to FTPPassword2. In that case the
        ' value reaches FTPPassword3 only on a later call.
        sFTPPassword = cDecrypt.DecryptWithUnwrapW(cProject.sGet("FTPPassword3", ""))
        If sFTPPassword = "" Then
            sFTPPassword = cDecrypt.DecryptWithUnwrap(cProject.sGet("FTPPassword2", ""))
            cProject.sSet("FTPPassword3", cEncrypt.EncryptThenWrapW(sFTPPassword))
            cProject.DeleteSettingByName("FTPPassword2")
        End If

        If sFTPPassword = "" Then
            sFTPPassword = cDecrypt.DecryptVB6(cProject.sGet("FTPPassword", ""))
            cProject.sSet("FTPPassword2", cEncrypt.EncryptThenWrap(sFTPPassword))
            cProject.DeleteSettingByName("FTPPassword")
        End If

        sFTPPath = cProject.sGet("FTPPath", "")
        ' No separator is inserted, so FTPPath "/www/" plus DestFolder "blog" gives "/www/blog".
        ' Because DestFolder is appended first, the empty-path check below only fails when both
        ' are empty.
        sFTPPath += DestFolder
        sBaseURL = cProject.sGet("BaseURL", "")

        If sFTPLogin = "" Or sFTPPassword = "" Or sFTPPath = "" Or sBaseURL = "" Then
            MsgBox("Please specify your FTP configuration on the settings form")
            Return
        End If


        DisableControls()
        ' The stop button is enabled after everything else is disabled; the StopUploading flag it
        ' controls is checked once per file in the loop.
        cmdStopUpload.Enabled = True


        cSubs.BusyBGmouse()

        Dim Counter As Short
        Dim NumFiles As Short

        NumFiles = colFiles.Count

        If NumFiles = 0 Then
            tsbStatus.Text = "No files to upload!"
            FinishedTask()
            Return
        End If

        ' The progress bar counts files. It is set to the number completed before each upload and
        ' to NumFiles only on full success: for 3 files it shows 0, 1, 2, then 3.
        tspProgress.Maximum = NumFiles
        tspProgress.Value = 0


        Dim FTPobj As New clsFTP(cLog)
        Dim f As String
        AddFTPHandlers(FTPobj)
        Try
            cLog.AddAction("Connecting")
            tsbStatus.Text = "Connecting to server"
            Application.DoEvents()

            ' A connection failure only updates the status text. No message box appears, and the
            ' connection is not closed because it was never opened.
            If Not FTPobj.OpenConnection(sBaseURL, sFTPPort, sFTPLogin, sFTPPassword, UseProxy) Then
                cLog.AddAction("Unable to connect")
                tsbStatus.Text = "Could not connect to " & sBaseURL
                Application.DoEvents()

            Else
                tsbStatus.Text = "Connected to server"
                Application.DoEvents()

                If Not FTPobj.SetFTPDirectory(sFTPPath) Then
                    cLog.AddAction("Unable to set remote path")
                    tsbStatus.Text = "Could not set path to " & sFTPPath
                    Application.DoEvents()

                Else
                    tsbStatus.Text = "Starting file upload"
                    Application.DoEvents()

                    If AsciiMode Then
                        FTPobj.SetTransferASCII()
                    Else
                        FTPobj.SetTransferBinary()
                    End If

                    ' Every file in the collection goes through the one open connection with the
                    ' transfer mode chosen above.
                    For Each f In colFiles
TRYAGAIN:
                        cLog.AddAction("Uploading " & cFile.FileOnly(f))
                        tsbStatus.Text = "Uploading file " & Counter + 1 & " of " & NumFiles & " (" & cFile.FileOnly(f) & ")"
                        tspProgress.Value = Counter
                        Application.DoEvents()

                        Try
                            FTPobj.UploadFile(f)
                            ' Counter advances only when UploadFile returns normally, so a retried
                            ' file keeps its number in the status text.
                            Counter = Counter + 1
                        Catch ex As Exception
                        End Try

                        cDelay.RegularDoEvents()

                        ' On Yes the flag is cleared and the same file is uploaded again through
                        ' the label. On No the loop ends with UploadError still set, which
                        ' suppresses the completion message.
                        If UploadError Then
                            tsbStatus.Text = tsbStatus.Text & " uploading " & cFile.FileOnly(f)
                            Application.DoEvents()

                            If MsgBox(tsbStatus.Text & " uploading " & cFile.FileOnly(f) & vbCrLf & _
                                                            "Do you want to retry? (No cancels everything)", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                UploadError = False
                                cLog.AddAction("Retrying " & cFile.FileOnly(f))
                                GoTo TRYAGAIN
                            Else
                                Exit For
                            End If
                        End If

                        ' Cancellation is only noticed after the current file has finished or
                        ' failed, never in the middle of a transfer.
                        If StopUploading Then
                            cLog.AddAction("Upload cancelled")
                            Application.DoEvents()
                            Exit For
                        End If

                        tsbStatus.Text = "Uploaded " & cFile.FileOnly(f)
                    Next f

                    If Not UploadError And Not StopUploading Then
                        cLog.AddAction("All uploads complete")
                        tsbStatus.Text = "All Uploads Complete"
                        tspProgress.Value = NumFiles
                        Application.DoEvents()
                    End If
                End If


                cLog.AddAction("Closing FTP connection")
                ' Runs whenever the connection opened, including when the remote folder could not
                ' be set.
                FTPobj.CloseConnection()

                ' After a cancel, the mouse pointer and the reminder are left to FinishedTask.
                If Not StopUploading Then
                    cSubs.NormalMouse()

                    If AsciiMode Then
                        tsbStatus.Text = "Remember to upload your images, css files, etc."
                    End If
                    Application.DoEvents()
                End If
            End If

        Catch exC As Exception
            cLog.AddAction("Unable to connect")
            tsbStatus.Text = "Could not connect to " & sBaseURL
            Application.DoEvents()
            cSubs.NormalMouse()

            ' Exceptions not caught inside the loop, such as those from connecting, land here and
            ' show the FTP object's own message text.
            MsgBox("Error!" & vbCrLf & FTPobj.MessageString)
        End Try

        ' Runs after both success and a caught exception, so the handlers attached before the Try
        ' are always detached.
        RemoveFTPHandlers(FTPobj)
        FinishedTask()

    End Sub



    Private Sub SplitContainer1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles SplitContainer1.Paint

    End Sub

    Private Sub CheckForUpdateToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckForUpdateToolStripMenuItem1.Click
        ' This menu item and the beta item call CheckForUpdate with the same first argument and
        ' differ only in the second.
        CheckForUpdate(False, False)
    End Sub

    Private Sub ViewLogFileToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ViewLogFileToolStripMenuItem.Click
        ' Pending actions are written out before the current log file is opened with RunFile.
        cLog.WriteActionsToLog()
        cFile.RunFile(cLog.CurrentLogFilename())
    End Sub

    Private Sub CheckForBetaVersionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckForBetaVersionToolStripMenuItem.Click
        CheckForUpdate(False, True)
    End Sub

    Private Sub QuickstartGuideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuickstartGuideToolStripMenuItem.Click
        cWWW.WebSiteVisit("http://www.software-site.example/yGen2_Quickstart.html")
    End Sub


    Private Sub EditGlobalVariablesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditGlobalVariablesToolStripMenuItem.Click
        ' A new modeless instance is created on each click, so several can be open at once.
        Dim f As New frmGlobalVar
        f.Show()
    End Sub


End Class
