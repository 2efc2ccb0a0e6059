Imports System.Runtime.InteropServices


''' <summary>
''' Dialog behaviour for the borderless form: caption-bar dragging, hover colours and clicks on the
''' close and minimize panels, and thin border panels drawn on load; the caller supplies the colours
''' and icon paths through the public properties.
''' </summary>
Public Class Split_FORM


    ''' <summary>
    ''' Loaded from a path relative to the working directory when the form is constructed, so a
    ''' missing file makes construction throw.
    ''' </summary>
    Private Form_Icon As Icon = New Icon("img/32_x_32.ico")

    ''' <summary>
    ''' Hover colours; on MouseLeave each panel returns to WindowForm_HeaderColor, the same colour
    ''' Load gives the caption, so the panel blends back in.
    ''' </summary>
    Public Property ControlPanel_BackgroundColor_ClosePanel_Hover As System.Drawing.Color
    Public Property ControlPanel_BackgroundColor_MinMaxNormPanel_Hover As System.Drawing.Color
    ''' <summary>
    ''' Paths read by Image.FromFile in Load, so they must point to existing files before the form
    ''' is shown, or Load throws.
    ''' </summary>
    Public Property ControlPanel_ClosePanel_Icon As String = ""
    Public Property ControlPanel_MinimizePanel_Icon As String = ""
    Public Property WindowForm_BorderColor As System.Drawing.Color
    Public Property WindowForm_HeaderColor As System.Drawing.Color
    ''' <summary>
    ''' Pixel band along each edge that Form1_MouseMove treats as a resize edge.
    ''' </summary>
    Private Const BorderWidth As Integer = 6 'define the resize border area Width

    Private _resizeDir As ResizeDirection = ResizeDirection.None


    Public Enum ResizeDirection
        None = 0
        Left = 1
        Top = 3
        Right = 5
        Bottom = 7
    End Enum

    ''' <summary>
    ''' Every assignment also resets the cursor to the default arrow, whatever direction is stored.
    ''' </summary>
    Public Property resizeDir As ResizeDirection

        Set(ByVal value As ResizeDirection)
            _resizeDir = value
            Cursor = Windows.Forms.Cursors.Default
        End Set
        Get
            Return _resizeDir
        End Get
    End Property

    Private Sub closePanel_MouseEnter(sender As Object, e As EventArgs) Handles closePanel.MouseEnter
        'Behaviour when mouse moves onto panel
        closePanel.BackColor = ControlPanel_BackgroundColor_ClosePanel_Hover
    End Sub

    Private Sub closePanel_MouseLeave(sender As Object, e As EventArgs) Handles closePanel.MouseLeave
        'Behaviour when mouse moves off from panel
        closePanel.BackColor = WindowForm_HeaderColor
    End Sub

    Private Sub closePanel_Click(sender As Object, e As EventArgs) Handles closePanel.Click
        Me.Close()
    End Sub

    Private Sub minimizePanel_MouseEnter(sender As Object, e As EventArgs) Handles minimizePanel.MouseEnter
        'Behaviour when mouse moves onto panel
        minimizePanel.BackColor = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
    End Sub

    Private Sub minimizePanel_MouseLeave(sender As Object, e As EventArgs) Handles minimizePanel.MouseLeave
        'Behaviour when mouse moves off from panel
        minimizePanel.BackColor = WindowForm_HeaderColor
    End Sub

    Private Sub minimizePanel_Click(sender As Object, e As EventArgs) Handles minimizePanel.Click
        ' Minimizes only; there is no maximize panel, and the caption drag is skipped when the
        ' window is maximized.
        Me.WindowState = FormWindowState.Minimized
    End Sub

    'WINDOW-FORM
    <DllImport("user32.dll")>
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    <DllImport("user32.dll")>
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    ''' <summary>
    ''' Win32 message and hit-test codes passed to SendMessage; only HTCAPTION is used, by MoveForm.
    ''' </summary>
    Const WM_NCLBUTTONDOWN As Integer = &HA1
    Const HTBORDER As Integer = 18
    Const HTBOTTOM As Integer = 15
    Const HTCAPTION As Integer = 2
    Const HTLEFT As Integer = 10
    Const HTRIGHT As Integer = 11
    Const HTTOP As Integer = 12


    ''' <summary>
    ''' Releasing the mouse capture the control took on the press lets the faked non-client press on
    ''' the caption reach Windows, which then runs its own window-move loop until the button is
    ''' released.
    ''' </summary>
    Private Sub MoveForm()
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
    End Sub

    Private Sub pnlCaption_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlCaption.MouseDown, lbl_Title.MouseDown

        ' Only a left-button press drags, and a maximized window is never moved.
        If e.Button = MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then
            MoveForm()
        End If

    End Sub

    Private Sub pnlCaption_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlCaption.MouseMove, lbl_Title.MouseMove

        ' The caption area never counts as a resize edge.
        resizeDir = ResizeDirection.None

    End Sub

    ''' <summary>
    ''' X is tested before Y, so a corner resolves to Left or Right; e.g. with a 1400-pixel-wide
    ''' form, X = 1396 exceeds 1394 and gives Right, and a point at (2, 2) gives Left.
    ''' </summary>
    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove

        If e.Location.X < BorderWidth Then 'To the left.

            resizeDir = ResizeDirection.Left

        ElseIf e.Location.X > Me.Width - BorderWidth Then 'To the right.

            resizeDir = ResizeDirection.Right

        ElseIf e.Location.Y < BorderWidth Then 'At the top.

            resizeDir = ResizeDirection.Top

        ElseIf e.Location.Y > Me.Height - BorderWidth Then 'At the bottom.

            resizeDir = ResizeDirection.Bottom

        Else

            resizeDir = ResizeDirection.None

        End If

    End Sub


    Private Sub Split_FORM_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Colours and icons come from properties the caller sets before showing the form, so they
        ' are applied here rather than in the constructor.
        Me.pnlCaption.BackColor = Me.WindowForm_HeaderColor
        Me.closePanel.BackgroundImage = Image.FromFile(Me.ControlPanel_ClosePanel_Icon)
        Me.minimizePanel.BackgroundImage = Image.FromFile(Me.ControlPanel_MinimizePanel_Icon)
        Call set_window_borders()

        Me.InformationLabel.Visible = False

        Me.Icon = Form_Icon
    End Sub

    ''' <summary>
    ''' Draws a one-pixel frame from four panels, each anchored to its edge so it stretches when the
    ''' form is resized.
    ''' </summary>
    Private Sub set_window_borders()
        Dim upperBorder As New Panel()
        Dim lowerBorder As New Panel()
        Dim rightBorder As New Panel()
        Dim leftBorder As New Panel()

        ' set Size, location, background color and anchor of border

        ' LOWER BORDER
        lowerBorder.Size = New Size(Me.Size.Width, 1)
        ' For a 1400 x 700 form the lower line sits at y = 699 and the right line at x = 1399, the
        ' last visible pixel row and column.
        lowerBorder.Location = New Point(0, Me.Size.Height - 1)
        lowerBorder.BackColor = Me.WindowForm_BorderColor
        lowerBorder.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right

        ' add border to form
        Me.Controls.Add(lowerBorder)
        ' Bringing each line to the front keeps it drawn above the caption panel and the other
        ' controls that reach the form edge.
        lowerBorder.BringToFront()


        ' UPPER BORDER
        upperBorder.Size = New Size(Me.Size.Width, 1)
        upperBorder.Location = New Point(0, 0)
        upperBorder.BackColor = Me.WindowForm_BorderColor
        upperBorder.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right

        ' Add border to form
        Me.Controls.Add(upperBorder)
        upperBorder.BringToFront()


        ' LEFT BORDER
        leftBorder.Size = New Size(1, Me.Size.Height)
        leftBorder.Location = New Point(0, 0)
        leftBorder.BackColor = Me.WindowForm_BorderColor
        leftBorder.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left

        ' Add border to form
        Me.Controls.Add(leftBorder)
        leftBorder.BringToFront()


        ' RIGHT BORDER
        rightBorder.Size = New Size(1, Me.Size.Height)
        rightBorder.Location = New Point(Me.Size.Width - 1, 0)
        rightBorder.BackColor = Me.WindowForm_BorderColor
        rightBorder.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Right

        ' Add border to form
        Me.Controls.Add(rightBorder)
        rightBorder.BringToFront()

    End Sub

    Private Sub Split_FORM_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If closePanel.BackgroundImage IsNot Nothing Then closePanel.BackgroundImage.Dispose()
        If minimizePanel.BackgroundImage IsNot Nothing Then minimizePanel.BackgroundImage.Dispose()
    End Sub

End Class
