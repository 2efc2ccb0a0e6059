Imports System.Runtime.InteropServices

Public Class DimensionManager_FORM_LDT

    ''' <summary>
    ''' Colour shown behind the close button while the pointer is over it.
    ''' </summary>
    Public Property ControlPanel_BackgroundColor_ClosePanel_Hover As Color

    ''' <summary>
    ''' Colour shown behind the minimize button while the pointer is over it.
    ''' </summary>
    Public Property ControlPanel_BackgroundColor_MinMaxNorm_Hover As Color

    ''' <summary>
    ''' Path of the image file drawn on the close button; Load reads it with Image.FromFile, so it
    ''' must name a readable image before the form is shown.
    ''' </summary>
    Public Property ControlPanel_ClosePanel_Icon As String = ""

    Public Property ControlPanel_MinimizePanel_Icon As String = ""

    ''' <summary>
    ''' Colour of the 1-pixel frame; it is read once, when the border panels are built during Load.
    ''' </summary>
    Public Property WindowForm_BorderColor As Color

    ''' <summary>
    ''' Caption background, also restored on the title-bar buttons when the pointer leaves them.
    ''' </summary>
    Public Property WindowForm_HeaderColor As Color


    Private Sub DimensionManager_FORM_LDT_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        ' Replaces the fixed caption colour set in the designer with the caller's header colour.
        Me.pnlCaption.BackColor = WindowForm_HeaderColor
        closePanel.BackgroundImage = Image.FromFile(ControlPanel_ClosePanel_Icon)
        minimizePanel.BackgroundImage = Image.FromFile(ControlPanel_MinimizePanel_Icon)

        set_window_borders()
        ' The status label stays hidden until other code shows it.
        InformationLabel.Visible = False

    End Sub

    Private Sub DimensionManager_FORM_LDT_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If closePanel.BackgroundImage IsNot Nothing Then closePanel.BackgroundImage.Dispose()
        If minimizePanel.BackgroundImage IsNot Nothing Then minimizePanel.BackgroundImage.Dispose()
    End Sub


    ''' <summary>
    ''' Builds four 1-pixel panels along the form's edges from Me.Size at call time. On a 626x512
    ''' form the bottom line sits at y=511 and the right line at x=625. The anchors keep each line
    ''' on its edge if the form is later resized.
    ''' </summary>
    Private Sub set_window_borders()
        Dim top As Panel = New Panel()
        Dim bottom As Panel = New Panel()
        Dim right As Panel = New Panel()
        Dim left As Panel = New Panel()

        bottom.Size = New System.Drawing.Size(Me.Size.Width, 1)
        bottom.Location = New System.Drawing.Point(0, Me.Size.Height - 1)
        bottom.BackColor = WindowForm_BorderColor
        bottom.Anchor = ((AnchorStyles.Bottom Or AnchorStyles.Left) _
                    Or AnchorStyles.Right)
        Me.Controls.Add(bottom)
        ' Brought to the front so the line is drawn over the caption panel and other controls that
        ' reach the edge.
        bottom.BringToFront()

        top.Size = New System.Drawing.Size(Me.Size.Width, 1)
        top.Location = New System.Drawing.Point(0, 0)
        top.BackColor = WindowForm_BorderColor
        top.Anchor = ((AnchorStyles.Top Or AnchorStyles.Left) _
                    Or AnchorStyles.Right)
        Me.Controls.Add(top)
        top.BringToFront()

        left.Size = New System.Drawing.Size(1, Me.Size.Height)
        left.Location = New System.Drawing.Point(0, 0)
        left.BackColor = WindowForm_BorderColor
        left.Anchor = ((AnchorStyles.Top Or AnchorStyles.Bottom) _
                    Or AnchorStyles.Left)
        Me.Controls.Add(left)
        left.BringToFront()

        right.Size = New System.Drawing.Size(1, Me.Size.Height)
        right.Location = New System.Drawing.Point(Me.Size.Width - 1, 0)
        right.BackColor = WindowForm_BorderColor
        right.Anchor = ((AnchorStyles.Top Or AnchorStyles.Bottom) _
                    Or AnchorStyles.Right)
        Me.Controls.Add(right)
        right.BringToFront()

    End Sub

    ''' <summary>
    ''' A width of zero marks a round luminaire: the length label becomes a diameter label and the
    ''' width label is greyed out. The event fires only when Value changes, so until then the
    ''' designer's combined "Length/diameter" text stays.
    ''' </summary>
    Private Sub nud_WidthOfLuminare_ValueChanged(sender As Object, e As EventArgs) Handles nud_WidthOfLuminare.ValueChanged

        If nud_WidthOfLuminare.Value <= 0 Then
            lbl_LengthOfLuminare.text = "Diameter of luminaire"
            lbl_WidthOfLuminare.Enabled = False
        Else
            lbl_LengthOfLuminare.text = "Lenght of luminaire"
            lbl_WidthOfLuminare.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' The same round-versus-rectangular switch for the luminous area, driven by its own width
    ''' field.
    ''' </summary>
    Private Sub nud_WidthOfLuminousArea_ValueChanged(sender As Object, e As EventArgs) Handles nud_WidthOfLuminousArea.ValueChanged

        If nud_WidthOfLuminousArea.Value <= 0 Then
            lbl_LengthOfLuminousArea.text = "Diameter of luminous area"
            lbl_WidthOfLuminousArea.Enabled = False
        Else
            lbl_LengthOfLuminousArea.text = "Length of luminous area"
            lbl_WidthOfLuminousArea.Enabled = True
        End If

    End Sub

