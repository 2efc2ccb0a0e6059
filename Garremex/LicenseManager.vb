' Decides at start-up which licence mode the application runs in and keeps that choice in
' My.Settings. checkLicenseVersion is the entry point: a stored Free mode loads the free values, a
' stored licence path sends the file through decodeLicenseFileContent and validateLicenseFile, and
' neither of these leads to the first-start screen. Decoding strips the filler pattern and
' Base64-decodes the text, then checks an MD5 digest and decrypts with AES using a key derived
' from LicensePassword. Validation copies tagged fields into shared values declared outside this
' module, then compares the product ID, the version code and the subscription dates. Each failure
' shows the shared message dialog, whose install button leads through loadLicenseFile and
' installLicenseFile back into checkLicenseVersion.
Imports System.IO
Imports System.Security
Imports System.Security.Cryptography
Imports System.Text
Imports libcore
Imports Garremex.LocalVariables
Imports System.ComponentModel


Module LicenseManager
    Dim Encoding As New System.Text.UTF8Encoding()
    ''' <summary>
    ''' Shared by every message method below; each one sets the text and the buttons it needs before
    ''' calling ShowDialog.
    ''' </summary>
    Dim LicenseManager_Msgbox As New LicenseManager_MessageBox()
    ''' <summary>
    ''' Reused by every install attempt; loadLicenseFile sets its title and its .lic filter before
    ''' each showing.
    ''' </summary>
    Dim Load_LicenseFile_FileDialog As New OpenFileDialog

    ''' <summary>
    ''' Instance used only for the translated title of the licence-file picker.
    ''' </summary>
    Private ReadOnly GlobalLanguage As New GlobalLanguage


    ''' <summary>
    ''' Returns the stored licence state to that of a fresh install: no path, no version mode, not
    ''' installed and no product key. Save writes the values, and Reload reads them back, so later
    ''' reads in the same run see the saved state.
    ''' </summary>
    Sub Reset_Install()
        My.Settings.System_NewInstall = True
        My.Settings.System_LicenseFilePath = ""
        My.Settings.LicenseVersion = ""
        My.Settings.System_LicenseFile_Installed = 0
        My.Settings.ProductKey = ""
        My.Settings.Save()
        My.Settings.Reload()

    End Sub

    ''' <summary>
    ''' Entry point of the licence check, and re-entered after an install or a cancelled file pick.
    ''' The stored LicenseVersion is checked first, and "Free" skips any file. Otherwise an empty
    ''' stored path leads to the first-start screen.
    ''' </summary>
    Sub checkLicenseVersion()
        If My.Settings.LicenseVersion = "Free" Then
            loadFreeLicenseSettings()
        Else
            ' LicenseFilePath is the shared value that decodeLicenseFileContent reads, so it must
            ' be set before checkInstalledLicenseFile runs.
            LicenseFilePath = My.Settings.System_LicenseFilePath
            If LicenseFilePath <> "" Then
                checkInstalledLicenseFile()
            Else
                setLicenseTypeAtFirstAppStart()
            End If
        End If

    End Sub
    Sub setLicenseTypeAtFirstAppStart()
        Dim msgBox As New FirstStartScreen()

        If Not msgBox.IsDisposed Then
            msgBox = New FirstStartScreen()
        End If
        ' Modal, so the check waits here until the first-start screen is closed.
        msgBox.ShowDialog()
    End Sub

    ''' <summary>
    ''' Sets up the three-button failure layout; loadLicenseMsgBoxButtonEvents switches on the
    ''' DialogResult values set here.
    ''' </summary>
    Private Sub loadLicenseMsgBoxButtonSettings()
        LicenseManager_Msgbox.btn_Exit.Text = "Exit"
        LicenseManager_Msgbox.btn_Exit.Visible = True
        LicenseManager_Msgbox.btn_Exit.DialogResult = DialogResult.Cancel

        LicenseManager_Msgbox.btn_LoadLicenseFile.Text = "Install license"
        LicenseManager_Msgbox.btn_LoadLicenseFile.Visible = True
        LicenseManager_Msgbox.btn_LoadLicenseFile.DialogResult = DialogResult.Yes

        LicenseManager_Msgbox.btn_FreeVersion.Text = "Free version"
        LicenseManager_Msgbox.btn_LoadLicenseFile.Visible = True
        LicenseManager_Msgbox.btn_FreeVersion.DialogResult = DialogResult.Ignore

    End Sub
    ''' <summary>
    ''' Shows the shared dialog modally and routes its result. Cancel closes the splash screen, Yes
    ''' starts a file install, and Ignore switches to free mode. Any other result does nothing.
    ''' </summary>
    Private Sub loadLicenseMsgBoxButtonEvents()
        Select Case LicenseManager_Msgbox.ShowDialog
            Case DialogResult.Cancel
                Splashcreen.Close()
            Case DialogResult.Yes
                loadLicenseFile()
            Case DialogResult.Ignore
                loadFreeLicenseSettings()
            Case Else
        End Select
    End Sub
    ''' <summary>
    ''' Stores free mode so the next start comes straight here from checkLicenseVersion, and clears
    ''' the installed flag. The shared type, company and name become "Free license", which
    ''' hasUserFullLicense does not accept.
    ''' </summary>
    Sub loadFreeLicenseSettings()
        My.Settings.LicenseVersion = "Free"
        My.Settings.System_LicenseFile_Installed = 0
        My.Settings.System_NewInstall = False
        My.Settings.Save()
        My.Settings.Reload()
        LicenseType = "Free license"
        LicenseToCompany = "Free license"
        LicenseToName = "Free license"

        SubscriptionStartDate = Now().ToString("yyyy-MM-dd")
        SubscriptionStartDate = "n/a"
    End Sub

    ''' <summary>
    ''' A missing file and an undecodable one get different messages; only a non-empty LicenseText
    ''' reaches validation.
    ''' </summary>
    Private Sub checkInstalledLicenseFile()

        If Not File.Exists(LicenseFilePath) Then
            missedLicenseFile()
        Else
            decodeLicenseFileContent()
            If LicenseText <> "" Then
                validateLicenseFile()
            Else
                errorDecodingLicenseFile()
            End If
        End If

    End Sub

    Private Sub missedLicenseFile()
        If Not LicenseManager_Msgbox.IsDisposed Then LicenseManager_Msgbox = New LicenseManager_MessageBox

        LicenseManager_Msgbox.rtb_messageBox.Text = "Your installed license is missing." + vbNewLine
        LicenseManager_Msgbox.rtb_messageBox.Text += vbNewLine
        LicenseManager_Msgbox.rtb_messageBox.Text += "The application can only be used with an installed and valid license." + vbNewLine
        LicenseManager_Msgbox.rtb_messageBox.Text += vbNewLine
        LicenseManager_Msgbox.rtb_messageBox.Text += vbNewLine

        LicenseManager_Msgbox.rtb_messageBox.Text += addCommonLicenseInformation()

        ' The buttons are set up before the next call shows the dialog, which blocks until the
        ' user picks one.
        loadLicenseMsgBoxButtonSettings()
        loadLicenseMsgBoxButtonEvents()

    End Sub
    Private Sub errorDecodingLicenseFile()
        If Not LicenseManager_Msgbox.IsDisposed Then LicenseManager_Msgbox = New LicenseManager_MessageBox

        LicenseManager_Msgbox.rtb_messageBox.Text = "Broken or invalid license file." + vbNewLine
        LicenseManager_Msgbox.rtb_messageBox.Text += vbNewLine
        LicenseManager_Msgbox.rtb_messageBox.Text += "The application can be used only with installed and valid license." + vbNewLine
        LicenseManager_Msgbox.rtb_messageBox.Text += vbNewLine

        LicenseManager_Msgbox.rtb_messageBox.Text += addCommonLicenseInformation()

        loadLicenseMsgBoxButtonSettings()
        loadLicenseMsgBoxButtonEvents()

    End Sub

    ''' <summary>
    ''' Cancel runs checkLicenseVersion again on the unchanged settings, which can show the same
    ''' dialog again. The loop ends only when a file is installed, free mode is chosen or Exit is
    ''' pressed.
    ''' </summary>
    Sub loadLicenseFile()
        Load_LicenseFile_FileDialog.Title = GlobalLanguage.LICENSE_LOADFILE
        Load_LicenseFile_FileDialog.Filter = "License file|*.lic"

        Select Case Load_LicenseFile_FileDialog.ShowDialog
            Case DialogResult.OK
                installLicenseFile(Load_LicenseFile_FileDialog.FileName)
            Case DialogResult.Cancel
                checkLicenseVersion()
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Copies the chosen file into a lic folder under AppDataDir, keeping its file name and
    ''' overwriting a copy with the same name, so later starts read the copy. LicenseVersion becomes
    ''' "FullOrTrial", which checkLicenseVersion treats like any value other than "Free", and the
    ''' closing call validates the copy at once.
    ''' </summary>
    Private Sub installLicenseFile(filepath As String)

        Dim licDir As String = AppDataDir & "\lic\"
        Dim licPath As String = licDir & System.IO.Path.GetFileName(filepath)
        ' Created beforehand because File.Copy does not create missing folders.
        If Not Directory.Exists(licDir) Then Directory.CreateDirectory(licDir)

        ' Mono's My.Computer.FileSystem.CopyFile with a UIOption copies a directory and fails on a file.
        File.Copy(filepath, licPath, True)

        My.Settings.System_LicenseFilePath = licPath
        My.Settings.LicenseVersion = "FullOrTrial"
        My.Settings.Save()
        My.Settings.Reload()

        checkLicenseVersion()

    End Sub


    ''' <summary>
    ''' Splits the decrypted text on ';'. When a segment contains a tag, the tag is removed and the
    ''' rest is stored in the matching shared value, so surrounding spaces or line breaks stay in
    ''' that value. If a tag appears twice, the later segment's value is kept.
    ''' </summary>
    Sub validateLicenseFile()

        Dim lines() As String = {}

        If LicenseText <> "" Then
            lines = LicenseText.Split(";")
            For x As Integer = 0 To lines.Length - 1
                If lines(x).Contains("<LICENSED_USERNAME>") Then
                    setLicensedName(lines(x))
                End If
                If lines(x).Contains("<LICENSED_COMPANY>") Then
                    setLicensedCompany(lines(x))
                End If
                If lines(x).Contains("<SOFTWARE_ID>") Then
                    setLicensedInstallationID(lines(x))
                End If
                If lines(x).Contains("<LICENSE_TYPE>") Then
                    setLicensedType(lines(x))
                End If
                If lines(x).Contains("<SUBSCRIPTION_START_DATE>") Then
                    setLicenseSubscriptionStartDate(lines(x))
                End If
                If lines(x).Contains("<SUBSCRIPTION_END_DATE>") Then
                    setLicenseSubscriptionEndDate(lines(x))
                End If
                If lines(x).Contains("<LICENSE_VERSION_CODE>") Then
                    setLicenseVersion(lines(x))
                End If
            Next

            ' The product ID is compared first, so a mismatch stops validation before any date is
            ' parsed.
            If LocalVariables.ProductID <> LicenseFileProductID Then
                License_File_InstallationID_Not_Match()
            Else
                If LocalVariables.ProductID = LicenseFileProductID Then
                    ' DateTime.Parse throws on a missing or unreadable date; nothing here catches
                    ' that exception.
                    Dim from As DateTime = DateTime.Parse(SubscriptionStartDate)
                    Dim _to As DateTime = DateTime.Parse(SubscriptionEndDate)

                    ' A result of "-1" is treated as a date error below, after the version check.
                    Dim _TodayDate As String = GlobalFunctions.getTodayDate()

                    ' A licence carrying a higher version code than this build is refused before
                    ' the dates are looked at.
                    If LicenseVersionCode > AppVersionCode Then
                        old_application_version_update_needed()
                    Else
                        If _TodayDate = "-1" Then
                            app_can_not_be_used_DATETIME_ERROR()
                        Else
                            Dim validLicenseFile As Boolean = True

                            Dim currDate As DateTime = DateTime.Parse(GlobalFunctions.getTodayDate())

                            ' DateTime.Compare is positive when the first date is later. A start
                            ' date after today leads to the not-active message, and an end date
                            ' before today leads to the expired message. An end date of today or
                            ' later goes on to the remaining-days count.
                            Dim currentToFromMargin As Integer = DateTime.Compare(from, currDate)
                            Dim currentToToMargin As Integer = DateTime.Compare(_to, currDate)

                            If currentToFromMargin > 0 Then
                                not_active_license_file()
                            End If

                            If currentToToMargin < 0 Then
                                expired_license_file()
                            End If

                            If currentToToMargin >= 0 Then
                                ' Whole days from today to the end date: an end date three days
                                ' ahead gives 3, and an end date of today gives 0.
                                Dim remaining_days As Integer = Int(DateDiff(DateInterval.Day, currDate, _to, FirstDayOfWeek.Sunday))
                                valid_license_file(remaining_days)
                            End If

                        End If
                    End If

                End If

            End If

        Else

            ' Reached when validation is called while LicenseText is still empty.
            errorDecodingLicenseFile()

        End If

    End Sub

    ''' <summary>
    ''' Each setter removes only its own tag and keeps the rest of the segment as it is, without
    ''' trimming.
    ''' </summary>
    Private Sub setLicensedName(str As String)
        LicenseToName = str.Replace("<LICENSED_USERNAME>", "")
    End Sub
    Private Sub setLicensedCompany(str As String)
        LicenseToCompany = str.Replace("<LICENSED_COMPANY>", "")
    End Sub
    Private Sub setLicensedInstallationID(str As String)
        LicenseFileProductID = str.Replace("<SOFTWARE_ID>", "")
    End Sub
    Private Sub setLicensedType(str As String)
        LicenseType = str.Replace("<LICENSE_TYPE>", "")
    End Sub
    Private Sub setLicenseSubscriptionStartDate(str As String)
        SubscriptionStartDate = str.Replace("<SUBSCRIPTION_START_DATE>", "")
    End Sub
    Private Sub setLicenseSubscriptionEndDate(str As String)
        SubscriptionEndDate = str.Replace("<SUBSCRIPTION_END_DATE>", "")
    End Sub
    Private Sub setLicenseVersion(str As String)
        LicenseVersionCode = str.Replace("<LICENSE_VERSION_CODE>", "")
    End Sub

    ''' <summary>
    ''' The installed flag selects the path. Until the flag is 1 the success dialog is shown, and
    ''' only OK there sets the flag to 1. Once it is 1, a reminder appears only at 180, 90, 60, 30,
    ''' 15 or 10 days left, or at 5 or fewer. For example, 45 days shows nothing and 4 days shows
    ''' the reminder.
    ''' </summary>
    Private Sub valid_license_file(remaining_days As Integer)
        If Not LicenseManager_Msgbox.IsDisposed Then LicenseManager_Msgbox = New LicenseManager_MessageBox

        If My.Settings.System_LicenseFile_Installed <> 1 Then
            If Not LicenseManager_Msgbox.IsDisposed Then LicenseManager_Msgbox = New LicenseManager_MessageBox

            LicenseManager_Msgbox.rtb_messageBox.Text = "Your license file have been succesfully installed and valid." + vbNewLine
            LicenseManager_Msgbox.rtb_messageBox.Text += vbNewLine + vbNewLine

            LicenseManager_Msgbox.btn_Exit.DialogResult = DialogResult.OK
            LicenseManager_Msgbox.btn_Exit.Text = "OK"
            LicenseManager_Msgbox.btn_Exit.Visible = True
            LicenseManager_Msgbox.btn_LoadLicenseFile.Visible = False
            LicenseManager_Msgbox.btn_FreeVersion.Visible = False

            Select Case LicenseManager_Msgbox.ShowDialog
                Case DialogResult.OK
                    My.Settings.System_LicenseFile_Installed = 1
                    My.Settings.Save()
                    My.Settings.Reload()
                Case Else
            End Select
        Else

            If remaining_days = 30 Or remaining_days = 60 Or remaining_days = 90 Or remaining_days = 180 Or remaining_days = 15 Or remaining_days = 10 Or remaining_days <= 5 Then
                ' Zero days left means the end date is today, so the wording changes rather than
                ' printing 0.
                If remaining_days <> 0 Then

                    LicenseManager_Msgbox.rtb_messageBox.Text = "Your license file will be expired in " + remaining_days.ToString + " days." + vbNewLine + vbNewLine
                Else
                    LicenseManager_Msgbox.rtb_messageBox.Text = "Your license file will be expired today." + vbNewLine + vbNewLine
                End If

                LicenseManager_Msgbox.rtb_messageBox.Text += addCommonLicenseInformation()

                LicenseManager_Msgbox.btn_Exit.DialogResult = DialogResult.OK
                LicenseManager_Msgbox.btn_Exit.Text = "OK"
                LicenseManager_Msgbox.btn_Exit.Visible = True
                LicenseManager_Msgbox.btn_LoadLicenseFile.Visible = False
                LicenseManager_Msgbox.btn_FreeVersion.Visible = False
                Select Case LicenseManager_Msgbox.ShowDialog
                    Case DialogResult.OK
                        My.Settings.System_LicenseFile_Installed = 1
                        My.Settings.Save()
                        My.Settings.Reload()
                    Case Else
                End Select
            End If

        End If

    End Sub

    ''' <summary>
    ''' Clears the installed flag first, so a later successful install shows the success dialog
    ''' again rather than a reminder.
    ''' </summary>
    Private Sub License_File_InstallationID_Not_Match()
        My.Settings.System_LicenseFile_Installed = 0
        My.Settings.Save()
        My.Settings.Reload()

        If Not LicenseManager_Msgbox.IsDisposed Then LicenseManager_Msgbox = New LicenseManager_MessageBox

        LicenseManager_Msgbox.rtb_messageBox.Text = "Your license file is not compatibile because is not match with your Product ID." + vbNewLine
        LicenseManager_Msgbox.rtb_messageBox.Text += "The application can be used just with the proper Product ID." + vbNewLine + vbNewLine

        LicenseManager_Msgbox.rtb_messageBox.Text += addCommonLicenseInformation()

        loadLicenseMsgBoxButtonSettings()
        loadLicenseMsgBoxButtonEvents()

    End Sub
    ''' <summary>
    ''' The expired, not-yet-active and outdated-version cases also clear the installed flag and
    ''' offer the same three buttons as the other failures.
    ''' </summary>
    Private Sub expired_license_file()
        My.Settings.System_LicenseFile_Installed = 0
        My.Settings.Save()
        My.Settings.Reload()

        If Not LicenseManager_Msgbox.IsDisposed Then LicenseManager_Msgbox = New LicenseManager_MessageBox

        LicenseManager_Msgbox.rtb_messageBox.Text = "Your installed license file has been expired." + vbNewLine
        LicenseManager_Msgbox.rtb_messageBox.Text += vbNewLine
        LicenseManager_Msgbox.rtb_messageBox.Text += "You can purchase new license at www.license-store.example." + vbNewLine
        LicenseManager_Msgbox.rtb_messageBox.Text += vbNewLine
        LicenseManager_Msgbox.rtb_messageBox.Text += "Or you can continue to use the app for free with limited functionality." + vbNewLine
        LicenseManager_Msgbox.rtb_messageBox.Text += vbNewLine
        LicenseManager_Msgbox.rtb_messageBox.Text += addCommonLicenseInformation()

        loadLicenseMsgBoxButtonSettings()
        loadLicenseMsgBoxButtonEvents()
    End Sub

    Private Sub not_active_license_file()
        My.Settings.System_LicenseFile_Installed = 0
        My.Settings.Save()
        My.Settings.Reload()

        ' Counts days from today's date to the start date, so a start date three days ahead gives
        ' "3". This uses Now directly, not getTodayDate.
        Dim remainingdays As String = DateDiff(DateInterval.Day, Now().Date, DateTime.Parse(SubscriptionStartDate), FirstDayOfWeek.Sunday).ToString

        If Not LicenseManager_Msgbox.IsDisposed Then LicenseManager_Msgbox = New LicenseManager_MessageBox

        LicenseManager_Msgbox.rtb_messageBox.Text = "The installed license file can not be used." + vbNewLine
        LicenseManager_Msgbox.rtb_messageBox.Text += "The license file will be available in " + remainingdays + " day(s). " + vbNewLine
        LicenseManager_Msgbox.rtb_messageBox.Text += vbNewLine

        LicenseManager_Msgbox.rtb_messageBox.Text += addCommonLicenseInformation()
        loadLicenseMsgBoxButtonSettings()
        loadLicenseMsgBoxButtonEvents()

    End Sub

    Private Sub old_application_version_update_needed()
        My.Settings.System_LicenseFile_Installed = 0
        My.Settings.Save()
        My.Settings.Reload()

        If Not LicenseManager_Msgbox.IsDisposed Then LicenseManager_Msgbox = New LicenseManager_MessageBox

        LicenseManager_Msgbox.rtb_messageBox.Text = "Your application version is out of date for the installed license file." + vbNewLine
        LicenseManager_Msgbox.rtb_messageBox.Text += "You must first update your application to the current version to use the installed license file." + vbNewLine
        LicenseManager_Msgbox.rtb_messageBox.Text += vbNewLine
        LicenseManager_Msgbox.rtb_messageBox.Text += addCommonLicenseInformation()

        loadLicenseMsgBoxButtonSettings()
        loadLicenseMsgBoxButtonEvents()
    End Sub

    ''' <summary>
    ''' A date error offers only Exit: the install, free-version and copy-ID buttons are hidden, and
    ''' Cancel closes the application through the splash screen.
    ''' </summary>
    Private Sub app_can_not_be_used_DATETIME_ERROR()
        If Not LicenseManager_Msgbox.IsDisposed Then LicenseManager_Msgbox = New LicenseManager_MessageBox

        Dim _d As DateTime = Now()
        ' The message shows the machine clock as Now reports it.
        LicenseManager_Msgbox.rtb_messageBox.Text = "The application can not be used because the computer's date and time settings are incorrent." + vbNewLine + vbNewLine
        LicenseManager_Msgbox.rtb_messageBox.Text += "Your computer's date and time is " + _d.ToString + vbNewLine + vbNewLine
        LicenseManager_Msgbox.rtb_messageBox.Text += "To use the application turn on the Automatic Time Setting feature on your computer." + vbNewLine

        LicenseManager_Msgbox.btn_Exit.DialogResult = DialogResult.Cancel
        LicenseManager_Msgbox.btn_Exit.Text = "Exit"
        LicenseManager_Msgbox.btn_Exit.Visible = True

        LicenseManager_Msgbox.btn_LoadLicenseFile.Visible = False
        LicenseManager_Msgbox.btn_FreeVersion.Visible = False
        LicenseManager_Msgbox.btn_CopyInstallationID.Visible = False

        Select Case LicenseManager_Msgbox.ShowDialog

            Case DialogResult.Cancel
                Splashcreen.closeApp()
            Case Else
        End Select

    End Sub

    ''' <summary>
    ''' Declared without a return type, so the Boolean comes back as Object, and callers compare it
    ''' with True. Only the exact strings "Full license" and "Trial license" count. These must match
    ''' the LICENSE_TYPE value that validateLicenseFile copied, so extra spaces in that segment make
    ''' this return False.
    ''' </summary>
    Function hasUserFullLicense()
        Dim rtn As Boolean = False

        If LicenseType = "Full license" Or LicenseType = "Trial license" Then rtn = True

        Return rtn
    End Function

    ''' <summary>
    ''' Builds the footer added to the failure and reminder messages. It holds the product ID in its
    ''' display form and the application version, followed by where to buy a licence and whom to
    ''' contact.
    ''' </summary>
    Private Function addCommonLicenseInformation()
        Dim rtn As String = String.Empty


        rtn = "Your application Product ID: " + Garremex.ProductID.getProductIDinVisualForm(LocalVariables.ProductID) + vbNewLine
        rtn += "Your application version: " + AppVersion + vbNewLine
        rtn += vbNewLine
        rtn += "License file can be purchased at www.license-store.example." + vbNewLine + vbNewLine
        rtn += "If you have any problem with the application please contact me at contact@license-store.example." + vbNewLine

        Return rtn
    End Function

    ''' <summary>
    ''' Called by feature entry points when hasUserFullLicense is not True; it only informs the user
    ''' and changes no setting.
    ''' </summary>
    Sub setUserNotHaveLicense()
        Dim msg As String = ""
        msg = "You do not have right to use this function." + vbNewLine + vbNewLine
        msg += "To use this function you have to purchase license or have trial license." + vbNewLine + vbNewLine
        msg += "You can purchase license at www.license-store.example." + vbNewLine + vbNewLine

        MsgBox(msg, MsgBoxStyle.Information)

    End Sub

    ''' <summary>
    ''' Only the first line of the file is used. LicenseText is set only when every stage succeeds:
    ''' filler removal, Base64 decoding, the MD5 check and AES decryption. On any failure, such as
    ''' invalid Base64, LicenseText keeps its previous value.
    ''' </summary>
    Sub decodeLicenseFileContent()

        ' A file that is too short or empty to hold a licence leaves LicenseText empty, as a broken one does.
        Try
        Dim licContentLines() As String = System.IO.File.ReadAllLines(LicenseFilePath)
        Dim _pwd() As Byte = UTF8Encoding.UTF8.GetBytes(LicensePassword)
        Dim licContentTextOriginalCypher As String = GetOriginalCypherText(licContentLines(0))
        Dim licCypherByte() As Byte = Decode(licContentTextOriginalCypher)

        If checkLicenseHash(licCypherByte) Then
            Try
                ' Layout of the decoded bytes: bytes 0–31 hold the digest text, 32–47 the IV, the
                ' ciphertext runs from 48 up to the last 32 bytes, and the final 32 bytes are the
                ' salt. For 160 bytes the ciphertext is bytes 48–127, that is 160 − 16 − 32 − 32 =
                ' 80 bytes.
                Dim ivb() As Byte = licCypherByte.Skip(32).Take(16).ToArray
                Dim saltBytes() As Byte = licCypherByte.Skip(licCypherByte.Length - 32).Take(32).ToArray
                Dim cb() As Byte = licCypherByte.Skip(48).Take(licCypherByte.Length - ivb.Length - saltBytes.Length - 32).ToArray
                ' The key comes from LicensePassword and the salt carried in the file, so the same
                ' password gives a different key for a different salt.
                Dim kb() As Byte = GetKey(_pwd, saltBytes)
                Dim licCypherText As String = DecryptRJ256(cb, kb, ivb)
                LicenseText = licCypherText

            Catch ex As Exception
            End Try


        Else
        End If
        Catch ex As Exception
        End Try

    End Sub

