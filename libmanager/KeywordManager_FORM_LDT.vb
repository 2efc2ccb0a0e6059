Imports System.Runtime.InteropServices
Imports libcore

Public Class KeywordManager_FORM_LDT

    ''' <summary>
    ''' Style is applied first, then the localized texts, then the data. SetValues fills the combo
    ''' box with the same trimmed localized strings that SetWindowLanguage draws from, so both steps
    ''' depend on GlobalLanguage being loaded before the form opens.
    ''' </summary>
    Private Sub KeywordManager_FORM_LDT_Load(sender As Object, e As EventArgs) Handles Me.Load
        SetWindowStyle()
        SetWindowLanguage()
        SetValues()

    End Sub

    Private Sub KeywordManager_FORM_LDT_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        Dim closeImage As Drawing.Image = ClosePanel.BackgroundImage
        Dim minimizeImage As Drawing.Image = minimizePanel.BackgroundImage
        ClosePanel.BackgroundImage = Nothing
        minimizePanel.BackgroundImage = Nothing
        If closeImage IsNot Nothing Then closeImage.Dispose()
        If minimizeImage IsNot Nothing Then minimizeImage.Dispose()
    End Sub
    ''' <summary>
    ''' The form has no border of its own, so four 1-pixel panels in
    ''' GlobalVariables.WindowBorderColor are drawn along its edges. Their anchors keep each one on
    ''' its edge when the form resizes. BringToFront draws them over the caption panel and every
    ''' other control.
    ''' </summary>
    Private Sub SetWindowStyle()
        'To control the Size of the form
        Dim horizontalBorder_Up As New Panel
        Dim horizontalBorder_Down As New Panel
        Dim verticalBorder_Right As New Panel
        Dim verticalBorder_Left As New Panel


        'border_Down
        horizontalBorder_Down.Size = New Size(Me.Size.Width, 1)
        ' The form is borderless, so Size equals the client size of 730x385. The bottom line
        ' therefore sits at y = 385 - 1 = 384, and the right line at x = 730 - 1 = 729.
        horizontalBorder_Down.Location = New Point(0, Me.Size.Height - 1)
        horizontalBorder_Down.BackColor = GlobalVariables.WindowBorderColor
        horizontalBorder_Down.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right

        Me.Controls.Add(horizontalBorder_Down)
        horizontalBorder_Down.BringToFront()

        'border_Up
        horizontalBorder_Up.Size = New Size(Me.Size.Width, 1)
        horizontalBorder_Up.Location = New Point(0, 0)
        horizontalBorder_Up.BackColor = GlobalVariables.WindowBorderColor
        horizontalBorder_Up.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right

        Me.Controls.Add(horizontalBorder_Up)
        horizontalBorder_Up.BringToFront()

        'border_Left
        verticalBorder_Left.Size = New Size(1, Me.Size.Height)
        verticalBorder_Left.Location = New Point(0, 0)
        verticalBorder_Left.BackColor = GlobalVariables.WindowBorderColor
        verticalBorder_Left.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left

        Me.Controls.Add(verticalBorder_Left)
        verticalBorder_Left.BringToFront()

        'border_Right
        verticalBorder_Right.Size = New Size(1, Me.Size.Height)
        verticalBorder_Right.Location = New Point(Me.Size.Width - 1, 0)
        verticalBorder_Right.BackColor = GlobalVariables.WindowBorderColor
        verticalBorder_Right.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Right

        Me.Controls.Add(verticalBorder_Right)
        verticalBorder_Right.BringToFront()

        pnlCaption.BackColor = GlobalVariables.WindowHeaderColor

        ' Image.FromFile reads the icons from the paths stored in GlobalVariables. A missing file
        ' throws FileNotFoundException, which stops the Load handler before SetWindowLanguage and
        ' SetValues run.
        ClosePanel.BackgroundImage = Drawing.Image.FromFile(GlobalVariables.ControlPanel_ClosePanel_Icon)
        minimizePanel.BackgroundImage = Drawing.Image.FromFile(GlobalVariables.ControlPanel_MinimizePanel_Icon)

        Me.InformationLabel.Visible = False

        Me.Icon = GlobalVariables.AppIcon

    End Sub

    ''' <summary>
    ''' The four items are added in order 0 to 3, so an item's index matches the LDT_TypeIndicator
    ''' value it stands for. Selection is made by text, and that works only because both the item
    ''' and the lookup use the same Trim. A value outside 0 to 3 leaves nothing selected.
    ''' </summary>
    Private Sub SetValues()
        Me.cbxTypeIndicator.Items.Add(GlobalLanguage.LUMINAIRE_INFO_TYPEINDICATOR_0.Trim)
        Me.cbxTypeIndicator.Items.Add(GlobalLanguage.LUMINAIRE_INFO_TYPEINDICATOR_1.Trim)
        Me.cbxTypeIndicator.Items.Add(GlobalLanguage.LUMINAIRE_INFO_TYPEINDICATOR_2.Trim)
        Me.cbxTypeIndicator.Items.Add(GlobalLanguage.LUMINAIRE_INFO_TYPEINDICATOR_3.Trim)
        Select Case GlobalVariables.LDT_TypeIndicator
            Case 0
                Me.cbxTypeIndicator.SelectedItem = GlobalLanguage.LUMINAIRE_INFO_TYPEINDICATOR_0.Trim
            Case 1
                Me.cbxTypeIndicator.SelectedItem = GlobalLanguage.LUMINAIRE_INFO_TYPEINDICATOR_1.Trim
            Case 2
                Me.cbxTypeIndicator.SelectedItem = GlobalLanguage.LUMINAIRE_INFO_TYPEINDICATOR_2.Trim
            Case 3
                Me.cbxTypeIndicator.SelectedItem = GlobalLanguage.LUMINAIRE_INFO_TYPEINDICATOR_3.Trim
        End Select

        ' Each text box is filled from the GlobalVariables keyword fields of the open file at load
        ' time. Later changes to those globals appear only when the form is opened again.
        Me.tbxCurrentFile.Text = GlobalVariables.Filename
        Me.tbxManufacturer.Text = GlobalVariables.LDT_Keyword_Manufacturer
        Me.tbxMeasurementReportNr.Text = GlobalVariables.LDT_Keyword_MeasurementReportNumber
        Me.tbxLuminaireName.Text = GlobalVariables.LDT_Keyword_LuminaireName
        Me.tbxLuminaireNumber.Text = GlobalVariables.LDT_Keyword_LuminaireNumber
        Me.tbxFileName.Text = GlobalVariables.LDT_Keyword_Filename
        Me.tbxDate.Text = GlobalVariables.LDT_Keyword_DateUser

    End Sub

    ''' <summary>
    ''' The caption label shows the title in upper case, while Me.Text keeps the original case for
    ''' the taskbar. The File and Refresh menu headers are upper-cased, but their drop-down items
    ''' are not.
    ''' </summary>
    Private Sub SetWindowLanguage()
        'Here are the title and the main menu items of the Form but also Child forms "MenuStrip1"
        Me.Text = GlobalLanguage.LUMINAIRE_INFO_WINDOW_TITLE.Trim
        Me.lblTitle.Text = GlobalLanguage.LUMINAIRE_INFO_WINDOW_TITLE.Trim.ToUpper
        Me.tsmiClose.Text = GlobalLanguage.LUMINAIRE_INFO_CLOSE_MENUITEM.Trim
        Me.tsmiFile.Text = GlobalLanguage.LUMINAIRE_INFO_FILE_MENUITEM.Trim.ToUpper
        Me.tsmiRefresh.Text = GlobalLanguage.LUMINAIRE_INFO_REFRESH_MENUITEM.Trim.ToUpper
        Me.tsmiSave.Text = GlobalLanguage.LUMINAIRE_INFO_SAVE_MENUITEM.Trim

        Me.btnClose.Text = GlobalLanguage.LUMINAIRE_INFO_CLOSE_BUTTON.Trim
        Me.btnSave.Text = GlobalLanguage.LUMINAIRE_INFO_SAVE_BUTTON.Trim

        Me.lblCurrentFile.Text = GlobalLanguage.LUMINAIRE_INFO_CURRENTFILE_LABEL.Trim
        Me.lblDate.Text = GlobalLanguage.LUMINAIRE_INFO_DATEPERSON_LABEL.Trim
        Me.lblFileName.Text = GlobalLanguage.LUMINAIRE_INFO_FILENAME_LABEL.Trim
        Me.lblLuminaireName.Text = GlobalLanguage.LUMINAIRE_INFO_LUMINAIRENAME_LABEL.Trim
        Me.lblLuminaireNumber.Text = GlobalLanguage.LUMINAIRE_INFO_LUMINAIRENUMBER_LABEL.Trim
        Me.lblManufacturer.Text = GlobalLanguage.LUMINAIRE_INFO_MANUFACTURER_LABEL.Trim
        Me.lblMeasurementReportNr.Text = GlobalLanguage.LUMINAIRE_INFO_MEAUREMENTREPORT_LABEL.Trim
        Me.lblTypeIndicator.Text = GlobalLanguage.LUMINAIRE_INFO_TYPEINDICATOR_LABEL.Trim
    End Sub

#Region "Buttons"
    ''' <summary>
    ''' One handler serves both the Close button and the File menu's Close item.
    ''' </summary>
    Private Sub CloseWindow(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click, tsmiClose.Click
        Me.Close()

    End Sub

    Private Sub tsmiRefresh_Click(sender As Object, e As EventArgs) Handles tsmiRefresh.Click
    End Sub

#End Region

#Region "Buttons Mouse Click & Over"

    Private Sub closePanel_MouseEnter(sender As Object, e As EventArgs) Handles ClosePanel.MouseEnter
        ClosePanel.BackColor = GlobalVariables.ControlPanel_BackgroundColor_ClosePanel_Hover
    End Sub

    ''' <summary>
    ''' Leaving the panel restores WindowHeaderColor, which is the colour SetWindowStyle gave
    ''' pnlCaption, so the panel blends back into the caption.
    ''' </summary>
    Private Sub closePanel_MouseLeave(sender As Object, e As EventArgs) Handles ClosePanel.MouseLeave
        ClosePanel.BackColor = GlobalVariables.WindowHeaderColor
    End Sub

    Private Sub closePanel_Click(sender As Object, e As EventArgs) Handles ClosePanel.Click
        Me.Close()
    End Sub

    Private Sub minimizePanel_MouseEnter(sender As Object, e As EventArgs) Handles minimizePanel.MouseEnter
        minimizePanel.BackColor = GlobalVariables.ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
    End Sub

    Private Sub minimizePanel_MouseLeave(sender As Object, e As EventArgs) Handles minimizePanel.MouseLeave
        minimizePanel.BackColor = GlobalVariables.WindowHeaderColor
    End Sub

    ''' <summary>
    ''' The borderless form has no system minimize box, so this panel's click sets the window state
    ''' directly.
    ''' </summary>
    Private Sub minimizePanel_Click(sender As Object, e As EventArgs) Handles minimizePanel.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub


#End Region

#Region "Setting the border and size of the form"
    ''' <summary>
    ''' Only the direction is stored here; the values are kept as they stand.
    ''' </summary>
    Public Enum ResizeDirection
        None = 0
        Left = 1
        Top = 3
        Right = 5
        Bottom = 7
    End Enum

    Private _resizeDir As ResizeDirection = ResizeDirection.None
    ''' <summary>
    ''' Every assignment resets the cursor to the default, whichever direction is set.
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

    ''' <summary>
    ''' ReleaseCapture ends the mouse capture that the pressed control holds. SendMessage then
    ''' reports a non-client left-button press on the caption (HTCAPTION), so Windows runs its own
    ''' move loop and the form follows the mouse until the button is released.
    ''' </summary>
    Private Sub MoveForm()
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
    End Sub

    Private Sub pnlCaption_MouseDown(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseDown, lblTitle.MouseDown
        ' Dragging starts only with the left button, and never while the form is maximized.
        If e.Button = Windows.Forms.MouseButtons.Left And Not Me.WindowState = FormWindowState.Maximized Then
            MoveForm()
        End If
    End Sub

    ''' <summary>
    ''' Moving over the caption always clears the resize direction.
    ''' </summary>
    Private Sub pnlCaption_MouseMove(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseMove, lblTitle.MouseMove
        resizeDir = ResizeDirection.None
    End Sub

    ''' <summary>
    ''' This is the width in pixels of the zone along each form edge where the pointer counts as
    ''' being on the border.
    ''' </summary>
    Private Const BorderWidth As Integer = 6
    ''' <summary>
    ''' e.Location is in client coordinates, and this event fires only while the pointer is over the
    ''' form's own surface, not over a child control. X is tested before Y, so corners resolve to
    ''' Left or Right. Example: with a width of 730, X = 727 is greater than 724, so the direction
    ''' is Right even if Y is also within 6 pixels of the top.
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

    'Für die Rahmen des Formulars... 
    <DllImport("user32.dll", EntryPoint:="ReleaseCapture")>
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    ''' <summary>
    ''' SendMessage is synchronous; it returns only after the window has handled the message, which
    ''' for a caption press means after the drag ends.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="SendMessage")>
    Public Shared Function SendMessage(hWnd As IntPtr, Msg As Integer, wParam As Integer, lParam As Integer) As Integer
    End Function


    ''' <summary>
    ''' WM_NCLBUTTONDOWN is the message for a left-button press outside the client area. The HT
    ''' constants are hit-test codes passed as wParam to tell Windows which part of the frame was
    ''' pressed.
    ''' </summary>
    Private Const WM_NCLBUTTONDOWN As Integer = &HA1
    Private Const HTBORDER As Integer = 18
    Private Const HTBOTTOM As Integer = 15
    Private Const HTCAPTION As Integer = 2
    Private Const HTLEFT As Integer = 10
    Private Const HTRIGHT As Integer = 11
    Private Const HTTOP As Integer = 12

#End Region

End Class
