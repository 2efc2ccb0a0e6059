Imports System.IO
Imports System.Reflection
Imports Xunit

' The program keeps its state in shared variables and its forms on one UI thread, so the tests
' run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Sets up the working folder and the app data folder as the program's start does, calls the
''' program's private handlers, and answers the message boxes and dialogs the code opens.
''' </summary>
Public Module TestSupport

    Public ReadOnly DataDir As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data")

    ''' <summary>The type names and texts of the modal windows answered since the last Setup.</summary>
    Public ReadOnly Answered As New List(Of String)

    Private answerTimer As Timer
    Private answer As DialogResult = DialogResult.OK
    Private dialogFile As String

    ''' <summary>
    ''' Points the working folder at the test output (img/, licenses/) and the app data folder at
    ''' a new temp folder, as MyApplication_Startup and createDefaultAppFolders do.
    ''' </summary>
    Public Sub Setup()
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        libcore.GlobalVariables.AppDataDir = Path.Combine(Path.GetTempPath(), "garremex-test-" & Guid.NewGuid().ToString("N"))
        libcore.GlobalFunctions.createDefaultAppFolders()
        ' The program's own copy of the folder (temp images, save paths) points at the same place.
        GetType(Garremex.LocalVariables).GetField("_AppDataDir", BindingFlags.Static Or BindingFlags.NonPublic).SetValue(Nothing, libcore.GlobalVariables.AppDataDir)
        Answered.Clear()
        AnswerDialogs(DialogResult.OK)
    End Sub

    ''' <summary>
    ''' Every modal window that opens from now on (message boxes, the program's own dialogs) is
    ''' closed with the given result; message box texts are kept in Answered.
    ''' </summary>
    Public Sub AnswerDialogs(result As DialogResult)
        answer = result
        If answerTimer Is Nothing Then
            answerTimer = New Timer With {.Interval = 100}
            AddHandler answerTimer.Tick, AddressOf CloseModalForms
            answerTimer.Start()
        End If
    End Sub

    Private Sub CloseModalForms(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            ' Mono's file dialog window keeps its FileDialog in owner: the name is typed and the
            ' Save/Open button pressed, as a user does.
            Dim owner = f.GetType().GetField("owner", BindingFlags.Instance Or BindingFlags.NonPublic)?.GetValue(f)
            If f.Modal AndAlso dialogFile IsNot Nothing AndAlso TypeOf owner Is FileDialog Then
                CType(GetType(FileDialog).GetField("fileNameComboBox", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(owner), ComboBox).Text = dialogFile
                CType(GetType(FileDialog).GetField("openSaveButton", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(owner), Button).PerformClick()
            ElseIf f.Modal Then
                ' Mono's message box draws its text itself and keeps it in msgbox_text.
                Dim msg = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)?.GetValue(f)
                Answered.Add(f.GetType().Name & ": " & f.Text & " " & If(msg Is Nothing, "", msg & " ") & String.Join(" ", f.Controls.Cast(Of Control)().Select(Function(c) c.Text)))
                f.DialogResult = answer
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs action while the file dialog it opens is answered with fileName and every other modal
    ''' window with result; afterwards the earlier answer holds again. Returns fileName.
    ''' </summary>
    Public Function AnswerFileDialog(fileName As String, result As DialogResult, action As Action) As String
        Dim before As DialogResult = answer
        dialogFile = fileName
        answer = result
        Try
            action()
        Finally
            dialogFile = Nothing
            answer = before
        End Try
        Return fileName
    End Function

    ''' <summary>Calls a method of the program's own code that is not public.</summary>
    Public Function CallPrivate(target As Object, name As String, ParamArray args As Object()) As Object
        Dim t As Type = If(TypeOf target Is Type, CType(target, Type), target.GetType())
        Dim m As MethodInfo = t.GetMethods(BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic).
            First(Function(x) x.Name = name AndAlso x.GetParameters().Length = args.Length)
        Try
            Return m.Invoke(If(TypeOf target Is Type, Nothing, target), args)
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Function

    ''' <summary>Runs the program's own steps in the order its menu handler joins them.</summary>
    Public Sub CallSteps(main As Garremex.Main, ParamArray steps As String())
        For Each s In steps
            CallPrivate(main, s)
        Next
        Application.DoEvents()
    End Sub

    ''' <summary>Reads a field of the program's own code that is not public.</summary>
    Public Function GetPrivate(target As Object, name As String) As Object
        Return target.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(target)
    End Function

    ''' <summary>
    ''' Creates and shows the main window, then drops the files on its file list, the way a user
    ''' opens them by drag and drop.
    ''' </summary>
    Public Function MainWithFiles(ParamArray files As String()) As Garremex.Main
        Setup()
        Dim main As New Garremex.Main()
        main.Show()
        Application.DoEvents()
        If files.Length > 0 Then DropFiles(main, files)
        Return main
    End Function

    Public Sub DropFiles(main As Garremex.Main, files As String())
        Dim data As New DataObject(DataFormats.FileDrop, files.Select(Function(f) Path.Combine(DataDir, f)).ToArray())
        CallPrivate(main, "OpenedFilesDataGridView_DragDrop", main, New DragEventArgs(data, 0, 0, 0, DragDropEffects.All, DragDropEffects.All))
        Application.DoEvents()
    End Sub

End Module
