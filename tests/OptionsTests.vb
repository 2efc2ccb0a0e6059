Imports System.IO
Imports System.Reflection
Imports Garremex
Imports Xunit

''' <summary>
''' The Properties window's pages and buttons, the licence manager page and
''' message box, About and the event log, each opened the way the main window opens it.
''' </summary>
Public Class OptionsTests

    ''' <summary>Reads a session value of libcore.GlobalVariables or Garremex.LocalVariables by name;
    ''' "Keywords" stands for the value of the first default keyword.</summary>
    Private Shared Function getValue(name As String) As String
        If name = "Keywords" Then Return libcore.GlobalVariables.KeywordsManager_DefaultKeywords(0, 1)
        Return CStr(sessionProperty(name).GetValue(Nothing))
    End Function

    Private Shared Sub setValue(name As String, value As Object)
        If name = "Keywords" Then
            Dim keywords = CType(libcore.GlobalVariables.KeywordsManager_DefaultKeywords.Clone(), String(,))
            keywords(0, 1) = CStr(value)
            libcore.GlobalVariables.KeywordsManager_DefaultKeywords = keywords
        Else
            sessionProperty(name).SetValue(Nothing, value)
        End If
    End Sub

    Private Shared Function sessionProperty(name As String) As PropertyInfo
        Return If(GetType(libcore.GlobalVariables).GetProperty(name), GetType(LocalVariables).GetProperty(name))
    End Function

    ''' <summary>Reads My.Settings into the session as the splash screen does at every start; a new
    ''' install first saves the factory values, as is_it_a_first_app_start does.</summary>
    Private Shared Sub loadSettingsAsAtStart()
        Garremex.My.MySettings.Default.Reload()
        If Garremex.My.MySettings.Default.System_NewInstall Then
            DefaultControls.RestoreProperties.RestoreAppAllProperties()
            DefaultControls.SaveProperties.SaveAppAllProperties()
            Garremex.My.MySettings.Default.System_NewInstall = False
            Garremex.My.MySettings.Default.Save()
        End If
        DefaultControls.LoadProperties.LoadAppStartProperties()
        DefaultControls.LoadProperties.LoadAppAllProperties()
    End Sub

    ''' <summary>Sets the program's identity values in libcore as MyApplication_Startup does.</summary>
    Friend Shared Sub startUp()
        Dim app As New Garremex.My.MyApplication()
        TestSupport.CallPrivate(app, "MyApplication_Startup", app, Nothing)
    End Sub

    ''' <summary>Opens the Properties window on a page through Main.loadPropertiesForm.</summary>
    Private Shared Function openProperties(main As Main, page As String) As Properties
        TestSupport.CallPrivate(main, "loadPropertiesForm", page)
        Application.DoEvents()
        Return Application.OpenForms.OfType(Of Properties)().Single()
    End Function

    ''' <summary>
    ''' On each page, "Save as default" writes the page's value to My.Settings, and the next start
    ''' reads it back; "Restore" (answered Yes) brings back the default, which "Save as default"
    ''' then persists again.
    ''' </summary>
    <Theory>
    <InlineData("Default options", "DefaultProperties_TotalLumFlux_Round_ToValue", 3, 0)>
    <InlineData("Keywords manager", "Keywords", "Lab A", "")>
    <InlineData("Zonal lumens table", "ZonalLumensTable_TableView_Advanced", True, False)>
    <InlineData("Intensity table", "IntensityTable_TableValues_CDKLM", True, False)>
    <InlineData("Polar diagram", "PolarDiagram_ShowAngles", False, True)>
    <InlineData("Comparation", "Comparation_ShowMIN", False, True)>
    <InlineData("LCS diagram", "LCS_Diagram_ShowSideInformations", False, True)>
    <InlineData("CU diagram", "CUDiagram_SideInformationShow", False, True)>
    <InlineData("Roadway isolux", "RoadwayIsoluxDiagramProperty_showHouseAndStreetSide", False, True)>
    <InlineData("Update manager", "update_check_interval_property", 30, 10)>
    Public Sub SaveAsDefaultIsReadAtNextStartAndRestoreBringsDefault(page As String, name As String, saved As Object, restored As Object)
        Dim main = TestSupport.MainWithFiles()
        loadSettingsAsAtStart()
        setValue(name, saved)
        Dim props = openProperties(main, page)
        Try
            TestSupport.CallPrivate(props, "SaveAs_Default_Click", props, EventArgs.Empty)
            setValue(name, restored)
            loadSettingsAsAtStart()
            Assert.Equal(CStr(saved), getValue(name))

            TestSupport.AnswerDialogs(DialogResult.Yes)
            TestSupport.CallPrivate(props, "RestoreDefault_BTN_Click", props, EventArgs.Empty)
            Assert.Equal(CStr(restored), getValue(name))
            Assert.Contains(TestSupport.Answered, Function(a) a.Contains("Are you sure to restore " & page & " settings?"))
            TestSupport.CallPrivate(props, "SaveAs_Default_Click", props, EventArgs.Empty)
        Finally
            props.Close()
            main.Close()
        End Try
    End Sub

    ''' <summary>A keyword table without any named row is saved as default and read at the next start.</summary>
    <Fact>
    Public Sub AnEmptyKeywordTableIsSavedAndReadAtNextStart()
        Dim main = TestSupport.MainWithFiles()
        loadSettingsAsAtStart()
        libcore.GlobalVariables.KeywordsManager_DefaultKeywords = New String(0, 1) {}
        Dim props = openProperties(main, "Keywords manager")
        Try
            TestSupport.CallPrivate(props, "SaveAs_Default_Click", props, EventArgs.Empty)
            loadSettingsAsAtStart()
            Assert.Equal(-1, libcore.GlobalVariables.KeywordsManager_DefaultKeywords.GetUpperBound(0))

            TestSupport.AnswerDialogs(DialogResult.Yes)
            TestSupport.CallPrivate(props, "RestoreDefault_BTN_Click", props, EventArgs.Empty)
            TestSupport.CallPrivate(props, "SaveAs_Default_Click", props, EventArgs.Empty)
        Finally
            props.Close()
            main.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Restore answered No leaves the page as it is; the "Restore all" item answered Yes resets
    ''' every page, also those never shown.
    ''' </summary>
    <Fact>
    Public Sub RestoreAllResetsEveryPageAndNoKeepsTheValue()
        Dim main = TestSupport.MainWithFiles()
        loadSettingsAsAtStart()
        LocalVariables.DefaultProperties_TotalLumFlux_Round_ToValue = 2
        libcore.GlobalVariables.Comparation_ShowMIN = False
        Dim props = openProperties(main, "Default options")
        Try
            TestSupport.AnswerDialogs(DialogResult.No)
            TestSupport.CallPrivate(props, "RestoreDefault_BTN_Click", props, EventArgs.Empty)
            Assert.Equal(2, LocalVariables.DefaultProperties_TotalLumFlux_Round_ToValue)

            TestSupport.AnswerDialogs(DialogResult.Yes)
            props.PropertiesItems.SelectedItem = "Restore all"
            Assert.Contains(TestSupport.Answered, Function(a) a.Contains("Are you sure to restore all default settings?"))
            Assert.Equal(0, LocalVariables.DefaultProperties_TotalLumFlux_Round_ToValue)
            Assert.True(libcore.GlobalVariables.Comparation_ShowMIN)
        Finally
            props.Close()
            main.Close()
        End Try
    End Sub

    ''' <summary>
    ''' HELP › License manager shows the free licence, the product ID in its grouped form and no
    ''' Save/Restore buttons.
    ''' </summary>
    <Fact>
    Public Sub LicenseManagerPageShowsTheFreeLicence()
        Dim main = TestSupport.MainWithFiles()
        LicenseManager.loadFreeLicenseSettings()
        LocalVariables.ProductID = "0123456789ABCDEF0123"
        TestSupport.CallPrivate(main, "LicenseManagerToolStripMenuItem_Click", main, EventArgs.Empty)
        Application.DoEvents()
        Dim props = Application.OpenForms.OfType(Of Properties)().Single()
        Try
            Dim page = CType(TestSupport.GetPrivate(props, "License_Control"), License_CTRL)
            Assert.Equal("Free license", page.lbl_LicenseType.Text)
            Assert.Equal("Free license", page.lbl_LicensedToName.Text)
            Assert.Equal("n/a", page.lbl_SubscriptionEndDate.Text)
            Assert.Equal("01234-56789-ABCDE-F0123", page.lbl_SoftwareUniqueID.Text)
            Assert.False(props.Save_BTN.Visible)
        Finally
            props.Close()
            main.Close()
        End Try
    End Sub

    ''' <summary>
    ''' A file that is no licence (text, or empty) is installed through the program's own path
    ''' after the file dialog: the licence message box says "broken or invalid", its "Free version"
    ''' button keeps the free version and the gate stays closed.
    ''' </summary>
    <Theory>
    <InlineData("This text file is not a licence file at all.")>
    <InlineData("")>
    Public Sub InvalidLicenceFileIsRefusedAndFreeVersionStays(content As String)
        TestSupport.Setup()
        Dim file As String = Path.Combine(Path.GetTempPath(), "not-a-licence-" & Guid.NewGuid().ToString("N") & ".lic")
        IO.File.WriteAllText(file, content)
        TestSupport.AnswerDialogs(DialogResult.Ignore)

        TestSupport.CallPrivate(GetType(LicenseManager), "installLicenseFile", file)
        IO.File.Delete(file)

        Assert.Contains(TestSupport.Answered, Function(a) a.StartsWith("LicenseManager_MessageBox") AndAlso a.Contains("Broken or invalid license file."))
        Assert.Equal("Free", Garremex.My.MySettings.Default.LicenseVersion)
        Assert.Equal("Free license", LocalVariables.LicenseType)
        Assert.False(LicenseManager.hasUserFullLicense())
    End Sub

    ''' <summary>HELP › About shows the program's version and the EULA from licenses/eula.rtf.</summary>
    <Fact>
    Public Sub AboutShowsVersionAndEula()
        startUp()
        Dim main = TestSupport.MainWithFiles()
        TestSupport.CallPrivate(main, "AboutToolStripMenuItem_Click", main, EventArgs.Empty)
        Application.DoEvents()
        Dim about = Application.OpenForms.OfType(Of About)().Single()
        Try
            Assert.Equal("Version: " & LocalVariables.AppVersion, about.lbl_ProductVersion.Text)
            Assert.Contains("licence agreement", about.rtb_EULA.Text)
        Finally
            about.Close()
            main.Close()
        End Try
    End Sub

    ''' <summary>An event is appended to the day's log file under the app data folder's log\.</summary>
    <Fact>
    Public Sub CreateLogWritesTheEventIntoTheLogFile()
        libcore.GlobalVariables.Filename = "test.ldt"
        Dim marker As String = "event " & Guid.NewGuid().ToString("N")

        libcore.GlobalFunctions.createLog("Options", "CreateLogTest", "Test", "OK", marker)

        Dim logFile = CStr(GetType(libcore.GlobalFunctions).GetField("log_filepath", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing))
        Dim content As String = File.ReadAllText(logFile)
        Assert.Contains("log", Path.GetDirectoryName(logFile.Replace("\", "/")))
        Assert.Contains("<CurrentFile>test.ldt</CurrentFile>", content)
        Assert.Contains("<Test>" & marker & "</Test>", content)
    End Sub

End Class

''' <summary>
''' The start path: start-up values, temp files cleared, the first start with the free version
''' chosen on the first-start screen, and the main window shown by the splash screen.
''' </summary>
Public Class StartPathTests

    Private Shared giveUpAt As Date

    ''' <summary>Clicks "Use free" on the first-start screen; past giveUpAt every modal window is
    ''' cancelled, so a broken start ends the test instead of hanging it.</summary>
    Private Shared Sub chooseFreeVersion(sender As Object, e As EventArgs)
        If Now > giveUpAt Then TestSupport.AnswerDialogs(DialogResult.Cancel)
        For Each screen In Application.OpenForms.OfType(Of FirstStartScreen)().ToList()
            TestSupport.CallPrivate(screen, "UseFreeVersion_Click", screen, EventArgs.Empty)
        Next
    End Sub

    <Fact>
    Public Sub FirstStartWithFreeVersionShowsMainWindow()
        TestSupport.Setup()
        OptionsTests.startUp()
        LicenseManager.Reset_Install()
        Dim oldTempFile As String = LocalVariables.AppDataDir & "\temp\left-over_V0.tmp"
        File.WriteAllText(oldTempFile, "")
        ' Modal windows stay open (None), so the first-start screen waits for its "Use free" button.
        TestSupport.AnswerDialogs(DialogResult.None)
        giveUpAt = Now.AddSeconds(30)
        Dim clicker As New Timer With {.Interval = 20}
        AddHandler clicker.Tick, AddressOf chooseFreeVersion
        clicker.Start()

        ' The splash screen's own switches leave out the update check and the campaign request,
        ' which need the vendor server (UpdateServerTests).
        Dim splash As New Splashcreen()
        For Each switch In {"check_update_at_app_start", "show_splashscreen"}
            GetType(Splashcreen).GetField(switch, BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(splash, False)
        Next
        Try
            splash.Show()
            Application.DoEvents()
        Finally
            clicker.Stop()
            TestSupport.AnswerDialogs(DialogResult.OK)
        End Try

        Dim main = Garremex.My.MyProject.Forms.Main
        Try
            Assert.True(main.Visible)
            Assert.False(File.Exists(oldTempFile))
            Assert.False(Garremex.My.MySettings.Default.System_NewInstall)
            Assert.Equal("Free", Garremex.My.MySettings.Default.LicenseVersion)
            Assert.Equal(ProductID.Value(), LocalVariables.ProductID)
            Assert.EndsWith("(Free license)", main.lbl_AppTitle.Text)
        Finally
            main.Close()
            splash.Close()
        End Try
    End Sub

End Class
