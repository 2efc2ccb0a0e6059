Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports libcore.Crypt
Imports libcore.CreateOperations
Imports libcore.GlobalVariables

''' <summary>
''' Builds photometric text from the shared measurement state (Symmetrized_H, Symmetrized_V,
''' Symmetrized_IntDistrTable and the format-specific header globals) and writes it to disk. The
''' shared index fields below carry the plane and angle ranges from the range-setting code to
''' the list writers. Each writer therefore must be preceded in the same build by
''' getMiscellaneousPropertiesForIESfile for IES, or by the two set_*_indexes subs for LDT.
''' </summary>
Public Class SaveOperations
    ''' <summary>
    ''' Inclusive index range into Symmetrized_H chosen for output. It is set either by
    ''' getMiscellaneousPropertiesForIESfile or by set_horizontal_start_end_indexes, and read by
    ''' the angle and intensity writers.
    ''' </summary>
    Private Shared Horizontal_StartIndex As Integer = 0
    Private Shared Horizontal_EndIndex As Integer = 0
    ''' <summary>
    ''' Inclusive index range into Symmetrized_V, set alongside the horizontal range and read by
    ''' the IES vertical list and both intensity writers.
    ''' </summary>
    Private Shared Vertical_StartIndex As Integer = 0
    Private Shared Vertical_EndIndex As Integer = 0
    ''' <summary>
    ''' Loop step for the LDT intensity loop; -1 walks the C planes backwards. Only
    ''' set_horizontal_start_end_indexes assigns it.
    ''' </summary>
    Private Shared Horizontal_Step As Integer = 0
    Private Shared StateOfSavingMethod As Boolean = False

    ''' <summary>
    ''' Picks the writer by FileFormat, the format of the data currently loaded, and hands the
    ''' text to WriteContentToFile, which stores it at TempFilePath. Any other extension leaves
    ''' FileContent empty but still writes nothing, because WriteContentToFile is only called
    ''' inside the two cases.
    ''' </summary>
    Public Shared Sub WriteIntDistrToFile()
        FileContent = "" 'inicializalas
        Select Case FileFormat
            Case ".ies", ".IES"
                FileContent = WriteContentIntoIES()
                WriteContentToFile()
                'megnyitandó fájl kiírása
            Case ".ldt", ".LDT"
                FileContent = WriteContentIntoLDT()
                WriteContentToFile()
        End Select
    End Sub

#Region "WriteOperations"

#Region "WriteIES"

    ''' <summary>
    ''' Concatenates the IES sections in file order. getMiscellaneousPropertiesForIESfile must
    ''' run before the three list writers because it sets the index ranges they loop over.
    ''' </summary>
    Private Shared Function WriteContentIntoIES()
        Dim ret As String = ""

        ret += getIesnaPropertyForIesFile()
        ret += getKeywordsListForIesFile()
        ret += getTiltPropertiesForIESfile() + vbNewLine
        ret += getMiscellaneousPropertiesForIESfile()
        ret += getVerticalAnglesListForIesFile()
        ret += getHorizontalAnglesListForIesFile()
        ret += getIntDistrForIesFile()
        ' Removes every line that holds only whitespace, together with the line breaks after
        ' it. Examples are the empty line left by the extra vbNewLine after the TILT line, or
        ' the one produced when a wrapped list already ends with a break and the list writer
        ' appends another.
        ret = Regex.Replace(ret, "^\s+$[\r\n]*", "", RegexOptions.Multiline)

        Return ret
    End Function

    Public Shared Function getIesnaPropertyForIesFile()
        ' Fixed format identifier written as the first line.
        Dim ret As String = "IESNA:LM-63-2002" + vbNewLine
        Return ret
    End Function

    Public Shared Function getKeywordsListForIesFile()
        Dim ret As String = ""
        ' Each KEYWORDS row is written as "tag value" on its own line: column 0 holds the
        ' bracketed tag, column 1 the text. A row with an empty value still yields the tag
        ' followed by a space.
        For i As Integer = 0 To KEYWORDS.GetUpperBound(0)
            ret += KEYWORDS(i, 0).ToString + " " + KEYWORDS(i, 1).ToString + vbNewLine
        Next

        Return ret
    End Function

    Public Shared Function getTiltPropertiesForIESfile()
        Dim ret As String = ""
        ' Only the three listed TILT values produce a line. Any other value returns an empty
        ' string, and the blank line this leaves is removed later by the regex in
        ' WriteContentIntoIES.
        Select Case TILT
            Case "NONE"
                ret += "TILT=NONE" + vbNewLine
            Case "INCLUDE"
                ret += "TILT=INCLUDE" + vbNewLine
            Case "FILE"
                ret += "TILT=FILE" + vbNewLine
        End Select

        Return ret
    End Function

    ''' <summary>
    ''' Produces the two numeric header lines of the IES file and, as a side effect, sets the
    ''' shared horizontal and vertical index ranges for the list and intensity writers. The
    ''' angle counts written here come from those same ranges, so they agree with the number of
    ''' values listed later.
    ''' </summary>
    Public Shared Function getMiscellaneousPropertiesForIESfile()
        Dim ret As String = ""
        Dim vertical_angle As Integer = 0
        Dim horizontal_angle As Integer = 0

        ' Original_HType selects how much of the symmetrized horizontal set is written.
        ' Example with Symmetrized_H = 0, 15, ..., 360: case 1 ends at 90 (index 6, count 7).
        ' Case 2 ends at 180 (index 12, count 13). Case 3 spans 90 to 270 (indices 6 to 18,
        ' count 13). Case 4 writes all 25.
        Select Case Original_HType
            Case 0
                horizontal_angle = 1
                Horizontal_StartIndex = 0
                Horizontal_EndIndex = 0

            Case 1
                Horizontal_StartIndex = 0
                For i = 0 To Symmetrized_H.Length - 1
                    ' The loop does not stop on a match, so the last index equal to 90 wins.
                    ' The count is that index plus one because the range starts at 0.
                    If Not Symmetrized_H(i) <> 90 Then
                        Horizontal_EndIndex = i
                        horizontal_angle = i + 1
                    End If
                Next

            Case 2
                Horizontal_StartIndex = 0
                For i = 0 To Symmetrized_H.Length - 1
                    If Not Symmetrized_H(i) <> 180 Then
                        Horizontal_EndIndex = i
                        horizontal_angle = i + 1
                    End If
                Next

            Case 3
                ' Start and end come from separate equality tests in one pass. If 90 or 270
                ' does not occur, the corresponding shared index keeps whatever value it held
                ' before.
                For i = 0 To Symmetrized_H.Length - 1
                    If Not Symmetrized_H(i) <> 90 Then
                        Horizontal_StartIndex = i
                    End If
                    If Not Symmetrized_H(i) <> 270 Then
                        Horizontal_EndIndex = i
                    End If
                Next
                horizontal_angle = Horizontal_EndIndex - Horizontal_StartIndex + 1

            Case 4
                horizontal_angle = Symmetrized_H.Length
                Horizontal_StartIndex = 0
                Horizontal_EndIndex = Symmetrized_H.Length - 1
        End Select

        ' The vertical ranges split Symmetrized_V at its middle index. "/" yields a Double
        ' that is rounded when assigned to Integer. With 37 angles (0 to 180 by 5) the middle
        ' is 18: case 0 keeps indices 0 to 18, case 2 keeps 18 to 36 (19 angles each), and
        ' case 1 keeps all 37.
        Select Case Original_VType
            Case 0
                vertical_angle = (Symmetrized_V.Length - 1) / 2 + 1
                Vertical_StartIndex = 0
                Vertical_EndIndex = (Symmetrized_V.Length - 1) / 2

            Case 1
                vertical_angle = Symmetrized_V.Length
                Vertical_StartIndex = 0
                Vertical_EndIndex = Symmetrized_V.Length - 1

            Case 2
                vertical_angle = (Symmetrized_V.Length - 1) / 2 + 1
                Vertical_StartIndex = (Symmetrized_V.Length - 1) / 2
                Vertical_EndIndex = Symmetrized_V.Length - 1
        End Select

        ' Ten values go on one space-separated line and the ballast factor, ballast-lamp
        ' factor and input watts on the next. Decimal commas are turned into points because
        ' ToString follows the current culture.
        ret += NumberOfLamps.ToString + " "
        ret += LumensPerLamp.ToString + " "
        ret += Replace(CandellaMultiplier.ToString, ",", ".") + " "
        ret += vertical_angle.ToString.Trim + " "
        ret += horizontal_angle.ToString.Trim + " "
        ret += TypeOfPhotometric.ToString + " "
        ret += TypeOfUnits.ToString + " "
        ret += Replace(WidthOfLuminaire.ToString, ",", ".") + " "
        ret += Replace(LenghtOfLuminaire.ToString, ",", ".") + " "
        ret += Replace(HeightOfLuminaire.ToString, ",", ".") + vbNewLine

        ret += Replace(BallastFactor.ToString, ",", ".") + " "
        ret += Replace(BallastLampFactor.ToString, ",", ".") + " "
        ret += Replace(InputWatts.ToString, ",", ".") + vbNewLine

        ' A second pass over the whole header catches any comma still left in the text.
        Return Replace(ret, ",", ".")
    End Function

    ''' <summary>
    ''' Lists the vertical angles from Vertical_StartIndex to Vertical_EndIndex, each followed
    ''' by a space. A running character count forces a line break after the value that pushes it
    ''' past 240, then restarts the count, so no line grows much beyond that length.
    ''' </summary>
    Public Shared Function getVerticalAnglesListForIesFile()
        Dim i As Integer = 0 ' String array getUpperBound
        Dim texts(Vertical_EndIndex - Vertical_StartIndex) As String
        Dim lineLength As Integer = 0
        Dim ret As String = String.Empty

        For index = Vertical_StartIndex To Vertical_EndIndex
            texts(i) = Symmetrized_V(index).ToString + " "
            lineLength = lineLength + texts(i).Length
            If lineLength > 240 Then
                texts(i).Trim()
                texts(i) += vbNewLine
                lineLength = 0
            End If
            i = i + 1
        Next
        lineLength = 0

        ' Joining with an empty separator works because each element already carries its
        ' trailing space or line break.
        ret = String.Join("", texts)
        ret.TrimEnd()
        ret = Replace(ret, ",", ".")
        ret += vbNewLine
        Return ret
    End Function

    ''' <summary>
    ''' Uses the same wrapping scheme as the vertical list, applied to the horizontal range set
    ''' by getMiscellaneousPropertiesForIESfile. Horizontal_Step is not used here, so the range
    ''' is always walked upwards.
    ''' </summary>
    Public Shared Function getHorizontalAnglesListForIesFile()
        Dim i As Integer = 0 ' String array getUpperBound
        Dim texts(Horizontal_EndIndex - Horizontal_StartIndex) As String
        Dim lineLength As Integer = 0
        Dim ret As String = String.Empty

        For index = Horizontal_StartIndex To Horizontal_EndIndex
            texts(i) = Symmetrized_H(index).ToString + " "
            lineLength = lineLength + texts(i).Length
            If lineLength > 240 Then
                texts(i).Trim()
                texts(i) += vbNewLine
                lineLength = 0
            End If
            i = i + 1
        Next
        lineLength = 0

        ret = String.Join("", texts)
        ret.TrimEnd()
        ret = Replace(ret, ",", ".")
        ret += vbNewLine
        Return ret
    End Function

    ''' <summary>
    ''' Writes one block per horizontal plane, each listing the rounded candela values for the
    ''' vertical range. The buffer texts and index i are reused for every plane and the character
    ''' count resets per plane. As a result, wrapping at 170 characters never carries across
    ''' planes, and every plane starts on a new line.
    ''' </summary>
    Public Shared Function getIntDistrForIesFile()
        Dim i As Integer = 0
        Dim texts(Vertical_EndIndex - Vertical_StartIndex) As String
        Dim lineLength As Integer = 0
        Dim ret As String = String.Empty
        Dim ret2 As String = String.Empty

        For i2 = Horizontal_StartIndex To Horizontal_EndIndex
            For i3 = Vertical_StartIndex To Vertical_EndIndex
                ' Values are rounded to two decimals; for example 123.456 becomes 123.46,
                ' shown with a point after the comma replacement.
                texts(i) = Math.Round(Symmetrized_IntDistrTable(i2, i3), 2).ToString + " "
                lineLength = lineLength + texts(i).Length
                If lineLength > 170 Then
                    texts(i).Trim()
                    texts(i) += vbNewLine
                    lineLength = 0
                End If
                i = i + 1
            Next
            lineLength = 0

            ret = String.Join("", texts)
            ret.TrimEnd()
            ret = Replace(ret, ",", ".")
            ret2 += ret + vbNewLine
            i = 0
        Next
        Return ret2
    End Function


#End Region

#Region "WriteLDT"
    ''' <summary>
    ''' Emits the LDT lines in file order. The two index subs must run first because
    ''' IntDistr_LDT reads the ranges and step they set. They branch on FileFormat, which still
    ''' names the loaded format, so the IES-to-LDT conversion takes their IES branches.
    ''' </summary>
    Private Shared Function WriteContentIntoLDT()
        Dim ret As String = ""

        set_horizontal_start_end_indexes()
        set_vertical_start_end_indexes()

        ret += LDT_Keyword_Manufacturer.Trim + vbNewLine
        ret += LDT_TypeIndicator.ToString.Trim + vbNewLine
        ' Horizontal_Symmetry_LDT contributes three lines (indicator, plane count, plane step)
        ' and Vertical_Symmetry_LDT two (angle count, angle step).
        ret += Horizontal_Symmetry_LDT()
        ret += Vertical_Symmetry_LDT()
        ret += LDT_Keyword_MeasurementReportNumber + vbNewLine
        ret += LDT_Keyword_LuminaireName + vbNewLine
        ret += LDT_Keyword_LuminaireNumber + vbNewLine
        ret += LDT_Keyword_Filename + vbNewLine
        ret += LDT_Keyword_DateUser + vbNewLine
        ret += Dimensions_LDT()
        ret += DFF_LDT()
        ret += LOR_LDT()
        ret += Replace(CandellaMultiplier.ToString, ",", ".") + vbNewLine 'REL
        ret += Tilt_LDT()
        ret += Lamps_LDT()
        ret += DirectRatios_LDT()
        ret += HorizontalAngles_LDT()
        ret += VerticalAngles_LDT()
        ret += IntDistr_LDT()


        Return ret
    End Function

    ''' <summary>
    ''' Maps Original_HType 0 to 4 onto the indicator digits 1, 4, 2, 3, 0, then writes the
    ''' plane count and spacing. The count is Symmetrized_H.Length minus one, so 0 to 360 by 15
    ''' (25 angles) gives 24, which matches HorizontalAngles_LDT dropping the 360 entry.
    ''' </summary>
    Private Shared Function Horizontal_Symmetry_LDT()
        Dim ret As String = "4" ' vertical  symmetry
        Select Case Original_HType
            Case 0
                ret = "1" + vbNewLine
            Case 1
                ret = "4" + vbNewLine
            Case 2
                ret = "2" + vbNewLine
            Case 3
                ret = "3" + vbNewLine
            Case 4
                ret = "0" + vbNewLine
        End Select
        ret += Replace((Symmetrized_H.Length - 1).ToString, ",", ".") + vbNewLine
        ret += Replace(StepDistanceInHorizontalAngles().ToString, ",", ".") + vbNewLine

        Return Replace(ret, ",", ".")
    End Function

    Private Shared Function Vertical_Symmetry_LDT()
        Dim ret As String = ""
        ' The full vertical count is written, e.g. 37 for 0 to 180 by 5. This matches the
        ' number of values IntDistr_LDT emits per plane, because it joins the whole temp_ld
        ' array, which has that length.
        ret += Symmetrized_V.Length.ToString + vbNewLine
        ret += StepDistanceInVerticalAngles().ToString.Trim + vbNewLine

        Return Replace(ret, ",", ".")
    End Function

    ''' <summary>
    ''' Compares each later gap with the first gap and stops at the first gap that differs, so
    ''' the result is the first step when every gap matches it, otherwise 0. With 0, 15, 30, 45
    ''' it returns 15. Index 1 is read unconditionally, so at
    ''' least two angles are required; with exactly two the loop body never runs and the result
    ''' stays 1.
    ''' </summary>
    Private Shared Function StepDistanceInHorizontalAngles()
        Dim ret As Double = 1
        Dim first_step_value As Double = Symmetrized_H(1) - Symmetrized_H(0)
        For i = 1 To Symmetrized_H.Length - 2
            If Symmetrized_H(i + 1) - Symmetrized_H(i) = first_step_value Then
                ret = first_step_value
            Else
                ret = 0
                Exit For
            End If
        Next
        Return Replace(ret, ",", ".").Trim
    End Function

    ''' <summary>
    ''' Same rule for the vertical angles; 0, 5, ..., 180 yields 5.
    ''' </summary>
    Private Shared Function StepDistanceInVerticalAngles()
        Dim ret As Double = 1
        Dim first_step_value As Double = Symmetrized_V(1) - Symmetrized_V(0)
        For i = 1 To Symmetrized_V.Length - 2
            If Symmetrized_V(i + 1) - Symmetrized_V(i) = first_step_value Then
                ret = first_step_value
            Else
                ret = 0
                Exit For
            End If
        Next
        Return Replace(ret, ",", ".").Trim
    End Function


    Private Shared Function Dimensions_LDT()
        Dim ret As String = ""
        ret += Replace(LDT_LengthDiameterOfLuminaire.ToString.Trim, ",", ".") + vbNewLine
        ret += Replace(LDT_WidthOfLuminaire.ToString.Trim, ",", ".") + vbNewLine
        ret += Replace(LDT_HeightOfLuminaire.ToString.Trim, ",", ".") + vbNewLine
        ret += Replace(LDT_LengthDiameterOfLuminousArea.ToString.Trim, ",", ".") + vbNewLine
        ret += Replace(LDT_WidthOfLuminousArea.ToString.Trim, ",", ".") + vbNewLine
        ret += Replace(LDT_HeightOfLuminousArea_C0.ToString.Trim, ",", ".") + vbNewLine
        ret += Replace(LDT_HeightOfLuminousArea_C90.ToString.Trim, ",", ".") + vbNewLine
        ret += Replace(LDT_HeightOfLuminousArea_C180.ToString.Trim, ",", ".") + vbNewLine
        ret += Replace(LDT_HeightOfLuminousArea_C270.ToString.Trim, ",", ".") + vbNewLine

        Return ret
    End Function

    ''' <summary>
    ''' DFF is held as a fraction and written as a percentage with one decimal, e.g. 0.8234
    ''' becomes 82.3.
    ''' </summary>
    Private Shared Function DFF_LDT()
        Dim ret As String = ""
        ret += Replace(Math.Round(DFF * 100, 1).ToString.Trim, ",", ".") + vbNewLine
        Return ret
    End Function

    ''' <summary>
    ''' LOR uses the same fraction-to-percentage rule, e.g. 0.756 becomes 75.6.
    ''' </summary>
    Private Shared Function LOR_LDT()
        Dim ret As String = ""
        ret += Replace(Math.Round(LOR * 100, 1).ToString.Trim, ",", ".") + vbNewLine
        Return ret
    End Function

    ''' <summary>
    ''' The tilt line is always written as 0.0, whatever the source data held.
    ''' </summary>
    Private Shared Function Tilt_LDT()
        Dim ret As String = "0.0" + vbNewLine
        Return ret
    End Function

    ''' <summary>
    ''' Writes the lamp-set count, then six lines per set from LDT_LampInformations columns 0 to
    ''' 5. Only the first LDT_NumberStandardLamps rows are written, while
    ''' get_TotalLumen_From_LDT sums every row of the array.
    ''' </summary>
    Private Shared Function Lamps_LDT()
        Dim ret As String = ""
        ret += Replace(LDT_NumberStandardLamps.ToString.Trim, ",", ".") + vbNewLine

        For i = 0 To LDT_NumberStandardLamps - 1
            ret += LDT_LampInformations(i, 0).ToString.Trim + vbNewLine
            ret += LDT_LampInformations(i, 1).ToString.Trim + vbNewLine
            ret += LDT_LampInformations(i, 2).ToString.Trim + vbNewLine
            ret += LDT_LampInformations(i, 3).ToString.Trim + vbNewLine
            ret += LDT_LampInformations(i, 4).ToString.Trim + vbNewLine
            ret += LDT_LampInformations(i, 5).ToString.Trim + vbNewLine
        Next

        ret = Replace(ret, ",", ".")
        Return ret
    End Function

    ''' <summary>
    ''' Each direct ratio goes on its own line; the conversions in this class work with ten of
    ''' them.
    ''' </summary>
    Private Shared Function DirectRatios_LDT()
        Dim ret As String = ""
        ret = String.Join("" + vbNewLine, LDT_DirectRatios)
        ret = Replace(ret, ",", ".") + vbNewLine
        Return ret
    End Function

    Private Shared Function HorizontalAngles_LDT()
        Dim ret As String = ""
        ret = String.Join("" + vbNewLine, Symmetrized_H)
        ret = Replace(ret, "360", "") 'Ha van 360-as az utolsó átugorja
        ' Removing a trailing 360 leaves the separator before it as the line end, so no
        ' vbNewLine is appended here.
        ret = Replace(ret, ",", ".")

        Return ret
    End Function

    Private Shared Function VerticalAngles_LDT()
        Dim ret As String = ""
        ret = String.Join("" + vbNewLine, Symmetrized_V)
        ret = Replace(ret, ",", ".") + vbNewLine
        Return ret
    End Function


    ''' <summary>
    ''' Converts intensities to candela per 1000 lumens by dividing by a reference in
    ''' kilolumens. When the first lamp row's count is -1, the flux in column 2 is used
    ''' directly; otherwise the total from get_TotalLumen_From_LDT is used. Example: one set of
    ''' 2 lamps at 1500 lm gives 3000 lm and a reference of 3, so 450 cd is written as 150.
    ''' </summary>
    Private Shared Function IntDistr_LDT()
        Dim ret As String = ""
        Dim reference_int As Double = 1
        Dim TotalLumen As Double = 0

        Dim temp_ld(Symmetrized_V.Length - 1) As Double

        Select Case LDT_LampInformations(0, 0)
            Case -1
                Dim help As Double = Double.Parse(Val(LDT_LampInformations(0, 2)))
                ' The flux is rounded to two decimals before scaling, e.g. 12345.678 lm gives
                ' 12.34568.
                reference_int = Math.Round(help, 2) / 1000
            Case Else
                TotalLumen = get_TotalLumen_From_LDT() ' 1000 lm
                reference_int = TotalLumen / 1000
        End Select

        ' Walks the planes with Horizontal_Step, so for Original_HType 3 in LDT format it runs
        ' from the 270 index down to the 90 index. Each plane is written as one value per
        ' line.
        For i1 = Horizontal_StartIndex To Horizontal_EndIndex Step Horizontal_Step
            For i2 = Vertical_StartIndex To Vertical_EndIndex
                temp_ld(i2) = Math.Round((Symmetrized_IntDistrTable(i1, i2) / reference_int), 2)
            Next
            ret = ret + String.Join("" + vbNewLine, temp_ld) + vbNewLine
        Next

        ret = Replace(ret, ",", ".")

        Return ret
    End Function

    ''' <summary>
    ''' Sets the plane range and step for the LDT writer. The IES and LDT branches agree except
    ''' for type 3: LDT data walks 270 down to 90 with step -1, while IES data walks 90 up to
    ''' 270. Type 4 stops one short of the last angle for both. With 0 to 360 by 15, type 3
    ''' gives indices 18 to 6 or 6 to 18, and type 4 gives 0 to 23.
    ''' </summary>
    Private Shared Sub set_horizontal_start_end_indexes()
        Select Case Original_HType
            Case 0
                Horizontal_StartIndex = 0
                Horizontal_EndIndex = 0
                Horizontal_Step = 1

            Case 1
                Dim C0_StartIndex As Integer = 0
                Dim C90_EndIndex As Integer = 0
                Dim i As Integer = 0

                For i = 0 To Symmetrized_H.Length - 1
                    If Not Symmetrized_H(i) <> 0 Then
                        C0_StartIndex = i
                    End If
                    If Not Symmetrized_H(i) <> 90 Then
                        C90_EndIndex = i
                    End If
                Next
                Select Case FileFormat
                    Case ".ies", ".IES"
                        Horizontal_StartIndex = C0_StartIndex
                        Horizontal_EndIndex = C90_EndIndex
                        Horizontal_Step = 1
                    Case ".ldt", ".LDT"
                        Horizontal_StartIndex = C0_StartIndex
                        Horizontal_EndIndex = C90_EndIndex
                        Horizontal_Step = 1
                End Select

            Case 2
                Dim C0_StartIndex As Integer = 0
                Dim C180_EndIndex As Integer = 0
                Dim i As Integer
                For i = 0 To Symmetrized_H.Length - 1
                    If Not Symmetrized_H(i) <> 0 Then
                        C0_StartIndex = i
                    End If
                    If Not Symmetrized_H(i) <> 180 Then
                        C180_EndIndex = i
                    End If
                Next
                Select Case FileFormat
                    Case ".ies", ".IES"
                        Horizontal_StartIndex = C0_StartIndex
                        Horizontal_EndIndex = C180_EndIndex
                        Horizontal_Step = 1
                    Case ".ldt", ".LDT"
                        Horizontal_StartIndex = C0_StartIndex
                        Horizontal_EndIndex = C180_EndIndex
                        Horizontal_Step = 1
                End Select

            Case 3
                Dim C90_StartIndex As Integer = 0
                Dim C270_EndIndex As Integer = 0
                Dim i As Integer
                For i = 0 To Symmetrized_H.Length - 1
                    If Not Symmetrized_H(i) <> 90 Then
                        C90_StartIndex = i
                    End If
                    If Not Symmetrized_H(i) <> 270 Then
                        C270_EndIndex = i
                    End If
                Next
                Select Case FileFormat
                    Case ".ies", ".IES"
                        Horizontal_StartIndex = C90_StartIndex
                        Horizontal_EndIndex = C270_EndIndex
                        Horizontal_Step = 1
                    Case ".ldt", ".LDT"
                        Horizontal_StartIndex = C270_EndIndex
                        Horizontal_EndIndex = C90_StartIndex
                        Horizontal_Step = -1 '1-étöl 0-ig
                End Select

            Case 4
                Horizontal_StartIndex = 0
                Horizontal_Step = 1
                Select Case FileFormat
                    Case ".ies", ".IES"
                        Horizontal_EndIndex = Symmetrized_H.Length - 2
                    Case ".ldt", ".LDT"
                        Horizontal_EndIndex = Symmetrized_H.Length - 2
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Vertical ranges for the LDT writer split at the first angle equal to 90 (Exit For stops
    ''' there), unlike the middle-index split used for IES. Case 0 ends at that angle and case 2
    ''' starts at it; if no 90 occurs, the shared field keeps its previous value.
    ''' </summary>
    Private Shared Sub set_vertical_start_end_indexes()
        Select Case Original_VType
            Case 0
                Vertical_StartIndex = 0
                For i As Integer = 0 To Symmetrized_V.Length - 1
                    If Not Symmetrized_V(i) <> 90 Then
                        Vertical_EndIndex = i
                        Exit For
                    End If
                Next
            Case 1
                Vertical_StartIndex = 0
                Vertical_EndIndex = Symmetrized_V.Length - 1
            Case 2
                For i As Integer = 0 To Symmetrized_V.Length - 1
                    If Not Symmetrized_V(i) <> 90 Then
                        Vertical_StartIndex = i
                        Exit For
                    End If
                Next
                Vertical_EndIndex = Symmetrized_V.Length - 1
        End Select
    End Sub

    ''' <summary>
    ''' Sums lamp count times flux over every row. Val reads the leading number of each entry,
    ''' so an empty or non-numeric entry counts as 0.
    ''' </summary>
    Private Shared Function get_TotalLumen_From_LDT() As Double
        Dim ret As Double = 0
        For i As Integer = 0 To LDT_LampInformations.GetUpperBound(0)
            ret += Double.Parse(Val(LDT_LampInformations(i, 0))) * Double.Parse(Val(LDT_LampInformations(i, 2)))
        Next
        Return ret
    End Function

