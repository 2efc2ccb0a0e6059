Imports System
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports libcore

''' <summary>
''' Borderless update dialog: the caption panel drags the window through Win32 calls, the minimize
''' panel changes colour on hover, and the three link buttons open the publisher's pages in the
''' default browser. Load replaces the designer's colours with shared theme colours and sets the
''' button texts and icon. Mouse moves over the form's own surface record a resize direction from
''' the distance to each edge, and moves over the caption panel reset it. The caller fills the
''' message text and sets the OK result before ShowDialog.
''' </summary>
Public Class UpdateManager_MsgBox
    'Move the form
    <DllImport("user32.dll")> Public Shared Function ReleaseCapture() As Boolean
    End Function

    <DllImport("user32.dll")> Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    'resize the form
    Const WM_NCLBUTTONDOWN As Integer = &HA1
    Const HTBORDER As Integer = 18
    Const HTBOTTOM As Integer = 15
    Const HTCAPTION As Integer = 2
    Const HTLEFT As Integer = 10
    Const HTRIGHT As Integer = 11
    Const HTTOP As Integer = 12
    ''' <summary>
    ''' Width in pixels of the edge band; with Width 778, an X above 772 counts as Right.
    ''' </summary>
    Const BorderWidth As Integer = 6


    Private Sub closePanel_Click(sender As Object, e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub minimizePanel_MouseEnter(sender As Object, e As EventArgs) Handles minimizePanel.MouseEnter
        ' Leaving the panel restores WindowHeaderColor, the same colour Load gives the caption
        ' panel.
        minimizePanel.BackColor = GlobalVariables.ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
    End Sub

    Private Sub minimizePanel_MouseLeave(sender As Object, e As EventArgs) Handles minimizePanel.MouseLeave
        minimizePanel.BackColor = GlobalVariables.WindowHeaderColor
    End Sub

    Private Sub minimizePanel_Click(sender As Object, e As EventArgs) Handles minimizePanel.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Public Enum ResizeDirection
        None = 0
        Left = 1
        Top = 3
        Right = 5
        Bottom = 7

    End Enum

    Dim _resizeDir As ResizeDirection = ResizeDirection.None 'AKA None


    ''' <summary>
    ''' Every assignment resets the cursor to Default, whatever the direction, so the direction is
    ''' only recorded.
    ''' </summary>
    Property resizeDir As ResizeDirection
        Get
            Return _resizeDir
        End Get
        Set(ByVal value As ResizeDirection)
            _resizeDir = value
            Me.Cursor = Cursors.Default
        End Set
    End Property


    ''' <summary>
    ''' ReleaseCapture ends the mouse capture the panel took on button-down; the non-client
    ''' button-down with the caption hit code then lets Windows run its own drag, as if the title
    ''' bar were pressed.
    ''' </summary>
    Private Sub MoveForm()
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
    End Sub

    Private Sub pnlCaption_MouseDown(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseDown
        ' Only the left button drags, and never while the form is maximized.
        If e.Button = MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then
            MoveForm()
        End If
    End Sub

    Private Sub pnlCaption_MouseMove(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseMove
        resizeDir = ResizeDirection.None
    End Sub

    ''' <summary>
    ''' Left and Right are tested before Top and Bottom, so a corner such as X=3, Y=3 counts as
    ''' Left. Moves over child controls do not raise this event.
    ''' </summary>
    Private Sub Form1_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        If e.Location.X < BorderWidth Then
            resizeDir = ResizeDirection.Left
        ElseIf e.Location.X > Me.Width - BorderWidth Then
            resizeDir = ResizeDirection.Right
        ElseIf e.Location.Y < BorderWidth Then
            resizeDir = ResizeDirection.Top
        ElseIf e.Location.Y > Me.Height - BorderWidth Then
            resizeDir = ResizeDirection.Bottom
        Else
            resizeDir = ResizeDirection.None
        End If


    End Sub

    Private Sub UpdateManager_MsgBox_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        pnlCaption.BackColor = GlobalVariables.WindowHeaderColor

        ' The image is read from the file path each time the form loads.
        Using fileImage As Image = Image.FromFile(GlobalVariables.ControlPanel_MinimizePanel_Icon)
            minimizePanel.BackgroundImage = New Bitmap(fileImage)
        End Using

        BottomBorder.BackColor = GlobalVariables.WindowBorderColor
        RightBorder.BackColor = GlobalVariables.WindowBorderColor
        TopBorder.BackColor = GlobalVariables.WindowBorderColor
        LeftBorder.BackColor = GlobalVariables.WindowBorderColor

        set_language()

        'set appication's form icon
        Me.Icon = LocalVariables.AppIcon
    End Sub

    Private Sub UpdateManager_MsgBox_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If minimizePanel.BackgroundImage IsNot Nothing Then minimizePanel.BackgroundImage.Dispose()
    End Sub

    'language
    Private Sub set_language()
        ' Overwrites the designer texts, so the homepage button reads "Visit webpage" at run time.
        btn_changeLog.Text = "What's new?"
        btn_VisitDownload.Text = "Download"
        btn_visitWebpage.Text = "Visit webpage"
        btn_Ok.Text = "OK"
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles btn_visitWebpage.Click
        ' On .NET Framework, Process.Start with an address opens it in the default browser; the
        ' other two buttons work the same way.
        Process.Start("https://www.homepage.example/")
    End Sub

    Private Sub btn_VisitDownload_Click(sender As System.Object, e As System.EventArgs) Handles btn_VisitDownload.Click
        Process.Start("https://www.homepage.example/download")
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles btn_changeLog.Click
        Process.Start("https://www.homepage.example/docs/changelog")
    End Sub

    Private Sub start_update_maneger()

    End Sub

End Class
