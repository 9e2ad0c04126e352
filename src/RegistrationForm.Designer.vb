<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RegistrationForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RegistrationForm))
        Me.grdPnlRegistration = New Mp3TagExpress.GradientPanel
        Me.lblGAOTDPurchasing = New System.Windows.Forms.Label
        Me.btnRegister = New System.Windows.Forms.Button
        Me.btnRegistrationLearnMore = New System.Windows.Forms.Button
        Me.lblGAOTDPromotionTerms = New System.Windows.Forms.Label
        Me.btnRegistrationFinish = New System.Windows.Forms.Button
        Me.lblZENVOZOAdvisory = New System.Windows.Forms.Label
        Me.lblMainCaption = New System.Windows.Forms.Label
        Me.grdPnlRegistration.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdPnlRegistration
        '
        Me.grdPnlRegistration.SetDisplayText(String.Empty)
        Me.grdPnlRegistration.SetTextColor(System.Drawing.SystemColors.ControlDarkDark)
        Me.grdPnlRegistration.SetTextFont(New System.Drawing.Font("Verdana", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)))
        Me.grdPnlRegistration.SetTextOffsetY(-60)
        Me.grdPnlRegistration.Controls.Add(Me.lblGAOTDPurchasing)
        Me.grdPnlRegistration.Controls.Add(Me.btnRegister)
        Me.grdPnlRegistration.Controls.Add(Me.btnRegistrationLearnMore)
        Me.grdPnlRegistration.Controls.Add(Me.lblGAOTDPromotionTerms)
        Me.grdPnlRegistration.Controls.Add(Me.btnRegistrationFinish)
        Me.grdPnlRegistration.Controls.Add(Me.lblZENVOZOAdvisory)
        Me.grdPnlRegistration.Controls.Add(Me.lblMainCaption)
        Me.grdPnlRegistration.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdPnlRegistration.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.grdPnlRegistration.SetGradientAngle(270.0!)
        Me.grdPnlRegistration.Location = New System.Drawing.Point(0, 0)
        Me.grdPnlRegistration.Margin = New System.Windows.Forms.Padding(4)
        Me.grdPnlRegistration.Name = "grdPnlRegistration"
        Me.grdPnlRegistration.Size = New System.Drawing.Size(764, 382)
        Me.grdPnlRegistration.TabIndex = 0
        '
        'lblGAOTDPurchasing
        '
        Me.lblGAOTDPurchasing.BackColor = System.Drawing.Color.Transparent
        Me.lblGAOTDPurchasing.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGAOTDPurchasing.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblGAOTDPurchasing.Location = New System.Drawing.Point(24, 250)
        Me.lblGAOTDPurchasing.Name = "lblGAOTDPurchasing"
        Me.lblGAOTDPurchasing.Size = New System.Drawing.Size(711, 54)
        Me.lblGAOTDPurchasing.TabIndex = 10
        Me.lblGAOTDPurchasing.Text = "If you are a VelnoDor client, you may register a BrateRo Plus subscription of " & _
            "up to 3 months duration for free. BrateRo Plus subscription following the Last " & _
            "10 days of Trial is a great way to try out BrateRo Plus before purchasing it, a" & _
            "nd it can also be used to promote BrateRo Plus to others. "
        '
        'btnRegister
        '
        Me.btnRegister.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRegister.Location = New System.Drawing.Point(203, 314)
        Me.btnRegister.Name = "btnRegister"
        Me.btnRegister.Size = New System.Drawing.Size(116, 28)
        Me.btnRegister.TabIndex = 1
        Me.btnRegister.Text = "Register Code"
        Me.btnRegister.UseVisualStyleBackColor = True
        '
        'btnRegistrationLearnMore
        '
        Me.btnRegistrationLearnMore.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRegistrationLearnMore.Location = New System.Drawing.Point(325, 314)
        Me.btnRegistrationLearnMore.Name = "btnRegistrationLearnMore"
        Me.btnRegistrationLearnMore.Size = New System.Drawing.Size(116, 28)
        Me.btnRegistrationLearnMore.TabIndex = 2
        Me.btnRegistrationLearnMore.Text = "Finish"
        Me.btnRegistrationLearnMore.UseVisualStyleBackColor = True
        '
        'lblGAOTDPromotionTerms
        '
        Me.lblGAOTDPromotionTerms.BackColor = System.Drawing.Color.Transparent
        Me.lblGAOTDPromotionTerms.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGAOTDPromotionTerms.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblGAOTDPromotionTerms.Location = New System.Drawing.Point(24, 127)
        Me.lblGAOTDPromotionTerms.Name = "lblGAOTDPromotionTerms"
        Me.lblGAOTDPromotionTerms.Size = New System.Drawing.Size(711, 115)
        Me.lblGAOTDPromotionTerms.TabIndex = 9
        Me.lblGAOTDPromotionTerms.Text = resources.GetString("lblGAOTDPromotionTerms.Text")
        '
        'btnRegistrationFinish
        '
        Me.btnRegistrationFinish.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRegistrationFinish.Location = New System.Drawing.Point(447, 314)
        Me.btnRegistrationFinish.Name = "btnRegistrationFinish"
        Me.btnRegistrationFinish.Size = New System.Drawing.Size(116, 28)
        Me.btnRegistrationFinish.TabIndex = 3
        Me.btnRegistrationFinish.Text = "Cancel"
        Me.btnRegistrationFinish.UseVisualStyleBackColor = True
        '
        'lblZENVOZOAdvisory
        '
        Me.lblZENVOZOAdvisory.BackColor = System.Drawing.Color.Transparent
        Me.lblZENVOZOAdvisory.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZENVOZOAdvisory.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.lblZENVOZOAdvisory.Location = New System.Drawing.Point(24, 64)
        Me.lblZENVOZOAdvisory.Name = "lblZENVOZOAdvisory"
        Me.lblZENVOZOAdvisory.Size = New System.Drawing.Size(711, 54)
        Me.lblZENVOZOAdvisory.TabIndex = 1
        Me.lblZENVOZOAdvisory.Text = resources.GetString("lblZENVOZOAdvisory.Text")
        '
        'lblMainCaption
        '
        Me.lblMainCaption.BackColor = System.Drawing.Color.Transparent
        Me.lblMainCaption.Font = New System.Drawing.Font("Verdana", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMainCaption.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblMainCaption.Location = New System.Drawing.Point(24, 18)
        Me.lblMainCaption.Name = "lblMainCaption"
        Me.lblMainCaption.Size = New System.Drawing.Size(691, 40)
        Me.lblMainCaption.TabIndex = 0
        Me.lblMainCaption.Text = "Get A Free Trial Offer Promotion"
        '
        'RegistrationForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(764, 382)
        Me.ControlBox = False
        Me.Controls.Add(Me.grdPnlRegistration)
        Me.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "RegistrationForm"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Get A Free Trial Offer Promotion"
        Me.grdPnlRegistration.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdPnlRegistration As Mp3TagExpress.GradientPanel
    Friend WithEvents btnRegistrationLearnMore As System.Windows.Forms.Button
    Friend WithEvents lblGAOTDPromotionTerms As System.Windows.Forms.Label
    Friend WithEvents btnRegistrationFinish As System.Windows.Forms.Button
    Friend WithEvents lblZENVOZOAdvisory As System.Windows.Forms.Label
    Friend WithEvents lblMainCaption As System.Windows.Forms.Label
    Friend WithEvents btnRegister As System.Windows.Forms.Button
    Friend WithEvents lblGAOTDPurchasing As System.Windows.Forms.Label
End Class
