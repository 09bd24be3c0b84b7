<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmContentCreator
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents cmdGen As System.Windows.Forms.Button
	Public WithEvents Combo1 As System.Windows.Forms.ComboBox
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmContentCreator))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Combo1 = New System.Windows.Forms.ComboBox
		Me.txtTags = New System.Windows.Forms.TextBox
		Me.txtTagVar = New System.Windows.Forms.TextBox
		Me.txtSourceInclude2 = New System.Windows.Forms.TextBox
		Me.txtTitleVar = New System.Windows.Forms.TextBox
		Me.txtDateVar = New System.Windows.Forms.TextBox
		Me.txtNumVar = New System.Windows.Forms.TextBox
		Me.txtStoryVar = New System.Windows.Forms.TextBox
		Me.txtSourceInclude = New System.Windows.Forms.TextBox
		Me.cmdExit = New System.Windows.Forms.Button
		Me.cmdGen = New System.Windows.Forms.Button
		Me.Label9 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.TabControl1 = New System.Windows.Forms.TabControl
		Me.TabPage1 = New System.Windows.Forms.TabPage
		Me.FrameAdd1 = New System.Windows.Forms.Panel
		Me.cmdChooseTags = New System.Windows.Forms.Button
		Me.txtPrefix = New System.Windows.Forms.TextBox
		Me.txtNumber = New System.Windows.Forms.TextBox
		Me.txtTitle = New System.Windows.Forms.TextBox
		Me.txtDate = New System.Windows.Forms.TextBox
		Me.cmdNow = New System.Windows.Forms.Button
		Me.txtStory = New System.Windows.Forms.TextBox
		Me.lblTags = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.LabelNews = New System.Windows.Forms.Label
		Me.TabPage2 = New System.Windows.Forms.TabPage
		Me.FrameSettings = New System.Windows.Forms.Panel
		Me.Label7 = New System.Windows.Forms.Label
		Me.cmdRemove = New System.Windows.Forms.Button
		Me.cmdAdd = New System.Windows.Forms.Button
		Me.txtSourceTemplate = New System.Windows.Forms.TextBox
		Me.ListView1 = New System.Windows.Forms.ListView
		Me._ListView1_ColumnHeader_1 = New System.Windows.Forms.ColumnHeader
		Me._ListView1_ColumnHeader_2 = New System.Windows.Forms.ColumnHeader
		Me._ListView1_ColumnHeader_3 = New System.Windows.Forms.ColumnHeader
		Me._ListView1_ColumnHeader_4 = New System.Windows.Forms.ColumnHeader
		Me._ListView1_ColumnHeader_5 = New System.Windows.Forms.ColumnHeader
		Me.Label24 = New System.Windows.Forms.Label
		Me.Label23 = New System.Windows.Forms.Label
		Me.Label17 = New System.Windows.Forms.Label
		Me.Label16 = New System.Windows.Forms.Label
		Me.Label15 = New System.Windows.Forms.Label
		Me.Label14 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label8 = New System.Windows.Forms.Label
		Me.cmdNewSet = New System.Windows.Forms.Button
		Me.TabControl1.SuspendLayout()
		Me.TabPage1.SuspendLayout()
		Me.FrameAdd1.SuspendLayout()
		Me.TabPage2.SuspendLayout()
		Me.FrameSettings.SuspendLayout()
		Me.SuspendLayout()
		'
		'Combo1
		'
		Me.Combo1.BackColor = System.Drawing.SystemColors.Window
		Me.Combo1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Combo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.Combo1.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.Combo1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Combo1.Location = New System.Drawing.Point(771, 21)
		Me.Combo1.Margin = New System.Windows.Forms.Padding(4)
		Me.Combo1.Name = "Combo1"
		Me.Combo1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Combo1.Size = New System.Drawing.Size(158, 29)
		Me.Combo1.TabIndex = 0
		Me.ToolTip1.SetToolTip(Me.Combo1, "Will allow multiple sets - e.g. news, updates, releases")
		'
		'txtTags
		'
		Me.txtTags.AcceptsReturn = True
		Me.txtTags.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtTags.BackColor = System.Drawing.SystemColors.Window
		Me.txtTags.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTags.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.txtTags.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTags.Location = New System.Drawing.Point(348, 403)
		Me.txtTags.Margin = New System.Windows.Forms.Padding(4)
		Me.txtTags.MaxLength = 0
		Me.txtTags.Name = "txtTags"
		Me.txtTags.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTags.Size = New System.Drawing.Size(432, 29)
		Me.txtTags.TabIndex = 33
		Me.ToolTip1.SetToolTip(Me.txtTags, "Tags for this story")
		'
		'txtTagVar
		'
		Me.txtTagVar.AcceptsReturn = True
		Me.txtTagVar.BackColor = System.Drawing.SystemColors.Window
		Me.txtTagVar.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTagVar.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.txtTagVar.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTagVar.Location = New System.Drawing.Point(814, 74)
		Me.txtTagVar.Margin = New System.Windows.Forms.Padding(4)
		Me.txtTagVar.MaxLength = 0
		Me.txtTagVar.Name = "txtTagVar"
		Me.txtTagVar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTagVar.Size = New System.Drawing.Size(151, 29)
		Me.txtTagVar.TabIndex = 35
		Me.txtTagVar.Text = "$NewsTags$"
		Me.ToolTip1.SetToolTip(Me.txtTagVar, "Replace this variable in the source template with the tags")
		'
		'txtSourceInclude2
		'
		Me.txtSourceInclude2.AcceptsReturn = True
		Me.txtSourceInclude2.BackColor = System.Drawing.SystemColors.Window
		Me.txtSourceInclude2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSourceInclude2.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.txtSourceInclude2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSourceInclude2.Location = New System.Drawing.Point(201, 114)
		Me.txtSourceInclude2.Margin = New System.Windows.Forms.Padding(4)
		Me.txtSourceInclude2.MaxLength = 0
		Me.txtSourceInclude2.Name = "txtSourceInclude2"
		Me.txtSourceInclude2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSourceInclude2.Size = New System.Drawing.Size(211, 29)
		Me.txtSourceInclude2.TabIndex = 31
		Me.txtSourceInclude2.Text = "header_news0000.inc"
		Me.ToolTip1.SetToolTip(Me.txtSourceInclude2, "Must contain 0000, which will be replaced with the actual number")
		'
		'txtTitleVar
		'
		Me.txtTitleVar.AcceptsReturn = True
		Me.txtTitleVar.BackColor = System.Drawing.SystemColors.Window
		Me.txtTitleVar.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTitleVar.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.txtTitleVar.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTitleVar.Location = New System.Drawing.Point(561, 74)
		Me.txtTitleVar.Margin = New System.Windows.Forms.Padding(4)
		Me.txtTitleVar.MaxLength = 0
		Me.txtTitleVar.Name = "txtTitleVar"
		Me.txtTitleVar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTitleVar.Size = New System.Drawing.Size(138, 29)
		Me.txtTitleVar.TabIndex = 26
		Me.txtTitleVar.Text = "$NewsTitle$"
		Me.ToolTip1.SetToolTip(Me.txtTitleVar, "Replace this variable in the source template with the title to the left")
		'
		'txtDateVar
		'
		Me.txtDateVar.AcceptsReturn = True
		Me.txtDateVar.BackColor = System.Drawing.SystemColors.Window
		Me.txtDateVar.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDateVar.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.txtDateVar.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDateVar.Location = New System.Drawing.Point(561, 114)
		Me.txtDateVar.Margin = New System.Windows.Forms.Padding(4)
		Me.txtDateVar.MaxLength = 0
		Me.txtDateVar.Name = "txtDateVar"
		Me.txtDateVar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDateVar.Size = New System.Drawing.Size(136, 29)
		Me.txtDateVar.TabIndex = 25
		Me.txtDateVar.Text = "$NewsDate$"
		Me.ToolTip1.SetToolTip(Me.txtDateVar, "Replace this variable in the source template with the date string to the left")
		'
		'txtNumVar
		'
		Me.txtNumVar.AcceptsReturn = True
		Me.txtNumVar.BackColor = System.Drawing.SystemColors.Window
		Me.txtNumVar.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtNumVar.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.txtNumVar.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtNumVar.Location = New System.Drawing.Point(561, 34)
		Me.txtNumVar.Margin = New System.Windows.Forms.Padding(4)
		Me.txtNumVar.MaxLength = 0
		Me.txtNumVar.Name = "txtNumVar"
		Me.txtNumVar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtNumVar.Size = New System.Drawing.Size(136, 29)
		Me.txtNumVar.TabIndex = 24
		Me.txtNumVar.Text = "$NewsNum$"
		Me.ToolTip1.SetToolTip(Me.txtNumVar, "Replace this variable in the source template with the number to the left")
		'
		'txtStoryVar
		'
		Me.txtStoryVar.AcceptsReturn = True
		Me.txtStoryVar.BackColor = System.Drawing.SystemColors.Window
		Me.txtStoryVar.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtStoryVar.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.txtStoryVar.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtStoryVar.Location = New System.Drawing.Point(814, 34)
		Me.txtStoryVar.Margin = New System.Windows.Forms.Padding(4)
		Me.txtStoryVar.MaxLength = 0
		Me.txtStoryVar.Name = "txtStoryVar"
		Me.txtStoryVar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtStoryVar.Size = New System.Drawing.Size(151, 29)
		Me.txtStoryVar.TabIndex = 23
		Me.txtStoryVar.Text = "$NewsStory$"
		Me.ToolTip1.SetToolTip(Me.txtStoryVar, "Replace this variable in the source template with the story text")
		'
		'txtSourceInclude
		'
		Me.txtSourceInclude.AcceptsReturn = True
		Me.txtSourceInclude.BackColor = System.Drawing.SystemColors.Window
		Me.txtSourceInclude.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSourceInclude.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.txtSourceInclude.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSourceInclude.Location = New System.Drawing.Point(201, 74)
		Me.txtSourceInclude.Margin = New System.Windows.Forms.Padding(4)
		Me.txtSourceInclude.MaxLength = 0
		Me.txtSourceInclude.Name = "txtSourceInclude"
		Me.txtSourceInclude.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSourceInclude.Size = New System.Drawing.Size(211, 29)
		Me.txtSourceInclude.TabIndex = 19
		Me.txtSourceInclude.Text = "content_news0000.inc"
		Me.ToolTip1.SetToolTip(Me.txtSourceInclude, "Must contain 0000, which will be replaced with the actual number")
		'
		'cmdExit
		'
		Me.cmdExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
		Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdExit.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdExit.Location = New System.Drawing.Point(25, 592)
		Me.cmdExit.Margin = New System.Windows.Forms.Padding(4)
		Me.cmdExit.Name = "cmdExit"
		Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdExit.Size = New System.Drawing.Size(126, 72)
		Me.cmdExit.TabIndex = 3
		Me.cmdExit.Text = "Exit"
		Me.cmdExit.UseVisualStyleBackColor = True
		'
		'cmdGen
		'
		Me.cmdGen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdGen.BackColor = System.Drawing.SystemColors.Control
		Me.cmdGen.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdGen.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.cmdGen.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdGen.Location = New System.Drawing.Point(790, 385)
		Me.cmdGen.Margin = New System.Windows.Forms.Padding(4)
		Me.cmdGen.Name = "cmdGen"
		Me.cmdGen.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdGen.Size = New System.Drawing.Size(172, 54)
		Me.cmdGen.TabIndex = 2
		Me.cmdGen.Text = "Generate"
		Me.cmdGen.UseVisualStyleBackColor = True
		'
		'Label9
		'
		Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.Bottom
		Me.Label9.BackColor = System.Drawing.SystemColors.Control
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New System.Drawing.Point(191, 602)
		Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.Size = New System.Drawing.Size(650, 62)
		Me.Label9.TabIndex = 4
		Me.Label9.Text = "Loads source include, replaces variables, copies source template, changes the inc" & _
			"lude filename, saves everything out."
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(669, 26)
		Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(88, 21)
		Me.Label1.TabIndex = 1
		Me.Label1.Text = "Set:"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'TabControl1
		'
		Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.TabControl1.Controls.Add(Me.TabPage1)
		Me.TabControl1.Controls.Add(Me.TabPage2)
		Me.TabControl1.Location = New System.Drawing.Point(6, 44)
		Me.TabControl1.Margin = New System.Windows.Forms.Padding(4)
		Me.TabControl1.Name = "TabControl1"
		Me.TabControl1.SelectedIndex = 0
		Me.TabControl1.Size = New System.Drawing.Size(1045, 540)
		Me.TabControl1.TabIndex = 20
		'
		'TabPage1
		'
		Me.TabPage1.Controls.Add(Me.FrameAdd1)
		Me.TabPage1.Location = New System.Drawing.Point(4, 30)
		Me.TabPage1.Margin = New System.Windows.Forms.Padding(4)
		Me.TabPage1.Name = "TabPage1"
		Me.TabPage1.Padding = New System.Windows.Forms.Padding(4)
		Me.TabPage1.Size = New System.Drawing.Size(1037, 506)
		Me.TabPage1.TabIndex = 0
		Me.TabPage1.Text = "Add Item"
		'
		'FrameAdd1
		'
		Me.FrameAdd1.BackColor = System.Drawing.SystemColors.Control
		Me.FrameAdd1.Controls.Add(Me.cmdChooseTags)
		Me.FrameAdd1.Controls.Add(Me.txtTags)
		Me.FrameAdd1.Controls.Add(Me.txtPrefix)
		Me.FrameAdd1.Controls.Add(Me.txtNumber)
		Me.FrameAdd1.Controls.Add(Me.txtTitle)
		Me.FrameAdd1.Controls.Add(Me.cmdGen)
		Me.FrameAdd1.Controls.Add(Me.txtDate)
		Me.FrameAdd1.Controls.Add(Me.cmdNow)
		Me.FrameAdd1.Controls.Add(Me.txtStory)
		Me.FrameAdd1.Controls.Add(Me.lblTags)
		Me.FrameAdd1.Controls.Add(Me.Label2)
		Me.FrameAdd1.Controls.Add(Me.Label4)
		Me.FrameAdd1.Controls.Add(Me.Label5)
		Me.FrameAdd1.Controls.Add(Me.Label6)
		Me.FrameAdd1.Controls.Add(Me.LabelNews)
		Me.FrameAdd1.Cursor = System.Windows.Forms.Cursors.Default
		Me.FrameAdd1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FrameAdd1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FrameAdd1.Location = New System.Drawing.Point(9, 16)
		Me.FrameAdd1.Margin = New System.Windows.Forms.Padding(4)
		Me.FrameAdd1.Name = "FrameAdd1"
		Me.FrameAdd1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FrameAdd1.Size = New System.Drawing.Size(1030, 468)
		Me.FrameAdd1.TabIndex = 8
		'
		'cmdChooseTags
		'
		Me.cmdChooseTags.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdChooseTags.BackColor = System.Drawing.SystemColors.Control
		Me.cmdChooseTags.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdChooseTags.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.cmdChooseTags.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdChooseTags.Location = New System.Drawing.Point(184, 391)
		Me.cmdChooseTags.Margin = New System.Windows.Forms.Padding(4)
		Me.cmdChooseTags.Name = "cmdChooseTags"
		Me.cmdChooseTags.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdChooseTags.Size = New System.Drawing.Size(154, 54)
		Me.cmdChooseTags.TabIndex = 34
		Me.cmdChooseTags.Text = "Choose"
		Me.cmdChooseTags.UseVisualStyleBackColor = True
		'
		'txtPrefix
		'
		Me.txtPrefix.AcceptsReturn = True
		Me.txtPrefix.BackColor = System.Drawing.SystemColors.Window
		Me.txtPrefix.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPrefix.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.txtPrefix.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPrefix.Location = New System.Drawing.Point(186, 27)
		Me.txtPrefix.Margin = New System.Windows.Forms.Padding(4)
		Me.txtPrefix.MaxLength = 0
		Me.txtPrefix.Name = "txtPrefix"
		Me.txtPrefix.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPrefix.Size = New System.Drawing.Size(152, 29)
		Me.txtPrefix.TabIndex = 12
		Me.txtPrefix.Text = "news"
		'
		'txtNumber
		'
		Me.txtNumber.AcceptsReturn = True
		Me.txtNumber.BackColor = System.Drawing.SystemColors.Window
		Me.txtNumber.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtNumber.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.txtNumber.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtNumber.Location = New System.Drawing.Point(870, 68)
		Me.txtNumber.Margin = New System.Windows.Forms.Padding(4)
		Me.txtNumber.MaxLength = 0
		Me.txtNumber.Name = "txtNumber"
		Me.txtNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtNumber.Size = New System.Drawing.Size(92, 29)
		Me.txtNumber.TabIndex = 11
		Me.txtNumber.Text = "0000"
		Me.txtNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txtTitle
		'
		Me.txtTitle.AcceptsReturn = True
		Me.txtTitle.BackColor = System.Drawing.SystemColors.Window
		Me.txtTitle.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTitle.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.txtTitle.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTitle.Location = New System.Drawing.Point(186, 70)
		Me.txtTitle.Margin = New System.Windows.Forms.Padding(4)
		Me.txtTitle.MaxLength = 0
		Me.txtTitle.Name = "txtTitle"
		Me.txtTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTitle.Size = New System.Drawing.Size(466, 29)
		Me.txtTitle.TabIndex = 10
		Me.txtTitle.Text = "News Item Title"
		'
		'txtDate
		'
		Me.txtDate.AcceptsReturn = True
		Me.txtDate.BackColor = System.Drawing.SystemColors.Window
		Me.txtDate.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDate.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.txtDate.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDate.Location = New System.Drawing.Point(186, 112)
		Me.txtDate.Margin = New System.Windows.Forms.Padding(4)
		Me.txtDate.MaxLength = 0
		Me.txtDate.Name = "txtDate"
		Me.txtDate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDate.Size = New System.Drawing.Size(230, 29)
		Me.txtDate.TabIndex = 9
		'
		'cmdNow
		'
		Me.cmdNow.BackColor = System.Drawing.SystemColors.Control
		Me.cmdNow.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdNow.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.cmdNow.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdNow.Location = New System.Drawing.Point(440, 112)
		Me.cmdNow.Margin = New System.Windows.Forms.Padding(4)
		Me.cmdNow.Name = "cmdNow"
		Me.cmdNow.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdNow.Size = New System.Drawing.Size(84, 34)
		Me.cmdNow.TabIndex = 8
		Me.cmdNow.Text = "Now"
		Me.cmdNow.UseVisualStyleBackColor = True
		'
		'txtStory
		'
		Me.txtStory.AcceptsReturn = True
		Me.txtStory.BackColor = System.Drawing.SystemColors.Window
		Me.txtStory.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtStory.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.txtStory.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtStory.Location = New System.Drawing.Point(186, 156)
		Me.txtStory.Margin = New System.Windows.Forms.Padding(4)
		Me.txtStory.MaxLength = 0
		Me.txtStory.Multiline = True
		Me.txtStory.Name = "txtStory"
		Me.txtStory.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtStory.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtStory.Size = New System.Drawing.Size(776, 221)
		Me.txtStory.TabIndex = 7
		'
		'lblTags
		'
		Me.lblTags.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lblTags.AutoSize = True
		Me.lblTags.BackColor = System.Drawing.SystemColors.Control
		Me.lblTags.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTags.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.lblTags.ForeColor = System.Drawing.SystemColors.Highlight
		Me.lblTags.Location = New System.Drawing.Point(111, 406)
		Me.lblTags.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.lblTags.Name = "lblTags"
		Me.lblTags.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTags.Size = New System.Drawing.Size(43, 21)
		Me.lblTags.TabIndex = 38
		Me.lblTags.Text = "Tags:"
		Me.lblTags.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.Label2.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Label2.Location = New System.Drawing.Point(10, 30)
		Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(118, 21)
		Me.Label2.TabIndex = 17
		Me.Label2.Text = "Template prefix:"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(740, 72)
		Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(122, 21)
		Me.Label4.TabIndex = 16
		Me.Label4.Text = "Current Number:"
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.Label5.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Label5.Location = New System.Drawing.Point(116, 72)
		Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(42, 21)
		Me.Label5.TabIndex = 15
		Me.Label5.Text = "Title:"
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label6
		'
		Me.Label6.AutoSize = True
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.Label6.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Label6.Location = New System.Drawing.Point(111, 118)
		Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(45, 21)
		Me.Label6.TabIndex = 14
		Me.Label6.Text = "Date:"
		Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'LabelNews
		'
		Me.LabelNews.AutoSize = True
		Me.LabelNews.BackColor = System.Drawing.SystemColors.Control
		Me.LabelNews.Cursor = System.Windows.Forms.Cursors.Default
		Me.LabelNews.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.LabelNews.ForeColor = System.Drawing.SystemColors.Highlight
		Me.LabelNews.Location = New System.Drawing.Point(106, 158)
		Me.LabelNews.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.LabelNews.Name = "LabelNews"
		Me.LabelNews.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LabelNews.Size = New System.Drawing.Size(52, 21)
		Me.LabelNews.TabIndex = 13
		Me.LabelNews.Text = "News:"
		Me.LabelNews.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'TabPage2
		'
		Me.TabPage2.Controls.Add(Me.FrameSettings)
		Me.TabPage2.Location = New System.Drawing.Point(4, 30)
		Me.TabPage2.Margin = New System.Windows.Forms.Padding(4)
		Me.TabPage2.Name = "TabPage2"
		Me.TabPage2.Padding = New System.Windows.Forms.Padding(4)
		Me.TabPage2.Size = New System.Drawing.Size(1037, 506)
		Me.TabPage2.TabIndex = 1
		Me.TabPage2.Text = "Settings"
		'
		'FrameSettings
		'
		Me.FrameSettings.BackColor = System.Drawing.SystemColors.Control
		Me.FrameSettings.Controls.Add(Me.Label7)
		Me.FrameSettings.Controls.Add(Me.cmdRemove)
		Me.FrameSettings.Controls.Add(Me.cmdAdd)
		Me.FrameSettings.Controls.Add(Me.txtTagVar)
		Me.FrameSettings.Controls.Add(Me.txtSourceInclude2)
		Me.FrameSettings.Controls.Add(Me.txtTitleVar)
		Me.FrameSettings.Controls.Add(Me.txtDateVar)
		Me.FrameSettings.Controls.Add(Me.txtNumVar)
		Me.FrameSettings.Controls.Add(Me.txtStoryVar)
		Me.FrameSettings.Controls.Add(Me.txtSourceTemplate)
		Me.FrameSettings.Controls.Add(Me.txtSourceInclude)
		Me.FrameSettings.Controls.Add(Me.ListView1)
		Me.FrameSettings.Controls.Add(Me.Label24)
		Me.FrameSettings.Controls.Add(Me.Label23)
		Me.FrameSettings.Controls.Add(Me.Label17)
		Me.FrameSettings.Controls.Add(Me.Label16)
		Me.FrameSettings.Controls.Add(Me.Label15)
		Me.FrameSettings.Controls.Add(Me.Label14)
		Me.FrameSettings.Controls.Add(Me.Label3)
		Me.FrameSettings.Controls.Add(Me.Label8)
		Me.FrameSettings.Cursor = System.Windows.Forms.Cursors.Default
		Me.FrameSettings.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FrameSettings.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FrameSettings.Location = New System.Drawing.Point(15, 12)
		Me.FrameSettings.Margin = New System.Windows.Forms.Padding(4)
		Me.FrameSettings.Name = "FrameSettings"
		Me.FrameSettings.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FrameSettings.Size = New System.Drawing.Size(1010, 486)
		Me.FrameSettings.TabIndex = 22
		'
		'Label7
		'
		Me.Label7.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.Label7.Location = New System.Drawing.Point(20, 424)
		Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(846, 47)
		Me.Label7.TabIndex = 40
		Me.Label7.Text = resources.GetString("Label7.Text")
		'
		'cmdRemove
		'
		Me.cmdRemove.BackColor = System.Drawing.SystemColors.Control
		Me.cmdRemove.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdRemove.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.cmdRemove.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdRemove.Location = New System.Drawing.Point(874, 255)
		Me.cmdRemove.Margin = New System.Windows.Forms.Padding(4)
		Me.cmdRemove.Name = "cmdRemove"
		Me.cmdRemove.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdRemove.Size = New System.Drawing.Size(114, 42)
		Me.cmdRemove.TabIndex = 39
		Me.cmdRemove.Text = "Remove"
		Me.cmdRemove.UseVisualStyleBackColor = True
		'
		'cmdAdd
		'
		Me.cmdAdd.BackColor = System.Drawing.SystemColors.Control
		Me.cmdAdd.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdAdd.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.cmdAdd.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdAdd.Location = New System.Drawing.Point(874, 190)
		Me.cmdAdd.Margin = New System.Windows.Forms.Padding(4)
		Me.cmdAdd.Name = "cmdAdd"
		Me.cmdAdd.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdAdd.Size = New System.Drawing.Size(114, 42)
		Me.cmdAdd.TabIndex = 39
		Me.cmdAdd.Text = "Add"
		Me.cmdAdd.UseVisualStyleBackColor = True
		'
		'txtSourceTemplate
		'
		Me.txtSourceTemplate.AcceptsReturn = True
		Me.txtSourceTemplate.BackColor = System.Drawing.SystemColors.Window
		Me.txtSourceTemplate.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSourceTemplate.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.txtSourceTemplate.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSourceTemplate.Location = New System.Drawing.Point(201, 34)
		Me.txtSourceTemplate.Margin = New System.Windows.Forms.Padding(4)
		Me.txtSourceTemplate.MaxLength = 0
		Me.txtSourceTemplate.Name = "txtSourceTemplate"
		Me.txtSourceTemplate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSourceTemplate.Size = New System.Drawing.Size(211, 29)
		Me.txtSourceTemplate.TabIndex = 20
		Me.txtSourceTemplate.Text = "news0000.template"
		'
		'ListView1
		'
		Me.ListView1.BackColor = System.Drawing.SystemColors.Window
		Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me._ListView1_ColumnHeader_1, Me._ListView1_ColumnHeader_2, Me._ListView1_ColumnHeader_3, Me._ListView1_ColumnHeader_4, Me._ListView1_ColumnHeader_5})
		Me.ListView1.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.ListView1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.ListView1.FullRowSelect = True
		Me.ListView1.LabelEdit = True
		Me.ListView1.Location = New System.Drawing.Point(24, 190)
		Me.ListView1.Margin = New System.Windows.Forms.Padding(4)
		Me.ListView1.Name = "ListView1"
		Me.ListView1.Size = New System.Drawing.Size(840, 209)
		Me.ListView1.TabIndex = 37
		Me.ListView1.UseCompatibleStateImageBehavior = False
		Me.ListView1.View = System.Windows.Forms.View.Details
		'
		'_ListView1_ColumnHeader_1
		'
		Me._ListView1_ColumnHeader_1.Text = "Include filename"
		Me._ListView1_ColumnHeader_1.Width = 150
		'
		'_ListView1_ColumnHeader_2
		'
		Me._ListView1_ColumnHeader_2.Text = "Outer Template"
		Me._ListView1_ColumnHeader_2.Width = 158
		'
		'_ListView1_ColumnHeader_3
		'
		Me._ListView1_ColumnHeader_3.Text = "Inner Template"
		Me._ListView1_ColumnHeader_3.Width = 150
		'
		'_ListView1_ColumnHeader_4
		'
		Me._ListView1_ColumnHeader_4.Text = "Tags"
		Me._ListView1_ColumnHeader_4.Width = 159
		'
		'_ListView1_ColumnHeader_5
		'
		Me._ListView1_ColumnHeader_5.Text = "Item Count"
		Me._ListView1_ColumnHeader_5.Width = 83
		'
		'Label24
		'
		Me.Label24.AutoSize = True
		Me.Label24.BackColor = System.Drawing.SystemColors.Control
		Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label24.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.Label24.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label24.Location = New System.Drawing.Point(730, 78)
		Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label24.Name = "Label24"
		Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label24.Size = New System.Drawing.Size(43, 21)
		Me.Label24.TabIndex = 36
		Me.Label24.Text = "Tags:"
		Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label23
		'
		Me.Label23.AutoSize = True
		Me.Label23.BackColor = System.Drawing.SystemColors.Control
		Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label23.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label23.Location = New System.Drawing.Point(110, 118)
		Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label23.Name = "Label23"
		Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label23.Size = New System.Drawing.Size(63, 21)
		Me.Label23.TabIndex = 32
		Me.Label23.Text = "Include:"
		Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label17
		'
		Me.Label17.AutoSize = True
		Me.Label17.BackColor = System.Drawing.SystemColors.Control
		Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label17.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.Label17.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label17.Location = New System.Drawing.Point(430, 39)
		Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label17.Name = "Label17"
		Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label17.Size = New System.Drawing.Size(91, 21)
		Me.Label17.TabIndex = 30
		Me.Label17.Text = "Current No:"
		Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label16
		'
		Me.Label16.AutoSize = True
		Me.Label16.BackColor = System.Drawing.SystemColors.Control
		Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label16.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.Label16.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label16.Location = New System.Drawing.Point(494, 78)
		Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label16.Name = "Label16"
		Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label16.Size = New System.Drawing.Size(42, 21)
		Me.Label16.TabIndex = 29
		Me.Label16.Text = "Title:"
		Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label15
		'
		Me.Label15.AutoSize = True
		Me.Label15.BackColor = System.Drawing.SystemColors.Control
		Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label15.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.Label15.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label15.Location = New System.Drawing.Point(489, 118)
		Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label15.Name = "Label15"
		Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label15.Size = New System.Drawing.Size(45, 21)
		Me.Label15.TabIndex = 28
		Me.Label15.Text = "Date:"
		Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label14
		'
		Me.Label14.AutoSize = True
		Me.Label14.BackColor = System.Drawing.SystemColors.Control
		Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label14.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.Label14.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label14.Location = New System.Drawing.Point(729, 39)
		Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label14.Name = "Label14"
		Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label14.Size = New System.Drawing.Size(52, 21)
		Me.Label14.TabIndex = 27
		Me.Label14.Text = "News:"
		Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(15, 39)
		Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(127, 21)
		Me.Label3.TabIndex = 22
		Me.Label3.Text = "Source Template:"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label8
		'
		Me.Label8.AutoSize = True
		Me.Label8.BackColor = System.Drawing.SystemColors.Control
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(110, 78)
		Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(63, 21)
		Me.Label8.TabIndex = 21
		Me.Label8.Text = "Include:"
		Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'cmdNewSet
		'
		Me.cmdNewSet.Location = New System.Drawing.Point(954, 18)
		Me.cmdNewSet.Margin = New System.Windows.Forms.Padding(4)
		Me.cmdNewSet.Name = "cmdNewSet"
		Me.cmdNewSet.Size = New System.Drawing.Size(112, 40)
		Me.cmdNewSet.TabIndex = 21
		Me.cmdNewSet.Text = "New Set"
		Me.cmdNewSet.UseVisualStyleBackColor = True
		'
		'frmContentCreator
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(1071, 677)
		Me.Controls.Add(Me.cmdNewSet)
		Me.Controls.Add(Me.Combo1)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.TabControl1)
		Me.Controls.Add(Me.cmdExit)
		Me.Controls.Add(Me.Label9)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Segoe UI", 12.0!)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Location = New System.Drawing.Point(2, 22)
		Me.Margin = New System.Windows.Forms.Padding(4)
		Me.MaximizeBox = False
		Me.MinimumSize = New System.Drawing.Size(1087, 650)
		Me.Name = "frmContentCreator"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text = "Content Creator"
		Me.TabControl1.ResumeLayout(False)
		Me.TabPage1.ResumeLayout(False)
		Me.FrameAdd1.ResumeLayout(False)
		Me.FrameAdd1.PerformLayout()
		Me.TabPage2.ResumeLayout(False)
		Me.FrameSettings.ResumeLayout(False)
		Me.FrameSettings.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
	Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
	Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
	Public WithEvents FrameAdd1 As System.Windows.Forms.Panel
	Public WithEvents cmdChooseTags As System.Windows.Forms.Button
	Public WithEvents txtTags As System.Windows.Forms.TextBox
	Public WithEvents txtPrefix As System.Windows.Forms.TextBox
	Public WithEvents txtNumber As System.Windows.Forms.TextBox
	Public WithEvents txtTitle As System.Windows.Forms.TextBox
	Public WithEvents txtDate As System.Windows.Forms.TextBox
	Public WithEvents cmdNow As System.Windows.Forms.Button
	Public WithEvents txtStory As System.Windows.Forms.TextBox
	Public WithEvents lblTags As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents LabelNews As System.Windows.Forms.Label
	Public WithEvents FrameSettings As System.Windows.Forms.Panel
	Public WithEvents cmdAdd As System.Windows.Forms.Button
	Public WithEvents txtTagVar As System.Windows.Forms.TextBox
	Public WithEvents txtSourceInclude2 As System.Windows.Forms.TextBox
	Public WithEvents txtTitleVar As System.Windows.Forms.TextBox
	Public WithEvents txtDateVar As System.Windows.Forms.TextBox
	Public WithEvents txtNumVar As System.Windows.Forms.TextBox
	Public WithEvents txtStoryVar As System.Windows.Forms.TextBox
	Public WithEvents txtSourceTemplate As System.Windows.Forms.TextBox
	Public WithEvents txtSourceInclude As System.Windows.Forms.TextBox
	Public WithEvents ListView1 As System.Windows.Forms.ListView
	Public WithEvents _ListView1_ColumnHeader_1 As System.Windows.Forms.ColumnHeader
	Public WithEvents _ListView1_ColumnHeader_2 As System.Windows.Forms.ColumnHeader
	Public WithEvents _ListView1_ColumnHeader_3 As System.Windows.Forms.ColumnHeader
	Public WithEvents _ListView1_ColumnHeader_4 As System.Windows.Forms.ColumnHeader
	Public WithEvents _ListView1_ColumnHeader_5 As System.Windows.Forms.ColumnHeader
	Public WithEvents Label24 As System.Windows.Forms.Label
	Public WithEvents Label23 As System.Windows.Forms.Label
	Public WithEvents Label17 As System.Windows.Forms.Label
	Public WithEvents Label16 As System.Windows.Forms.Label
	Public WithEvents Label15 As System.Windows.Forms.Label
	Public WithEvents Label14 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents cmdNewSet As System.Windows.Forms.Button
	Public WithEvents cmdRemove As System.Windows.Forms.Button
	Friend WithEvents Label7 As System.Windows.Forms.Label
#End Region 
End Class