#Region "obfuscate"
    ''' <summary>
    ''' Drops the 20-character header and keeps the payload runs that alternate with filler. The
    ''' first ten header characters set the filler run length, and the next ten set the payload run
    ''' length; an unknown code in either gives an empty result. With step 5 and length 10 the body
    ''' reads as 5 filler, 10 kept, 5 filler, 10 kept, and so on.
    ''' </summary>
    Private Function GetOriginalCypherText(EncodedText As String) As String
        Dim nulldevrandomstringstep As Integer = getRandomString_Step(EncodedText)
        Dim nullidevcypherlenght As Integer = getCypherText_Lenght(EncodedText)
        Dim cypherText As String = ""
        Dim currentcypherLenght As Integer = 0
        Dim _cypherOK As Boolean = False

        EncodedText = EncodedText.Substring(20, EncodedText.Length - 20)

        If nulldevrandomstringstep = -1 Or nullidevcypherlenght = -1 Then
            _cypherOK = False
        Else
            _cypherOK = True
        End If

        If _cypherOK Then
            For x As Integer = nulldevrandomstringstep To EncodedText.Length - 1
                If currentcypherLenght < nullidevcypherlenght Then
                    cypherText = cypherText + EncodedText.Substring(x, 1)
                    currentcypherLenght += 1
                Else
                    currentcypherLenght = 0
                    ' Once a payload run is complete, x is moved so that, together with the loop's
                    ' own increment, exactly nulldevrandomstringstep characters are skipped,
                    ' starting with the current one. With step 5, index 15 jumps to 19 and the
                    ' loop resumes at 20.
                    x = x + nulldevrandomstringstep - 1
                End If
            Next
        End If

        Return cypherText

    End Function

    ''' <summary>
    ''' Maps the first ten characters to a run length from 5 to 15, or to -1 when none matches;
    ''' Substring throws if the text is shorter than ten characters.
    ''' </summary>
    Private Function getRandomString_Step(EncodedTest As String) As Integer
        Dim rtn As Integer

        Dim _t As String = EncodedTest.Substring(0, 10)

        Select Case _t
            Case "3mcxQZu1mo"
                rtn = 5
            Case "n6KtlliVak"
                rtn = 6
            Case "LPNsgbNxML"
                rtn = 7
            Case "CCpFjdPZTo"
                rtn = 8
            Case "fQKIDSU28P"
                rtn = 9
            Case "Di252Jbyzo"
                rtn = 10
            Case "yijsSvkNg6"
                rtn = 11
            Case "nW8bIpxgg8"
                rtn = 12
            Case "yDU009Gxtk"
                rtn = 13
            Case "iNgtDTJQuf"
                rtn = 14
            Case "CnUS6GJUsW"
                rtn = 15

            Case Else
                rtn = -1
        End Select

        Return rtn

    End Function
    ''' <summary>
    ''' Maps characters 10–19 to a run length from 10 to 20, or to -1 when none matches.
    ''' </summary>
    Private Function getCypherText_Lenght(EncodedTest As String) As Integer
        Dim rtn As Integer

        Dim _t As String = EncodedTest.Substring(10, 10)

        Select Case _t
            Case "nWLE2dIeNX"
                rtn = 10
            Case "ogWT31EYBL"
                rtn = 11
            Case "uEspxbCJju"
                rtn = 12
            Case "7PSVYcHB8p"
                rtn = 13
            Case "mccgBBIIZE"
                rtn = 14
            Case "u50o8hu1kR"
                rtn = 15
            Case "tcZzmqydvF"
                rtn = 16
            Case "0YbRbD8i89"
                rtn = 17
            Case "fophbA2guQ"
                rtn = 18
            Case "CVHYoFrXbT"
                rtn = 19
            Case "grYmq2PTM6"
                rtn = 20

            Case Else
                rtn = -1
        End Select

        Return rtn

    End Function

#End Region

#Region "Hashstring"
    ''' <summary>
    ''' Reads the first 32 bytes as text and compares them, both upper-cased, with the hex MD5 of
    ''' every byte that follows. The 16 digest bytes give 32 hex characters, which matches the
    ''' 32-byte header. Any difference rejects the file before decryption.
    ''' </summary>
    Private Function checkLicenseHash(cypherText() As Byte) As Boolean
        Dim rtn As Boolean = False
        Dim hsb() As Byte = cypherText.Skip(0).Take(32).ToArray
        Dim hs As String = UTF8Encoding.UTF8.GetString(hsb).ToUpper

        Dim selectedCypherText() As Byte = cypherText.Skip(32).Take(cypherText.Length - 32).ToArray
        Dim crb() As Byte = getMD5Hash(selectedCypherText)
        Dim cs2 As String = Bytes_To_String2(crb).ToUpper


        If hs <> cs2 Then
            rtn = False
        Else
            rtn = True
        End If

        Return rtn

    End Function

