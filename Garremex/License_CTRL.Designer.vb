<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class License_CTRL
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbl_LicensedToName = New System.Windows.Forms.Label()
        Me.lbl_LicensedToCompanyName = New System.Windows.Forms.Label()
        Me.lbl_SoftwareUniqueID = New System.Windows.Forms.Label()
        Me.lbl_subscription_start = New System.Windows.Forms.Label()
        Me.lbl_subscription_end = New System.Windows.Forms.Label()
        Me.lbl_LicenseType = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lbl_SubscriptionEndDate = New System.Windows.Forms.Label()
        Me.lbl_SubscriptionStartDate = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btn_LoadLicenseFile = New System.Windows.Forms.Button()
        Me.btn_CopyProductID = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Location = New System.Drawing.Point(4, 6)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 20)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "Licensed to:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 111)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 20)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "Product ID:"
        '
        'lbl_LicensedToName
        '
        Me.lbl_LicensedToName.AutoSize = True
        Me.lbl_LicensedToName.Location = New System.Drawing.Point(267, 6)
        Me.lbl_LicensedToName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_LicensedToName.Name = "lbl_LicensedToName"
        Me.lbl_LicensedToName.Size = New System.Drawing.Size(157, 20)
        Me.lbl_LicensedToName.TabIndex = 21
        Me.lbl_LicensedToName.Text = "lbl_LicensedToName"
        '
        'lbl_LicensedToCompanyName
        '
        Me.lbl_LicensedToCompanyName.AutoSize = True
        Me.lbl_LicensedToCompanyName.Location = New System.Drawing.Point(267, 35)
        Me.lbl_LicensedToCompanyName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_LicensedToCompanyName.Name = "lbl_LicensedToCompanyName"
        Me.lbl_LicensedToCompanyName.Size = New System.Drawing.Size(224, 20)
        Me.lbl_LicensedToCompanyName.TabIndex = 22
        Me.lbl_LicensedToCompanyName.Text = "lbl_LicensedToCompanyName"
        '
        'lbl_SoftwareUniqueID
        '
        Me.lbl_SoftwareUniqueID.AutoSize = True
        Me.lbl_SoftwareUniqueID.Location = New System.Drawing.Point(267, 111)
        Me.lbl_SoftwareUniqueID.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_SoftwareUniqueID.Name = "lbl_SoftwareUniqueID"
        Me.lbl_SoftwareUniqueID.Size = New System.Drawing.Size(165, 20)
        Me.lbl_SoftwareUniqueID.TabIndex = 23
        Me.lbl_SoftwareUniqueID.Text = "lbl_SoftwareUniqueID"
        '
        'lbl_subscription_start
        '
        Me.lbl_subscription_start.AutoSize = True
        Me.lbl_subscription_start.Location = New System.Drawing.Point(4, 174)
        Me.lbl_subscription_start.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_subscription_start.Name = "lbl_subscription_start"
        Me.lbl_subscription_start.Size = New System.Drawing.Size(173, 20)
        Me.lbl_subscription_start.TabIndex = 24
        Me.lbl_subscription_start.Text = "Subscription start date:"
        '
        'lbl_subscription_end
        '
        Me.lbl_subscription_end.AutoSize = True
        Me.lbl_subscription_end.Location = New System.Drawing.Point(4, 202)
        Me.lbl_subscription_end.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_subscription_end.Name = "lbl_subscription_end"
        Me.lbl_subscription_end.Size = New System.Drawing.Size(168, 20)
        Me.lbl_subscription_end.TabIndex = 25
        Me.lbl_subscription_end.Text = "Subscription end date:"
        '
        'lbl_LicenseType
        '
        Me.lbl_LicenseType.AutoSize = True
        Me.lbl_LicenseType.Location = New System.Drawing.Point(267, 85)
        Me.lbl_LicenseType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_LicenseType.Name = "lbl_LicenseType"
        Me.lbl_LicenseType.Size = New System.Drawing.Size(122, 20)
        Me.lbl_LicenseType.TabIndex = 27
        Me.lbl_LicenseType.Text = "lbl_LicenseType"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Location = New System.Drawing.Point(4, 85)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(102, 20)
        Me.Label6.TabIndex = 26
        Me.Label6.Text = "License type:"
        '
        'lbl_SubscriptionEndDate
        '
        Me.lbl_SubscriptionEndDate.AutoSize = True
        Me.lbl_SubscriptionEndDate.Location = New System.Drawing.Point(267, 202)
        Me.lbl_SubscriptionEndDate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_SubscriptionEndDate.Name = "lbl_SubscriptionEndDate"
        Me.lbl_SubscriptionEndDate.Size = New System.Drawing.Size(185, 20)
        Me.lbl_SubscriptionEndDate.TabIndex = 29
        Me.lbl_SubscriptionEndDate.Text = "lbl_SubscriptionEndDate"
        '
        'lbl_SubscriptionStartDate
        '
        Me.lbl_SubscriptionStartDate.AutoSize = True
        Me.lbl_SubscriptionStartDate.Location = New System.Drawing.Point(267, 174)
        Me.lbl_SubscriptionStartDate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_SubscriptionStartDate.Name = "lbl_SubscriptionStartDate"
        Me.lbl_SubscriptionStartDate.Size = New System.Drawing.Size(191, 20)
        Me.lbl_SubscriptionStartDate.TabIndex = 28
        Me.lbl_SubscriptionStartDate.Text = "lbl_SubscriptionStartDate"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(267, 231)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(129, 20)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = "xx remaining day."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(4, 231)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(243, 20)
        Me.Label7.TabIndex = 32
        Me.Label7.Text = "Remaining day(s) of subscription:"
        '
        'btn_LoadLicenseFile
        '
        Me.btn_LoadLicenseFile.Location = New System.Drawing.Point(8, 381)
        Me.btn_LoadLicenseFile.Name = "btn_LoadLicenseFile"
        Me.btn_LoadLicenseFile.Size = New System.Drawing.Size(195, 35)
        Me.btn_LoadLicenseFile.TabIndex = 33
        Me.btn_LoadLicenseFile.Text = "Install license file"
        Me.btn_LoadLicenseFile.UseVisualStyleBackColor = True
        '
        'btn_CopyProductID
        '
        Me.btn_CopyProductID.Location = New System.Drawing.Point(8, 340)
        Me.btn_CopyProductID.Name = "btn_CopyProductID"
        Me.btn_CopyProductID.Size = New System.Drawing.Size(195, 35)
        Me.btn_CopyProductID.TabIndex = 34
        Me.btn_CopyProductID.Text = "Copy Product ID"
        Me.btn_CopyProductID.UseVisualStyleBackColor = True
        '
        'License_CTRL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btn_CopyProductID)
        Me.Controls.Add(Me.btn_LoadLicenseFile)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lbl_SubscriptionEndDate)
        Me.Controls.Add(Me.lbl_SubscriptionStartDate)
        Me.Controls.Add(Me.lbl_LicenseType)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lbl_subscription_end)
        Me.Controls.Add(Me.lbl_subscription_start)
        Me.Controls.Add(Me.lbl_SoftwareUniqueID)
        Me.Controls.Add(Me.lbl_LicensedToCompanyName)
        Me.Controls.Add(Me.lbl_LicensedToName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Location = New System.Drawing.Point(5, 15)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "License_CTRL"
        Me.Size = New System.Drawing.Size(744, 578)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbl_LicensedToName As System.Windows.Forms.Label
    Friend WithEvents lbl_LicensedToCompanyName As System.Windows.Forms.Label
    Friend WithEvents lbl_SoftwareUniqueID As System.Windows.Forms.Label
    Friend WithEvents lbl_subscription_start As System.Windows.Forms.Label
    Friend WithEvents lbl_subscription_end As System.Windows.Forms.Label
    Friend WithEvents lbl_LicenseType As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lbl_SubscriptionEndDate As System.Windows.Forms.Label
    Friend WithEvents lbl_SubscriptionStartDate As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btn_LoadLicenseFile As System.Windows.Forms.Button
    Friend WithEvents btn_CopyProductID As System.Windows.Forms.Button

End Class
