Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()

		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.chkRename = New System.Windows.Forms.CheckBox()
		Me.cmdSetKwd = New System.Windows.Forms.Button()
		Me.cmdClearExt = New System.Windows.Forms.Button()
		Me.cmdSetExt = New System.Windows.Forms.Button()
		Me.cmdSuggest = New System.Windows.Forms.Button()
		Me.cmdPreview = New System.Windows.Forms.Button()
		Me.cmdUploadAll = New System.Windows.Forms.Button()
		Me.cmdUploadSel = New System.Windows.Forms.Button()
		Me.cmdCopyRenum = New System.Windows.Forms.Button()
		Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
		Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuNewProject = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuOpenProject = New System.Windows.Forms.ToolStripMenuItem()
		Me.pbarproj = New System.Windows.Forms.ToolStripSeparator()
		Me.mnuSaveProject = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuSaveProjectAs = New System.Windows.Forms.ToolStripMenuItem()
		Me.pbarfile = New System.Windows.Forms.ToolStripSeparator()
		Me.mnuQuit = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuTemplateMain = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuRescan = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuNewTemplate = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuCopyTemplate = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
		Me.AddTextToSelectedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.AddTagsToSelectedTemplatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuTools = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuAddTitlesToLinks = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuAddAltToImages = New System.Windows.Forms.ToolStripMenuItem()
		Me.tbar = New System.Windows.Forms.ToolStripSeparator()
		Me.mnuReplace = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuTidyMeta = New System.Windows.Forms.ToolStripMenuItem()
		Me.EditGlobalVariablesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuCSSFiles = New System.Windows.Forms.ToolStripMenuItem()
		Me.pbarset = New System.Windows.Forms.ToolStripSeparator()
		Me.mnuContentCreator = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuSettings = New System.Windows.Forms.ToolStripMenuItem()
		Me.ArchiveUnusedIncludeFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
		Me.CheckForUpdateToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
		Me.DebugToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ViewLogFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.CheckForBetaVersionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.UploadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.UploadAsciiFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.UploadBinaryFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.UploadImageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuHelpFile = New System.Windows.Forms.ToolStripMenuItem()
		Me.QuickstartGuideToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.pbarHelp = New System.Windows.Forms.ToolStripSeparator()
		Me.mnuYgenSite = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuLorbetoSite = New System.Windows.Forms.ToolStripMenuItem()
		Me.WhyFreeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.txtPageTitle = New System.Windows.Forms.TextBox()
		Me.txtExt = New System.Windows.Forms.TextBox()
		Me.txtSuggested = New System.Windows.Forms.TextBox()
		Me.txtKeywords = New System.Windows.Forms.TextBox()
		Me.txtDesc = New System.Windows.Forms.TextBox()
		Me.TimerUpdate = New System.Windows.Forms.Timer(Me.components)
		Me.txtProjTitle = New System.Windows.Forms.TextBox()
		Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
		Me.cmdGenAll = New System.Windows.Forms.Button()
		Me.cmdExit = New System.Windows.Forms.Button()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.Label8 = New System.Windows.Forms.Label()
		Me.Label7 = New System.Windows.Forms.Label()
		Me._Label3_1 = New System.Windows.Forms.Label()
		Me._Label3_0 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.ListView1 = New System.Windows.Forms.ListView()
		Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
		Me.cmdGenSelected = New System.Windows.Forms.Button()
		Me.Panel2 = New System.Windows.Forms.Panel()
		Me.Panel3 = New System.Windows.Forms.Panel()
		Me.Panel4 = New System.Windows.Forms.Panel()
		Me.Panel5 = New System.Windows.Forms.Panel()
		Me.Panel6 = New System.Windows.Forms.Panel()
		Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
		Me.tsbStatus = New System.Windows.Forms.ToolStripStatusLabel()
		Me.tspProgress = New System.Windows.Forms.ToolStripProgressBar()
		Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
		Me.cmdStopUpload = New System.Windows.Forms.Button()
		Me.Panel1 = New System.Windows.Forms.Panel()
		Me.Panel7 = New System.Windows.Forms.Panel()
		Me.cmdStopCompile = New System.Windows.Forms.Button()
		Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
		Me.cmbFilter = New System.Windows.Forms.ComboBox()
		Me.cmdApplyFilters = New System.Windows.Forms.Button()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.Panel8 = New System.Windows.Forms.Panel()
		Me.cmdPreviewInIE = New System.Windows.Forms.Button()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.txtTags = New System.Windows.Forms.TextBox()
		Me.Button3 = New System.Windows.Forms.Button()
		Me.TextBox1 = New System.Windows.Forms.TextBox()
		Me.ListView2 = New System.Windows.Forms.ListView()
		Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
		Me.Button1 = New System.Windows.Forms.Button()
		Me.Button2 = New System.Windows.Forms.Button()
		Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
		Me.PictureBox3 = New System.Windows.Forms.PictureBox()
		Me.PictureBox4 = New System.Windows.Forms.PictureBox()
		Me.MainMenu1.SuspendLayout()
		Me.Panel2.SuspendLayout()
		Me.Panel3.SuspendLayout()
		Me.Panel4.SuspendLayout()
		Me.Panel5.SuspendLayout()
		Me.Panel6.SuspendLayout()
		Me.StatusStrip1.SuspendLayout()
		Me.Panel1.SuspendLayout()
		Me.Panel7.SuspendLayout()
		CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SplitContainer1.Panel1.SuspendLayout()
		Me.SplitContainer1.Panel2.SuspendLayout()
		Me.SplitContainer1.SuspendLayout()
		Me.Panel8.SuspendLayout()
		Me.TableLayoutPanel2.SuspendLayout()
		CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'chkRename
		'
		Me.chkRename.BackColor = System.Drawing.SystemColors.Control
		Me.chkRename.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkRename.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkRename.Location = New System.Drawing.Point(19, 295)
		Me.chkRename.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.chkRename.Name = "chkRename"
		Me.chkRename.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkRename.Size = New System.Drawing.Size(84, 28)
		Me.chkRename.TabIndex = 26
		Me.chkRename.Text = "Ren"
		Me.chkRename.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.ToolTip1.SetToolTip(Me.chkRename, "When ticked, renames the header_ include to match the template, copying the cont" & _
        "ents.")
		Me.chkRename.UseVisualStyleBackColor = True
		'
		'cmdSetKwd
		'
		Me.cmdSetKwd.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSetKwd.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSetKwd.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.cmdSetKwd.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSetKwd.Location = New System.Drawing.Point(21, 340)
		Me.cmdSetKwd.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.cmdSetKwd.Name = "cmdSetKwd"
		Me.cmdSetKwd.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSetKwd.Size = New System.Drawing.Size(84, 38)
		Me.cmdSetKwd.TabIndex = 25
		Me.cmdSetKwd.Text = "Set"
		Me.ToolTip1.SetToolTip(Me.cmdSetKwd, "Copies the suggested keywords to the META tag.")
		Me.cmdSetKwd.UseVisualStyleBackColor = True
		'
		'cmdClearExt
		'
		Me.cmdClearExt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdClearExt.BackColor = System.Drawing.SystemColors.Control
		Me.cmdClearExt.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdClearExt.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.cmdClearExt.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdClearExt.Location = New System.Drawing.Point(476, 8)
		Me.cmdClearExt.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.cmdClearExt.Name = "cmdClearExt"
		Me.cmdClearExt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdClearExt.Size = New System.Drawing.Size(96, 35)
		Me.cmdClearExt.TabIndex = 24
		Me.cmdClearExt.Text = "Clear"
		Me.ToolTip1.SetToolTip(Me.cmdClearExt, "Reset selected templates to default file extension")
		Me.cmdClearExt.UseVisualStyleBackColor = True
		'
		'cmdSetExt
		'
		Me.cmdSetExt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdSetExt.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSetExt.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSetExt.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.cmdSetExt.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSetExt.Location = New System.Drawing.Point(372, 8)
		Me.cmdSetExt.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.cmdSetExt.Name = "cmdSetExt"
		Me.cmdSetExt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSetExt.Size = New System.Drawing.Size(96, 35)
		Me.cmdSetExt.TabIndex = 23
		Me.cmdSetExt.Text = "Set"
		Me.ToolTip1.SetToolTip(Me.cmdSetExt, "Set the compiled file extension for all selected templates")
		Me.cmdSetExt.UseVisualStyleBackColor = True
		'
		'cmdSuggest
		'
		Me.cmdSuggest.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSuggest.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSuggest.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.cmdSuggest.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSuggest.Location = New System.Drawing.Point(21, 403)
		Me.cmdSuggest.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.cmdSuggest.Name = "cmdSuggest"
		Me.cmdSuggest.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSuggest.Size = New System.Drawing.Size(84, 36)
		Me.cmdSuggest.TabIndex = 20
		Me.cmdSuggest.Text = "Sgst"
		Me.ToolTip1.SetToolTip(Me.cmdSuggest, "Generate a suggested list of keywords for the selected html file")
		Me.cmdSuggest.UseVisualStyleBackColor = True
		'
		'cmdPreview
		'
		Me.cmdPreview.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPreview.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdPreview.Dock = System.Windows.Forms.DockStyle.Fill
		Me.cmdPreview.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPreview.Location = New System.Drawing.Point(5, 6)
		Me.cmdPreview.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.cmdPreview.Name = "cmdPreview"
		Me.cmdPreview.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdPreview.Size = New System.Drawing.Size(116, 44)
		Me.cmdPreview.TabIndex = 7
		Me.cmdPreview.Text = "Selected"
		Me.ToolTip1.SetToolTip(Me.cmdPreview, "Note - use Generate first to show the most recent version")
		Me.cmdPreview.UseVisualStyleBackColor = True
		'
		'cmdUploadAll
		'
		Me.cmdUploadAll.BackColor = System.Drawing.SystemColors.Control
		Me.cmdUploadAll.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdUploadAll.Dock = System.Windows.Forms.DockStyle.Fill
		Me.cmdUploadAll.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdUploadAll.Location = New System.Drawing.Point(5, 6)
		Me.cmdUploadAll.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.cmdUploadAll.Name = "cmdUploadAll"
		Me.cmdUploadAll.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdUploadAll.Size = New System.Drawing.Size(98, 44)
		Me.cmdUploadAll.TabIndex = 6
		Me.cmdUploadAll.Text = "All"
		Me.ToolTip1.SetToolTip(Me.cmdUploadAll, "Disable 'Passive FTP' in your Internet Explorer settings first.")
		Me.cmdUploadAll.UseVisualStyleBackColor = True
		'
		'cmdUploadSel
		'
		Me.cmdUploadSel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdUploadSel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdUploadSel.Dock = System.Windows.Forms.DockStyle.Fill
		Me.cmdUploadSel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdUploadSel.Location = New System.Drawing.Point(5, 6)
		Me.cmdUploadSel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.cmdUploadSel.Name = "cmdUploadSel"
		Me.cmdUploadSel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdUploadSel.Size = New System.Drawing.Size(116, 44)
		Me.cmdUploadSel.TabIndex = 5
		Me.cmdUploadSel.Text = "Selected"
		Me.ToolTip1.SetToolTip(Me.cmdUploadSel, "Disable 'Passive FTP' in your Internet Explorer settings first.")
		Me.cmdUploadSel.UseVisualStyleBackColor = True
		'
		'cmdCopyRenum
		'
		Me.cmdCopyRenum.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdCopyRenum.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCopyRenum.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCopyRenum.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCopyRenum.Location = New System.Drawing.Point(167, 595)
		Me.cmdCopyRenum.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.cmdCopyRenum.Name = "cmdCopyRenum"
		Me.cmdCopyRenum.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCopyRenum.Size = New System.Drawing.Size(204, 50)
		Me.cmdCopyRenum.TabIndex = 4
		Me.cmdCopyRenum.Text = "Copy and Renumber"
		Me.ToolTip1.SetToolTip(Me.cmdCopyRenum, "Copies the file @@@.template 'n' times, generating 1.template to n.template. Als" & _
        "o swaps the characters '@@@' in each file for 'n'.")
		Me.cmdCopyRenum.UseVisualStyleBackColor = True
		'
		'MainMenu1
		'
		Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuTemplateMain, Me.mnuTools, Me.UploadToolStripMenuItem, Me.mnuHelp})
		Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
		Me.MainMenu1.Name = "MainMenu1"
		Me.MainMenu1.Padding = New System.Windows.Forms.Padding(9, 3, 0, 3)
		Me.MainMenu1.Size = New System.Drawing.Size(972, 31)
		Me.MainMenu1.TabIndex = 31
		'
		'mnuFile
		'
		Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNewProject, Me.mnuOpenProject, Me.pbarproj, Me.mnuSaveProject, Me.mnuSaveProjectAs, Me.pbarfile, Me.mnuQuit})
		Me.mnuFile.Name = "mnuFile"
		Me.mnuFile.Size = New System.Drawing.Size(46, 25)
		Me.mnuFile.Text = "File"
		'
		'mnuNewProject
		'
		Me.mnuNewProject.Name = "mnuNewProject"
		Me.mnuNewProject.Size = New System.Drawing.Size(199, 26)
		Me.mnuNewProject.Text = "New Project"
		'
		'mnuOpenProject
		'
		Me.mnuOpenProject.Name = "mnuOpenProject"
		Me.mnuOpenProject.Size = New System.Drawing.Size(199, 26)
		Me.mnuOpenProject.Text = "Open Project"
		'
		'pbarproj
		'
		Me.pbarproj.Name = "pbarproj"
		Me.pbarproj.Size = New System.Drawing.Size(196, 6)
		'
		'mnuSaveProject
		'
		Me.mnuSaveProject.Name = "mnuSaveProject"
		Me.mnuSaveProject.Size = New System.Drawing.Size(199, 26)
		Me.mnuSaveProject.Text = "Save Project"
		'
		'mnuSaveProjectAs
		'
		Me.mnuSaveProjectAs.Name = "mnuSaveProjectAs"
		Me.mnuSaveProjectAs.Size = New System.Drawing.Size(199, 26)
		Me.mnuSaveProjectAs.Text = "Save Project As ..."
		'
		'pbarfile
		'
		Me.pbarfile.Name = "pbarfile"
		Me.pbarfile.Size = New System.Drawing.Size(196, 6)
		'
		'mnuQuit
		'
		Me.mnuQuit.Name = "mnuQuit"
		Me.mnuQuit.Size = New System.Drawing.Size(199, 26)
		Me.mnuQuit.Text = "Quit"
		'
		'mnuTemplateMain
		'
		Me.mnuTemplateMain.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRescan, Me.mnuNewTemplate, Me.mnuCopyTemplate, Me.ToolStripSeparator1, Me.AddTextToSelectedToolStripMenuItem, Me.AddTagsToSelectedTemplatesToolStripMenuItem})
		Me.mnuTemplateMain.Name = "mnuTemplateMain"
		Me.mnuTemplateMain.Size = New System.Drawing.Size(84, 25)
		Me.mnuTemplateMain.Text = "Template"
		'
		'mnuRescan
		'
		Me.mnuRescan.Name = "mnuRescan"
		Me.mnuRescan.Size = New System.Drawing.Size(291, 26)
		Me.mnuRescan.Text = "Rescan"
		'
		'mnuNewTemplate
		'
		Me.mnuNewTemplate.Name = "mnuNewTemplate"
		Me.mnuNewTemplate.Size = New System.Drawing.Size(291, 26)
		Me.mnuNewTemplate.Text = "Add New"
		'
		'mnuCopyTemplate
		'
		Me.mnuCopyTemplate.Name = "mnuCopyTemplate"
		Me.mnuCopyTemplate.Size = New System.Drawing.Size(291, 26)
		Me.mnuCopyTemplate.Text = "Copy Selected"
		'
		'ToolStripSeparator1
		'
		Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
		Me.ToolStripSeparator1.Size = New System.Drawing.Size(288, 6)
		'
		'AddTextToSelectedToolStripMenuItem
		'
		Me.AddTextToSelectedToolStripMenuItem.Name = "AddTextToSelectedToolStripMenuItem"
		Me.AddTextToSelectedToolStripMenuItem.Size = New System.Drawing.Size(291, 26)
		Me.AddTextToSelectedToolStripMenuItem.Text = "Add text to selected templates"
		'
		'AddTagsToSelectedTemplatesToolStripMenuItem
		'
		Me.AddTagsToSelectedTemplatesToolStripMenuItem.Name = "AddTagsToSelectedTemplatesToolStripMenuItem"
		Me.AddTagsToSelectedTemplatesToolStripMenuItem.Size = New System.Drawing.Size(291, 26)
		Me.AddTagsToSelectedTemplatesToolStripMenuItem.Text = "Add tags to selected templates"
		'
		'mnuTools
		'
		Me.mnuTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAddTitlesToLinks, Me.mnuAddAltToImages, Me.tbar, Me.mnuReplace, Me.mnuTidyMeta, Me.EditGlobalVariablesToolStripMenuItem, Me.mnuCSSFiles, Me.pbarset, Me.mnuContentCreator, Me.mnuSettings, Me.ArchiveUnusedIncludeFilesToolStripMenuItem, Me.ToolStripSeparator2, Me.CheckForUpdateToolStripMenuItem1, Me.DebugToolStripMenuItem})
		Me.mnuTools.Name = "mnuTools"
		Me.mnuTools.Size = New System.Drawing.Size(57, 25)
		Me.mnuTools.Text = "Tools"
		'
		'mnuAddTitlesToLinks
		'
		Me.mnuAddTitlesToLinks.Name = "mnuAddTitlesToLinks"
		Me.mnuAddTitlesToLinks.Size = New System.Drawing.Size(275, 26)
		Me.mnuAddTitlesToLinks.Text = "Add 'Title=' to all links"
		'
		'mnuAddAltToImages
		'
		Me.mnuAddAltToImages.Name = "mnuAddAltToImages"
		Me.mnuAddAltToImages.Size = New System.Drawing.Size(275, 26)
		Me.mnuAddAltToImages.Text = "Add 'Alt=' tags to all images"
		'
		'tbar
		'
		Me.tbar.Name = "tbar"
		Me.tbar.Size = New System.Drawing.Size(272, 6)
		'
		'mnuReplace
		'
		Me.mnuReplace.Name = "mnuReplace"
		Me.mnuReplace.Size = New System.Drawing.Size(275, 26)
		Me.mnuReplace.Text = "Search and Replace"
		'
		'mnuTidyMeta
		'
		Me.mnuTidyMeta.Name = "mnuTidyMeta"
		Me.mnuTidyMeta.Size = New System.Drawing.Size(275, 26)
		Me.mnuTidyMeta.Text = "Tidy Meta Keywords"
		'
		'EditGlobalVariablesToolStripMenuItem
		'
		Me.EditGlobalVariablesToolStripMenuItem.Name = "EditGlobalVariablesToolStripMenuItem"
		Me.EditGlobalVariablesToolStripMenuItem.Size = New System.Drawing.Size(275, 26)
		Me.EditGlobalVariablesToolStripMenuItem.Text = "Edit Global Variables"
		'
		'mnuCSSFiles
		'
		Me.mnuCSSFiles.Name = "mnuCSSFiles"
		Me.mnuCSSFiles.Size = New System.Drawing.Size(275, 26)
		Me.mnuCSSFiles.Text = "CSS Files"
		'
		'pbarset
		'
		Me.pbarset.Name = "pbarset"
		Me.pbarset.Size = New System.Drawing.Size(272, 6)
		'
		'mnuContentCreator
		'
		Me.mnuContentCreator.Name = "mnuContentCreator"
		Me.mnuContentCreator.Size = New System.Drawing.Size(275, 26)
		Me.mnuContentCreator.Text = "Content Creator"
		'
		'mnuSettings
		'
		Me.mnuSettings.Name = "mnuSettings"
		Me.mnuSettings.Size = New System.Drawing.Size(275, 26)
		Me.mnuSettings.Text = "Settings"
		'
		'ArchiveUnusedIncludeFilesToolStripMenuItem
		'
		Me.ArchiveUnusedIncludeFilesToolStripMenuItem.Name = "ArchiveUnusedIncludeFilesToolStripMenuItem"
		Me.ArchiveUnusedIncludeFilesToolStripMenuItem.Size = New System.Drawing.Size(275, 26)
		Me.ArchiveUnusedIncludeFilesToolStripMenuItem.Text = "Archive unused Include files"
		'
		'ToolStripSeparator2
		'
		Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
		Me.ToolStripSeparator2.Size = New System.Drawing.Size(272, 6)
		'
		'CheckForUpdateToolStripMenuItem1
		'
		Me.CheckForUpdateToolStripMenuItem1.Name = "CheckForUpdateToolStripMenuItem1"
		Me.CheckForUpdateToolStripMenuItem1.Size = New System.Drawing.Size(275, 26)
		Me.CheckForUpdateToolStripMenuItem1.Text = "Check for Update"
		'
		'DebugToolStripMenuItem
		'
		Me.DebugToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewLogFileToolStripMenuItem, Me.CheckForBetaVersionToolStripMenuItem})
		Me.DebugToolStripMenuItem.Name = "DebugToolStripMenuItem"
		Me.DebugToolStripMenuItem.Size = New System.Drawing.Size(275, 26)
		Me.DebugToolStripMenuItem.Text = "Debug"
		'
		'ViewLogFileToolStripMenuItem
		'
		Me.ViewLogFileToolStripMenuItem.Name = "ViewLogFileToolStripMenuItem"
		Me.ViewLogFileToolStripMenuItem.Size = New System.Drawing.Size(236, 26)
		Me.ViewLogFileToolStripMenuItem.Text = "View Log File"
		'
		'CheckForBetaVersionToolStripMenuItem
		'
		Me.CheckForBetaVersionToolStripMenuItem.Name = "CheckForBetaVersionToolStripMenuItem"
		Me.CheckForBetaVersionToolStripMenuItem.Size = New System.Drawing.Size(236, 26)
		Me.CheckForBetaVersionToolStripMenuItem.Text = "Check for Beta Version"
		'
		'UploadToolStripMenuItem
		'
		Me.UploadToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UploadAsciiFileToolStripMenuItem, Me.UploadBinaryFileToolStripMenuItem, Me.UploadImageToolStripMenuItem})
		Me.UploadToolStripMenuItem.Name = "UploadToolStripMenuItem"
		Me.UploadToolStripMenuItem.Size = New System.Drawing.Size(72, 25)
		Me.UploadToolStripMenuItem.Text = "Upload"
		'
		'UploadAsciiFileToolStripMenuItem
		'
		Me.UploadAsciiFileToolStripMenuItem.Name = "UploadAsciiFileToolStripMenuItem"
		Me.UploadAsciiFileToolStripMenuItem.Size = New System.Drawing.Size(206, 26)
		Me.UploadAsciiFileToolStripMenuItem.Text = "Upload Ascii File"
		'
		'UploadBinaryFileToolStripMenuItem
		'
		Me.UploadBinaryFileToolStripMenuItem.Name = "UploadBinaryFileToolStripMenuItem"
		Me.UploadBinaryFileToolStripMenuItem.Size = New System.Drawing.Size(206, 26)
		Me.UploadBinaryFileToolStripMenuItem.Text = "Upload Binary File"
		'
		'UploadImageToolStripMenuItem
		'
		Me.UploadImageToolStripMenuItem.Name = "UploadImageToolStripMenuItem"
		Me.UploadImageToolStripMenuItem.Size = New System.Drawing.Size(206, 26)
		Me.UploadImageToolStripMenuItem.Text = "Upload Image(s)"
		'
		'mnuHelp
		'
		Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAbout, Me.mnuHelpFile, Me.QuickstartGuideToolStripMenuItem, Me.pbarHelp, Me.mnuYgenSite, Me.mnuLorbetoSite, Me.WhyFreeToolStripMenuItem})
		Me.mnuHelp.Name = "mnuHelp"
		Me.mnuHelp.Size = New System.Drawing.Size(54, 25)
		Me.mnuHelp.Text = "Help"
		'
		'mnuAbout
		'
		Me.mnuAbout.Name = "mnuAbout"
		Me.mnuAbout.Size = New System.Drawing.Size(215, 26)
		Me.mnuAbout.Text = "About"
		'
		'mnuHelpFile
		'
		Me.mnuHelpFile.Name = "mnuHelpFile"
		Me.mnuHelpFile.Size = New System.Drawing.Size(215, 26)
		Me.mnuHelpFile.Text = "Command Line"
		'
		'QuickstartGuideToolStripMenuItem
		'
		Me.QuickstartGuideToolStripMenuItem.Name = "QuickstartGuideToolStripMenuItem"
		Me.QuickstartGuideToolStripMenuItem.Size = New System.Drawing.Size(215, 26)
		Me.QuickstartGuideToolStripMenuItem.Text = "Quickstart Guide"
		'
		'pbarHelp
		'
		Me.pbarHelp.Name = "pbarHelp"
		Me.pbarHelp.Size = New System.Drawing.Size(212, 6)
		'
		'mnuYgenSite
		'
		Me.mnuYgenSite.Name = "mnuYgenSite"
		Me.mnuYgenSite.Size = New System.Drawing.Size(215, 26)
		Me.mnuYgenSite.Text = "yGen home page"
		'
		'mnuLorbetoSite
		'
		Me.mnuLorbetoSite.Name = "mnuLorbetoSite"
		Me.mnuLorbetoSite.Size = New System.Drawing.Size(215, 26)
		Me.mnuLorbetoSite.Text = "Tallbridge Works"
		'
		'WhyFreeToolStripMenuItem
		'
		Me.WhyFreeToolStripMenuItem.Name = "WhyFreeToolStripMenuItem"
		Me.WhyFreeToolStripMenuItem.Size = New System.Drawing.Size(215, 26)
		Me.WhyFreeToolStripMenuItem.Text = "Why free?"
		'
		'txtPageTitle
		'
		Me.txtPageTitle.AcceptsReturn = True
		Me.txtPageTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtPageTitle.BackColor = System.Drawing.SystemColors.Window
		Me.txtPageTitle.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPageTitle.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPageTitle.Location = New System.Drawing.Point(112, 56)
		Me.txtPageTitle.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.txtPageTitle.MaxLength = 0
		Me.txtPageTitle.Name = "txtPageTitle"
		Me.txtPageTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPageTitle.Size = New System.Drawing.Size(459, 29)
		Me.txtPageTitle.TabIndex = 28
		'
		'txtExt
		'
		Me.txtExt.AcceptsReturn = True
		Me.txtExt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtExt.BackColor = System.Drawing.SystemColors.Window
		Me.txtExt.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtExt.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtExt.Location = New System.Drawing.Point(112, 13)
		Me.txtExt.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.txtExt.MaxLength = 0
		Me.txtExt.Name = "txtExt"
		Me.txtExt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtExt.Size = New System.Drawing.Size(251, 29)
		Me.txtExt.TabIndex = 22
		'
		'txtSuggested
		'
		Me.txtSuggested.AcceptsReturn = True
		Me.txtSuggested.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtSuggested.BackColor = System.Drawing.SystemColors.Window
		Me.txtSuggested.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSuggested.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSuggested.Location = New System.Drawing.Point(112, 340)
		Me.txtSuggested.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.txtSuggested.MaxLength = 0
		Me.txtSuggested.Multiline = True
		Me.txtSuggested.Name = "txtSuggested"
		Me.txtSuggested.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSuggested.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtSuggested.Size = New System.Drawing.Size(459, 95)
		Me.txtSuggested.TabIndex = 19
		'
		'txtKeywords
		'
		Me.txtKeywords.AcceptsReturn = True
		Me.txtKeywords.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtKeywords.BackColor = System.Drawing.SystemColors.Window
		Me.txtKeywords.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtKeywords.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtKeywords.Location = New System.Drawing.Point(112, 241)
		Me.txtKeywords.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.txtKeywords.MaxLength = 0
		Me.txtKeywords.Multiline = True
		Me.txtKeywords.Name = "txtKeywords"
		Me.txtKeywords.ReadOnly = True
		Me.txtKeywords.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtKeywords.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtKeywords.Size = New System.Drawing.Size(459, 89)
		Me.txtKeywords.TabIndex = 13
		'
		'txtDesc
		'
		Me.txtDesc.AcceptsReturn = True
		Me.txtDesc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtDesc.BackColor = System.Drawing.SystemColors.Window
		Me.txtDesc.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDesc.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDesc.Location = New System.Drawing.Point(112, 95)
		Me.txtDesc.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.txtDesc.MaxLength = 0
		Me.txtDesc.Multiline = True
		Me.txtDesc.Name = "txtDesc"
		Me.txtDesc.ReadOnly = True
		Me.txtDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDesc.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtDesc.Size = New System.Drawing.Size(459, 98)
		Me.txtDesc.TabIndex = 12
		'
		'TimerUpdate
		'
		Me.TimerUpdate.Interval = 5000
		'
		'txtProjTitle
		'
		Me.txtProjTitle.AcceptsReturn = True
		Me.txtProjTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtProjTitle.BackColor = System.Drawing.SystemColors.Window
		Me.txtProjTitle.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtProjTitle.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtProjTitle.Location = New System.Drawing.Point(96, 13)
		Me.txtProjTitle.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.txtProjTitle.MaxLength = 0
		Me.txtProjTitle.Name = "txtProjTitle"
		Me.txtProjTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtProjTitle.Size = New System.Drawing.Size(278, 29)
		Me.txtProjTitle.TabIndex = 8
		Me.txtProjTitle.Text = "Project Title"
		'
		'Timer1
		'
		Me.Timer1.Enabled = True
		Me.Timer1.Interval = 500
		'
		'cmdGenAll
		'
		Me.cmdGenAll.BackColor = System.Drawing.SystemColors.Control
		Me.cmdGenAll.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdGenAll.Dock = System.Windows.Forms.DockStyle.Fill
		Me.cmdGenAll.Enabled = False
		Me.cmdGenAll.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdGenAll.Location = New System.Drawing.Point(5, 6)
		Me.cmdGenAll.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.cmdGenAll.Name = "cmdGenAll"
		Me.cmdGenAll.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdGenAll.Size = New System.Drawing.Size(98, 44)
		Me.cmdGenAll.TabIndex = 3
		Me.cmdGenAll.Text = "All"
		Me.cmdGenAll.UseVisualStyleBackColor = True
		'
		'cmdExit
		'
		Me.cmdExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
		Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdExit.Location = New System.Drawing.Point(15, 595)
		Me.cmdExit.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.cmdExit.Name = "cmdExit"
		Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdExit.Size = New System.Drawing.Size(93, 50)
		Me.cmdExit.TabIndex = 1
		Me.cmdExit.Text = "Exit"
		Me.cmdExit.UseVisualStyleBackColor = True
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(19, 60)
		Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(84, 29)
		Me.Label6.TabIndex = 29
		Me.Label6.Text = "Title:"
		Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(24, 17)
		Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(78, 22)
		Me.Label4.TabIndex = 21
		Me.Label4.Text = "Ext:"
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label8
		'
		Me.Label8.BackColor = System.Drawing.SystemColors.Control
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(19, 249)
		Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(85, 32)
		Me.Label8.TabIndex = 18
		Me.Label8.Text = "Keywd:"
		Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label7
		'
		Me.Label7.BackColor = System.Drawing.SystemColors.Control
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(19, 99)
		Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(84, 27)
		Me.Label7.TabIndex = 17
		Me.Label7.Text = "Desc:"
		Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_Label3_1
		'
		Me._Label3_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me._Label3_1.BackColor = System.Drawing.SystemColors.Control
		Me._Label3_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label3_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label3_1.Location = New System.Drawing.Point(90, 532)
		Me._Label3_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me._Label3_1.Name = "_Label3_1"
		Me._Label3_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label3_1.Size = New System.Drawing.Size(104, 32)
		Me._Label3_1.TabIndex = 16
		Me._Label3_1.Text = "Preview"
		Me._Label3_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'_Label3_0
		'
		Me._Label3_0.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me._Label3_0.BackColor = System.Drawing.SystemColors.Control
		Me._Label3_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label3_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label3_0.Location = New System.Drawing.Point(94, 600)
		Me._Label3_0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me._Label3_0.Name = "_Label3_0"
		Me._Label3_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label3_0.Size = New System.Drawing.Size(100, 32)
		Me._Label3_0.TabIndex = 15
		Me._Label3_0.Text = "Upload"
		Me._Label3_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label2
		'
		Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(112, 463)
		Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(82, 32)
		Me.Label2.TabIndex = 14
		Me.Label2.Text = "Generate"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(15, 17)
		Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(73, 22)
		Me.Label1.TabIndex = 9
		Me.Label1.Text = "Title:"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'ListView1
		'
		Me.ListView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.ListView1.BackColor = System.Drawing.SystemColors.Window
		Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
		Me.ListView1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.ListView1.FullRowSelect = True
		Me.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
		Me.ListView1.HideSelection = False
		Me.ListView1.Location = New System.Drawing.Point(8, 99)
		Me.ListView1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.ListView1.Name = "ListView1"
		Me.ListView1.Size = New System.Drawing.Size(367, 485)
		Me.ListView1.Sorting = System.Windows.Forms.SortOrder.Ascending
		Me.ListView1.TabIndex = 11
		Me.ListView1.UseCompatibleStateImageBehavior = False
		Me.ListView1.View = System.Windows.Forms.View.Details
		'
		'ColumnHeader1
		'
		Me.ColumnHeader1.Width = 353
		'
		'cmdGenSelected
		'
		Me.cmdGenSelected.BackColor = System.Drawing.SystemColors.Control
		Me.cmdGenSelected.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdGenSelected.Dock = System.Windows.Forms.DockStyle.Fill
		Me.cmdGenSelected.Enabled = False
		Me.cmdGenSelected.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdGenSelected.Location = New System.Drawing.Point(5, 6)
		Me.cmdGenSelected.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.cmdGenSelected.Name = "cmdGenSelected"
		Me.cmdGenSelected.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdGenSelected.Size = New System.Drawing.Size(116, 44)
		Me.cmdGenSelected.TabIndex = 0
		Me.cmdGenSelected.Text = "Selected"
		Me.cmdGenSelected.UseVisualStyleBackColor = True
		'
		'Panel2
		'
		Me.Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Panel2.BackColor = System.Drawing.SystemColors.InactiveCaption
		Me.Panel2.Controls.Add(Me.cmdGenSelected)
		Me.Panel2.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.Panel2.Location = New System.Drawing.Point(207, 450)
		Me.Panel2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.Panel2.Name = "Panel2"
		Me.Panel2.Padding = New System.Windows.Forms.Padding(5, 6, 5, 6)
		Me.Panel2.Size = New System.Drawing.Size(126, 56)
		Me.Panel2.TabIndex = 46
		'
		'Panel3
		'
		Me.Panel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Panel3.BackColor = System.Drawing.SystemColors.Desktop
		Me.Panel3.Controls.Add(Me.cmdGenAll)
		Me.Panel3.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.Panel3.Location = New System.Drawing.Point(343, 450)
		Me.Panel3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.Panel3.Name = "Panel3"
		Me.Panel3.Padding = New System.Windows.Forms.Padding(5, 6, 5, 6)
		Me.Panel3.Size = New System.Drawing.Size(108, 56)
		Me.Panel3.TabIndex = 47
		'
		'Panel4
		'
		Me.Panel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Panel4.BackColor = System.Drawing.SystemColors.Desktop
		Me.Panel4.Controls.Add(Me.cmdUploadAll)
		Me.Panel4.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.Panel4.Location = New System.Drawing.Point(343, 589)
		Me.Panel4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.Panel4.Name = "Panel4"
		Me.Panel4.Padding = New System.Windows.Forms.Padding(5, 6, 5, 6)
		Me.Panel4.Size = New System.Drawing.Size(108, 56)
		Me.Panel4.TabIndex = 48
		'
		'Panel5
		'
		Me.Panel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Panel5.BackColor = System.Drawing.SystemColors.InactiveCaption
		Me.Panel5.Controls.Add(Me.cmdPreview)
		Me.Panel5.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.Panel5.Location = New System.Drawing.Point(207, 520)
		Me.Panel5.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.Panel5.Name = "Panel5"
		Me.Panel5.Padding = New System.Windows.Forms.Padding(5, 6, 5, 6)
		Me.Panel5.Size = New System.Drawing.Size(126, 56)
		Me.Panel5.TabIndex = 49
		'
		'Panel6
		'
		Me.Panel6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Panel6.BackColor = System.Drawing.SystemColors.InactiveCaption
		Me.Panel6.Controls.Add(Me.cmdUploadSel)
		Me.Panel6.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.Panel6.Location = New System.Drawing.Point(207, 589)
		Me.Panel6.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.Panel6.Name = "Panel6"
		Me.Panel6.Padding = New System.Windows.Forms.Padding(5, 6, 5, 6)
		Me.Panel6.Size = New System.Drawing.Size(126, 56)
		Me.Panel6.TabIndex = 50
		'
		'StatusStrip1
		'
		Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbStatus, Me.tspProgress, Me.ToolStripStatusLabel1})
		Me.StatusStrip1.Location = New System.Drawing.Point(0, 686)
		Me.StatusStrip1.Name = "StatusStrip1"
		Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 18, 0)
		Me.StatusStrip1.Size = New System.Drawing.Size(972, 34)
		Me.StatusStrip1.TabIndex = 51
		'
		'tsbStatus
		'
		Me.tsbStatus.Name = "tsbStatus"
		Me.tsbStatus.Size = New System.Drawing.Size(698, 29)
		Me.tsbStatus.Spring = True
		Me.tsbStatus.Text = "   "
		Me.tsbStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'tspProgress
		'
		Me.tspProgress.Name = "tspProgress"
		Me.tspProgress.Size = New System.Drawing.Size(231, 28)
		'
		'ToolStripStatusLabel1
		'
		Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
		Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(22, 29)
		Me.ToolStripStatusLabel1.Text = "   "
		'
		'cmdStopUpload
		'
		Me.cmdStopUpload.BackColor = System.Drawing.SystemColors.Control
		Me.cmdStopUpload.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdStopUpload.Dock = System.Windows.Forms.DockStyle.Fill
		Me.cmdStopUpload.Enabled = False
		Me.cmdStopUpload.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdStopUpload.Location = New System.Drawing.Point(5, 6)
		Me.cmdStopUpload.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.cmdStopUpload.Name = "cmdStopUpload"
		Me.cmdStopUpload.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdStopUpload.Size = New System.Drawing.Size(95, 44)
		Me.cmdStopUpload.TabIndex = 53
		Me.cmdStopUpload.Text = "Stop"
		Me.cmdStopUpload.UseVisualStyleBackColor = True
		'
		'Panel1
		'
		Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Panel1.BackColor = System.Drawing.Color.LightCoral
		Me.Panel1.Controls.Add(Me.cmdStopUpload)
		Me.Panel1.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.Panel1.Location = New System.Drawing.Point(463, 589)
		Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Padding = New System.Windows.Forms.Padding(5, 6, 5, 6)
		Me.Panel1.Size = New System.Drawing.Size(105, 56)
		Me.Panel1.TabIndex = 54
		'
		'Panel7
		'
		Me.Panel7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Panel7.BackColor = System.Drawing.Color.LightCoral
		Me.Panel7.Controls.Add(Me.cmdStopCompile)
		Me.Panel7.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.Panel7.Location = New System.Drawing.Point(463, 450)
		Me.Panel7.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.Panel7.Name = "Panel7"
		Me.Panel7.Padding = New System.Windows.Forms.Padding(5, 6, 5, 6)
		Me.Panel7.Size = New System.Drawing.Size(105, 56)
		Me.Panel7.TabIndex = 54
		'
		'cmdStopCompile
		'
		Me.cmdStopCompile.BackColor = System.Drawing.SystemColors.Control
		Me.cmdStopCompile.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdStopCompile.Dock = System.Windows.Forms.DockStyle.Fill
		Me.cmdStopCompile.Enabled = False
		Me.cmdStopCompile.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdStopCompile.Location = New System.Drawing.Point(5, 6)
		Me.cmdStopCompile.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.cmdStopCompile.Name = "cmdStopCompile"
		Me.cmdStopCompile.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdStopCompile.Size = New System.Drawing.Size(95, 44)
		Me.cmdStopCompile.TabIndex = 53
		Me.cmdStopCompile.Text = "Stop"
		Me.cmdStopCompile.UseVisualStyleBackColor = True
		'
		'SplitContainer1
		'
		Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.SplitContainer1.Location = New System.Drawing.Point(0, 31)
		Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.SplitContainer1.Name = "SplitContainer1"
		'
		'SplitContainer1.Panel1
		'
		Me.SplitContainer1.Panel1.Controls.Add(Me.cmbFilter)
		Me.SplitContainer1.Panel1.Controls.Add(Me.cmdApplyFilters)
		Me.SplitContainer1.Panel1.Controls.Add(Me.Label3)
		Me.SplitContainer1.Panel1.Controls.Add(Me.Label1)
		Me.SplitContainer1.Panel1.Controls.Add(Me.cmdExit)
		Me.SplitContainer1.Panel1.Controls.Add(Me.cmdCopyRenum)
		Me.SplitContainer1.Panel1.Controls.Add(Me.ListView1)
		Me.SplitContainer1.Panel1.Controls.Add(Me.txtProjTitle)
		Me.SplitContainer1.Panel1MinSize = 100
		'
		'SplitContainer1.Panel2
		'
		Me.SplitContainer1.Panel2.Controls.Add(Me.Label4)
		Me.SplitContainer1.Panel2.Controls.Add(Me.Panel7)
		Me.SplitContainer1.Panel2.Controls.Add(Me.Panel8)
		Me.SplitContainer1.Panel2.Controls.Add(Me.Panel5)
		Me.SplitContainer1.Panel2.Controls.Add(Me.Panel1)
		Me.SplitContainer1.Panel2.Controls.Add(Me.Panel6)
		Me.SplitContainer1.Panel2.Controls.Add(Me.Panel4)
		Me.SplitContainer1.Panel2.Controls.Add(Me.Panel3)
		Me.SplitContainer1.Panel2.Controls.Add(Me.Panel2)
		Me.SplitContainer1.Panel2.Controls.Add(Me._Label3_1)
		Me.SplitContainer1.Panel2.Controls.Add(Me.Label7)
		Me.SplitContainer1.Panel2.Controls.Add(Me._Label3_0)
		Me.SplitContainer1.Panel2.Controls.Add(Me.Label8)
		Me.SplitContainer1.Panel2.Controls.Add(Me.Label2)
		Me.SplitContainer1.Panel2.Controls.Add(Me.Label5)
		Me.SplitContainer1.Panel2.Controls.Add(Me.Label6)
		Me.SplitContainer1.Panel2.Controls.Add(Me.txtTags)
		Me.SplitContainer1.Panel2.Controls.Add(Me.txtPageTitle)
		Me.SplitContainer1.Panel2.Controls.Add(Me.txtDesc)
		Me.SplitContainer1.Panel2.Controls.Add(Me.chkRename)
		Me.SplitContainer1.Panel2.Controls.Add(Me.txtKeywords)
		Me.SplitContainer1.Panel2.Controls.Add(Me.cmdSetKwd)
		Me.SplitContainer1.Panel2.Controls.Add(Me.txtSuggested)
		Me.SplitContainer1.Panel2.Controls.Add(Me.cmdClearExt)
		Me.SplitContainer1.Panel2.Controls.Add(Me.Button3)
		Me.SplitContainer1.Panel2.Controls.Add(Me.cmdSuggest)
		Me.SplitContainer1.Panel2.Controls.Add(Me.cmdSetExt)
		Me.SplitContainer1.Panel2.Controls.Add(Me.txtExt)
		Me.SplitContainer1.Panel2MinSize = 100
		Me.SplitContainer1.Size = New System.Drawing.Size(972, 655)
		Me.SplitContainer1.SplitterDistance = 379
		Me.SplitContainer1.SplitterWidth = 5
		Me.SplitContainer1.TabIndex = 55
		'
		'cmbFilter
		'
		Me.cmbFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmbFilter.DropDownHeight = 400
		Me.cmbFilter.FormattingEnabled = True
		Me.cmbFilter.IntegralHeight = False
		Me.cmbFilter.Location = New System.Drawing.Point(96, 52)
		Me.cmbFilter.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.cmbFilter.Name = "cmbFilter"
		Me.cmbFilter.Size = New System.Drawing.Size(241, 29)
		Me.cmbFilter.Sorted = True
		Me.cmbFilter.TabIndex = 13
		'
		'cmdApplyFilters
		'
		Me.cmdApplyFilters.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdApplyFilters.Location = New System.Drawing.Point(346, 52)
		Me.cmdApplyFilters.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.cmdApplyFilters.Name = "cmdApplyFilters"
		Me.cmdApplyFilters.Size = New System.Drawing.Size(30, 38)
		Me.cmdApplyFilters.TabIndex = 12
		Me.cmdApplyFilters.UseVisualStyleBackColor = True
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(12, 60)
		Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(73, 22)
		Me.Label3.TabIndex = 9
		Me.Label3.Text = "Filter:"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Panel8
		'
		Me.Panel8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Panel8.BackColor = System.Drawing.SystemColors.InactiveCaption
		Me.Panel8.Controls.Add(Me.cmdPreviewInIE)
		Me.Panel8.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.Panel8.Location = New System.Drawing.Point(343, 520)
		Me.Panel8.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.Panel8.Name = "Panel8"
		Me.Panel8.Padding = New System.Windows.Forms.Padding(5, 6, 5, 6)
		Me.Panel8.Size = New System.Drawing.Size(108, 56)
		Me.Panel8.TabIndex = 49
		'
		'cmdPreviewInIE
		'
		Me.cmdPreviewInIE.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPreviewInIE.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdPreviewInIE.Dock = System.Windows.Forms.DockStyle.Fill
		Me.cmdPreviewInIE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPreviewInIE.Location = New System.Drawing.Point(5, 6)
		Me.cmdPreviewInIE.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.cmdPreviewInIE.Name = "cmdPreviewInIE"
		Me.cmdPreviewInIE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdPreviewInIE.Size = New System.Drawing.Size(98, 44)
		Me.cmdPreviewInIE.TabIndex = 7
		Me.cmdPreviewInIE.Text = "... In IE"
		Me.cmdPreviewInIE.UseVisualStyleBackColor = True
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(19, 207)
		Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(84, 29)
		Me.Label5.TabIndex = 29
		Me.Label5.Text = "Tags:"
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'txtTags
		'
		Me.txtTags.AcceptsReturn = True
		Me.txtTags.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtTags.BackColor = System.Drawing.SystemColors.Window
		Me.txtTags.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTags.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTags.Location = New System.Drawing.Point(112, 203)
		Me.txtTags.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.txtTags.MaxLength = 0
		Me.txtTags.Name = "txtTags"
		Me.txtTags.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTags.Size = New System.Drawing.Size(459, 29)
		Me.txtTags.TabIndex = 28
		'
		'Button3
		'
		Me.Button3.BackColor = System.Drawing.SystemColors.Control
		Me.Button3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.Button3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Button3.Location = New System.Drawing.Point(21, 450)
		Me.Button3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.Button3.Name = "Button3"
		Me.Button3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Button3.Size = New System.Drawing.Size(84, 36)
		Me.Button3.TabIndex = 20
		Me.Button3.Text = "More"
		Me.Button3.UseVisualStyleBackColor = True
		'
		'TextBox1
		'
		Me.TextBox1.AcceptsReturn = True
		Me.TextBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.TextBox1.BackColor = System.Drawing.SystemColors.Window
		Me.TextBox1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TextBox1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TextBox1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TextBox1.Location = New System.Drawing.Point(75, 9)
		Me.TextBox1.MaxLength = 0
		Me.TextBox1.Name = "TextBox1"
		Me.TextBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TextBox1.Size = New System.Drawing.Size(176, 20)
		Me.TextBox1.TabIndex = 8
		Me.TextBox1.Text = "Project Title"
		'
		'ListView2
		'
		Me.ListView2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.ListView2.BackColor = System.Drawing.SystemColors.Window
		Me.ListView2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2})
		Me.ListView2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ListView2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.ListView2.FullRowSelect = True
		Me.ListView2.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
		Me.ListView2.HideSelection = False
		Me.ListView2.Location = New System.Drawing.Point(6, 38)
		Me.ListView2.Name = "ListView2"
		Me.ListView2.Size = New System.Drawing.Size(245, 283)
		Me.ListView2.Sorting = System.Windows.Forms.SortOrder.Ascending
		Me.ListView2.TabIndex = 11
		Me.ListView2.UseCompatibleStateImageBehavior = False
		Me.ListView2.View = System.Windows.Forms.View.Details
		'
		'ColumnHeader2
		'
		Me.ColumnHeader2.Width = 353
		'
		'Button1
		'
		Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Button1.BackColor = System.Drawing.SystemColors.Control
		Me.Button1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Button1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Button1.Location = New System.Drawing.Point(141, 384)
		Me.Button1.Name = "Button1"
		Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Button1.Size = New System.Drawing.Size(110, 43)
		Me.Button1.TabIndex = 4
		Me.Button1.Text = "Copy and Renumber"
		Me.Button1.UseVisualStyleBackColor = True
		'
		'Button2
		'
		Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.Button2.BackColor = System.Drawing.SystemColors.Control
		Me.Button2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Button2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Button2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Button2.Location = New System.Drawing.Point(6, 384)
		Me.Button2.Name = "Button2"
		Me.Button2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Button2.Size = New System.Drawing.Size(72, 43)
		Me.Button2.TabIndex = 1
		Me.Button2.Text = "Exit"
		Me.Button2.UseVisualStyleBackColor = True
		'
		'TableLayoutPanel2
		'
		Me.TableLayoutPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.TableLayoutPanel2.ColumnCount = 1
		Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
		Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
		Me.TableLayoutPanel2.Controls.Add(Me.PictureBox3, 0, 0)
		Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
		Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
		Me.TableLayoutPanel2.RowCount = 2
		Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
		Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
		Me.TableLayoutPanel2.Size = New System.Drawing.Size(200, 100)
		Me.TableLayoutPanel2.TabIndex = 0
		'
		'PictureBox3
		'
		Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Fill
		Me.PictureBox3.Location = New System.Drawing.Point(3, 3)
		Me.PictureBox3.Name = "PictureBox3"
		Me.PictureBox3.Size = New System.Drawing.Size(194, 14)
		Me.PictureBox3.TabIndex = 0
		Me.PictureBox3.TabStop = False
		'
		'PictureBox4
		'
		Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Fill
		Me.PictureBox4.Location = New System.Drawing.Point(3, 29)
		Me.PictureBox4.Name = "PictureBox4"
		Me.PictureBox4.Size = New System.Drawing.Size(194, 68)
		Me.PictureBox4.TabIndex = 1
		Me.PictureBox4.TabStop = False
		'
		'frmMain
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(972, 720)
		Me.Controls.Add(Me.SplitContainer1)
		Me.Controls.Add(Me.StatusStrip1)
		Me.Controls.Add(Me.MainMenu1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.DoubleBuffered = True
		Me.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(3, 41)
		Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
		Me.MinimumSize = New System.Drawing.Size(768, 695)
		Me.Name = Modulename
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "yGen2 by Tallbridge Works"
		Me.MainMenu1.ResumeLayout(False)
		Me.MainMenu1.PerformLayout()
		Me.Panel2.ResumeLayout(False)
		Me.Panel3.ResumeLayout(False)
		Me.Panel4.ResumeLayout(False)
		Me.Panel5.ResumeLayout(False)
		Me.Panel6.ResumeLayout(False)
		Me.StatusStrip1.ResumeLayout(False)
		Me.StatusStrip1.PerformLayout()
		Me.Panel1.ResumeLayout(False)
		Me.Panel7.ResumeLayout(False)
		Me.SplitContainer1.Panel1.ResumeLayout(False)
		Me.SplitContainer1.Panel1.PerformLayout()
		Me.SplitContainer1.Panel2.ResumeLayout(False)
		Me.SplitContainer1.Panel2.PerformLayout()
		CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.SplitContainer1.ResumeLayout(False)
		Me.Panel8.ResumeLayout(False)
		Me.TableLayoutPanel2.ResumeLayout(False)
		CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub

#End Region

End Class
