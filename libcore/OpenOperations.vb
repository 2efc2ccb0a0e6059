Imports System.Drawing.Text
Imports libcore.Symmetrization

''' <summary>
''' Every member is Shared, so the class works as a single loader. Its section indices and
''' EULUMDAT staging fields persist between calls and are overwritten by the next file. OpenFile
''' is the entry point, and the readers write their results into GlobalVariables rather than
''' returning them.
''' </summary>
Public Class OpenOperations

    Private Symmetrization As Symmetrization

    Private Shared Keywords_StartIndex As Integer = 0
    Private Shared Keywords_EndIndex As Integer = 0
    Private Shared TILT_StartIndex As Integer = 0
    Private Shared TILT_EndIndex As Integer = 0
    Private Shared Miscellanous_StartIndex As Integer = 0
    Private Shared Miscellanous_EndIndex As Integer = 0
    Private Shared VerticalAngles_StartIndex As Integer = 0
    Private Shared VerticalAngles_EndIndex As Integer = 0
    Private Shared HorizontalAngles_StartIndex As Integer = 0
    Private Shared HorizontalAngles_EndIndex As Integer = 0
    Private Shared IntensityTable_StartIndex As Integer = 0
    Private Shared IntensityTable_EndIndex As Integer = 0
    ''' <summary>
    ''' Counts the keyword lines that start with "[" after the first one, so the keyword table
    ''' built by Load_KEYWORDS has Keywords_Counter + 1 rows. A file with five bracketed
    ''' keywords leaves it at 4.
    ''' </summary>
    Private Shared Keywords_Counter As Integer = 0
    ''' <summary>
    ''' Always used with RemoveEmptyEntries, so runs of spaces or tabs between numbers collapse;
    ''' "1   2&lt;tab&gt;3" splits into three tokens.
    ''' </summary>
    Private Shared charSeparators() As String = {" ", vbTab}

    Sub New()

    End Sub

#Region "LOAD_FILES_GLOBALLY"

#Region "FILEFORMAT_SELECTION"

    ''' <summary>
    ''' The reset must come first because both readers fill only what the file supplies, and
    ''' later checks treat 0 or Nothing as "missing". Precondition: GlobalVariables.FileFormat
    ''' holds the extension, and GlobalVariables.TempFilePath points at the stored copy that
    ''' Crypt.decode_file reads.
    ''' </summary>
    Public Shared Sub OpenFile()

        'Reset all global variables related to OPEN/SAVE Feature to Default states
        Reset_All_GlobalVariables_For_IntDistrFile()

        ' The match is case-sensitive on the exact string. ".ies" and ".IES" are accepted,
        ' while a mixed-case extension such as ".Ies" falls into Case Else.
        Select Case GlobalVariables.FileFormat
            Case ".ies", ".IES"
                IESFileFormatSelection()

            Case ".ldt", ".LDT"
                LDTFileFormat()

            Case Else
                MsgBox("Unidentified file format. The application can not identify the file format. Please check it!",
                       MsgBoxStyle.Critical)
                ' Leaving here skips setDefaultPhotometryValues, so the flux and ratio values
                ' stay at their reset values.
                Exit Sub
        End Select

        ' Runs after either reader because every figure it computes comes from the symmetrized
        ' angle arrays and intensity table that the readers store in GlobalVariables.
        setDefaultPhotometryValues()

    End Sub

    ''' <summary>
    ''' Decodes the stored file to text and picks the parser from the first non-blank line.
    ''' LM-63-1995 and LM-63-2002 headers share one parser, and the bare 1986 header is refused
    ''' with a message. Any other header leaves without a message and without loading anything.
    ''' </summary>
    Private Shared Sub IESFileFormatSelection()

        Dim OpenedFile_allText As String = CStr(Crypt.decode_file(GlobalVariables.TempFilePath))

        ' Splitting on the individual CR and LF characters with RemoveEmptyEntries drops the
        ' empty piece between CR and LF and every empty line. CRLF, LF-only and CR-only files
        ' therefore all give one element per non-empty line; lines holding only spaces are
        ' kept.
        Dim OpenedFile_allLines() As String = OpenedFile_allText.Split(vbNewLine.ToArray, StringSplitOptions.RemoveEmptyEntries) 'Az összes nem üres sor, sorvége-karakterekkel határolva
        ReDim Preserve OpenedFile_allLines(OpenedFile_allLines.Length - 1)

        ' Trim lets trailing spaces after the header pass, but the rest of the header must
        ' match exactly, including case.
        Select Case OpenedFile_allLines(0).Trim
            Case "IESNA" 'FORMAT_1986
                MsgBox("Unfortunately you can not open this IESNA file format. Please use at least IESNA:LM-63-1995", MsgBoxStyle.Information)
                Exit Sub

            Case "IESNA:LM-63-1995"
                Call IESNA_LM_63_2002(OpenedFile_allLines)

            Case "IESNA:LM-63-2002"
                Call IESNA_LM_63_2002(OpenedFile_allLines)

            Case Else
                Exit Select

        End Select

    End Sub

    ''' <summary>
    ''' Builds AppDataDir\temp\&lt;TempFileName&gt;_V&lt;CurrentTempFileVersion&gt;.tmp. With
    ''' TempFileName "lamp" and version text "3", the path ends in \temp\lamp_V3.tmp. The folder
    ''' part is the one getTempFileFolder returns.
    ''' </summary>
    Public Shared Function getTempFilePath() As String
        getTempFilePath = GlobalVariables.AppDataDir + "\temp\" + GlobalVariables.TempFileName + "_V" + GlobalVariables.CurrentTempFileVersion + ".tmp"
    End Function

    ''' <summary>
    ''' Returns the folder used by getTempFilePath, with a trailing backslash so a file name can
    ''' be appended directly.
    ''' </summary>
    Public Shared Function getTempFileFolder() As String
        getTempFileFolder = GlobalVariables.AppDataDir + "\temp\"
    End Function

#End Region

#Region "LDT_FORMAT"

#Region "LDT_SHARED_VARIABLES"

    ''' <summary>
    ''' Staging fields for one EULUMDAT file. LDTFileFormat parses the text into these, and the
    ''' LOAD_LDT_* routines then copy or convert them into GlobalVariables. Because they are
    ''' Shared, Clear_LDT_Variables runs before each parse.
    ''' </summary>
    Private Shared LDT_Manufac As String = ""
    Private Shared LDT_TypeIndicator As String = ""
    Private Shared LDT_SymmetryIndicator As Integer = 0
    Private Shared LDT_HorizontalAnglesNumber As Integer = 0
    Private Shared LDT_HorizontalAnglesStep As Double = 0
    Private Shared LDT_VerticalAnglesNumber As Integer = 0
    Private Shared LDT_VerticalAnglesStep As Double = 0
    Private Shared LDT_MeasurementNumber As String = ""
    Private Shared LDT_LuminaireName As String = ""
    Private Shared LDT_LuminaireNumber As String = ""
    Private Shared LDT_FileName As String = ""
    Private Shared LDT_DateUser As String = ""
    Private Shared LDT_LengthDiameterOfLuminaire As Double = 0
    Private Shared LDT_WidthOfLuminaire As Double = 0
    Private Shared LDT_HeightOfLuminaire As Double = 0
    Private Shared LDT_LengthDiameterOfLuminousArea As Double = 0
    Private Shared LDT_WidthOfLuminousArea As Double = 0
    Private Shared LDT_HeightOfLuminousArea_C0 As Double = 0
    Private Shared LDT_HeightOfLuminousArea_C90 As Double = 0
    Private Shared LDT_HeightOfLuminousArea_C180 As Double = 0
    Private Shared LDT_HeightOfLuminousArea_C270 As Double = 0
    Private Shared LDT_DownwardFluxFraction_DFF As Double = 0
    Private Shared LDT_LightOutputRatioLuminaire_LORL As Double = 0
    Private Shared LDT_ConversionFactor As Double = 0
    Private Shared LDT_Tilt As Double = 0
    Private Shared LDT_NumberOfStandardLamps As Integer = 0
    ''' <summary>
    ''' One row per lamp set and six string columns, in the order the file lists them. The code
    ''' reads column 0 as the lamp count (-1 marks absolute photometry), column 2 as the
    ''' luminous flux and column 5 as the wattage.
    ''' </summary>
    Private Shared LDT_LampInformations(,) As String = New String(-1, -1) {}
    Private Shared LDT_DirectRatios_K1 As Double = 0
    Private Shared LDT_DirectRatios_K2 As Double = 0
    Private Shared LDT_DirectRatios_K3 As Double = 0
    Private Shared LDT_DirectRatios_K4 As Double = 0
    Private Shared LDT_DirectRatios_K5 As Double = 0
    Private Shared LDT_DirectRatios_K6 As Double = 0
    Private Shared LDT_DirectRatios_K7 As Double = 0
    Private Shared LDT_DirectRatios_K8 As Double = 0
    Private Shared LDT_DirectRatios_K9 As Double = 0
    Private Shared LDT_DirectRatios_K10 As Double = 0
    Private Shared LDT_HorizontalAngles() As Double = {}
    Private Shared LDT_VerticalAngles() As Double = {}
    ''' <summary>
    ''' The intensity lines are first joined into this one space-separated string.
    ''' LOAD_LDT_INTENSITYVALUES then splits, scales and stores them in LDT_IntensityValues.
    ''' </summary>
    Private Shared LDT_IntensityValues_String As String = ""
    Private Shared LDT_IntensityValues() As Double = {}

#End Region

    ''' <summary>
    ''' Needed because the fields are Shared and LDTFileFormat appends to
    ''' LDT_IntensityValues_String. Without clearing, the values of a previously opened file
    ''' would be prefixed to the new intensity list.
    ''' </summary>
    Private Shared Sub Clear_LDT_Variables()

        LDT_Manufac = ""
        LDT_TypeIndicator = ""
        LDT_SymmetryIndicator = 0
        LDT_HorizontalAnglesNumber = 0
        LDT_HorizontalAnglesStep = 0
        LDT_VerticalAnglesNumber = 0
        LDT_VerticalAnglesStep = 0
        LDT_MeasurementNumber = ""
        LDT_LuminaireName = ""
        LDT_LuminaireNumber = ""
        LDT_FileName = ""
        LDT_DateUser = ""
        LDT_LengthDiameterOfLuminaire = 0
        LDT_WidthOfLuminaire = 0
        LDT_HeightOfLuminaire = 0
        LDT_LengthDiameterOfLuminousArea = 0
        LDT_WidthOfLuminousArea = 0
        LDT_HeightOfLuminousArea_C0 = 0
        LDT_HeightOfLuminousArea_C90 = 0
        LDT_HeightOfLuminousArea_C270 = 0
        LDT_DownwardFluxFraction_DFF = 0
        LDT_LightOutputRatioLuminaire_LORL = 0
        LDT_ConversionFactor = 0
        LDT_Tilt = 0
        LDT_NumberOfStandardLamps = 0
        LDT_LampInformations = New String(-1, -1) {}
        LDT_DirectRatios_K1 = 0
        LDT_DirectRatios_K2 = 0
        LDT_DirectRatios_K3 = 0
        LDT_DirectRatios_K4 = 0
        LDT_DirectRatios_K5 = 0
        LDT_DirectRatios_K6 = 0
        LDT_DirectRatios_K7 = 0
        LDT_DirectRatios_K8 = 0
        LDT_DirectRatios_K9 = 0
        LDT_DirectRatios_K10 = 0
        LDT_HorizontalAngles = {}
        LDT_VerticalAngles = {}
        LDT_IntensityValues_String = ""
        LDT_IntensityValues = {}
    End Sub

    ''' <summary>
    ''' Parses a EULUMDAT file by fixed line positions: 26 header lines, six lines per lamp set,
    ''' ten direct ratios, the C-plane angles, the gamma angles, then every remaining value as
    ''' intensities. It then pushes the data into GlobalVariables, symmetrizes and
    ''' auto-corrects; unlike the IES path, it does not call Check_Symmetrizaton_ERROR. Parse
    ''' failures in the header raise exceptions to the caller.
    ''' </summary>
    Private Shared Sub LDTFileFormat()


        Clear_LDT_Variables()


        Dim LampInfoRecords As Integer = 0

        'LDT fájl beolvasása és memóriába töltése
        Dim LDT_TempArray As String = CStr(Crypt.decode_file(GlobalVariables.TempFilePath))

        ' Splitting on CR and LF separately with StringSplitOptions.None turns each CRLF into
        ' a line plus an empty string, so "A\r\nB\r\n" becomes {"A", "", "B", "", ""}.
        Dim LDT_LinesArray() As String = LDT_TempArray.Split(New Char() {ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.None)
        Dim LDT_FinalArray() As String = {}

        ' An empty element 1 is taken as the CRLF signature, and every second element is kept.
        ' The bound Count / 2 - 1 is a Double, rounded half-to-even when converted. Five
        ' elements give bound 2, with slots 0 and 1 filled and slot 2 left Nothing; seven
        ' elements also give bound 2, with all three slots filled.
        If LDT_LinesArray(1) = "" Then

            ReDim LDT_FinalArray((LDT_LinesArray.Count / 2) - 1)
            For i = 0 To LDT_LinesArray.Length - 2 Step 2
                LDT_FinalArray(i / 2) = LDT_LinesArray(i)
            Next

        End If

        ' Any other layout (LF-only or CR-only endings) already has one element per line and
        ' is used directly.
        If LDT_LinesArray(1) <> "" Then

            LDT_FinalArray = LDT_LinesArray

        End If

        'Az LDT fájl fejlécsorainak memóriába helyezése
        LDT_Manufac = LDT_FinalArray(0).Trim.ToString
        ' Header positions follow the EULUMDAT layout: 0 manufacturer, 1 type indicator, 2
        ' symmetry indicator, 3 and 4 number and step of C-planes, 5 and 6 number and step of
        ' gamma angles, 7 to 11 text fields, 12 to 20 dimensions, 21 to 24 DFF, LORL,
        ' conversion factor and tilt, 25 number of lamp sets.
        LDT_TypeIndicator = LDT_FinalArray(1).Trim.ToString
        LDT_SymmetryIndicator = CInt(LDT_FinalArray(2).Trim.ToString)
        LDT_HorizontalAnglesNumber = Integer.Parse(LDT_FinalArray(3).Trim.ToString)
        ' Val reads the leading number with "." as the decimal point whatever the culture, and
        ' stops at the first other character: "7.5" gives 7.5 and "12,5" gives 12.
        ' Double.Parse then receives that Double through an implicit string conversion and
        ' parses it back.
        LDT_HorizontalAnglesStep = Double.Parse(Val(LDT_FinalArray(4).Trim.ToString))
        LDT_VerticalAnglesNumber = Integer.Parse(LDT_FinalArray(5).ToString)
        LDT_VerticalAnglesStep = Double.Parse(Val(LDT_FinalArray(6).Trim.ToString))
        LDT_MeasurementNumber = LDT_FinalArray(7).Trim.ToString
        LDT_LuminaireName = LDT_FinalArray(8).Trim.ToString
        LDT_LuminaireNumber = LDT_FinalArray(9).Trim.ToString
        LDT_FileName = LDT_FinalArray(10).Trim.ToString
        LDT_DateUser = LDT_FinalArray(11).Trim.ToString
        LDT_LengthDiameterOfLuminaire = Double.Parse(Val(LDT_FinalArray(12).Trim.ToString))
        LDT_WidthOfLuminaire = Double.Parse(Val(LDT_FinalArray(13).Trim.ToString))
        LDT_HeightOfLuminaire = Double.Parse(Val(LDT_FinalArray(14).Trim.ToString))
        LDT_LengthDiameterOfLuminousArea = Double.Parse(Val(LDT_FinalArray(15).Trim.ToString))
        LDT_WidthOfLuminousArea = Double.Parse(Val(LDT_FinalArray(16).Trim.ToString))
        LDT_HeightOfLuminousArea_C0 = Double.Parse(Val(LDT_FinalArray(17).Trim.ToString))
        LDT_HeightOfLuminousArea_C90 = Double.Parse(Val(LDT_FinalArray(18).Trim.ToString))
        LDT_HeightOfLuminousArea_C180 = Double.Parse(Val(LDT_FinalArray(19).Trim.ToString))
        LDT_HeightOfLuminousArea_C270 = Double.Parse(Val(LDT_FinalArray(20).Trim.ToString))
        LDT_DownwardFluxFraction_DFF = Double.Parse(Val(LDT_FinalArray(21).Trim.ToString))
        LDT_LightOutputRatioLuminaire_LORL = Double.Parse(Val(LDT_FinalArray(22).Trim.ToString))
        LDT_ConversionFactor = Double.Parse(Val(LDT_FinalArray(23).Trim.ToString))
        LDT_Tilt = Double.Parse(Val(LDT_FinalArray(24).Trim.ToString))
        LDT_NumberOfStandardLamps = Integer.Parse(LDT_FinalArray(25).Trim.ToString)
        ' EULUMDAT has no units field, so a fixed TypeOfUnits is written here; the IES reader
        ' takes this value from the file instead.
        GlobalVariables.TypeOfUnits = 2 'Set the UNIT value to the default state

        ' Before any indexed read, checks that the line array can hold the fixed parts: 26
        ' header lines, 6 per lamp set, 10 direct ratios and one line per angle. Long
        ' arithmetic keeps large counts from overflowing. Example: 1 lamp set, 24 C-planes and
        ' 19 gamma angles need 85 lines. Intensity lines are not counted, and leaving here
        ' copies nothing into GlobalVariables except TypeOfUnits.
        If LDT_NumberOfStandardLamps < 0 OrElse LDT_HorizontalAnglesNumber < 0 OrElse LDT_VerticalAnglesNumber < 0 OrElse
           26L + 6L * LDT_NumberOfStandardLamps + 10L + LDT_HorizontalAnglesNumber + LDT_VerticalAnglesNumber > LDT_FinalArray.Length Then
            MsgBox("The application can not read the number of lamps or angles of your file. Please check the file.", MsgBoxStyle.Critical)
            Exit Sub
        End If


        LampInfoRecords = 25
        ReDim Preserve LDT_LampInformations(LDT_NumberOfStandardLamps - 1, 5)
        For i = 0 To LDT_NumberOfStandardLamps - 1
            LDT_LampInformations(i, 0) = LDT_FinalArray(LampInfoRecords + 1).Trim.ToString
            LDT_LampInformations(i, 1) = LDT_FinalArray(LampInfoRecords + 2).Trim.ToString
            LDT_LampInformations(i, 2) = LDT_FinalArray(LampInfoRecords + 3).Trim.ToString
            LDT_LampInformations(i, 3) = LDT_FinalArray(LampInfoRecords + 4).Trim.ToString
            LDT_LampInformations(i, 4) = LDT_FinalArray(LampInfoRecords + 5).Trim.ToString
            LDT_LampInformations(i, 5) = LDT_FinalArray(LampInfoRecords + 6).Trim.ToString
            LampInfoRecords = LampInfoRecords + 6
        Next

        ' After the loop the cursor sits on the last lamp line (or on 25 with no lamps), so
        ' the ten direct ratios are read at +1 to +10. The cursor then moves +11 onto the
        ' first C-plane angle.
        LDT_DirectRatios_K1 = Double.Parse(Val(LDT_FinalArray(LampInfoRecords + 1).Trim.ToString))
        LDT_DirectRatios_K2 = Double.Parse(Val(LDT_FinalArray(LampInfoRecords + 2).Trim.ToString))
        LDT_DirectRatios_K3 = Double.Parse(Val(LDT_FinalArray(LampInfoRecords + 3).Trim.ToString))
        LDT_DirectRatios_K4 = Double.Parse(Val(LDT_FinalArray(LampInfoRecords + 4).Trim.ToString))
        LDT_DirectRatios_K5 = Double.Parse(Val(LDT_FinalArray(LampInfoRecords + 5).Trim.ToString))
        LDT_DirectRatios_K6 = Double.Parse(Val(LDT_FinalArray(LampInfoRecords + 6).Trim.ToString))
        LDT_DirectRatios_K7 = Double.Parse(Val(LDT_FinalArray(LampInfoRecords + 7).Trim.ToString))
        LDT_DirectRatios_K8 = Double.Parse(Val(LDT_FinalArray(LampInfoRecords + 8).Trim.ToString))
        LDT_DirectRatios_K9 = Double.Parse(Val(LDT_FinalArray(LampInfoRecords + 9).Trim.ToString))
        LDT_DirectRatios_K10 = Double.Parse(Val(LDT_FinalArray(LampInfoRecords + 10).Trim.ToString))

        'HorizontalAngles feldolgozása
        LampInfoRecords = LampInfoRecords + 11
        ReDim Preserve LDT_HorizontalAngles(LDT_HorizontalAnglesNumber - 1)
        ' A blank line does not consume an angle slot: the cursor moves one line on and i is
        ' decremented, so the same slot is read again from the next line. Every skipped blank
        ' line stays added to the cursor, which keeps the following sections aligned.
        For i = 0 To LDT_HorizontalAnglesNumber - 1
            If Double.Parse(Val(LDT_FinalArray(LampInfoRecords + i).Trim.ToString)) = 360 Then
                LDT_HorizontalAngles(i) = Double.Parse(Val(LDT_FinalArray(LampInfoRecords + i).Trim.ToString))
            End If
            If LDT_FinalArray(LampInfoRecords + i) <> "" Then
                LDT_HorizontalAngles(i) = Double.Parse(Val(LDT_FinalArray(LampInfoRecords + i).Trim.ToString))
            End If

            If LDT_FinalArray(LampInfoRecords + i) = "" Then
                LampInfoRecords = LampInfoRecords + 1
                i = i - 1
            End If
        Next


        'VerticalAngles feldolgozása
        LampInfoRecords = LampInfoRecords + LDT_HorizontalAnglesNumber
        ' The angle loop read line cursor + i, so adding the angle count moves the cursor just
        ' past the last C-plane line, including any blanks already skipped.
        ReDim Preserve LDT_VerticalAngles(LDT_VerticalAnglesNumber - 1)
        ' Same blank-skipping scheme as for the C-planes. Afterwards the cursor advances past
        ' the last gamma angle to the first intensity line.
        For i = 0 To LDT_VerticalAnglesNumber - 1
            If LDT_FinalArray(LampInfoRecords + i) <> "" Then
                LDT_VerticalAngles(i) = Double.Parse(Val(LDT_FinalArray(LampInfoRecords + i).Trim.ToString))
            End If

            If LDT_FinalArray(LampInfoRecords + i) = "" Then
                LampInfoRecords = LampInfoRecords + 1
                i = i - 1
            End If

        Next

        'IntensityValues feldolgozása
        LampInfoRecords = LampInfoRecords + LDT_VerticalAnglesNumber
        ' Everything after the angles is taken as intensity data, whatever its count. Nothing
        ' entries (the unfilled tail slot of a CRLF conversion) and blank lines are skipped,
        ' and each value is appended with a single trailing space that the final Trim removes.
        For i = LampInfoRecords To LDT_FinalArray.Length - 1
            If Not LDT_FinalArray(i) Is Nothing Then
                If LDT_FinalArray(i).ToString.Trim <> "" Then
                    LDT_IntensityValues_String = LDT_IntensityValues_String & LDT_FinalArray(i).ToString.Trim & " "
                End If
            End If
        Next
        LDT_IntensityValues_String = LDT_IntensityValues_String.Trim

        ' Order matters here. LOAD_LDT_MISCELLANOUS sets LumensPerLamp and the global lamp
        ' table that LOAD_LDT_INTENSITYVALUES uses for its multiplier. The angle loaders set
        ' Original_HType and the angle arrays that size and select the intensity table layout.
        LOAD_LDT_TYPE()
        LOAD_LDT_KEYWORDS()
        LOAD_LDT_TILT()
        LOAD_LDT_MISCELLANOUS()
        LOAD_LDT_DIMENSIONS()
        LOAD_LDT_DIRECTRATIOS()
        LOAD_LDT_HORIZONTALANGLES()
        LOAD_LDT_VERTICALANGLES()
        LOAD_LDT_INTENSITYVALUES()
        ' Runs against the freshly loaded angles and table; Auto_Corrections then reads the
        ' symmetrized results.
        Create_SymmetrizedTable()
        Auto_Corrections()

    End Sub

#Region "LOAD_LDT_DATAS"

    ''' <summary>
    ''' Marks the source as EULUMDAT in the same field the IES reader fills with the header
    ''' line.
    ''' </summary>
    Private Shared Sub LOAD_LDT_TYPE()
        GlobalVariables.IESNA_TYPE = "Eulumdat"
    End Sub

    ''' <summary>
    ''' Builds a 17 x 2 label/value table in the shape Load_KEYWORDS produces for IES files: row
    ''' 0 the type indicator text, rows 1 to 6 the header strings, rows 7 to 16 the ten direct
    ''' ratios. CInt on the type indicator throws if it is not numeric, and a value outside 0 to
    ''' 3 leaves row 0's value Nothing.
    ''' </summary>
    Private Shared Sub LOAD_LDT_KEYWORDS()

        GlobalVariables.LDT_Keyword_Manufacturer = LDT_Manufac.Trim.ToString
        GlobalVariables.LDT_Keyword_MeasurementReportNumber = LDT_MeasurementNumber.Trim.ToString
        GlobalVariables.LDT_Keyword_LuminaireName = LDT_LuminaireName.Trim.ToString
        GlobalVariables.LDT_Keyword_LuminaireNumber = LDT_LuminaireNumber.Trim.ToString
        GlobalVariables.LDT_Keyword_Filename = LDT_FileName.Trim.ToString
        GlobalVariables.LDT_Keyword_DateUser = LDT_DateUser.Trim.ToString
        GlobalVariables.LDT_TypeIndicator = CInt(LDT_TypeIndicator)

        'Egyedi kulcsszavak -> Direct Ratios
        Dim KeywordsArray(16, 1) As String
        KeywordsArray(0, 0) = GlobalLanguage.LUMINAIRE_INFO_TYPEINDICATOR_LABEL.Trim
        Select Case GlobalVariables.LDT_TypeIndicator
            Case 0
                KeywordsArray(0, 1) = GlobalLanguage.LUMINAIRE_INFO_TYPEINDICATOR_0.Trim
            Case 1
                KeywordsArray(0, 1) = GlobalLanguage.LUMINAIRE_INFO_TYPEINDICATOR_1.Trim
            Case 2
                KeywordsArray(0, 1) = GlobalLanguage.LUMINAIRE_INFO_TYPEINDICATOR_2.Trim
            Case 3
                KeywordsArray(0, 1) = GlobalLanguage.LUMINAIRE_INFO_TYPEINDICATOR_3.Trim
        End Select
        KeywordsArray(1, 0) = GlobalLanguage.LUMINAIRE_INFO_MANUFACTURER_LABEL.Trim
        KeywordsArray(1, 1) = LDT_Manufac.Trim.ToString
        KeywordsArray(2, 0) = GlobalLanguage.LUMINAIRE_INFO_MEAUREMENTREPORT_LABEL.Trim
        KeywordsArray(2, 1) = LDT_MeasurementNumber.Trim.ToString
        KeywordsArray(3, 0) = GlobalLanguage.LUMINAIRE_INFO_LUMINAIRENAME_LABEL.Trim
        KeywordsArray(3, 1) = LDT_LuminaireName.Trim.ToString
        KeywordsArray(4, 0) = GlobalLanguage.LUMINAIRE_INFO_LUMINAIRENUMBER_LABEL.Trim
        KeywordsArray(4, 1) = LDT_LuminaireNumber.Trim.ToString
        KeywordsArray(5, 0) = GlobalLanguage.LUMINAIRE_INFO_FILENAME_LABEL.Trim
        KeywordsArray(5, 1) = LDT_FileName.Trim.ToString
        KeywordsArray(6, 0) = GlobalLanguage.LUMINAIRE_INFO_DATEPERSON_LABEL.Trim
        KeywordsArray(6, 1) = LDT_DateUser.Trim.ToString
        KeywordsArray(7, 0) = "Direct ratios DR K1"
        ' The Double is converted implicitly to its current-culture string because the table
        ' is String-typed.
        KeywordsArray(7, 1) = LDT_DirectRatios_K1
        KeywordsArray(8, 0) = "Direct ratios DR K2"
        KeywordsArray(8, 1) = LDT_DirectRatios_K2
        KeywordsArray(9, 0) = "Direct ratios DR K3"
        KeywordsArray(9, 1) = LDT_DirectRatios_K3
        KeywordsArray(10, 0) = "Direct ratios DR K4"
        KeywordsArray(10, 1) = LDT_DirectRatios_K4
        KeywordsArray(11, 0) = "Direct ratios DR K5"
        KeywordsArray(11, 1) = LDT_DirectRatios_K5
        KeywordsArray(12, 0) = "Direct ratios DR K6"
        KeywordsArray(12, 1) = LDT_DirectRatios_K6
        KeywordsArray(13, 0) = "Direct ratios DR K7"
        KeywordsArray(13, 1) = LDT_DirectRatios_K7
        KeywordsArray(14, 0) = "Direct ratios DR K8"
        KeywordsArray(14, 1) = LDT_DirectRatios_K8
        KeywordsArray(15, 0) = "Direct ratios DR K9"
        KeywordsArray(15, 1) = LDT_DirectRatios_K9
        KeywordsArray(16, 0) = "Direct ratios DR K10"
        KeywordsArray(16, 1) = LDT_DirectRatios_K10


        GlobalVariables.KEYWORDS = KeywordsArray


    End Sub

    ''' <summary>
    ''' Copies the luminaire and luminous-area dimensions unchanged, with no unit conversion.
    ''' </summary>
    Private Shared Sub LOAD_LDT_DIMENSIONS()

        GlobalVariables.LDT_LengthDiameterOfLuminaire = LDT_LengthDiameterOfLuminaire
        GlobalVariables.LDT_WidthOfLuminaire = LDT_WidthOfLuminaire
        GlobalVariables.LDT_HeightOfLuminaire = LDT_HeightOfLuminaire
        GlobalVariables.LDT_LengthDiameterOfLuminousArea = LDT_LengthDiameterOfLuminousArea
        GlobalVariables.LDT_WidthOfLuminousArea = LDT_WidthOfLuminousArea
        GlobalVariables.LDT_HeightOfLuminousArea_C0 = LDT_HeightOfLuminousArea_C0
        GlobalVariables.LDT_HeightOfLuminousArea_C90 = LDT_HeightOfLuminousArea_C90
        GlobalVariables.LDT_HeightOfLuminousArea_C180 = LDT_HeightOfLuminousArea_C180
        GlobalVariables.LDT_HeightOfLuminousArea_C270 = LDT_HeightOfLuminousArea_C270

    End Sub

    ''' <summary>
    ''' Needs GlobalVariables.LDT_DirectRatios to hold at least ten elements; the reset
    ''' allocates exactly ten.
    ''' </summary>
    Private Shared Sub LOAD_LDT_DIRECTRATIOS()
        GlobalVariables.LDT_DirectRatios(0) = LDT_DirectRatios_K1
        GlobalVariables.LDT_DirectRatios(1) = LDT_DirectRatios_K2
        GlobalVariables.LDT_DirectRatios(2) = LDT_DirectRatios_K3
        GlobalVariables.LDT_DirectRatios(3) = LDT_DirectRatios_K4
        GlobalVariables.LDT_DirectRatios(4) = LDT_DirectRatios_K5
        GlobalVariables.LDT_DirectRatios(5) = LDT_DirectRatios_K6
        GlobalVariables.LDT_DirectRatios(6) = LDT_DirectRatios_K7
        GlobalVariables.LDT_DirectRatios(7) = LDT_DirectRatios_K8
        GlobalVariables.LDT_DirectRatios(8) = LDT_DirectRatios_K9
        GlobalVariables.LDT_DirectRatios(9) = LDT_DirectRatios_K10
    End Sub

    ''' <summary>
    ''' EULUMDAT carries no tilt block, so the shared state is set as for an IES file with
    ''' TILT=NONE.
    ''' </summary>
    Private Shared Sub LOAD_LDT_TILT()
        GlobalVariables.TILT = "NONE"
    End Sub

    ''' <summary>
    ''' Maps the EULUMDAT symmetry indicator to Original_HType (0 -&gt; 4, 1 -&gt; 0, 2 -&gt; 2,
    ''' 3 -&gt; 3, 4 -&gt; 1) and sets how many planes are kept. With 24 C-planes in 15 degree
    ''' steps, indicator 0 gives 25 planes when 360 is absent, 2 and 3 give 24 / 2 + 1 = 13, and
    ''' 4 gives 24 / 4 + 1 = 7. An indicator outside 0 to 4 sets nothing, leaving
    ''' HorizontalAnglesNumber at 0.
    ''' </summary>
    Private Shared Sub LOAD_LDT_HORIZONTALANGLES()
        Dim ZERO_index As Integer = 0
        Dim NINETY_index As Integer = 0

        Select Case LDT_SymmetryIndicator
            Case 0 ' NO SYMMETRY

                If LDT_HorizontalAngles.Contains(360) Then
                    GlobalVariables.HorizontalAnglesNumber = LDT_HorizontalAnglesNumber
                Else
                    GlobalVariables.HorizontalAnglesNumber = LDT_HorizontalAnglesNumber + 1
                End If

                GlobalVariables.Original_HType = 4

                CREATE_LDT_HORIZONTALANGLES_NO_SYMMETRY()
            Case 1 ' Symmetry about vertical plane C0 = C180
                GlobalVariables.HorizontalAnglesNumber = 1
                GlobalVariables.Original_HType = 0


                CREATE_LDT_HORIZONTALANGLES_CO_SYMMETRY()
            Case 2 ' Symmetry about both verical planes (C0 = C0 and C90 = C270)
                GlobalVariables.HorizontalAnglesNumber = LDT_HorizontalAnglesNumber / 2 + 1
                GlobalVariables.Original_HType = 2


                CREATE_LDT_HORIZONTALANGLES_C0_C180_SYMMETRY()
            Case 3 ' Symmetry about vertical plane C90 = C270
                GlobalVariables.HorizontalAnglesNumber = LDT_HorizontalAnglesNumber / 2 + 1
                GlobalVariables.Original_HType = 3


                CREATE_LDT_HORIZONTALANGLES_C90_C270_SYMMETRY()
            Case 4 ' Symmetry about vertical plane C0 = C90 = C180 = C270
                GlobalVariables.HorizontalAnglesNumber = LDT_HorizontalAnglesNumber / 4 + 1
                GlobalVariables.Original_HType = 1

                CREATE_LDT_HORIZONTALANGLES_C0_C9O_SYMMETRY()
        End Select
    End Sub

    ''' <summary>
    ''' Copies the first HorizontalAnglesNumber - 1 measured angles and forces the last slot to
    ''' 360 so the plane set closes the circle. For 24 planes from 0 to 345 the result is 0, 15,
    ''' ..., 345, 360. When the file already lists 360, the count equals the measured number and
    ''' the last slot is still set to 360.
    ''' </summary>
    Private Shared Sub CREATE_LDT_HORIZONTALANGLES_NO_SYMMETRY()
        Dim uncontrolled_TempArray(GlobalVariables.HorizontalAnglesNumber - 1) As Double
        For i = 0 To GlobalVariables.HorizontalAnglesNumber - 1 - 1
            uncontrolled_TempArray(i) = LDT_HorizontalAngles(i)
        Next

        GlobalVariables.HorizontalAngles = uncontrolled_TempArray
        GlobalVariables.HorizontalAngles(GlobalVariables.HorizontalAnglesNumber - 1) = 360
    End Sub


    ''' <summary>
    ''' ReDim zero-fills, so the single kept plane is C0.
    ''' </summary>
    Private Shared Sub CREATE_LDT_HORIZONTALANGLES_CO_SYMMETRY()
        ReDim GlobalVariables.HorizontalAngles(0)
    End Sub

    ''' <summary>
    ''' The result holds the first HorizontalAnglesNumber measured angles; for a file starting
    ''' at C0 in 15 degree steps, that is 0, 15, ..., 90.
    ''' </summary>
    Private Shared Sub CREATE_LDT_HORIZONTALANGLES_C0_C9O_SYMMETRY()
        Dim uncontrolled_TempArray(GlobalVariables.HorizontalAnglesNumber - 1) As Double
        Dim ZERO_index As Integer = 0
        Dim NINETY_index As Integer = 0
        Dim k As Integer = 0


        For i = 0 To LDT_HorizontalAngles.Length - 1
            If Math.Round(LDT_HorizontalAngles(i), 0) = ("0") Then ZERO_index = i
            If Math.Round(LDT_HorizontalAngles(i), 0) = ("90") Then NINETY_index = i
        Next

        'Symmetrized

        For j = ZERO_index To NINETY_index
            uncontrolled_TempArray(j) = LDT_HorizontalAngles(j)
        Next

        For i = 0 To GlobalVariables.HorizontalAnglesNumber - 1
            uncontrolled_TempArray(i) = LDT_HorizontalAngles(i)
        Next

        GlobalVariables.HorizontalAngles = uncontrolled_TempArray

    End Sub

    ''' <summary>
    ''' Keeps the measured angles from the plane rounding to 0 through the one rounding to 180,
    ''' whose index is held in NINETY_index. In 15 degree steps that is index 0 to 12, thirteen
    ''' planes. If no plane rounds to 180, the index stays 0 and a one-element array results;
    ''' when a value repeats, the last match wins.
    ''' </summary>
    Private Shared Sub CREATE_LDT_HORIZONTALANGLES_C0_C180_SYMMETRY()
        Dim ZERO_index As Integer = 0
        Dim NINETY_index As Integer = 0
        Dim k As Integer = 0


        For i = 0 To LDT_HorizontalAngles.Length - 1
            If Math.Round(LDT_HorizontalAngles(i), 0) = ("0") Then ZERO_index = i
            If Math.Round(LDT_HorizontalAngles(i), 0) = ("180") Then NINETY_index = i
        Next

        Dim uncontrolled_TempArray(NINETY_index - ZERO_index) As Double


        For j = ZERO_index To NINETY_index
            uncontrolled_TempArray(k) = LDT_HorizontalAngles(j)
            k = k + 1
        Next

        GlobalVariables.HorizontalAngles = uncontrolled_TempArray
    End Sub

    ''' <summary>
    ''' Keeps the measured angles from the plane rounding to 90 through the one rounding to 270.
    ''' In 15 degree steps that is index 6 to 18, thirteen planes, which matches the count set
    ''' by LOAD_LDT_HORIZONTALANGLES.
    ''' </summary>
    Private Shared Sub CREATE_LDT_HORIZONTALANGLES_C90_C270_SYMMETRY()
        Dim NINETY_index As Integer = 0
        Dim TWOHUNDRED_SEVENTY_index As Integer = 0
        Dim k As Integer = 0


        For i = 0 To LDT_HorizontalAngles.Length - 1
            If Math.Round(LDT_HorizontalAngles(i), 0) = ("90") Then NINETY_index = i
            If Math.Round(LDT_HorizontalAngles(i), 0) = ("270") Then TWOHUNDRED_SEVENTY_index = i
        Next

        Dim uncontrolled_TempArray(TWOHUNDRED_SEVENTY_index - NINETY_index) As Double


        For j = NINETY_index To TWOHUNDRED_SEVENTY_index
            uncontrolled_TempArray(k) = LDT_HorizontalAngles(j)
            k = k + 1
        Next

        GlobalVariables.HorizontalAngles = uncontrolled_TempArray
    End Sub

    ''' <summary>
    ''' Classifies the gamma range by its first and last angle: 0 to 90 gives Original_VType 0,
    ''' and 0 to 180 gives 1. A range from 0 to anything else is rebuilt as a 0 to 180 grid and
    ''' also typed 1, and a range starting at 90 gives 2. A first angle other than 0 or 90 sets
    ''' nothing, leaving VerticalAngles empty from the reset.
    ''' </summary>
    Private Shared Sub LOAD_LDT_VERTICALANGLES()

        Dim ZERO_index As Integer = 0

        Select Case LDT_VerticalAngles(0)
            Case 0, 0.0R
                Select Case LDT_VerticalAngles(LDT_VerticalAngles.Length - 1)
                    Case 90, 90.0R
                        GlobalVariables.Original_VType = 0
                        GlobalVariables.VerticalAnglesNumber = LDT_VerticalAnglesNumber
                        CREATE_LDT_VERTICALANGLES_G0_90()
                    Case 180, 180.0R
                        GlobalVariables.Original_VType = 1
                        GlobalVariables.VerticalAnglesNumber = LDT_VerticalAnglesNumber
                        CREATE_LDT_VERTICALANGLES_G0_180()
                    Case Else
                        GlobalVariables.Original_VType = 1
                        ' A header step of 0 is replaced by the gap between the first two
                        ' measured angles before the grid is built.
                        If LDT_VerticalAnglesStep = 0 Then
                            LDT_VerticalAnglesStep = LDT_VerticalAngles(1) - LDT_VerticalAngles(0)
                        End If
                        ' Example: a 0 to 170 range with step 10 gives 180 / 10 + 1 = 19
                        ' angles, so the intensity tables get a 180 degree column that the
                        ' file did not measure.
                        GlobalVariables.VerticalAnglesNumber = (180 / LDT_VerticalAnglesStep) + 1
                        CREATE_LDT_UNIQUE_VERTICALANGLES_G0_180()
                End Select

            Case 90, 90.0R
                GlobalVariables.Original_VType = 2
                GlobalVariables.VerticalAnglesNumber = LDT_VerticalAnglesNumber
                CREATE_LDT_VERTICALANGLES_G90_180()
        End Select

    End Sub


    ''' <summary>
    ''' Copies the first VerticalAnglesNumber measured angles into a fresh array; the G0_180 and
    ''' G90_180 variants below do the same for their ranges.
    ''' </summary>
    Private Shared Sub CREATE_LDT_VERTICALANGLES_G0_90()
        Dim uncontrolled_TempArray(GlobalVariables.VerticalAnglesNumber - 1) As Double
        For i = 0 To GlobalVariables.VerticalAnglesNumber - 1
            uncontrolled_TempArray(i) = LDT_VerticalAngles(i)
        Next

        GlobalVariables.VerticalAngles = uncontrolled_TempArray
    End Sub

    Private Shared Sub CREATE_LDT_VERTICALANGLES_G0_180()
        Dim uncontrolled_TempArray(GlobalVariables.VerticalAnglesNumber - 1) As Double
        For i = 0 To GlobalVariables.VerticalAnglesNumber - 1
            uncontrolled_TempArray(i) = LDT_VerticalAngles(i)
        Next

        GlobalVariables.VerticalAngles = uncontrolled_TempArray
    End Sub

    Private Shared Sub CREATE_LDT_VERTICALANGLES_G90_180()
        Dim uncontrolled_TempArray(GlobalVariables.VerticalAnglesNumber - 1) As Double
        For i = 0 To GlobalVariables.VerticalAnglesNumber - 1
            uncontrolled_TempArray(i) = LDT_VerticalAngles(i)
        Next

        GlobalVariables.VerticalAngles = uncontrolled_TempArray
    End Sub

    ''' <summary>
    ''' Builds the grid as i * step, so 19 angles at step 10 yield 0, 10, ..., 180, and records
    ''' the change as an auto-correction. AutoCorr_Info accumulates one line per note until the
    ''' next reset.
    ''' </summary>
    Private Shared Sub CREATE_LDT_UNIQUE_VERTICALANGLES_G0_180()
        Dim uncontrolled_TempArray(GlobalVariables.VerticalAnglesNumber - 1) As Double
        For i = 0 To GlobalVariables.VerticalAnglesNumber - 1
            uncontrolled_TempArray(i) = i * LDT_VerticalAnglesStep
        Next

        GlobalVariables.VerticalAngles = uncontrolled_TempArray

        GlobalVariables.AutoCorr = True
        GlobalVariables.AutoCorr_Info = GlobalVariables.AutoCorr_Info & GlobalLanguage.AUTO_CORR_VERTICAL_ANGLE1.Trim & vbNewLine
    End Sub

    ''' <summary>
    ''' EULUMDAT is always read as type C photometry here, and its conversion factor becomes the
    ''' candela multiplier.
    ''' </summary>
    Private Shared Sub LOAD_LDT_MISCELLANOUS()


        GlobalVariables.TypeOfPhotometric = 1 ' Type of Photometrics is everytime a DEGREE for LDT files.

        'Candela Multiplier
        GlobalVariables.CandellaMultiplier = Double.Parse(Val(LDT_ConversionFactor))

        'LDT() számszerű adatok viszonylatban
        GlobalVariables.LDT_NumberStandardLamps = Integer.Parse(Val(LDT_NumberOfStandardLamps))
        GlobalVariables.LDT_LampInformations = LDT_LampInformations

        'Változók deklarálása
        Dim NumberOfLampsSum As Double = 0
        Dim LumensPerLamp As Double = 0
        Dim InputWatts As Double = 0

        'Abban az esetben, ha 1 lámpa van, és a lámpaszám nem -1
        If LDT_NumberOfStandardLamps = 1 And Not LDT_LampInformations(0, 0) = -1 Then

            'Akkor
            GlobalVariables.NumberOfLamps = Integer.Parse(LDT_NumberOfStandardLamps)
            ' Comparing the String cell with -1 converts the text to a number, so a
            ' non-numeric lamp count raises InvalidCastException. With one set, LumensPerLamp
            ' becomes flux times count: 2 lamps of 3200 lm give 6400.
            GlobalVariables.LumensPerLamp = Double.Parse(Val(LDT_LampInformations(0, 2))) * Integer.Parse(Val(LDT_LampInformations(0, 0)))
            Dim sVal As String = LDT_LampInformations(0, 5)
            GlobalVariables.InputWatts = Double.Parse(Val(sVal))

        End If

        ' A count of -1 marks absolute photometry. LumensPerLamp = -1 is the flag later read
        ' by LOAD_LDT_INTENSITYVALUES and setRelativeTotalFlux.
        If LDT_NumberOfStandardLamps = 1 And LDT_LampInformations(0, 0) = -1 Then

            'Akkor
            GlobalVariables.NumberOfLamps = 1
            GlobalVariables.LumensPerLamp = -1
            GlobalVariables.InputWatts = Double.Parse(Val(LDT_LampInformations(0, 5)))

        End If

        ' With several lamp sets, flux times count and the wattages are summed over all sets,
        ' while NumberOfLamps receives the number of sets. Example: sets (1 x 3000 lm, 20 W)
        ' and (2 x 1500 lm, 30 W) give LumensPerLamp 6000, InputWatts 50 and NumberOfLamps 2.
        If LDT_NumberOfStandardLamps > 1 And Not LDT_LampInformations(0, 0) = -1 Then

            'Akkor számitjuk ki:
            For i = 0 To LDT_LampInformations.GetUpperBound(0)
                NumberOfLampsSum = NumberOfLampsSum + Double.Parse(Val(LDT_LampInformations(i, 0)))
                LumensPerLamp = LumensPerLamp + (Double.Parse(Val(LDT_LampInformations(i, 2))) * Integer.Parse(Val(LDT_LampInformations(i, 0))))
                InputWatts = InputWatts + Double.Parse(Val(LDT_LampInformations(i, 5)))
            Next

            GlobalVariables.NumberOfLamps = LDT_NumberOfStandardLamps
            GlobalVariables.LumensPerLamp = LumensPerLamp
            GlobalVariables.InputWatts = InputWatts

        End If

    End Sub

    ''' <summary>
    ''' EULUMDAT intensities are per 1000 lm of lamp flux, so each value is multiplied by total
    ''' flux / 1000 to give candela. Example: 2 lamps of 3200 lm make the multiplier 6.4, and a
    ''' stored 250 becomes 1600. In the absolute case (-1), the first set's flux column alone is
    ''' used.
    ''' </summary>
    Private Shared Sub LOAD_LDT_INTENSITYVALUES()

        'Initialize Intensity Value arrays
        Dim tempArray() As String = LDT_IntensityValues_String.Trim.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
        Dim multiplier As Double = 1

        'Initialize the value for multipliers
        If GlobalVariables.LumensPerLamp = -1 Then
            multiplier = Double.Parse(Val(GlobalVariables.LDT_LampInformations(0, 2).Trim)) / 1000
        Else
            Dim BulbNumber As Double = 0
            For i = 0 To GlobalVariables.LDT_LampInformations.GetUpperBound(0)
                BulbNumber = BulbNumber + Double.Parse(Val(GlobalVariables.LDT_LampInformations(i, 2))) * Integer.Parse(Val(GlobalVariables.LDT_LampInformations(i, 0)))
            Next

            multiplier = CDbl(BulbNumber / 1000)
        End If

        'Luminous Intensity Table
        ReDim Preserve LDT_IntensityValues(tempArray.Length)
        ' The array's upper bound equals the value count, so it has one spare slot beyond the
        ' parsed values, left at 0.
        For i = 0 To tempArray.Length - 1
            LDT_IntensityValues(i) = Double.Parse(Val(tempArray(i).Trim.ToString)) * multiplier
        Next

        LDT_INTENSITYTABLE_SYMMETRY()

    End Sub

    ''' <summary>
    ''' Dispatches on the Original_HType just set by LOAD_LDT_HORIZONTALANGLES.
    ''' </summary>
    Private Shared Sub LDT_INTENSITYTABLE_SYMMETRY()
        Select Case GlobalVariables.Original_HType
            Case 0
                LDT_INTENSITYTABLE_C0_SYMMETRY()
            Case 1
                LDT_INTENSITYTABLE_C0_C90_SYMMETRY()
            Case 2
                LDT_INTENSITYTABLE_C0_C180_SYMMETRY()
            Case 3
                LDT_INTENSITYTABLE_C90_C270_SYMMETRY()
            Case 4
                LDT_INTENSITYTABLE_NOSYMMETRY()
        End Select
    End Sub

    ''' <summary>
    ''' Out-of-range positions read as 0, so a file with fewer intensity values than planes
    ''' times angles yields zero cells instead of an exception. The Long parameter keeps the
    ''' plane-times-count product from overflowing.
    ''' </summary>
    Private Shared Function LDT_IntensityValueAt(ByVal index As Long) As Double
        If index < 0 OrElse index > LDT_IntensityValues.GetUpperBound(0) Then Return 0
        Return LDT_IntensityValues(CInt(index))
    End Function

    ''' <summary>
    ''' Values are stored plane by plane, so plane i, angle k sits at VerticalAnglesNumber * i +
    ''' k. All planes but the last are read and rounded to two decimals, then plane 0 is copied
    ''' into the final 360 row; with 25 rows, row 24 repeats row 0.
    ''' </summary>
    Private Shared Sub LDT_INTENSITYTABLE_NOSYMMETRY()
        Dim temp_array(,) As Double = New Double(GlobalVariables.HorizontalAngles.Length - 1, GlobalVariables.VerticalAngles.Length - 1) {}

        For i = 0 To GlobalVariables.HorizontalAnglesNumber - 1 - 1
            For k = 0 To LDT_VerticalAnglesNumber - 1
                temp_array(i, k) = Math.Round(LDT_IntensityValueAt(CLng(LDT_VerticalAnglesNumber) * i + k), 2)
            Next
        Next

        ' Loops over the global vertical count, which equals the measured count except for the
        ' rebuilt 0 to 180 grid.
        For i = 0 To GlobalVariables.VerticalAnglesNumber - 1
            temp_array(GlobalVariables.HorizontalAnglesNumber - 1, i) = Math.Round(temp_array(0, i), 2)
        Next

        GlobalVariables.IntensityTable = temp_array
    End Sub

    ''' <summary>
    ''' One row only, so the stride multiplies j = 0 and the values are the first block in file
    ''' order. Unlike the no-symmetry case, they are not rounded.
    ''' </summary>
    Private Shared Sub LDT_INTENSITYTABLE_C0_SYMMETRY()
        Dim temp_array(0, GlobalVariables.VerticalAngles.Length - 1) As Double


        For j = 0 To 0
            For k = 0 To GlobalVariables.VerticalAngles.Length - 1
                temp_array(j, k) = Double.Parse(Val(LDT_IntensityValueAt(CLng(GlobalVariables.VerticalAnglesNumber) * j + k)))
            Next
        Next

        GlobalVariables.IntensityTable = temp_array
    End Sub

    ''' <summary>
    ''' A symmetric EULUMDAT file stores only the kept planes, so row j is simply the j-th block
    ''' of LDT_VerticalAnglesNumber values.
    ''' </summary>
    Private Shared Sub LDT_INTENSITYTABLE_C0_C90_SYMMETRY()
        Dim temp_array(,) As Double = New Double(GlobalVariables.HorizontalAngles.Length - 1, GlobalVariables.VerticalAngles.Length - 1) {}

        For j = 0 To GlobalVariables.HorizontalAngles.Length - 1
            For k = 0 To LDT_VerticalAnglesNumber - 1
                temp_array(j, k) = Double.Parse(Val(LDT_IntensityValueAt(CLng(LDT_VerticalAnglesNumber) * j + k)))
            Next
        Next
        GlobalVariables.IntensityTable = temp_array
    End Sub

    Private Shared Sub LDT_INTENSITYTABLE_C0_C180_SYMMETRY()
        Dim temp_array(,) As Double = New Double(GlobalVariables.HorizontalAngles.Length - 1, GlobalVariables.VerticalAngles.Length - 1) {}
        For j = 0 To GlobalVariables.HorizontalAngles.Length - 1
            For k = 0 To LDT_VerticalAnglesNumber - 1
                temp_array(j, k) = Double.Parse(Val(LDT_IntensityValueAt(CLng(LDT_VerticalAnglesNumber) * j + k)))
            Next
        Next
        GlobalVariables.IntensityTable = temp_array
    End Sub

    ''' <summary>
    ''' Same block reading, but rows are filled in reverse: with 13 rows, block 0 lands in row
    ''' 12 and block 12 in row 0.
    ''' </summary>
    Private Shared Sub LDT_INTENSITYTABLE_C90_C270_SYMMETRY()
        Dim temp_array(,) As Double = New Double(GlobalVariables.HorizontalAngles.Length - 1, GlobalVariables.VerticalAngles.Length - 1) {}
        For j = 0 To GlobalVariables.HorizontalAngles.Length - 1
            For k = 0 To LDT_VerticalAnglesNumber - 1
                temp_array(GlobalVariables.HorizontalAngles.Length - 1 - j, k) = Double.Parse(Val(LDT_IntensityValueAt(CLng(LDT_VerticalAnglesNumber) * j + k)))
            Next
        Next
        GlobalVariables.IntensityTable = temp_array
    End Sub

#End Region

#End Region

#Region "IES_FORMAT"

    ''' <summary>
    ''' Runs the IES pipeline: locate sections, verify that each was found, load each section
    ''' into GlobalVariables, validate the loaded values, symmetrize, check symmetrization, then
    ''' auto-correct. The structure and loaded-data stages show a numbered message and stop on
    ''' failure.
    ''' </summary>
    Private Shared Sub IESNA_LM_63_2002(ByVal IESFile_AllLines() As String)

        Dim Analyze_Structure As String = ""
        Dim Analyze_Data As String = ""

        Analyze_IESFile_Structure(IESFile_AllLines)
        Select Case CheckingAnalyzed_IESFile_Structure()
            Case 0
                Analyze_Structure = "OK"
            Case 1
                MsgBox("ERROR_1: Valami hiba történt a fájl kulcsszavainak analizálása során", MsgBoxStyle.Critical)
                Exit Sub
            Case 2
                MsgBox("ERROR_2: Valami hiba történt a fájl TITL-ének analizálása során", MsgBoxStyle.Critical)
                Exit Sub
            Case 3
                MsgBox("ERROR_3: Valami hiba történt a fájl egyéb információjának analizálása során", MsgBoxStyle.Critical)
                Exit Sub
            Case 4
                MsgBox("ERROR_4: Valami hiba történt a fájl vertikális síkjainak analizálása során", MsgBoxStyle.Critical)
                Exit Sub
            Case 5
                MsgBox("ERROR_5: Valami hiba történt a fájl horizontális síkjainak analizálása során", MsgBoxStyle.Critical)
                Exit Sub
            Case 6
                MsgBox("ERROR_6: Valami hiba történt a fájl eloszlás értékeinek analizálása során", MsgBoxStyle.Critical)
                Exit Sub
            Case Else
                MsgBox("ERROR_7: Ismeretlen hiba történt a fájl analizálása során", MsgBoxStyle.Critical)
                Exit Sub
        End Select

        ' Every non-zero code exits above, so the loads always run once this point is reached.
        If Analyze_Structure = "OK" Then

            ' Load_MISCELLANOUS must come before Load_INTENSITYTABLE because the table is
            ' sized from the angle counts it stores. The angle loaders also set Original_VType
            ' and Original_HType, which symmetrization uses.
            Load_IESNA_TYPE(IESFile_AllLines(0))
            Load_KEYWORDS(IESFile_AllLines)
            Load_TILT(IESFile_AllLines)
            Load_MISCELLANOUS(IESFile_AllLines)
            Load_VERTICALANGLES(IESFile_AllLines)
            Load_HORIZONTALANGLES(IESFile_AllLines)
            Load_INTENSITYTABLE(IESFile_AllLines)

        End If

        ' Analyze_LOADED_Datas reports only the last failing check in its own order. Codes 21
        ' to 23 (zero ballast factor, ballast-lamp factor or input watts) are accepted here
        ' and left to Auto_Corrections.
        Select Case Analyze_LOADED_Datas()
            Case 0
                Analyze_Data = "OK"

            Case 10
                MsgBox("The application can not set the TILT value(s). Please check the file.", MsgBoxStyle.Critical)
                Exit Sub

            Case 11
                MsgBox("The application can not set the Number of Lamps value. Please check the file.", MsgBoxStyle.Critical)
                Exit Sub

            Case 12
                MsgBox("The application can not set the Lumens per Lamp value. Please check the file.", MsgBoxStyle.Critical)
                Exit Sub

            Case 13
                MsgBox("The application can not set the Candela Multiplier value. Please check the file.", MsgBoxStyle.Critical)
                Exit Sub

            Case 14
                MsgBox("The application can not set the Number of Vertical Angles value. Please check the file.", MsgBoxStyle.Critical)
                Exit Sub

            Case 15
                MsgBox("The application can not set the Number of Horizontal Angles value. Please check the file.", MsgBoxStyle.Critical)
                Exit Sub

            Case 16
                MsgBox("The application can not set the Type of Photometric value. Please check the file.", MsgBoxStyle.Critical)
                Exit Sub

            Case 17
                MsgBox("The application can not set the Type of Units value. Please check the file.", MsgBoxStyle.Critical)
                Exit Sub

            Case 21, 22, 23

            Case 24
                MsgBox("The application can not set the Keywords values. Please check the file.", MsgBoxStyle.Critical)
                Exit Sub

            Case 25
                MsgBox("The application does not support B-type photometric file.", MsgBoxStyle.Critical)
                Exit Sub

            Case 26
                MsgBox("The application does not support A-type photometric file.", MsgBoxStyle.Critical)
                Exit Sub

        End Select

        'Symmetrization
        Create_SymmetrizedTable()

        ' Symmetrization failures show a message but do not leave the method early; only a
        ' clean result reaches Auto_Corrections.
        Select Case Check_Symmetrizaton_ERROR()
            Case 25 'Horizontal Symmetrization ERROR
                MsgBox("The application can not symmetrize horizontal angles of your file. Please check the file.", MsgBoxStyle.Critical)
            Case 26 'Vertical Symmetrization ERROR
                MsgBox("The application can not symmetrize vertical angles of your file. Please check the file.", MsgBoxStyle.Critical)
            Case 27 'CandelaTable Symmetrization ERROR
                MsgBox("The application can not symmetrize intensity distribution datas of your file. Please check the file.", MsgBoxStyle.Critical)
            Case 28
                MsgBox("The application can not determine horizontal symmetry of your file. Please check the file.", MsgBoxStyle.Critical)
            Case 29
                MsgBox("The application can not determine vertical symmetry of your file. Please check the file.", MsgBoxStyle.Critical)
            Case Else
                'Auto-Corrections
                Auto_Corrections()
        End Select

    End Sub

    ''' <summary>
    ''' A single pass over the lines from 1 onwards. Keywords begin at the first "[" line and
    ''' end just before "TILT=". The next lines feed tokens into the miscellaneous block until
    ''' 13 are collected, and its 4th and 5th tokens give the vertical and horizontal angle
    ''' counts. Angles are then collected until each count is met; each section's start is set
    ''' inside the iteration that closes the previous one.
    ''' </summary>
    Private Shared Sub Analyze_IESFile_Structure(ByVal IESFile_Structure() As String)


        Dim ManufacturerCount As Integer = 0
        Dim Manufacturer_OpeningString As String = ""
        Dim Manufacturer_Array() As String = {}

        Dim VerticalAnglesCount As Integer = 0
        Dim HorizontalAnglesCount As Integer = 0
        Dim VerticalAnglesNumber As Integer = 0
        Dim HorizontalAnglesNumber As Integer = 0
        Dim VerticalAngles_OpeningString As String = ""
        Dim VerticalAngles_Array() As String = {}
        Dim HorizontalAngles_OpeningString As String = ""
        Dim HorizontalAngles_Array() As String = {}

        Keywords_StartIndex = 0
        Keywords_EndIndex = 0

        TILT_StartIndex = 0
        TILT_EndIndex = 0

        Miscellanous_StartIndex = 0
        Miscellanous_EndIndex = 0

        VerticalAngles_StartIndex = 0
        VerticalAngles_EndIndex = 0

        HorizontalAngles_StartIndex = 0
        HorizontalAngles_EndIndex = 0

        IntensityTable_StartIndex = 0
        IntensityTable_EndIndex = 0

        Keywords_Counter = 0

        For i = 1 To IESFile_Structure.Length - 1

            If Not IESFile_Structure(i).Trim = "" Then

                If IESFile_Structure(i).Trim.StartsWith("[") Then

                    ' Only lines starting with "[" are counted; continuation lines of a
                    ' keyword are not.
                    If Not Keywords_StartIndex = 0 Then
                        Keywords_Counter = Keywords_Counter + 1
                    Else
                        Keywords_StartIndex = i
                    End If

                End If

                ' Only TILT=NONE sets the TILT indices and the start of the miscellaneous
                ' block. INCLUDE, FILE and unknown values show a message and leave them 0, so
                ' when keywords were found the structure check returns 2.
                If IESFile_Structure(i).Trim.StartsWith("TILT=") Then
                    Keywords_EndIndex = i - 1

                    Select Case IESFile_Structure(i).Trim
                        Case "TILT=NONE"
                            TILT_StartIndex = i
                            TILT_EndIndex = i
                            Miscellanous_StartIndex = i + 1
                        Case "TILT=INCLUDE"
                            MsgBox("The program can not use 'INCLUDE' parameter to tilt. We are working on the solution", MsgBoxStyle.Information)
                        Case "TILT=FILE"
                            MsgBox("The program can not use 'FILE' parameter to tilt. We are working on the solution", MsgBoxStyle.Information)
                        Case Else
                            MsgBox("Unknown tilt parameter!", MsgBoxStyle.Critical)

                    End Select

                End If

                'Miscellanous Analyze


                If Not Miscellanous_StartIndex = 0 And Not TILT_EndIndex = i And VerticalAngles_StartIndex = 0 And HorizontalAngles_StartIndex = 0 Then

                    ' In the guard above, Not binds looser than =, so each term reads "is not
                    ' equal". The TILT_EndIndex term keeps the TILT line itself out of the
                    ' tokens. Inserting at the current length appends the line, and the spaces
                    ' around it stop the last token of one line fusing with the first of the
                    ' next.
                    Manufacturer_OpeningString = Manufacturer_OpeningString.Trim.Insert(Manufacturer_OpeningString.Trim.Length, " " & IESFile_Structure(i).ToString & " ")
                    Manufacturer_Array = Manufacturer_OpeningString.Trim.Split(charSeparators, StringSplitOptions.RemoveEmptyEntries)
                    ManufacturerCount = Manufacturer_Array.Length

                    ' LM-63 lists ten values on one line and three on the next, so 13 tokens
                    ' close the block. Example: "1 1000 1 19 5 1 2 0.5 0.6 0.1" followed by "1
                    ' 1 50" reaches 13 on the second line, giving 19 vertical and 5 horizontal
                    ' angles.
                    If ManufacturerCount = 13 Then 'miscellanous arraylenght = 13
                        Miscellanous_EndIndex = i
                        VerticalAngles_StartIndex = 1 + i

                        VerticalAnglesNumber = CInt(Manufacturer_Array(3))
                        HorizontalAnglesNumber = CInt(Manufacturer_Array(4))

                    ElseIf ManufacturerCount > 13 Then
                        ' Overshooting 13 shows a message but leaves VerticalAngles_StartIndex
                        ' at 0, so the structure check later returns 4.
                        MsgBox("ERROR_9: A szükséges információk száma nem egyezik meg az LM-63-2002-ben előírttal.", MsgBoxStyle.Critical)
                    End If

                End If

                'VerticalAngles Analyze
                If Not VerticalAngles_StartIndex = 0 And Not TILT_EndIndex = i And Not Miscellanous_EndIndex = i And HorizontalAngles_StartIndex = 0 Then

                    ' The guard against Miscellanous_EndIndex stops the line that closed the
                    ' miscellaneous block from being counted as angles in the same iteration.
                    ' Tokens accumulate across any number of lines.
                    VerticalAngles_OpeningString = VerticalAngles_OpeningString.Trim.Insert(VerticalAngles_OpeningString.Trim.Length, " " & IESFile_Structure(i).ToString & " ")
                    VerticalAngles_Array = VerticalAngles_OpeningString.Trim.Split(charSeparators, StringSplitOptions.RemoveEmptyEntries)
                    VerticalAnglesCount = VerticalAngles_Array.Length

                    ' The block closes when the token count reaches the declared number. An
                    ' overshoot ends the scan with the horizontal start still 0, so the
                    ' structure check returns 5.
                    If VerticalAnglesCount = VerticalAnglesNumber Then
                        VerticalAngles_EndIndex = i
                        HorizontalAngles_StartIndex = i + 1
                    ElseIf VerticalAnglesCount > VerticalAnglesNumber Then
                        MsgBox("ERROR_8: Hiba történt a fájl vertikális síkjainak analízásása során." & vbNewLine &
           "A megadott " & VerticalAnglesNumber.ToString & " nem egyezik meg a tényleges vertikális síkok számával.", MsgBoxStyle.Critical)
                        Exit For
                    End If
                End If

                ' Excluding VerticalAngles_EndIndex keeps the closing line of the vertical
                ' block out. An overshoot ends the scan and leaves the intensity start at 0,
                ' so the structure check returns 6.
                If Not HorizontalAngles_StartIndex = 0 And Not TILT_EndIndex = i And Not Miscellanous_EndIndex = i And Not VerticalAngles_EndIndex = i And HorizontalAngles_EndIndex = 0 Then

                    HorizontalAngles_OpeningString = HorizontalAngles_OpeningString.Trim.Insert(HorizontalAngles_OpeningString.Trim.Length, " " & IESFile_Structure(i).ToString & " ")
                    HorizontalAngles_Array = HorizontalAngles_OpeningString.Trim.Split(charSeparators, StringSplitOptions.RemoveEmptyEntries)
                    HorizontalAnglesCount = HorizontalAngles_Array.Length

                    If HorizontalAnglesCount = HorizontalAnglesNumber Then
                        HorizontalAngles_EndIndex = i
                        IntensityTable_StartIndex = 1 + i
                    ElseIf HorizontalAnglesCount > HorizontalAnglesNumber Then
                        MsgBox("ERROR_9: Hiba történt a fájl horizontális síkjainak analízásása során." & vbNewLine &
           "A megadott " & HorizontalAnglesNumber.ToString & " érték nem egyezik meg a tényleges horizontális síkok számával.", MsgBoxStyle.Critical)
                        Exit For
                    End If
                End If

                'IntensytyTAble and END of File Analyze
                If Not HorizontalAngles_StartIndex = 0 And Not TILT_EndIndex = i And Not Miscellanous_EndIndex = i And Not VerticalAngles_EndIndex = i And Not HorizontalAngles_EndIndex = 0 Then

                    ' The guard above does not exclude the line that closed the horizontal
                    ' block, so the scan stops on that same line. IntensityTable_StartIndex is
                    ' already the next line, and the end is set to the array length so the
                    ' loader reads to the last line.
                    IntensityTable_EndIndex = IESFile_Structure.Length
                    Exit For

                End If

            End If


        Next


    End Sub

    ''' <summary>
    ''' Returns the number of the first section, in file order, whose start and end are both
    ''' still 0, or 0 when all six were located. The boxed Integer is matched by the Select Case
    ''' in IESNA_LM_63_2002.
    ''' </summary>
    Private Shared Function CheckingAnalyzed_IESFile_Structure() As Object

        Dim ResultNumber As Integer = 0

        'Keywords
        If Keywords_StartIndex = 0 And Keywords_EndIndex = 0 Then
            ResultNumber = 1
            Return ResultNumber
            Exit Function
        End If

        'TILT
        If TILT_StartIndex = 0 And TILT_EndIndex = 0 Then
            ResultNumber = 2
            Return ResultNumber
            Exit Function
        End If

        'Miscellanous Information
        If Miscellanous_StartIndex = 0 And Miscellanous_EndIndex = 0 Then
            ResultNumber = 3
            Return ResultNumber
            Exit Function
        End If

        'Vertical Angles
        If VerticalAngles_StartIndex = 0 And VerticalAngles_EndIndex = 0 Then
            ResultNumber = 4
            Return ResultNumber
            Exit Function
        End If

        'Horizontal Angles
        If HorizontalAngles_StartIndex = 0 And HorizontalAngles_EndIndex = 0 Then
            ResultNumber = 5
            Return ResultNumber
            Exit Function
        End If

        'Intensity Table
        If IntensityTable_StartIndex = 0 And IntensityTable_EndIndex = 0 Then
            ResultNumber = 6
            Return ResultNumber
            Exit Function
        End If

        Return ResultNumber

    End Function

    ''' <summary>
    ''' Each check overwrites the previous result, so when several values are missing the one
    ''' tested last wins. For example, NumberOfLamps = 0 together with CandellaMultiplier = 0,
    ''' all else valid, returns 13. BallastFactor and BallastLampFactor start at 1 after the
    ''' reset, so 21 and 22 arise only from zeros in the file.
    ''' </summary>
    Private Shared Function Analyze_LOADED_Datas() As Object

        Dim ErrorNumber As Integer = 0

        If GlobalVariables.KEYWORDS Is Nothing Then ErrorNumber = 24
        If GlobalVariables.TypeOfPhotometric = 2 Then ErrorNumber = 25
        If GlobalVariables.TypeOfPhotometric = 3 Then ErrorNumber = 26
        If GlobalVariables.TILT = "" Then ErrorNumber = 10
        If GlobalVariables.NumberOfLamps = 0 Then ErrorNumber = 11
        If GlobalVariables.LumensPerLamp = 0 Then ErrorNumber = 12
        If GlobalVariables.CandellaMultiplier = 0 Then ErrorNumber = 13
        If GlobalVariables.VerticalAnglesNumber = 0 Then ErrorNumber = 14
        If GlobalVariables.HorizontalAnglesNumber = 0 Then ErrorNumber = 15
        If GlobalVariables.TypeOfPhotometric = 0 Then ErrorNumber = 16
        If GlobalVariables.TypeOfUnits = 0 Then ErrorNumber = 17
        If GlobalVariables.BallastFactor = 0 Then ErrorNumber = 21
        If GlobalVariables.BallastLampFactor = 0 Then ErrorNumber = 22
        If GlobalVariables.InputWatts = 0 Then ErrorNumber = 23

        Return ErrorNumber

    End Function

#Region "ANALYZE_AND_LOAD_INTENSITY_TABLE"

    ''' <summary>
    ''' Stores the header line exactly as read, untrimmed.
    ''' </summary>
    Public Shared Sub Load_IESNA_TYPE(ByVal IESNA_TYPE As String)
        GlobalVariables.IESNA_TYPE = IESNA_TYPE
    End Sub

    ''' <summary>
    ''' Each non-blank line in the keyword range is split at its first "]" into the bracketed
    ''' name and the rest as value. "[TEST] 12345" becomes ("[TEST]", "12345"), and a bare
    ''' "[MORE]" becomes ("[MORE]", ""). The table has Keywords_Counter + 1 rows, and after
    ''' storing it the _DIRECT_RATIOS_K1 to K10 keywords are copied into LDT_DirectRatios.
    ''' </summary>
    Public Shared Sub Load_KEYWORDS(ByVal Keywords As String())

        Dim Temp_Str() As String

        Dim i As Integer
        Dim k As Integer = 0

        Dim Keyword_TempArray As String(,) = New String(Keywords_Counter, 1) {} ' -> [_VARIABLE]

        For i = Keywords_StartIndex To Keywords_EndIndex
            If Keywords(i).Trim.ToString <> "" Then
                Temp_Str = Keywords(i).Trim.ToString.Split("]", 2, StringSplitOptions.RemoveEmptyEntries)
                If Temp_Str.Length = 1 Then
                    Keyword_TempArray(k, 0) = Temp_Str(0).Trim & "]"
                    Keyword_TempArray(k, 1) = ""
                ElseIf Temp_Str.Length = 2 Then
                    Keyword_TempArray(k, 0) = Temp_Str(0).Trim.ToString & "]"
                    Keyword_TempArray(k, 1) = Temp_Str(1).Trim.ToString
                End If

                k = k + 1
            End If

        Next

        GlobalVariables.KEYWORDS = Keyword_TempArray

        ' CDbl uses the current culture and throws on text that is not a number, such as an
        ' empty value, so a direct-ratio keyword must carry a parsable number.
        For i = 0 To GlobalVariables.KEYWORDS.GetUpperBound(0)
            Select Case GlobalVariables.KEYWORDS(i, 0)
                Case "[_DIRECT_RATIOS_K1]"
                    GlobalVariables.LDT_DirectRatios(0) = CDbl(GlobalVariables.KEYWORDS(i, 1))
                Case "[_DIRECT_RATIOS_K2]"
                    GlobalVariables.LDT_DirectRatios(1) = CDbl(GlobalVariables.KEYWORDS(i, 1))
                Case "[_DIRECT_RATIOS_K3]"
                    GlobalVariables.LDT_DirectRatios(2) = CDbl(GlobalVariables.KEYWORDS(i, 1))
                Case "[_DIRECT_RATIOS_K4]"
                    GlobalVariables.LDT_DirectRatios(3) = CDbl(GlobalVariables.KEYWORDS(i, 1))
                Case "[_DIRECT_RATIOS_K5]"
                    GlobalVariables.LDT_DirectRatios(4) = CDbl(GlobalVariables.KEYWORDS(i, 1))
                Case "[_DIRECT_RATIOS_K6]"
                    GlobalVariables.LDT_DirectRatios(5) = CDbl(GlobalVariables.KEYWORDS(i, 1))
                Case "[_DIRECT_RATIOS_K7]"
                    GlobalVariables.LDT_DirectRatios(6) = CDbl(GlobalVariables.KEYWORDS(i, 1))
                Case "[_DIRECT_RATIOS_K8]"
                    GlobalVariables.LDT_DirectRatios(7) = CDbl(GlobalVariables.KEYWORDS(i, 1))
                Case "[_DIRECT_RATIOS_K9]"
                    GlobalVariables.LDT_DirectRatios(8) = CDbl(GlobalVariables.KEYWORDS(i, 1))
                Case "[_DIRECT_RATIOS_K10]"
                    GlobalVariables.LDT_DirectRatios(9) = CDbl(GlobalVariables.KEYWORDS(i, 1))

            End Select
        Next

    End Sub

    ''' <summary>
    ''' On the IESNA_LM_63_2002 path, the structure pass sets the TILT indices only for
    ''' TILT=NONE, so the range is a single line and "NONE" is the value stored. A range
    ''' matching none of the cases would leave TILT empty, which Analyze_LOADED_Datas reports as
    ''' 10.
    ''' </summary>
    Public Shared Sub Load_TILT(ByVal TILT_Array() As String)

        Dim TILT_TempArray() As String = {}

        For i = TILT_StartIndex To TILT_EndIndex

            If TILT_Array(i).Trim = "" Then
                i = i + 1
            End If


            Select Case TILT_Array(TILT_StartIndex).Trim
                Case "TILT=NONE"
                    GlobalVariables.TILT = "NONE"
                Case "TILT=INCLUDE"
                    GlobalVariables.TILT = "INCLUDE"
                Case "TILT=FILE"
                    GlobalVariables.TILT = "FILE"
            End Select

        Next

    End Sub

    ''' <summary>
    ''' Joins the miscellaneous lines and reads the 13 tokens in LM-63 order: lamps, lumens per
    ''' lamp, candela multiplier, vertical and horizontal angle counts, photometric type, units
    ''' type, width, length, height, ballast factor, ballast-lamp factor and input watts.
    ''' Convert.ToInt32 accepts only integer text, so a token such as "1.0" raises
    ''' FormatException. Lumens -1 is kept as the absolute-photometry flag.
    ''' </summary>
    Public Shared Sub Load_MISCELLANOUS(ByVal Miscellanous_Array() As String)
        Dim Miscellanous_OpeningString As String = ""
        Dim Misc_TempNum As Integer = 0
        Dim Miscellanous_TempArray() As String = {}

        'FILTER
        For i = Miscellanous_StartIndex To Miscellanous_EndIndex
            If Not Miscellanous_Array(i).Trim.ToString = "" Then
                Miscellanous_OpeningString = Miscellanous_OpeningString.Trim.Insert(Miscellanous_OpeningString.Trim.Length, " " & Miscellanous_Array(i).ToString & " ")
            End If
        Next

        'Data Load
        Miscellanous_TempArray = Miscellanous_OpeningString.Trim.Split(charSeparators, StringSplitOptions.RemoveEmptyEntries)
        GlobalVariables.NumberOfLamps = Convert.ToInt32(Miscellanous_TempArray(0))
        GlobalVariables.LumensPerLamp = Double.Parse(Val(Miscellanous_TempArray(1)))
        GlobalVariables.CandellaMultiplier = Double.Parse(Val(Miscellanous_TempArray(2)))
        ' Math.Abs makes counts and type codes non-negative, so a sign in the file does not
        ' change the table size.
        GlobalVariables.VerticalAnglesNumber = Math.Abs(Convert.ToInt32(Miscellanous_TempArray(3)))
        GlobalVariables.HorizontalAnglesNumber = Math.Abs(Double.Parse(Val(Miscellanous_TempArray(4))))
        GlobalVariables.TypeOfPhotometric = Math.Abs(Convert.ToInt32(Miscellanous_TempArray(5)))
        GlobalVariables.TypeOfUnits = Math.Abs(Convert.ToInt32(Miscellanous_TempArray(6)))
        GlobalVariables.WidthOfLuminaire = Double.Parse(Val(Miscellanous_TempArray(7)))
        GlobalVariables.LenghtOfLuminaire = Double.Parse(Val(Miscellanous_TempArray(8)))
        GlobalVariables.HeightOfLuminaire = Double.Parse(Val(Miscellanous_TempArray(9)))
        GlobalVariables.BallastFactor = Double.Parse(Val(Miscellanous_TempArray(10)))
        GlobalVariables.BallastLampFactor = Double.Parse(Val(Miscellanous_TempArray(11)))
        GlobalVariables.InputWatts = Double.Parse(Val(Miscellanous_TempArray(12)))

    End Sub

    ''' <summary>
    ''' Joins the vertical-angle lines, parses each token with Val and stores the array. The
    ''' structure pass closed this block exactly at the declared count, so its length equals
    ''' VerticalAnglesNumber. The gamma range is then classified into Original_VType by
    ''' Symmetrization.get_O_VerticalSymmetryType.
    ''' </summary>
    Public Shared Sub Load_VERTICALANGLES(ByVal VerticalAngles_Array() As String)
        Dim VerticalAngles_OpeningString As String = ""
        Dim VA_TempNum As Integer = 0

        'FILTER
        Dim VerticalAngles_TempArray() As String = {}
        For i = VerticalAngles_StartIndex To VerticalAngles_EndIndex

            If VerticalAngles_Array(i).Trim.ToString = "" Then
                i = i + 1
            End If

            VerticalAngles_OpeningString = VerticalAngles_OpeningString.Trim.Insert(VerticalAngles_OpeningString.Trim.Length, " " & VerticalAngles_Array(i).ToString & " ")

        Next

        'Data Load
        VerticalAngles_TempArray = VerticalAngles_OpeningString.Trim.Split(charSeparators, StringSplitOptions.RemoveEmptyEntries)
        GlobalVariables.VerticalAngles = Array.ConvertAll(VerticalAngles_TempArray, Function(input) Double.Parse(Val(input)))

        'Create O_Vertical_Type
        GlobalVariables.Original_VType = Symmetrization.get_O_VerticalSymmetryType(GlobalVariables.VerticalAngles)

    End Sub

    ''' <summary>
    ''' Same as the vertical case, for the C-planes; Symmetrization.get_O_HorizontalSymmetryType
    ''' derives Original_HType from the parsed angles.
    ''' </summary>
    Public Shared Sub Load_HORIZONTALANGLES(ByVal HorizontalAngles_Array() As String)
        Dim HorizontalAngles_OpeningString As String = ""
        Dim HA_TempNum As Integer = 0
        Dim HorizontalAngles_TempArray() As String = {}

        For i = HorizontalAngles_StartIndex To HorizontalAngles_EndIndex

            If HorizontalAngles_Array(i).Trim.ToString = "" Then
                i = i + 1
            End If

            HorizontalAngles_OpeningString = HorizontalAngles_OpeningString.Trim.Insert(HorizontalAngles_OpeningString.Trim.Length, " " & HorizontalAngles_Array(i).ToString & " ")

        Next

        HorizontalAngles_TempArray = HorizontalAngles_OpeningString.Trim.Split(charSeparators, StringSplitOptions.RemoveEmptyEntries)

        GlobalVariables.HorizontalAngles = Array.ConvertAll(HorizontalAngles_TempArray, Function(input) Double.Parse(Val(input)))

        GlobalVariables.Original_HType = Symmetrization.get_O_HorizontalSymmetryType(GlobalVariables.HorizontalAngles)

    End Sub

    ''' <summary>
    ''' LM-63 lists all vertical-angle values for the first horizontal angle, then the next, so
    ''' tokens fill rows in that order and wrap after VerticalAnglesNumber values. Example with
    ''' 19 vertical angles: the token at index 19 goes to row 1, column 0. Extra tokens beyond
    ''' rows times columns are ignored, and missing ones leave zeros.
    ''' </summary>
    Public Shared Sub Load_INTENSITYTABLE(ByVal IntensityTable_Array() As String)
        Dim IntensityTable_OpeningString As String = ""
        Dim CDT_Number As Integer = 0
        Dim IntensityTable_TempArray() As String = {}

        Dim HorAngles_iter As Integer = GlobalVariables.HorizontalAnglesNumber
        Dim VertAngles_iter As Integer = GlobalVariables.VerticalAnglesNumber

        Dim IntDistrTable_TempArray() As Double = {}

        Dim tempArr(HorAngles_iter - 1, VertAngles_iter - 1) As Double
        Dim vIter As Integer = 0
        Dim hIter As Integer = 0

        For i = IntensityTable_StartIndex To IntensityTable_EndIndex - 1
            If Not IntensityTable_Array(i).Trim.ToString = "" Then
                IntensityTable_OpeningString = IntensityTable_OpeningString.Trim.Insert(IntensityTable_OpeningString.Trim.Length, " " & IntensityTable_Array(i).Trim.ToString & " ")
            End If
        Next

        IntensityTable_TempArray = IntensityTable_OpeningString.Trim.Split(charSeparators, StringSplitOptions.RemoveEmptyEntries)
        IntDistrTable_TempArray = Array.ConvertAll(IntensityTable_TempArray, Function(input) Double.Parse(Val(input)))

        For i = 0 To IntDistrTable_TempArray.Length - 1
            If hIter >= HorAngles_iter OrElse vIter >= VertAngles_iter Then Exit For
            tempArr(hIter, vIter) = IntDistrTable_TempArray(i)
            vIter = vIter + 1

            If vIter = VertAngles_iter Then
                vIter = 0
                hIter = hIter + 1
            End If

        Next

        GlobalVariables.IntensityTable = tempArr

    End Sub

#End Region

    ''' <summary>
    ''' The horizontal and vertical arrays are symmetrized before the table. Each result is
    ''' stored even when Nothing, which Check_Symmetrizaton_ERROR then reports.
    ''' </summary>
    Public Shared Sub Create_SymmetrizedTable()
        HorizontalAnglesSymmetrization()
        VerticalAnglesSymmetrization()
        CreateNewSymmetrizedIntensityTable()
    End Sub

    Private Shared Sub HorizontalAnglesSymmetrization()
        GlobalVariables.Symmetrized_H = Symmetrization.Symmetrize_HorizontalAngles(GlobalVariables.HorizontalAngles)
    End Sub

    Private Shared Sub VerticalAnglesSymmetrization()
        GlobalVariables.Symmetrized_V = Symmetrization.Symmetrize_VerticalAngles(GlobalVariables.VerticalAngles)
    End Sub

    Private Shared Sub CreateNewSymmetrizedIntensityTable()
        GlobalVariables.Symmetrized_IntDistrTable = Symmetrization.Symmetrize_IntensityTable(GlobalVariables.IntensityTable)
    End Sub

    ''' <summary>
    ''' Returns the first failure: a Nothing symmetrized array or table (25 to 27), or a
    ''' negative symmetry type (28, 29). The reset leaves these arrays empty rather than
    ''' Nothing, so only a Nothing result from Symmetrization triggers 25 to 27.
    ''' </summary>
    Public Shared Function Check_Symmetrizaton_ERROR() As Object

        Dim ERRORNUMBER As Integer = 0

        If GlobalVariables.Symmetrized_H Is Nothing Then
            ERRORNUMBER = 25
            Return ERRORNUMBER
            Exit Function
        End If

        If GlobalVariables.Symmetrized_V Is Nothing Then
            ERRORNUMBER = 26
            Return ERRORNUMBER
            Exit Function
        End If

        If GlobalVariables.Symmetrized_IntDistrTable Is Nothing Then
            ERRORNUMBER = 27
            Return ERRORNUMBER
            Exit Function
        End If

        If GlobalVariables.Original_HType < 0 Then
            ERRORNUMBER = 28
            Return ERRORNUMBER
            Exit Function
        End If

        If GlobalVariables.Original_VType < 0 Then
            ERRORNUMBER = 29
            Return ERRORNUMBER
            Exit Function
        End If

        Return ERRORNUMBER

    End Function

#Region "AUTO_CORRECTIONS"

    ''' <summary>
    ''' Scalar checks run first, then the nadir and zenith corrections when their options are
    ''' on, then negative values; the nadir and zenith averaging therefore still see any
    ''' negative cells. Every correction that finds a problem sets AutoCorr and adds a line to
    ''' AutoCorr_Info, whether or not the change itself is enabled.
    ''' </summary>
    Private Shared Sub Auto_Corrections()
        NumberOfLamps_Correction()
        CandelaMultiplier_Correction()
        BallastFactor_Correction()
        BallastLampFactor_Correction()
        InputWatts_Correction()
        If GlobalVariables.AutoCorr_NadirCandela = True Then Apply_NadirCandela_Correction()
        If GlobalVariables.AutoCorr_ZenithCandela = True Then Apply_ZenithCandela_Correction()
        NegativeIntensity_Correction()
    End Sub

    ''' <summary>
    ''' The message is built before the assignment so it shows the original value. With the
    ''' option off, only a notice is added and the value stays.
    ''' </summary>
    Private Shared Sub NumberOfLamps_Correction()
        If Not GlobalVariables.NumberOfLamps > 0 Then
            GlobalVariables.AutoCorr = True
            If GlobalVariables.AutoCorr_NumberOfLamps Then
                GlobalVariables.AutoCorr_Info = GlobalVariables.AutoCorr_Info & GlobalLanguage.AUTO_CORR_NUMBEROFLAMPS_1.Trim & " " & GlobalVariables.NumberOfLamps.ToString & vbNewLine
                GlobalVariables.NumberOfLamps = GlobalVariables.AutoCorr_NumberOfLamps_ToValue
            Else
                GlobalVariables.AutoCorr_Info = GlobalVariables.AutoCorr_Info & GlobalLanguage.AUTO_CORR_NUMBEROFLAMPS_2.Trim & vbNewLine
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for a candela multiplier of zero or less: report the old value, then
    ''' replace it with the configured one when enabled.
    ''' </summary>
    Private Shared Sub CandelaMultiplier_Correction()
        If GlobalVariables.CandellaMultiplier <= 0 Then
            GlobalVariables.AutoCorr = True
            If GlobalVariables.AutoCorr_CandellaMultiplier Then
                GlobalVariables.AutoCorr_Info = GlobalVariables.AutoCorr_Info & GlobalLanguage.AUTO_CORR_CANDELAMULTIPLIER_1.Trim & " " & GlobalVariables.CandellaMultiplier.ToString & vbNewLine
                GlobalVariables.CandellaMultiplier = GlobalVariables.AutoCorr_CandellaMultiplier_ToValue
            Else
                GlobalVariables.AutoCorr_Info = GlobalVariables.AutoCorr_Info & GlobalLanguage.AUTO_CORR_CANDELAMULTIPLIER_2.Trim & vbNewLine
            End If
        End If
    End Sub

    ''' <summary>
    ''' The reset sets BallastFactor to 1 and the EULUMDAT reader here never changes it, so this
    ''' triggers only when an IES file states zero or a negative value.
    ''' </summary>
    Private Shared Sub BallastFactor_Correction()
        If GlobalVariables.BallastFactor <= 0 Then
            GlobalVariables.AutoCorr = True
            If GlobalVariables.AutoCorr_BallastFactor Then
                GlobalVariables.AutoCorr_Info = GlobalVariables.AutoCorr_Info & GlobalLanguage.AUTO_CORR_BALLASTFACTOR_1.Trim & " " & GlobalVariables.BallastFactor.ToString & vbNewLine
                GlobalVariables.BallastFactor = GlobalVariables.AutoCorr_BallastFactor_ToValue
            Else
                GlobalVariables.AutoCorr_Info = GlobalVariables.AutoCorr_Info & GlobalLanguage.AUTO_CORR_BALLASTFACTOR_2.Trim & vbNewLine
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same reasoning as BallastFactor_Correction, applied to the ballast-lamp factor.
    ''' </summary>
    Private Shared Sub BallastLampFactor_Correction()
        If GlobalVariables.BallastLampFactor <= 0 Then
            GlobalVariables.AutoCorr = True
            If GlobalVariables.AutoCorr_BallastLampFactor Then
                GlobalVariables.AutoCorr_Info = GlobalVariables.AutoCorr_Info & GlobalLanguage.AUTO_CORR_BALLASTLAMPFACTOR_1.Trim & " " & GlobalVariables.BallastLampFactor.ToString & vbNewLine
                GlobalVariables.BallastLampFactor = GlobalVariables.AutoCorr_BallastLampFactor_ToValue
            Else
                GlobalVariables.AutoCorr_Info = GlobalVariables.AutoCorr_Info & GlobalLanguage.AUTO_CORR_BALLASTLAMPFACTOR_2.Trim & vbNewLine
            End If
        End If
    End Sub

    ''' <summary>
    ''' The messages here are fixed English text rather than GlobalLanguage entries.
    ''' </summary>
    Private Shared Sub InputWatts_Correction()
        If GlobalVariables.InputWatts <= 0 Then
            GlobalVariables.AutoCorr = True
            If GlobalVariables.AutoCorr_InputWatts Then
                GlobalVariables.AutoCorr_Info = GlobalVariables.AutoCorr_Info & "Auto-correction has been applied in Input Watts because the value had been equal or less than zero." & " Original value: " & GlobalVariables.InputWatts.ToString & vbNewLine
                GlobalVariables.InputWatts = GlobalVariables.AutoCorr_InputWatts_ToValue
            Else
                GlobalVariables.AutoCorr_Info = GlobalVariables.AutoCorr_Info & "Auto-correction should be apply in Input Watts because the value is equal or less than zero." & vbNewLine
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds a Calculation on the symmetrized data with multiplier 1 and gets the average
    ''' intensity at gamma 0. Column 0 of each plane is taken as the nadir. If any plane differs
    ''' from that average after rounding to two decimals, one note is logged and, when enabled,
    ''' every row of both tables gets the rounded average in column 0. The check applies only
    ''' when the first measured horizontal angle is 0.
    ''' </summary>
    Private Shared Sub Apply_NadirCandela_Correction()

        Dim nadirValue As Double = 0
        Dim AutoCorrPossible As Boolean = False


        Dim RecalculateNadirIntensity As libcalculation.Calculation = New libcalculation.Calculation
        RecalculateNadirIntensity.O_CandelaMultiplier = 1
        RecalculateNadirIntensity.O_HType = GlobalVariables.Original_HType
        RecalculateNadirIntensity.O_VType = GlobalVariables.Original_VType
        RecalculateNadirIntensity.Set_Start_HorizontalAngleIndex = 0
        RecalculateNadirIntensity.Set_End_HorizontalAngleIndex = 360
        RecalculateNadirIntensity.O_VerticalAngles = GlobalVariables.Symmetrized_V
        RecalculateNadirIntensity.O_HorizontalAngles = GlobalVariables.Symmetrized_H
        RecalculateNadirIntensity.O_IntDistr = GlobalVariables.Symmetrized_IntDistrTable

        If GlobalVariables.HorizontalAngles(0) = 0 Then
            nadirValue = RecalculateNadirIntensity.GetAverageIntensityAtSpecialVerticalAngle(0)

            For h_Iter = 0 To GlobalVariables.Symmetrized_H.Length - 1
                ' Comparing rounded values ignores tiny differences: 120.001 and 120.004 both
                ' round to 120.00.
                If Not Math.Round(nadirValue, 2) = Math.Round(GlobalVariables.Symmetrized_IntDistrTable(h_Iter, 0), 2) Then

                    GlobalVariables.AutoCorr = True
                    If GlobalVariables.AutoCorr_NadirCandela Then
                        AutoCorrPossible = True
                        GlobalVariables.AutoCorr_Info = GlobalVariables.AutoCorr_Info & GlobalLanguage.AUTO_CORR_NADIR_CANDELA1.Trim & vbNewLine
                    Else
                        AutoCorrPossible = False
                        GlobalVariables.AutoCorr_Info = GlobalVariables.AutoCorr_Info & GlobalLanguage.AUTO_CORR_NADIR_CANDELA2.Trim & vbNewLine
                    End If
                    Exit For
                End If
            Next


            ' The same column index is written in both tables, so both must have their nadir
            ' in column 0.
            If AutoCorrPossible Then

                For h_Iter = 0 To GlobalVariables.Symmetrized_IntDistrTable.GetUpperBound(0)
                    'Ha valami nem ok, akkor beírjuk az eredményt
                    GlobalVariables.Symmetrized_IntDistrTable(h_Iter, 0) = Math.Round(nadirValue, 2)
                Next

                For h_Iter = 0 To GlobalVariables.IntensityTable.GetUpperBound(0)
                    'Ha valami nem ok, akkor beírjuk az eredményt
                    GlobalVariables.IntensityTable(h_Iter, 0) = Math.Round(nadirValue, 2)
                Next

            End If



        End If

    End Sub

    ''' <summary>
    ''' Zenith counterpart of the nadir correction: it averages at gamma 180 and compares with
    ''' the last column of every plane. The guard checks the last vertical angle, so it passes
    ''' whenever VerticalAngles ends at 180, for example 0 to 180 in 5 degree steps.
    ''' </summary>
    Private Shared Sub Apply_ZenithCandela_Correction()

        Dim nadirValue As Double = 0
        Dim AutoCorrPossible As Boolean = False


        Dim RecalculateNadirIntensity As libcalculation.Calculation = New libcalculation.Calculation
        RecalculateNadirIntensity.O_CandelaMultiplier = 1
        RecalculateNadirIntensity.O_HType = GlobalVariables.Original_HType
        RecalculateNadirIntensity.O_VType = GlobalVariables.Original_VType
        RecalculateNadirIntensity.Set_Start_HorizontalAngleIndex = 0
        RecalculateNadirIntensity.Set_End_HorizontalAngleIndex = 360
        RecalculateNadirIntensity.O_VerticalAngles = GlobalVariables.Symmetrized_V
        RecalculateNadirIntensity.O_HorizontalAngles = GlobalVariables.Symmetrized_H
        RecalculateNadirIntensity.O_IntDistr = GlobalVariables.Symmetrized_IntDistrTable

        If GlobalVariables.VerticalAngles.Length > 0 AndAlso GlobalVariables.VerticalAngles(GlobalVariables.VerticalAngles.Length - 1) = 180 Then

            nadirValue = RecalculateNadirIntensity.GetAverageIntensityAtSpecialVerticalAngle(180)

            For h_Iter = 0 To GlobalVariables.Symmetrized_H.Length - 1
                If Not CDbl(Math.Round(nadirValue, 2)) = CDbl(Math.Round(GlobalVariables.Symmetrized_IntDistrTable(h_Iter, GlobalVariables.Symmetrized_V.Length - 1), 2)) Then

                    GlobalVariables.AutoCorr = True
                    If GlobalVariables.AutoCorr_ZenithCandela Then
                        AutoCorrPossible = True
                        GlobalVariables.AutoCorr_Info = GlobalVariables.AutoCorr_Info & GlobalLanguage.AUTO_CORR_ZENITH_CANDELA1.Trim & vbNewLine
                    Else
                        AutoCorrPossible = False
                        GlobalVariables.AutoCorr_Info = GlobalVariables.AutoCorr_Info & GlobalLanguage.AUTO_CORR_ZENITH_CANDELA2.Trim & vbNewLine
                    End If
                    Exit For
                End If
            Next


            If AutoCorrPossible Then

                For h_Iter = 0 To GlobalVariables.Symmetrized_IntDistrTable.GetUpperBound(0)
                    'Ha valami nem ok, akkor beírjuk az eredményt
                    GlobalVariables.Symmetrized_IntDistrTable(h_Iter, GlobalVariables.Symmetrized_IntDistrTable.GetUpperBound(1)) = Math.Round(nadirValue, 2)
                Next

                For h_Iter = 0 To GlobalVariables.IntensityTable.GetUpperBound(0)
                    'Ha valami nem ok, akkor beírjuk az eredményt
                    GlobalVariables.IntensityTable(h_Iter, GlobalVariables.IntensityTable.GetUpperBound(1)) = Math.Round(nadirValue, 2)
                Next

            End If



        End If

    End Sub

    ''' <summary>
    ''' Walks every cell of the symmetrized table. A negative value is set to 0 (option 0) or to
    ''' its absolute value (option 1), and the cell with the same C and gamma angles, if present,
    ''' is changed in IntensityTable. Each cell logs one line naming its angles, for example "C90 G45"; any
    ''' other option value leaves the cell unchanged but still logs it.
    ''' </summary>
    Private Shared Sub NegativeIntensity_Correction()

        For i = 0 To GlobalVariables.Symmetrized_IntDistrTable.GetUpperBound(0)
            For j = 0 To GlobalVariables.Symmetrized_IntDistrTable.GetUpperBound(1)
                If GlobalVariables.Symmetrized_IntDistrTable(i, j) < 0 Then
                    GlobalVariables.AutoCorr = True

                    If GlobalVariables.AutoCorr_NegativeIntensity Then
                        Dim oi As Integer = Array.IndexOf(GlobalVariables.HorizontalAngles, GlobalVariables.Symmetrized_H(i))
                        Dim oj As Integer = Array.IndexOf(GlobalVariables.VerticalAngles, GlobalVariables.Symmetrized_V(j))
                        Select Case GlobalVariables.AutoCorr_NegativeIntensity_ToValue
                            Case 0
                                GlobalVariables.Symmetrized_IntDistrTable(i, j) = 0
                                If oi >= 0 AndAlso oj >= 0 Then GlobalVariables.IntensityTable(oi, oj) = 0
                            Case 1
                                GlobalVariables.Symmetrized_IntDistrTable(i, j) = Math.Abs(GlobalVariables.Symmetrized_IntDistrTable(i, j))
                                If oi >= 0 AndAlso oj >= 0 Then GlobalVariables.IntensityTable(oi, oj) = Math.Abs(GlobalVariables.IntensityTable(oi, oj))
                        End Select

                        GlobalVariables.AutoCorr_Info = GlobalVariables.AutoCorr_Info & Replace(GlobalLanguage.AUTO_CORR_NEGATIVE_INT_VALUES1.Trim, "{0}", "C" & GlobalVariables.Symmetrized_H(i).ToString.Trim & " G" & GlobalVariables.Symmetrized_V(j).ToString.Trim) & vbNewLine
                    Else
                        GlobalVariables.AutoCorr_Info = GlobalVariables.AutoCorr_Info & Replace(GlobalLanguage.AUTO_CORR_NEGATIVE_INT_VALUES1.Trim, "{0}", "C" & GlobalVariables.Symmetrized_H(i).ToString.Trim & " G" & GlobalVariables.Symmetrized_V(j).ToString.Trim) & vbNewLine
                    End If

                End If
            Next
        Next

    End Sub

#End Region

#Region "PHOTOMETRY_VALUES"

    ''' <summary>
    ''' Order matters. The step checks come first because setZonalLumens reads
    ''' distanceBetweenHs. Absolute flux precedes relative flux and zonal lumens, which both use
    ''' ABS_TotalFlux, MBCP precedes CBCP, which passes it as O_maxInt, and the ratios need all
    ''' fluxes.
    ''' </summary>
    Private Shared Sub setDefaultPhotometryValues()
        setDistanceBetweenHs()
        setDistanceBetweenVs()
        setAbsoluteTotalFlux()
        setRelativeTotalFlux()
        setZonalLumens()
        setMBCP()
        setCBCP()
        setNadirCandela()
        setLightOutputRatios()
    End Sub

    ''' <summary>
    ''' Returns the common gap when all neighbouring angles are evenly spaced, and -1 otherwise:
    ''' 0, 15, 30, 45 gives 15, while 0, 5, 10, 20 gives -1. The comparison is exact
    ''' floating-point equality.
    ''' </summary>
    Private Shared Sub setDistanceBetweenHs()
        Dim step_ As Double = GlobalVariables.Symmetrized_H(1) - GlobalVariables.Symmetrized_H(0)

        For i = 2 To GlobalVariables.Symmetrized_H.Length - 1
            If Not step_ = GlobalVariables.Symmetrized_H(i) - GlobalVariables.Symmetrized_H(i - 1) Then
                step_ = -1
                Exit For
            End If
        Next

        GlobalVariables.distanceBetweenHs = step_
    End Sub

    Private Shared Sub setDistanceBetweenVs()
        Dim step_ As Double = GlobalVariables.Symmetrized_V(1) - GlobalVariables.Symmetrized_V(0)

        For i = 2 To GlobalVariables.Symmetrized_V.Length - 1
            If Not step_ = GlobalVariables.Symmetrized_V(i) - GlobalVariables.Symmetrized_V(i - 1) Then
                step_ = -1
                Exit For
            End If
        Next

        GlobalVariables.distanceBetweenVs = step_
    End Sub

    ''' <summary>
    ''' Integrates the symmetrized table over the full circle of planes: gamma 0 to 90 for
    ''' downward flux and 90 to 180 for upward flux, passing the candela multiplier to the
    ''' calculator. The total is their sum.
    ''' </summary>
    Private Shared Sub setAbsoluteTotalFlux()
        Dim lumenCalculator As New libcalculation.LumenCalculator

        'set external properties of function
        lumenCalculator.O_HorizontalAngles = GlobalVariables.Symmetrized_H
        lumenCalculator.O_VerticalAngles = GlobalVariables.Symmetrized_V
        lumenCalculator.O_CandelaMultiplier = GlobalVariables.CandellaMultiplier
        lumenCalculator.O_IntDistr = GlobalVariables.Symmetrized_IntDistrTable
        lumenCalculator.startHorizontalAngle = 0
        lumenCalculator.endHorizontalAngle = 360

        'calculate the lower hemisphere flux
        lumenCalculator.startVerticalAngle = 0
        lumenCalculator.endVerticalAngle = 90
        GlobalVariables.DownLightFlux = lumenCalculator.getPartialFlux()

        'calculate the upper hemisphere flux
        lumenCalculator.startVerticalAngle = 90
        lumenCalculator.endVerticalAngle = 180
        GlobalVariables.UpLightFlux = lumenCalculator.getPartialFlux()

        'calculate the total flux of both hemispheres
        GlobalVariables.ABS_TotalFlux = CDbl(GlobalVariables.DownLightFlux + GlobalVariables.UpLightFlux)

        'dispose the instance of the function
        lumenCalculator.Dispose()
    End Sub

    ''' <summary>
    ''' LOR, DLOR and ULOR are relative to the lamp flux, UFF and DFF to the luminaire flux, and
    ''' FRR is up over down. Example: down 800, up 200 and lamp flux 1200 give LOR 0.833, DLOR
    ''' 0.667, ULOR 0.167, UFF 0.2, DFF 0.8 and FRR 0.25. Division by zero yields Infinity or
    ''' NaN rather than an exception, because these are Doubles.
    ''' </summary>
    Private Shared Sub setLightOutputRatios()
        GlobalVariables.LOR = CDbl(GlobalVariables.ABS_TotalFlux / GlobalVariables.REL_TotalFlux)
        GlobalVariables.DLOR = CDbl(GlobalVariables.DownLightFlux / GlobalVariables.REL_TotalFlux)
        GlobalVariables.ULOR = CDbl(GlobalVariables.UpLightFlux / GlobalVariables.REL_TotalFlux)
        GlobalVariables.UFF = CDbl(GlobalVariables.UpLightFlux / GlobalVariables.ABS_TotalFlux)
        GlobalVariables.DFF = CDbl(GlobalVariables.DownLightFlux / GlobalVariables.ABS_TotalFlux)
        GlobalVariables.FRR = CDbl(GlobalVariables.UpLightFlux / GlobalVariables.DownLightFlux)
    End Sub

    ''' <summary>
    ''' For IES files the lamp flux is lumens per lamp times lamps times ballast-lamp factor,
    ''' for example 1000 x 2 x 1 = 2000. For EULUMDAT files LumensPerLamp already holds the
    ''' summed flux of all sets, so both branches use it directly. The extension match is
    ''' case-sensitive, as in OpenFile.
    ''' </summary>
    Private Shared Sub setRelativeTotalFlux()
        'If the lumens per lamp is -1 (absolute photometry), the total relative flux equals with the total absolute flux
        If GlobalVariables.LumensPerLamp = -1 Then
            GlobalVariables.REL_TotalFlux = GlobalVariables.ABS_TotalFlux
        Else
            Select Case GlobalVariables.FileFormat
                Case ".IES", ".ies"
                    GlobalVariables.REL_TotalFlux = CDbl(GlobalVariables.LumensPerLamp * GlobalVariables.NumberOfLamps * GlobalVariables.BallastLampFactor)
                Case ".LDT", ".ldt"
                    If GlobalVariables.LDT_LampInformations.GetUpperBound(0) = 0 Then
                        GlobalVariables.REL_TotalFlux = GlobalVariables.LumensPerLamp
                    Else
                        GlobalVariables.REL_TotalFlux = GlobalVariables.LumensPerLamp
                    End If
            End Select
        End If

    End Sub

    ''' <summary>
    ''' FindMaxIntensity returns an array whose element 0 is the peak intensity; elements 1 and
    ''' 2 are stored as its location pair.
    ''' </summary>
    Private Shared Sub setMBCP()
        Dim maxAbsIntensity As New libcalculation.Calculation

        'set external properties of function
        maxAbsIntensity.O_CandelaMultiplier = GlobalVariables.CandellaMultiplier
        maxAbsIntensity.O_HorizontalAngles = GlobalVariables.Symmetrized_H
        maxAbsIntensity.O_VerticalAngles = GlobalVariables.Symmetrized_V
        maxAbsIntensity.O_IntDistr = GlobalVariables.Symmetrized_IntDistrTable

        'collect the required information
        Dim maxValue() As Double = maxAbsIntensity.FindMaxIntensity()
        GlobalVariables.MBCP = maxValue(0)
        GlobalVariables.LocationOfMBCP = {maxValue(1), maxValue(2)}
    End Sub

    ''' <summary>
    ''' BeamAngle takes its inputs through Shared properties set on the type, not on the
    ''' instances, so they must be assigned before getCentroidAxis and getCentreBeamIntensity
    ''' run, and MBCP must already be set. The centroid location is then used to look up the
    ''' centre-beam intensity.
    ''' </summary>
    Private Shared Sub setCBCP()
        Dim CBCP_ As New libcalculation.BeamAngle
        Dim centroid As New libcalculation.BeamAngle.Centroid
        Dim calculate As New libcalculation.BeamAngle.Calculations

        'set the external properties of function
        libcalculation.BeamAngle.O_HorizontalAngles = GlobalVariables.Symmetrized_H
        libcalculation.BeamAngle.O_VerticalAngles = GlobalVariables.Symmetrized_V
        libcalculation.BeamAngle.O_IntDistr = GlobalVariables.Symmetrized_IntDistrTable
        libcalculation.BeamAngle.O_maxInt = GlobalVariables.MBCP

        'collect the required information
        GlobalVariables.LocationOfCBCP = centroid.getCentroidAxis()
        GlobalVariables.CBCP = CDbl(calculate.getCentreBeamIntensity(GlobalVariables.LocationOfCBCP(0), GlobalVariables.LocationOfCBCP(1)))

        'dispose the instance of the function
        CBCP_.Dispose()
        centroid.Dispose()
        calculate.Dispose()
    End Sub

    ''' <summary>
    ''' Reads the first vertical angle of the first plane; after a nadir correction, every plane
    ''' holds this same value.
    ''' </summary>
    Private Shared Sub setNadirCandela()
        GlobalVariables.NadirCandela = GlobalVariables.Symmetrized_IntDistrTable(0, 0)
    End Sub

    ''' <summary>
    ''' Computes flux in the 18 ten-degree zones from 0 to 180. When the symmetrized vertical
    ''' angles already include every multiple of 10, the table is used as is. Otherwise it is
    ''' resampled to 1 degree vertical steps and rescaled so its total equals ABS_TotalFlux.
    ''' Example: 0, 5, ..., 180 is used directly, while 0, 7.5, 15, ... is resampled.
    ''' </summary>
    Private Shared Sub setZonalLumens()
        Dim zonalLumenCalculator As New libcalculation.LumenCalculator
        Dim standardVerticalAngles() As Double = {0, 10, 20, 30, 40, 50, 60, 70, 80, 90, 100, 110, 120, 130, 140, 150, 160, 170, 180}
        Dim tempAngles(standardVerticalAngles.Length - 2) As Double

        Dim tempVerticalAngles() As Double
        Dim tempIntDistr(,) As Double
        Dim tempHorizontalAngles() As Double = GlobalVariables.Symmetrized_H

        If GlobalFunctions.ArrayOperations.isArrayContainElements(GlobalVariables.Symmetrized_V, standardVerticalAngles) Then

            'the distribution table is the original one
            tempVerticalAngles = GlobalVariables.Symmetrized_V
            tempIntDistr = GlobalVariables.Symmetrized_IntDistrTable

        Else
            '/*
            '  convert the actual distribution table to a new distribution table, 
            '  which can be used to calculate the photometric quantities for 10 degrees step intervals
            '*/

            Dim convert As New libcalculation.DistributionConverter
            ' The resampler needs a fixed horizontal step. The -1 from setDistanceBetweenHs
            ' means uneven planes, for which 5 degrees is used.
            If Not GlobalVariables.distanceBetweenHs = -1 Then
                convert.HSTEP = GlobalVariables.distanceBetweenHs
            Else
                convert.HSTEP = 5
            End If
            convert.VSTEP = 1
            convert.O_HorizontalAngles = GlobalVariables.Symmetrized_H
            convert.O_VerticalAngles = GlobalVariables.Symmetrized_V
            convert.O_IntDistr = GlobalVariables.Symmetrized_IntDistrTable
            Dim H() As Double = convert.getHorizontalAngles()
            Dim v() As Double = convert.getVerticalAngles()
            Dim i(,) As Double = convert.getIntDistr()

            'set the candela multiplier of the lumen calculator
            zonalLumenCalculator.O_CandelaMultiplier = GlobalVariables.CandellaMultiplier

            'use the converted distribution table in the lumen calculator
            zonalLumenCalculator.O_HorizontalAngles = GlobalVariables.Symmetrized_H
            zonalLumenCalculator.O_HorizontalAngles = H
            zonalLumenCalculator.O_VerticalAngles = v
            zonalLumenCalculator.O_IntDistr = i

            'calculate the total flux of the converted distribution table
            Dim totalFlux As Double = zonalLumenCalculator.getTotalFlux()

            'scale the converted distribution table to the total flux of the original distribution table
            i = convert.convertTotalFluxToValue(GlobalVariables.ABS_TotalFlux, totalFlux, i)

            'update the zonal lumens variables
            tempVerticalAngles = v
            tempHorizontalAngles = H
            ' tempIntDistr now holds the resampled table scaled to ABS_TotalFlux, which keeps
            ' the zonal sums consistent with the total computed from the original table.
            tempIntDistr = i

            'dispose the instance of the converter function
            convert.Dispose()

        End If

        'calculate the zonal lumens using the selected distribution table
        zonalLumenCalculator.O_HorizontalAngles = tempHorizontalAngles
        zonalLumenCalculator.startHorizontalAngle = 0
        zonalLumenCalculator.endHorizontalAngle = 360
        zonalLumenCalculator.O_CandelaMultiplier = GlobalVariables.CandellaMultiplier
        zonalLumenCalculator.O_VerticalAngles = tempVerticalAngles
        zonalLumenCalculator.O_IntDistr = tempIntDistr

        ' Zone i covers standardVerticalAngles(i - 1) to standardVerticalAngles(i), so
        ' tempAngles(0) is 0 to 10 degrees and tempAngles(17) is 170 to 180.
        For i = 1 To standardVerticalAngles.Length - 1
            zonalLumenCalculator.startVerticalAngle = standardVerticalAngles(i - 1)
            zonalLumenCalculator.endVerticalAngle = standardVerticalAngles(i)
            ' The filled array is handed to ZonalLumens after the loop. The later ReDim gives
            ' the local a new empty array, so ZonalLumens keeps these values.
            tempAngles(i - 1) = zonalLumenCalculator.getPartialFlux()
        Next

        'collect the required information
        GlobalVariables.ZonalLumens = tempAngles

        'dispose the instance of the zonal lumen function
        zonalLumenCalculator.Dispose()

        'destroy the temporary angles array
        ReDim tempAngles(-1)
    End Sub

#End Region

#Region "RESET_GLOBAL_VARIABLES"

    ''' <summary>
    ''' Restores shared state before a file is read. The ballast factors default to 1 rather
    ''' than 0 so their absence is not reported as an error. LDT_DirectRatios gets the ten slots
    ''' the direct-ratio code writes into, and AutoCorr_Info is cleared so notes do not carry
    ''' over from the previous file.
    ''' </summary>
    Private Shared Sub Reset_All_GlobalVariables_For_IntDistrFile()

        'Keywords
        GlobalVariables.IESNA_TYPE = ""
        GlobalVariables.KEYWORDS = Nothing
        'Tilt
        GlobalVariables.TILT = ""
        GlobalVariables.VerticalAngles = {}
        GlobalVariables.HorizontalAngles = {}
        'Intensity Table
        GlobalVariables.IntensityTable = New Double(-1, -1) {}
        'Intensity Table -> Lumperlamp Datas
        GlobalVariables.NumberOfLamps = 0
        GlobalVariables.LumensPerLamp = 0
        'Intensity Table -> Candella Multiplier
        GlobalVariables.CandellaMultiplier = 0
        'Intensity Table -> Number of Vertical Angles / Number of Horzontal Angles
        GlobalVariables.VerticalAnglesNumber = 0
        GlobalVariables.HorizontalAnglesNumber = 0
        'Intensity Table -> TypeOfPhotometric
        GlobalVariables.TypeOfPhotometric = 0
        'Intensity Table -> TypeOfUnits
        GlobalVariables.TypeOfUnits = 0
        'Intensity Table -> Width/Lenght/Height Of Luminaire
        GlobalVariables.WidthOfLuminaire = 0
        GlobalVariables.LenghtOfLuminaire = 0
        GlobalVariables.HeightOfLuminaire = 0
        'Intensity Table -> Input Watts
        GlobalVariables.BallastFactor = 1
        GlobalVariables.BallastLampFactor = 1
        GlobalVariables.InputWatts = 0
        'Symmetrization Calculations
        'Horizontal Angles
        GlobalVariables.Original_HType = 0
        GlobalVariables.Symmetrized_H = {}
        'Vertical Angles
        GlobalVariables.Original_VType = 0
        GlobalVariables.Symmetrized_V = {}
        'Symmetrized Intensity Table
        GlobalVariables.Symmetrized_IntDistrTable = New Double(-1, -1) {}

        'LDT - Keywords
        GlobalVariables.LDT_Keyword_Manufacturer = ""
        GlobalVariables.LDT_Keyword_MeasurementReportNumber = ""
        GlobalVariables.LDT_Keyword_LuminaireName = ""
        GlobalVariables.LDT_Keyword_LuminaireNumber = ""
        GlobalVariables.LDT_Keyword_Filename = ""
        GlobalVariables.LDT_Keyword_DateUser = ""
        GlobalVariables.LDT_TypeIndicator = 0
        ' Photometric Summary
        GlobalVariables.LDT_LengthDiameterOfLuminaire = 0
        GlobalVariables.LDT_WidthOfLuminaire = 0
        GlobalVariables.LDT_HeightOfLuminaire = 0
        GlobalVariables.LDT_LengthDiameterOfLuminousArea = 0
        GlobalVariables.LDT_WidthOfLuminousArea = 0
        GlobalVariables.LDT_HeightOfLuminousArea_C0 = 0
        GlobalVariables.LDT_HeightOfLuminousArea_C90 = 0
        GlobalVariables.LDT_HeightOfLuminousArea_C180 = 0
        GlobalVariables.LDT_HeightOfLuminousArea_C270 = 0
        GlobalVariables.LDT_DirectRatios = New Double(9) {}
        GlobalVariables.LDT_NumberStandardLamps = 0
        GlobalVariables.LDT_LampInformations = New String(-1, -1) {}


        'Absolute and Relative Total Flux
        GlobalVariables.ABS_TotalFlux = 0
        GlobalVariables.REL_TotalFlux = 0
        GlobalVariables.DownLightFlux = 0
        GlobalVariables.UpLightFlux = 0
        ' MBCP
        GlobalVariables.MBCP = 0
        GlobalVariables.LocationOfMBCP = {0, 0}

        'Nadir candela
        GlobalVariables.NadirCandela = 0
        'Different Ratios
        GlobalVariables.LOR = 0
        GlobalVariables.DLOR = 0
        GlobalVariables.ULOR = 0
        GlobalVariables.UFF = 0
        GlobalVariables.DFF = 0
        GlobalVariables.FRR = 0

        'Autocorrections
        GlobalVariables.AutoCorr = False
        GlobalVariables.AutoCorr_Info = ""
    End Sub

#End Region

#End Region

#End Region

End Class
