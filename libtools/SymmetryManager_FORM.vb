Imports System.Runtime.InteropServices

''' <summary>
''' The designer part builds the controls; this part reads the colour and icon properties in Load,
''' so callers must set them before the form is shown.
''' </summary>
Public Class SymmetryManager_FORM

    ' Personnalisation du formulaire
    Public Property ControlPanel_BackgroundColor_ClosePanel_Hover As Color
    ''' <summary>
    ''' Hover colour for the minimize panel; on leave both panels go back to WindowForm_HeaderColor
    ''' rather than to a stored previous colour.
    ''' </summary>
    Public Property ControlPanel_BackgroundColor_MinMaxNorm_Hover As Color

    ''' <summary>
    ''' Load passes these paths to Image.FromFile, so each must name a readable image file before
    ''' the form loads, or Load throws.
    ''' </summary>
    Public Property ControlPanel_ClosePanel_Icon As String = ""
    Public Property ControlPanel_MinimizePanel_Icon As String = ""

    'Form settings (couleurs)
    Public Property WindowForm_BorderColor As Color
    ''' <summary>
    ''' Painted on the caption panel in Load and restored on the close and minimize panels when the
    ''' pointer leaves them.
    ''' </summary>
    Public Property WindowForm_HeaderColor As Color

    ''' <summary>
    ''' A relative path, resolved against the process's current directory when the form is
    ''' constructed, not when it loads.
    ''' </summary>
    Private Form_Icon As New Icon("img/32_x_32.ico")

    ' Gestion des boutons close/minimize
    Private Sub closePanel_MouseEnter(sender As Object, e As EventArgs) Handles closePanel.MouseEnter
        closePanel.BackColor = ControlPanel_BackgroundColor_ClosePanel_Hover
    End Sub
    Private Sub closePanel_MouseLeave(sender As Object, e As EventArgs) Handles closePanel.MouseLeave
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

    ' Window form border cursor
    Enum ResizeDirection
        ''' <summary>
        ''' The setter below resets the cursor to Default for every direction, so a detected edge
        ''' never changes the cursor.
        ''' </summary>
        None = 0
        Left = 1
        Top = 3
        Right = 5
        Bottom = 7
    End Enum
    Public Property resizeDir As ResizeDirection
        Get
            Return _resizeDir
        End Get
        Set(value As ResizeDirection)
            _resizeDir = value
            Me.Cursor = Cursors.Default
        End Set
    End Property
    Private _resizeDir As ResizeDirection = ResizeDirection.None

    ' Bouger la fenetre form
    Const WM_NCLBUTTONDOWN As Integer = &HA1

    Const HTBORDER As Integer = 18
    Const HTBOTTOM As Integer = 15
    Const HTCAPTION As Integer = 2
    Const HTLEFT As Integer = 10
    Const HTRIGHT As Integer = 11
    Const HTTOP As Integer = 12

    ''' <summary>
    ''' Edge band in pixels: with the 1047-wide client area, a pointer at X 1042 or more counts as
    ''' Right.
    ''' </summary>
    Const BorderWidth As Integer = 6

    <DllImport("user32.dll", EntryPoint:="ReleaseCapture")>
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    <DllImport("user32.dll", EntryPoint:="SendMessage")>
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    ''' <summary>
    ''' Releasing the mouse capture and then sending WM_NCLBUTTONDOWN with HTCAPTION makes Windows
    ''' treat the press as a title-bar press, so its own drag loop moves the window.
    ''' </summary>
    Private Sub MoveForm()
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
    End Sub

    Private Sub pnlCaption_MouseDown(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseDown, lbl_Title.MouseDown
        ' Drag is skipped while maximized; And evaluates both conditions.
        If e.Button = MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then
            MoveForm()
        End If
    End Sub

    ''' <summary>
    ''' Mouse moves over the caption reach this handler, not the form's own MouseMove, so the
    ''' direction is reset here; it also runs on presses on the title label.
    ''' </summary>
    Private Sub pnlCaption_MouseMove(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseMove, lbl_Title.MouseMove
        resizeDir = ResizeDirection.None
    End Sub
    ''' <summary>
    ''' Left and right are tested before top and bottom, so a corner point such as X 3, Y 2 gives
    ''' Left.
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

    ''' <summary>
    ''' The colours must be applied before set_window_borders, which reads WindowForm_BorderColor;
    ''' the information label stays hidden until other code shows it.
    ''' </summary>
    Private Sub Symmetrization_FORM_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        pnlCaption.BackColor = WindowForm_HeaderColor
        closePanel.BackgroundImage = System.Drawing.Image.FromFile(ControlPanel_ClosePanel_Icon)
        minimizePanel.BackgroundImage = System.Drawing.Image.FromFile(ControlPanel_MinimizePanel_Icon)
        set_window_borders()

        Me.Icon = Form_Icon

        InformationLabel.Visible = False

    End Sub

    ''' <summary>
    ''' Four one-pixel panels sized from the form at load time; their anchors stretch them on
    ''' resize, and BringToFront keeps them above the caption panel, which covers the top edge.
    ''' </summary>
    Private Sub set_window_borders()
        ' Set the top, bottom, left and right window border
        Dim top As New Panel()
        Dim bottom As New Panel()
        Dim right As New Panel()
        Dim left As New Panel()

        ' Bottom
        bottom.Size = New Size(Me.Size.Width, 1)
        ' Height minus one places the strip on the last pixel row, e.g. 489 - 1 = 488.
        bottom.Location = New Point(0, Me.Size.Height - 1)
        bottom.BackColor = WindowForm_BorderColor
        bottom.Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Bottom
        Me.Controls.Add(bottom)
        bottom.BringToFront()

        ' Top
        top.Size = New Size(Me.Size.Width, 1)
        top.Location = New Point(0, 0)
        top.BackColor = WindowForm_BorderColor
        top.Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top
        Me.Controls.Add(top)
        top.BringToFront()

        ' Left
        left.Size = New Size(1, Me.Size.Height)
        left.Location = New Point(0, 0)
        left.BackColor = WindowForm_BorderColor
        left.Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Bottom
        Me.Controls.Add(left)
        left.BringToFront()

        ' Right
        right.Size = New Size(1, Me.Size.Height)
        ' Width minus one puts the strip in the last pixel column, e.g. 1047 - 1 = 1046.
        right.Location = New Point(Me.Size.Width - 1, 0)
        right.BackColor = WindowForm_BorderColor
        right.Anchor = AnchorStyles.Right Or AnchorStyles.Top Or AnchorStyles.Bottom
        Me.Controls.Add(right)
        right.BringToFront()

    End Sub

    Private Sub SymmetryManager_FORM_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If closePanel.BackgroundImage IsNot Nothing Then closePanel.BackgroundImage.Dispose()
        If minimizePanel.BackgroundImage IsNot Nothing Then minimizePanel.BackgroundImage.Dispose()
    End Sub

End Class
