''' <summary>
''' Show license information
''' </summary>
Public Class License_CTRL

    ''' <summary>
    ''' Fills the panel from Garremex.LocalVariables when the control loads; every type except
    ''' "Free license" also gets an end date and a remaining-days count. The buttons install a
    ''' license file or copy the formatted product ID. Values are read only here, so installing a
    ''' file does not refresh the panel.
    ''' </summary>
    Private Sub License_CTRL_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lbl_LicensedToName.Text = Garremex.LocalVariables.LicenseToName
        lbl_LicensedToCompanyName.Text = Garremex.LocalVariables.LicenseToCompany
        lbl_LicenseType.Text = Garremex.LocalVariables.LicenseType
        '***********************************************************************************************************************************
        lbl_SoftwareUniqueID.Text = Garremex.ProductID.getProductIDinVisualForm(Garremex.LocalVariables.ProductID)
        '***********************************************************************************************************************************
        If Garremex.LocalVariables.LicenseType <> "Free license" Then
            lbl_SubscriptionEndDate.Text = String.Format("{0:MMMM dd, yyyy}", Garremex.LocalVariables.SubscriptionEndDate)
            lbl_SubscriptionStartDate.Text = String.Format("{0:MMMM dd, yyyy}", Garremex.LocalVariables.SubscriptionStartDate)
            ' DateDiff counts day boundaries from today to the parsed end date. An end date ten
            ' days ahead gives "10 days remain." and a past one gives a negative count. Date.Parse
            ' throws if the value cannot be parsed.
            Label3.Text = DateDiff(DateInterval.Day, Now.Date, Date.Parse(Garremex.LocalVariables.SubscriptionEndDate)).ToString & " days remain."
            Label7.Visible = True
        Else
            lbl_SubscriptionEndDate.Text = "n/a"
            lbl_SubscriptionStartDate.Text = String.Format("{0:MMMM dd, yyyy}", Garremex.LocalVariables.SubscriptionStartDate)
            ' For a free license, the remaining-days caption is hidden and its value is blanked.
            Label7.Visible = False
            Label3.Text = ""
        End If
    End Sub

    Private Sub btn_LoadLicenseFile_Click(sender As Object, e As EventArgs) Handles btn_LoadLicenseFile.Click
        Garremex.LicenseManager.loadLicenseFile()
        MsgBox("In order for the changes to take effect, the application may need to be restarted.", MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Builds the product ID from LocalVariables the same way the load handler does, so the
    ''' clipboard gets the text shown in the label.
    ''' </summary>
    Private Sub btn_CopyProductID_Click(sender As Object, e As EventArgs) Handles btn_CopyProductID.Click
        '#################################################################################################
        Clipboard.SetText(Garremex.ProductID.getProductIDinVisualForm(Garremex.LocalVariables.ProductID))
        '#################################################################################################
    End Sub

End Class
