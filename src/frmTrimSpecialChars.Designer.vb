<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTrimSpecialChars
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
        Me.grdPnlBackground = New GradientLabelPanel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtReplaceSpaceQty = New System.Windows.Forms.TextBox()
        Me.txtReplaceUnderscoreQty = New System.Windows.Forms.TextBox()
        Me.txtReplaceDashQty = New System.Windows.Forms.TextBox()
        Me.chkReplaceSpaces = New System.Windows.Forms.CheckBox()
        Me.txtReplaceSpaceWith = New System.Windows.Forms.TextBox()
        Me.chkReplaceUnderscores = New System.Windows.Forms.CheckBox()
        Me.txtReplaceUnderscoreWith = New System.Windows.Forms.TextBox()
        Me.chkReplaceDashes = New System.Windows.Forms.CheckBox()
        Me.txtReplaceDashWith = New System.Windows.Forms.TextBox()
        Me.chkReplacePercentTwenty = New System.Windows.Forms.CheckBox()
        Me.txtReplacePercentTwentyWith = New System.Windows.Forms.TextBox()
        Me.chkReplaceSharpChar = New System.Windows.Forms.CheckBox()
        Me.txtReplaceSharpCharWith = New System.Windows.Forms.TextBox()
        Me.chkReplaceCurlyBraces = New System.Windows.Forms.CheckBox()
        Me.txtReplaceCurlyBracesWith = New System.Windows.Forms.TextBox()
        Me.chkReplaceRoundBrackets = New System.Windows.Forms.CheckBox()
        Me.txtReplaceRoundBracketsWith = New System.Windows.Forms.TextBox()
        Me.chkReplaceSquareBrackets = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtReplaceSquareBracketsWith = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkReplaceInFileName = New System.Windows.Forms.CheckBox()
        Me.chkReplaceInTitle = New System.Windows.Forms.CheckBox()
        Me.chkReplaceInAlbum = New System.Windows.Forms.CheckBox()
        Me.chkReplaceInArtist = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.grdPnlBackground.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdPnlBackground
        '
        Me.grdPnlBackground.BackColor = System.Drawing.Color.Silver
        Me.grdPnlBackground.SetText(String.Empty)
        Me.grdPnlBackground.SetTextColor(System.Drawing.Color.Silver)
        Me.grdPnlBackground.SetTextFont(New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)))
        Me.grdPnlBackground.SetTextOffsetY(0)
        Me.grdPnlBackground.Controls.Add(Me.GroupBox2)
        Me.grdPnlBackground.Controls.Add(Me.GroupBox1)
        Me.grdPnlBackground.Controls.Add(Me.btnCancel)
        Me.grdPnlBackground.Controls.Add(Me.btnOk)
        Me.grdPnlBackground.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdPnlBackground.ForeColor = System.Drawing.Color.DarkGray
        Me.grdPnlBackground.SetGradientAngle(90.0!)
        Me.grdPnlBackground.SetLayoutSuspended(False)
        Me.grdPnlBackground.Location = New System.Drawing.Point(0, 0)
        Me.grdPnlBackground.Name = "grdPnlBackground"
        Me.grdPnlBackground.Size = New System.Drawing.Size(230, 409)
        Me.grdPnlBackground.TabIndex = 10
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtReplaceSpaceQty)
        Me.GroupBox2.Controls.Add(Me.txtReplaceUnderscoreQty)
        Me.GroupBox2.Controls.Add(Me.txtReplaceDashQty)
        Me.GroupBox2.Controls.Add(Me.chkReplaceSpaces)
        Me.GroupBox2.Controls.Add(Me.txtReplaceSpaceWith)
        Me.GroupBox2.Controls.Add(Me.chkReplaceUnderscores)
        Me.GroupBox2.Controls.Add(Me.txtReplaceUnderscoreWith)
        Me.GroupBox2.Controls.Add(Me.chkReplaceDashes)
        Me.GroupBox2.Controls.Add(Me.txtReplaceDashWith)
        Me.GroupBox2.Controls.Add(Me.chkReplacePercentTwenty)
        Me.GroupBox2.Controls.Add(Me.txtReplacePercentTwentyWith)
        Me.GroupBox2.Controls.Add(Me.chkReplaceSharpChar)
        Me.GroupBox2.Controls.Add(Me.txtReplaceSharpCharWith)
        Me.GroupBox2.Controls.Add(Me.chkReplaceCurlyBraces)
        Me.GroupBox2.Controls.Add(Me.txtReplaceCurlyBracesWith)
        Me.GroupBox2.Controls.Add(Me.chkReplaceRoundBrackets)
        Me.GroupBox2.Controls.Add(Me.txtReplaceRoundBracketsWith)
        Me.GroupBox2.Controls.Add(Me.chkReplaceSquareBrackets)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.txtReplaceSquareBracketsWith)
        Me.GroupBox2.Location = New System.Drawing.Point(7, 95)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(214, 280)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(116, 173)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(28, 13)
        Me.Label6.TabIndex = 27
        Me.Label6.Text = "Count"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(153, 173)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 13)
        Me.Label5.TabIndex = 26
        Me.Label5.Text = "With"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(7, 173)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 13)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "Replace"
        '
        'txtReplaceSpaceQty
        '
        Me.txtReplaceSpaceQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReplaceSpaceQty.Location = New System.Drawing.Point(115, 247)
        Me.txtReplaceSpaceQty.Name = "txtReplaceSpaceQty"
        Me.txtReplaceSpaceQty.Size = New System.Drawing.Size(34, 22)
        Me.txtReplaceSpaceQty.TabIndex = 18
        Me.txtReplaceSpaceQty.Text = " "
        Me.ToolTip1.SetToolTip(Me.txtReplaceSpaceQty, "Down to now spaces to reduce: at least 1 space will remain.")
        '
        'txtReplaceUnderscoreQty
        '
        Me.txtReplaceUnderscoreQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReplaceUnderscoreQty.Location = New System.Drawing.Point(115, 219)
        Me.txtReplaceUnderscoreQty.Name = "txtReplaceUnderscoreQty"
        Me.txtReplaceUnderscoreQty.Size = New System.Drawing.Size(34, 22)
        Me.txtReplaceUnderscoreQty.TabIndex = 15
        Me.txtReplaceUnderscoreQty.Text = "_"
        Me.ToolTip1.SetToolTip(Me.txtReplaceUnderscoreQty, "Down to now underscores to reduce: at least 1 space will remain.")
        '
        'txtReplaceDashQty
        '
        Me.txtReplaceDashQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReplaceDashQty.Location = New System.Drawing.Point(115, 191)
        Me.txtReplaceDashQty.Name = "txtReplaceDashQty"
        Me.txtReplaceDashQty.Size = New System.Drawing.Size(34, 22)
        Me.txtReplaceDashQty.TabIndex = 12
        Me.txtReplaceDashQty.Text = "-"
        Me.ToolTip1.SetToolTip(Me.txtReplaceDashQty, "Down to now dashes to reduce: at least 1 space will remain.")
        '
        'chkReplaceSpaces
        '
        Me.chkReplaceSpaces.AutoSize = True
        Me.chkReplaceSpaces.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReplaceSpaces.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkReplaceSpaces.Location = New System.Drawing.Point(9, 249)
        Me.chkReplaceSpaces.Name = "chkReplaceSpaces"
        Me.chkReplaceSpaces.Size = New System.Drawing.Size(75, 17)
        Me.chkReplaceSpaces.TabIndex = 17
        Me.chkReplaceSpaces.Text = "Lose Spaces"
        Me.chkReplaceSpaces.UseVisualStyleBackColor = True
        '
        'txtReplaceSpaceWith
        '
        Me.txtReplaceSpaceWith.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReplaceSpaceWith.Location = New System.Drawing.Point(156, 247)
        Me.txtReplaceSpaceWith.Name = "txtReplaceSpaceWith"
        Me.txtReplaceSpaceWith.Size = New System.Drawing.Size(49, 22)
        Me.txtReplaceSpaceWith.TabIndex = 19
        Me.txtReplaceSpaceWith.Text = "None"
        '
        'chkReplaceUnderscores
        '
        Me.chkReplaceUnderscores.AutoSize = True
        Me.chkReplaceUnderscores.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReplaceUnderscores.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkReplaceUnderscores.Location = New System.Drawing.Point(9, 222)
        Me.chkReplaceUnderscores.Name = "chkReplaceUnderscores"
        Me.chkReplaceUnderscores.Size = New System.Drawing.Size(104, 17)
        Me.chkReplaceUnderscores.TabIndex = 14
        Me.chkReplaceUnderscores.Text = "Lose Underscores"
        Me.chkReplaceUnderscores.UseVisualStyleBackColor = True
        '
        'txtReplaceUnderscoreWith
        '
        Me.txtReplaceUnderscoreWith.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReplaceUnderscoreWith.Location = New System.Drawing.Point(156, 219)
        Me.txtReplaceUnderscoreWith.Name = "txtReplaceUnderscoreWith"
        Me.txtReplaceUnderscoreWith.Size = New System.Drawing.Size(49, 22)
        Me.txtReplaceUnderscoreWith.TabIndex = 16
        Me.txtReplaceUnderscoreWith.Text = "None"
        '
        'chkReplaceDashes
        '
        Me.chkReplaceDashes.AutoSize = True
        Me.chkReplaceDashes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReplaceDashes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkReplaceDashes.Location = New System.Drawing.Point(9, 195)
        Me.chkReplaceDashes.Name = "chkReplaceDashes"
        Me.chkReplaceDashes.Size = New System.Drawing.Size(77, 17)
        Me.chkReplaceDashes.TabIndex = 11
        Me.chkReplaceDashes.Text = "Lose Dashes"
        Me.chkReplaceDashes.UseVisualStyleBackColor = True
        '
        'txtReplaceDashWith
        '
        Me.txtReplaceDashWith.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReplaceDashWith.Location = New System.Drawing.Point(156, 191)
        Me.txtReplaceDashWith.Name = "txtReplaceDashWith"
        Me.txtReplaceDashWith.Size = New System.Drawing.Size(49, 22)
        Me.txtReplaceDashWith.TabIndex = 13
        Me.txtReplaceDashWith.Text = "None"
        '
        'chkReplacePercentTwenty
        '
        Me.chkReplacePercentTwenty.AutoSize = True
        Me.chkReplacePercentTwenty.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReplacePercentTwenty.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkReplacePercentTwenty.Location = New System.Drawing.Point(12, 147)
        Me.chkReplacePercentTwenty.Name = "chkReplacePercentTwenty"
        Me.chkReplacePercentTwenty.Size = New System.Drawing.Size(47, 17)
        Me.chkReplacePercentTwenty.TabIndex = 9
        Me.chkReplacePercentTwenty.Text = "%20"
        Me.chkReplacePercentTwenty.UseVisualStyleBackColor = True
        '
        'txtReplacePercentTwentyWith
        '
        Me.txtReplacePercentTwentyWith.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReplacePercentTwentyWith.Location = New System.Drawing.Point(65, 144)
        Me.txtReplacePercentTwentyWith.Name = "txtReplacePercentTwentyWith"
        Me.txtReplacePercentTwentyWith.ReadOnly = True
        Me.txtReplacePercentTwentyWith.Size = New System.Drawing.Size(39, 22)
        Me.txtReplacePercentTwentyWith.TabIndex = 10
        Me.txtReplacePercentTwentyWith.TabStop = False
        Me.txtReplacePercentTwentyWith.Text = "None"
        '
        'chkReplaceSharpChar
        '
        Me.chkReplaceSharpChar.AutoSize = True
        Me.chkReplaceSharpChar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReplaceSharpChar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkReplaceSharpChar.Location = New System.Drawing.Point(12, 119)
        Me.chkReplaceSharpChar.Name = "chkReplaceSharpChar"
        Me.chkReplaceSharpChar.Size = New System.Drawing.Size(33, 17)
        Me.chkReplaceSharpChar.TabIndex = 7
        Me.chkReplaceSharpChar.Text = "#"
        Me.chkReplaceSharpChar.UseVisualStyleBackColor = True
        '
        'txtReplaceSharpCharWith
        '
        Me.txtReplaceSharpCharWith.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReplaceSharpCharWith.Location = New System.Drawing.Point(65, 116)
        Me.txtReplaceSharpCharWith.Name = "txtReplaceSharpCharWith"
        Me.txtReplaceSharpCharWith.Size = New System.Drawing.Size(49, 22)
        Me.txtReplaceSharpCharWith.TabIndex = 8
        Me.txtReplaceSharpCharWith.Text = "None"
        '
        'chkReplaceCurlyBraces
        '
        Me.chkReplaceCurlyBraces.AutoSize = True
        Me.chkReplaceCurlyBraces.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReplaceCurlyBraces.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkReplaceCurlyBraces.Location = New System.Drawing.Point(12, 91)
        Me.chkReplaceCurlyBraces.Name = "chkReplaceCurlyBraces"
        Me.chkReplaceCurlyBraces.Size = New System.Drawing.Size(35, 17)
        Me.chkReplaceCurlyBraces.TabIndex = 5
        Me.chkReplaceCurlyBraces.Text = "{ } "
        Me.chkReplaceCurlyBraces.UseVisualStyleBackColor = True
        '
        'txtReplaceCurlyBracesWith
        '
        Me.txtReplaceCurlyBracesWith.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReplaceCurlyBracesWith.Location = New System.Drawing.Point(65, 88)
        Me.txtReplaceCurlyBracesWith.Name = "txtReplaceCurlyBracesWith"
        Me.txtReplaceCurlyBracesWith.Size = New System.Drawing.Size(49, 22)
        Me.txtReplaceCurlyBracesWith.TabIndex = 6
        Me.txtReplaceCurlyBracesWith.Text = "None"
        '
        'chkReplaceRoundBrackets
        '
        Me.chkReplaceRoundBrackets.AutoSize = True
        Me.chkReplaceRoundBrackets.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReplaceRoundBrackets.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkReplaceRoundBrackets.Location = New System.Drawing.Point(12, 63)
        Me.chkReplaceRoundBrackets.Name = "chkReplaceRoundBrackets"
        Me.chkReplaceRoundBrackets.Size = New System.Drawing.Size(35, 17)
        Me.chkReplaceRoundBrackets.TabIndex = 3
        Me.chkReplaceRoundBrackets.Text = "( )"
        Me.chkReplaceRoundBrackets.UseVisualStyleBackColor = True
        '
        'txtReplaceRoundBracketsWith
        '
        Me.txtReplaceRoundBracketsWith.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReplaceRoundBracketsWith.Location = New System.Drawing.Point(65, 60)
        Me.txtReplaceRoundBracketsWith.Name = "txtReplaceRoundBracketsWith"
        Me.txtReplaceRoundBracketsWith.Size = New System.Drawing.Size(49, 22)
        Me.txtReplaceRoundBracketsWith.TabIndex = 4
        Me.txtReplaceRoundBracketsWith.Text = "None"
        '
        'chkReplaceSquareBrackets
        '
        Me.chkReplaceSquareBrackets.AutoSize = True
        Me.chkReplaceSquareBrackets.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReplaceSquareBrackets.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkReplaceSquareBrackets.Location = New System.Drawing.Point(12, 35)
        Me.chkReplaceSquareBrackets.Name = "chkReplaceSquareBrackets"
        Me.chkReplaceSquareBrackets.Size = New System.Drawing.Size(35, 17)
        Me.chkReplaceSquareBrackets.TabIndex = 1
        Me.chkReplaceSquareBrackets.Text = "[ ]"
        Me.chkReplaceSquareBrackets.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(69, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Count"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(7, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Replace"
        '
        'txtReplaceSquareBracketsWith
        '
        Me.txtReplaceSquareBracketsWith.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReplaceSquareBracketsWith.Location = New System.Drawing.Point(65, 32)
        Me.txtReplaceSquareBracketsWith.Name = "txtReplaceSquareBracketsWith"
        Me.txtReplaceSquareBracketsWith.Size = New System.Drawing.Size(49, 22)
        Me.txtReplaceSquareBracketsWith.TabIndex = 2
        Me.txtReplaceSquareBracketsWith.Text = "None"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.chkReplaceInFileName)
        Me.GroupBox1.Controls.Add(Me.chkReplaceInTitle)
        Me.GroupBox1.Controls.Add(Me.chkReplaceInAlbum)
        Me.GroupBox1.Controls.Add(Me.chkReplaceInArtist)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(214, 91)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'chkReplaceInFileName
        '
        Me.chkReplaceInFileName.AutoSize = True
        Me.chkReplaceInFileName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReplaceInFileName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkReplaceInFileName.Location = New System.Drawing.Point(105, 60)
        Me.chkReplaceInFileName.Name = "chkReplaceInFileName"
        Me.chkReplaceInFileName.Size = New System.Drawing.Size(76, 17)
        Me.chkReplaceInFileName.TabIndex = 4
        Me.chkReplaceInFileName.Text = "File Name"
        Me.ToolTip1.SetToolTip(Me.chkReplaceInFileName, "This will cause a file rename to take place.")
        Me.chkReplaceInFileName.UseVisualStyleBackColor = True
        '
        'chkReplaceInTitle
        '
        Me.chkReplaceInTitle.AutoSize = True
        Me.chkReplaceInTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReplaceInTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkReplaceInTitle.Location = New System.Drawing.Point(26, 60)
        Me.chkReplaceInTitle.Name = "chkReplaceInTitle"
        Me.chkReplaceInTitle.Size = New System.Drawing.Size(47, 17)
        Me.chkReplaceInTitle.TabIndex = 3
        Me.chkReplaceInTitle.Text = "Title"
        Me.ToolTip1.SetToolTip(Me.chkReplaceInTitle, "Target tags or file name magic.")
        Me.chkReplaceInTitle.UseVisualStyleBackColor = True
        '
        'chkReplaceInAlbum
        '
        Me.chkReplaceInAlbum.AutoSize = True
        Me.chkReplaceInAlbum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReplaceInAlbum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkReplaceInAlbum.Location = New System.Drawing.Point(105, 37)
        Me.chkReplaceInAlbum.Name = "chkReplaceInAlbum"
        Me.chkReplaceInAlbum.Size = New System.Drawing.Size(59, 17)
        Me.chkReplaceInAlbum.TabIndex = 2
        Me.chkReplaceInAlbum.Text = "Album"
        Me.ToolTip1.SetToolTip(Me.chkReplaceInAlbum, "Target tags only.")
        Me.chkReplaceInAlbum.UseVisualStyleBackColor = True
        '
        'chkReplaceInArtist
        '
        Me.chkReplaceInArtist.AutoSize = True
        Me.chkReplaceInArtist.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReplaceInArtist.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkReplaceInArtist.Location = New System.Drawing.Point(26, 37)
        Me.chkReplaceInArtist.Name = "chkReplaceInArtist"
        Me.chkReplaceInArtist.Size = New System.Drawing.Size(53, 17)
        Me.chkReplaceInArtist.TabIndex = 1
        Me.chkReplaceInArtist.Text = "Artist"
        Me.ToolTip1.SetToolTip(Me.chkReplaceInArtist, "Target tags only.")
        Me.chkReplaceInArtist.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(9, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Replace in:"
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Location = New System.Drawing.Point(121, 381)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(66, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOk.Location = New System.Drawing.Point(43, 381)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(64, 23)
        Me.btnOk.TabIndex = 3
        Me.btnOk.Text = "Replace"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'frmTrimSpecialChars
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(230, 409)
        Me.Controls.Add(Me.grdPnlBackground)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "frmTrimSpecialChars"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Reduce Space Characters"
        Me.grdPnlBackground.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdPnlBackground As GradientLabelPanel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtReplaceSquareBracketsWith As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents chkReplaceInFileName As System.Windows.Forms.CheckBox
    Friend WithEvents chkReplaceInTitle As System.Windows.Forms.CheckBox
    Friend WithEvents chkReplaceInAlbum As System.Windows.Forms.CheckBox
    Friend WithEvents chkReplaceInArtist As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkReplacePercentTwenty As System.Windows.Forms.CheckBox
    Friend WithEvents txtReplacePercentTwentyWith As System.Windows.Forms.TextBox
    Friend WithEvents chkReplaceSharpChar As System.Windows.Forms.CheckBox
    Friend WithEvents txtReplaceSharpCharWith As System.Windows.Forms.TextBox
    Friend WithEvents chkReplaceCurlyBraces As System.Windows.Forms.CheckBox
    Friend WithEvents txtReplaceCurlyBracesWith As System.Windows.Forms.TextBox
    Friend WithEvents chkReplaceRoundBrackets As System.Windows.Forms.CheckBox
    Friend WithEvents txtReplaceRoundBracketsWith As System.Windows.Forms.TextBox
    Friend WithEvents chkReplaceSquareBrackets As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtReplaceSpaceQty As System.Windows.Forms.TextBox
    Friend WithEvents txtReplaceUnderscoreQty As System.Windows.Forms.TextBox
    Friend WithEvents txtReplaceDashQty As System.Windows.Forms.TextBox
    Friend WithEvents chkReplaceSpaces As System.Windows.Forms.CheckBox
    Friend WithEvents txtReplaceSpaceWith As System.Windows.Forms.TextBox
    Friend WithEvents chkReplaceUnderscores As System.Windows.Forms.CheckBox
    Friend WithEvents txtReplaceUnderscoreWith As System.Windows.Forms.TextBox
    Friend WithEvents chkReplaceDashes As System.Windows.Forms.CheckBox
    Friend WithEvents txtReplaceDashWith As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