#End Region

#End Region

    ''' <summary>
    ''' Encodes FileContent as UTF-8, writes it to TempFilePath, then runs encode_file with that
    ''' path as both input and output. GetBytes never emits a byte-order mark, even with the
    ''' True flag passed to UTF8Encoding.
    ''' </summary>
    Public Shared Sub WriteContentToFile()
        'FileContent encoded
        Dim encodedFileContent As Byte() = New UTF8Encoding(True).GetBytes(FileContent)
        ' File.Create sits outside the Try, so a failure to create the file reaches the caller
        ' rather than the message box.
        Dim EnCryptedStream As FileStream = File.Create(TempFilePath.ToString)

        Try
            EnCryptedStream.Write(encodedFileContent, 0, encodedFileContent.Length)
            ' The stream must be closed before encode_file, because File.Create opens the file
            ' without sharing and the open handle would block access to the same path.
            EnCryptedStream.Close()
            EnCryptedStream.Dispose()
            encode_file(TempFilePath, TempFilePath)
            Set_WasSavingMethodSuccesFul = True
        Catch ex2 As Exception
            MsgBox(ex2.Message)
        End Try
    End Sub

#Region "SaveAs"

    ''' <summary>
    ''' Starts a fresh temp file for the new target. TempFilePath must be rebuilt before
    ''' WriteIntDistrToFile, which writes there. Dispatch then pairs the target extension with
    ''' FileFormat, the loaded format: same-format saves copy the decoded temp file, and
    ''' cross-format saves build the other format directly.
    ''' </summary>
    Public Shared Sub SaveAsFile()
        Dim TMP_FileName As String = "saveAs_" + TempFileName
        CreateEmptyTemporaryFile(TMP_FileName, 0)
        TempFileVersion = 0
        TempFileName = TMP_FileName
        ' Example: with TempFileName "lamp" this becomes AppDataDir\temp\saveAs_lamp_V0.tmp. A
        ' second save-as then yields saveAs_saveAs_lamp, because the prefixed name is kept.
        TempFilePath = AppDataDir + "\temp\" + TMP_FileName + "_V" + TempFileVersion.ToString + ".tmp"

        WriteIntDistrToFile()

        Select Case SaveAs_FileExtension
            Case ".IES", ".ies"
                If FileFormat = ".IES" Or FileFormat = ".ies" Then
                    SaveAs_IES_Into_IES()
                End If
                If FileFormat = ".LDT" Or FileFormat = ".ldt" Then
                    SaveAs_LDT_Into_IES()
                End If
            Case ".LDT", ".ldt"
                If FileFormat = ".IES" Or FileFormat = ".ies" Then
                    SaveAs_IES_Into_LDT()
                End If
                If FileFormat = ".LDT" Or FileFormat = ".ldt" Then
                    SaveAs_LDT_Into_LDT()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The temp copy just written already holds IES text, so it is decoded and written
    ''' unchanged to SaveAs_FileName, which File.Create overwrites if it exists. The flag
    ''' records whether the write succeeded.
    ''' </summary>
    Private Shared Sub SaveAs_IES_Into_IES()
        Dim decodedCNTNT As String = decode_file(TempFilePath)
        Dim encodedFileContent As Byte() = New UTF8Encoding(True).GetBytes(decodedCNTNT)
        Dim EnCryptedStream As FileStream = File.Create(SaveAs_FileName)

        Try
            EnCryptedStream.Write(encodedFileContent, 0, encodedFileContent.Length)
            EnCryptedStream.Close()
            Set_WasSavingMethodSuccesFul = True
        Catch ex As Exception
            Set_WasSavingMethodSuccesFul = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Information")
        End Try
    End Sub
    ''' <summary>
    ''' Fills the LDT globals from IES data before building LDT text: manufacturer and date from
    ''' matching keywords, type indicator 3, one lamp set, and ten zero direct ratios. The
    ''' result goes straight to SaveAs_FileName, and these globals stay changed afterwards.
    ''' </summary>
    Private Shared Sub SaveAs_IES_Into_LDT()

        '##Calculator paraméter pótlása##
        For i As Integer = 0 To KEYWORDS.GetUpperBound(0)
            ' Only [MANUFAC] and [ISSUEDATE] are mapped; if either tag does not occur, the
            ' previous LDT value stays.
            Select Case KEYWORDS(i, 0)
                Case "[MANUFAC]"
                    LDT_Keyword_Manufacturer = KEYWORDS(i, 1).Trim
                Case "[ISSUEDATE]"
                    LDT_Keyword_DateUser = KEYWORDS(i, 1).Trim
            End Select
        Next
        LDT_TypeIndicator = 3

        ' LumensPerLamp -1 is carried into column 0, so IntDistr_LDT takes its -1 branch and
        ' uses ABS_TotalFlux in column 2 as the reference flux. Otherwise column 0 holds the
        ' lamp count and column 2 the lumens per lamp, which get_TotalLumen_From_LDT
        ' multiplies.
        Select Case LumensPerLamp
            Case -1
                LDT_NumberStandardLamps = 1
                ReDim LDT_LampInformations(0, 5)
                LDT_LampInformations(0, 0) = -1
                LDT_LampInformations(0, 1) = ""
                LDT_LampInformations(0, 2) = ABS_TotalFlux
                LDT_LampInformations(0, 3) = ""
                LDT_LampInformations(0, 4) = ""
                LDT_LampInformations(0, 5) = InputWatts
            Case Else
                LDT_NumberStandardLamps = 1
                ReDim LDT_LampInformations(0, 5)
                LDT_LampInformations(0, 0) = NumberOfLamps
                LDT_LampInformations(0, 1) = ""
                LDT_LampInformations(0, 2) = LumensPerLamp
                LDT_LampInformations(0, 3) = ""
                LDT_LampInformations(0, 4) = ""
                LDT_LampInformations(0, 5) = InputWatts
        End Select

        LDT_DirectRatios(0) = "0"
        LDT_DirectRatios(1) = "0"
        LDT_DirectRatios(2) = "0"
        LDT_DirectRatios(3) = "0"
        LDT_DirectRatios(4) = "0"
        LDT_DirectRatios(5) = "0"
        LDT_DirectRatios(6) = "0"
        LDT_DirectRatios(7) = "0"
        LDT_DirectRatios(8) = "0"
        LDT_DirectRatios(9) = "0"


        ' This local FileContent hides the shared one, so the shared text built for the temp
        ' file by WriteIntDistrToFile is left as it was.
        Dim FileContent As String = WriteContentIntoLDT()
        Dim encodedFileContent As Byte() = New UTF8Encoding(True).GetBytes(FileContent)
        Dim EnCryptedStream As FileStream = File.Create(SaveAs_FileName)

        Try
            EnCryptedStream.Write(encodedFileContent, 0, encodedFileContent.Length)
            EnCryptedStream.Close()
            Set_WasSavingMethodSuccesFul = True
        Catch ex As Exception
            Set_WasSavingMethodSuccesFul = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Information")
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds KEYWORDS as 16 rows from the LDT fields, storing the ten direct ratios as
    ''' custom keywords rounded to three decimals. It then sets one lamp per file, builds IES
    ''' text and writes it to SaveAs_FileName.
    ''' </summary>
    Private Shared Sub SaveAs_LDT_Into_IES()

        KEYWORDS = New String(15, 1) {} 'KEYWORDS can store after save out by user
        KEYWORDS(0, 0) = "[TEST]"
        KEYWORDS(0, 1) = LDT_Keyword_LuminaireName.Trim
        KEYWORDS(1, 0) = "[MANUFAC]"
        KEYWORDS(1, 1) = LDT_Keyword_Manufacturer.Trim
        KEYWORDS(2, 0) = "[TESTLAB]"
        KEYWORDS(2, 1) = ""
        KEYWORDS(3, 0) = "[_REPORTNUMBER]"
        KEYWORDS(3, 1) = LDT_Keyword_MeasurementReportNumber.Trim
        KEYWORDS(4, 0) = "[ISSUEDATE]"
        KEYWORDS(4, 1) = LDT_Keyword_DateUser.Trim
        KEYWORDS(5, 0) = "[FILENAME]"
        KEYWORDS(5, 1) = LDT_Keyword_Filename.Trim
        KEYWORDS(6, 0) = "[_DIRECTRATIOS_K=0.6]"
        ' Example: a ratio of 0.45678 becomes "0.457".
        KEYWORDS(6, 1) = Replace((Math.Round(LDT_DirectRatios(0), 3).ToString.Trim), ",", ".")
        KEYWORDS(7, 0) = "[_DIRECTRATIOS_K=0.8]"
        KEYWORDS(7, 1) = Replace((Math.Round(LDT_DirectRatios(1), 3).ToString.Trim), ",", ".")
        KEYWORDS(8, 0) = "[_DIRECTRATIOS_K=1.0]"
        KEYWORDS(8, 1) = Replace((Math.Round(LDT_DirectRatios(2), 3).ToString.Trim), ",", ".")
        KEYWORDS(9, 0) = "[_DIRECTRATIOS_K=1.25]"
        KEYWORDS(9, 1) = Replace((Math.Round(LDT_DirectRatios(3), 3).ToString.Trim), ",", ".")
        KEYWORDS(10, 0) = "[_DIRECTRATIOS_K=1.5]"
        KEYWORDS(10, 1) = Replace((Math.Round(LDT_DirectRatios(4), 3).ToString.Trim), ",", ".")
        KEYWORDS(11, 0) = "[_DIRECTRATIOS_K=2.0]"
        KEYWORDS(11, 1) = Replace((Math.Round(LDT_DirectRatios(5), 3).ToString.Trim), ",", ".")
        KEYWORDS(12, 0) = "[_DIRECTRATIOS_K=2.5]"
        KEYWORDS(12, 1) = Replace((Math.Round(LDT_DirectRatios(6), 3).ToString.Trim), ",", ".")
        KEYWORDS(13, 0) = "[_DIRECTRATIOS_K=3.0]"
        KEYWORDS(13, 1) = Replace((Math.Round(LDT_DirectRatios(7), 3).ToString.Trim), ",", ".")
        KEYWORDS(14, 0) = "[_DIRECTRATIOS_K=4.0]"
        KEYWORDS(14, 1) = Replace((Math.Round(LDT_DirectRatios(8), 3).ToString.Trim), ",", ".")
        KEYWORDS(15, 0) = "[_DIRECTRATIOS_K=5.0]"
        KEYWORDS(15, 1) = Replace((Math.Round(LDT_DirectRatios(9), 3).ToString.Trim), ",", ".")

        ' LumensPerLamp set
        Select Case LumensPerLamp
            ' A value of -1 is kept, so the IES header still carries the -1 lumens marker of
            ' absolute photometry. Otherwise the whole flux REL_TotalFlux is given to a single
            ' lamp, so lamps times lumens equals that total.
            Case -1
                NumberOfLamps = 1
                LumensPerLamp = -1
            Case Else
                NumberOfLamps = 1
                LumensPerLamp = REL_TotalFlux
        End Select


        Dim fileContent As String
        fileContent = WriteContentIntoIES()
        Dim encodedFileContent As Byte() = New UTF8Encoding(True).GetBytes(fileContent)
        Dim EnCryptedStream As FileStream = File.Create(SaveAs_FileName)

        Try
            EnCryptedStream.Write(encodedFileContent, 0, encodedFileContent.Length)
            EnCryptedStream.Close()
            Set_WasSavingMethodSuccesFul = True
        Catch ex As Exception
            Set_WasSavingMethodSuccesFul = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Information")
        End Try
    End Sub
    ''' <summary>
    ''' The temp file already holds LDT text, so it is decoded and copied to the target just as
    ''' in the IES-to-IES case.
    ''' </summary>
    Private Shared Sub SaveAs_LDT_Into_LDT()
        Dim decodedCNTNT As String = decode_file(TempFilePath)
        Dim encodedFileContent As Byte() = New UTF8Encoding(True).GetBytes(decodedCNTNT)
        Dim EnCryptedStream As FileStream = File.Create(SaveAs_FileName)

        Try
            EnCryptedStream.Write(encodedFileContent, 0, encodedFileContent.Length)
            EnCryptedStream.Close()
            Set_WasSavingMethodSuccesFul = True
        Catch ex As Exception
            Set_WasSavingMethodSuccesFul = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Information")
        End Try
    End Sub

