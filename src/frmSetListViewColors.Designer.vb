<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmSetListViewColors
	Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()>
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
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponent()
		Dim TreeViewItem1 As String() = {"Genre", "Genre", "Genre"}
		Dim TreeViewItem2 As String() = {"Genre", "Track Title", "Genre"}
		Dim TreeViewItem3 As String() = {"Genre", "Album", "Genre"}
		Dim TreeViewItem4 As String() = {"Genre", "Year", "Genre"}
		Dim TreeViewItem5 As String() = {"Genre", "Track", "Genre"}
		Dim TreeViewItem6 As String() = {"Genre", "Time", "Genre"}
		Dim TreeViewItem7 As String() = {"Genre", "Bit rate", "Genre"}
		Dim TreeViewItem8 As String() = {"Genre", "Rating", "Genre"}
		Dim TreeViewItem9 As String() = {"Genre", "Play count", "Genre"}
		Dim TreeViewItem10 As String() = {"Genre", "Last played", "Genre"}
		Me.grdPnlBackground = New GradientLabelPanel()
		Me.btnSetBackgroundColor = New System.Windows.Forms.Button()
		Me.chkShowGridLines = New System.Windows.Forms.CheckBox()
		Me.lvSampleList = New System.Windows.Forms.ListView()
		Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
		Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
		Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
		Me.btnSetTextColor = New System.Windows.Forms.Button()
		Me.btnCancel = New System.Windows.Forms.Button()
		Me.btnOk = New System.Windows.Forms.Button()
		Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
		Me.btnDefaults = New System.Windows.Forms.Button()
		Me.grdPnlBackground.SuspendLayout()
		Me.SuspendLayout()
		'
		'grdPnlBackground
		'
		Me.grdPnlBackground.BackColor = System.Drawing.Color.Silver
		Me.grdPnlBackground.SetText(String.Empty)
		Me.grdPnlBackground.SetTextColor(System.Drawing.Color.Silver)
		Me.grdPnlBackground.SetTextFont(New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)))
		Me.grdPnlBackground.SetTextOffsetY(0)
		Me.grdPnlBackground.Controls.Add(Me.btnDefaults)
		Me.grdPnlBackground.Controls.Add(Me.btnSetBackgroundColor)
		Me.grdPnlBackground.Controls.Add(Me.chkShowGridLines)
		Me.grdPnlBackground.Controls.Add(Me.lvSampleList)
		Me.grdPnlBackground.Controls.Add(Me.btnSetTextColor)
		Me.grdPnlBackground.Controls.Add(Me.btnCancel)
		Me.grdPnlBackground.Controls.Add(Me.btnOk)
		Me.grdPnlBackground.Dock = System.Windows.Forms.DockStyle.Fill
		Me.grdPnlBackground.ForeColor = System.Drawing.Color.DarkGray
		Me.grdPnlBackground.SetGradientAngle(90.0!)
		Me.grdPnlBackground.SetLayoutSuspended(False)
		Me.grdPnlBackground.Location = New System.Drawing.Point(0, 0)
		Me.grdPnlBackground.Name = "grdPnlBackground"
		Me.grdPnlBackground.Size = New System.Drawing.Size(485, 288)
		Me.grdPnlBackground.TabIndex = 11
		'
		'btnSetBackgroundColor
		'
		Me.btnSetBackgroundColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnSetBackgroundColor.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnSetBackgroundColor.Location = New System.Drawing.Point(119, 221)
		Me.btnSetBackgroundColor.Name = "btnSetBackgroundColor"
		Me.btnSetBackgroundColor.Size = New System.Drawing.Size(141, 23)
		Me.btnSetBackgroundColor.TabIndex = 3
		Me.btnSetBackgroundColor.Text = "Set Background Color"
		Me.btnSetBackgroundColor.UseVisualStyleBackColor = True
		'
		'chkShowGridLines
		'
		Me.chkShowGridLines.AutoSize = True
		Me.chkShowGridLines.BackColor = System.Drawing.Color.Transparent
		Me.chkShowGridLines.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkShowGridLines.Location = New System.Drawing.Point(370, 224)
		Me.chkShowGridLines.Name = "chkShowGridLines"
		Me.chkShowGridLines.Size = New System.Drawing.Size(103, 17)
		Me.chkShowGridLines.TabIndex = 4
		Me.chkShowGridLines.Text = "Show grid lines"
		Me.chkShowGridLines.UseVisualStyleBackColor = False
		'
		'lvSampleList
		'
		Me.lvSampleList.BackColor = System.Drawing.Color.White
		Me.lvSampleList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
		Me.lvSampleList.FullRowSelect = True
		Me.lvSampleList.Items.AddRange(New System.Windows.Forms.ListViewItem() {New System.Windows.Forms.ListViewItem(TreeViewItem1, -1), New System.Windows.Forms.ListViewItem(TreeViewItem2, -1), New System.Windows.Forms.ListViewItem(TreeViewItem3, -1), New System.Windows.Forms.ListViewItem(TreeViewItem4, -1), New System.Windows.Forms.ListViewItem(TreeViewItem5, -1), New System.Windows.Forms.ListViewItem(TreeViewItem6, -1), New System.Windows.Forms.ListViewItem(TreeViewItem7, -1), New System.Windows.Forms.ListViewItem(TreeViewItem8, -1), New System.Windows.Forms.ListViewItem(TreeViewItem9, -1), New System.Windows.Forms.ListViewItem(TreeViewItem10, -1)})
		Me.lvSampleList.Location = New System.Drawing.Point(12, 12)
		Me.lvSampleList.Name = "lvSampleList"
		Me.lvSampleList.Size = New System.Drawing.Size(461, 199)
		Me.lvSampleList.TabIndex = 1
		Me.lvSampleList.UseCompatibleStateImageBehavior = False
		Me.lvSampleList.View = System.Windows.Forms.View.Details
		'
		'ColumnHeader1
		'
		Me.ColumnHeader1.Text = "Parent Folder"
		Me.ColumnHeader1.Width = 99
		'
		'ColumnHeader2
		'
		Me.ColumnHeader2.Text = "Child Item In Parent Folder"
		Me.ColumnHeader2.Width = 216
		'
		'ColumnHeader3
		'
		Me.ColumnHeader3.Text = "Category"
		Me.ColumnHeader3.Width = 142
		'
		'btnSetTextColor
		'
		Me.btnSetTextColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnSetTextColor.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnSetTextColor.Location = New System.Drawing.Point(12, 221)
		Me.btnSetTextColor.Name = "btnSetTextColor"
		Me.btnSetTextColor.Size = New System.Drawing.Size(101, 23)
		Me.btnSetTextColor.TabIndex = 2
		Me.btnSetTextColor.Text = "Set Text Color"
		Me.btnSetTextColor.UseVisualStyleBackColor = True
		'
		'btnCancel
		'
		Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnCancel.Location = New System.Drawing.Point(244, 254)
		Me.btnCancel.Name = "btnCancel"
		Me.btnCancel.Size = New System.Drawing.Size(66, 23)
		Me.btnCancel.TabIndex = 6
		Me.btnCancel.Text = "Cancel"
		Me.btnCancel.UseVisualStyleBackColor = True
		'
		'btnOk
		'
		Me.btnOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnOk.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnOk.Location = New System.Drawing.Point(174, 254)
		Me.btnOk.Name = "btnOk"
		Me.btnOk.Size = New System.Drawing.Size(64, 23)
		Me.btnOk.TabIndex = 5
		Me.btnOk.Text = "Ok"
		Me.btnOk.UseVisualStyleBackColor = True
		'
		'btnDefaults
		'
		Me.btnDefaults.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnDefaults.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnDefaults.Location = New System.Drawing.Point(266, 221)
		Me.btnDefaults.Name = "btnDefaults"
		Me.btnDefaults.Size = New System.Drawing.Size(98, 23)
		Me.btnDefaults.TabIndex = 7
		Me.btnDefaults.Text = "Default Colors"
		Me.btnDefaults.UseVisualStyleBackColor = True
		'
		'frmSetListViewColors
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(485, 288)
		Me.Controls.Add(Me.grdPnlBackground)
		Me.DoubleBuffered = True
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.KeyPreview = True
		Me.Name = "frmSetListViewColors"
		Me.Text = "Set List Color Form"
		Me.TopMost = True
		Me.grdPnlBackground.ResumeLayout(False)
		Me.grdPnlBackground.PerformLayout()
		Me.ResumeLayout(False)

	End Sub

	Friend WithEvents grdPnlBackground As GradientLabelPanel
	Friend WithEvents btnCancel As System.Windows.Forms.Button
	Friend WithEvents btnOk As Button
	Friend WithEvents btnSetBackgroundColor As Button
	Friend WithEvents chkShowGridLines As CheckBox
	Friend WithEvents lvSampleList As ListView
	Friend WithEvents btnSetTextColor As Button
	Friend WithEvents ColumnHeader1 As ColumnHeader
	Friend WithEvents ColumnHeader2 As ColumnHeader
	Friend WithEvents ColumnHeader3 As ColumnHeader
	Friend WithEvents ColorDialog1 As ColorDialog
	Friend WithEvents btnDefaults As Button
End Class
