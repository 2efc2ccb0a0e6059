Imports System.Runtime.InteropServices

''' <summary>
''' Borderless results window whose caption panel, close and minimise panels and one-pixel edge
''' lines are styled from the public colour and icon properties when the form loads. The caller must
''' set those properties before the form is shown, because Load reads them only once and the setters
''' store the values without repainting.
''' </summary>
Public Class BeamAngles_FORM_V2

#Region "FEATURES PUBLIQUES"

    '====================================================================================================

    ''' <summary>
    ''' Fonction qui récupère la couleur de fond de la ToolStripMenuItems
    ''' </summary>
    ''' <returns>Couleur du fond de la ToolStripMenuItems</returns>
    Public Property ControlPanel_BackgroundColor_ClosePanel_Hover As Color
        Get
            ' Colour given to closePanel while the pointer is over it. MouseLeave puts
            ' WindowForm_HeaderColor back.
            Return _ControlPanel_BackgroundColor_ClosePanel_Hover
        End Get
        Set(value As Color)
            _ControlPanel_BackgroundColor_ClosePanel_Hover = value
        End Set
    End Property

    ''' <summary>
    ''' Fonction qui récupère la couleur de fond de la ToolStripMenuItems
    ''' </summary>
    ''' <returns>Couleur du fond de la ToolStripMenuItems</returns>
    Public Property ControlPanel_BackgroundColor_MinMaxNormPanel_Hover As Color
        Get
            ' Hover colour for minimizePanel, applied on MouseEnter and replaced by
            ' WindowForm_HeaderColor on MouseLeave.
            Return _ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
        End Get
        Set(value As Color)
            _ControlPanel_BackgroundColor_MinMaxNormPanel_Hover = value
        End Set
    End Property

    ''' <summary>
    ''' Fonction qui récupère le chemin et le nom de l'icone du bouton fermer
    ''' </summary>
    ''' <returns>Chemin et le nom de l'icone du bouton fermer</returns>
    Public Property ControlPanel_ClosePanel_Icon As String
        Get
            ' Path passed to Image.FromFile in Load for the close panel's background. If this path
            ' does not point to a readable image, Load throws.
            Return _ControlPanel_ClosePanel_Icon
        End Get
        Set(value As String)
            _ControlPanel_ClosePanel_Icon = value
        End Set
    End Property

    ''' <summary>
    ''' Fonction qui récupère le chemin et le nom de l'icone du bouton minimiser
    ''' </summary>
    ''' <returns>Chemin et le nom de l'icone du bouton minimiser</returns>
    Public Property ControlPanel_MinimizePanel_Icon As String
        Get
            ' Path passed to Image.FromFile in Load for the minimise panel's background, with the
            ' same failure behaviour as the close icon.
            Return _ControlPanel_MinimizePanel_Icon
        End Get
        Set(value As String)
            _ControlPanel_MinimizePanel_Icon = value
        End Set
    End Property

    ''' <summary>
    ''' Fonction qui récupère ou qui initaliser la couleur des bordures de la fenêtre
    ''' </summary>
    ''' <returns>Couleur des bordures de la fenêtre</returns>
    Public Property WindowForm_BorderColor As Color
        Get
            ' Colour of the four one-pixel panels built by set_window_borders. It is read only at
            ' that moment, so a change after Load leaves the edges unchanged.
            Return _WindowForm_BorderColor
        End Get
        Set(value As Color)
            _WindowForm_BorderColor = value
        End Set
    End Property

    ''' <summary>
    ''' Fonction qui récupère ou qui initaliser la couleur l'entête de la fenêtre
    ''' </summary>
    ''' <returns>Couleur de l'entête de la fenêtre</returns>
    Public Property WindowForm_HeaderColor As Color
        Get
            ' Used for the caption panel in Load and as the resting colour that both button panels
            ' return to on MouseLeave, so the buttons blend into the caption when not hovered.
            Return _WindowForm_HeaderColor
        End Get
        Set(value As Color)
            _WindowForm_HeaderColor = value
        End Set
    End Property

    '====================================================================================================
#End Region