#End Region

#Region "Encode"

    ''' <summary>
    ''' Decrypts with AES in CBC mode with PKCS7 padding, using the given 32-byte key and 16-byte
    ''' IV. A wrong key or bad padding throws inside the Try and is caught there, so an empty string
    ''' is returned instead of an exception. Clear in Finally wipes the key material held by the
    ''' object.
    ''' </summary>
    Function DecryptRJ256(cypher() As Byte, Key() As Byte, IV() As Byte)

        Dim plaintext As String = ""

        Using rijAlg As Aes = Aes.Create()
            Try
                rijAlg.Padding = PaddingMode.PKCS7
                rijAlg.Mode = CipherMode.CBC
                rijAlg.KeySize = 256
                rijAlg.Key = Key
                rijAlg.IV = IV
                Dim msDecrypt As MemoryStream = New MemoryStream(cypher)

                Using csDecrypt As CryptoStream = New CryptoStream(msDecrypt, rijAlg.CreateDecryptor(Key, IV), CryptoStreamMode.Read)
                    Using srDecrypt As StreamReader = New StreamReader(csDecrypt)
                        plaintext = srDecrypt.ReadToEnd()
                    End Using
                End Using
            Catch
            Finally
                rijAlg.Clear()
            End Try
        End Using

        Return plaintext

    End Function
    ''' <summary>
    ''' Turns Base64 text into bytes; invalid Base64 throws FormatException, which the outer Try in
    ''' decodeLicenseFileContent catches.
    ''' </summary>
    Public Function Decode(str As String)
        Dim strBytes() As Byte = Convert.FromBase64String(str)
        Return strBytes
    End Function

    ''' <summary>
    ''' PBKDF2 through Rfc2898DeriveBytes with 10000 iterations, taking the 32 bytes an AES-256 key
    ''' needs. The password, salt and iteration count must match those used when the file was
    ''' written, or decryption fails.
    ''' </summary>
    Private Function GetKey(key() As Byte, salt() As Byte)
        Dim secretKey As Rfc2898DeriveBytes
        secretKey = New Rfc2898DeriveBytes(key, salt, 10000)

        Return secretKey.GetBytes(32)
    End Function

    Private Function getSHA1Hash(strToHash As String) As Byte()
        Dim sha1Obj As New System.Security.Cryptography.SHA1CryptoServiceProvider
        Dim bytesToHash() As Byte = System.Text.Encoding.UTF8.GetBytes(strToHash)

        bytesToHash = sha1Obj.ComputeHash(bytesToHash)

        Return bytesToHash
    End Function
    ''' <summary>
    ''' Returns the 16-byte MD5 digest that checkLicenseHash compares against the file header.
    ''' </summary>
    Private Function getMD5Hash(bytToHash() As Byte) As Byte()
        Dim md5Obj As New System.Security.Cryptography.MD5CryptoServiceProvider
        Dim bytHash() As Byte

        bytHash = md5Obj.ComputeHash((bytToHash))
        Return bytHash
    End Function

    ''' <summary>
    ''' Writes two lowercase hex digits per byte in byte order; bytes 0x0A and 0xFF give "0aff".
    ''' </summary>
    Private Function Bytes_To_String2(bytes_Input() As Byte) As String

        Dim sb As New StringBuilder(bytes_Input.Length * 2)

        For Each b As Byte In bytes_Input
            'converts byte to hexadecimal string
            sb.AppendFormat("{0:x2}", b)
        Next

        Return sb.ToString()

    End Function

#End Region

End Module
