#Region "Description and options"

' frmSettings.frm
' GENERIC
' Displays the project settings

#End Region
#Region "Imports statements"

Imports SJVars

#End Region
Friend Class frmSettings
	Inherits System.Windows.Forms.Form

#Region "Constants and Global Variables"

    Public Event CheckForUpdate()
	''' <summary>
	''' Cancel and a user close set this to True, while OK and the update check set it to False.
	''' Callers read it after the form hides. Each button sets DialogResult after hiding, which ends
	''' the dialog and enables its owner again under Mono; set while visible, it would raise a user
	''' close and count as a cancel.
	''' </summary>
	Public Cancelled As Boolean
#End Region

#Region "Event Subs"

    ''' <summary>
    ''' The settings are saved and the form hidden before the event is raised, so handlers see the
    ''' saved values.
    ''' </summary>
    Private Sub cmdCheckUpdate_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdCheckUpdate.Click
        Cancelled = False
        FormToProject()
        Me.Hide()
        Me.DialogResult = DialogResult.OK
        Application.DoEvents()
        RaiseEvent CheckForUpdate()
    End Sub

    Private Sub cmdExit_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdExit.Click
		Cancelled = True
		Me.Hide()
		Me.DialogResult = DialogResult.Cancel
		System.Windows.Forms.Application.DoEvents()
	End Sub

	Private Sub cmdOK_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdOK.Click
		Cancelled = False
        FormToProject()
        Me.Hide()
        Me.DialogResult = DialogResult.OK
		System.Windows.Forms.Application.DoEvents()
    End Sub

    Private Sub cmdProxy_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdProxy.Click
        Dim frmProxy = New Spacejock.frmProxy(clsShared.cSettings, clsShared.cLog)
        clsShared.cLang.TranslateForm(frmProxy)
        frmProxy.ShowDialog()
        frmProxy.Dispose()
    End Sub

    Private Sub cmdSetupVersions_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdSetupVersions.Click
		Dim f As New frmExternalIncludes
		f.ShowDialog()
		f.Dispose()
	End Sub

    Private Sub frmSettings_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.yGen_16

		ProjectToForm()
	End Sub

	Private Sub frmSettings_FormClosing(ByVal eventSender As Object, ByVal eventArgs As FormClosingEventArgs) Handles MyBase.FormClosing
		' Under Mono, hiding the dialog after OK also arrives here as a user close; only a close of
		' the visible window counts as a cancel.
		If eventArgs.CloseReason = System.Windows.Forms.CloseReason.UserClosing And Me.Visible Then
			Cancelled = True
			Me.Hide()
			System.Windows.Forms.Application.DoEvents()
		End If
	End Sub

#End Region

#Region "Private subs and functions"

	Private Sub FormToProject()

        cProject.sSet("DoVersionsFirst", chkDoVersionFiles.CheckState)

        If optHTM.Checked = True Then
            cProject.sSet("Extension", ".htm")
        ElseIf optHTML.Checked = True Then
            cProject.sSet("Extension", ".html")
        Else
            ' Only the Other extension is trimmed and lowercased.
            cProject.sSet("Extension", Trim(LCase(txtOtherExt.Text)))
        End If

        cProject.sSet("FTPLoginName", txtFTPLoginName.Text)
        cProject.sSet("FTPPort", txtFTPPort.Text)
        cProject.sSet("FTPPassword3", clsShared.cEncrypt.EncryptThenWrapW(txtFTPPassword.Text))

        cProject.sSet("FTPPath", txtRemoteFolder.Text)
        ' A trailing slash is added when the URL lacks one.
        cProject.sSet("WEBSITEURL", clsShared.cFile.AddForwardSlashIfMissing(txtWebUrl.Text))
        cProject.sSet("BaseURL", txtURL.Text)
		cProject.sSet("WebImagesFolder", txtImagesFolder.Text)
        cProject.sSet("RunAfterCompile", txtRunAfterCompile.Text)
        clsShared.cSettings.SaveSettings(SETTINGSFILE)

    End Sub

	Private Sub Label5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Label5.Click, Label10.Click

	End Sub

    Public Sub ProjectToForm()

        ' The value is stored as a CheckState integer, so 0 is unchecked, 1 is checked and 2 is
        ' indeterminate. A missing key gives 0.
        chkDoVersionFiles.CheckState = CType(CInt(cProject.sGet("DoVersionsFirst", 0)), CheckState)

        ' Any stored extension other than ".htm" or ".html" selects Other and shows the stored
        ' text. A missing key defaults to ".html".
        If cProject.sGet("Extension", ".html") = ".htm" Then
            optHTM.Checked = True
        ElseIf cProject.sGet("Extension", ".html") = ".html" Then
            optHTML.Checked = True
        Else
            optOther.Checked = True
            txtOtherExt.Text = cProject.sGet("Extension", "")
        End If

        txtFTPLoginName.Text = cProject.sGet("FTPLoginName", "")
        txtFTPPort.Text = cProject.sGet("FTPPort", "21")

        ' The password is read from FTPPassword3 first. If that gives an empty string,
        ' FTPPassword2 and then FTPPassword are tried in turn. Each older key is deleted once it
        ' has been read, even when it decrypts to nothing. FormToProject then writes the password
        ' back only under FTPPassword3.
        txtFTPPassword.Text = clsShared.cDecrypt.DecryptWithUnwrapW(cProject.sGet("FTPPassword3", ""))
        If txtFTPPassword.Text = "" Then
            ' Try version 2 decryption
            txtFTPPassword.Text = clsShared.cDecrypt.DecryptWithUnwrap(cProject.sGet("FTPPassword2", ""))
            cProject.DeleteSettingByName("FTPPassword2")
        End If

        If txtFTPPassword.Text = "" Then
            ' Try VB6 decryption
            txtFTPPassword.Text = clsShared.cDecrypt.DecryptVB6(cProject.sGet("FTPPassword", "")) ' no wrap
            cProject.DeleteSettingByName("FTPPassword")
        End If

        txtRemoteFolder.Text = cProject.sGet("FTPPath", "")
		txtRunAfterCompile.Text = cProject.sGet("RunAfterCompile", "")

		txtWebUrl.Text = cProject.sGet("WEBSITEURL", "")
		txtURL.Text = cProject.sGet("BaseURL", "")
		txtImagesFolder.Text = cProject.sGet("WebImagesFolder", "images/")
	End Sub

#End Region
End Class
