''' <summary>
''' Runs a borderless dialog whose caption bar, close and minimize panels and one-pixel border are
''' styled from public colour and icon properties that callers must set before the form loads. Load
''' copies the header colour to the caption, loads the two panel images from the icon paths, adds
''' four border panels and sets the window icon. Pressing the left button on the caption or title
''' hands the drag to Windows through ReleaseCapture and a caption WM_NCLBUTTONDOWN message. Mouse
''' moves over the form's own surface classify the pointer into a border zone kept in resizeDir,
''' whose setter also resets the cursor.
''' </summary>
Public Class MountingConverter_FORM
    ' Define some variables to hold some settings
    Private Form_Icon As New Icon("img/32_x_32.ico")
    ' Window Form Styles needed global available
    Public Property ControlPanel_BackgroundColor_ClosePanel_Hover As System.Drawing.Color
    Public Property ControlPanel_BackgroundColor_MinMaxNorm_Hover As System.Drawing.Color
    ' Control Panel needed global available
    Public Property ControlPanel_ClosePanel_Icon As String = ""
    ''' <summary>
    ''' Both icon paths go to Image.FromFile in Load, so they must name readable image files before
    ''' the form is shown.
    ''' </summary>
    Public Property ControlPanel_MinimizePanel_Icon As String = ""
    ' Initialize the variable which will hold the window border color
    Public Property WindowForm_BorderColor As Color
    ''' <summary>
    ''' Used as the caption colour in Load and as the colour both control panels return to on mouse
    ''' leave, so they blend back into the bar.
    ''' </summary>
    Public Property WindowForm_HeaderColor As Color


#Region "Methods for Control Panel"
    ' close panel
    Private Sub closePanel_MouseEnter(sender As Object, e As EventArgs) Handles closePanel.MouseEnter
        ' The hover colour lasts only while the pointer is over the panel; MouseLeave restores the
        ' header colour.
        Me.closePanel.BackColor = ControlPanel_BackgroundColor_ClosePanel_Hover
    End Sub

    Private Sub closePanel_MouseLeave(sender As Object, e As EventArgs) Handles closePanel.MouseLeave
        Me.closePanel.BackColor = WindowForm_HeaderColor
    End Sub

    Private Sub closePanel_Click(sender As Object, e As EventArgs) Handles closePanel.Click
        Me.Close()
    End Sub
    ' minimize
    Private Sub minimizePanel_MouseEnter(sender As Object, e As EventArgs) Handles minimizePanel.MouseEnter
        Me.minimizePanel.BackColor = ControlPanel_BackgroundColor_MinMaxNorm_Hover
    End Sub

    Private Sub minimizePanel_MouseLeave(sender As Object, e As EventArgs) Handles minimizePanel.MouseLeave
        Me.minimizePanel.BackColor = WindowForm_HeaderColor
    End Sub

    Private Sub minimizePanel_Click(sender As Object, e As EventArgs) Handles minimizePanel.Click
        ' Only minimizing is offered; the caption has no maximize or restore panel.
        Me.WindowState = FormWindowState.Minimized
    End Sub
#End Region
    '
    ' Perimeter definitions for the window border area. Whenever the mouse points to this area,
    ' the active border is stored in resizeDir.
    '
    Private Const BorderWidth As Integer = 6 '  border thickness - do not change this
    '
    ' border area definitions
    '
    Public Enum ResizeDirection
        ''' <summary>
        ''' Left and Right are tested before Top and Bottom in the form's MouseMove handler, so a
        ''' corner point such as (2, 2) is classified as Left.
        ''' </summary>
        None = 0
        Left = 1 ' Horizontal forwards
        Top = 3 ' Vertical forwards
        Right = 5 ' horizontal backward
        Bottom = 7 ' vertical backward
    End Enum
    '
    ' define a resize direction variable to hold active border
    '
    Private _resizeDir As ResizeDirection = ResizeDirection.None ' initialize it to none
    ''' <summary>
    ''' The setter runs on every assignment, even of the same value, so each mouse move over the
    ''' form sets the cursor back to Default.
    ''' </summary>
    Public Property resizeDir() As ResizeDirection ' resize directional control property
        Get ' getting data from this property
            Return _resizeDir
        End Get
        Set(ByVal value As ResizeDirection) ' setting a value to this property
            _resizeDir = value
            Me.Cursor = Cursors.Default ' reset the mouse cursor icon to default
            '
            ' Reason : if this line is not used the resize cursor will continue even we moved away from the
            ' border area. Setting the cursor icon to default when a different value is set prevents this
            '
        End Set
    End Property
    '
    ' some api calls to give the moving function to the form
    '
    Public Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    '
    ' Following constants are needed to control the given subroutines / functions
    '
    Const WM_NCLBUTTONDOWN As Integer = &HA1
    Const HTBORDER As Integer = 18
    Const HTBOTTOM As Integer = 15
    Const HTCAPTION As Integer = &H2 ' This constant is needed for my "moveForm" function which will give us the ability to move a form
    Const HTLEFT As Integer = 10
    Const HTRIGHT As Integer = 11
    Const HTTOP As Integer = 12
    '
    ' Moving the Form 
    '
    Private Sub MoveForm()
        ' The mouse-down gave the clicked control the capture; releasing it lets the simulated
        ' non-client press below reach the form.
        ReleaseCapture() ' release the mouse capture
        ' HTCAPTION makes Windows treat the press as one on a real title bar and run its own move
        ' loop, so the form follows the mouse until the button is released.
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0) ' send the left mouse click message on the caption to the window(form)
    End Sub


    ' add the event "MouseDown" for pnlCaption, MoveForm when pnlCaption is move
    Private Sub pnlCaption_MouseDown(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseDown, lbl_Title.MouseDown
        ' Move the window as long as the user holds the left mouse button,
        ' but only when the window is not maximized
        If e.Button = Windows.Forms.MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then MoveForm()
    End Sub

    '
    ' The cursor icon must be set back to default when the mouse leaves the border area.
    '
    ' The best way to handle this is give the cursor to it's default state when only outside the title bar area
    Private Sub pnlCaption_MouseMove(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseMove, lbl_Title.MouseMove
        resizeDir = ResizeDirection.None ' just to be sure, when the mouse enters the client area, return to none
    End Sub

    ' so, what about the form border area ? we will use the MouseMove event of the form itself
    Private Sub Form1_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        ' With the designer size of 762 by 398 and a width of 6, X below 6 is Left, X above 756 is
        ' Right, Y below 6 is Top, Y above 392 is Bottom; e.Location is in client coordinates,
        ' which match the outer size because the form has no border style.
        If e.Location.X < BorderWidth Then ' check if the mouse moves to the left border
            resizeDir = ResizeDirection.Left
        ElseIf e.Location.X > Width - BorderWidth Then ' right border
            resizeDir = ResizeDirection.Right
        ElseIf e.Location.Y < BorderWidth Then ' north
            resizeDir = ResizeDirection.Top
        ElseIf e.Location.Y > Height - BorderWidth Then ' south
            resizeDir = ResizeDirection.Bottom
        Else ' outside the border area
            resizeDir = ResizeDirection.None
        End If
    End Sub

    ''' <summary>
    ''' Runs after the caller has set the public colour and icon properties, so everything styled
    ''' here uses their values at load time.
    ''' </summary>
    Private Sub MountingConverter_FORM_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Set the control panel
        ' ... colors
        Me.pnlCaption.BackColor = WindowForm_HeaderColor

        ' ... icons
        ' ... close panel
        Using img As Image = Image.FromFile(ControlPanel_ClosePanel_Icon)
            Me.closePanel.BackgroundImage = New Bitmap(img)
        End Using
        ' ... minimize panel
        Using img As Image = Image.FromFile(ControlPanel_MinimizePanel_Icon)
            Me.minimizePanel.BackgroundImage = New Bitmap(img)
        End Using

        ' Set the window borders
        set_window_borders()

        ' set App Icon
        Me.Icon = Form_Icon
        ' The information label starts hidden; it is declared Public in the designer so it can be
        ' shown from outside the form.
        Me.InformationLabel.Visible = False
    End Sub

    ''' <summary>
    ''' Four one-pixel panels laid on the form's edges act as the visible border, since the form
    ''' itself draws none.
    ''' </summary>
    Private Sub set_window_borders()
        Dim topWinBorder As Panel = New Panel
        Dim bottomWinBorder As Panel = New Panel
        Dim leftWinBorder As Panel = New Panel
        Dim rightWinBorder As Panel = New Panel

        ' -- Draw a colored line on all sides in order to have a border around the form -->
        bottomWinBorder.Size = New System.Drawing.Size(Me.Size.Width, 1)
        ' With a height of 398, the bottom line sits at Y 397, the last pixel row.
        bottomWinBorder.Location = New Point(0, Me.Size.Height - 1)
        bottomWinBorder.BackColor = WindowForm_BorderColor
        ' Anchoring to the bottom, left and right keeps the line on the bottom edge and stretched
        ' to full width if the form is resized after Load.
        bottomWinBorder.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Me.Controls.Add(bottomWinBorder)
        ' BringToFront lifts the line above the caption panel and other controls, so it stays
        ' visible where they reach the edge.
        bottomWinBorder.BringToFront()

        topWinBorder.Size = New System.Drawing.Size(Me.Size.Width, 1)
        topWinBorder.Location = New Point(0, 0)
        topWinBorder.BackColor = WindowForm_BorderColor
        topWinBorder.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Me.Controls.Add(topWinBorder)
        topWinBorder.BringToFront()

        leftWinBorder.Size = New System.Drawing.Size(1, Me.Size.Height)
        leftWinBorder.Location = New Point(0, 0)
        leftWinBorder.BackColor = WindowForm_BorderColor
        leftWinBorder.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left
        Me.Controls.Add(leftWinBorder)
        leftWinBorder.BringToFront()

        rightWinBorder.Size = New System.Drawing.Size(1, Me.Size.Height)
        ' With a width of 762, the right line sits at X 761, the last pixel column.
        rightWinBorder.Location = New Point(Me.Size.Width - 1, 0)
        rightWinBorder.BackColor = WindowForm_BorderColor
        rightWinBorder.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Right
        Me.Controls.Add(rightWinBorder)
        rightWinBorder.BringToFront()
    End Sub

    Private Sub btn_Close_Click(sender As Object, e As EventArgs) Handles btn_Close.Click
        ' The Close button and the caption's close panel both end the dialog with the same Close
        ' call.
        Me.Close()
    End Sub

    Private Sub tsmi_Close_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub MountingConverter_FORM_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If Me.closePanel.BackgroundImage IsNot Nothing Then Me.closePanel.BackgroundImage.Dispose()
        If Me.minimizePanel.BackgroundImage IsNot Nothing Then Me.minimizePanel.BackgroundImage.Dispose()
    End Sub

    Private Sub lbl_FileSelector_Click(sender As Object, e As EventArgs) Handles lbl_FileSelector.Click

    End Sub

    Private Sub cbx_FileSelector_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbx_FileSelector.SelectedIndexChanged

    End Sub

End Class
