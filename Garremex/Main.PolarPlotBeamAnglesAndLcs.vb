Imports libcore.GlobalFunctions
Imports Garremex.GlobalValueExtensions
Imports libcore.GlobalVariables

Imports libevaluation
Imports libevaluation.Evaluation

Imports libvisualization
Imports libvisualization.Visualization

Imports libcalculation
Imports libcalculation.Calculation

Imports libcore
Imports libcore.CoreVariables

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    'GlobalLanguage Classes

#Region "PolarPlot3D"


#Region "Set Language"

    ''' <summary>
    ''' Sets all captions on the polar plot window from the current language strings. The menu items
    ''' and the matching buttons share the same camera strings, so both stay in step when the
    ''' language changes.
    ''' </summary>
    Private Sub setPolarPlotFormLanguage()
        With PolarPlot3DWindow
            .Text = GlobalLanguage.POLARPLOT_FORM_TITLE.Trim()
            .lbl_Title.Text = GlobalLanguage.POLARPLOT_FORM_TITLE.Trim()
            ' The file name is read at the time of the call, so the label only changes when this
            ' method or refresh_3D_PolarPlot runs again.
            .lbl_Filename.Text = GlobalLanguage.POLARPLOT_FILENAME.Trim() & ": " & GlobalVariables.Filename.Trim()
            .tsmi_File.Text = GlobalLanguage.POLARPLOT_MENUITEM_FILE.Trim().ToUpper()
            .tsmi_Export.Text = GlobalLanguage.POLARPLOT_MENUITEM_EXPORT.Trim()
            .tsmi_Close.Text = GlobalLanguage.POLARPLOT_MENUITEM_CLOSE.Trim()
            .tsmi_View.Text = GlobalLanguage.POLARPLOT_MENUITEM_VIEW.Trim().ToUpper()
            .tsmi_Refresh.Text = GlobalLanguage.POLARPLOT_MENUITEM_REFRESH.Trim().ToUpper()
            ' Each camera caption gets a fixed suffix giving the view direction as a C-plane and
            ' gamma angle pair; the suffix is not translated. For example, the bottom view is C0
            ' at G0 and the top view is C0 at G180.
            .tsmi_BackCam.Text = GlobalLanguage.POLARPLOT_MENUITEM_BACKCAM.Trim() & " (C180 - G90)"
            .tsmi_FrontCam.Text = GlobalLanguage.POLARPLOT_MENUITEM_FRONTCAM.Trim() & " (C0 - G90)"
            .tsmi_LeftCam.Text = GlobalLanguage.POLARPLOT_MENUITEM_LEFTCAM.Trim() & " (C270 - G90)"
            .tsmi_RightCam.Text = GlobalLanguage.POLARPLOT_MENUITEM_RIGHTCAM.Trim() & " (C90 - G90)"
            .tsmi_TopCam.Text = GlobalLanguage.POLARPLOT_MENUITEM_TOPCAM.Trim() & " (C0 - G180)"
            .tsmi_BottomCam.Text = GlobalLanguage.POLARPLOT_MENUITEM_BOTTOMCAM.Trim() & " (C0 - G0)"
            .tsmi_Repres.Text = GlobalLanguage.POLARPLOT_MENUITEM_VIEWREPRES.Trim()
            .tsmi_CameraPos.Text = GlobalLanguage.POLARPLOT_MENUITEM_VIEWCAMERAPOS.Trim()
            .tsmi_ViewDots.Text = GlobalLanguage.POLARPLOT_MENUITEM_VIEWRDOTS.Trim()
            .tsmi_ViewSurface.Text = GlobalLanguage.POLARPLOT_MENUITEM_VIEWSURFACE.Trim()
            .tsmi_ViewFrame.Text = GlobalLanguage.POLARPLOT_MENUITEM_VIEWFRAME.Trim()
            .tsmi_ViewGrid.Text = GlobalLanguage.POLARPLOT_MENUITEM_VIEWGRID.Trim()
            .grp_CameraMove.Text = GlobalLanguage.POLARPLOT_MENUITEM_GROUPCAMERAMOVE.Trim()
            .grp_CameraPos.Text = GlobalLanguage.POLARPLOT_MENUITEM_GROUPCAMERAPOS.Trim()
            .grp_Zoom.Text = GlobalLanguage.POLARPLOT_MENUITEM_VIEWZOOM.Trim()
            .btn_ZoomIn.Text = GlobalLanguage.POLARPLOT_MENUITEM_ZOOMIN.Trim()
            .btn_ZoomOut.Text = GlobalLanguage.POLARPLOT_MENUITEM_ZOOMOUT.Trim()
            .btn_BackView.Text = GlobalLanguage.POLARPLOT_MENUITEM_BACKCAM.Trim() & " (C180 - G90)"
            .btn_FrontView.Text = GlobalLanguage.POLARPLOT_MENUITEM_FRONTCAM.Trim() & " (C0 - G90)"
            .btn_LeftView.Text = GlobalLanguage.POLARPLOT_MENUITEM_LEFTCAM.Trim() & " (C270 - G90)"
            .btn_RightView.Text = GlobalLanguage.POLARPLOT_MENUITEM_RIGHTCAM.Trim() & " (C90 - G90)"
            .btn_TopView.Text = GlobalLanguage.POLARPLOT_MENUITEM_TOPCAM.Trim() & " (C0 - G180)"
            .btn_BottomView.Text = GlobalLanguage.POLARPLOT_MENUITEM_BOTTOMCAM.Trim() & " (C0 - G0)"
        End With
    End Sub

#End Region

#Region "Event Handler"

    ''' <summary>
    ''' Wires the polar plot menu items to handlers in this class through lambdas. AddHandler adds a
    ''' new delegate on each call, so it runs once per window instance.
    ''' </summary>
    Private Sub addPolarPlotEventHandlers()
        Static handlersTarget As Object
        If handlersTarget Is PolarPlot3DWindow Then Exit Sub
        handlersTarget = PolarPlot3DWindow
        With PolarPlot3DWindow
            AddHandler .tsmi_Refresh.Click, Sub() refresh_3D_PolarPlot()
            AddHandler .tsmi_ExportDiagram.Click, Sub() export_3D_PolarPlot_Diagram()
            AddHandler .tsmi_Close.Click, Sub() closePolarPlotForm()
        End With
    End Sub

    ''' <summary>
    ''' Tears the window down in a fixed order: the GL control first, then the form is closed and
    ''' disposed. The PolarPlot3DWindow field still points at the disposed form afterwards, so a new
    ''' instance is needed before the window can be shown again.
    ''' </summary>
    Private Sub closePolarPlotForm()
        With PolarPlot3DWindow
            .GlControl1.Dispose()
            .Close()
            .Dispose()
        End With
    End Sub

