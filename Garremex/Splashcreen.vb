Imports System.Drawing.Drawing2D
Imports System.IO
Imports System.Net

''' <summary>
''' Owns the start-up sequence and the sponsor countdown; every UI step runs on the form's thread
''' inside Load, so the window does not appear until the update check, the licence check and the
''' image download have returned.
''' </summary>
Public Class Splashcreen
    ''' <summary>
    ''' Shared by every instance of the form; DownloadData is synchronous and blocks the Load
    ''' handler until the image arrives or the request fails.
    ''' </summary>
    Private Shared tClient As New WebClient
    ''' <summary>
    ''' A separate Main instance built with the splash and used here only to clear temp files;
    ''' startApp shows the default Main instance, not this one.
    ''' </summary>
    Private ReadOnly app_FORM As New Main
    ''' <summary>
    ''' Starts at 30 and is replaced by the sponsor duration only when the image download succeeds.
    ''' </summary>
    Private time_to_left As Integer = 30

    'Default colors
    Private ReadOnly button_panel_bgcolor As Color = Color.FromArgb(150, Color.Black)
    ''' <summary>
    ''' Transparent label backgrounds let the panel colour show through, so only the panel colour
    ''' changes on hover.
    ''' </summary>
    Private ReadOnly button_label_bgcolor As Color = Color.Transparent
    Private ReadOnly button_panel_bgcolor_hover As Color = Color.White
    Private ReadOnly button_label_bgcolor_hover As Color = Color.Transparent
    Private ReadOnly label_font_color As Color = Color.FromArgb(224, 228, 231)
    ''' <summary>
    ''' Dark text for the white hover background, so the caption stays readable when the panel turns
    ''' white.
    ''' </summary>
    Private ReadOnly label_font_color_hover As Color = Color.FromArgb(17, 30, 40)

    ''' <summary>
    ''' One font object shared by the Close, Visit website and Start application labels.
    ''' </summary>
    Private ReadOnly label_font_style As Font = New Font("Arial", 11)
    ''' <summary>
    ''' One-pixel dark pen shared by every Paint handler below to outline the form and its panels.
    ''' </summary>
    Private ReadOnly border_pen As Pen = New Pen(Color.FromArgb(50, 50, 50), 1)

    'progress bar property
    Private ReadOnly progressBar_bgColor As Color = Color.FromArgb(22, 56, 91)
    Private ReadOnly progressFlow_bgColor As Color = Color.FromArgb(51, 153, 255)

    ''' <summary>
    ''' Pixels removed from the countdown bar on each tick; start_progressFlow recalculates it
    ''' before the timer runs.
    ''' </summary>
    Private progressFlow_step As Integer = 1

    Private check_update_at_app_start As Boolean = True                                                         'true - check the update when it starts

    ''' <summary>
    ''' Set only by its initializer here, so the countdown branch is the one that runs.
    ''' </summary>
    Private show_splashscreen As Boolean = True

    ''' <summary>
    ''' Order matters: settings and folders come first, then the update, first-run and temp-file
    ''' steps, then the full settings and licence check, and only then the sponsor image and
    ''' countdown.
    ''' </summary>
    Private Sub loadSplashscreen(sender As Object, e As EventArgs) Handles MyBase.Load
        DefaultControls.LoadProperties.LoadAppStartProperties()

        libcore.GlobalFunctions.createDefaultAppFolders()

        If check_update_at_app_start Then UpdateManager.checkAvailableUpdate()

        LocalFunctions.is_it_a_first_app_start()

        app_FORM.Delete_All_TempFile()
        DefaultControls.LoadProperties.LoadAppAllProperties()

        LicenseManager.checkLicenseVersion()

        If show_splashscreen Then
            Advertisiment.get_splashscreen_adv()
            loadSplashscreenAdvertisiment()
            start_progressFlow()
        End If

        ' Without a splash, the form is shown and immediately hidden by startApp, which opens the
        ' main window.
        If Not show_splashscreen Then
            Me.Show()
            startApp()
        End If
    End Sub

    ''' <summary>
    ''' Turns the sponsor duration in seconds into a tick interval and a per-tick width loss, so the
    ''' bar empties in roughly that time.
    ''' </summary>
    Private Sub start_progressFlow()
        'progress flow properties

        If LocalVariables.AppEnviroment = "development" Then LocalVariables.splashscreen_adv_length = 3

        ' Enabling the timer already starts it at its current interval; the values below take
        ' effect before the first tick fires.
        Timer1.Enabled = True
        Timer1.Interval = 15 'milliseconds
        ' Example: 800-pixel bar, 3 seconds gives 3000 / 15 = 200 ticks, so a step of 4 pixels;
        ' the Double result is rounded to the Integer field.
        progressFlow_step = pnl_progressBar.Width / ((LocalVariables.splashscreen_adv_length * 1000) / Timer1.Interval)

        ' Long durations round the step to 0. Example: 30 seconds over 800 pixels gives 0.4,
        ' rounded to 0, so the interval becomes 30000 / 800 = 37.5, rounded to 38 ms, with 1 pixel
        ' per tick.
        If progressFlow_step < 1 Then
            Timer1.Interval = (LocalVariables.splashscreen_adv_length * 1000) / pnl_progressBar.Width
            progressFlow_step = 1
        End If

        Timer1.Start()
    End Sub

    ''' <summary>
    ''' Sizes the form to the sponsor image, or to the built-in image if the download fails, and
    ''' then lays out the overlay buttons relative to that size.
    ''' </summary>
    Private Sub loadSplashscreenAdvertisiment()
        Dim default_splash As Image = My.Resources.Resources.__splashscreen

        Dim is_image_file_downloaded As Boolean = False

        ' These dimensions always come from the built-in image, even when a downloaded image of
        ' another size replaces it below.
        LocalVariables.splashscreen_Width = default_splash.Width
        LocalVariables.splashscreen_Height = default_splash.Height

        pnl_Adv.Visible = False

        Try
            ' Any failure while downloading or decoding leaves the built-in image in place and the
            ' Adv panel hidden.
            default_splash = Image.FromStream(New MemoryStream(tClient.DownloadData(LocalVariables.splashscreen_Image_Url)))
            is_image_file_downloaded = True
            pnl_Adv.Visible = True
        Catch ex As Exception

        End Try

        If is_image_file_downloaded Then time_to_left = LocalVariables.splashscreen_adv_length

        ' The form takes the image's exact size, and every position below is computed from this
        ' new Width and Height.
        Me.BackgroundImage = default_splash
        Me.Width = default_splash.Width
        Me.Height = default_splash.Height
        Me.WindowState = FormWindowState.Normal

        ' Re-centres on the primary screen after the resize; the Double arithmetic is rounded into
        ' the integer Point.
        Me.Location = New Point((Screen.PrimaryScreen.Bounds.Width) / 2 - (Me.Width / 2),
                        Screen.PrimaryScreen.Bounds.Height / 2 - Me.Height / 2)

        pnl_Adv.BringToFront()
        pnl_Adv.BackColor = button_panel_bgcolor
        pnl_Adv.Location = New Point(0, 0)

        lbl_Adv.BackColor = button_label_bgcolor
        ' The values 0 and 1 choose the caption; other non-negative values keep the designer text.
        ' Values of -1 and above override the visibility set by the download, and only values
        ' below -1 keep it.
        If LocalVariables.splashscreen_purchased_adv >= 0 Then
            If LocalVariables.splashscreen_purchased_adv = 0 Then
                lbl_Adv.Text = "Sponsored"
                lbl_Adv.Refresh()
            End If
            If LocalVariables.splashscreen_purchased_adv = 1 Then
                lbl_Adv.Text = "Advertisiment"
                lbl_Adv.Refresh()
            End If
            ' Centres the label in its panel. Example: 255x40 panel, 103x18 label gives (76, 11).
            lbl_Adv.Location() = New Point(pnl_Adv.Width / 2 - (lbl_Adv.Width / 2), pnl_Adv.Height / 2 - (lbl_Adv.Height / 2))
            pnl_Adv.Visible = True
            lbl_Adv.Visible = True
        End If

        If LocalVariables.splashscreen_purchased_adv = -1 Then
            pnl_Adv.Visible = False
            lbl_Adv.Visible = False
        End If

        ' Fills the countdown bar to the full form width, so the countdown starts from a full bar.
        pnl_progressFlow.Width = Me.Width

        pnl_Close.BackColor = button_panel_bgcolor
        pnl_Close.BringToFront()
        pnl_Close.Location = New Point(Me.Width - pnl_Close.Width, 0)

        lbl_Close.BackColor = button_label_bgcolor
        lbl_Close.Font = label_font_style
        lbl_Close.Text = "X"

        pnl_VisitWebsite.BackColor = button_panel_bgcolor
        pnl_VisitWebsite.BringToFront()
        ' Anchors the button to the right edge, ending 5% above the bottom. Example: a 559-pixel
        ' form and a 60-pixel panel give Y = 531.05 - 60, about 471.
        pnl_VisitWebsite.Location = New Point(Me.Width - pnl_VisitWebsite.Width, Me.Height * 0.95 - pnl_VisitWebsite.Height)
        lbl_VisitWebsite.Font = label_font_style
        lbl_VisitWebsite.BackColor = button_label_bgcolor
        lbl_VisitWebsite.Text = "Visit website"
        lbl_VisitWebsite.Location() = New Point(pnl_VisitWebsite.Width / 2 - (lbl_VisitWebsite.Width / 2), pnl_VisitWebsite.Height / 2 - (lbl_VisitWebsite.Height / 2))

        If Not LocalVariables.splashscreen_show_visit_website_button Then
            lbl_VisitWebsite.Visible = False
            pnl_VisitWebsite.Visible = False
        End If

        If LocalVariables.splashscreen_show_visit_website_button Then
            pnl_VisitWebsite.Visible = True
            lbl_VisitWebsite.Visible = True
        End If

        pnl_AppStart.BackColor = button_panel_bgcolor
        pnl_AppStart.BringToFront()
        ' Stacks the Start button one panel height plus 10 pixels above the Visit button. Example:
        ' 471 - 60 - 10 = 401.
        pnl_AppStart.Location = New Point(Me.Width - pnl_AppStart.Width, pnl_VisitWebsite.Location.Y - pnl_VisitWebsite.Height - 10)
        pnl_AppStart.Visible = False
        lbl_AppStart.Font = label_font_style
        lbl_AppStart.BackColor = button_label_bgcolor
        lbl_AppStart.Text = "Start application"
        lbl_AppStart.Location() = New Point(pnl_AppStart.Width / 2 - (lbl_AppStart.Width / 2), pnl_AppStart.Height / 2 - (lbl_AppStart.Height / 2))
        lbl_AppStart.Visible = False

        pnl_progressBar.BackColor = progressBar_bgColor
        pnl_progressFlow.BackColor = progressFlow_bgColor
    End Sub

    ''' <summary>
    ''' Each tick shrinks the bar. Once its width is no longer positive, the timer stops and either
    ''' opens the main window or shows the Start button.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If pnl_progressFlow.Width > 0 Then pnl_progressFlow.Width -= progressFlow_step

        ' Parsed as (Width > 0) = False, so the branch runs once the width reaches zero or less.
        If pnl_progressFlow.Width > 0 = False Then
            Timer1.Stop()

            If LocalVariables.splashscreen_auto_app_start Then startApp()

            If Not LocalVariables.splashscreen_auto_app_start Then
                pnl_AppStart.Visible = True
                lbl_AppStart.Visible = True

                lbl_AppStart.Refresh()
                ' The Click handlers are attached only after the countdown ends, so clicking the
                ' hidden button earlier does nothing.
                AddHandler pnl_AppStart.Click, AddressOf startApp
                AddHandler lbl_AppStart.Click, AddressOf startApp
            End If
        End If

    End Sub

    ''' <summary>
    ''' Hides rather than closes, so the splash form object stays alive while Main is shown.
    ''' </summary>
    Private Sub startApp()
        Me.Hide()
        Main.Show()
    End Sub

    Public Sub closeApp()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Both the panel and its label handle the mouse events, because moving onto the label raises
    ''' MouseLeave on the panel.
    ''' </summary>
    Private Sub pnl_AppStart_MouseEnter(sender As Object, e As EventArgs) Handles pnl_AppStart.MouseEnter
        pnl_AppStart.BackColor = button_panel_bgcolor_hover
        lbl_AppStart.BackColor = button_label_bgcolor_hover
        lbl_AppStart.ForeColor = label_font_color_hover
    End Sub

    Private Sub pnl_AppStart_Mouseleave(sender As Object, e As EventArgs) Handles pnl_AppStart.MouseLeave
        pnl_AppStart.BackColor = button_panel_bgcolor
        lbl_AppStart.BackColor = button_label_bgcolor
        lbl_AppStart.ForeColor = label_font_color
    End Sub

    Private Sub lbl_AppStart_MouseEnter(sender As Object, e As EventArgs) Handles lbl_AppStart.MouseEnter
        pnl_AppStart.BackColor = button_panel_bgcolor_hover
        lbl_AppStart.BackColor = button_label_bgcolor_hover
        lbl_AppStart.ForeColor = label_font_color_hover
    End Sub

    Private Sub lbl_AppStart_Mouseleave(sender As Object, e As EventArgs) Handles lbl_AppStart.MouseLeave
        pnl_AppStart.BackColor = button_panel_bgcolor_hover
        lbl_AppStart.BackColor = button_label_bgcolor_hover
        lbl_AppStart.ForeColor = label_font_color_hover
    End Sub

    Private Sub pnl_VisitWebsite_MouseEnter(sender As Object, e As EventArgs) Handles pnl_VisitWebsite.MouseEnter
        pnl_VisitWebsite.BackColor = button_panel_bgcolor_hover
        lbl_VisitWebsite.BackColor = button_label_bgcolor_hover
        lbl_VisitWebsite.ForeColor = label_font_color_hover
    End Sub

    Private Sub pnl_VisitWebsite_Mouseleave(sender As Object, e As EventArgs) Handles pnl_VisitWebsite.MouseLeave
        pnl_VisitWebsite.BackColor = button_panel_bgcolor
        lbl_VisitWebsite.BackColor = button_label_bgcolor
        lbl_VisitWebsite.ForeColor = label_font_color
    End Sub

    Private Sub lbl_VisitWebsite_MouseEnter(sender As Object, e As EventArgs) Handles lbl_VisitWebsite.MouseEnter
        pnl_VisitWebsite.BackColor = button_panel_bgcolor_hover
        lbl_VisitWebsite.BackColor = button_label_bgcolor_hover
        lbl_VisitWebsite.ForeColor = label_font_color_hover
    End Sub

    Private Sub lbl_VisitWebsite_Mouseleave(sender As Object, e As EventArgs) Handles lbl_VisitWebsite.MouseLeave
        pnl_VisitWebsite.BackColor = button_panel_bgcolor_hover
        lbl_VisitWebsite.BackColor = button_label_bgcolor_hover
        lbl_VisitWebsite.ForeColor = label_font_color_hover
    End Sub

    Private Sub pnl_Close_MouseEnter(sender As Object, e As EventArgs) Handles pnl_Close.MouseEnter
        pnl_Close.BackColor = button_panel_bgcolor_hover
        lbl_Close.BackColor = button_label_bgcolor_hover
        lbl_Close.ForeColor = label_font_color_hover
    End Sub

    Private Sub pnl_Close_Mouseleave(sender As Object, e As EventArgs) Handles pnl_Close.MouseLeave
        pnl_Close.BackColor = button_panel_bgcolor
        lbl_Close.BackColor = button_label_bgcolor
        lbl_Close.ForeColor = label_font_color
    End Sub

    Private Sub lbl_Close_MouseEnter(sender As Object, e As EventArgs) Handles lbl_Close.MouseEnter
        pnl_Close.BackColor = button_panel_bgcolor_hover
        lbl_Close.BackColor = button_label_bgcolor_hover
        lbl_Close.ForeColor = label_font_color_hover
    End Sub

    Private Sub lbl_Close_Mouseleave(sender As Object, e As EventArgs) Handles lbl_Close.MouseLeave
        pnl_Close.BackColor = button_panel_bgcolor_hover
        lbl_Close.BackColor = button_label_bgcolor_hover
        lbl_Close.ForeColor = label_font_color_hover
    End Sub

    ''' <summary>
    ''' The special ID "default_homepage" opens BaseUrl itself; any other ID is appended after
    ''' "campaign/goto/". Process.Start hands the address to the shell's default handler.
    ''' </summary>
    Public Sub clickVisitWebsiteButton(sender As Object, e As EventArgs) Handles pnl_VisitWebsite.Click, lbl_VisitWebsite.Click
        Dim default_url As String = LocalVariables.BaseUrl
        If LocalVariables.splashscreen_URL_ID <> "default_homepage" Then default_url = LocalVariables.BaseUrl + "campaign/goto/" + LocalVariables.splashscreen_URL_ID
        Process.Start(default_url)
    End Sub

    ''' <summary>
    ''' The timer is stopped while the confirmation box is open, so the countdown pauses; answering
    ''' No resumes it from the same width.
    ''' </summary>
    Private Sub clickCloseButton(sender As Object, e As EventArgs) Handles pnl_Close.Click, lbl_Close.Click
        Timer1.Stop()
        Dim confirmation As MsgBoxResult = MsgBox("Are you sure to close the application?", MsgBoxStyle.YesNo)
        If confirmation = MsgBoxResult.No Then Timer1.Start()
        If confirmation = MsgBoxResult.Yes Then
            Timer1.Enabled = False
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Width - 1 and Height - 1 are used because DrawRectangle covers one pixel more than its size.
    ''' Example: a 40x40 panel gets a rectangle covering pixels 0 to 39.
    ''' </summary>
    Private Sub pnl_AppStart_Border(sender As Object, e As PaintEventArgs) Handles pnl_AppStart.Paint
        e.Graphics.DrawRectangle(border_pen, New Rectangle(0, 0, pnl_AppStart.Width - 1, pnl_AppStart.Height - 1))
    End Sub

    Private Sub pnl_VisitWebsite_Border(sender As Object, e As PaintEventArgs) Handles pnl_VisitWebsite.Paint
        e.Graphics.DrawRectangle(border_pen, New Rectangle(0, 0, pnl_VisitWebsite.Width - 1, pnl_VisitWebsite.Height - 1))
    End Sub

    Private Sub pnl_Close_Border(sender As Object, e As PaintEventArgs) Handles pnl_Close.Paint
        e.Graphics.DrawRectangle(border_pen, New Rectangle(0, 0, pnl_Close.Width - 1, pnl_Close.Height - 1))
    End Sub

    Private Sub pnl_Adv_Border(sender As Object, e As PaintEventArgs) Handles pnl_Adv.Paint
        e.Graphics.DrawRectangle(border_pen, New Rectangle(0, 0, pnl_Adv.Width - 1, pnl_Adv.Height - 1))
    End Sub

    ''' <summary>
    ''' Draws the same one-pixel outline around the whole borderless form.
    ''' </summary>
    Private Sub Splashcreen_Paint(sender As Object, e As PaintEventArgs) Handles MyBase.Paint
        e.Graphics.DrawRectangle(border_pen, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
    End Sub

    Private Sub pnl_progressBar_Paint(sender As Object, e As PaintEventArgs) Handles pnl_progressBar.Paint
        e.Graphics.DrawRectangle(border_pen, New Rectangle(0, 0, pnl_progressBar.Width - 1, pnl_progressBar.Height - 1))
    End Sub

End Class
