<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLibraryRefreshLocations
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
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
        Me.btnBegin = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.ctxsOptions = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctxsOptionsSelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxsOptionsEnableRefresh = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxsOptionsDisableRefresh = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxsOptionsRemoveSelected = New System.Windows.Forms.ToolStripMenuItem()
        Me.lvLibraryRefreshLocations = New ReorderableListView()
        Me.colLocation = New System.Windows.Forms.ColumnHeader()
        Me.chkVacuumLibrary = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkZapLibrary = New System.Windows.Forms.CheckBox()
        Me.ctxsOptions.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnBegin
        '
        Me.btnBegin.Location = New System.Drawing.Point(165, 238)
        Me.btnBegin.Name = "btnBegin"
        Me.btnBegin.Size = New System.Drawing.Size(75, 23)
        Me.btnBegin.TabIndex = 1
        Me.btnBegin.Text = "Begin"
        Me.btnBegin.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(258, 238)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'ctxsOptions
        '
        Me.ctxsOptions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxsOptionsSelectAll, Me.ctxsOptionsEnableRefresh, Me.ctxsOptionsDisableRefresh, Me.ctxsOptionsRemoveSelected})
        Me.ctxsOptions.Name = "ctxsOptions"
        Me.ctxsOptions.Size = New System.Drawing.Size(165, 92)
        '
        'ctxsOptionsSelectAll
        '
        Me.ctxsOptionsSelectAll.Name = "ctxsOptionsSelectAll"
        Me.ctxsOptionsSelectAll.Size = New System.Drawing.Size(164, 22)
        Me.ctxsOptionsSelectAll.Text = "Select All Items"
        '
        'ctxsOptionsEnableRefresh
        '
        Me.ctxsOptionsEnableRefresh.Name = "ctxsOptionsEnableRefresh"
        Me.ctxsOptionsEnableRefresh.Size = New System.Drawing.Size(164, 22)
        Me.ctxsOptionsEnableRefresh.Text = "Enable Refreshing"
        '
        'ctxsOptionsDisableRefresh
        '
        Me.ctxsOptionsDisableRefresh.Name = "ctxsOptionsDisableRefresh"
        Me.ctxsOptionsDisableRefresh.Size = New System.Drawing.Size(164, 22)
        Me.ctxsOptionsDisableRefresh.Text = "Disable Refreshing"
        '
        'ctxsOptionsRemoveSelected
        '
        Me.ctxsOptionsRemoveSelected.Name = "ctxsOptionsRemoveSelected"
        Me.ctxsOptionsRemoveSelected.Size = New System.Drawing.Size(164, 22)
        Me.ctxsOptionsRemoveSelected.Text = "Remove Selected"
        '
        'lvLibraryRefreshLocations
        '
        Me.lvLibraryRefreshLocations.CheckBoxes = True
        Me.lvLibraryRefreshLocations.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colLocation})
        Me.lvLibraryRefreshLocations.ContextMenuStrip = Me.ctxsOptions
        Me.lvLibraryRefreshLocations.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvLibraryRefreshLocations.FullRowSelect = True
        Me.lvLibraryRefreshLocations.SetSuspended(False)
        Me.lvLibraryRefreshLocations.Location = New System.Drawing.Point(1, 2)
        Me.lvLibraryRefreshLocations.Name = "lvLibraryRefreshLocations"
        Me.lvLibraryRefreshLocations.SetAnchorIndex(0)
        Me.lvLibraryRefreshLocations.SetDragging(False)
        Me.lvLibraryRefreshLocations.Size = New System.Drawing.Size(499, 222)
        Me.lvLibraryRefreshLocations.TabIndex = 0
        Me.lvLibraryRefreshLocations.UseCompatibleStateImageBehavior = False
        Me.lvLibraryRefreshLocations.View = System.Windows.Forms.View.Details
        '
        'colLocation
        '
        Me.colLocation.Text = "Library Location"
        Me.colLocation.Width = 467
        '
        'chkVacuumLibrary
        '
        Me.chkVacuumLibrary.AutoSize = True
        Me.chkVacuumLibrary.Location = New System.Drawing.Point(12, 242)
        Me.chkVacuumLibrary.Name = "chkVacuumLibrary"
        Me.chkVacuumLibrary.Size = New System.Drawing.Size(99, 17)
        Me.chkVacuumLibrary.TabIndex = 4
        Me.chkVacuumLibrary.Text = "Vacuum Library"
        Me.chkVacuumLibrary.UseVisualStyleBackColor = True
        '
        'chkZapLibrary
        '
        Me.chkZapLibrary.AutoSize = True
        Me.chkZapLibrary.Location = New System.Drawing.Point(391, 242)
        Me.chkZapLibrary.Name = "chkZapLibrary"
        Me.chkZapLibrary.Size = New System.Drawing.Size(79, 17)
        Me.chkZapLibrary.TabIndex = 5
        Me.chkZapLibrary.Text = "Zap Library"
        Me.chkZapLibrary.UseVisualStyleBackColor = True
        '
        'frmLibraryRefreshLocations
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(502, 273)
        Me.Controls.Add(Me.chkZapLibrary)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.chkVacuumLibrary)
        Me.Controls.Add(Me.btnBegin)
        Me.Controls.Add(Me.lvLibraryRefreshLocations)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmLibraryRefreshLocations"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Select Locations to Refresh"
        Me.ctxsOptions.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lvLibraryRefreshLocations As ReorderableListView
    Friend WithEvents btnBegin As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents colLocation As System.Windows.Forms.ColumnHeader
    Friend WithEvents ctxsOptions As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ctxsOptionsRemoveSelected As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkVacuumLibrary As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ctxsOptionsSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxsOptionsEnableRefresh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxsOptionsDisableRefresh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkZapLibrary As System.Windows.Forms.CheckBox
End Class