#End Region

#Region "Save"

    ''' <summary>
    ''' Regenerates the temp file through WriteIntDistrToFile, then decodes
    ''' Set_Save_TemporaryFile_Path and writes the plain text over Set_Save_OriginalFile_Path.
    ''' The result only reflects the fresh content when Set_Save_TemporaryFile_Path names the
    ''' file just written at TempFilePath.
    ''' </summary>
    Public Shared Sub OverwriteExistingFile()
        WriteIntDistrToFile()
        Dim decodedCNTNT As String = decode_file(Set_Save_TemporaryFile_Path)
        Dim encodedFileContent As Byte() = New UTF8Encoding(True).GetBytes(decodedCNTNT)
        Dim EnCryptedStream As FileStream = File.Create(Set_Save_OriginalFile_Path)

        Try
            EnCryptedStream.Write(encodedFileContent, 0, encodedFileContent.Length)
            EnCryptedStream.Close()
            Set_WasSavingMethodSuccesFul = True
        Catch ex As Exception
            Set_WasSavingMethodSuccesFul = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Information")
        End Try
    End Sub

    ''' <summary>
    ''' Writes caller-supplied text as UTF-8 to FilePath, replacing any existing file, and
    ''' reports success in a message box. Unlike the save paths, it leaves
    ''' Set_WasSavingMethodSuccesFul untouched. The parameter FileContent hides the shared field
    ''' of the same name.
    ''' </summary>
    Public Shared Sub SaveDataGridViewContentIntoAFile(ByVal FileContent As String, ByVal FilePath As String)
        Dim encodedFileContent As Byte() = New UTF8Encoding(True).GetBytes(FileContent)
        Dim EnCryptedStream As FileStream = File.Create(FilePath)

        Try
            EnCryptedStream.Write(encodedFileContent, 0, encodedFileContent.Length)
            EnCryptedStream.Close()
            MsgBox("Export was succesful.")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Information")
        End Try
    End Sub

#End Region

End Class
