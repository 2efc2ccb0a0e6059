Imports libcore

''' <summary>
''' Settings panel whose fixed controls come from the designer part and whose isoline rows are built
''' at run time inside grpIsolines; values flow from GlobalVariables into the controls on load and
''' restore, and back from the controls into GlobalVariables on save.
''' </summary>
Public Class RoadwayIsoluxDiagram_CTRL

    ''' <summary>
    ''' Result text of the last Save_BTN, SaveAs_BTN or Restore_BTN call; it keeps its placeholder
    ''' until one of them runs.
    ''' </summary>
    Public EventMessageText As String = "Message is missing."
    ''' <summary>
    ''' Outcome of the last save or restore: 0 before any call, 1 on success, -1 when an exception
    ''' was caught.
    ''' </summary>
    Public EventMessageIndicator As Int16 = 0
    ''' <summary>
    ''' Source of every caption, including the remover button text that addNewIsolineSelector reads
    ''' directly.
    ''' </summary>
    Private ReadOnly GlobalLanguage As New libcore.GlobalLanguage

    Private Sub RoadwayIsoluxDiagram_CTRL_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        setLanguageFromGlobalLanguage()
        ' Fills every control from the shared settings, and rebuilds the isoline rows from
        ' scratch.
        setPropertiesFromGlobalVariables()
    End Sub

    ''' <summary>
    ''' Only caption texts change here; values and colours are set in
    ''' setPropertiesFromGlobalVariables. Each string is trimmed before use.
    ''' </summary>
    Private Sub setLanguageFromGlobalLanguage()
        'Başlıkların ayarlanması
        Me.grpDiagramInformations.Text = GlobalLanguage.ISOLUXDIAGRAM_DIAGRAM_INFORMATIONS.Trim
        Me.grpCalculationMethod.Text = GlobalLanguage.ISOLUXDIAGRAM_CALCULATION_METHOD.Trim
        Me.grpDiagramColors.Text = GlobalLanguage.ISOLUXDIAGRAM_DIAGRAM_COLORS.Trim
        Me.grpDiagramFonts.Text = GlobalLanguage.ISOLUXDIAGRAM_DIAGRAM_FONTS.Trim
        Me.grpIsolines.Text = GlobalLanguage.ISOLUXDIAGRAM_DIAGRAM_LINECOLORS.Trim

        'Genel bilgiler:
        Me.cbxShowMBCP.Text = GlobalLanguage.ISOLUXDIAGRAM_SHOW_MBCP_INFORMATIONS.Trim

        'Hesaplama-yönteminin ayarlanması
        Me.lblRangeOfDiagram.Text = GlobalLanguage.ISOLUXDIAGRAM_DIAGRAM_RANGE.Trim
        Me.lblMountingHeight.Text = GlobalLanguage.ISOLUXDIAGRAM_MH.Trim
        Me.lblUnitOfMountingHeight.Text = GlobalLanguage.ISOLUXDIAGRAM_UNIT_OF_MH.Trim

        'Renklerin ayarlanması
        Me.lblBgColor.Text = GlobalLanguage.ISOLUXDIAGRAM_BGCOLOR_TEXT.Trim
        Me.lblDiagramBgColor.Text = GlobalLanguage.ISOLUXDIAGRAM_DIAGRAM_BGCOLOR_TEXT.Trim
        Me.lblDiagramFrameColor.Text = GlobalLanguage.ISOLUXDIAGRAM_DIAGRAM_FRAMECOLOR_TEXT.Trim
        Me.lblMainLineColor.Text = GlobalLanguage.ISOLUXDIAGRAM_MAIN_LINECOLOR_TEXT.Trim
        Me.lblSubLineColor.Text = GlobalLanguage.ISOLUXDIAGRAM_SUB_LINECOLOR_TEXT.Trim
        Me.lblMBCPColor.Text = GlobalLanguage.ISOLUXDIAGRAM_MBCP_LINECOLOR_TEXT.Trim

        'Yazı-tiplerinin ayarlanması
        Me.lblFontStyle.Text = GlobalLanguage.ISOLUXDIAGRAM_FONT_STYLE_TEXT.Trim

        'Genel ayarlar
        Me.cbxShowHouseAndStreetSide.Text = GlobalLanguage.ISOLUXDIAGRAM_SHOW_HOUSESTREETSIDE_INFORMATIONS.Trim

        'İzgara çizgilerinin ayarlanması
        Me.btnAddIsoline.Text = GlobalLanguage.ISOLUXDIAGRAM_ADD_ISOLINE_TEXT.Trim

    End Sub

    Private Sub setPropertiesFromGlobalVariables()
        'Diyagram Hesaplama-yöntemi ayarlarının ayarlanması
        Me.nudMountingHeight.Value = CDec(GlobalVariables.RoadwayIsoluxDiagramProperty_MH)
        ' NumericUpDown throws ArgumentOutOfRangeException when a stored value lies outside its
        ' range, which is 1 to 10 here and 0.1 to the default maximum of 100 for the mounting
        ' height above.
        Me.nudRangeOfDiagram.Value = CDec(GlobalVariables.RoadwayIsoluxDiagramProperty_rangeOfMH)
        ' A selection shows only when the stored text equals "m" or "ft", the only items the
        ' designer adds.
        Me.cbxUnitOfMountingHeight.SelectedItem = GlobalVariables.RoadwayIsoluxDiagramProperty_unitOfMH

        'Renk ayarlarının ayarlanması
        Me.btnBgColor.BackColor = GlobalVariables.RoadwayIsoluxDiagramProperty_bgColor
        ' Each colour button shows its colour as BackColor, and savePropertiesIntoGlobalVariables
        ' reads that same BackColor back, so the button itself holds the colour until saving.
        Me.btnDiagramBgColor.BackColor = GlobalVariables.RoadwayIsoluxDiagramProperty_bgDiagramColor
        Me.btnMainLineColor.BackColor = GlobalVariables.RoadwayIsoluxDiagramProperty_mainLineColor
        Me.btnSubLineColor.BackColor = GlobalVariables.RoadwayIsoluxDiagramProperty_subLineColor
        Me.btnMBCPColor.BackColor = GlobalVariables.RoadwayIsoluxDiagramProperty_MBCPColor
        Me.btnDiagramFrameColor.BackColor = GlobalVariables.RoadwayIsoluxDiagramProperty_diagramFrameColor

        'Genel ayarlar
        Me.cbxShowMBCP.Checked = GlobalVariables.RoadwayIsoluxDiagramProperty_showPositionOfMBCP
        Me.cbxShowHouseAndStreetSide.Checked = GlobalVariables.RoadwayIsoluxDiagramProperty_showHouseAndStreetSide

        'Yazı-tipi ayarlarının ayarlanması
        Me.tbxFontStyleValue.Font = GlobalVariables.RoadwayIsoluxDiagramProperty_fontStyle
        ' The text box carries the chosen Font itself, both as a preview and as the value read
        ' back on save; its text shows only the family name.
        Me.tbxFontStyleValue.Text = GlobalVariables.RoadwayIsoluxDiagramProperty_fontStyle.FontFamily.Name
        Me.btnFontsColor.BackColor = GlobalVariables.RoadwayIsoluxDiagramProperty_fontColor

        'Izgara çizgilerinin ayarlanması
        removeAllIsolineSelector()
        ' The existing rows were cleared first, so reloading does not stack rows. Colours are read
        ' at the same index as values, so the colour array must be at least as long as the value
        ' array.
        Dim contourLines As Double() = GlobalVariables.RoadwayIsoluxDiagramProperty_contourLines
        Dim contourColors As Color() = GlobalVariables.RoadwayIsoluxDiagramProperty_contourLineColors
        ' Rows get IDs 1, 2, 3 and so on in array order, and only the first row gets no remove
        ' button.
        For i As Integer = 0 To contourLines.Length - 1
            addNewIsolineSelector(contourLines(i), contourColors(i))
        Next i
    End Sub

    ''' <summary>
    ''' This is the pattern used by every fixed colour button: the shared ColorDialogBox opens with
    ''' custom colours and a help button, and only OK changes the button's colour. Cancel leaves it
    ''' as it was.
    ''' </summary>
    Private Sub btnBgColor_Click(sender As Object, e As EventArgs) Handles btnBgColor.Click
        'ColorDialog ayarların yapılması.
        ColorDialogBox.AllowFullOpen = True             'Kullanıcıya özel renk oluşturmaya müsaade et.
        ColorDialogBox.ShowHelp = True                  'Yardım butonu görüntülenecek mi?


        If (ColorDialogBox.ShowDialog() = DialogResult.OK) Then   'ColorDialog Penceresini göster.
            btnBgColor.BackColor = ColorDialogBox.Color
        End If
    End Sub

    Private Sub btnDiagramBgColor_Click(sender As Object, e As EventArgs) Handles btnDiagramBgColor.Click
        'ColorDialog ayarların yapılması.
        ColorDialogBox.AllowFullOpen = True             'Kullanıcıya özel renk oluşturmaya müsaade et.
        ColorDialogBox.ShowHelp = True                  'Yardım butonu görüntülenecek mi?


        If (ColorDialogBox.ShowDialog() = DialogResult.OK) Then   'ColorDialog Penceresini göster.
            btnDiagramBgColor.BackColor = ColorDialogBox.Color
        End If
    End Sub
    ''' <summary>
    ''' Frame colour, with the same dialog pattern as btnBgColor_Click.
    ''' </summary>
    Private Sub btnDiagramFrameColor_Click(sender As Object, e As EventArgs) Handles btnDiagramFrameColor.Click
        'ColorDialog ayarların yapılması.
        ColorDialogBox.AllowFullOpen = True             'Kullanıcıya özel renk oluşturmaya müsaade et.
        ColorDialogBox.ShowHelp = True                  'Yardım butonu görüntülenecek mi?


        If (ColorDialogBox.ShowDialog() = DialogResult.OK) Then   'ColorDialog Penceresini göster.
            btnDiagramFrameColor.BackColor = ColorDialogBox.Color
        End If
    End Sub
    Private Sub btnMainLineColor_Click(sender As Object, e As EventArgs) Handles btnMainLineColor.Click
        'ColorDialog ayarların yapılması.
        ColorDialogBox.AllowFullOpen = True             'Kullanıcıya özel renk oluşturmaya müsaade et.
        ColorDialogBox.ShowHelp = True                  'Yardım butonu görüntülenecek mi?


        If (ColorDialogBox.ShowDialog() = DialogResult.OK) Then   'ColorDialog Penceresini göster.
            btnMainLineColor.BackColor = ColorDialogBox.Color
        End If
    End Sub
    Private Sub btnSubLineColor_Click(sender As Object, e As EventArgs) Handles btnSubLineColor.Click
        'ColorDialog ayarların yapılması.
        ColorDialogBox.AllowFullOpen = True             'Kullanıcıya özel renk oluşturmaya müsaade et.
        ColorDialogBox.ShowHelp = True                  'Yardım butonu görüntülenecek mi?


        If (ColorDialogBox.ShowDialog() = DialogResult.OK) Then   'ColorDialog Penceresini göster.
            btnSubLineColor.BackColor = ColorDialogBox.Color
        End If
    End Sub
    Private Sub btnMBCPColor_Click(sender As Object, e As EventArgs) Handles btnMBCPColor.Click
        'ColorDialog ayarların yapılması.
        ColorDialogBox.AllowFullOpen = True             'Kullanıcıya özel renk oluşturmaya müsaade et.
        ColorDialogBox.ShowHelp = True                  'Yardım butonu görüntülenecek mi?


        If (ColorDialogBox.ShowDialog() = DialogResult.OK) Then   'ColorDialog Penceresini göster.
            btnMBCPColor.BackColor = ColorDialogBox.Color
        End If
    End Sub

    ''' <summary>
    ''' Copies the controls into GlobalVariables only, without persisting them. Any exception from
    ''' the copy becomes the error message and indicator -1.
    ''' </summary>
    Public Sub Save_BTN()
        Try
            savePropertiesIntoGlobalVariables()

            EventMessageText = GlobalLanguage.OPERATION_MESSAGE_1
            EventMessageIndicator = 1
        Catch ex As Exception
            EventMessageText = GlobalLanguage.ERROR_MESSAGE_1
            EventMessageIndicator = -1
        End Try

    End Sub

    ''' <summary>
    ''' Does the same copy as Save_BTN and then persists through DefaultControls.SaveProperties. If
    ''' the copy throws, nothing is persisted.
    ''' </summary>
    Public Sub SaveAs_BTN()
        Try
            savePropertiesIntoGlobalVariables()

            'Değişkenlerin saklanması:
            DefaultControls.SaveProperties.saveRoadwayIsoluxDiagramProperties()

            EventMessageText = GlobalLanguage.OPERATION_MESSAGE_2
            EventMessageIndicator = 1
        Catch ex As Exception
            EventMessageText = GlobalLanguage.ERROR_MESSAGE_2
            EventMessageIndicator = -1
        End Try
    End Sub

    ''' <summary>
    ''' The isoline rows are read last, through getIsolineValuesAndColors, which sorts them before
    ''' storing.
    ''' </summary>
    Private Sub savePropertiesIntoGlobalVariables()
        'Diyagram ayalarının kaydedilmesi
        GlobalVariables.RoadwayIsoluxDiagramProperty_MH = CDbl(nudMountingHeight.Value)
        GlobalVariables.RoadwayIsoluxDiagramProperty_rangeOfMH = CInt(nudRangeOfDiagram.Value)
        GlobalVariables.RoadwayIsoluxDiagramProperty_unitOfMH = CStr(cbxUnitOfMountingHeight.SelectedItem)

        'Renklerin kaydedilmesi

        GlobalVariables.RoadwayIsoluxDiagramProperty_bgColor = btnBgColor.BackColor
        GlobalVariables.RoadwayIsoluxDiagramProperty_bgDiagramColor = btnDiagramBgColor.BackColor
        GlobalVariables.RoadwayIsoluxDiagramProperty_diagramFrameColor = btnDiagramFrameColor.BackColor
        GlobalVariables.RoadwayIsoluxDiagramProperty_mainLineColor = btnMainLineColor.BackColor
        GlobalVariables.RoadwayIsoluxDiagramProperty_subLineColor = btnSubLineColor.BackColor
        GlobalVariables.RoadwayIsoluxDiagramProperty_MBCPColor = btnMBCPColor.BackColor


        'Genel ayarlarının kaydedilmesi
        GlobalVariables.RoadwayIsoluxDiagramProperty_showPositionOfMBCP = CBool(GlobalFunctions.CheckStateOfCheckBox(cbxShowMBCP))
        GlobalVariables.RoadwayIsoluxDiagramProperty_showHouseAndStreetSide = CBool(GlobalFunctions.CheckStateOfCheckBox(cbxShowHouseAndStreetSide))

        'Yazı-Tipi Ayarlarının kaydedilmesi
        GlobalVariables.RoadwayIsoluxDiagramProperty_fontStyle = tbxFontStyleValue.Font
        GlobalVariables.RoadwayIsoluxDiagramProperty_fontColor = btnFontsColor.BackColor

        'Izgara Ayarlarının kaydedilmesi
        getIsolineValuesAndColors()

    End Sub

    ''' <summary>
    ''' Loads defaults into GlobalVariables, pushes them into the controls, and then stores them
    ''' through SaveAs_BTN. SaveAs_BTN catches its own exceptions and sets its own message, and the
    ''' lines below always overwrite that message, so the caller sees only message 3 or error 3.
    ''' </summary>
    Public Sub Restore_BTN()
        Try
            'Değişkenlerin geri alınması.
            DefaultControls.RestoreProperties.restoreRoadwayIsoluxDiagramProperties()
            'Set during loading.
            setPropertiesFromGlobalVariables()

            'save new config:
            Me.SaveAs_BTN()
            If EventMessageIndicator = -1 Then Throw New Exception(EventMessageText)

            EventMessageText = GlobalLanguage.OPERATION_MESSAGE_3
            EventMessageIndicator = 1

        Catch ex As Exception
            EventMessageText = GlobalLanguage.ERROR_MESSAGE_3
            EventMessageIndicator = -1
        End Try


    End Sub

    ''' <summary>
    ''' Cancel keeps the previous font. The dialog opens with its own last font, because its Font is
    ''' never set from the text box.
    ''' </summary>
    Private Sub btnFontType_Click(sender As Object, e As EventArgs) Handles btnFontType.Click
        If (FontDialogBox.ShowDialog() = DialogResult.OK) Then
            tbxFontStyleValue.Font = FontDialogBox.Font
            tbxFontStyleValue.Text = FontDialogBox.Font.FontFamily.Name
        End If
    End Sub

    ''' <summary>
    ''' The font colour is kept apart from the Font in the text box and is saved separately.
    ''' </summary>
    Private Sub btnFontsColor_Click(sender As Object, e As EventArgs) Handles btnFontsColor.Click
        'ColorDialog ayarların yapılması.
        ColorDialogBox.AllowFullOpen = True             'Kullanıcıya özel renk oluşturmaya müsaade et.
        ColorDialogBox.ShowHelp = True                  'Yardım butonu görüntülenecek mi?


        If (ColorDialogBox.ShowDialog() = DialogResult.OK) Then   'ColorDialog Penceresini göster.
            btnFontsColor.BackColor = ColorDialogBox.Color
        End If
    End Sub


    'Izgaranın ekseninin ayarlanması kısmı!
    Private Sub btnAddIsoline_Click(sender As Object, e As EventArgs) Handles btnAddIsoline.Click
        ' New rows always start at 100 in red and are added at the bottom; they are put in order
        ' only when saved.
        addNewIsolineSelector(100, Color.Red)
    End Sub


    ''' <summary>
    ''' Click handler attached to each run-time colour button. It uses sender to know which row to
    ''' change, and it relies on whatever AllowFullOpen and ShowHelp the shared dialog last had.
    ''' </summary>
    Private Sub showColorDialogBox(sender As Object, e As EventArgs)
        Dim btn As Button = CType(sender, Button)

        If ColorDialogBox.ShowDialog() = DialogResult.OK Then
            btn.BackColor = ColorDialogBox.Color
        End If
    End Sub

    ''' <summary>
    ''' Brings grpIsolines back to its designer state. Every row control is disposed, the counters
    ''' restart, and the group and panel return to their designer sizes of 480x50 and 496x397.
    ''' </summary>
    Private Sub removeAllIsolineSelector()
        Me.SuspendLayout()

        Dim arrayOperations As New GlobalFunctions.ArrayOperations

        'importing Names of existing buttons:
        Dim btnCount As Int32 = grpIsolines.Controls.OfType(Of Button).Count
        Dim dontRiseMouse_btnName As String() = {}
        'Dont rize mouseSensor at isolineValueNud.
        Dim objectList As List(Of NumericUpDown) = grpIsolines.Controls.OfType(Of NumericUpDown).ToList
        For i As Int32 = 0 To objectList.Count - 1
            objectList(i).Dispose()
            dontRiseMouse_btnName = arrayOperations.addElementToArray(dontRiseMouse_btnName, objectList(i).Name)
        Next i

        'Dont rize mouseSensor at IsolineColorDialogBox. 
        Dim colorBtns As List(Of Button) = grpIsolines.Controls.OfType(Of Button).ToList
        For i As Int32 = 0 To colorBtns.Count - 1
            'Exclude add-isoline-button
            If colorBtns(i).Name = "btnAddIsoline" Then Continue For

            colorBtns(i).Dispose()
            dontRiseMouse_btnName = arrayOperations.addElementToArray(dontRiseMouse_btnName, colorBtns(i).Name)
        Next i

        'SELECTOR MANİPULATION / ISOLINESELECTORS
        'Clear Selector-Manipulation-Rows
        resetIsolineSelectorCounters()

        'Set Box-Size.
        updateControlSize(grpIsolines, 480, 50)
        'Set Form-Size.
        updateControlSize(Me, 496, 397)

        Me.ResumeLayout()
    End Sub

    ''' <summary>
    ''' The next row goes back to (10, 20) and the next ID to 1, so the first row added afterwards
    ''' again has no remove button.
    ''' </summary>
    Private Sub resetIsolineSelectorCounters()
        newIsolineSelectorRowLocation = New Point(10, 20)
        nextIdOfIsolineSelector = 1
    End Sub

    ''' <summary>
    ''' Height is set before width inside one layout suspension, so layout runs on ResumeLayout
    ''' instead of after each change.
    ''' </summary>
    Private Sub updateControlSize(control As Control, width As Integer, height As Integer)
        control.SuspendLayout()
        control.Height = height
        control.Width = width
        control.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Reads each row by ID from 1 to nextIdOfIsolineSelector - 1, looking its controls up by name,
    ''' so IDs freed by removeIsolineSelector are skipped. The rows are then sorted by value and
    ''' stored as two parallel arrays. Example: row 1 = 300 red and row 3 = 100 blue, with row 2
    ''' removed, give values {100, 300} and colours {blue, red}.
    ''' </summary>
    Private Sub getIsolineValuesAndColors()
        'Create DataTable and Columns.
        Dim dataTable As New DataTable
        dataTable.Columns.Add("values", GetType(Double))
        dataTable.Columns.Add("colors", GetType(Drawing.Color))

        Dim isolineValue As NumericUpDown
        Dim isolineColor As Button
        'Fill Data
        For i As UInt16 = 1 To nextIdOfIsolineSelector - 1
            'grpIsolines
            isolineValue = grpIsolines.Controls.Item(nameOfSelectorControls(0) & i.ToString)
            isolineColor = grpIsolines.Controls.Item(nameOfSelectorControls(1) & i.ToString)

            ' A removed ID has neither control, so both lookups return Nothing and the row is
            ' skipped.
            If Not IsNothing(isolineValue) Or Not IsNothing(isolineColor) Then
                dataTable.Rows.Add(isolineValue.Value, isolineColor.BackColor)
            End If

        Next i

        'Order by postition definied at Values
        Dim dataView As DataView = dataTable.DefaultView
        ' Sorting the view and copying it with ToTable puts the stored arrays in ascending value
        ' order. The colours move with their values because each pair stays in one DataRow.
        dataView.Sort = "values ASC"

        Dim orderedTable As DataTable
        orderedTable = dataView.ToTable()

        'Create orderd arrays from orderded table.
        Dim values As Double() = {}
        Dim colors As Drawing.Color() = {}

        ' With no rows, both arrays stay empty and are stored empty.
        If orderedTable.Rows.Count > 0 Then
            For i As Int32 = 0 To orderedTable.Rows.Count - 1
                addValueToArray(values, CDbl(orderedTable.Rows(i).Item("values")))
                addValueToArray(colors, CType(orderedTable.Rows(i).Item("colors"), Drawing.Color))
            Next i
        End If

        GlobalVariables.RoadwayIsoluxDiagramProperty_contourLines = values
        GlobalVariables.RoadwayIsoluxDiagramProperty_contourLineColors = colors

    End Sub

    ''' <summary>
    ''' ByRef is needed because Array.Resize replaces the array with a larger copy; without it, the
    ''' caller would keep the old, shorter array. Example: an array of length 2 becomes length 3,
    ''' and the item lands at index 2.
    ''' </summary>
    Private Sub addValueToArray(Of T)(ByRef arr As T(), item As T)
        Array.Resize(arr, arr.Length + 1)
        arr(arr.Length - 1) = item
    End Sub

    ''' <summary>
    ''' Handler of every remove button. The row ID is the remover's name with its prefix stripped,
    ''' so "btn_IsolineSelectorRemover_3" gives 3.
    ''' </summary>
    Private Sub removeIsolineSelector(sender As Object, e As EventArgs)
        Me.SuspendLayout()
        Dim btn As Button = CType(sender, Button)

        Dim numOfSelector As String = btn.Name.Replace(nameOfSelectorControls(2), "")
        Dim toRemoveID As UInt16 = UInt16.Parse(numOfSelector)

        Dim valControl_NUD As NumericUpDown = CType(grpIsolines.Controls.Item(nameOfSelectorControls(0) & numOfSelector), NumericUpDown)
        Dim valControl_COLORBTN As Button = CType(grpIsolines.Controls.Item(nameOfSelectorControls(1) & numOfSelector), Button)
        Dim valControl_REMOVEBTN As Button = CType(grpIsolines.Controls.Item(nameOfSelectorControls(2) & numOfSelector), Button)
        ' Taken before the controls leave the group, as the height by which the next-row position
        ' moves back.
        Dim removedRowHeight As Int32 = valControl_NUD.Height

        'Dispose Control from memory.
        grpIsolines.Controls.Remove(valControl_COLORBTN)
        grpIsolines.Controls.Remove(valControl_NUD)
        grpIsolines.Controls.Remove(valControl_REMOVEBTN)
        valControl_COLORBTN.Dispose()
        valControl_NUD.Dispose()
        Me.BeginInvoke(New MethodInvoker(AddressOf valControl_REMOVEBTN.Dispose))


        ' Removing the highest ID just lowers the next ID, so that ID is reused. Otherwise IDs are
        ' not renumbered: the gap stays, nextIdOfIsolineSelector is unchanged, and every row with
        ' a higher ID moves up by one row.
        If (nextIdOfIsolineSelector - 1) = toRemoveID Then 'LETZTE ZEILE ENTFERNEN
            nextIdOfIsolineSelector -= 1
        Else     'MITTLERE ZEILE ENTFERNEN
            ' The loop starts at the removed ID, whose lookups now find nothing and are skipped.
            ' Rows with higher IDs move up by 20 + 8 = 28 pixels at the default row height.
            For i As UInt16 = toRemoveID To nextIdOfIsolineSelector - 1
                valControl_NUD = CType(grpIsolines.Controls.Item(nameOfSelectorControls(0) & i.ToString), NumericUpDown)
                valControl_COLORBTN = CType(grpIsolines.Controls.Item(nameOfSelectorControls(1) & i.ToString), Button)
                valControl_REMOVEBTN = CType(grpIsolines.Controls.Item(nameOfSelectorControls(2) & i.ToString), Button)

                If Not IsNothing(valControl_NUD) Or Not IsNothing(valControl_COLORBTN) Or Not IsNothing(valControl_REMOVEBTN) Then
                    valControl_NUD.Top -= valControl_NUD.Height + Y_offsetBetweenIsolineSelectors
                    valControl_COLORBTN.Top -= valControl_NUD.Height + Y_offsetBetweenIsolineSelectors
                    valControl_REMOVEBTN.Top -= valControl_NUD.Height + Y_offsetBetweenIsolineSelectors
                End If
            Next i
        End If

        'Update location for next element.
        newIsolineSelectorRowLocation = New Point(newIsolineSelectorRowLocation.X, newIsolineSelectorRowLocation.Y - removedRowHeight - Y_offsetBetweenIsolineSelectors)

        'Update Size of Button and Group
        Dim newHeightOfGroupBox As Int32 = newIsolineSelectorRowLocation.Y + Y_offsetBetweenIsolineSelectors
        ' Measured before the group is resized, so the part of the panel outside the group keeps
        ' its height, and the panel shrinks or grows by the same amount as the group.
        Dim heightDiffBetweenControlAndGroupBox As Int32 = Me.Height - grpIsolines.Height

        updateControlSize(grpIsolines, grpIsolines.Width, newHeightOfGroupBox)
        updateControlSize(Me, Me.Width, heightDiffBetweenControlAndGroupBox + grpIsolines.Height)

        Me.ResumeLayout()
    End Sub

    'Isolinienauswahl
    Private newIsolineSelectorRowLocation As New Point(10, 20)
    ''' <summary>
    ''' Starts at 1 and grows with each added row. IDs from 1 to this value minus 1 are the ones
    ''' searched on save and on removal.
    ''' </summary>
    Private nextIdOfIsolineSelector As Integer = 1
    ''' <summary>
    ''' Name prefixes for the three controls of a row, each followed by the row ID: index 0 is the
    ''' value box, 1 the colour button and 2 the remover, as in "nud_IsolineSelectorValue_2".
    ''' </summary>
    Private nameOfSelectorControls As String() =
        {
        "nud_IsolineSelectorValue_",
        "cbx_IsolineSelectorColorDialogBox_",
        "btn_IsolineSelectorRemover_"
        }
    ''' <summary>
    ''' Vertical gap in pixels between rows. It is also the margin added below the last row when
    ''' grpIsolines is sized.
    ''' </summary>
    Const Y_offsetBetweenIsolineSelectors As UInt16 = 8

    Private sizeIsolineValueNud As Size = New Size(120, 20)
    Private sizeColorDialogBox As Size = New Size(25, 25)
    ''' <summary>
    ''' Uses the colour button's height, so both buttons in a row line up.
    ''' </summary>
    Private sizeRemoveIsolineSelector As Size = New Size(100, sizeColorDialogBox.Height)
    Private locationOfIsolineValue As Point = New Point(0, 10)
    ''' <summary>
    ''' Builds one row at newIsolineSelectorRowLocation, then moves that location down and grows
    ''' grpIsolines and the panel by the same amount. Buttons sit (25 - 20) / 2 = 2.5 pixels higher,
    ''' which CUShort rounds to 2 because halves round to even. For the first row, the value box
    ''' goes at (10, 20), the colour button at (135, 18) and the next row at Y 48. The group becomes
    ''' 56 high, and a 496x397 panel with a 50-high group becomes 403 high.
    ''' </summary>
    Private Sub addNewIsolineSelector(value As Double, color As Color)

        '___________________________________________________
        'calculating y-position of colorBtn and RemoveBtn.

        Dim yDiffBetweenIsolineValueAndColorBtn As UInt16 = CUShort((sizeColorDialogBox.Height - sizeIsolineValueNud.Height) / 2)

        '___________________________________________________
        'Adding NumericUpDown (isolineValue).

        Dim nuxIsolineValue As New NumericUpDown
        nuxIsolineValue.Size = sizeIsolineValueNud
        nuxIsolineValue.Location = New Point(newIsolineSelectorRowLocation.X, newIsolineSelectorRowLocation.Y)
        nuxIsolineValue.Visible = True
        nuxIsolineValue.DecimalPlaces = 1
        nuxIsolineValue.Minimum = 0.1
        nuxIsolineValue.Maximum = 1000000
        nuxIsolineValue.Increment = 10
        ' A value outside 0.1 to 1000000 throws ArgumentOutOfRangeException, so stored contour
        ' values must fit this range.
        nuxIsolineValue.Value = value
        ' Later lookups by name depend on this ID suffix.
        nuxIsolineValue.Name = nameOfSelectorControls(0) & nextIdOfIsolineSelector.ToString
        grpIsolines.Controls.Add(nuxIsolineValue)

        'Adding ColorDialogBox
        Dim btnColorDialogBox As New Button
        btnColorDialogBox.Size = sizeColorDialogBox
        btnColorDialogBox.Location = New Point(newIsolineSelectorRowLocation.X + sizeIsolineValueNud.Width + 5, newIsolineSelectorRowLocation.Y - yDiffBetweenIsolineValueAndColorBtn)
        btnColorDialogBox.Visible = True
        btnColorDialogBox.BackColor = color
        btnColorDialogBox.Name = nameOfSelectorControls(1) & nextIdOfIsolineSelector.ToString
        btnColorDialogBox.Text = ""
        grpIsolines.Controls.Add(btnColorDialogBox)
        ' showColorDialogBox finds the row's button through sender, so one handler serves all
        ' rows.
        AddHandler btnColorDialogBox.Click, AddressOf showColorDialogBox

        'Adding ISOLINESELECTOR REMOVER button
        Dim btnIsolineSelectorRemover As New Button
        'Its neccesary that the first selectorRemoveButton stays invisible, that the user can`t delete the last selector.
        If nextIdOfIsolineSelector > 1 Then

            ' Only rows with an ID above 1 reach here, so the user can never remove row 1; for
            ' that row, the remover Button is created but never added. The remover sits at X 10 +
            ' 120 + 25 + 10 = 165.
            btnIsolineSelectorRemover.Size = sizeRemoveIsolineSelector
            btnIsolineSelectorRemover.Location = New Point(newIsolineSelectorRowLocation.X + sizeIsolineValueNud.Width + btnColorDialogBox.Width + 10, newIsolineSelectorRowLocation.Y - yDiffBetweenIsolineValueAndColorBtn)
            btnIsolineSelectorRemover.Visible = True
            btnIsolineSelectorRemover.Name = nameOfSelectorControls(2) & nextIdOfIsolineSelector.ToString
            btnIsolineSelectorRemover.Text = GlobalLanguage.ISOLUXDIAGRAM_REMOVE_ISOLINE_TEXT.Trim

            grpIsolines.Controls.Add(btnIsolineSelectorRemover)
            AddHandler btnIsolineSelectorRemover.Click, AddressOf removeIsolineSelector
        End If

        'prepare for next row:
        nextIdOfIsolineSelector += 1
        ' The next row goes 20 + 8 = 28 pixels lower.
        newIsolineSelectorRowLocation = New Point(newIsolineSelectorRowLocation.X, newIsolineSelectorRowLocation.Y + sizeIsolineValueNud.Height + Y_offsetBetweenIsolineSelectors)

        'Resize.
        Dim newHeightOfGroupBox As Int32 = newIsolineSelectorRowLocation.Y + Y_offsetBetweenIsolineSelectors
        Dim heightDiffBetweenControlAndGroupBox As Int32 = Me.Height - grpIsolines.Height

        updateControlSize(grpIsolines, grpIsolines.Width, newHeightOfGroupBox)
        updateControlSize(Me, Me.Width, heightDiffBetweenControlAndGroupBox + grpIsolines.Height)


    End Sub

End Class
