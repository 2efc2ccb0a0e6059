Imports Garremex.DefaultControls

''' <summary>
''' Runs one-time setup on first start: while the saved new-install flag is set, default settings
''' are restored, saved and reloaded, then the flag is cleared and saved and the license type is
''' set.
''' </summary>
Public Class LocalFunctions
    '############################################################################
    Public Shared Sub is_it_a_first_app_start()
        If My.Settings.System_NewInstall = True Then
            '##################################################
            RestoreProperties.RestoreAppAllProperties()
            '##################################################
            SaveProperties.SaveAppAllProperties()
            LoadProperties.LoadAppAllProperties()
            My.Settings.System_NewInstall = False
            My.Settings.Save()
            ' This runs after the cleared flag is saved, so if it fails, setup is not repeated on
            ' the next start.
            Garremex.LicenseManager.setLicenseTypeAtFirstAppStart()
        End If
    End Sub
    '############################################################################
End Class
