Imports System.Runtime.InteropServices

''' <summary>
''' Window of the file comparison table. The caller binds Comparation_DGV to its transposed
''' table, styles it, and wires the export, refresh and properties menu items; this form only
''' provides the borderless window with its caption buttons. The icon paths and colours must be
''' set before Show, because Load reads them.
''' </summary>
Public Class Comparation_FORM
    ''' <summary>
    ''' Loaded when the form is constructed, from a path relative to the process's current
    ''' directory, so construction fails if that file cannot be read.
    ''' </summary>
    Dim Form_Icon As New Icon("img/32_x_32.ico")

    ''' <summary>
    ''' Restored size; the maximise button switches between this size, centred, and the primary
    ''' screen's working area.
    ''' </summary>
    Const WindowSize_Width As Integer = 1180
    Const WindowSize_Height As Integer = 820

    ''' <summary>
    ''' Win32 imports used by the caption drag, which hands the move to the system.
    ''' </summary>
    Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
    Declare Function SendMessage Lib "user32.dll" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Private Const WM_NCLBUTTONDOWN As Integer = &HA1
    Private Const HTCAPTION As Integer = 2

    ''' <summary>
    ''' Image file paths for the caption buttons, passed to Image.FromFile. The maximise button
    ''' shows the Maximaze icon at the restored size and the Normalize icon when it fills the
    ''' working area.
    ''' </summary>
    Public Property ControlPanel_MinimizePanel_Icon As String = ""
    Public Property ControlPanel_NormalizePanel_Icon As String = ""
    Public Property ControlPanel_MaximazePanel_Icon As String = ""
    Public Property ControlPanel_ClosePanel_Icon As String = ""

    ''' <summary>
    ''' Hover colours of the caption buttons; on mouse leave they go back to WindowForm_HeaderColor.
    ''' </summary>
    Public Property ControlPanel_BackgroundColor_ClosePanel_Hover As Color
    Public Property ControlPanel_BackgroundColor_MinMaxNormPanel_Hover As Color

    Public Property WindowForm_BorderColor As Color
    Public Property WindowForm_HeaderColor As Color

    ''' <summary>
    ''' The caption shows the window text the caller set before Show.
    ''' </summary>
    Private Sub Comparation_FORM_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lbl_Title.Text = Me.Text.ToUpper
        pnlCaption.BackColor = WindowForm_HeaderColor

        closePanel.BackgroundImage = System.Drawing.Image.FromFile(ControlPanel_ClosePanel_Icon)
        minimizePanel.BackgroundImage = System.Drawing.Image.FromFile(ControlPanel_MinimizePanel_Icon)
        maximazePanel.BackgroundImage = System.Drawing.Image.FromFile(ControlPanel_MaximazePanel_Icon)

        set_window_borders()
        Me.Icon = Form_Icon
    End Sub

    ''' <summary>
    ''' Adds four 1-pixel panels on the form's edges; the anchors keep them there on resize.
    ''' </summary>
    Private Sub set_window_borders()
        Dim p_Top As New Panel With {.Size = New Size(Me.Size.Width, 1), .Location = New Point(0, 0),
            .Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top}
        Dim p_Bottom As New Panel With {.Size = New Size(Me.Size.Width, 1), .Location = New Point(0, Me.Size.Height - 1),
            .Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Bottom}
        Dim p_Left As New Panel With {.Size = New Size(1, Me.Size.Height), .Location = New Point(0, 0),
            .Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Bottom}
        Dim p_Right As New Panel With {.Size = New Size(1, Me.Size.Height), .Location = New Point(Me.Size.Width - 1, 0),
            .Anchor = AnchorStyles.Right Or AnchorStyles.Top Or AnchorStyles.Bottom}

        For Each border As Panel In {p_Top, p_Bottom, p_Left, p_Right}
            border.BackColor = WindowForm_BorderColor
            Me.Controls.Add(border)
            ' Keeps the line above the caption, menu and grid, which reach the edges.
            border.BringToFront()
        Next
    End Sub

#Region "Control_Panel"
    Private Sub closePanel_MouseEnter(sender As Object, e As EventArgs) Handles closePanel.MouseEnter
        closePanel.BackColor = ControlPanel_BackgroundColor_ClosePanel_Hover
    End Sub
    Private Sub closePanel_MouseLeave(sender As Object, e As EventArgs) Handles closePanel.MouseLeave
        closePanel.BackColor = WindowForm_HeaderColor
    End Sub
    Private Sub closePanel_Click(sender As Object, e As EventArgs) Handles closePanel.Click
        Me.Close()
    End Sub

    Private Sub maximazePanel_MouseEnter(sender As Object, e As EventArgs) Handles maximazePanel.MouseEnter
        maximazePanel.BackColor = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
    End Sub
    Private Sub maximazePanel_MouseLeave(sender As Object, e As EventArgs) Handles maximazePanel.MouseLeave
        maximazePanel.BackColor = WindowForm_HeaderColor
    End Sub

    ''' <summary>
    ''' Fills the primary screen's working area, or, when the window already fills it, goes back to
    ''' the restored size centred in that area. The taskbar stays visible in both cases.
    ''' </summary>
    Private Sub maximazePanel_Click(sender As Object, e As EventArgs) Handles maximazePanel.Click
        Dim WorkingArea As Rectangle = Screen.PrimaryScreen.WorkingArea

        If Me.Bounds = WorkingArea Then
            Me.Bounds = New Rectangle(WorkingArea.Left + (WorkingArea.Width - WindowSize_Width) \ 2,
                                      WorkingArea.Top + (WorkingArea.Height - WindowSize_Height) \ 2,
                                      WindowSize_Width, WindowSize_Height)
            libcore.GlobalFunctions.replaceBackgroundImage(maximazePanel, ControlPanel_MaximazePanel_Icon)
        Else
            Me.Bounds = WorkingArea
            libcore.GlobalFunctions.replaceBackgroundImage(maximazePanel, ControlPanel_NormalizePanel_Icon)
        End If
    End Sub

    Private Sub minimizePanel_MouseEnter(sender As Object, e As EventArgs) Handles minimizePanel.MouseEnter
        minimizePanel.BackColor = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
    End Sub
    Private Sub minimizePanel_MouseLeave(sender As Object, e As EventArgs) Handles minimizePanel.MouseLeave
        minimizePanel.BackColor = WindowForm_HeaderColor
    End Sub
    Private Sub minimizePanel_Click(sender As Object, e As EventArgs) Handles minimizePanel.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' A left press on the caption or title hands the drag to the system, as on a real title bar.
    ''' </summary>
    Private Sub pnlCaption_MouseDown(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseDown, lbl_Title.MouseDown
        If e.Button = MouseButtons.Left Then
            ReleaseCapture()
            SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
        End If
    End Sub
#End Region

    Private Sub Comparation_FORM_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If closePanel.BackgroundImage IsNot Nothing Then closePanel.BackgroundImage.Dispose()
        If minimizePanel.BackgroundImage IsNot Nothing Then minimizePanel.BackgroundImage.Dispose()
        If maximazePanel.BackgroundImage IsNot Nothing Then maximazePanel.BackgroundImage.Dispose()
    End Sub

End Class
