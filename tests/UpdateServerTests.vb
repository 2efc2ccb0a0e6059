Imports System.Drawing.Imaging
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports Garremex
Imports Xunit

''' <summary>
''' The program's own update check and splash campaign request, against the stand-in vendor
''' server (stubs/UpdateServer) on a free port of 127.0.0.1.
''' </summary>
Public Class UpdateServerTests

    ''' <summary>
    ''' Starts the server on a port found free just before, with the given TAG=value arguments,
    ''' and points the program's BaseUrl at it.
    ''' </summary>
    Private Shared Function startServer(ParamArray values As String()) As HttpListener
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        LocalVariables.BaseUrl = "http://127.0.0.1:" & port & "/"
        Return UpdateServer.start({port.ToString()}.Concat(values).ToArray())
    End Function

    ''' <summary>
    ''' A served version code above the program's brings up the update dialog, an equal one does
    ''' not. The dialog is modal; TestSupport notes and closes it.
    ''' </summary>
    <Theory>
    <InlineData(1, True)>
    <InlineData(0, False)>
    Public Sub UpdateCheck_ShowsDialogOnlyForNewerVersionCode(codeAbove As Integer, expected As Boolean)
        Dim server = startServer("VERSION=9.9.9", "VERSION_CODE=" & (CInt(LocalVariables.AppVersionCode) + codeAbove),
                                 "FILEPATH=download/", "FILENAME=setup" & codeAbove & ".exe")
        TestSupport.Setup()
        LocalVariables.update_check_interval_property = 0
        UpdateManager.checkAvailableUpdate()
        server.Stop()

        Assert.Equal(expected, TestSupport.Answered.Any(Function(a) a.StartsWith("UpdateManager_MsgBox")))
        ' The file name shows that this server's reply was read, version code included.
        Assert.Equal("setup" & codeAbove & ".exe", LocalVariables.update_new_version_filename)
    End Sub

    ''' <summary>
    ''' The campaign reply lands in LocalVariables, and the image is served at the address the
    ''' splash screen downloads.
    ''' </summary>
    <Fact>
    Public Sub CampaignRequest_FillsSplashscreenValues()
        Dim image_file As String = Path.GetTempFileName()
        Using bmp As New Bitmap(64, 32)
            bmp.Save(image_file, ImageFormat.Png)
        End Using
        Dim server = startServer("CAMPAIGN_ADV=campaign/img/spring.png", "CAMPAIGN_URL_TOKEN=spring24",
                                 "CAMPAIGN_IMG_WIDTH=64", "CAMPAIGN_IMG_HEIGHT=32", "PURCHASED_ADV=1",
                                 "CAMPAIGN_SHOW_LENGTH=7", "AUTO_START=0", "VISIT_WEBSITE=0", "IMAGE=" & image_file)

        Advertisiment.get_splashscreen_adv()
        Dim image As Image = Image.FromStream(New MemoryStream(New WebClient().DownloadData(LocalVariables.splashscreen_Image_Url)))
        server.Stop()
        File.Delete(image_file)

        Assert.Equal(LocalVariables.BaseUrl & "campaign/img/spring.png", LocalVariables.splashscreen_Image_Url)
        Assert.Equal("spring24", LocalVariables.splashscreen_URL_ID)
        Assert.Equal({64, 32, 1, 7}, {LocalVariables.splashscreen_Width, LocalVariables.splashscreen_Height,
                     LocalVariables.splashscreen_purchased_adv, LocalVariables.splashscreen_adv_length})
        Assert.False(LocalVariables.splashscreen_auto_app_start)
        Assert.False(LocalVariables.splashscreen_show_visit_website_button)
        Assert.Equal(New Size(64, 32), image.Size)
    End Sub

End Class
