Imports System
Imports System.Windows.Forms
Imports libcore
Imports libmanager
Imports System.Net

''' <summary>
''' Decides when to look for a newer release, reads a line-based version file from the server and
''' shows the update dialog when the server's version code is higher than the running one.
''' checkAvailableUpdate is the entry point: it checks the days since the last check, saves the new
''' check date, then calls check_for_update. check_for_update downloads the file, splits it into
''' non-empty lines and passes them to get_version_data. get_version_data fills new_version and
''' new_version_code here and writes the setup path and name into LocalVariables, so the comparison
''' and the dialog text read shared module state. Download and parse errors are swallowed, so any
''' value not yet parsed keeps its earlier content.
''' </summary>
Public Module UpdateManager
    Private _new_version As String = 0 'the application version is stored here
    Property new_version() As String
        Get
            Return _new_version
        End Get
        Set(ByVal value As String)
            _new_version = value
        End Set
    End Property

    ''' <summary>
    ''' Stays 0 until a &lt;VERSION_CODE&gt; line parses, so with no data the comparison reports no
    ''' update for any current code of 0 or more.
    ''' </summary>
    Private _new_version_code As Integer = 0 'the version code of the new version is stored here
    Property new_version_code() As Integer
        Get
            Return _new_version_code
        End Get
        Set(ByVal value As Integer)
            _new_version_code = value
        End Set
    End Property

    ''' <summary>
    ''' get_version_data writes the path and name to LocalVariables, not to this property or
    ''' new_version_filename.
    ''' </summary>
    Private _new_version_filepath As String = "" 'the file path where the new_version_filename file can be found 
    Property new_version_filepath() As String
        Get
            Return _new_version_filepath
        End Get
        Set(ByVal value As String)
            _new_version_filepath = value
        End Set
    End Property

    Private _new_version_filename As String = 0 'the file name of thex setup file
    Property new_version_filename() As String
        Get
            Return _new_version_filename
        End Get
        Set(ByVal value As String)
            _new_version_filename = value
        End Set
    End Property

    Sub checkAvailableUpdate()
        'check if it passed 1 day (checked every 24 hours)
        Dim day_diff As Integer = DateDiff(DateInterval.Day, LocalVariables.update_check_last_date, Now)
        ' With an interval of 1 and a last check 3 days ago, day_diff is 3, so the date is saved
        ' and the check proceeds; with an interval of 7 the method exits.
        If LocalVariables.update_check_interval_property <= day_diff Then
            ' The date is saved before the download, so a failed download still counts as a check
            ' for the interval.
            My.Settings.update_check_last_date = Now
            My.Settings.Save()
            My.Settings.Reload()
        Else
            Exit Sub
        End If

        If check_for_update() = True Then
            UpdateManager_MsgBox.rtb_UpdateMsgBox.Text = "New application version is available." & vbCrLf & vbCrLf &
            "Update your application " & LocalVariables.AppVersion & " version to " & new_version & " version." & vbCrLf & vbCrLf & "With updating your application version you will have new features like tools, evaluations and managers." & vbCrLf & vbCrLf &
            "Always keep your application is up to date."

            ' Makes clicking OK close the modal dialog with the OK result.
            UpdateManager_MsgBox.btn_Ok.DialogResult = DialogResult.OK
            Select Case UpdateManager_MsgBox.ShowDialog()
                Case DialogResult.OK
                ' The OK result does nothing further; only a No result closes Splashcreen.
                Case DialogResult.No
                    Splashcreen.Close()
            End Select
        End If
    End Sub

    Function check_for_update() As Boolean
        Dim version_file As String = LocalVariables.BaseUrl & "app_info.txt"

        'get the version data
        Try
            Dim request As HttpWebRequest = WebRequest.Create(version_file)
            Dim text As String
            Using resp As HttpWebResponse = request.GetResponse()
                Using reader As System.IO.StreamReader = New System.IO.StreamReader(resp.GetResponseStream())
                    text = reader.ReadToEnd()
                End Using
            End Using

            'get the data
            Dim content() As String = text.Split(New String() {vbCr, vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)

            'get the version data
            get_version_data(content)
        Catch ex As Exception
        End Try

        ' Runs even after a failed fetch, using whatever new_version_code holds; current 12 and
        ' server 13 gives True, equal codes give False.
        Dim current_version_code As Integer = LocalVariables.AppVersionCode
        Dim isUpdateAvailable As Boolean = False
        If current_version_code < new_version_code Then
            isUpdateAvailable = True
        Else
            isUpdateAvailable = False
        End If

        'RETURN THE RESULT
        Return isUpdateAvailable
    End Function


    'get the new version data
    Private Sub get_version_data(ByVal content() As String)
        ' Every line is tested for every tag, and the tag may sit anywhere in the line; Replace
        ' strips each occurrence and Trim drops the spaces, so "<VERSION_CODE> 42" yields 42. A
        ' later line with the same tag overwrites an earlier one.
        For i As Integer = 0 To content.Length - 1
            If content(i).Contains("<VERSION>") Then
                new_version = content(i).Replace("<VERSION>", "").Trim
            End If

            If content(i).Contains("<VERSION_CODE>") Then
                ' Convert.ToInt32 throws on non-numeric text, which ends the loop and lands in
                ' check_for_update's empty Catch, so later lines are not read.
                new_version_code = Convert.ToInt32(content(i).Replace("<VERSION_CODE>", "").Trim)
            End If

            If content(i).Contains("<FILEPATH>") Then
                LocalVariables.update_new_version_filepath = content(i).Replace("<FILEPATH>", "").Trim
            End If

            If content(i).Contains("<FILENAME>") Then
                LocalVariables.update_new_version_filename = content(i).Replace("<FILENAME>", "").Trim
            End If
        Next
    End Sub
End Module
