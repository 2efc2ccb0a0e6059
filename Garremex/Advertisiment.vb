Imports libcore

Public Class Advertisiment

    ''' <summary>
    ''' Built once, when the class is first used, from LocalVariables.BaseUrl; the same base is also
    ''' put in front of the image path read from the reply.
    ''' </summary>
    Private Shared ReadOnly adv_url As String = LocalVariables.BaseUrl & "campaign/splashscreen"


    ''' <summary>
    ''' Downloads the campaign, decrypts it and passes the plain text to get_advertising_data; an
    ''' exception from the request, the decryption or the parsing all lands in the one Catch.
    ''' </summary>
    Public Shared Sub get_splashscreen_adv()
        Dim adv_Result = String.Empty
        Dim str_data = String.Empty

        Try
            Dim request As System.Net.HttpWebRequest = Net.WebRequest.Create(adv_url)




            ' Both named environments set 20 seconds; any other value keeps the HttpWebRequest
            ' default of 100 seconds.
            If LocalVariables.AppEnviroment = "development" Then
                request.Timeout = 20000
            End If

            If LocalVariables.AppEnviroment = "released" Then
                request.Timeout = 20000
            End If


            ' The nested Using blocks dispose the reader, the stream and the response even when
            ' reading throws.
            Using response As System.Net.HttpWebResponse = request.GetResponse()
                Using dataStream As System.IO.Stream = response.GetResponseStream()
                    Using r = New System.IO.StreamReader(dataStream)
                        str_data = r.ReadToEnd()
                    End Using
                End Using
            End Using

            adv_Result = libcore.Crypt.decode_ciphertext(str_data)

            get_advertising_data(adv_Result)

        Catch ex As Exception

            ' Only the image, link token and size are reset here; display length, auto-start and
            ' the button flag keep whatever values they already had.
            LocalVariables.splashscreen_Image_Url = String.Empty
            LocalVariables.splashscreen_URL_ID = "default_homepage"
            LocalVariables.splashscreen_Width = 500
            LocalVariables.splashscreen_Height = 500


        End Try

    End Sub

    Private Shared Sub get_advertising_data(adv_content As String)
        ' Splitting on CR, LF, CRLF and tab, with empty entries dropped, gives one tag and its
        ' value per token, for example "<CAMPAIGN_IMG_WIDTH>640" becomes the value "640".
        Dim lines As String() = adv_content.Split(New String() {vbCrLf, vbCr, vbLf, vbTab}, StringSplitOptions.RemoveEmptyEntries)

        ' Every line is tested against every tag, so a later line with the same tag overwrites an
        ' earlier value.
        For i As Integer = 0 To lines.Length - 1

            If lines(i).Contains("<CAMPAIGN_ADV>") = True Then
                LocalVariables.splashscreen_Image_Url = LocalVariables.BaseUrl & lines(i).Replace("<CAMPAIGN_ADV>", "")
            End If


            If lines(i).Contains("<CAMPAIGN_URL_TOKEN>") = True Then
                LocalVariables.splashscreen_URL_ID = lines(i).Replace("<CAMPAIGN_URL_TOKEN>", "")
            End If


            ' The text is converted on assignment; text that cannot convert throws, and the
            ' caller's Catch then resets the defaults.
            If lines(i).Contains("<CAMPAIGN_IMG_WIDTH>") = True Then
                LocalVariables.splashscreen_Width = lines(i).Replace("<CAMPAIGN_IMG_WIDTH>", "")
            End If

            If lines(i).Contains("<CAMPAIGN_IMG_HEIGHT>") = True Then
                LocalVariables.splashscreen_Height = lines(i).Replace("<CAMPAIGN_IMG_HEIGHT>", "")
            End If

            If lines(i).Contains("<PURCHASED_ADV>") = True Then
                ' Convert.ToInt16 throws for non-numeric text or values outside -32768 to 32767.
                LocalVariables.splashscreen_purchased_adv = Convert.ToInt16(lines(i).Replace("<PURCHASED_ADV>", ""))
            End If

            If lines(i).Contains("<CAMPAIGN_SHOW_LENGTH>") = True Then
                LocalVariables.splashscreen_adv_length = Convert.ToInt16(lines(i).Replace("<CAMPAIGN_SHOW_LENGTH>", ""))
            End If

            If lines(i).Contains("<AUTO_START>") = True Then
                ' The text is compared as a number; any value other than 0 or 1 leaves the flag
                ' unchanged.
                If lines(i).Replace("<AUTO_START>", "") = 0 Then
                    LocalVariables.splashscreen_auto_app_start = False
                End If

                If lines(i).Replace("<AUTO_START>", "") = 1 Then
                    LocalVariables.splashscreen_auto_app_start = True
                End If

            End If

            If lines(i).Contains("<VISIT_WEBSITE>") = True Then
                If lines(i).Replace("<VISIT_WEBSITE>", "") = 0 Then
                    LocalVariables.splashscreen_show_visit_website_button = False
                End If

                If lines(i).Replace("<VISIT_WEBSITE>", "") = 1 Then
                    LocalVariables.splashscreen_show_visit_website_button = True
                End If

            End If

        Next


    End Sub


End Class
