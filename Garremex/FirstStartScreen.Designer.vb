<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FirstStartScreen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FirstStartScreen))
        Me.pnlGetStarted = New System.Windows.Forms.Panel()
        Me.pnlCloseBtn = New System.Windows.Forms.Panel()
        Me.lblClose = New System.Windows.Forms.Label()
        Me.lblGetStartedSub = New System.Windows.Forms.Label()
        Me.lblGetStarted = New System.Windows.Forms.Label()
        Me.pnlGetTrialLicenseBtn = New System.Windows.Forms.Panel()
        Me.lblGetTrialLicenseSub = New System.Windows.Forms.Label()
        Me.lblGetTrialLicense = New System.Windows.Forms.Label()
        Me.pnlInstallLicenseBtn = New System.Windows.Forms.Panel()
        Me.lblInstallLicenseSub = New System.Windows.Forms.Label()
        Me.lblInstallLicense = New System.Windows.Forms.Label()
        Me.pnlPurchaseLicenseBtn = New System.Windows.Forms.Panel()
        Me.lblPurchaseLicenseSub = New System.Windows.Forms.Label()
        Me.lblPurchaseLicense = New System.Windows.Forms.Label()
        Me.pnlFreeVersionBtn = New System.Windows.Forms.Panel()
        Me.lblFreeVersionSub = New System.Windows.Forms.Label()
        Me.lblFreeVersion = New System.Windows.Forms.Label()
        Me.pnlCopyProductIDBtn = New System.Windows.Forms.Panel()
        Me.lblCopyProductID = New System.Windows.Forms.Label()
        Me.lblProductID = New System.Windows.Forms.Label()
        Me.lblWelcomeTo = New System.Windows.Forms.Label()
        Me.lblApplicationName = New System.Windows.Forms.Label()
        Me.lblHaveAccount = New System.Windows.Forms.Label()
        Me.pnlSignUpBtn = New System.Windows.Forms.Panel()
        Me.lblSignUp = New System.Windows.Forms.Label()
        Me.rtbWelcomeText = New System.Windows.Forms.RichTextBox()
        Me.lblApplicationVersion = New System.Windows.Forms.Label()
        Me.pnlAppIcon = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlGetStarted.SuspendLayout()
        Me.pnlCloseBtn.SuspendLayout()
        Me.pnlGetTrialLicenseBtn.SuspendLayout()
        Me.pnlInstallLicenseBtn.SuspendLayout()
        Me.pnlPurchaseLicenseBtn.SuspendLayout()
        Me.pnlFreeVersionBtn.SuspendLayout()
        Me.pnlCopyProductIDBtn.SuspendLayout()
        Me.pnlSignUpBtn.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlGetStarted
        '
        Me.pnlGetStarted.Controls.Add(Me.pnlCloseBtn)
        Me.pnlGetStarted.Controls.Add(Me.lblGetStartedSub)
        Me.pnlGetStarted.Controls.Add(Me.lblGetStarted)
        Me.pnlGetStarted.Controls.Add(Me.pnlGetTrialLicenseBtn)
        Me.pnlGetStarted.Controls.Add(Me.pnlInstallLicenseBtn)
        Me.pnlGetStarted.Controls.Add(Me.pnlPurchaseLicenseBtn)
        Me.pnlGetStarted.Controls.Add(Me.pnlFreeVersionBtn)
        Me.pnlGetStarted.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlGetStarted.Location = New System.Drawing.Point(373, 0)
        Me.pnlGetStarted.Name = "pnlGetStarted"
        Me.pnlGetStarted.Size = New System.Drawing.Size(340, 450)
        Me.pnlGetStarted.TabIndex = 0
        '
        'pnlCloseBtn
        '
        Me.pnlCloseBtn.Controls.Add(Me.lblClose)
        Me.pnlCloseBtn.Location = New System.Drawing.Point(315, 0)
        Me.pnlCloseBtn.Name = "pnlCloseBtn"
        Me.pnlCloseBtn.Size = New System.Drawing.Size(25, 26)
        Me.pnlCloseBtn.TabIndex = 7
        '
        'lblClose
        '
        Me.lblClose.AutoSize = True
        Me.lblClose.Location = New System.Drawing.Point(6, 6)
        Me.lblClose.Name = "lblClose"
        Me.lblClose.Size = New System.Drawing.Size(14, 13)
        Me.lblClose.TabIndex = 8
        Me.lblClose.Text = "X"
        '
        'lblGetStartedSub
        '
        Me.lblGetStartedSub.AutoSize = True
        Me.lblGetStartedSub.Location = New System.Drawing.Point(39, 71)
        Me.lblGetStartedSub.Name = "lblGetStartedSub"
        Me.lblGetStartedSub.Size = New System.Drawing.Size(163, 13)
        Me.lblGetStartedSub.TabIndex = 1
        Me.lblGetStartedSub.Text = "Select what would you like to do."
        '
        'lblGetStarted
        '
        Me.lblGetStarted.AutoSize = True
        Me.lblGetStarted.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblGetStarted.Location = New System.Drawing.Point(35, 42)
        Me.lblGetStarted.Name = "lblGetStarted"
        Me.lblGetStarted.Size = New System.Drawing.Size(100, 25)
        Me.lblGetStarted.TabIndex = 6
        Me.lblGetStarted.Text = "Get started"
        '
        'pnlGetTrialLicenseBtn
        '
        Me.pnlGetTrialLicenseBtn.Controls.Add(Me.lblGetTrialLicenseSub)
        Me.pnlGetTrialLicenseBtn.Controls.Add(Me.lblGetTrialLicense)
        Me.pnlGetTrialLicenseBtn.Location = New System.Drawing.Point(56, 262)
        Me.pnlGetTrialLicenseBtn.Name = "pnlGetTrialLicenseBtn"
        Me.pnlGetTrialLicenseBtn.Size = New System.Drawing.Size(250, 60)
        Me.pnlGetTrialLicenseBtn.TabIndex = 3
        '
        'lblGetTrialLicenseSub
        '
        Me.lblGetTrialLicenseSub.AutoSize = True
        Me.lblGetTrialLicenseSub.Location = New System.Drawing.Point(60, 35)
        Me.lblGetTrialLicenseSub.Name = "lblGetTrialLicenseSub"
        Me.lblGetTrialLicenseSub.Size = New System.Drawing.Size(87, 13)
        Me.lblGetTrialLicenseSub.TabIndex = 2
        Me.lblGetTrialLicenseSub.Text = "Sign up required."
        '
        'lblGetTrialLicense
        '
        Me.lblGetTrialLicense.AutoSize = True
        Me.lblGetTrialLicense.Location = New System.Drawing.Point(60, 15)
        Me.lblGetTrialLicense.Name = "lblGetTrialLicense"
        Me.lblGetTrialLicense.Size = New System.Drawing.Size(79, 13)
        Me.lblGetTrialLicense.TabIndex = 0
        Me.lblGetTrialLicense.Text = "Get trial license"
        '
        'pnlInstallLicenseBtn
        '
        Me.pnlInstallLicenseBtn.Controls.Add(Me.lblInstallLicenseSub)
        Me.pnlInstallLicenseBtn.Controls.Add(Me.lblInstallLicense)
        Me.pnlInstallLicenseBtn.Location = New System.Drawing.Point(56, 196)
        Me.pnlInstallLicenseBtn.Name = "pnlInstallLicenseBtn"
        Me.pnlInstallLicenseBtn.Size = New System.Drawing.Size(250, 60)
        Me.pnlInstallLicenseBtn.TabIndex = 1
        '
        'lblInstallLicenseSub
        '
        Me.lblInstallLicenseSub.AutoSize = True
        Me.lblInstallLicenseSub.Location = New System.Drawing.Point(60, 35)
        Me.lblInstallLicenseSub.Name = "lblInstallLicenseSub"
        Me.lblInstallLicenseSub.Size = New System.Drawing.Size(23, 13)
        Me.lblInstallLicenseSub.TabIndex = 1
        Me.lblInstallLicenseSub.Text = "Ad "
        '
        'lblInstallLicense
        '
        Me.lblInstallLicense.AutoSize = True
        Me.lblInstallLicense.Location = New System.Drawing.Point(60, 15)
        Me.lblInstallLicense.Name = "lblInstallLicense"
        Me.lblInstallLicense.Size = New System.Drawing.Size(70, 13)
        Me.lblInstallLicense.TabIndex = 0
        Me.lblInstallLicense.Text = "Install license"
        '
        'pnlPurchaseLicenseBtn
        '
        Me.pnlPurchaseLicenseBtn.Controls.Add(Me.lblPurchaseLicenseSub)
        Me.pnlPurchaseLicenseBtn.Controls.Add(Me.lblPurchaseLicense)
        Me.pnlPurchaseLicenseBtn.Location = New System.Drawing.Point(56, 328)
        Me.pnlPurchaseLicenseBtn.Name = "pnlPurchaseLicenseBtn"
        Me.pnlPurchaseLicenseBtn.Size = New System.Drawing.Size(250, 60)
        Me.pnlPurchaseLicenseBtn.TabIndex = 2
        '
        'lblPurchaseLicenseSub
        '
        Me.lblPurchaseLicenseSub.AutoSize = True
        Me.lblPurchaseLicenseSub.Location = New System.Drawing.Point(60, 35)
        Me.lblPurchaseLicenseSub.Name = "lblPurchaseLicenseSub"
        Me.lblPurchaseLicenseSub.Size = New System.Drawing.Size(88, 13)
        Me.lblPurchaseLicenseSub.TabIndex = 1
        Me.lblPurchaseLicenseSub.Text = "Purchase license"
        '
        'lblPurchaseLicense
        '
        Me.lblPurchaseLicense.AutoSize = True
        Me.lblPurchaseLicense.Location = New System.Drawing.Point(60, 15)
        Me.lblPurchaseLicense.Name = "lblPurchaseLicense"
        Me.lblPurchaseLicense.Size = New System.Drawing.Size(88, 13)
        Me.lblPurchaseLicense.TabIndex = 0
        Me.lblPurchaseLicense.Text = "Purchase license"
        '
        'pnlFreeVersionBtn
        '
        Me.pnlFreeVersionBtn.Controls.Add(Me.lblFreeVersionSub)
        Me.pnlFreeVersionBtn.Controls.Add(Me.lblFreeVersion)
        Me.pnlFreeVersionBtn.Location = New System.Drawing.Point(56, 130)
        Me.pnlFreeVersionBtn.Name = "pnlFreeVersionBtn"
        Me.pnlFreeVersionBtn.Size = New System.Drawing.Size(250, 60)
        Me.pnlFreeVersionBtn.TabIndex = 0
        '
        'lblFreeVersionSub
        '
        Me.lblFreeVersionSub.AutoSize = True
        Me.lblFreeVersionSub.Location = New System.Drawing.Point(60, 35)
        Me.lblFreeVersionSub.Name = "lblFreeVersionSub"
        Me.lblFreeVersionSub.Size = New System.Drawing.Size(160, 13)
        Me.lblFreeVersionSub.TabIndex = 2
        Me.lblFreeVersionSub.Text = "Use free with limited funcionality."
        '
        'lblFreeVersion
        '
        Me.lblFreeVersion.AutoSize = True
        Me.lblFreeVersion.Location = New System.Drawing.Point(60, 15)
        Me.lblFreeVersion.Name = "lblFreeVersion"
        Me.lblFreeVersion.Size = New System.Drawing.Size(84, 13)
        Me.lblFreeVersion.TabIndex = 0
        Me.lblFreeVersion.Text = "Use free version"
        '
        'pnlCopyProductIDBtn
        '
        Me.pnlCopyProductIDBtn.Controls.Add(Me.lblCopyProductID)
        Me.pnlCopyProductIDBtn.Location = New System.Drawing.Point(229, 335)
        Me.pnlCopyProductIDBtn.Name = "pnlCopyProductIDBtn"
        Me.pnlCopyProductIDBtn.Size = New System.Drawing.Size(111, 32)
        Me.pnlCopyProductIDBtn.TabIndex = 5
        '
        'lblCopyProductID
        '
        Me.lblCopyProductID.AutoSize = True
        Me.lblCopyProductID.Location = New System.Drawing.Point(14, 10)
        Me.lblCopyProductID.Name = "lblCopyProductID"
        Me.lblCopyProductID.Size = New System.Drawing.Size(85, 13)
        Me.lblCopyProductID.TabIndex = 1
        Me.lblCopyProductID.Text = "Copy Product ID"
        '
        'lblProductID
        '
        Me.lblProductID.AutoSize = True
        Me.lblProductID.Location = New System.Drawing.Point(27, 354)
        Me.lblProductID.Name = "lblProductID"
        Me.lblProductID.Size = New System.Drawing.Size(156, 13)
        Me.lblProductID.TabIndex = 8
        Me.lblProductID.Text = "AAAAA-AAAAA-AAAAA-AAAAA"
        Me.lblProductID.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblWelcomeTo
        '
        Me.lblWelcomeTo.AutoSize = True
        Me.lblWelcomeTo.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblWelcomeTo.Location = New System.Drawing.Point(70, 44)
        Me.lblWelcomeTo.Name = "lblWelcomeTo"
        Me.lblWelcomeTo.Size = New System.Drawing.Size(105, 25)
        Me.lblWelcomeTo.TabIndex = 1
        Me.lblWelcomeTo.Text = "Welcome to"
        '
        'lblApplicationName
        '
        Me.lblApplicationName.AutoSize = True
        Me.lblApplicationName.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblApplicationName.Location = New System.Drawing.Point(70, 73)
        Me.lblApplicationName.Name = "lblApplicationName"
        Me.lblApplicationName.Size = New System.Drawing.Size(239, 25)
        Me.lblApplicationName.TabIndex = 2
        Me.lblApplicationName.Text = "Garremex Photometric Toolset"
        '
        'lblHaveAccount
        '
        Me.lblHaveAccount.AutoSize = True
        Me.lblHaveAccount.Location = New System.Drawing.Point(100, 382)
        Me.lblHaveAccount.Name = "lblHaveAccount"
        Me.lblHaveAccount.Size = New System.Drawing.Size(123, 13)
        Me.lblHaveAccount.TabIndex = 3
        Me.lblHaveAccount.Text = "Don't have an Account?"
        '
        'pnlSignUpBtn
        '
        Me.pnlSignUpBtn.Controls.Add(Me.lblSignUp)
        Me.pnlSignUpBtn.Location = New System.Drawing.Point(229, 372)
        Me.pnlSignUpBtn.Name = "pnlSignUpBtn"
        Me.pnlSignUpBtn.Size = New System.Drawing.Size(111, 32)
        Me.pnlSignUpBtn.TabIndex = 4
        '
        'lblSignUp
        '
        Me.lblSignUp.AutoSize = True
        Me.lblSignUp.Location = New System.Drawing.Point(34, 10)
        Me.lblSignUp.Name = "lblSignUp"
        Me.lblSignUp.Size = New System.Drawing.Size(43, 13)
        Me.lblSignUp.TabIndex = 1
        Me.lblSignUp.Text = "Sign up"
        '
        'rtbWelcomeText
        '
        Me.rtbWelcomeText.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbWelcomeText.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.rtbWelcomeText.Location = New System.Drawing.Point(30, 152)
        Me.rtbWelcomeText.Name = "rtbWelcomeText"
        Me.rtbWelcomeText.Size = New System.Drawing.Size(290, 154)
        Me.rtbWelcomeText.TabIndex = 5
        Me.rtbWelcomeText.Text = resources.GetString("rtbWelcomeText.Text")
        '
        'lblApplicationVersion
        '
        Me.lblApplicationVersion.AutoSize = True
        Me.lblApplicationVersion.Location = New System.Drawing.Point(10, 428)
        Me.lblApplicationVersion.Name = "lblApplicationVersion"
        Me.lblApplicationVersion.Size = New System.Drawing.Size(72, 13)
        Me.lblApplicationVersion.TabIndex = 7
        Me.lblApplicationVersion.Text = "Version: 1.3.0"
        '
        'pnlAppIcon
        '
        Me.pnlAppIcon.Location = New System.Drawing.Point(16, 44)
        Me.pnlAppIcon.Name = "pnlAppIcon"
        Me.pnlAppIcon.Size = New System.Drawing.Size(52, 54)
        Me.pnlAppIcon.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(27, 335)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(101, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Your product ID:"
        '
        'FirstStartScreen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(713, 450)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pnlAppIcon)
        Me.Controls.Add(Me.lblApplicationVersion)
        Me.Controls.Add(Me.pnlCopyProductIDBtn)
        Me.Controls.Add(Me.rtbWelcomeText)
        Me.Controls.Add(Me.lblProductID)
        Me.Controls.Add(Me.pnlSignUpBtn)
        Me.Controls.Add(Me.lblHaveAccount)
        Me.Controls.Add(Me.lblApplicationName)
        Me.Controls.Add(Me.lblWelcomeTo)
        Me.Controls.Add(Me.pnlGetStarted)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FirstStartScreen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FirstStartScreen"
        Me.pnlGetStarted.ResumeLayout(False)
        Me.pnlGetStarted.PerformLayout()
        Me.pnlCloseBtn.ResumeLayout(False)
        Me.pnlCloseBtn.PerformLayout()
        Me.pnlGetTrialLicenseBtn.ResumeLayout(False)
        Me.pnlGetTrialLicenseBtn.PerformLayout()
        Me.pnlInstallLicenseBtn.ResumeLayout(False)
        Me.pnlInstallLicenseBtn.PerformLayout()
        Me.pnlPurchaseLicenseBtn.ResumeLayout(False)
        Me.pnlPurchaseLicenseBtn.PerformLayout()
        Me.pnlFreeVersionBtn.ResumeLayout(False)
        Me.pnlFreeVersionBtn.PerformLayout()
        Me.pnlCopyProductIDBtn.ResumeLayout(False)
        Me.pnlCopyProductIDBtn.PerformLayout()
        Me.pnlSignUpBtn.ResumeLayout(False)
        Me.pnlSignUpBtn.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlGetStarted As Panel
    Friend WithEvents lblProductID As Label
    Friend WithEvents lblGetStarted As Label
    Friend WithEvents pnlGetTrialLicenseBtn As Panel
    Friend WithEvents lblGetTrialLicense As Label
    Friend WithEvents pnlInstallLicenseBtn As Panel
    Friend WithEvents lblInstallLicense As Label
    Friend WithEvents pnlPurchaseLicenseBtn As Panel
    Friend WithEvents lblPurchaseLicense As Label
    Friend WithEvents pnlFreeVersionBtn As Panel
    Friend WithEvents lblFreeVersion As Label
    Friend WithEvents lblWelcomeTo As Label
    Friend WithEvents lblApplicationName As Label
    Friend WithEvents lblHaveAccount As Label
    Friend WithEvents pnlSignUpBtn As Panel
    Friend WithEvents lblSignUp As Label
    Friend WithEvents rtbWelcomeText As RichTextBox
    Friend WithEvents lblApplicationVersion As Label
    Friend WithEvents pnlCopyProductIDBtn As Panel
    Friend WithEvents lblCopyProductID As Label
    Friend WithEvents lblGetStartedSub As Label
    Friend WithEvents pnlAppIcon As Panel
    Friend WithEvents lblGetTrialLicenseSub As Label
    Friend WithEvents lblInstallLicenseSub As Label
    Friend WithEvents lblPurchaseLicenseSub As Label
    Friend WithEvents lblFreeVersionSub As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents pnlCloseBtn As Panel
    Friend WithEvents lblClose As Label
End Class
