' Holds the designer-generated part of the main form: the constructor builds its controls through
' InitializeComponent, Dispose releases the designer's component container, and the fields declare
' the File menu items, separators, state flags and command-line usage text.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' The container is released only on explicit disposal, not from a finalizer, and only if
        ' the designer created one; MyBase.Dispose runs in every case.
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Unlike the menu items, the tooltip is declared without WithEvents, so no Handles clause can
    ''' attach to its events.
    ''' </summary>
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents mnuNewProject As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOpenProject As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents pbarproj As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuSaveProject As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSaveProjectAs As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents pbarfile As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuQuit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuRescan As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuNewTemplate As System.Windows.Forms.ToolStripMenuItem

    Private Const Modulename$ = "frmMain"

    Dim SuppressChange           As Boolean


    Dim UploadError              As Boolean 'account for no project when attempting upload/upload during update

    Dim StopUploading            As Boolean
    Dim StopCompiling            As Boolean


    Private SelectedItemKey As String = ""

    Private TopItemKey As String = ""

    ''' <summary>
    ''' The /AUTO switch takes one project file; the optional /GEN switch may be followed by several
    ''' template files.
    ''' </summary>
    Private UsageString As String = "Usage: yGen2 /AUTO project.ygen2 [/GEN TemplateFile1 TemplateFile2 ...]"
    Private RunOnExit As String 'global so the value can be checked when the main loop completes
End Class
