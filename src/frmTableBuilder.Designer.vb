<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTableBuilder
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
	Public WithEvents txtCellFormat As System.Windows.Forms.TextBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents txtTableSettings As System.Windows.Forms.TextBox
	Public WithEvents txtCols As System.Windows.Forms.TextBox
	Public WithEvents txtRows As System.Windows.Forms.TextBox
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label


	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer. Do not modify it
	'using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
Me.txtCellFormat = New System.Windows.Forms.TextBox()
Me.cmdCancel = New System.Windows.Forms.Button()
Me.cmdOK = New System.Windows.Forms.Button()
Me.txtTableSettings = New System.Windows.Forms.TextBox()
Me.txtCols = New System.Windows.Forms.TextBox()
Me.txtRows = New System.Windows.Forms.TextBox()
Me.Label4 = New System.Windows.Forms.Label()
Me.Label3 = New System.Windows.Forms.Label()
Me.Label2 = New System.Windows.Forms.Label()
Me.Label1 = New System.Windows.Forms.Label()
Me.TrackBarCols = New System.Windows.Forms.TrackBar()
Me.TrackBarRows = New System.Windows.Forms.TrackBar()
CType(Me.TrackBarCols, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.TrackBarRows, System.ComponentModel.ISupportInitialize).BeginInit()
Me.SuspendLayout()
'
'txtCellFormat
'
Me.txtCellFormat.AcceptsReturn = True
Me.txtCellFormat.BackColor = System.Drawing.SystemColors.Window
Me.txtCellFormat.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtCellFormat.Font = New System.Drawing.Font("Segoe UI", 12.0!)
Me.txtCellFormat.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtCellFormat.Location = New System.Drawing.Point(284, 62)
Me.txtCellFormat.MaxLength = 0
Me.txtCellFormat.Name = "txtCellFormat"
Me.txtCellFormat.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtCellFormat.Size = New System.Drawing.Size(241, 29)
Me.txtCellFormat.TabIndex = 10
Me.txtCellFormat.Text = "align=left valign=top"
'
'cmdCancel
'
Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdCancel.Font = New System.Drawing.Font("Segoe UI", 12.0!)
Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdCancel.Location = New System.Drawing.Point(12, 235)
Me.cmdCancel.Name = "cmdCancel"
Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdCancel.Size = New System.Drawing.Size(89, 45)
Me.cmdCancel.TabIndex = 9
Me.cmdCancel.Text = "Cancel"
Me.cmdCancel.UseVisualStyleBackColor = True
'
'cmdOK
'
Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdOK.Font = New System.Drawing.Font("Segoe UI", 12.0!)
Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdOK.Location = New System.Drawing.Point(442, 235)
Me.cmdOK.Name = "cmdOK"
Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdOK.Size = New System.Drawing.Size(97, 45)
Me.cmdOK.TabIndex = 8
Me.cmdOK.Text = "OK"
Me.cmdOK.UseVisualStyleBackColor = True
'
'txtTableSettings
'
Me.txtTableSettings.AcceptsReturn = True
Me.txtTableSettings.BackColor = System.Drawing.SystemColors.Window
Me.txtTableSettings.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtTableSettings.Font = New System.Drawing.Font("Segoe UI", 12.0!)
Me.txtTableSettings.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtTableSettings.Location = New System.Drawing.Point(194, 15)
Me.txtTableSettings.MaxLength = 0
Me.txtTableSettings.Name = "txtTableSettings"
Me.txtTableSettings.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtTableSettings.Size = New System.Drawing.Size(331, 29)
Me.txtTableSettings.TabIndex = 4
Me.txtTableSettings.Text = "Border=0 Width=100% cellpadding=5 cellspacing=0"
'
'txtCols
'
Me.txtCols.AcceptsReturn = True
Me.txtCols.BackColor = System.Drawing.SystemColors.Window
Me.txtCols.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtCols.Font = New System.Drawing.Font("Segoe UI", 12.0!)
Me.txtCols.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtCols.Location = New System.Drawing.Point(166, 127)
Me.txtCols.MaxLength = 0
Me.txtCols.Name = "txtCols"
Me.txtCols.ReadOnly = True
Me.txtCols.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtCols.Size = New System.Drawing.Size(40, 29)
Me.txtCols.TabIndex = 3
Me.txtCols.Text = "1"
Me.txtCols.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
'
'txtRows
'
Me.txtRows.AcceptsReturn = True
Me.txtRows.BackColor = System.Drawing.SystemColors.Window
Me.txtRows.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtRows.Font = New System.Drawing.Font("Segoe UI", 12.0!)
Me.txtRows.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtRows.Location = New System.Drawing.Point(344, 127)
Me.txtRows.MaxLength = 0
Me.txtRows.Name = "txtRows"
Me.txtRows.ReadOnly = True
Me.txtRows.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtRows.Size = New System.Drawing.Size(37, 29)
Me.txtRows.TabIndex = 2
Me.txtRows.Text = "1"
Me.txtRows.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
'
'Label4
'
Me.Label4.BackColor = System.Drawing.SystemColors.Control
Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!)
Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label4.Location = New System.Drawing.Point(41, 65)
Me.Label4.Name = "Label4"
Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label4.Size = New System.Drawing.Size(229, 46)
Me.Label4.TabIndex = 11
Me.Label4.Text = "Cell format string:"
Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'Label3
'
Me.Label3.BackColor = System.Drawing.SystemColors.Control
Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!)
Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label3.Location = New System.Drawing.Point(274, 128)
Me.Label3.Name = "Label3"
Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label3.Size = New System.Drawing.Size(64, 28)
Me.Label3.TabIndex = 7
Me.Label3.Text = "Rows:"
Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'Label2
'
Me.Label2.BackColor = System.Drawing.SystemColors.Control
Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!)
Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label2.Location = New System.Drawing.Point(91, 130)
Me.Label2.Name = "Label2"
Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label2.Size = New System.Drawing.Size(69, 19)
Me.Label2.TabIndex = 6
Me.Label2.Text = "Cols:"
Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'Label1
'
Me.Label1.BackColor = System.Drawing.SystemColors.Control
Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!)
Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label1.Location = New System.Drawing.Point(8, 18)
Me.Label1.Name = "Label1"
Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label1.Size = New System.Drawing.Size(172, 46)
Me.Label1.TabIndex = 5
Me.Label1.Text = "Table format string:"
Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'TrackBarCols
'
Me.TrackBarCols.Location = New System.Drawing.Point(95, 162)
Me.TrackBarCols.Minimum = 1
Me.TrackBarCols.Name = "TrackBarCols"
Me.TrackBarCols.Size = New System.Drawing.Size(120, 45)
Me.TrackBarCols.TabIndex = 12
Me.TrackBarCols.Value = 1
'
'TrackBarRows
'
Me.TrackBarRows.Location = New System.Drawing.Point(387, 110)
Me.TrackBarRows.Minimum = 1
Me.TrackBarRows.Name = "TrackBarRows"
Me.TrackBarRows.Orientation = System.Windows.Forms.Orientation.Vertical
Me.TrackBarRows.Size = New System.Drawing.Size(45, 104)
Me.TrackBarRows.TabIndex = 13
Me.TrackBarRows.Value = 1
'
'frmTableBuilder
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.BackColor = System.Drawing.SystemColors.Control
Me.ClientSize = New System.Drawing.Size(551, 288)
Me.Controls.Add(Me.TrackBarRows)
Me.Controls.Add(Me.TrackBarCols)
Me.Controls.Add(Me.txtCellFormat)
Me.Controls.Add(Me.cmdCancel)
Me.Controls.Add(Me.cmdOK)
Me.Controls.Add(Me.txtTableSettings)
Me.Controls.Add(Me.txtCols)
Me.Controls.Add(Me.txtRows)
Me.Controls.Add(Me.Label4)
Me.Controls.Add(Me.Label3)
Me.Controls.Add(Me.Label2)
Me.Controls.Add(Me.Label1)
Me.Cursor = System.Windows.Forms.Cursors.Default
Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
Me.Location = New System.Drawing.Point(4, 23)
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.Name = "frmTableBuilder"
Me.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
Me.Text = "Form1"
CType(Me.TrackBarCols, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.TrackBarRows, System.ComponentModel.ISupportInitialize).EndInit()
Me.ResumeLayout(False)
Me.PerformLayout()

End Sub
	Friend WithEvents TrackBarCols As System.Windows.Forms.TrackBar
	Friend WithEvents TrackBarRows As System.Windows.Forms.TrackBar
#End Region
End Class