#Region "Window Button Controls"

    Private Sub closePanel_MouseEnter(sender As Object, e As EventArgs) Handles closePanel.MouseEnter

        closePanel.BackColor = ControlPanel_BackgroundColor_ClosePanel_Hover

    End Sub

    Private Sub closePanel_MouseLeave(sender As Object, e As EventArgs) Handles closePanel.MouseLeave

        ' Restores the header colour rather than any earlier panel colour.
        closePanel.BackColor = WindowForm_HeaderColor

    End Sub

    Private Sub closePanel_Click(sender As Object, e As EventArgs) Handles closePanel.Click

        Me.Close()

    End Sub

    Private Sub minimizePanel_MouseEnter(sender As Object, e As EventArgs) Handles minimizePanel.MouseEnter

        minimizePanel.BackColor = ControlPanel_BackgroundColor_MinMaxNorm_Hover

    End Sub

    Private Sub minimizePanel_MouseLeave(sender As Object, e As EventArgs) Handles minimizePanel.MouseLeave

        minimizePanel.BackColor = WindowForm_HeaderColor

    End Sub

    Private Sub minimizePanel_Click(sender As Object, e As EventArgs) Handles minimizePanel.Click

        Me.WindowState = FormWindowState.Minimized

    End Sub

#End Region

#Region "Move Form From Caption"

    <DllImport("user32.dll", EntryPoint:="ReleaseCapture")>
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    <DllImport("user32.dll", EntryPoint:="SendMessage")>
    Public Shared Function SendMessage(ByVal hWnd As System.IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    ''' <summary>
    ''' Standard Win32 values: a non-client left-button-down message and a hit-test code meaning the
    ''' title bar.
    ''' </summary>
    Private Const WM_NCLBUTTONDOWN As Integer = &HA1
    Private Const HTCAPTION As Integer = &H2

    ''' <summary>
    ''' Releases the mouse capture held by the clicked control, then tells the form that its title
    ''' bar was pressed, so Windows runs its own window-drag loop until the button is released.
    ''' </summary>
    Private Sub MoveForm()
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
    End Sub

    Private Sub pnlCaption_MouseDown(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseDown, lbl_Title.MouseDown

        ' Dragging starts only with the left button and never while the form is maximized.
        If e.Button = Windows.Forms.MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then
            MoveForm()
        End If

    End Sub

    ''' <summary>
    ''' Resets the resize direction, and through the property setter the cursor. It also runs on a
    ''' title-label mouse down, alongside pnlCaption_MouseDown.
    ''' </summary>
    Private Sub pnlCaption_MouseMove(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseMove, lbl_Title.MouseMove
        Me.resizeDir = ResizeDirection.None
    End Sub

#End Region

#Region "Resize Form"

    Private _resizeDir As ResizeDirection = ResizeDirection.None
    ''' <summary>
    ''' Width in pixels of the band along each edge that counts as a resize zone.
    ''' </summary>
    Const BorderWidth As Integer = 6
    Private Const HTBORDER As Integer = &H12            ' window border (general)
    Private Const HTBOTTOM As Integer = &HF             ' window border (bottom)
    Private Const HTLEFT As Integer = &HA               ' window border (left)
    Private Const HTRIGHT As Integer = &HB              ' window border (right)
    Private Const HTTOP As Integer = &HC                ' window border (top)

    Enum ResizeDirection
        None = 0
        Left = 1
        Top = 3
        Right = 5
        Bottom = 7
    End Enum

    Public Property resizeDir() As ResizeDirection
        Get
            Return _resizeDir
        End Get
        Set(ByVal value As ResizeDirection)
            _resizeDir = value
            ' Every assignment sets the cursor to the default arrow, whatever the direction.
            Me.Cursor = Cursors.Default
        End Set
    End Property

    ''' <summary>
    ''' Sorts the pointer position, in form coordinates, into an edge band. The horizontal tests
    ''' come first, so a corner counts as Left or Right. With Width 626, X=622 exceeds 620 and gives
    ''' Right; X=100, Y=3 gives Top. The event fires only while the pointer is over the form's own
    ''' surface, not over its child controls.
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
#End Region

End Class