#End Region

#Region "Set Style"

    ''' <summary>
    ''' Copies the shared window chrome (icons for the minimize, maximize, normalize and close
    ''' panels, hover colors, border and header colors) onto the polar plot form. This gives it the
    ''' same look as the other analysis windows.
    ''' </summary>
    Private Sub addPolatPlotFormStyle()
        With PolarPlot3DWindow
            .ControlPanel_MinimizePanel_Icon = ControlPanel_MinimizePanel_Icon
            .ControlPanel_MaximazePanel_Icon = ControlPanel_MaximazePanel_Icon
            .ControlPanel_NormalizePanel_Icon = ControlPanel_NormalizePanel_Icon
            .ControlPanel_ClosePanel_Icon = ControlPanel_ClosePanel_Icon
            .ControlPanel_BackgroundColor_ClosePanel_Hover = ControlPanel_BackgroundColor_ClosePanel_Hover
            .ControlPanel_BackgroundColor_MinMaxNormPanel_Hover = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
            .WindowForm_BorderColor = WindowBorderColor
            .WindowForm_HeaderColor = WindowHeaderColor
        End With
    End Sub

#End Region

#Region "Visualization"

    ''' <summary>
    ''' Sends the symmetrized intensity data and the two beam axis positions to the plot. The data
    ''' is then transformed and a repaint is requested.
    ''' </summary>
    Private Sub addIntDistrTo3DPolarPlot()
        Dim beamAngleCalculation As New BeamAngle
        Dim CBCP As New BeamAngle.Centroid
        ' The inputs are Shared members of BeamAngle, set through the type name. They are assigned
        ' before getCentroidAxis runs, so the centroid is taken from the current symmetrized
        ' tables and MBCP.
        BeamAngle.O_HorizontalAngles = Symmetrized_H
        BeamAngle.O_VerticalAngles = Symmetrized_V
        BeamAngle.O_IntDistr = Symmetrized_IntDistrTable
        BeamAngle.O_maxInt = MBCP
        ' Only the first two elements of the returned array are used below, as the angle pair of
        ' the centroid axis.
        Dim selectedAnglePosOfCBCP As Double() = CBCP.getCentroidAxis()

        With PolarPlot3DWindow
            .O_HorizontalAngles = Symmetrized_H
            .O_VerticalAngles = Symmetrized_V
            .O_IntDistr = Symmetrized_IntDistrTable
            .O_MBCP = MBCP
            ' New two-element arrays are built from the values, so the plot holds its own angle
            ' pairs instead of sharing LocationOfMBCP or the centroid result array.
            .anglePositionOfMBCP = New Double() {LocationOfMBCP(0), LocationOfMBCP(1)}
            .anglePositionOfCBCP = New Double() {selectedAnglePosOfCBCP(0), selectedAnglePosOfCBCP(1)}
            ' transformIntDistr must run after all O_ inputs are set. Invalidate only queues a
            ' repaint, so the GL control draws the transformed data on its next paint.
            .transformIntDistr()
            .GlControl1.Invalidate()
        End With
    End Sub

    ''' <summary>
    ''' Default view state: the environment setting is passed to the window and surface rendering is
    ''' checked.
    ''' </summary>
    Private Sub setPolarPlotDefaultProperties()
        With PolarPlot3DWindow
            .app_enviroment = LocalVariables.AppEnviroment
            .tsmi_ViewSurface.Checked = True
        End With
    End Sub

    ''' <summary>
    ''' Show comes before BringToFront so an existing hidden window is raised above Main. Invalidate
    ''' then forces a fresh GL frame.
    ''' </summary>
    Private Sub showPolarPlotForm()
        With PolarPlot3DWindow
            .Show()
            .BringToFront()
            .GlControl1.Invalidate()
        End With
    End Sub

    ''' <summary>
    ''' Refresh re-reads the current file name and rebuilds the plot data from the current
    ''' symmetrized tables, so the window follows whichever file is now active.
    ''' </summary>
    Private Sub refresh_3D_PolarPlot()
        With PolarPlot3DWindow
            .lbl_Filename.Text = GlobalLanguage.POLARPLOT_FILENAME.Trim() & ": " & GlobalVariables.Filename.Trim()
            addIntDistrTo3DPolarPlot()
            .GlControl1.Invalidate()
        End With
    End Sub

    ''' <summary>
    ''' Exports the current GL control contents through ExportGlControl.
    ''' </summary>
    Private Sub export_3D_PolarPlot_Diagram()
        ExportGlControl(PolarPlot3DWindow.GlControl1)
    End Sub

#End Region

#End Region

    ''' <summary>
    ''' One handler serves the lamp, indoor and flood menu entries, so all three open the same
    ''' window with the same calculation.
    ''' </summary>
    Private Sub tsmi_angles_and_lumens(sender As Object, e As EventArgs) Handles tsmi_Lamp_AnglesAndLumens.Click, tsmi_Indoor_AnglesAndLumens.Click, tsmi_Flood_AnglesAndLumens.Click
        showBeamAndFieldAnglesForm()
    End Sub

    ''' <summary>
    ''' The order is license check, instance renewal, loaded-file check, then styling, events,
    ''' language, show and calculation. Any failed check exits before the form is touched further.
    ''' </summary>
    Private Sub showBeamAndFieldAnglesForm()
        If LicenseManager.hasUserFullLicense() <> True Then
            LicenseManager.setUserNotHaveLicense()
            Exit Sub
        End If

        ' A closed form is disposed, so a new instance is created here before any property is set.
        If form_BeamAndFieldAngles.IsDisposed() Then
            form_BeamAndFieldAngles = New BeamAngles_FORM_V2
        End If

        If Not Is_There_File_Succesfully_Loaded() Then
            ThereIsNoLoadedFile()
            Exit Sub
        End If

        setBeamAndFieldAngleFormDesign()
        setBeamAndFieldAngleClickEvents()
        setBeamAndFieldAngleLanguage()
        ' The form is shown before calcBeamAndFieldAngle runs, so the progress placeholders set
        ' just before are visible while the calculation is pending.
        showBeamAndFieldAngleForm()
        calcBeamAndFieldAngle()
    End Sub

    Private Sub showBeamAndFieldAngleForm()
        form_BeamAndFieldAngles.Show()
    End Sub

    ''' <summary>
    ''' Applies the window chrome to the beam and field form. Unlike the polar plot, only the
    ''' minimize and close icons are passed.
    ''' </summary>
    Private Sub setBeamAndFieldAngleFormDesign()
        With form_BeamAndFieldAngles
            .WindowForm_HeaderColor = WindowHeaderColor
            .ControlPanel_ClosePanel_Icon = ControlPanel_ClosePanel_Icon
            .ControlPanel_MinimizePanel_Icon = ControlPanel_MinimizePanel_Icon
            .ControlPanel_BackgroundColor_ClosePanel_Hover = ControlPanel_BackgroundColor_ClosePanel_Hover
            .ControlPanel_BackgroundColor_MinMaxNormPanel_Hover = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
            .WindowForm_BorderColor = WindowBorderColor
        End With
    End Sub

    ''' <summary>
    ''' Hooks the form's Refresh menu item to a recalculation through a lambda.
    ''' </summary>
    Private Sub setBeamAndFieldAngleClickEvents()
        Static handlersTarget As Object
        If handlersTarget Is form_BeamAndFieldAngles Then Exit Sub
        handlersTarget = form_BeamAndFieldAngles
        With form_BeamAndFieldAngles
            AddHandler .tsmi_Refresh.Click, Sub() clickRefreshBeamAndFieldAngle()
        End With
    End Sub

    ''' <summary>
    ''' Sets the static titles and puts the progress text into every value label. Each label's
    ''' Refresh paints it at once, instead of waiting for the message loop, so the placeholders
    ''' appear before the calculation that follows.
    ''' </summary>
    Private Sub setBeamAndFieldAngleLanguage()
        With form_BeamAndFieldAngles
            .Text = GlobalLanguage.BEAMANDFIELD_FORM_TITLE.Trim()
            .lbl_Title.Text = GlobalLanguage.BEAMANDFIELD_FORM_TITLE.Trim()
            .tsmi_Refresh.Text = GlobalLanguage.BEAMANDFIELD_MENUITEM_REFRESH.Trim().ToUpper()
            .tsmi_File.Text = GlobalLanguage.BEAMANDFIELD_MENUITEM_FILE.Trim().ToUpper()
            .tsmi_Close.Text = GlobalLanguage.BEAMANDFIELD_MENUITEM_CLOSE.Trim()
            .lbl_FileName.Text = GlobalLanguage.BEAMANDFIELD_FILENAME_TITLE.Trim() & ": " & GlobalVariables.Filename
            .lbl_FileName.Refresh()
            ' Title texts end with " =" so that the value placed beside them reads as an equation.
            .lbl_CentroidAzimuthTitle.Text = GlobalLanguage.BEAMANDFIELD_CENTROID_AZIMUTH_TITLE.Trim() & " ="
            .lbl_CentroidElevationTitle.Text = GlobalLanguage.BEAMANDFIELD_CENTROID_ELEVATION_TITLE.Trim() & " ="
            .lbl_CentreBeamIntensityTitle.Text = GlobalLanguage.BEAMANDFIELD_CENTRE_BEAM_INTENSITY_TITLE.Trim() & " ="
            .lbl_CentroidAzimuthValue.Text = GlobalLanguage.BEAMANDFIELD_PROGRESS_LABEL.Trim
            .lbl_CentroidElevationValue.Text = GlobalLanguage.BEAMANDFIELD_PROGRESS_LABEL.Trim
            .lbl_CentreBeamIntensityValue.Text = GlobalLanguage.BEAMANDFIELD_PROGRESS_LABEL.Trim
            .lbl_CentroidAzimuthValue.Refresh()
            .lbl_CentroidElevationValue.Refresh()
            .lbl_CentreBeamIntensityValue.Refresh()
            .lbl_BeamEllipseLongAxisTitle.Text = GlobalLanguage.BEAMANDFIELD_ELLIPSE_LONGAXIS_TITLE.Trim() & " ="
            .lbl_BeamEllipseShortAxisTitle.Text = GlobalLanguage.BEAMANDFIELD_ELLIPSE_SHORTAXIS_TITLE.Trim() & " ="
            .lbl_BeamAxisLengthDifferenceTitle.Text = GlobalLanguage.BEAMANDFIELD_AXIS_LENGTH_DIFFERENCE_TITLE.Trim() & " ="
            .lbl_DeclaredBeamAngleTitle.Text = GlobalLanguage.BEAMANDFIELD_DECLARED_BEAM_ANGLE_TITLE.Trim() & " ="
            .lbl_BeamLumenTitle.Text = GlobalLanguage.BEAMANDFIELD_BEAM_LUMEN_TITLE.Trim() & " ="
            .lbl_BeamEllipseLongAxisValue.Text = GlobalLanguage.BEAMANDFIELD_PROGRESS_LABEL.Trim()
            .lbl_BeamEllipseShortAxisValue.Text = GlobalLanguage.BEAMANDFIELD_PROGRESS_LABEL.Trim()
            .lbl_BeamAxisLengthDifferenceValue.Text = GlobalLanguage.BEAMANDFIELD_PROGRESS_LABEL.Trim()
            .lbl_DeclaredBeamAngleValue.Text = GlobalLanguage.BEAMANDFIELD_PROGRESS_LABEL.Trim()
            .lbl_BeamLumenValue.Text = GlobalLanguage.BEAMANDFIELD_PROGRESS_LABEL.Trim()
            .lbl_BeamEllipseLongAxisValue.Refresh()
            .lbl_BeamEllipseShortAxisValue.Refresh()
            .lbl_BeamAxisLengthDifferenceValue.Refresh()
            .lbl_DeclaredBeamAngleValue.Refresh()
            .lbl_BeamLumenValue.Refresh()
            .lbl_FieldEllipseLongAxisTitle.Text = GlobalLanguage.BEAMANDFIELD_ELLIPSE_LONGAXIS_TITLE.Trim() & " ="
            .lbl_FieldEllipseShortAxisTitle.Text = GlobalLanguage.BEAMANDFIELD_ELLIPSE_SHORTAXIS_TITLE.Trim() & " ="
            .lbl_FieldAxisLengthDifferenceTitle.Text = GlobalLanguage.BEAMANDFIELD_AXIS_LENGTH_DIFFERENCE_TITLE.Trim() & " ="
            .lbl_DeclaredFieldAngleTitle.Text = GlobalLanguage.BEAMANDFIELD_DECLARED_FIELD_ANGLE_TITLE.Trim() & " ="
            .lbl_FieldEllipseLongAxisValue.Text = GlobalLanguage.BEAMANDFIELD_PROGRESS_LABEL.Trim()
            .lbl_FieldEllipseShortAxisValue.Text = GlobalLanguage.BEAMANDFIELD_PROGRESS_LABEL.Trim()
            .lbl_FieldAxisLengthDifferenceValue.Text = GlobalLanguage.BEAMANDFIELD_PROGRESS_LABEL.Trim()
            .lbl_DeclaredFieldAngleValue.Text = GlobalLanguage.BEAMANDFIELD_PROGRESS_LABEL.Trim()
            .lbl_FieldLumenValue.Text = GlobalLanguage.BEAMANDFIELD_PROGRESS_LABEL.Trim()
            .lbl_FieldEllipseLongAxisValue.Refresh()
            .lbl_FieldEllipseShortAxisValue.Refresh()
            .lbl_FieldAxisLengthDifferenceValue.Refresh()
            .lbl_DeclaredFieldAngleValue.Refresh()
            .lbl_FieldLumenValue.Refresh()
        End With
    End Sub

    ''' <summary>
    ''' Re-applies the captions and placeholders first, so stale results are cleared from view, then
    ''' recalculates for the current file.
    ''' </summary>
    Private Sub clickRefreshBeamAndFieldAngle()
        setBeamAndFieldAngleLanguage()
        calcBeamAndFieldAngle()
    End Sub

    ''' <summary>
    ''' Returns True only when at least one cell of the opened files grid is selected and
    ''' FILE_STATUS is True. For example, a loaded file with no selected row gives False.
    ''' </summary>
    Private Function Is_There_File_Succesfully_Loaded() As Boolean
        If OpenedFilesDataGridView.GetCellCount(DataGridViewElementStates.Selected) > 0 And FILE_STATUS = True Then
            Is_There_File_Succesfully_Loaded = True
        Else
            Is_There_File_Succesfully_Loaded = False
        End If
    End Function

    ''' <summary>
    ''' Shared handler for the toolbar button and the outdoor menu item. After the license and file
    ''' checks, the setup steps run in an order that matters. Style is set before the grid is
    ''' filled. Grid styling comes after FillLCSDataGridView because it indexes Rows(0). The form is
    ''' shown last.
    ''' </summary>
    Private Sub Evolution_LCS_Click(sender As Object, e As EventArgs) Handles tsb_BUG_rating.Click, tsmi_Outdoor_BUG.Click
        If LicenseManager.hasUserFullLicense() <> True Then
            LicenseManager.setUserNotHaveLicense()
            Exit Sub
        End If

        If LCS_Evolution.IsDisposed() Then
            LCS_Evolution = New libevaluation.LCS_evolution
        End If

        If Is_There_File_Succesfully_Loaded() Then
            set_BUGrating_language()
            Add_LCSDiagram_Handlers()
            ' Set_LCSDiagram_Style also reads the picture box size, so it must run on the current
            ' window instance before any paint happens.
            Set_LCSDiagram_Style()
            Set_Parameters_For_LCS_DataGridView()
            set_LCS_defalt_calc_parameters()
            FillLCSDataGridView()
            Set_LCSDataGridview_Style()
            Set_LCSDiagram_Parameters()
            ' Showing the form triggers the first Paint, which runs the handlers added in
            ' Add_LCSDiagram_Handlers.
            LCS_Evolution.Show()
        Else
            ThereIsNoLoadedFile()
        End If

    End Sub

    ''' <summary>
    ''' Applies the language strings to the rating window; menu captions are upper-cased and
    ''' sub-menu captions are only trimmed.
    ''' </summary>
    Private Sub set_BUGrating_language()

        With LCS_Evolution
            .Text = GlobalLanguage.LCS_DIAGRAM_TITLE.Trim()
            .lbl_Title.Text = GlobalLanguage.LCS_DIAGRAM_TITLE.Trim()
            .FILE_MENUITEM.Text = GlobalLanguage.LCS_DIAGRAM_MENUITEM1.ToUpper.Trim
            .VIEW_MENUITEM.Text = GlobalLanguage.LCS_DIAGRAM_MENUITEM2.ToUpper.Trim
            .REFRESH_MENUITEM.Text = GlobalLanguage.LCS_DIAGRAM_MENUITEM3.ToUpper.Trim
            .tsmi_Calculation.Text = GlobalLanguage.LCS_DIAGRAM_MENUITEM4.ToUpper.Trim
            .Export_SUBMENUITEM.Text = GlobalLanguage.LCS_DIAGRAM_SUBMENUITEM1.Trim
            .Close_SUBMENUITEM.Text = GlobalLanguage.LCS_DIAGRAM_SUBMENUITEM2.Trim
            .ExportDiagram_SUBMENUITEM.Text = GlobalLanguage.LCS_DIAGRAM_SUBMENUITEM3.Trim
            .ToClipboard_SUBMENUITEM.Text = GlobalLanguage.LCS_DIAGRAM_SUBMENUITEM4.Trim
            .ToCSVfile_SUBMENUITEM.Text = GlobalLanguage.LCS_DIAGRAM_SUBMENUITEM5.Trim
            .ToTXTfile_SUBMENUITEM.Text = GlobalLanguage.LCS_DIAGRAM_SUBMENUITEM6.Trim
            .Properties_SUBMENUITEM.Text = GlobalLanguage.LCS_DIAGRAM_SUBMENUITEM7.Trim
            .tsmi_calc_acc_US_mounting.Text = GlobalLanguage.LCS_DIAGRAM_SUBMENUITEM8.Trim
            .tsmi_calc_acc_EU_mounting.Text = GlobalLanguage.LCS_DIAGRAM_SUBMENUITEM9.Trim
            .BUG_LBL.Text = GlobalLanguage.LCS_DIAGRAM_LABEL1.Trim & ":"
            .subInf_LBL.Text = GlobalLanguage.LCS_DIAGRAM_LABEL2.Trim
        End With

    End Sub

    ''' <summary>
    ''' Two Paint handlers go on the same picture box. Delegates run in the order they were added,
    ''' so DrawLCSDiagramValue runs before DrawLCSDiagram on every paint.
    ''' </summary>
    Private Sub Add_LCSDiagram_Handlers()
        If lcsHandlersOwner Is LCS_Evolution Then Exit Sub
        lcsHandlersOwner = LCS_Evolution
        AddHandler LCS_Evolution.LCSDiagram_PictureBox.Paint, AddressOf LCS_Diagram.DrawLCSDiagramValue
        AddHandler LCS_Evolution.LCSDiagram_PictureBox.Paint, AddressOf LCS_Diagram.DrawLCSDiagram
        ' The remaining items are routed through lambdas to handlers in this class: refresh,
        ' properties, diagram export, and table export to clipboard, CSV or TXT.
        AddHandler LCS_Evolution.REFRESH_MENUITEM.Click, Sub() LCS_Evolution_Refresh_ClickEvent()
        AddHandler LCS_Evolution.Properties_SUBMENUITEM.Click, Sub() LCS_Properties_ClickEvent()
        AddHandler LCS_Evolution.ExportDiagram_SUBMENUITEM.Click, Sub() LCS_ExportDiagram_ClickEvent()

        AddHandler LCS_Evolution.ToClipboard_SUBMENUITEM.Click, Sub() LCS_Evolution_Export_Clipboard()
        AddHandler LCS_Evolution.ToCSVfile_SUBMENUITEM.Click, Sub() LCS_Evolution_Export_CSVfile()
        AddHandler LCS_Evolution.ToTXTfile_SUBMENUITEM.Click, Sub() LCS_Evolution_Export_TXTfile()

        ' The EU and US mounting items each pick the mounting convention used for the calculation.
        AddHandler LCS_Evolution.tsmi_calc_acc_EU_mounting.Click, Sub() set_LCS_calc_EU_mounting()

        AddHandler LCS_Evolution.tsmi_calc_acc_US_mounting.Click, Sub() set_LCS_calc_US_mounting()

    End Sub

    ' The rating window instance that already has its handlers attached.
    Private lcsHandlersOwner As Object

    ''' <summary>
    ''' Passes the chrome settings to the form, then copies the stored diagram preferences into
    ''' LCS_Diagram. These cover which information to show, the colors, the fonts, and one fill
    ''' color per zone.
    ''' </summary>
    Private Sub Set_LCSDiagram_Style()

        LCS_Evolution.ControlPanel_MinimizePanel_Icon = ControlPanel_MinimizePanel_Icon
        LCS_Evolution.ControlPanel_ClosePanel_Icon = ControlPanel_ClosePanel_Icon
        LCS_Evolution.ControlPanel_BackgroundColor_ClosePanel_Hover = ControlPanel_BackgroundColor_ClosePanel_Hover
        LCS_Evolution.ControlPanel_BackgroundColor_MinMaxNormPanel_Hover = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
        LCS_Evolution.WindowForm_BorderColor = WindowBorderColor
        LCS_Evolution.WindowForm_HeaderColor = WindowHeaderColor

        ' The diagram size is copied once from the picture box, so a later resize of the box is
        ' not reflected until this method runs again.
        LCS_Diagram.Set_Diagram_Width = LCS_Evolution.LCSDiagram_PictureBox.Width
        LCS_Diagram.Set_Diagram_Height = LCS_Evolution.LCSDiagram_PictureBox.Height

        ' These four switches control which groups of labels (angles, areas, flux values, sides)
        ' the diagram draws.
        LCS_Diagram.Set_Show_AngleInformations = LCS_Diagram_ShowAngleInformations
        LCS_Diagram.Set_Show_AreaInformations = LCS_Diagram_ShowAreaInformations
        LCS_Diagram.Set_Show_ValueInformations = LCS_Diagram_ShowValueInformations
        LCS_Diagram.Set_Show_SideInformations = LCS_Diagram_ShowSideInformations

        LCS_Diagram.Set_BackGroundColor = LCS_Diagram_BackGroundColor
        LCS_Diagram.Set_FluxValues_BackgroundColor = LCS_Diagram_ValueBackGroundColor
        LCS_Diagram.Set_LinesColor = LCS_Diagram_LineColor

        LCS_Diagram.Set_AreaInformationFont = LCS_Diagram_AreaInformationFontType
        LCS_Diagram.Set_AreaInformationColor = LCS_Diagram_AreaInformationFontColor

        LCS_Diagram.Set_FluxValueInformationFont = LCS_Diagram_FluxValueInformationFontType
        LCS_Diagram.Set_FluxValueInformationColor = LCS_Diagram_FluxValueInformationFontColor

        LCS_Diagram.Set_SideInformationFont = LCS_Diagram_SideInformationFontType
        LCS_Diagram.Set_SideInformationColor = LCS_Diagram_SideInformationFontColor

        LCS_Diagram.Set_AngleInformationFont = LCS_Diagram_AngleInformationFontType
        LCS_Diagram.Set_AngleInformationColor = LCS_Diagram_AngleInformationFontColor

        ' The ten zone fill colors are passed one to one, from the LCS_*_FillColor values to the
        ' matching Set_*_BackGroundColor property.
        LCS_Diagram.Set_FL_BackGroundColor = LCS_FL_FillColor
        LCS_Diagram.Set_FM_BackGroundColor = LCS_FM_FillColor
        LCS_Diagram.Set_FH_BackGroundColor = LCS_FH_FillColor
        LCS_Diagram.Set_FVH_BackGroundColor = LCS_FVH_FillColor

        LCS_Diagram.Set_BL_BackGroundColor = LCS_BL_FillColor
        LCS_Diagram.Set_BM_BackGroundColor = LCS_BM_FillColor
        LCS_Diagram.Set_BH_BackGroundColor = LCS_BH_FillColor
        LCS_Diagram.Set_BVH_BackGroundColor = LCS_BVH_FillColor

        LCS_Diagram.Set_UL_BackGroundColor = LCS_UL_FillColor
        LCS_Diagram.Set_UH_BackGroundColor = LCS_UH_FillColor

    End Sub

    ''' <summary>
    ''' Styles the rating table as a read-only grid. Column headers and row headers are hidden, so
    ''' the first row and the first column are made bold and grey to act as headers. The grid needs
    ''' at least one row, or Rows(0) throws.
    ''' </summary>
    Private Sub Set_LCSDataGridview_Style()

        With LCS_Evolution.LCS_DataGridView

            .BackgroundColor = SystemColors.Control
            .BorderStyle = BorderStyle.None

            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            ' AutoSize lets the height follow the rows, while the width is then fixed to 512
            ' pixels below.
            .AutoSize = True

            .ColumnHeadersVisible = False

            ' The first row is made 40 pixels high to fit wrapped header text. RowTemplate.Height
            ' affects only rows added afterwards, so rows filled earlier keep their height.
            .Rows(0).Height = 40

            .RowHeadersVisible = False

            .AllowUserToResizeRows = False

            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeColumns = False
            .AllowUserToOrderColumns = False

            ' A new Font is created on each call and shared by the first row and the first column
            ' styles.
            .Rows(0).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
            .Rows(0).DefaultCellStyle.BackColor = Color.FromArgb(234, 234, 234)

            .Columns(0).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
            .Columns(0).DefaultCellStyle.BackColor = Color.FromArgb(234, 234, 234)

            .Width = 512

            .MultiSelect = False

            .ReadOnly = True

            ' Wrapping is enabled so long cell texts break across lines instead of being clipped
            ' at the fixed width.
            .DefaultCellStyle.WrapMode = DataGridViewTriState.True

            .RowTemplate.Height = 20

        End With

    End Sub


End Class
