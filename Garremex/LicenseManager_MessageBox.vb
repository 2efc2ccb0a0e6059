Imports System.Runtime.InteropServices
Imports libcore


''' <summary>
''' A borderless licence dialog that supplies its own window behaviour: dragging by the caption, a
''' minimise panel with hover colours, one-pixel drawn borders, and actions to copy the product ID,
''' open the homepage or follow links in the message text. Load applies shared colours and the icon,
''' then builds the borders from the form's size. A left mouse-down on the caption or its label
''' calls MoveForm, which hands the drag to Windows. Mouse moves over the form sort the pointer
''' position into resizeDir. The load-licence, free-version and exit buttons are public and get no
''' handlers here.
''' </summary>
Public Class LicenseManager_MessageBox
    Private Sub closePanel_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub minimizePanel_MouseEnter(sender As Object, e As EventArgs) Handles minimizePanel.MouseEnter
        Me.minimizePanel.BackColor = GlobalVariables.ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
    End Sub

    ''' <summary>
    ''' Restores the same header colour that Load gives pnlCaption, so the panel blends back into
    ''' the caption bar.
    ''' </summary>
    Private Sub minimizePanel_MouseLeave(sender As Object, e As EventArgs) Handles minimizePanel.MouseLeave
        Me.minimizePanel.BackColor = GlobalVariables.WindowHeaderColor
    End Sub

    Private Sub minimizePanel_Click(sender As Object, e As EventArgs) Handles minimizePanel.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private _resizeDir As ResizeDirection = ResizeDirection.None


    ''' <summary>
    ''' Every assignment resets the cursor to Default, so the edge detection in Form1_MouseMove
    ''' stores a direction but never changes the pointer shape.
    ''' </summary>
    Public Property resizeDir As ResizeDirection
        Get
            Return _resizeDir
        End Get
        Set(ByVal value As ResizeDirection)
            _resizeDir = value
            Me.Cursor = Cursors.Default
        End Set
    End Property

    Private Const WM_NCLBUTTONDOWN As Integer = &HA1
    Private Const HTLEFT As Integer = 10
    Private Const HTRIGHT As Integer = 11
    Private Const HTTOP As Integer = 12
    Private Const HTBORDER As Integer = 18
    Private Const HTBOTTOM As Integer = 15
    Private Const HTCAPTION As Integer = 2
    Private Const BorderWidth As Integer = 6

    Public Enum ResizeDirection
        None = 0
        Left = 1
        Top = 3
        Right = 5
        Bottom = 7
    End Enum

    ''' <summary>
    ''' ReleaseCapture frees the mouse from the control that got the mouse-down. Sending a
    ''' non-client button-down with HTCAPTION then makes Windows run its normal title-bar drag until
    ''' the button is released.
    ''' </summary>
    Private Sub MoveForm()
        ReleaseCapture()
        SendMessage(Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
    End Sub

    Private Sub pnlCaption_MouseDown(ByVal sender As Object,
    ByVal e As MouseEventArgs) Handles pnlCaption.MouseDown, Label2.MouseDown

        ' A maximised window is never dragged, and only the left button starts a move.
        If e.Button = Windows.Forms.MouseButtons.Left And
       Not Me.WindowState = FormWindowState.Maximized Then
            MoveForm()
        End If
    End Sub
    Private Sub pnlCaption_MouseMove(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseMove, Label2.MouseMove
        resizeDir = ResizeDirection.None

    End Sub


    '<summary>
    ' windows forms app
    ' how to move borderless windows form by mouse? 
    ' how to move form without title bar in windows form
    ' without having click to drag title bar
    ' how to move windows form title bar by mouse?
    '</summary>

    <DllImport("user32.dll", EntryPoint:="ReleaseCapture")>
    Public Shared Function ReleaseCapture() As Boolean
    End Function
    <DllImport("user32.dll", EntryPoint:="SendMessage")>
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    ''' <summary>
    ''' Left and right are tested before top and bottom, so a corner reports the side edge. For an
    ''' 848 by 652 form with BorderWidth 6: X=3 gives Left, X=845 gives Right (845 &gt; 842), X=400
    ''' with Y=2 gives Top, and Y=648 gives Bottom (648 &gt; 646).
    ''' </summary>
    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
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
    Private Sub LicenseManager_MessageBox_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        pnlCaption.BackColor = GlobalVariables.WindowHeaderColor
        ' The icon is read from a file path at run time. If the file is absent, Image.FromFile
        ' raises an exception that this handler does not catch.
        minimizePanel.BackgroundImage = Image.FromFile(GlobalVariables.ControlPanel_MinimizePanel_Icon)
        rtb_messageBox.BackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control)

        ' The borders are built here and not in the constructor, so Me.Size already holds the
        ' designer's final size.
        create_window_borders()

        Me.Icon = LocalVariables.AppIcon
    End Sub

    Private Sub btn_CopyInstallationID_Click(sender As Object, e As EventArgs) Handles btn_CopyInstallationID.Click

        ' Copies the formatted form of the stored product ID, not the raw value.
        Clipboard.SetText(ProductID.getProductIDinVisualForm(LocalVariables.ProductID))

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        System.Diagnostics.Process.Start("https://www.homepage.example")
    End Sub

    ''' <summary>
    ''' Adds four one-pixel panels in the shared border colour. Their anchors keep each one
    ''' stretched along its edge when the form changes size.
    ''' </summary>
    Private Sub create_window_borders()

        Dim upper_border As New Panel
        Dim lower_border As New Panel
        Dim left_border As New Panel
        Dim right_border As New Panel

        ' Sits on the last pixel row; for a 652-high form this is y=651.
        lower_border.Size = New Size(Me.Size.Width, 1)
        lower_border.Location = New Point(0, Me.Size.Height - 1)
        lower_border.BackColor = GlobalVariables.WindowBorderColor
        lower_border.Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Bottom
        lower_border.BringToFront()
        Me.Controls.Add(lower_border)

        upper_border.Size = New Size(Me.Size.Width, 1)
        upper_border.Location = New Point(0, 0)
        upper_border.BackColor = GlobalVariables.WindowBorderColor
        upper_border.Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top
        upper_border.BringToFront()
        Me.Controls.Add(upper_border)

        left_border.Size = New Size(1, Me.Size.Height)
        left_border.Location = New Point(0, 0)
        left_border.BackColor = GlobalVariables.WindowBorderColor
        left_border.Anchor = AnchorStyles.Left Or AnchorStyles.Bottom Or AnchorStyles.Top
        left_border.BringToFront()
        Me.Controls.Add(left_border)

        right_border.Size = New Size(1, Me.Size.Height)
        right_border.Location = New Point(Me.Size.Width - 1, 0)
        right_border.BackColor = GlobalVariables.WindowBorderColor
        right_border.Anchor = AnchorStyles.Right Or AnchorStyles.Bottom Or AnchorStyles.Top
        right_border.BringToFront()
        Me.Controls.Add(right_border)

    End Sub

    ''' <summary>
    ''' Opens the clicked link text with the shell's default handler for that kind of link.
    ''' </summary>
    Private Sub rtb_messageBox_LinkClicked(sender As Object, e As LinkClickedEventArgs) Handles rtb_messageBox.LinkClicked
        System.Diagnostics.Process.Start(e.LinkText)
    End Sub
End Class