#Region "FEATURES PRIVEES"

    '====================================================================================================
    ' Icon du formulaire
    Private Form_Icon As Icon = New Icon("img/32_x_32.ico")

    ' Variables utilisées pour gérer le redimensionnement des bords.
    Private Const BorderWidth As Integer = 6
    ''' <summary>
    ''' Edge classification written by Form1_MouseMove and reset by pnlCaption_MouseMove. Every
    ''' assignment passes through the resizeDir setter.
    ''' </summary>
    Public Enum ResizeDirection
        None = 0
        Left = 1
        Top = 3
        Right = 5
        Bottom = 7
    End Enum

    ' Variable privée pour stocker le chemin de l'icône.
    Private _ControlPanel_ClosePanel_Icon As String = ""              ' Chemin et le nom de l'icone du bouton fermer
    Private _ControlPanel_MinimizePanel_Icon As String = ""           ' Chemin et le nom de l'icone du bouton minimiser
    Private _ControlPanel_BackgroundColor_ClosePanel_Hover As Color   ' Couleur du fond de la ToolStripMenuItems
    Private _ControlPanel_BackgroundColor_MinMaxNormPanel_Hover As Color   ' Couleur du fond de la ToolStripMenuItems
    Private _WindowForm_BorderColor As Color                          ' Couleur des bordures de la fenêtre
    Private _WindowForm_HeaderColor As Color                          ' Couleur de l'entête de la fenêtre

    Private _resizeDir As ResizeDirection = ResizeDirection.None
    ''' <summary>
    ''' WM_NCLBUTTONDOWN is the Win32 message for a left-button press in a window's non-client area.
    ''' The HT constants are hit-test codes naming the part that was pressed, and MoveForm sends
    ''' HTCAPTION.
    ''' </summary>
    Private Const WM_NCLBUTTONDOWN As Integer = &HA1 ' Constantes pour envoyer des messages au système
    Private Const HTBORDER As Integer = 18
    Private Const HTBOTTOM As Integer = 15
    Private Const HTCAPTION As Integer = 2
    Private Const HTLEFT As Integer = 10
    Private Const HTRIGHT As Integer = 11
    Private Const HTTOP As Integer = 12

    ''' <summary>
    ''' Releases the mouse capture that the pressed control took on MouseDown, so the synthetic
    ''' caption press sent next is handled by the window itself.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="ReleaseCapture")>
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    ''' <summary>
    ''' SendMessage waits for the window procedure to return. During a caption drag, MoveForm
    ''' therefore stays inside this call until the button is released.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="SendMessage")>
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function
    '====================================================================================================

#End Region

#Region "GESTIONS DES EVES"

    '====================================================================================================
    Private Sub closePanel_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles closePanel.MouseEnter
        ' Shows the hover colour on the close panel.
        Me.closePanel.BackColor = ControlPanel_BackgroundColor_ClosePanel_Hover
    End Sub
    '====================================================================================================
    Private Sub closePanel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles closePanel.MouseLeave
        ' Restores the caption colour so the button no longer stands out.
        Me.closePanel.BackColor = WindowForm_HeaderColor
    End Sub
    '====================================================================================================
    Private Sub closePanel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles closePanel.Click
        ' Closing here has the same effect as the FILE > Close menu item.
        Me.Close()
    End Sub
    '====================================================================================================
    Private Sub minimizePanel_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles minimizePanel.MouseEnter
        Me.minimizePanel.BackColor = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
    End Sub
    '====================================================================================================
    Private Sub minimizePanel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles minimizePanel.MouseLeave
        Me.minimizePanel.BackColor = WindowForm_HeaderColor
    End Sub
    '====================================================================================================
    Private Sub minimizePanel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles minimizePanel.Click
        ' Only changes WindowState. Restoring is left to the taskbar.
        Me.WindowState = FormWindowState.Minimized
    End Sub
    '====================================================================================================
    Private Sub MoveForm()
        ' Order matters: capture must be released before the message is sent, or the press stays
        ' with the panel and the window does not move.
        ReleaseCapture()
        ' Windows treats this as a press on a real title bar and runs its own move loop, so no
        ' position arithmetic is needed in this class.
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
    End Sub
    '====================================================================================================
    Private Sub pnlCaption_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pnlCaption.MouseDown, lbl_Title.MouseDown
        ' Drags only on the left button and not while maximised. The handler is shared with
        ' lbl_Title, so pressing on the title text also drags the window.
        If e.Button = MouseButtons.Left And Not Me.WindowState = FormWindowState.Maximized Then
            MoveForm()
        End If
    End Sub
    '====================================================================================================
    Private Sub pnlCaption_MouseMove(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseMove, lbl_Title.MouseMove
        ' The form's own MouseMove stops firing once the pointer is over a child control, so the
        ' caption clears the edge state itself.
        resizeDir = ResizeDirection.None
    End Sub
    '====================================================================================================
    Private Sub Form1_MouseMove(sender As Object, e As MouseEventArgs) Handles MyBase.MouseMove
        ' Edges are tested in the order left, right, top, bottom, so a corner resolves to the
        ' first match. For example, (2, 2) gives Left. With Width 600 and BorderWidth 6, X 597 is
        ' above 594 and gives Right; with Height 369, Y 365 is above 363 and gives Bottom.
        ' e.Location is in client coordinates, which line up with Width and Height because the
        ' form has no border.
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
    '====================================================================================================
    Public Property resizeDir As ResizeDirection
        Get
            ' Plain read of the backing field.
            Return _resizeDir
        End Get
        Set
            ' Stores the new edge state.
            _resizeDir = Value
            ' The cursor is reset to the default arrow on every assignment, whichever direction is
            ' stored.
            Cursor = Cursors.Default
        End Set
    End Property
    '====================================================================================================
    Private Sub BeamAngles_FORM2_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Background des boutons par défaut
        Me.pnlCaption.BackColor = WindowForm_HeaderColor

        ' Bouton "fermer"
        Me.closePanel.BackgroundImage = Image.FromFile(ControlPanel_ClosePanel_Icon)

        ' Bouton "minimiser"
        Me.minimizePanel.BackgroundImage = Image.FromFile(ControlPanel_MinimizePanel_Icon)

        ' Initialiser les bordures.
        set_window_borders()

        ' Changement de l'icone du formulaire
        Me.Icon = Form_Icon
    End Sub
    '====================================================================================================
    Private Sub set_window_borders()
        ' Créer les contrôles.
        Dim top As New Panel
        Dim bottom As New Panel
        Dim right As New Panel
        Dim left As New Panel

        ' (Re)définir les propriétés et l'emplacement de la partie inférieure.
        bottom.Size = New Size(Me.Size.Width, 1)
        ' Each line is one pixel thick and sized from Me.Size at load time. With 600×369, the
        ' bottom line sits at y 368 and spans the full width.
        bottom.Location = New Point(0, Me.Size.Height - 1)
        bottom.BackColor = WindowForm_BorderColor
        bottom.Anchor = (AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right)
        Me.Controls.Add(bottom)
        ' BringToFront keeps the line above the caption panel and the menu strip that reach the
        ' window edges. The lines are brought forward in the order bottom, top, left, right, so
        ' the last one added is topmost where they cross.
        bottom.BringToFront()

        ' (Re)set the top's properties and location.
        top.Size = New Size(Me.Size.Width, 1)
        top.Location = New Point(0, 0)
        top.BackColor = WindowForm_BorderColor
        top.Anchor = (AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right)
        Me.Controls.Add(top)
        ' Top line at y 0. It is raised after the bottom line so it draws over pnlCaption, which
        ' also starts at y 0.
        top.BringToFront()

        ' (Re)set the left's properties and location.
        left.Size = New Size(1, Me.Size.Height)
        left.Location = New Point(0, 0)
        left.BackColor = WindowForm_BorderColor
        left.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left
        Me.Controls.Add(left)
        left.BringToFront()

        ' (Re)set the right's properties and location.
        right.Size = New Size(1, Me.Size.Height)
        ' For a 600-pixel-wide form the right line sits at x 599. The Right anchor keeps it on
        ' that edge when the width changes later.
        right.Location = New Point(Me.Size.Width - 1, 0)
        right.BackColor = WindowForm_BorderColor
        right.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Right
        Me.Controls.Add(right)
        ' set_window_borders is called only from Load. Calling it again would add four more panels
        ' on top of these rather than moving the existing ones.
        right.BringToFront()
    End Sub
    '====================================================================================================
    Private Sub tsmi_Close_Click(sender As Object, e As EventArgs) Handles tsmi_Close.Click
        ' Same outcome as clicking closePanel.
        Me.Close()
    End Sub
    '====================================================================================================
    Private Sub BeamAngles_FORM2_Disposed(sender As Object, e As EventArgs) Handles MyBase.Disposed
        ' Libérer les images chargées depuis les fichiers.
        If Me.closePanel.BackgroundImage IsNot Nothing Then Me.closePanel.BackgroundImage.Dispose()
        If Me.minimizePanel.BackgroundImage IsNot Nothing Then Me.minimizePanel.BackgroundImage.Dispose()
    End Sub
    '====================================================================================================

#End Region

End Class
