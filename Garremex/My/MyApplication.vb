Namespace My
    Partial Friend Class MyApplication
        ''' <summary>
        ''' Because the application is single-instance, this runs in the copy already open when
        ''' another launch is attempted, and the new process then exits.
        ''' </summary>
        Private Sub MyApplication_StartupNextInstance(sender As Object, e As Microsoft.VisualBasic.ApplicationServices.StartupNextInstanceEventArgs) Handles Me.StartupNextInstance
            MsgBox("The application is running." + Chr(13) + Chr(10) + "You can not run more than one.")
        End Sub
        Private Sub MyApplication_Startup(sender As Object, e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            ' The relative path resolves against the current working directory, not the
            ' executable's folder.
            If IO.File.Exists(".env") = True Then
                LocalVariables.AppEnviroment = "development"
            End If
            If IO.File.Exists(".env") = False Then
                LocalVariables.AppEnviroment = "released"
            End If

            If LocalVariables.AppEnviroment = "development" Then
                Dim file() As String = IO.File.ReadAllLines(".env")
                For I = 0 To file.Length - 1
                    ' Contains matches anywhere in the line. The prefix and every single quote are
                    ' removed, so base_url='abc' gives abc. If several lines match, the last one
                    ' wins; if none match, BaseUrl keeps its prior value.
                    If file(I).Contains("base_url=") Then
                        LocalVariables.BaseUrl = file(I).Replace("base_url=", "").Replace("'", "")
                    End If
                Next I
            End If

            ' Startup runs before the main form is created, so shared libraries read these values
            ' from the start.
            libcore.GlobalVariables.AppName = LocalVariables.AppName
            libcore.GlobalVariables.AppVersion = LocalVariables.AppVersion
            libcore.GlobalVariables.AppProductID = LocalVariables.ProductID
            libcore.GlobalVariables.AppDataDir = LocalVariables.AppDataDir
            libcore.GlobalVariables.AppIcon = LocalVariables.AppIcon
            libcore.GlobalVariables.AppLogo = LocalVariables.AppLogo
        End Sub
        ''' <summary>
        ''' The handler only shows a message and leaves ExitApplication at its default, so the
        ''' application still ends.
        ''' </summary>
        Private Sub MyApplication_UnhandledException(sender As Object, e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            MsgBox("Unfortunately an unhandled exception occured.")
        End Sub
    End Class
End Namespace
