' Stand-in for the vendor's update and campaign server (LocalVariables.BaseUrl), for local runs
' and tests: it answers the three requests the program sends at start, and only with the values
' it is started with.
'   mono UpdateServer.exe <port> TAG=value ... IMAGE=<image file>
' Tags VERSION, VERSION_CODE, FILEPATH, FILENAME make app_info.txt (UpdateManager.get_version_data);
' tags CAMPAIGN_ADV, CAMPAIGN_URL_TOKEN, CAMPAIGN_IMG_WIDTH, CAMPAIGN_IMG_HEIGHT, PURCHASED_ADV,
' CAMPAIGN_SHOW_LENGTH, AUTO_START, VISIT_WEBSITE make campaign/splashscreen
' (Advertisiment.get_advertising_data), encoded with libcore.Crypt.encode_text; the IMAGE file is
' served at the path given in CAMPAIGN_ADV. Any other path gets 404.
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Threading

Public Module UpdateServer

    Private ReadOnly VersionTags As String() = {"VERSION", "VERSION_CODE", "FILEPATH", "FILENAME"}
    Private ReadOnly CampaignTags As String() = {"CAMPAIGN_ADV", "CAMPAIGN_URL_TOKEN", "CAMPAIGN_IMG_WIDTH", "CAMPAIGN_IMG_HEIGHT",
                                                 "PURCHASED_ADV", "CAMPAIGN_SHOW_LENGTH", "AUTO_START", "VISIT_WEBSITE"}

    Sub Main(args As String())
        start(args)
        Console.WriteLine("Serving on http://127.0.0.1:" & args(0) & "/")
        Thread.Sleep(Timeout.Infinite)
    End Sub

    ''' <summary>
    ''' Reads the port (first argument) and the TAG=value pairs, starts listening on 127.0.0.1 and
    ''' answers requests on a background thread until the returned listener is stopped.
    ''' </summary>
    Public Function start(args As String()) As HttpListener
        Dim values As New Dictionary(Of String, String)
        For Each arg In args.Skip(1)
            Dim i As Integer = arg.IndexOf("="c)
            values(arg.Substring(0, i)) = arg.Substring(i + 1)
        Next

        Dim app_info As Byte() = Encoding.UTF8.GetBytes(tagged_text(values, VersionTags))
        Dim campaign As Byte() = Encoding.ASCII.GetBytes(libcore.Crypt.encode_text(tagged_text(values, CampaignTags)))
        Dim image_path As String = Nothing
        If values.ContainsKey("CAMPAIGN_ADV") Then image_path = "/" & values("CAMPAIGN_ADV")

        Dim listener As New HttpListener
        listener.Prefixes.Add("http://127.0.0.1:" & args(0) & "/")
        listener.Start()
        Dim worker As New Thread(Sub() serve(listener, app_info, campaign, image_path, values)) With {.IsBackground = True}
        worker.Start()
        Return listener
    End Function

    ''' <summary>
    ''' One "&lt;TAG&gt;value" line for each of the given tags that was passed on the command line.
    ''' </summary>
    Private Function tagged_text(values As Dictionary(Of String, String), tags As String()) As String
        Dim text As New StringBuilder
        For Each tag In tags
            If values.ContainsKey(tag) Then text.Append("<" & tag & ">" & values(tag) & vbCrLf)
        Next
        Return text.ToString()
    End Function

    Private Sub serve(listener As HttpListener, app_info As Byte(), campaign As Byte(), image_path As String, values As Dictionary(Of String, String))
        While listener.IsListening
            Dim context As HttpListenerContext
            Try
                context = listener.GetContext()
            Catch ex As Exception
                Exit While
            End Try

            Dim body As Byte() = Nothing
            Select Case context.Request.Url.AbsolutePath
                Case "/app_info.txt"
                    body = app_info
                Case "/campaign/splashscreen"
                    body = campaign
                Case image_path
                    body = File.ReadAllBytes(values("IMAGE"))
            End Select

            If body Is Nothing Then
                context.Response.StatusCode = 404
            Else
                context.Response.ContentLength64 = body.Length
                context.Response.OutputStream.Write(body, 0, body.Length)
            End If
            context.Response.Close()
        End While
    End Sub

End Module
