Imports libcore

''' <summary>
''' Gives the user a borderless first-start window with five choices: continue with the free
''' edition, install a license file, open a web page for a trial, purchase or sign-up, or copy the
''' product ID. The Load handler replaces the designer's placeholder texts with localized strings
''' and applies the colour fields below, then draws a one-pixel frame, because the form has no
''' border of its own. Each clickable area is a panel with one or two child labels. Each label has
''' its own mouse and click handlers so that it acts as part of its panel. Clicks either change
''' license settings and close the window, exit the application, start a web page, or copy the ID to
''' the clipboard.
''' </summary>
Public Class FirstStartScreen
    ''' <summary>
    ''' Every caption, prompt and the welcome text come from this instance, and each string is
    ''' trimmed before use, so stray spaces in the language data never reach the screen.
    ''' </summary>
    Private ReadOnly GlobalLanguage As New GlobalLanguage

    ''' <summary>
    ''' The page background and the dark label colour are opaque; panelBgColor1 also fills the Get
    ''' started panel, and panelBgColor2 fills the two small buttons on the left side.
    ''' </summary>
    Private bgColor As Color = Color.FromArgb(247, 247, 247)
    Private panelBgColor1 As Color = Color.FromArgb(41, 74, 102)
    Private panelBgColor2 As Color = Color.FromArgb(61, 111, 152)
    ''' <summary>
    ''' The four-argument FromArgb takes alpha first, so both button colours have alpha 90 of 255
    ''' and let the panel behind them show through. The hover colour is a lighter blue at the same
    ''' alpha.
    ''' </summary>
    Private panelBtnColor As Color = Color.FromArgb(90, 51, 91, 128)
    Private panelBtnHoverColor As Color = Color.FromArgb(90, 82, 149, 204)
    ''' <summary>
    ''' These Font objects are shared by many labels, so changing one field changes every label that
    ''' uses it.
    ''' </summary>
    Private panelFontType1 As Font = New Font("Arial", 8.25, FontStyle.Bold)
    Private panelFontType2 As Font = New Font("Arial", 8.25, FontStyle.Regular)
    Private panelFontColor1 As Color = Color.FromArgb(247, 247, 247)
    Private panelFontColor2 As Color = Color.FromArgb(200, 200, 200)
    Private lblColor As Color = Color.FromArgb(69, 69, 69)
    Private windowBorderColor As Color = Color.FromArgb(140, 140, 140)

    ''' <summary>
    ''' Runs once before the window is first shown. Everything set here overrides the designer
    ''' values, including the placeholder product ID and the fixed version text.
    ''' </summary>
    Private Sub FirstStartScreen_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' If the file at LocalVariables.AppLogo is missing or is not an image, Image.FromFile
        ' throws and Load stops here, so none of the styling below is applied.
        pnlAppIcon.BackgroundImage = Image.FromFile(LocalVariables.AppLogo)
        pnlAppIcon.BackgroundImageLayout = ImageLayout.Stretch

        BackColor = bgColor
        lblWelcomeTo.ForeColor = lblColor
        lblApplicationName.ForeColor = lblColor

        rtbWelcomeText.BackColor = bgColor
        rtbWelcomeText.ForeColor = lblColor
        rtbWelcomeText.Font = panelFontType2

        pnlCloseBtn.BackColor = panelBgColor1
        lblClose.BackColor = panelBgColor1
        lblClose.Font = panelFontType1
        lblClose.ForeColor = panelFontColor1

        ' The same title string is also used for the window text further down.
        lblGetStarted.Text = GlobalLanguage.GET_STARTED_TITLE.Trim
        lblGetStartedSub.Text = GlobalLanguage.GET_STARTED_TITLE_SUB.Trim

        lblCopyProductID.Text = GlobalLanguage.GET_STARTED_COPY_PRODUCT_ID.Trim
        lblSignUp.Text = GlobalLanguage.GET_STARTED_SIGN_UP.Trim
        lblHaveAccount.Text = GlobalLanguage.GET_STARTED_HAVE_ACCOUNT_QUESTION.Trim

        ' Builds two paragraphs: TEXT1, a line break, an empty line, then TEXT2 with a trailing
        ' line break, so the text box shows one blank line between them.
        rtbWelcomeText.Text = GlobalLanguage.GET_STARTED_WELCOME_TEXT1.Trim & vbNewLine
        rtbWelcomeText.Text &= vbNewLine
        rtbWelcomeText.Text &= GlobalLanguage.GET_STARTED_WELCOME_TEXT2.Trim & vbNewLine

        pnlGetStarted.BackColor = panelBgColor1


        ' Labels inside pnlGetStarted get a transparent background so the panel's panelBgColor1
        ' shows behind the light text.
        lblGetStarted.BackColor = Color.Transparent
        lblGetStarted.ForeColor = panelFontColor1
        lblProductID.ForeColor = lblColor
        ' Shows the same formatted string that CopyProductID_Click places on the clipboard,
        ' because both call getProductIDinVisualForm on LocalVariables.ProductID.
        lblProductID.Text = ProductID.getProductIDinVisualForm(LocalVariables.ProductID)
        lblGetStartedSub.BackColor = Color.Transparent
        lblGetStartedSub.ForeColor = panelFontColor1

        ' Each option button follows one pattern: a translucent panel, an upper-cased bold title
        ' and a regular subtitle in the dimmer panelFontColor2. The hover handlers below rely on
        ' this panel colour as the resting state.
        pnlFreeVersionBtn.BackColor = panelBtnColor
        lblFreeVersion.BackColor = Color.Transparent
        lblFreeVersion.Font = panelFontType1
        lblFreeVersion.Text = GlobalLanguage.GET_STARTED_USE_FREE_VERSION.Trim.ToUpper
        lblFreeVersion.ForeColor = panelFontColor1
        lblFreeVersionSub.BackColor = Color.Transparent
        lblFreeVersionSub.Font = panelFontType2
        lblFreeVersionSub.ForeColor = panelFontColor2
        lblFreeVersionSub.Text = GlobalLanguage.GET_STARTED_USE_FREE_VERSION_SUB.Trim

        pnlInstallLicenseBtn.BackColor = panelBtnColor
        lblInstallLicense.BackColor = Color.Transparent
        lblInstallLicense.Font = panelFontType1
        lblInstallLicense.ForeColor = panelFontColor1
        lblInstallLicense.Text = GlobalLanguage.GET_STARTED_INSTALL_LICENSE.Trim.ToUpper
        lblInstallLicenseSub.BackColor = Color.Transparent
        lblInstallLicenseSub.Font = panelFontType2
        lblInstallLicenseSub.ForeColor = panelFontColor2
        lblInstallLicenseSub.Text = GlobalLanguage.GET_STARTED_INSTALL_LICENSE_SUB.Trim


        pnlGetTrialLicenseBtn.BackColor = panelBtnColor
        lblGetTrialLicense.BackColor = Color.Transparent
        lblGetTrialLicense.Font = panelFontType1
        lblGetTrialLicense.ForeColor = panelFontColor1
        lblGetTrialLicense.Text = GlobalLanguage.GET_STARTED_GET_TRIAL_LICENSE.Trim.ToUpper
        lblGetTrialLicenseSub.BackColor = Color.Transparent
        lblGetTrialLicenseSub.Font = panelFontType2
        lblGetTrialLicenseSub.ForeColor = panelFontColor2
        lblGetTrialLicenseSub.Text = GlobalLanguage.GET_STARTED_GET_TRIAL_LICENSE_SUB.Trim

        pnlPurchaseLicenseBtn.BackColor = panelBtnColor
        lblPurchaseLicense.BackColor = Color.Transparent
        lblPurchaseLicense.Font = panelFontType1
        lblPurchaseLicense.ForeColor = panelFontColor1
        lblPurchaseLicense.Text = GlobalLanguage.GET_STARTED_PURCHASE_LICENSE.Trim.ToUpper
        lblPurchaseLicenseSub.BackColor = Color.Transparent
        lblPurchaseLicenseSub.Font = panelFontType2
        lblPurchaseLicenseSub.ForeColor = panelFontColor2
        lblPurchaseLicenseSub.Text = GlobalLanguage.GET_STARTED_PURCHASE_LICENSE_SUB.Trim

        ' The sign-up and copy buttons use opaque panelBgColor2 at rest and panelBgColor1 on
        ' hover, unlike the translucent option buttons.
        pnlSignUpBtn.BackColor = panelBgColor2
        lblSignUp.BackColor = Color.Transparent
        lblSignUp.Font = panelFontType2
        lblSignUp.ForeColor = panelFontColor1
        pnlCopyProductIDBtn.BackColor = panelBgColor2
        lblCopyProductID.BackColor = Color.Transparent
        lblCopyProductID.Font = panelFontType2
        lblCopyProductID.ForeColor = panelFontColor1
        lblHaveAccount.ForeColor = lblColor

        ' For example, a version of 1.3.0 gives the text "1.3.0 version".
        lblApplicationVersion.Text = LocalVariables.AppVersion.ToString.Trim & " version"
        lblApplicationVersion.ForeColor = lblColor

        ' With FormBorderStyle None no title bar is drawn, so this text is not visible inside the
        ' window itself.
        Text = GlobalLanguage.GET_STARTED_TITLE.Trim
        Icon = LocalVariables.AppIcon

        ' Called last so that the border panels are added after every other control and stay on
        ' top of them.
        createWindowBorders()

    End Sub

    ''' <summary>
    ''' Draws the frame from four 1-pixel panels placed along the edges of the form. Size is the
    ''' outer size, which equals the client size here because there is no border; for 713 x 450 the
    ''' bottom line sits at y 449 and the right line at x 712. The anchors keep each line on its
    ''' edge if the form is resized. Each call adds four new panels.
    ''' </summary>
    Private Sub createWindowBorders()
        Dim topBorder As Panel = New Panel
        Dim bottomBorder As Panel = New Panel
        Dim leftBorder As Panel = New Panel
        Dim rightBorder As Panel = New Panel


        bottomBorder.Size = New Size(Size.Width, 1)
        bottomBorder.Location = New Point(0, Size.Height - 1)
        bottomBorder.BackColor = windowBorderColor
        bottomBorder.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Controls.Add(bottomBorder)
        ' Without BringToFront, the right-docked pnlGetStarted would cover the right part of the
        ' top and bottom lines and the whole right line.
        bottomBorder.BringToFront()

        topBorder.Size = New Size(Size.Width, 1)
        topBorder.Location = New Point(0, 0)
        topBorder.BackColor = windowBorderColor
        topBorder.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Controls.Add(topBorder)
        topBorder.BringToFront()

        leftBorder.Size = New Size(1, Size.Height)
        leftBorder.Location = New Point(0, 0)
        leftBorder.BackColor = windowBorderColor
        leftBorder.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left
        Controls.Add(leftBorder)
        leftBorder.BringToFront()

        rightBorder.Size = New Size(1, Size.Height)
        rightBorder.Location = New Point(Size.Width - 1, 0)
        rightBorder.BackColor = windowBorderColor
        rightBorder.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Right
        Controls.Add(rightBorder)
        rightBorder.BringToFront()

    End Sub

    ''' <summary>
    ''' Hover feedback for the copy button: entering darkens it to panelBgColor1, and leaving the
    ''' panel restores panelBgColor2.
    ''' </summary>
    Private Sub pnlCopyProductIDBtn_MouseEnter(sender As Object, e As EventArgs) Handles pnlCopyProductIDBtn.MouseEnter
        pnlCopyProductIDBtn.BackColor = panelBgColor1
    End Sub

    Private Sub pnlCopyProductIDBtn_MouseLeave(sender As Object, e As EventArgs) Handles pnlCopyProductIDBtn.MouseLeave
        pnlCopyProductIDBtn.BackColor = panelBgColor2
    End Sub

    ''' <summary>
    ''' Moving the pointer from the panel onto its label raises MouseLeave on the panel, so the
    ''' label's own MouseEnter applies the hover colour again.
    ''' </summary>
    Private Sub lblCopyProductID_MouseEnter(sender As Object, e As EventArgs) Handles lblCopyProductID.MouseEnter
        pnlCopyProductIDBtn.BackColor = panelBgColor1
    End Sub

    Private Sub lblCopyProductID_MouseLeave(sender As Object, e As EventArgs) Handles lblCopyProductID.MouseLeave
        pnlCopyProductIDBtn.BackColor = panelBgColor1
    End Sub

    ''' <summary>
    ''' Hovering the close button changes its colour to the translucent button hover colour. The
    ''' label is made transparent so the panel's colour shows behind the X.
    ''' </summary>
    Private Sub pnlCloseBtn_MouseEnter(sender As Object, e As EventArgs) Handles pnlCloseBtn.MouseEnter
        pnlCloseBtn.BackColor = panelBtnHoverColor
        lblClose.BackColor = Color.Transparent
    End Sub

    Private Sub pnlCloseBtn_MouseLeave(sender As Object, e As EventArgs) Handles pnlCloseBtn.MouseLeave
        pnlCloseBtn.BackColor = panelBgColor1
        lblClose.BackColor = Color.Transparent
    End Sub

    Private Sub lblClose_MouseEnter(sender As Object, e As EventArgs) Handles lblClose.MouseEnter
        pnlCloseBtn.BackColor = panelBtnHoverColor
        lblClose.BackColor = Color.Transparent
    End Sub

    Private Sub lblClose_MouseLeave(sender As Object, e As EventArgs) Handles lblClose.MouseLeave
        pnlCloseBtn.BackColor = panelBtnHoverColor
        lblClose.BackColor = Color.Transparent
    End Sub

    ''' <summary>
    ''' Both the panel and its X label are wired here, so a click on either asks for confirmation.
    ''' Yes calls Application.Exit, which closes all of the application's forms; No leaves this
    ''' window open.
    ''' </summary>
    Private Sub Close_Click(sender As Object, e As MouseEventArgs) Handles pnlCloseBtn.Click, lblClose.Click
        Dim closeConfirmation As MsgBoxResult = MsgBox(GlobalLanguage.CLOSE_APPLICATION_QUESTION1.Trim, MsgBoxStyle.YesNo)
        If closeConfirmation = MsgBoxResult.Yes Then
            Application.Exit()
        End If
    End Sub

    ''' <summary>
    ''' Hover colour for the free-version option, in the same pattern as the other option buttons.
    ''' </summary>
    Private Sub pnlFreeVersionBtn_MouseEnter(sender As Object, e As EventArgs) Handles pnlFreeVersionBtn.MouseEnter
        pnlFreeVersionBtn.BackColor = panelBtnHoverColor
    End Sub

    Private Sub pnlFreeVersionBtn_MouseLeave(sender As Object, e As EventArgs) Handles pnlFreeVersionBtn.MouseLeave
        pnlFreeVersionBtn.BackColor = panelBtnColor
    End Sub

    ''' <summary>
    ''' The title and subtitle labels repeat the hover colour so the button stays lit when the
    ''' pointer is over its text.
    ''' </summary>
    Private Sub lblFreeVersion_MouseEnter(sender As Object, e As EventArgs) Handles lblFreeVersion.MouseEnter
        pnlFreeVersionBtn.BackColor = panelBtnHoverColor
    End Sub

    Private Sub lblFreeVersion_MouseLeave(sender As Object, e As EventArgs) Handles lblFreeVersion.MouseLeave
        pnlFreeVersionBtn.BackColor = panelBtnHoverColor
    End Sub

    Private Sub lblFreeVersionSub_MouseEnter(sender As Object, e As EventArgs) Handles lblFreeVersionSub.MouseEnter
        pnlFreeVersionBtn.BackColor = panelBtnHoverColor
    End Sub
    Private Sub lblFreeVersionSub_MouseLeave(sender As Object, e As EventArgs) Handles lblFreeVersionSub.MouseLeave
        pnlFreeVersionBtn.BackColor = panelBtnHoverColor
    End Sub

    ''' <summary>
    ''' Free-license settings are loaded before Close, so they are in place before anything that
    ''' runs after this window closes.
    ''' </summary>
    Private Sub UseFreeVersion_Click(sender As Object, e As EventArgs) Handles pnlFreeVersionBtn.Click, lblFreeVersion.Click, lblFreeVersionSub.Click
        LicenseManager.loadFreeLicenseSettings()
        Me.Close()
    End Sub

    Private Sub pnlInstallLicenseVersionBtn_MouseEnter(sender As Object, e As EventArgs) Handles pnlInstallLicenseBtn.MouseEnter
        pnlInstallLicenseBtn.BackColor = panelBtnHoverColor
    End Sub

    Private Sub pnlInstallLicenseBtn_MouseLeave(sender As Object, e As EventArgs) Handles pnlInstallLicenseBtn.MouseLeave
        pnlInstallLicenseBtn.BackColor = panelBtnColor
    End Sub

    Private Sub lblInstallLicense_MouseEnter(sender As Object, e As EventArgs) Handles lblInstallLicense.MouseEnter
        pnlInstallLicenseBtn.BackColor = panelBtnHoverColor
    End Sub

    Private Sub lblInstallLicense_MouseLeave(sender As Object, e As EventArgs) Handles lblInstallLicense.MouseLeave
        pnlInstallLicenseBtn.BackColor = panelBtnHoverColor
    End Sub

    Private Sub lblInstallLicenseSub_MouseEnter(sender As Object, e As EventArgs) Handles lblInstallLicenseSub.MouseEnter
        pnlInstallLicenseBtn.BackColor = panelBtnHoverColor
    End Sub

    Private Sub lblInstallLicenseSub_MouseLeave(sender As Object, e As EventArgs) Handles lblInstallLicenseSub.MouseLeave
        pnlInstallLicenseBtn.BackColor = panelBtnHoverColor
    End Sub

    ''' <summary>
    ''' Close is requested first and loadLicenseFile runs afterwards, so anything that call shows
    ''' appears after this window's close was requested.
    ''' </summary>
    Private Sub InstallLicense_Click(sender As Object, e As EventArgs) Handles pnlInstallLicenseBtn.Click, lblInstallLicense.Click, lblInstallLicenseSub.Click
        Me.Close()
        LicenseManager.loadLicenseFile()
    End Sub

    ''' <summary>
    ''' Hover colour for the purchase option, in the same panel-plus-labels pattern.
    ''' </summary>
    Private Sub pnlPurchaseLicenseBtn_MouseEnter(sender As Object, e As EventArgs) Handles pnlPurchaseLicenseBtn.MouseEnter
        pnlPurchaseLicenseBtn.BackColor = panelBtnHoverColor
    End Sub

    Private Sub pnlPurchaseLicenseBtn_MouseLeave(sender As Object, e As EventArgs) Handles pnlPurchaseLicenseBtn.MouseLeave
        pnlPurchaseLicenseBtn.BackColor = panelBtnColor
    End Sub

    Private Sub lblPurchaseLicense_MouseEnter(sender As Object, e As EventArgs) Handles lblPurchaseLicense.MouseEnter
        pnlPurchaseLicenseBtn.BackColor = panelBtnHoverColor
    End Sub

    Private Sub lblPurchaseLicense_MouseLeave(sender As Object, e As EventArgs) Handles lblPurchaseLicense.MouseLeave
        pnlPurchaseLicenseBtn.BackColor = panelBtnHoverColor
    End Sub

    Private Sub lblPurchaseLicenseSub_MouseEnter(sender As Object, e As EventArgs) Handles lblPurchaseLicenseSub.MouseEnter
        pnlPurchaseLicenseBtn.BackColor = panelBtnHoverColor
    End Sub

    Private Sub lblPurchaseLicenseSub_MouseLeave(sender As Object, e As EventArgs) Handles lblPurchaseLicenseSub.MouseLeave
        pnlPurchaseLicenseBtn.BackColor = panelBtnHoverColor
    End Sub

    ''' <summary>
    ''' Hover colour for the trial option, in the same pattern.
    ''' </summary>
    Private Sub pnlGetTrialLicenseBtn_MouseEnter(sender As Object, e As EventArgs) Handles pnlGetTrialLicenseBtn.MouseEnter
        pnlGetTrialLicenseBtn.BackColor = panelBtnHoverColor
    End Sub

    Private Sub pnlGetTrialLicenseBtn_MouseLeave(sender As Object, e As EventArgs) Handles pnlGetTrialLicenseBtn.MouseLeave
        pnlGetTrialLicenseBtn.BackColor = panelBtnColor
    End Sub

    Private Sub lblGetTrialLicense_MouseEnter(sender As Object, e As EventArgs) Handles lblGetTrialLicense.MouseEnter
        pnlGetTrialLicenseBtn.BackColor = panelBtnHoverColor
    End Sub

    Private Sub lblGetTrialLicense_MouseLeave(sender As Object, e As EventArgs) Handles lblGetTrialLicense.MouseLeave
        pnlGetTrialLicenseBtn.BackColor = panelBtnHoverColor
    End Sub

    Private Sub lblGetTrialLicenseSub_MouseEnter(sender As Object, e As EventArgs) Handles lblGetTrialLicenseSub.MouseEnter
        pnlGetTrialLicenseBtn.BackColor = panelBtnHoverColor
    End Sub

    Private Sub lblGetTrialLicenseSub_MouseLeave(sender As Object, e As EventArgs) Handles lblGetTrialLicenseSub.MouseLeave
        pnlGetTrialLicenseBtn.BackColor = panelBtnHoverColor
    End Sub


    ''' <summary>
    ''' The sign-up button uses the same two opaque colours as the copy button.
    ''' </summary>
    Private Sub pnlSignUpBtn_MouseEnter(sender As Object, e As EventArgs) Handles pnlSignUpBtn.MouseEnter
        pnlSignUpBtn.BackColor = panelBgColor1
    End Sub

    Private Sub pnlSignUpBtn_MouseLeave(sender As Object, e As EventArgs) Handles pnlSignUpBtn.MouseLeave
        pnlSignUpBtn.BackColor = panelBgColor2
    End Sub

    Private Sub lblSignUp_MouseEnter(sender As Object, e As EventArgs) Handles lblSignUp.MouseEnter
        pnlSignUpBtn.BackColor = panelBgColor1
    End Sub

    Private Sub lblSignUp_MouseLeave(sender As Object, e As EventArgs) Handles lblSignUp.MouseLeave
        pnlSignUpBtn.BackColor = panelBgColor1
    End Sub
    ''' <summary>
    ''' On .NET Framework, Process.Start with a web address opens it through the shell, normally in
    ''' the default browser.
    ''' </summary>
    Private Sub SignUp_Click(sender As Object, e As MouseEventArgs) Handles pnlSignUpBtn.Click, lblSignUp.Click
        System.Diagnostics.Process.Start("https://www.vendor.example/signup")
    End Sub

    ''' <summary>
    ''' Formats the ID again instead of reading lblProductID.Text, so the copied value never depends
    ''' on label text. Clipboard.SetText throws if the formatted string is null or empty.
    ''' </summary>
    Private Sub CopyProductID_Click(sender As Object, e As MouseEventArgs) Handles pnlCopyProductIDBtn.Click, lblCopyProductID.Click
        Clipboard.SetText(ProductID.getProductIDinVisualForm(LocalVariables.ProductID))
    End Sub

    ''' <summary>
    ''' The trial option opens the login web page, and the license itself is obtained outside this
    ''' application.
    ''' </summary>
    Private Sub GetTrialLicense_Click(sender As Object, e As MouseEventArgs) Handles lblGetTrialLicense.Click, pnlGetTrialLicenseBtn.Click, lblGetTrialLicenseSub.Click
        System.Diagnostics.Process.Start("https://www.vendor.example/login")
    End Sub

    ''' <summary>
    ''' Opens the pricing web page; the window stays open and no license state changes.
    ''' </summary>
    Private Sub PurchaseLicense_Click(sender As Object, e As MouseEventArgs) Handles pnlPurchaseLicenseBtn.Click, lblPurchaseLicense.Click, lblPurchaseLicenseSub.Click
        System.Diagnostics.Process.Start("https://www.vendor.example/pricing")
    End Sub

End Class
