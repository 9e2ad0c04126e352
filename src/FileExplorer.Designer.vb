<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FileExplorer
    Inherits System.Windows.Forms.Form

    'FileExplorer overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ctxsFileExplorer = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ExpandAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CollapseAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadAllFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenInExplorerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiRemoveEmptyFolders = New System.Windows.Forms.ToolStripMenuItem()
        Me.TestExceptionHandlerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExpTree1 = New ExpTreeLib.ExpTree()
        Me.ClsGradientPanel1 = New GradientLabelPanel()
        Me.btnJumpToWorkingFolder = New System.Windows.Forms.Button()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ctxsFileExplorer.SuspendLayout()
        Me.ClsGradientPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ctxsFileExplorer
        '
        Me.ctxsFileExplorer.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExpandAllToolStripMenuItem, Me.CollapseAllToolStripMenuItem, Me.LoadAllFilesToolStripMenuItem, Me.OpenInExplorerToolStripMenuItem, Me.tsmiRemoveEmptyFolders, Me.TestExceptionHandlerToolStripMenuItem})
        Me.ctxsFileExplorer.Name = "ContextMenuStrip1"
        Me.ctxsFileExplorer.Size = New System.Drawing.Size(194, 136)
        '
        'ExpandAllToolStripMenuItem
        '
        Me.ExpandAllToolStripMenuItem.Name = "ExpandAllToolStripMenuItem"
        Me.ExpandAllToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.ExpandAllToolStripMenuItem.Text = "Expand All"
        '
        'CollapseAllToolStripMenuItem
        '
        Me.CollapseAllToolStripMenuItem.Name = "CollapseAllToolStripMenuItem"
        Me.CollapseAllToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.CollapseAllToolStripMenuItem.Text = "Collapse All"
        '
        'LoadAllFilesToolStripMenuItem
        '
        Me.LoadAllFilesToolStripMenuItem.Name = "LoadAllFilesToolStripMenuItem"
        Me.LoadAllFilesToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.LoadAllFilesToolStripMenuItem.Text = "Load All Files"
        '
        'OpenInExplorerToolStripMenuItem
        '
        Me.OpenInExplorerToolStripMenuItem.Name = "OpenInExplorerToolStripMenuItem"
        Me.OpenInExplorerToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.OpenInExplorerToolStripMenuItem.Text = "Open In Explorer"
        '
        'tsmiRemoveEmptyFolders
        '
        Me.tsmiRemoveEmptyFolders.Name = "tsmiRemoveEmptyFolders"
        Me.tsmiRemoveEmptyFolders.Size = New System.Drawing.Size(193, 22)
        Me.tsmiRemoveEmptyFolders.Text = "Remove Empty Folders"
        '
        'TestExceptionHandlerToolStripMenuItem
        '
        Me.TestExceptionHandlerToolStripMenuItem.Name = "TestExceptionHandlerToolStripMenuItem"
        Me.TestExceptionHandlerToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.TestExceptionHandlerToolStripMenuItem.Text = "Test Exception Handler"
        Me.TestExceptionHandlerToolStripMenuItem.Visible = False
        '
        'ExpTree1
        '
        Me.ExpTree1.AllowFolderRename = False
        Me.ExpTree1.ContextMenuStrip = Me.ctxsFileExplorer
        Me.ExpTree1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExpTree1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ExpTree1.Location = New System.Drawing.Point(0, 31)
        Me.ExpTree1.Name = "ExpTree1"
        Me.ExpTree1.ShowHiddenFolders = False
        Me.ExpTree1.ShowRootLines = False
        Me.ExpTree1.Size = New System.Drawing.Size(264, 491)
        Me.ExpTree1.StartUpDirectory = ExpTreeLib.ExpTree.StartDir.Desktop
        Me.ExpTree1.TabIndex = 1
        Me.ExpTree1.UseWindowsContextMenu = False
        '
        'ClsGradientPanel1
        '
        Me.ClsGradientPanel1.SetText(String.Empty)
        Me.ClsGradientPanel1.SetTextColor(System.Drawing.SystemColors.ControlDarkDark)
        Me.ClsGradientPanel1.SetTextFont(New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)))
        Me.ClsGradientPanel1.SetTextOffsetY(0)
        Me.ClsGradientPanel1.Controls.Add(Me.btnJumpToWorkingFolder)
        Me.ClsGradientPanel1.Controls.Add(Me.btnRefresh)
        Me.ClsGradientPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.ClsGradientPanel1.ForeColor = System.Drawing.Color.Silver
        Me.ClsGradientPanel1.SetGradientAngle(0!)
        Me.ClsGradientPanel1.SetLayoutSuspended(False)
        Me.ClsGradientPanel1.Location = New System.Drawing.Point(0, 0)
        Me.ClsGradientPanel1.Name = "ClsGradientPanel1"
        Me.ClsGradientPanel1.Size = New System.Drawing.Size(264, 31)
        Me.ClsGradientPanel1.TabIndex = 2
        '
        'btnJumpToWorkingFolder
        '
        Me.btnJumpToWorkingFolder.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnJumpToWorkingFolder.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnJumpToWorkingFolder.Location = New System.Drawing.Point(94, 4)
        Me.btnJumpToWorkingFolder.Name = "btnJumpToWorkingFolder"
        Me.btnJumpToWorkingFolder.Size = New System.Drawing.Size(161, 23)
        Me.btnJumpToWorkingFolder.TabIndex = 1
        Me.btnJumpToWorkingFolder.Text = "Jump To Working Folder"
        Me.btnJumpToWorkingFolder.UseVisualStyleBackColor = True
        Me.btnJumpToWorkingFolder.Visible = False
        '
        'btnRefresh
        '
        Me.btnRefresh.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRefresh.Location = New System.Drawing.Point(3, 4)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(81, 23)
        Me.btnRefresh.TabIndex = 0
        Me.btnRefresh.Text = "Refresh"
        Me.ToolTip1.SetToolTip(Me.btnRefresh, "Click this button to reload all files and folders.")
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'FileExplorer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(264, 522)
        Me.Controls.Add(Me.ExpTree1)
        Me.Controls.Add(Me.ClsGradientPanel1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.Name = "FileExplorer"
        Me.ShowIcon = False
        Me.Text = "File Explorer"
        Me.ctxsFileExplorer.ResumeLayout(False)
        Me.ClsGradientPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ctxsFileExplorer As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents LoadAllFilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExpandAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CollapseAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenInExplorerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClsGradientPanel1 As GradientLabelPanel
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents ExpTree1 As ExpTreeLib.ExpTree
    Friend WithEvents btnJumpToWorkingFolder As System.Windows.Forms.Button
    Friend WithEvents tsmiRemoveEmptyFolders As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TestExceptionHandlerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
