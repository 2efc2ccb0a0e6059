''' <summary>
''' Runs the borderless mirroring dialog laid out in the designer half of this partial class: hover
''' colours and clicks on the caption's close and minimize panels, dragging by the caption, and
''' drawn edges. The caller must set the colour and icon-path properties before the form loads. The
''' Load handler reads them once to paint the caption, load the button images and build the borders.
''' A press on the caption or title hands the drag to Windows through the user32 calls declared at
''' the top. Mouse moves over the form sort the pointer into a ResizeDirection kept in resizeDir.
''' </summary>
Public Class Mirroring_FORM
#Disable Warning CA2101 ' Specify marshaling for P/Invoke string arguments
    Public Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean

    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessage" (
        ByVal hWnd As IntPtr,
        ByVal Msg As Integer,
        ByVal wParam As Integer,
        ByVal lParam As Integer
    ) As Integer
#Enable Warning CA2101 ' Specify marshaling for P/Invoke string arguments

    Enum ResizeDirection
        None = 0
        Left = 1
        Top = 3
        Right = 5
        Bottom = 7
    End Enum

    ''' <summary>
    ''' Loaded when the form is constructed, from a path relative to the process working directory,
    ''' so a missing file makes construction throw.
    ''' </summary>
    Dim Form_Icon As New Icon("img/32_x_32.ico")

    Public Property ControlPanel_BackgroundColor_ClosePanel_Hover As Color

    Public Property ControlPanel_BackgroundColor_MinMaxNormPanel_Hover As Color

    ''' <summary>
    ''' Must name an existing image file by the time Load runs, because it goes straight to
    ''' Image.FromFile, which throws on an empty or missing path.
    ''' </summary>
    Public Property ControlPanel_ClosePanel_Icon As String = ""

    Public Property ControlPanel_MinimizePanel_Icon As String = ""

    Public Property WindowForm_BorderColor As Color

    Public Property WindowForm_HeaderColor As Color

    ''' <summary>
    ''' Width in pixels of the edge band that Form1_MouseMove treats as border.
    ''' </summary>
    Const BorderWidth = 6

    Private _resizeDir As ResizeDirection = ResizeDirection.None

    Public Property resizeDir As ResizeDirection
        Get
            Return _resizeDir
        End Get
        Set(value As ResizeDirection)
            _resizeDir = value
            ' Every assignment resets the cursor to the default arrow, even one that leaves the
            ' direction unchanged.
            Me.Cursor = Cursors.Default
        End Set
    End Property

    Private Sub closePanel_MouseEnter(sender As Object, e As EventArgs) Handles closePanel.MouseEnter
        closePanel.BackColor = ControlPanel_BackgroundColor_ClosePanel_Hover
    End Sub

    Private Sub closePanel_MouseLeave(sender As Object, e As EventArgs) Handles closePanel.MouseLeave
        ' Restores the header colour that Load also gives pnlCaption, so the panel blends back
        ' into the caption.
        closePanel.BackColor = WindowForm_HeaderColor
    End Sub

    Private Sub closePanel_Click(sender As Object, e As EventArgs) Handles closePanel.Click
        Me.Close()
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
    ''' Win32 message and hit-test codes; MoveForm passes the literal values of WM_NCLBUTTONDOWN and
    ''' HTCAPTION.
    ''' </summary>
    Const WM_NCLBUTTONDOWN = &HA1

    Const HTBORDER = 18
    Const HTBOTTOM = 15
    Const HTCAPTION = 2
    Const HTLEFT = 10
    Const HTRIGHT = 11
    Const HTTOP = 12

    Private Sub MoveForm()

        ' The control that got the press still holds mouse capture, so it is released first. A
        ' non-client left press with the caption hit code then makes Windows run its own move
        ' loop, as if the real title bar had been pressed.
        ReleaseCapture()
        SendMessage(Me.Handle, &HA1, 2, 0)

    End Sub

    Private Sub pnlCaption_MouseDown(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseDown, lbl_Title.MouseDown

        If e.Button = Windows.Forms.MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then
            MoveForm()
        End If

    End Sub

    Private Sub pnlCaption_MouseMove(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseMove, lbl_Title.MouseMove
        resizeDir = ResizeDirection.None
    End Sub

    Private Sub Form1_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove

        ' Edges are tested left, right, top, bottom, so a corner takes its side. Example: on a
        ' 908-pixel-wide form, X = 905 exceeds 908 − 6 = 902, giving Right.
        If (e.Location.X < BorderWidth) Then
            resizeDir = ResizeDirection.Left
        ElseIf (e.Location.X > Me.Width - BorderWidth) Then
            resizeDir = ResizeDirection.Right
        ElseIf (e.Location.Y < BorderWidth) Then
            resizeDir = ResizeDirection.Top
        ElseIf (e.Location.Y > Me.Height - BorderWidth) Then
            resizeDir = ResizeDirection.Bottom
        Else
            resizeDir = ResizeDirection.None
        End If

    End Sub

    Private Sub Mirroring_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Form
        pnlCaption.BackColor = WindowForm_HeaderColor
        ' Set the background image of the panels
        closePanel.BackgroundImage = System.Drawing.Image.FromFile(ControlPanel_ClosePanel_Icon)

        minimizePanel.BackgroundImage = System.Drawing.Image.FromFile(ControlPanel_MinimizePanel_Icon)

        ' Reads WindowForm_BorderColor, so that property must also be set before Load.
        set_window_borders()

        InformationLabel.Visible = False
        Icon = Form_Icon

    End Sub

    Private Sub set_window_borders()
        Dim TopBorder As New Panel
        Dim BottomBorder As New Panel
        Dim LeftBorder As New Panel
        Dim RightBorder As New Panel

        ' Each edge is a one-pixel panel sized from the current form size and anchored so it keeps
        ' its place on resize. At the designer size of 908 × 454, this strip sits at y = 453.
        BottomBorder.Size = New Size(Me.Size.Width, 1)
        BottomBorder.Location = New Point(0, Me.Size.Height - 1)
        BottomBorder.BackColor = Me.WindowForm_BorderColor
        BottomBorder.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Me.Controls.Add(BottomBorder)
        ' Lifts the strip above pnlCaption and any other control overlapping that edge, so the
        ' line stays visible.
        BottomBorder.BringToFront()


        TopBorder.Size = New Size(Me.Size.Width, 1)
        TopBorder.Location = New Point(0, 0)
        TopBorder.BackColor = Me.WindowForm_BorderColor
        TopBorder.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Me.Controls.Add(TopBorder)
        TopBorder.BringToFront()

        RightBorder.Size = New Size(1, Me.Size.Height)
        RightBorder.Location = New Point(0, 0)
        RightBorder.BackColor = Me.WindowForm_BorderColor
        RightBorder.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left
        Me.Controls.Add(RightBorder)
        RightBorder.BringToFront()

        LeftBorder.Size = New Size(1, Me.Size.Height)
        LeftBorder.Location = New Point(Me.Size.Width - 1, 0)
        LeftBorder.BackColor = Me.WindowForm_BorderColor
        LeftBorder.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Right
        Me.Controls.Add(LeftBorder)
        LeftBorder.BringToFront()
    End Sub
    Private Sub btn_Close_Click(sender As Object, e As EventArgs) Handles btn_Close.Click

        Me.Close()

    End Sub

    Private Sub tsmi_Close_Click(sender As Object, e As EventArgs)

        Me.Close()

    End Sub

    Private Sub Mirroring_FORM_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If closePanel.BackgroundImage IsNot Nothing Then closePanel.BackgroundImage.Dispose()
        If minimizePanel.BackgroundImage IsNot Nothing Then minimizePanel.BackgroundImage.Dispose()
    End Sub

End Class
