Imports System.Drawing

''' <summary>
''' Every field and property here is Shared, so the class is used without ever creating an instance.
''' One set of values lives for the whole process, and any form that reads a property sees whatever
''' another form last wrote. The setters only store what they are given and the getters only return
''' what is stored, so nothing in the class checks a value, converts it or keeps related fields
''' consistent.
''' </summary>
Public Class GlobalVariables
    ''' <summary>
    ''' The application identity fields start as empty strings and stay empty until startup code
    ''' assigns them through AppName, AppVersion, AppProductID, AppLogo and AppDataDir.
    ''' </summary>
    Private Shared _AppName As String = ""
    Private Shared _AppVersion As String = ""
    Private Shared _AppProductID As String = ""
    Private Shared _AppLogo As String = ""
    ''' <summary>
    ''' Icon is a reference type and this field has no initializer, so AppIcon returns Nothing until
    ''' a caller assigns one.
    ''' </summary>
    Private Shared _AppIcon As Icon
    Private Shared _AppDataDir As String = ""

    '# Control Panel #
    '####################

    'Window
    Private Shared ReadOnly _ControlPanel_BackgroundColor_ClosePanel_Hover As Color = Color.FromArgb(155, 0, 4)
    ''' <summary>
    ''' The minimise, maximise and normalise panels share this one hover colour. The close panel has
    ''' its own field, so changing this value leaves the close button's hover colour alone.
    ''' </summary>
    Private Shared ReadOnly _ControlPanel_BackgroundColor_MinMaxNormPanel_Hover As Color = Color.FromArgb(51, 93, 128)
    ''' <summary>
    ''' Like the other Control Panel fields, this one is ReadOnly and set in its initializer, so its
    ''' value is fixed when the type initializes. The matching properties have no setter.
    ''' </summary>
    Private Shared ReadOnly _WindowBorderColor As Color = Color.FromArgb(26, 65, 74)
    ''' <summary>
    ''' The window header colour is a separate field from the border colour, so the header and the
    ''' frame can be coloured differently without affecting each other.
    ''' </summary>
    Private Shared ReadOnly _WindowHeaderColor As Color = Color.FromArgb(22, 38, 52)
    ''' <summary>
    ''' The icon entries are relative paths with no folder root, so the code that loads them decides
    ''' what base folder they are resolved against.
    ''' </summary>
    Private Shared ReadOnly _ControlPanel_ClosePanel_Icon As String = "img/close_icon.png"
    Private Shared ReadOnly _ControlPanel_MinimizePanel_Icon As String = "img/minimize_icon.png"
    ''' <summary>
    ''' The spelling "Maximaze" here matches the ControlPanel_MaximazePanel_Icon property that
    ''' exposes it. Searches for this field should use that spelling.
    ''' </summary>
    Private Shared ReadOnly _ControlPanel_MaximazePanel_Icon As String = "img/maximaze_icon.png"
    ''' <summary>
    ''' The normalise icon is a separate entry from the maximise icon. A caller can therefore show a
    ''' different image for each state of the toggle.
    ''' </summary>
    Private Shared ReadOnly _ControlPanel_NormalizePanel_Icon As String = "img/normalize_icon.png"

    '####################

    '# PreSaveSettings #
    '####################

    'AutoCorr
    Private Shared _AutoCorr As Boolean = False
    ''' <summary>
    ''' The field is typed String but initialised with a Boolean literal. VB converts that literal
    ''' to its text form, so AutoCorr_Info starts as the string "True" and is never a Boolean value.
    ''' </summary>
    Private Shared _AutoCorr_Info As String = True
    'AutoCorr_NegativeIntensity
    Private Shared _AutoCorr_NegativeIntensity As Boolean = True
    ''' <summary>
    ''' This is the value that replaces negative intensities when that correction is switched on. It
    ''' is an Integer, so only whole numbers can be stored; writing it into the Double intensity
    ''' table widens it, for example 0 becomes 0.0.
    ''' </summary>
    Private Shared _AutoCorr_NegativeIntensity_ToValue As Integer = 0
    'AutoCorr_NadirCandela
    Private Shared _AutoCorr_NadirCandela As Boolean = True
    'AutoCorr_ZenithCandela
    Private Shared _AutoCorr_ZenithCandela As Boolean = True
    'AutoCorr_InputWatts
    Private Shared _AutoCorr_InputWatts As Boolean = True
    ''' <summary>
    ''' This is the replacement input wattage, a Double that starts at 1. It is paired with the
    ''' AutoCorr_InputWatts switch, which starts as True.
    ''' </summary>
    Private Shared _AutoCorr_InputWatts_ToValue As Double = 1
    'AutoCorr_NumberOfLamps
    Private Shared _AutoCorr_NumberOfLamps As Boolean = True
    ''' <summary>
    ''' This is the replacement lamp count. It is an Integer starting at 1, which matches the
    ''' Integer type of NumberOfLamps.
    ''' </summary>
    Private Shared _AutoCorr_NumberOfLamps_ToValue As Integer = 1
    'AutoCorr_CandellaMultiplier
    Private Shared _AutoCorr_CandellaMultiplier As Boolean = True
    ''' <summary>
    ''' This is the replacement candela multiplier, starting at 1. Scaling an intensity by 1 leaves
    ''' it unchanged, for example 250 × 1 = 250.
    ''' </summary>
    Private Shared _AutoCorr_CandellaMultiplier_ToValue As Double = 1
    'AutoCorr_BallastFactor
    Private Shared _AutoCorr_BallastFactor As Boolean = True
    ''' <summary>
    ''' This is the replacement ballast factor, a Double starting at 1. It is held apart from the
    ''' BallastFactor read from the file, which starts at 0.
    ''' </summary>
    Private Shared _AutoCorr_BallastFactor_ToValue As Double = 1
    'AutoCorr_BallastLampFactor
    Private Shared _AutoCorr_BallastLampFactor As Boolean = True
    ''' <summary>
    ''' This is the replacement ballast-lamp factor, starting at 1. Like the other ToValue fields,
    ''' it holds only the value; the matching Boolean decides whether it is used.
    ''' </summary>
    Private Shared _AutoCorr_BallastLampFactor_ToValue As Double = 1

    '####################


    '# GENERAL IESNA INPUT PARAMETERS OF IES #
    '#########################################

    Private Shared _Filename As String = Nothing
    ''' <summary>
    ''' The IES string and array fields in this group start as Nothing, while the LDT strings
    ''' further down start empty. Code that reads them before a file is loaded receives Nothing.
    ''' </summary>
    Private Shared _IESNA_TYPE As String = Nothing
    ''' <summary>
    ''' This is a rectangular two-dimensional string array, so every row has the same number of
    ''' columns. It stays Nothing until a load assigns it through KEYWORDS.
    ''' </summary>
    Private Shared _Keywords(,) As String = Nothing
    ''' <summary>
    ''' TILT is kept as raw text, exactly as the setter received it.
    ''' </summary>
    Private Shared _TILT As String = Nothing
    ''' <summary>
    ''' The angle arrays are stored separately from the VerticalAnglesNumber and
    ''' HorizontalAnglesNumber counts. Nothing in this class keeps an array's length equal to its
    ''' count.
    ''' </summary>
    Private Shared _VerticalAngles() As Double = Nothing
    ''' <summary>
    ''' The horizontal angles are held independently of the vertical ones. A caller that indexes
    ''' IntensityTable by both arrays must pair them itself.
    ''' </summary>
    Private Shared _HorizontalAngles() As Double = Nothing
    ''' <summary>
    ''' This rectangular Double array is Nothing before a file is loaded, so indexing it at that
    ''' point throws a NullReferenceException.
    ''' </summary>
    Private Shared _IntensityTable(,) As Double = Nothing
    ''' <summary>
    ''' The numeric IES fields all start at 0. A read made before any load therefore returns 0
    ''' rather than failing.
    ''' </summary>
    Private Shared _NumberOfLamps As Integer = 0
    ''' <summary>
    ''' LumensPerLamp is a Double, so fractional lumen values are kept exactly as given.
    ''' </summary>
    Private Shared _LumensPerLamp As Double = 0
    ''' <summary>
    ''' CandellaMultiplier starts at 0. Any intensity scaled by it before a file sets the value
    ''' becomes 0, for example 250 × 0 = 0.
    ''' </summary>
    Private Shared _CandellaMultiplier As Double = 0
    ''' <summary>
    ''' This count is an Integer stored separately from the VerticalAngles array. Setting one does
    ''' not update the other.
    ''' </summary>
    Private Shared _VerticalAnglesNumber As Integer = 0
    ''' <summary>
    ''' This horizontal-angle count is not derived from HorizontalAngles. It holds whatever was last
    ''' assigned to it.
    ''' </summary>
    Private Shared _HorizontalAnglesNumber As Integer = 0
    'Table 1 : 1 = Type A photometry, 2 = Type B photometry, 3 = Type C photometry
    Private Shared _TypeOfPhotometric As Integer = 0
    'Tabela 2 : 1 = feet, 2 = meters
    Private Shared _TypeOfUnits As Integer = 0
    ''' <summary>
    ''' The luminaire dimensions are stored exactly as given; nothing here converts them between the
    ''' unit systems that TypeOfUnits selects.
    ''' </summary>
    Private Shared _WidthOfLuminaire As Double = 0
    ''' <summary>
    ''' The spelling "Lenght" here matches the LenghtOfLuminaire property that exposes this field.
    ''' </summary>
    Private Shared _LenghtOfLuminaire As Double = 0
    ''' <summary>
    ''' The height is held alongside the width and length. Like them, it starts at 0 until something
    ''' assigns it.
    ''' </summary>
    Private Shared _HeightOfLuminaire As Double = 0
    ''' <summary>
    ''' The file's ballast factor starts at 0. It is a different field from
    ''' AutoCorr_BallastFactor_ToValue, which starts at 1.
    ''' </summary>
    Private Shared _BallastFactor As Double = 0
    ''' <summary>
    ''' This field starts at 0 and is paired with the AutoCorr_BallastLampFactor switch and its
    ''' ToValue.
    ''' </summary>
    Private Shared _BallastLampFactor As Double = 0
    ''' <summary>
    ''' InputWatts starts at 0 until a file or a correction sets it.
    ''' </summary>
    Private Shared _InputWatts As Double = 0

    ''' <summary>
    ''' This field starts at -1, not 0 like the other integer fields. A value of -1 therefore shows
    ''' that nothing has assigned it since the type initialized.
    ''' </summary>
    Private Shared _Original_HType As Integer = -1
    ''' <summary>
    ''' The horizontal symmetrised angles start as Nothing, in contrast to the empty LDT arrays
    ''' below.
    ''' </summary>
    Private Shared _Symmetrized_H() As Double = Nothing
    ''' <summary>
    ''' This vertical counterpart of Original_HType also starts at -1, so the same not-yet-assigned
    ''' test applies to it.
    ''' </summary>
    Private Shared _Original_VType As Integer = -1
    ''' <summary>
    ''' The vertical symmetrised angles are Nothing until a caller assigns them through
    ''' Symmetrized_V.
    ''' </summary>
    Private Shared _Symmetrized_V() As Double = Nothing
    ''' <summary>
    ''' This table starts as an empty array instead of Nothing. Reading its length before assignment
    ''' therefore does not throw, unlike reading IntensityTable.
    ''' </summary>
    Private Shared _Symmetrized_IntDistrTable(,) As Double = {}

    ''' <summary>
    ''' The LDT keyword strings start empty rather than Nothing, so string operations on them work
    ''' before any LDT file is loaded.
    ''' </summary>
    Private Shared _LDT_Keyword_Manufacturer As String = ""
    ''' <summary>
    ''' The measurement report number is kept as text, so leading zeros or letters survive exactly
    ''' as given.
    ''' </summary>
    Private Shared _LDT_Keyword_MeasurementReportNumber As String = ""
    ''' <summary>
    ''' The luminaire name is held separately from the IES Filename and from LDT_Keyword_Filename.
    ''' </summary>
    Private Shared _LDT_Keyword_LuminaireName As String = ""
    ''' <summary>
    ''' The luminaire number is stored as text, not as a number.
    ''' </summary>
    Private Shared _LDT_Keyword_LuminaireNumber As String = ""
    ''' <summary>
    ''' This field is distinct from the Filename, FilePath and SaveAs_FileName fields. Each one is
    ''' set through its own property.
    ''' </summary>
    Private Shared _LDT_Keyword_Filename As String = ""
    ''' <summary>
    ''' The date and user field is a single string; this class does not split it or parse it as a
    ''' date.
    ''' </summary>
    Private Shared _LDT_Keyword_DateUser As String = ""
    'Table 3:Type of luminaire 0 =point source, 1=linear, 2=two dimensional areal
    Private Shared _LDT_TypeIndicator As Integer = 0

    ''' <summary>
    ''' The LDT dimensions are stored apart from the IES WidthOfLuminaire and related fields.
    ''' Setting one set does not change the other.
    ''' </summary>
    Private Shared _LDT_LengthDiameterOfLuminaire As Double = 0
    ''' <summary>
    ''' The LDT width starts at 0, like every LDT dimension in this group.
    ''' </summary>
    Private Shared _LDT_WidthOfLuminaire As Double = 0
    ''' <summary>
    ''' The LDT height is independent of the IES HeightOfLuminaire.
    ''' </summary>
    Private Shared _LDT_HeightOfLuminaire As Double = 0
    ''' <summary>
    ''' The luminous-area dimensions are kept separate from the luminaire-body dimensions above.
    ''' </summary>
    Private Shared _LDT_LengthDiameterOfLuminousArea As Double = 0
    ''' <summary>
    ''' The luminous-area width starts at 0 until it is assigned.
    ''' </summary>
    Private Shared _LDT_WidthOfLuminousArea As Double = 0
    ''' <summary>
    ''' There are four luminous-area heights, one for each of the C0, C90, C180 and C270 planes,
    ''' each held as its own Double.
    ''' </summary>
    Private Shared _LDT_HeightOfLuminousArea_C0 As Double = 0
    ''' <summary>
    ''' This is the C90 height, stored independently of the other three plane heights.
    ''' </summary>
    Private Shared _LDT_HeightOfLuminousArea_C90 As Double = 0
    ''' <summary>
    ''' This is the C180 height, starting at 0.
    ''' </summary>
    Private Shared _LDT_HeightOfLuminousArea_C180 As Double = 0
    ''' <summary>
    ''' This is the C270 height, the last of the four per-plane heights.
    ''' </summary>
    Private Shared _LDT_HeightOfLuminousArea_C270 As Double = 0
    ''' <summary>
    ''' This lamp count is an Integer and is not tied to the number of rows in LDT_LampInformations.
    ''' </summary>
    Private Shared _LDT_NumberStandardLamps As Integer = 0
    ''' <summary>
    ''' The lamp information array starts empty rather than Nothing, so a loop over it runs zero
    ''' times before it is loaded.
    ''' </summary>
    Private Shared _LDT_LampInformations(,) As String = {}
    ''' <summary>
    ''' The direct ratios start as an empty array, so reading their Length gives 0 before assignment
    ''' instead of throwing.
    ''' </summary>
    Private Shared _LDT_DirectRatios() As Double = {}

    '#########################################

    '# MODIFIED VARIABLES #
    '######################

    'MODIFIED #FILE_STATUS When the file is read/saved/created set to TRUE
    Private Shared _FILE_STATUS As Boolean = False

    'MODIFIED #SaveAs_FileName When the file is saved and saveAs procedure => Save As on Main Window it changes value
    Private Shared _SaveAs_FileName As String = ""

    'MODIFIED When file is saved it get the extension
    Private Shared _SaveAs_FileExtension As String = ""

    'MODIFIED When is file is saved and  saveAs procedure => Save As on Main Window it changes value
    Private Shared _Save_OriginalFile_Path As String = ""

    'MODIFIED When the file is saved the filecreation method changes the value from "" to TempFilePath
    Private Shared _Save_TemporaryFile_Path As String = ""

    'MODIFIED When the file saving fails: some error ocures then change from FALSE to TRUE... It separates the failed attempt from the successfull attempts
    Private Shared _WasSavingMethodSuccesFul As Boolean = False

    '######################

    '# METHOD OUTPUT PARAMETERS #
    '############################

    Private Shared _ABS_TotalFlux As Double = 0
    ''' <summary>
    ''' The relative total flux is held next to the absolute one in its own field; each of the two
    ''' must be assigned separately.
    ''' </summary>
    Private Shared _REL_TotalFlux As Double = 0
    ''' <summary>
    ''' The down-light flux is stored independently of the up-light flux. This class does not check
    ''' that the two add up to a total.
    ''' </summary>
    Private Shared _DownLightFlux As Double = 0
    ''' <summary>
    ''' The up-light flux starts at 0 until a calculation assigns it.
    ''' </summary>
    Private Shared _UpLightFlux As Double = 0
    ''' <summary>
    ''' MBCP holds the peak intensity value. Where that peak occurs is kept in _LocationOfMBCP.
    ''' </summary>
    Private Shared _MBCP As Double = 0
    ''' <summary>
    ''' Declaring the array with upper bound 1 gives two elements, indices 0 and 1, both 0.0 when
    ''' the type initializes. The setter can replace it with an array of any length.
    ''' </summary>
    Private Shared _LocationOfMBCP(1) As Double
    ''' <summary>
    ''' NadirCandela is a result field separate from the AutoCorr_NadirCandela switch.
    ''' </summary>
    Private Shared _NadirCandela As Double = 0
    ''' <summary>
    ''' CBCP is stored with its own location array, in the same way as MBCP.
    ''' </summary>
    Private Shared _CBCP As Double = 0
    ''' <summary>
    ''' This array also has upper bound 1, giving two zeroed slots, 0 and 1, until a calculation
    ''' replaces or fills it.
    ''' </summary>
    Private Shared _LocationOfCBCP(1) As Double
    ''' <summary>
    ''' LOR starts at 0, along with the downward and upward ratios that follow.
    ''' </summary>
    Private Shared _LOR As Double = 0
    ''' <summary>
    ''' DLOR is stored separately from LOR and ULOR. Nothing here derives one from the others.
    ''' </summary>
    Private Shared _DLOR As Double = 0
    ''' <summary>
    ''' ULOR starts at 0 and is changed only through its setter.
    ''' </summary>
    Private Shared _ULOR As Double = 0
    ''' <summary>
    ''' UFF is a plain Double with no range enforced.
    ''' </summary>
    Private Shared _UFF As Double = 0
    ''' <summary>
    ''' DFF is held in the same way as UFF.
    ''' </summary>
    Private Shared _DFF As Double = 0
    ''' <summary>
    ''' FRR starts at 0 until a calculation assigns it.
    ''' </summary>
    Private Shared _FRR As Double = 0

    ''' <summary>
    ''' Upper bound 17 creates 18 zeroed elements, indices 0 to 17, so ZonalLumens.Length is 18
    ''' before any assignment.
    ''' </summary>
    Private Shared _ZonalLumens(17) As Double

    ''' <summary>
    ''' Abase, Aend and Aside are three independent Doubles that start at 0.
    ''' </summary>
    Private Shared _Abase As Double = 0
    ''' <summary>
    ''' Aend is assigned only through its own setter.
    ''' </summary>
    Private Shared _Aend As Double = 0
    ''' <summary>
    ''' Aside starts at 0 like the other two.
    ''' </summary>
    Private Shared _Aside As Double = 0

    ''' <summary>
    ''' This field starts at -1, which cannot arise as a distance, so -1 shows it has not been
    ''' assigned yet.
    ''' </summary>
    Private Shared _distanceBetweenHs As Double = -1
    ''' <summary>
    ''' The vertical spacing uses the same -1 starting value as the horizontal one.
    ''' </summary>
    Private Shared _distanceBetweenVs As Double = -1

    '############################

    Private Shared _FileContent As String = ""

    ''' <summary>
    ''' FilePath is separate from Filename and from the save paths. Each is updated only through its
    ''' own property.
    ''' </summary>
    Private Shared _FilePath As String = ""
    ''' <summary>
    ''' The temporary-file fields start empty and are set independently of one another. This class
    ''' never combines the folder and the name into TempFilePath.
    ''' </summary>
    Private Shared _TempFileFolder As String = ""
    ''' <summary>
    ''' The temporary file name is stored on its own; it is not derived from FilePath.
    ''' </summary>
    Private Shared _TempFileName As String = ""
    ''' <summary>
    ''' TempFileVersion and CurrentTempFileVersion are two separate strings, so comparing them is up
    ''' to the caller.
    ''' </summary>
    Private Shared _TempFileVersion As String = ""
    ''' <summary>
    ''' The current version starts empty, the same as TempFileVersion.
    ''' </summary>
    Private Shared _CurrentTempFileVersion As String = ""
    ''' <summary>
    ''' The full temporary path is stored directly and is not built from TempFileFolder and
    ''' TempFileName.
    ''' </summary>
    Private Shared _TempFilePath As String = ""

    ''' <summary>
    ''' The format string starts empty until something assigns it.
    ''' </summary>
    Private Shared _FileFormat As String = ""

    'Compare IES FILES
    Private Shared _Comparation_ShowAverage As Boolean = True
    ''' <summary>
    ''' Every comparison visibility switch starts as True, so a comparison view shows every item
    ''' until the user turns some off.
    ''' </summary>
    Private Shared _Comparation_ShowSTDEV As Boolean = True
    ''' <summary>
    ''' The percentage standard deviation has its own switch, separate from the absolute one.
    ''' </summary>
    Private Shared _Comparation_ShowSTDEVPercent As Boolean = True
    ''' <summary>
    ''' The maximum and minimum switches are independent of the combined MAX_MIN switch below.
    ''' </summary>
    Private Shared _Comparation_ShowMAX As Boolean = True
    ''' <summary>
    ''' The minimum switch starts as True, like the rest of the group.
    ''' </summary>
    Private Shared _Comparation_ShowMIN As Boolean = True

    ''' <summary>
    ''' This combined switch is stored apart from ShowMAX and ShowMIN, so turning it off does not
    ''' change either of them.
    ''' </summary>
    Private Shared _Comparation_ShowMAX_MIN As Boolean = True
    ''' <summary>
    ''' The three IESNA class switches (lateral, vertical and cutoff) are independent Booleans.
    ''' </summary>
    Private Shared _Comparation_Show_IESNA_Lateral_ClassType As Boolean = True
    ''' <summary>
    ''' The vertical class switch starts as True.
    ''' </summary>
    Private Shared _Comparation_Show_IESNA_Vertical_ClassType As Boolean = True
    ''' <summary>
    ''' The cutoff class switch starts as True.
    ''' </summary>
    Private Shared _Comparation_Show_IESNA_Cutoff_ClassType As Boolean = True
    ''' <summary>
    ''' The total flux switch is kept apart from the down and up flux switches.
    ''' </summary>
    Private Shared _Comparation_ShowTotalFlux As Boolean = True
    ''' <summary>
    ''' The comment switch starts as True.
    ''' </summary>
    Private Shared _Comparation_ShowComment As Boolean = True
    ''' <summary>
    ''' The 90 and 120 useful-flux switches are separate fields.
    ''' </summary>
    Private Shared _Comparation_ShowUsefulFlux_90 As Boolean = True
    ''' <summary>
    ''' The 120 switch starts as True, like the 90 one.
    ''' </summary>
    Private Shared _Comparation_ShowUsefulFlux_120 As Boolean = True
    ''' <summary>
    ''' The down-flux switch is independent of the up-flux switch.
    ''' </summary>
    Private Shared _Comparation_ShowDownFlux As Boolean = True
    ''' <summary>
    ''' The up-flux switch starts as True.
    ''' </summary>
    Private Shared _Comparation_ShowUpFlux As Boolean = True
    ''' <summary>
    ''' The MBCP and CBCP switches are separate, so either one can be hidden alone.
    ''' </summary>
    Private Shared _Comparation_ShowMBCP As Boolean = True
    ''' <summary>
    ''' The CBCP switch starts as True.
    ''' </summary>
    Private Shared _Comparation_ShowCBCP As Boolean = True
    ''' <summary>
    ''' The zonal lumens switch is separate from the BUG zonal lumens switch below.
    ''' </summary>
    Private Shared _Comparation_ShowZonalLumens As Boolean = True
    ''' <summary>
    ''' This switch is independent of ShowZonalLumens and ShowBUG.
    ''' </summary>
    Private Shared _Comparation_Show_BUG_ZonalLumens As Boolean = True
    ''' <summary>
    ''' The BUG switch starts as True.
    ''' </summary>
    Private Shared _Comparation_ShowBUG As Boolean = True

    'TABLE VIEWS
    Private Shared _IntensityTable_TableView_Default As Boolean = True
    ''' <summary>
    ''' The Default view starts as True and Advanced as False. The two are separate Booleans, so
    ''' nothing here stops both being True or both False.
    ''' </summary>
    Private Shared _IntensityTable_TableView_Advanced As Boolean = False
    ''' <summary>
    ''' The CD values switch starts as True.
    ''' </summary>
    Private Shared _IntensityTable_TableValues_CD As Boolean = True
    ''' <summary>
    ''' The CDKLM switch starts as False, opposite to CD. This class does not enforce that exactly
    ''' one is set.
    ''' </summary>
    Private Shared _IntensityTable_TableValues_CDKLM As Boolean = False

    ''' <summary>
    ''' The zonal lumens table has its own Default and Advanced pair, starting as True and False.
    ''' </summary>
    Private Shared _ZonalLumensTable_TableView_Default As Boolean = True
    ''' <summary>
    ''' The Advanced switch starts as False.
    ''' </summary>
    Private Shared _ZonalLumensTable_TableView_Advanced As Boolean = False

    ''' <summary>
    ''' The inverse-calculation switch starts as True.
    ''' </summary>
    Private Shared _AnglesAndLumens_InverseCalculation As Boolean = True
    ''' <summary>
    ''' In this group both Default and Advanced start as True, unlike the intensity and zonal tables
    ''' where Advanced starts as False.
    ''' </summary>
    Private Shared _AnglesAndLumens_TableView_Default As Boolean = True
    ''' <summary>
    ''' This Advanced switch starts as True.
    ''' </summary>
    Private Shared _AnglesAndLumens_TableView_Advanced As Boolean = True
    ''' <summary>
    ''' The MBCP and CBCP angle-calculation switches are separate and both start as True.
    ''' </summary>
    Private Shared _AnglesAndLumens_AngleCalculation_MBCP As Boolean = True
    ''' <summary>
    ''' The CBCP switch starts as True.
    ''' </summary>
    Private Shared _AnglesAndLumens_AngleCalculation_CBCP As Boolean = True

    '## KEYWORDS MANAGER Default Keywords
    Private Shared _KeywordsManager_Default_Keywords(,) As String


    '###########################################################################################################
    '###########################################################################################################
    '###########################################################################################################


    '## LUMINANCE AND ClipPLANES IMAGES
    Private Shared _LCS_Diagram_BackGroundColor As Color
    ''' <summary>
    ''' The diagram and table style fields from here on have no initializers. Each Color holds
    ''' Color.Empty and each Font is Nothing until startup or settings code assigns them.
    ''' </summary>
    Private Shared _LCS_Diagram_LineColor As Color
    ''' <summary>
    ''' The value background colour is distinct from the diagram background colour above.
    ''' </summary>
    Private Shared _LCS_Diagram_ValueBackGroundColor As Color
    ''' <summary>
    ''' All four LCS text fonts start as Nothing, so a drawing routine that uses one before it is
    ''' assigned receives no font.
    ''' </summary>
    Private Shared _LCS_Diagram_AreaInformationFontType As Font
    ''' <summary>
    ''' The side information font starts as Nothing.
    ''' </summary>
    Private Shared _LCS_Diagram_SideInformationFontType As Font
    ''' <summary>
    ''' The flux value font starts as Nothing.
    ''' </summary>
    Private Shared _LCS_Diagram_FluxValueInformationFontType As Font
    ''' <summary>
    ''' The angle font starts as Nothing.
    ''' </summary>
    Private Shared _LCS_Diagram_AngleInformationFontType As Font
    ''' <summary>
    ''' Each information kind keeps its colour apart from its font. Replacing one does not change
    ''' the other.
    ''' </summary>
    Private Shared _LCS_Diagram_AreaInformationFontColor As Color
    ''' <summary>
    ''' The side information colour starts as Color.Empty.
    ''' </summary>
    Private Shared _LCS_Diagram_SideInformationFontColor As Color
    ''' <summary>
    ''' The flux value colour starts as Color.Empty.
    ''' </summary>
    Private Shared _LCS_Diagram_FluxValueInformationFontColor As Color
    ''' <summary>
    ''' The angle colour starts as Color.Empty.
    ''' </summary>
    Private Shared _LCS_Diagram_AngleInformationFontColor As Color
    ''' <summary>
    ''' There are ten fill colours, one per LCS area, each stored as its own field and each starting
    ''' as Color.Empty.
    ''' </summary>
    Private Shared _LCS_FL_FillColor As Color
    ''' <summary>
    ''' The FM fill colour is separate from the FL and FH fill colours.
    ''' </summary>
    Private Shared _LCS_FM_FillColor As Color
    ''' <summary>
    ''' The FH fill colour is stored separately.
    ''' </summary>
    Private Shared _LCS_FH_FillColor As Color
    ''' <summary>
    ''' The FVH fill colour is stored separately.
    ''' </summary>
    Private Shared _LCS_FVH_FillColor As Color
    ''' <summary>
    ''' The BL, BM, BH and BVH fill colours form their own group of four.
    ''' </summary>
    Private Shared _LCS_BL_FillColor As Color
    ''' <summary>
    ''' The BM fill colour starts as Color.Empty.
    ''' </summary>
    Private Shared _LCS_BM_FillColor As Color
    ''' <summary>
    ''' The BH fill colour starts as Color.Empty.
    ''' </summary>
    Private Shared _LCS_BH_FillColor As Color
    ''' <summary>
    ''' The BVH fill colour starts as Color.Empty.
    ''' </summary>
    Private Shared _LCS_BVH_FillColor As Color
    ''' <summary>
    ''' The UL and UH fill colours are the last two of the ten.
    ''' </summary>
    Private Shared _LCS_UL_FillColor As Color
    ''' <summary>
    ''' The UH fill colour starts as Color.Empty.
    ''' </summary>
    Private Shared _LCS_UH_FillColor As Color

    ''' <summary>
    ''' With no initializer, these Booleans start as False, unlike the comparison switches, which
    ''' start as True.
    ''' </summary>
    Private Shared _LCS_Diagram_ShowAngleInformations As Boolean
    ''' <summary>
    ''' The area information switch starts as False.
    ''' </summary>
    Private Shared _LCS_Diagram_ShowAreaInformations As Boolean
    ''' <summary>
    ''' The value information switch starts as False.
    ''' </summary>
    Private Shared _LCS_Diagram_ShowValueInformations As Boolean
    ''' <summary>
    ''' The side information switch starts as False.
    ''' </summary>
    Private Shared _LCS_Diagram_ShowSideInformations As Boolean

    '## Polar diagram
    Private Shared _PolarDiagram_DefaultValuesInPolarDiagram_CD As Boolean
    ''' <summary>
    ''' The CD and CDKLM flags for the polar diagram are separate Booleans, and both start as False.
    ''' </summary>
    Private Shared _PolarDiagram_DefaultValuesInPolarDiagram_CDKLM As Boolean
    ''' <summary>
    ''' The polar diagram fonts start as Nothing until they are assigned.
    ''' </summary>
    Private Shared _PolarDiagram_AnglesFontType As Font
    ''' <summary>
    ''' The information font is separate from the angle and value fonts.
    ''' </summary>
    Private Shared _PolarDiagram_InformationsFontType As Font
    ''' <summary>
    ''' The values font starts as Nothing.
    ''' </summary>
    Private Shared _PolarDiagram_ValuesFontType As Font
    ''' <summary>
    ''' The unit information font starts as Nothing.
    ''' </summary>
    Private Shared _PolarDiagram_UnitInformationFontType As Font
    ''' <summary>
    ''' The angle colour starts as Color.Empty.
    ''' </summary>
    Private Shared _PolarDiagram_AnglesColor As Color
    ''' <summary>
    ''' The value text colour is distinct from the value background colour below.
    ''' </summary>
    Private Shared _PolarDiagram_ValuesColor As Color
    ''' <summary>
    ''' The value background colour starts as Color.Empty.
    ''' </summary>
    Private Shared _PolarDiagram_Values_BackGroundColor As Color
    ''' <summary>
    ''' The information colour starts as Color.Empty.
    ''' </summary>
    Private Shared _PolarDiagram_InformationsColor As Color
    ''' <summary>
    ''' The unit information text and background colours are held separately.
    ''' </summary>
    Private Shared _PolarDiagram_UnitInformation_Color As Color
    ''' <summary>
    ''' The unit background colour starts as Color.Empty.
    ''' </summary>
    Private Shared _PolarDiagram_UnitInformation_BackgroundColor As Color
    ''' <summary>
    ''' The outer background colour is distinct from the diagram area background colour below.
    ''' </summary>
    Private Shared _PolarDiagram_BackGroundColor As Color
    ''' <summary>
    ''' The diagram area background colour starts as Color.Empty.
    ''' </summary>
    Private Shared _PolarDiagram_Diagram_BackgroundColor As Color
    ''' <summary>
    ''' The main line, border line and sub-line colours are three independent fields.
    ''' </summary>
    Private Shared _PolarDiagram_Diagram_MainLines_Color As Color
    ''' <summary>
    ''' The border line colour starts as Color.Empty.
    ''' </summary>
    Private Shared _PolarDiagram_Diagram_BorderLines_Color As Color
    ''' <summary>
    ''' The sub-line colour starts as Color.Empty.
    ''' </summary>
    Private Shared _PolarDiagram_Diagram_SublinesColor As Color
    ''' <summary>
    ''' The C0-180 and C90-270 plane colours are separate, so the two curves can be told apart.
    ''' </summary>
    Private Shared _PolarDiagram_DefaultColorOfC0_180 As Color
    ''' <summary>
    ''' The C90-270 colour starts as Color.Empty.
    ''' </summary>
    Private Shared _PolarDiagram_DefaultColorOfC90_270 As Color
    ''' <summary>
    ''' The rotated-diagram colour is kept apart from the two plane colours.
    ''' </summary>
    Private Shared _PolarDiagram_DefaultColor_RotatedDiagram As Color
    ''' <summary>
    ''' The polar Show switches start as False because they have no initializer.
    ''' </summary>
    Private Shared _PolarDiagram_ShowMaxIntensity As Boolean
    ''' <summary>
    ''' The total lumen switch starts as False.
    ''' </summary>
    Private Shared _PolarDiagram_ShowTotalLumen As Boolean
    ''' <summary>
    ''' The intensity values switch starts as False.
    ''' </summary>
    Private Shared _PolarDiagram_ShowIntensityValues As Boolean
    ''' <summary>
    ''' The angles switch starts as False.
    ''' </summary>
    Private Shared _PolarDiagram_ShowAngles As Boolean
    ''' <summary>
    ''' The plane information switch starts as False.
    ''' </summary>
    Private Shared _PolarDiagram_ShowInformationOfPlanes As Boolean
    ''' <summary>
    ''' The unit switch starts as False.
    ''' </summary>
    Private Shared _PolarDiagram_ShowUnit As Boolean

    '## CU Diagram 
    Private Shared _CUDiagram_PictureBoxBackGroundColor As Color
    ''' <summary>
    ''' The CU diagram keeps the picture box background and the diagram background as two separate
    ''' colours.
    ''' </summary>
    Private Shared _CUDiagram_DiagramBackGroundColor As Color
    ''' <summary>
    ''' The axis line colour starts as Color.Empty.
    ''' </summary>
    Private Shared _CUDiagram_AxisLineColor As Color
    ''' <summary>
    ''' The sub-line colour is distinct from the main-line colour.
    ''' </summary>
    Private Shared _CUDiagram_SubLinesColor As Color
    ''' <summary>
    ''' The main-line colour starts as Color.Empty.
    ''' </summary>
    Private Shared _CUDiagram_MainLinesColor As Color
    ''' <summary>
    ''' Each CU information kind has a Show flag, a Font and a Color, and all three start at their
    ''' type defaults: False, Nothing and Color.Empty.
    ''' </summary>
    Private Shared _CUDiagram_InformationShow As Boolean
    ''' <summary>
    ''' The information font starts as Nothing.
    ''' </summary>
    Private Shared _CUDiagram_InformationFont As Font
    ''' <summary>
    ''' The information colour starts as Color.Empty.
    ''' </summary>
    Private Shared _CUDiagram_InformationColor As Color
    ''' <summary>
    ''' The side information Show flag starts as False.
    ''' </summary>
    Private Shared _CUDiagram_SideInformationShow As Boolean
    ''' <summary>
    ''' The side information font starts as Nothing.
    ''' </summary>
    Private Shared _CUDiagram_SideInformationFont As Font
    ''' <summary>
    ''' The spelling "CUDIagram" here matches the CUDIagram_SideInformationColor property; VB is
    ''' case-insensitive, so this name matches the property regardless of its capitalisation.
    ''' </summary>
    Private Shared _CUDIagram_SideInformationColor As Color
    ''' <summary>
    ''' The flux ratio Show flag starts as False.
    ''' </summary>
    Private Shared _CUDiagram_FluxRatioInformationShow As Boolean
    ''' <summary>
    ''' The flux ratio font starts as Nothing.
    ''' </summary>
    Private Shared _CUDiagram_FluxRatioInformationFont As Font
    ''' <summary>
    ''' The flux ratio font colour starts as Color.Empty.
    ''' </summary>
    Private Shared _CUDiagram_FluxRatioInformationFontColor As Color
    ''' <summary>
    ''' The mounting ratio Show flag starts as False.
    ''' </summary>
    Private Shared _CUDiagram_MountingRatioInformationShow As Boolean
    ''' <summary>
    ''' The mounting ratio font starts as Nothing.
    ''' </summary>
    Private Shared _CUDiagram_MountingRatioInformationFont As Font
    ''' <summary>
    ''' The mounting ratio colour starts as Color.Empty.
    ''' </summary>
    Private Shared _CUDiagram_MountingRatioInformationColor As Color
    ''' <summary>
    ''' The house line and street line colours are separate fields.
    ''' </summary>
    Private Shared _CUDiagram_HouseLineColor As Color
    ''' <summary>
    ''' The street line colour starts as Color.Empty.
    ''' </summary>
    Private Shared _CUDiagram_StreetLineColor As Color

    'ROADWAY ISOLUX DIAGRAM
    '---
    Private Shared _RoadwayIsoluxDiagramProperty_MH As Double
    ''' <summary>
    ''' MH starts at 0.0. Its unit is a separate string, so the number alone does not say what unit
    ''' it is in.
    ''' </summary>
    Private Shared _RoadwayIsoluxDiagramProperty_unitOfMH As String
    ''' <summary>
    ''' The unit of MH is free text that starts as Nothing.
    ''' </summary>
    Private Shared _RoadwayIsoluxDiagramProperty_rangeOfMH As Integer
    ''' <summary>
    ''' The range is an Integer, unlike the Double MH.
    ''' </summary>
    Private Shared _RoadwayIsoluxDiagramProperty_showPositionOfMBCP As Boolean
    ''' <summary>
    ''' The MBCP marker colour starts as Color.Empty.
    ''' </summary>
    Private Shared _RoadwayIsoluxDiagramProperty_MBCPColor As Color

    ''' <summary>
    ''' The contour line values start as Nothing, with no initializer.
    ''' </summary>
    Private Shared _RoadwayIsoluxDiagramProperty_contourLines() As Double
    ''' <summary>
    ''' The contour colours are a second array, stored separately from the contour values. Any
    ''' pairing of the two by index is left to the code that fills them.
    ''' </summary>
    Private Shared _RoadwayIsoluxDiagramProperty_contourLineColors() As Color
    ''' <summary>
    ''' The outer background colour is distinct from the diagram background colour below.
    ''' </summary>
    Private Shared _RoadwayIsoluxDiagramProperty_bgColor As Color
    ''' <summary>
    ''' The diagram background colour starts as Color.Empty.
    ''' </summary>
    Private Shared _RoadwayIsoluxDiagramProperty_bgDiagramColor As Color
    ''' <summary>
    ''' The frame colour starts as Color.Empty.
    ''' </summary>
    Private Shared _RoadwayIsoluxDiagramProperty_diagramFrameColor As Color

    ''' <summary>
    ''' The sub-line colour is separate from the main-line colour.
    ''' </summary>
    Private Shared _RoadwayIsoluxDiagramProperty_subLineColor As Color
    ''' <summary>
    ''' The main-line colour starts as Color.Empty.
    ''' </summary>
    Private Shared _RoadwayIsoluxDiagramProperty_mainLineColor As Color
    ''' <summary>
    ''' A single Font covers all the isoluxe text; it starts as Nothing.
    ''' </summary>
    Private Shared _RoadwayIsoluxDiagramProperty_fontStyle As Font
    ''' <summary>
    ''' The font colour starts as Color.Empty.
    ''' </summary>
    Private Shared _RoadwayIsoluxDiagramProperty_fontColor As Color
    ''' <summary>
    ''' The house-and-street-side switch starts as False.
    ''' </summary>
    Private Shared _RoadwayIsoluxDiagramProperty_showHouseAndStreetSide As Boolean

    '###########################################################################################################
    '###########################################################################################################
    '###########################################################################################################

    Public Shared ERROR_MESSAGES(,) As String



#Region "GetSetMethods"

    ''' <summary>
    ''' From here each property simply forwards to its backing field. A Get returns the field and a
    ''' Set overwrites it, with no validation or change notification.
    ''' </summary>
    Public Shared Property AppName() As String
        Get
            Return _AppName
        End Get
        Set(ByVal value As String)
            _AppName = value
        End Set
    End Property

    Public Shared Property AppVersion() As String
        Get
            Return _AppVersion
        End Get
        Set(ByVal value As String)
            _AppVersion = value
        End Set
    End Property

    Public Shared Property AppProductID() As String
        Get
            Return _AppProductID
        End Get
        Set(ByVal value As String)
            _AppProductID = value
        End Set
    End Property

    Public Shared Property AppLogo() As String
        Get
            Return _AppLogo
        End Get
        Set(ByVal value As String)
            _AppLogo = value
        End Set
    End Property

    ''' <summary>
    ''' Setting a new Icon only swaps the reference; this property does nothing to the icon it
    ''' replaces.
    ''' </summary>
    Public Shared Property AppIcon() As Icon
        Get
            Return _AppIcon
        End Get
        Set(ByVal value As Icon)
            _AppIcon = value
        End Set
    End Property


    ''' <summary>
    ''' The data directory is stored exactly as given, with no trailing separator added or checked.
    ''' </summary>
    Public Shared Property AppDataDir() As String
        Get
            Return _AppDataDir
        End Get
        Set(ByVal value As String)
            _AppDataDir = value
        End Set
    End Property


    ''' <summary>
    ''' This property is read-only, with no Set. Its value is the fixed colour from the initializer
    ''' of _ControlPanel_BackgroundColor_ClosePanel_Hover.
    ''' </summary>
    Public Shared ReadOnly Property ControlPanel_BackgroundColor_ClosePanel_Hover() As Color
        Get
            Return _ControlPanel_BackgroundColor_ClosePanel_Hover
        End Get
    End Property

    ''' <summary>
    ''' Like the close-panel colour, this one has no setter, so callers cannot change it at run
    ''' time.
    ''' </summary>
    Public Shared ReadOnly Property ControlPanel_BackgroundColor_MinMaxNormPanel_Hover() As Color
        Get
            Return _ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
        End Get
    End Property

    ''' <summary>
    ''' The header colour is read-only and fixed when the type initializes.
    ''' </summary>
    Public Shared ReadOnly Property WindowHeaderColor() As Color
        Get
            Return _WindowHeaderColor
        End Get
    End Property

    ''' <summary>
    ''' The border colour is read-only and fixed when the type initializes.
    ''' </summary>
    Public Shared ReadOnly Property WindowBorderColor() As Color
        Get
            Return _WindowBorderColor
        End Get
    End Property

    ''' <summary>
    ''' This returns the relative image path unchanged; the caller combines it with a base folder if
    ''' it needs one.
    ''' </summary>
    Public Shared ReadOnly Property ControlPanel_NormalizePanel_Icon() As String
        Get
            Return _ControlPanel_NormalizePanel_Icon
        End Get
    End Property

    ''' <summary>
    ''' The property keeps the field's "Maximaze" spelling.
    ''' </summary>
    Public Shared ReadOnly Property ControlPanel_MaximazePanel_Icon() As String
        Get
            Return _ControlPanel_MaximazePanel_Icon
        End Get
    End Property

    ''' <summary>
    ''' The close icon path is read-only.
    ''' </summary>
    Public Shared ReadOnly Property ControlPanel_ClosePanel_Icon() As String
        Get
            Return _ControlPanel_ClosePanel_Icon
        End Get
    End Property

    ''' <summary>
    ''' The minimise icon path is read-only.
    ''' </summary>
    Public Shared ReadOnly Property ControlPanel_MinimizePanel_Icon() As String
        Get
            Return _ControlPanel_MinimizePanel_Icon
        End Get
    End Property

    ''' <summary>
    ''' This is the master auto-correction switch, which starts as False. Its per-item switches
    ''' below start as True, so each item's own value is independent of this one.
    ''' </summary>
    Public Shared Property AutoCorr() As Boolean
        Get
            Return _AutoCorr
        End Get
        Set(ByVal value As Boolean)
            _AutoCorr = value
        End Set
    End Property

    ''' <summary>
    ''' This property is typed String. Until it is set, it returns the text "True" converted from
    ''' the Boolean literal in its field.
    ''' </summary>
    Public Shared Property AutoCorr_Info() As String
        Get
            Return _AutoCorr_Info
        End Get
        Set(ByVal value As String)
            _AutoCorr_Info = value
        End Set
    End Property

    Public Shared Property AutoCorr_NegativeIntensity() As Boolean
        Get
            Return _AutoCorr_NegativeIntensity
        End Get
        Set(ByVal value As Boolean)
            _AutoCorr_NegativeIntensity = value
        End Set
    End Property
    ''' <summary>
    ''' The value is an Integer, so assigning a fractional Double truncates or rounds according to
    ''' VB conversion rules before it is stored.
    ''' </summary>
    Public Shared Property AutoCorr_NegativeIntensity_ToValue() As Integer
        Get
            Return _AutoCorr_NegativeIntensity_ToValue
        End Get
        Set(ByVal value As Integer)
            _AutoCorr_NegativeIntensity_ToValue = value
        End Set
    End Property

    ''' <summary>
    ''' This switch is separate from the NadirCandela result property.
    ''' </summary>
    Public Shared Property AutoCorr_NadirCandela() As Boolean
        Get
            Return _AutoCorr_NadirCandela
        End Get
        Set(ByVal value As Boolean)
            _AutoCorr_NadirCandela = value
        End Set
    End Property

    ''' <summary>
    ''' There is no zenith value field in this class; only the switch is stored.
    ''' </summary>
    Public Shared Property AutoCorr_ZenithCandela() As Boolean
        Get
            Return _AutoCorr_ZenithCandela
        End Get
        Set(ByVal value As Boolean)
            _AutoCorr_ZenithCandela = value
        End Set
    End Property

    Public Shared Property AutoCorr_InputWatts() As Boolean
        Get
            Return _AutoCorr_InputWatts
        End Get
        Set(ByVal value As Boolean)
            _AutoCorr_InputWatts = value
        End Set
    End Property
    ''' <summary>
    ''' The replacement wattage defaults to 1.
    ''' </summary>
    Public Shared Property AutoCorr_InputWatts_ToValue() As Double
        Get
            Return _AutoCorr_InputWatts_ToValue
        End Get
        Set(ByVal value As Double)
            _AutoCorr_InputWatts_ToValue = value
        End Set
    End Property

    Public Shared Property AutoCorr_NumberOfLamps() As Boolean
        Get
            Return _AutoCorr_NumberOfLamps
        End Get
        Set(ByVal value As Boolean)
            _AutoCorr_NumberOfLamps = value
        End Set
    End Property
    ''' <summary>
    ''' The lamp count replacement is an Integer and defaults to 1.
    ''' </summary>
    Public Shared Property AutoCorr_NumberOfLamps_ToValue() As Integer
        Get
            Return _AutoCorr_NumberOfLamps_ToValue
        End Get
        Set(ByVal value As Integer)
            _AutoCorr_NumberOfLamps_ToValue = value
        End Set
    End Property

    Public Shared Property AutoCorr_CandellaMultiplier() As Boolean
        Get
            Return _AutoCorr_CandellaMultiplier
        End Get
        Set(ByVal value As Boolean)
            _AutoCorr_CandellaMultiplier = value
        End Set
    End Property
    ''' <summary>
    ''' The replacement multiplier is a Double and defaults to 1.
    ''' </summary>
    Public Shared Property AutoCorr_CandellaMultiplier_ToValue() As Double
        Get
            Return _AutoCorr_CandellaMultiplier_ToValue
        End Get
        Set(ByVal value As Double)
            _AutoCorr_CandellaMultiplier_ToValue = value
        End Set
    End Property

    Public Shared Property AutoCorr_BallastFactor() As Boolean
        Get
            Return _AutoCorr_BallastFactor
        End Get
        Set(ByVal value As Boolean)
            _AutoCorr_BallastFactor = value
        End Set
    End Property
    ''' <summary>
    ''' The replacement ballast factor is a Double and defaults to 1.
    ''' </summary>
    Public Shared Property AutoCorr_BallastFactor_ToValue() As Double
        Get
            Return _AutoCorr_BallastFactor_ToValue
        End Get
        Set(ByVal value As Double)
            _AutoCorr_BallastFactor_ToValue = value
        End Set
    End Property

    Public Shared Property AutoCorr_BallastLampFactor() As Boolean
        Get
            Return _AutoCorr_BallastLampFactor
        End Get
        Set(ByVal value As Boolean)
            _AutoCorr_BallastLampFactor = value
        End Set
    End Property
    ''' <summary>
    ''' The replacement ballast-lamp factor is a Double and defaults to 1.
    ''' </summary>
    Public Shared Property AutoCorr_BallastLampFactor_ToValue() As Double
        Get
            Return _AutoCorr_BallastLampFactor_ToValue
        End Get
        Set(ByVal value As Double)
            _AutoCorr_BallastLampFactor_ToValue = value
        End Set
    End Property

    ''' <summary>
    ''' This returns Nothing until a file name is assigned.
    ''' </summary>
    Public Shared Property Filename() As String
        Get
            Return _Filename
        End Get
        Set(ByVal value As String)
            _Filename = value
        End Set
    End Property

    ''' <summary>
    ''' This flag starts as False and changes only through this setter.
    ''' </summary>
    Public Shared Property FILE_STATUS() As Boolean
        Get
            Return _FILE_STATUS
        End Get
        Set(ByVal value As Boolean)
            _FILE_STATUS = value
        End Set
    End Property

    Public Shared Property IESNA_TYPE() As String
        Get
            Return _IESNA_TYPE
        End Get
        Set(ByVal value As String)
            _IESNA_TYPE = value
        End Set
    End Property

    ''' <summary>
    ''' The name's capitalisation differs from the field _Keywords, but VB is case-insensitive. The
    ''' getter returns the array itself, so a caller that edits cells through it changes the shared
    ''' data.
    ''' </summary>
    Public Shared Property KEYWORDS() As String(,)
        Get
            Return _Keywords
        End Get
        Set(ByVal value As String(,))
            _Keywords = value
        End Set
    End Property

    ''' <summary>
    ''' TILT returns Nothing until it is assigned.
    ''' </summary>
    Public Shared Property TILT() As String
        Get
            Return _TILT
        End Get
        Set(ByVal value As String)
            _TILT = value
        End Set
    End Property

    ''' <summary>
    ''' The lamp count is an Integer and starts at 0.
    ''' </summary>
    Public Shared Property NumberOfLamps() As Integer
        Get
            Return _NumberOfLamps
        End Get
        Set(ByVal value As Integer)
            _NumberOfLamps = value
        End Set
    End Property

    Public Shared Property LumensPerLamp() As Double
        Get
            Return _LumensPerLamp
        End Get
        Set(ByVal value As Double)
            _LumensPerLamp = value
        End Set
    End Property

    ''' <summary>
    ''' This starts at 0 until a file sets it, so multiplying by it before then gives 0.
    ''' </summary>
    Public Shared Property CandellaMultiplier() As Double
        Get
            Return _CandellaMultiplier
        End Get
        Set(ByVal value As Double)
            _CandellaMultiplier = value
        End Set
    End Property

    ''' <summary>
    ''' This count is independent of VerticalAngles.Length.
    ''' </summary>
    Public Shared Property VerticalAnglesNumber() As Integer
        Get
            Return _VerticalAnglesNumber
        End Get
        Set(ByVal value As Integer)
            _VerticalAnglesNumber = value
        End Set
    End Property

    ''' <summary>
    ''' This count is independent of HorizontalAngles.Length.
    ''' </summary>
    Public Shared Property HorizontalAnglesNumber() As Integer
        Get
            Return _HorizontalAnglesNumber
        End Get
        Set(ByVal value As Integer)
            _HorizontalAnglesNumber = value
        End Set
    End Property

    ''' <summary>
    ''' The type is a plain Integer; this class does not restrict the stored value to the listed
    ''' codes.
    ''' </summary>
    Public Shared Property TypeOfPhotometric() As Integer
        Get
            Return _TypeOfPhotometric
        End Get
        Set(ByVal value As Integer)
            _TypeOfPhotometric = value
        End Set
    End Property

    ''' <summary>
    ''' The units code is a plain Integer and is not checked against the listed codes.
    ''' </summary>
    Public Shared Property TypeOfUnits() As Integer
        Get
            Return _TypeOfUnits
        End Get
        Set(ByVal value As Integer)
            _TypeOfUnits = value
        End Set
    End Property

    Public Shared Property WidthOfLuminaire() As Double
        Get
            Return _WidthOfLuminaire
        End Get
        Set(ByVal value As Double)
            _WidthOfLuminaire = value
        End Set
    End Property

    ''' <summary>
    ''' The property name keeps the "Lenght" spelling of its field.
    ''' </summary>
    Public Shared Property LenghtOfLuminaire() As Double
        Get
            Return _LenghtOfLuminaire
        End Get
        Set(ByVal value As Double)
            _LenghtOfLuminaire = value
        End Set
    End Property

    Public Shared Property HeightOfLuminaire() As Double
        Get
            Return _HeightOfLuminaire
        End Get
        Set(ByVal value As Double)
            _HeightOfLuminaire = value
        End Set
    End Property

    Public Shared Property BallastFactor() As Double
        Get
            Return _BallastFactor
        End Get
        Set(ByVal value As Double)
            _BallastFactor = value
        End Set
    End Property

    Public Shared Property BallastLampFactor() As Double
        Get
            Return _BallastLampFactor
        End Get
        Set(ByVal value As Double)
            _BallastLampFactor = value
        End Set
    End Property

    Public Shared Property InputWatts() As Double
        Get
            Return _InputWatts
        End Get
        Set(ByVal value As Double)
            _InputWatts = value
        End Set
    End Property

    ''' <summary>
    ''' This returns the stored array reference, so writing to an element through it changes the
    ''' shared data. The setter keeps whatever array it receives without copying it.
    ''' </summary>
    Public Shared Property VerticalAngles() As Double()
        Get
            Return _VerticalAngles
        End Get
        Set(ByVal value As Double())
            _VerticalAngles = value
        End Set
    End Property

    ''' <summary>
    ''' The getter and setter hand over the array reference, exactly as for VerticalAngles.
    ''' </summary>
    Public Shared Property HorizontalAngles() As Double()
        Get
            Return _HorizontalAngles
        End Get
        Set(ByVal value As Double())
            _HorizontalAngles = value
        End Set
    End Property

    ''' <summary>
    ''' This returns the live table. Changing a cell through the returned reference is the same as
    ''' changing the shared table itself.
    ''' </summary>
    Public Shared Property IntensityTable() As Double(,)
        Get
            Return _IntensityTable
        End Get
        Set(ByVal value As Double(,))
            _IntensityTable = value
        End Set
    End Property

    ''' <summary>
    ''' This returns -1 until a caller assigns a value.
    ''' </summary>
    Public Shared Property Original_HType() As Integer
        Get
            Return _Original_HType
        End Get
        Set(ByVal value As Integer)
            _Original_HType = value
        End Set
    End Property

    ''' <summary>
    ''' This returns Nothing until it is assigned.
    ''' </summary>
    Public Shared Property Symmetrized_H() As Double()
        Get
            Return _Symmetrized_H
        End Get
        Set(ByVal value As Double())
            _Symmetrized_H = value
        End Set
    End Property

    ''' <summary>
    ''' This returns -1 until a caller assigns a value.
    ''' </summary>
    Public Shared Property Original_VType() As Integer
        Get
            Return _Original_VType
        End Get
        Set(ByVal value As Integer)
            _Original_VType = value
        End Set
    End Property

    ''' <summary>
    ''' This returns Nothing until it is assigned.
    ''' </summary>
    Public Shared Property Symmetrized_V() As Double()
        Get
            Return _Symmetrized_V
        End Get
        Set(ByVal value As Double())
            _Symmetrized_V = value
        End Set
    End Property

    ''' <summary>
    ''' This returns an empty array until it is assigned, never Nothing at first.
    ''' </summary>
    Public Shared Property Symmetrized_IntDistrTable() As Double(,)
        Get
            Return _Symmetrized_IntDistrTable
        End Get
        Set(ByVal value As Double(,))
            _Symmetrized_IntDistrTable = value
        End Set
    End Property

    ''' <summary>
    ''' The LDT keyword properties return an empty string until they are set.
    ''' </summary>
    Public Shared Property LDT_Keyword_Manufacturer() As String
        Get
            Return _LDT_Keyword_Manufacturer
        End Get
        Set(ByVal value As String)
            _LDT_Keyword_Manufacturer = value
        End Set
    End Property

    Public Shared Property LDT_Keyword_MeasurementReportNumber() As String
        Get
            Return _LDT_Keyword_MeasurementReportNumber
        End Get
        Set(ByVal value As String)
            _LDT_Keyword_MeasurementReportNumber = value
        End Set
    End Property

    Public Shared Property LDT_Keyword_LuminaireName() As String
        Get
            Return _LDT_Keyword_LuminaireName
        End Get
        Set(ByVal value As String)
            _LDT_Keyword_LuminaireName = value
        End Set
    End Property

    Public Shared Property LDT_Keyword_LuminaireNumber() As String
        Get
            Return _LDT_Keyword_LuminaireNumber
        End Get
        Set(ByVal value As String)
            _LDT_Keyword_LuminaireNumber = value
        End Set
    End Property

    Public Shared Property LDT_Keyword_Filename() As String
        Get
            Return _LDT_Keyword_Filename
        End Get
        Set(ByVal value As String)
            _LDT_Keyword_Filename = value
        End Set
    End Property

    Public Shared Property LDT_Keyword_DateUser() As String
        Get
            Return _LDT_Keyword_DateUser
        End Get
        Set(ByVal value As String)
            _LDT_Keyword_DateUser = value
        End Set
    End Property

    ''' <summary>
    ''' The LDT type is a plain Integer, and the setter does not check its range.
    ''' </summary>
    Public Shared Property LDT_TypeIndicator() As Integer
        Get
            Return _LDT_TypeIndicator
        End Get
        Set(ByVal value As Integer)
            _LDT_TypeIndicator = value
        End Set
    End Property

    ''' <summary>
    ''' The LDT length/diameter is separate from the IES LenghtOfLuminaire.
    ''' </summary>
    Public Shared Property LDT_LengthDiameterOfLuminaire() As Double
        Get
            Return _LDT_LengthDiameterOfLuminaire
        End Get
        Set(ByVal value As Double)
            _LDT_LengthDiameterOfLuminaire = value
        End Set
    End Property

    Public Shared Property LDT_WidthOfLuminaire() As Double
        Get
            Return _LDT_WidthOfLuminaire
        End Get
        Set(ByVal value As Double)
            _LDT_WidthOfLuminaire = value
        End Set
    End Property

    Public Shared Property LDT_HeightOfLuminaire() As Double
        Get
            Return _LDT_HeightOfLuminaire
        End Get
        Set(ByVal value As Double)
            _LDT_HeightOfLuminaire = value
        End Set
    End Property

    Public Shared Property LDT_LengthDiameterOfLuminousArea() As Double
        Get
            Return _LDT_LengthDiameterOfLuminousArea
        End Get
        Set(ByVal value As Double)
            _LDT_LengthDiameterOfLuminousArea = value
        End Set
    End Property

    Public Shared Property LDT_WidthOfLuminousArea() As Double
        Get
            Return _LDT_WidthOfLuminousArea
        End Get
        Set(ByVal value As Double)
            _LDT_WidthOfLuminousArea = value
        End Set
    End Property

    Public Shared Property LDT_HeightOfLuminousArea_C0() As Double
        Get
            Return _LDT_HeightOfLuminousArea_C0
        End Get
        Set(ByVal value As Double)
            _LDT_HeightOfLuminousArea_C0 = value
        End Set
    End Property

    Public Shared Property LDT_HeightOfLuminousArea_C90() As Double
        Get
            Return _LDT_HeightOfLuminousArea_C90
        End Get
        Set(ByVal value As Double)
            _LDT_HeightOfLuminousArea_C90 = value
        End Set
    End Property

    Public Shared Property LDT_HeightOfLuminousArea_C180() As Double
        Get
            Return _LDT_HeightOfLuminousArea_C180
        End Get
        Set(ByVal value As Double)
            _LDT_HeightOfLuminousArea_C180 = value
        End Set
    End Property

    Public Shared Property LDT_HeightOfLuminousArea_C270() As Double
        Get
            Return _LDT_HeightOfLuminousArea_C270
        End Get
        Set(ByVal value As Double)
            _LDT_HeightOfLuminousArea_C270 = value
        End Set
    End Property

    ''' <summary>
    ''' This count is not checked against the rows of LDT_LampInformations.
    ''' </summary>
    Public Shared Property LDT_NumberStandardLamps() As Integer
        Get
            Return _LDT_NumberStandardLamps
        End Get
        Set(ByVal value As Integer)
            _LDT_NumberStandardLamps = value
        End Set
    End Property

    ''' <summary>
    ''' This returns the stored two-dimensional array, initially empty; replacing it does not change
    ''' LDT_NumberStandardLamps.
    ''' </summary>
    Public Shared Property LDT_LampInformations() As String(,)
        Get
            Return _LDT_LampInformations
        End Get
        Set(ByVal value As String(,))
            _LDT_LampInformations = value
        End Set
    End Property

    ''' <summary>
    ''' The direct ratios array is returned by reference and starts with Length 0.
    ''' </summary>
    Public Shared Property LDT_DirectRatios() As Double()
        Get
            Return _LDT_DirectRatios
        End Get
        Set(ByVal value As Double())
            _LDT_DirectRatios = value
        End Set
    End Property


    ''' <summary>
    ''' The Save As name starts empty and is independent of FilePath.
    ''' </summary>
    Public Shared Property SaveAs_FileName() As String
        Get
            Return _SaveAs_FileName
        End Get
        Set(ByVal value As String)
            _SaveAs_FileName = value
        End Set
    End Property


    ''' <summary>
    ''' The extension is stored as a separate string from SaveAs_FileName.
    ''' </summary>
    Public Shared Property SaveAs_FileExtension() As String
        Get
            Return _SaveAs_FileExtension
        End Get
        Set(ByVal value As String)
            _SaveAs_FileExtension = value
        End Set
    End Property

    ''' <summary>
    ''' Despite the Set_ prefix, this property both reads and writes _Save_OriginalFile_Path.
    ''' </summary>
    Public Shared Property Set_Save_OriginalFile_Path() As String
        Get
            Return _Save_OriginalFile_Path
        End Get
        Set(ByVal value As String)
            _Save_OriginalFile_Path = value
        End Set
    End Property

    ''' <summary>
    ''' This property has a Get as well as a Set; it exposes _Save_TemporaryFile_Path.
    ''' </summary>
    Public Shared Property Set_Save_TemporaryFile_Path() As String
        Get
            Return _Save_TemporaryFile_Path
        End Get
        Set(ByVal value As String)
            _Save_TemporaryFile_Path = value
        End Set
    End Property

    ''' <summary>
    ''' This reads and writes the save-result flag, which starts as False.
    ''' </summary>
    Public Shared Property Set_WasSavingMethodSuccesFul() As Boolean
        Get
            Return _WasSavingMethodSuccesFul
        End Get
        Set(ByVal value As Boolean)
            _WasSavingMethodSuccesFul = value
        End Set
    End Property

    ''' <summary>
    ''' The absolute total flux starts at 0.
    ''' </summary>
    Public Shared Property ABS_TotalFlux() As Double
        Get
            Return _ABS_TotalFlux
        End Get
        Set(ByVal value As Double)
            _ABS_TotalFlux = value
        End Set
    End Property


    ''' <summary>
    ''' The relative total flux is assigned independently of ABS_TotalFlux.
    ''' </summary>
    Public Shared Property REL_TotalFlux() As Double
        Get
            Return _REL_TotalFlux
        End Get
        Set(ByVal value As Double)
            _REL_TotalFlux = value
        End Set
    End Property

    Public Shared Property DownLightFlux() As Double
        Get
            Return _DownLightFlux
        End Get
        Set(ByVal value As Double)
            _DownLightFlux = value
        End Set
    End Property

    Public Shared Property UpLightFlux() As Double
        Get
            Return _UpLightFlux
        End Get
        Set(ByVal value As Double)
            _UpLightFlux = value
        End Set
    End Property

    ''' <summary>
    ''' This returns the peak value only; its location comes from LocationOfMBCP.
    ''' </summary>
    Public Shared Property MBCP() As Double
        Get
            Return _MBCP
        End Get
        Set(ByVal value As Double)
            _MBCP = value
        End Set
    End Property


    ''' <summary>
    ''' This returns the two-element array, indices 0 and 1, initially both 0.0. The setter accepts
    ''' an array of any length, so code that reads index 1 relies on callers assigning at least two
    ''' elements.
    ''' </summary>
    Public Shared Property LocationOfMBCP() As Double()
        Get
            Return _LocationOfMBCP
        End Get
        Set(ByVal value As Double())
            _LocationOfMBCP = value
        End Set
    End Property

    ''' <summary>
    ''' The nadir value starts at 0.
    ''' </summary>
    Public Shared Property NadirCandela() As Double
        Get
            Return _NadirCandela
        End Get
        Set(ByVal value As Double)
            _NadirCandela = value
        End Set
    End Property

    Public Shared Property CBCP() As Double
        Get
            Return _CBCP
        End Get
        Set(ByVal value As Double)
            _CBCP = value
        End Set
    End Property

    ''' <summary>
    ''' Like LocationOfMBCP, this returns the live two-element array.
    ''' </summary>
    Public Shared Property LocationOfCBCP() As Double()
        Get
            Return _LocationOfCBCP
        End Get
        Set(ByVal value As Double())
            _LocationOfCBCP = value
        End Set
    End Property

    ''' <summary>
    ''' LOR starts at 0.
    ''' </summary>
    Public Shared Property LOR() As Double
        Get
            Return _LOR
        End Get
        Set(ByVal value As Double)
            _LOR = value
        End Set
    End Property

    Public Shared Property DLOR() As Double
        Get
            Return _DLOR
        End Get
        Set(ByVal value As Double)
            _DLOR = value
        End Set
    End Property

    Public Shared Property ULOR() As Double
        Get
            Return _ULOR
        End Get
        Set(ByVal value As Double)
            _ULOR = value
        End Set
    End Property

    Public Shared Property UFF() As Double
        Get
            Return _UFF
        End Get
        Set(ByVal value As Double)
            _UFF = value
        End Set
    End Property

    Public Shared Property DFF() As Double
        Get
            Return _DFF
        End Get
        Set(ByVal value As Double)
            _DFF = value
        End Set
    End Property

    Public Shared Property FRR() As Double
        Get
            Return _FRR
        End Get
        Set(ByVal value As Double)
            _FRR = value
        End Set
    End Property

    ''' <summary>
    ''' This starts as an 18-element array, indices 0 to 17. The setter replaces it with whatever
    ''' array it receives, so the length depends on the last assignment.
    ''' </summary>
    Public Shared Property ZonalLumens() As Double()
        Get
            Return _ZonalLumens
        End Get
        Set(ByVal value As Double())
            _ZonalLumens = value
        End Set
    End Property

    ''' <summary>
    ''' Abase starts at 0.
    ''' </summary>
    Public Shared Property Abase() As Double
        Get
            Return _Abase
        End Get
        Set(ByVal value As Double)
            _Abase = value
        End Set
    End Property

    Public Shared Property Aend() As Double
        Get
            Return _Aend
        End Get
        Set(ByVal value As Double)
            _Aend = value
        End Set
    End Property

    Public Shared Property Aside() As Double
        Get
            Return _Aside
        End Get
        Set(ByVal value As Double)
            _Aside = value
        End Set
    End Property

    ''' <summary>
    ''' This returns -1 until a distance is assigned.
    ''' </summary>
    Public Shared Property distanceBetweenHs() As Double
        Get
            Return _distanceBetweenHs
        End Get
        Set(ByVal value As Double)
            _distanceBetweenHs = value
        End Set
    End Property

    ''' <summary>
    ''' This returns -1 until a distance is assigned.
    ''' </summary>
    Public Shared Property distanceBetweenVs() As Double
        Get
            Return _distanceBetweenVs
        End Get
        Set(ByVal value As Double)
            _distanceBetweenVs = value
        End Set
    End Property

    ''' <summary>
    ''' The file content is a single string that starts empty.
    ''' </summary>
    Public Shared Property FileContent() As String
        Get
            Return _FileContent
        End Get
        Set(ByVal value As String)
            _FileContent = value
        End Set
    End Property

    ''' <summary>
    ''' The path starts empty and is not checked against the file system.
    ''' </summary>
    Public Shared Property FilePath() As String
        Get
            Return _FilePath
        End Get
        Set(ByVal value As String)
            _FilePath = value
        End Set
    End Property

    ''' <summary>
    ''' The temporary folder starts empty.
    ''' </summary>
    Public Shared Property TempFileFolder() As String
        Get
            Return _TempFileFolder
        End Get
        Set(ByVal value As String)
            _TempFileFolder = value
        End Set
    End Property

    Public Shared Property TempFileName() As String
        Get
            Return _TempFileName
        End Get
        Set(ByVal value As String)
            _TempFileName = value
        End Set
    End Property

    ''' <summary>
    ''' TempFileVersion and CurrentTempFileVersion are separate strings that start empty.
    ''' </summary>
    Public Shared Property TempFileVersion() As String
        Get
            Return _TempFileVersion
        End Get
        Set(ByVal value As String)
            _TempFileVersion = value
        End Set
    End Property

    Public Shared Property CurrentTempFileVersion() As String
        Get
            Return _CurrentTempFileVersion
        End Get
        Set(ByVal value As String)
            _CurrentTempFileVersion = value
        End Set
    End Property

    ''' <summary>
    ''' TempFilePath is set directly and is not built from TempFileFolder and TempFileName.
    ''' </summary>
    Public Shared Property TempFilePath() As String
        Get
            Return _TempFilePath
        End Get
        Set(ByVal value As String)
            _TempFilePath = value
        End Set
    End Property

    ''' <summary>
    ''' The format string starts empty.
    ''' </summary>
    Public Shared Property FileFormat() As String
        Get
            Return _FileFormat
        End Get
        Set(ByVal value As String)
            _FileFormat = value
        End Set
    End Property


    ''' <summary>
    ''' The LCS colour properties return Color.Empty until settings assign them.
    ''' </summary>
    Public Shared Property LCS_Diagram_BackGroundColor() As Color
        Get
            Return _LCS_Diagram_BackGroundColor
        End Get
        Set(ByVal value As Color)
            _LCS_Diagram_BackGroundColor = value
        End Set
    End Property

    Public Shared Property LCS_Diagram_LineColor() As Color
        Get
            Return _LCS_Diagram_LineColor
        End Get
        Set(ByVal value As Color)
            _LCS_Diagram_LineColor = value
        End Set
    End Property

    Public Shared Property LCS_Diagram_ValueBackGroundColor() As Color
        Get
            Return _LCS_Diagram_ValueBackGroundColor
        End Get
        Set(ByVal value As Color)
            _LCS_Diagram_ValueBackGroundColor = value
        End Set
    End Property

    ''' <summary>
    ''' The LCS font properties return Nothing until settings assign them.
    ''' </summary>
    Public Shared Property LCS_Diagram_AreaInformationFontType() As Font
        Get
            Return _LCS_Diagram_AreaInformationFontType
        End Get
        Set(ByVal value As Font)
            _LCS_Diagram_AreaInformationFontType = value
        End Set
    End Property

    Public Shared Property LCS_Diagram_SideInformationFontType() As Font
        Get
            Return _LCS_Diagram_SideInformationFontType
        End Get
        Set(ByVal value As Font)
            _LCS_Diagram_SideInformationFontType = value
        End Set
    End Property

    Public Shared Property LCS_Diagram_FluxValueInformationFontType() As Font
        Get
            Return _LCS_Diagram_FluxValueInformationFontType
        End Get
        Set(ByVal value As Font)
            _LCS_Diagram_FluxValueInformationFontType = value
        End Set
    End Property

    Public Shared Property LCS_Diagram_AngleInformationFontType() As Font
        Get
            Return _LCS_Diagram_AngleInformationFontType
        End Get
        Set(ByVal value As Font)
            _LCS_Diagram_AngleInformationFontType = value
        End Set
    End Property

    Public Shared Property LCS_Diagram_AreaInformationFontColor() As Color
        Get
            Return _LCS_Diagram_AreaInformationFontColor
        End Get
        Set(ByVal value As Color)
            _LCS_Diagram_AreaInformationFontColor = value
        End Set
    End Property

    Public Shared Property LCS_Diagram_SideInformationFontColor() As Color
        Get
            Return _LCS_Diagram_SideInformationFontColor
        End Get
        Set(ByVal value As Color)
            _LCS_Diagram_SideInformationFontColor = value
        End Set
    End Property

    Public Shared Property LCS_Diagram_FluxValueInformationFontColor() As Color
        Get
            Return _LCS_Diagram_FluxValueInformationFontColor
        End Get
        Set(ByVal value As Color)
            _LCS_Diagram_FluxValueInformationFontColor = value
        End Set
    End Property

    Public Shared Property LCS_Diagram_AngleInformationFontColor() As Color
        Get
            Return _LCS_Diagram_AngleInformationFontColor
        End Get
        Set(ByVal value As Color)
            _LCS_Diagram_AngleInformationFontColor = value
        End Set
    End Property

    ''' <summary>
    ''' The ten LCS fill colours each have their own property.
    ''' </summary>
    Public Shared Property LCS_FL_FillColor() As Color
        Get
            Return _LCS_FL_FillColor
        End Get
        Set(ByVal value As Color)
            _LCS_FL_FillColor = value
        End Set
    End Property

    Public Shared Property LCS_FM_FillColor() As Color
        Get
            Return _LCS_FM_FillColor
        End Get
        Set(ByVal value As Color)
            _LCS_FM_FillColor = value
        End Set
    End Property

    Public Shared Property LCS_FH_FillColor() As Color
        Get
            Return _LCS_FH_FillColor
        End Get
        Set(ByVal value As Color)
            _LCS_FH_FillColor = value
        End Set
    End Property

    Public Shared Property LCS_FVH_FillColor() As Color
        Get
            Return _LCS_FVH_FillColor
        End Get
        Set(ByVal value As Color)
            _LCS_FVH_FillColor = value
        End Set
    End Property

    Public Shared Property LCS_BL_FillColor() As Color
        Get
            Return _LCS_BL_FillColor
        End Get
        Set(ByVal value As Color)
            _LCS_BL_FillColor = value
        End Set
    End Property

    Public Shared Property LCS_BM_FillColor() As Color
        Get
            Return _LCS_BM_FillColor
        End Get
        Set(ByVal value As Color)
            _LCS_BM_FillColor = value
        End Set
    End Property

    Public Shared Property LCS_BH_FillColor() As Color
        Get
            Return _LCS_BH_FillColor
        End Get
        Set(ByVal value As Color)
            _LCS_BH_FillColor = value
        End Set
    End Property

    Public Shared Property LCS_BVH_FillColor() As Color
        Get
            Return _LCS_BVH_FillColor
        End Get
        Set(ByVal value As Color)
            _LCS_BVH_FillColor = value
        End Set
    End Property

    Public Shared Property LCS_UL_FillColor() As Color
        Get
            Return _LCS_UL_FillColor
        End Get
        Set(ByVal value As Color)
            _LCS_UL_FillColor = value
        End Set
    End Property

    Public Shared Property LCS_UH_FillColor() As Color
        Get
            Return _LCS_UH_FillColor
        End Get
        Set(ByVal value As Color)
            _LCS_UH_FillColor = value
        End Set
    End Property
    ''' <summary>
    ''' The LCS Show switches return False until they are assigned.
    ''' </summary>
    Public Shared Property LCS_Diagram_ShowAngleInformations() As Boolean
        Get
            Return _LCS_Diagram_ShowAngleInformations
        End Get
        Set(ByVal value As Boolean)
            _LCS_Diagram_ShowAngleInformations = value
        End Set
    End Property
    Public Shared Property LCS_Diagram_ShowAreaInformations() As Boolean
        Get
            Return _LCS_Diagram_ShowAreaInformations
        End Get
        Set(ByVal value As Boolean)
            _LCS_Diagram_ShowAreaInformations = value
        End Set
    End Property
    Public Shared Property LCS_Diagram_ShowValueInformations() As Boolean
        Get
            Return _LCS_Diagram_ShowValueInformations
        End Get
        Set(ByVal value As Boolean)
            _LCS_Diagram_ShowValueInformations = value
        End Set
    End Property
    Public Shared Property LCS_Diagram_ShowSideInformations() As Boolean
        Get
            Return _LCS_Diagram_ShowSideInformations
        End Get
        Set(ByVal value As Boolean)
            _LCS_Diagram_ShowSideInformations = value
        End Set
    End Property

    ''' <summary>
    ''' The comparison switches return True until they are changed.
    ''' </summary>
    Public Shared Property Comparation_ShowAverage() As Boolean
        Get
            Return _Comparation_ShowAverage
        End Get
        Set(ByVal value As Boolean)
            _Comparation_ShowAverage = value
        End Set
    End Property
    Public Shared Property Comparation_ShowSTDEV() As Boolean
        Get
            Return _Comparation_ShowSTDEV
        End Get
        Set(ByVal value As Boolean)
            _Comparation_ShowSTDEV = value
        End Set
    End Property
    Public Shared Property Comparation_ShowSTDEVPercent() As Boolean
        Get
            Return _Comparation_ShowSTDEVPercent
        End Get
        Set(ByVal value As Boolean)
            _Comparation_ShowSTDEVPercent = value
        End Set
    End Property
    Public Shared Property Comparation_ShowMAX() As Boolean
        Get
            Return _Comparation_ShowMAX
        End Get
        Set(ByVal value As Boolean)
            _Comparation_ShowMAX = value
        End Set
    End Property
    Public Shared Property Comparation_ShowMIN() As Boolean
        Get
            Return _Comparation_ShowMIN
        End Get
        Set(ByVal value As Boolean)
            _Comparation_ShowMIN = value
        End Set
    End Property
    Public Shared Property Comparation_Show_IESNA_Lateral_ClassType() As Boolean
        Get
            Return _Comparation_Show_IESNA_Lateral_ClassType
        End Get
        Set(ByVal value As Boolean)
            _Comparation_Show_IESNA_Lateral_ClassType = value
        End Set
    End Property
    Public Shared Property Comparation_Show_IESNA_Vertical_ClassType() As Boolean
        Get
            Return _Comparation_Show_IESNA_Vertical_ClassType
        End Get
        Set(ByVal value As Boolean)
            _Comparation_Show_IESNA_Vertical_ClassType = value
        End Set
    End Property
    Public Shared Property Comparation_Show_IESNA_Cutoff_ClassType() As Boolean
        Get
            Return _Comparation_Show_IESNA_Cutoff_ClassType
        End Get
        Set(ByVal value As Boolean)
            _Comparation_Show_IESNA_Cutoff_ClassType = value
        End Set
    End Property
    ''' <summary>
    ''' The combined MAX_MIN switch is separate from ShowMAX and ShowMIN.
    ''' </summary>
    Public Shared Property Comparation_ShowMAX_MIN() As Boolean
        Get
            Return _Comparation_ShowMAX_MIN
        End Get
        Set(ByVal value As Boolean)
            _Comparation_ShowMAX_MIN = value
        End Set
    End Property
    Public Shared Property Comparation_ShowTotalFlux() As Boolean
        Get
            Return _Comparation_ShowTotalFlux
        End Get
        Set(ByVal value As Boolean)
            _Comparation_ShowTotalFlux = value
        End Set
    End Property
    Public Shared Property Comparation_ShowComment() As Boolean
        Get
            Return _Comparation_ShowComment
        End Get
        Set(ByVal value As Boolean)
            _Comparation_ShowComment = value
        End Set
    End Property
    Public Shared Property Comparation_ShowUsefulFlux_90() As Boolean
        Get
            Return _Comparation_ShowUsefulFlux_90
        End Get
        Set(ByVal value As Boolean)
            _Comparation_ShowUsefulFlux_90 = value
        End Set
    End Property
    Public Shared Property Comparation_ShowUsefulFlux_120() As Boolean
        Get
            Return _Comparation_ShowUsefulFlux_120
        End Get
        Set(ByVal value As Boolean)
            _Comparation_ShowUsefulFlux_120 = value
        End Set
    End Property
    Public Shared Property Comparation_ShowDownFlux() As Boolean
        Get
            Return _Comparation_ShowDownFlux
        End Get
        Set(ByVal value As Boolean)
            _Comparation_ShowDownFlux = value
        End Set
    End Property
    Public Shared Property Comparation_ShowUpFlux() As Boolean
        Get
            Return _Comparation_ShowUpFlux
        End Get
        Set(ByVal value As Boolean)
            _Comparation_ShowUpFlux = value
        End Set
    End Property
    Public Shared Property Comparation_ShowMBCP() As Boolean
        Get
            Return _Comparation_ShowMBCP
        End Get
        Set(ByVal value As Boolean)
            _Comparation_ShowMBCP = value
        End Set
    End Property
    Public Shared Property Comparation_ShowCBCP() As Boolean
        Get
            Return _Comparation_ShowCBCP
        End Get
        Set(ByVal value As Boolean)
            _Comparation_ShowCBCP = value
        End Set
    End Property
    Public Shared Property Comparation_ShowZonalLumens() As Boolean
        Get
            Return _Comparation_ShowZonalLumens
        End Get
        Set(ByVal value As Boolean)
            _Comparation_ShowZonalLumens = value
        End Set
    End Property
    Public Shared Property Comparation_ShowBUG() As Boolean
        Get
            Return _Comparation_ShowBUG
        End Get
        Set(ByVal value As Boolean)
            _Comparation_ShowBUG = value
        End Set
    End Property
    Public Shared Property Comparation_Show_BUG_ZonalLumens() As Boolean
        Get
            Return _Comparation_Show_BUG_ZonalLumens
        End Get
        Set(ByVal value As Boolean)
            _Comparation_Show_BUG_ZonalLumens = value
        End Set
    End Property

    ''' <summary>
    ''' The property name drops the underscore of _KeywordsManager_Default_Keywords. It returns
    ''' Nothing until assigned, because the field has no initializer.
    ''' </summary>
    Public Shared Property KeywordsManager_DefaultKeywords() As String(,)
        Get
            Return _KeywordsManager_Default_Keywords
        End Get
        Set(ByVal value As String(,))
            _KeywordsManager_Default_Keywords = value
        End Set
    End Property
    ''' <summary>
    ''' The polar CD and CDKLM flags both start as False.
    ''' </summary>
    Public Shared Property PolarDiagram_DefaultValuesInPolarDiagram_CD() As Boolean
        Get
            Return _PolarDiagram_DefaultValuesInPolarDiagram_CD
        End Get
        Set(ByVal value As Boolean)
            _PolarDiagram_DefaultValuesInPolarDiagram_CD = value
        End Set
    End Property

    Public Shared Property PolarDiagram_DefaultValuesInPolarDiagram_CDKLM() As Boolean
        Get
            Return _PolarDiagram_DefaultValuesInPolarDiagram_CDKLM
        End Get
        Set(ByVal value As Boolean)
            _PolarDiagram_DefaultValuesInPolarDiagram_CDKLM = value
        End Set
    End Property
    ''' <summary>
    ''' The polar font properties return Nothing until assigned.
    ''' </summary>
    Public Shared Property PolarDiagram_AnglesFontType() As Font
        Get
            Return _PolarDiagram_AnglesFontType
        End Get
        Set(ByVal value As Font)
            _PolarDiagram_AnglesFontType = value
        End Set
    End Property

    Public Shared Property PolarDiagram_InformationsFontType() As Font
        Get
            Return _PolarDiagram_InformationsFontType
        End Get
        Set(ByVal value As Font)
            _PolarDiagram_InformationsFontType = value
        End Set
    End Property
    Public Shared Property PolarDiagram_ValuesFontType() As Font
        Get
            Return _PolarDiagram_ValuesFontType
        End Get
        Set(ByVal value As Font)
            _PolarDiagram_ValuesFontType = value
        End Set
    End Property
    Public Shared Property PolarDiagram_UnitInformationFontType() As Font
        Get
            Return _PolarDiagram_UnitInformationFontType
        End Get
        Set(ByVal value As Font)
            _PolarDiagram_UnitInformationFontType = value
        End Set
    End Property
    ''' <summary>
    ''' The polar colour properties return Color.Empty until assigned.
    ''' </summary>
    Public Shared Property PolarDiagram_AnglesColor() As Color
        Get
            Return _PolarDiagram_AnglesColor
        End Get
        Set(ByVal value As Color)
            _PolarDiagram_AnglesColor = value
        End Set
    End Property
    Public Shared Property PolarDiagram_ValuesColor() As Color
        Get
            Return _PolarDiagram_ValuesColor
        End Get
        Set(ByVal value As Color)
            _PolarDiagram_ValuesColor = value
        End Set
    End Property
    Public Shared Property PolarDiagram_Values_BackGroundColor() As Color
        Get
            Return _PolarDiagram_Values_BackGroundColor
        End Get
        Set(ByVal value As Color)
            _PolarDiagram_Values_BackGroundColor = value
        End Set
    End Property
    Public Shared Property PolarDiagram_InformationsColor() As Color
        Get
            Return _PolarDiagram_InformationsColor
        End Get
        Set(ByVal value As Color)
            _PolarDiagram_InformationsColor = value
        End Set
    End Property
    Public Shared Property PolarDiagram_UnitInformation_Color() As Color
        Get
            Return _PolarDiagram_UnitInformation_Color
        End Get
        Set(ByVal value As Color)
            _PolarDiagram_UnitInformation_Color = value
        End Set
    End Property
    Public Shared Property PolarDiagram_UnitInformation_BackgroundColor() As Color
        Get
            Return _PolarDiagram_UnitInformation_BackgroundColor
        End Get
        Set(ByVal value As Color)
            _PolarDiagram_UnitInformation_BackgroundColor = value
        End Set
    End Property
    Public Shared Property PolarDiagram_BackGroundColor() As Color
        Get
            Return _PolarDiagram_BackGroundColor
        End Get
        Set(ByVal value As Color)
            _PolarDiagram_BackGroundColor = value
        End Set
    End Property
    Public Shared Property PolarDiagram_Diagram_BackgroundColor() As Color
        Get
            Return _PolarDiagram_Diagram_BackgroundColor
        End Get
        Set(ByVal value As Color)
            _PolarDiagram_Diagram_BackgroundColor = value
        End Set
    End Property
    Public Shared Property PolarDiagram_Diagram_MainLines_Color() As Color
        Get
            Return _PolarDiagram_Diagram_MainLines_Color
        End Get
        Set(ByVal value As Color)
            _PolarDiagram_Diagram_MainLines_Color = value
        End Set
    End Property
    Public Shared Property PolarDiagram_Diagram_BorderLines_Color() As Color
        Get
            Return _PolarDiagram_Diagram_BorderLines_Color
        End Get
        Set(ByVal value As Color)
            _PolarDiagram_Diagram_BorderLines_Color = value
        End Set
    End Property
    Public Shared Property PolarDiagram_Diagram_SublinesColor() As Color
        Get
            Return _PolarDiagram_Diagram_SublinesColor
        End Get
        Set(ByVal value As Color)
            _PolarDiagram_Diagram_SublinesColor = value
        End Set
    End Property
    Public Shared Property PolarDiagram_DefaultColorOfC0_180() As Color
        Get
            Return _PolarDiagram_DefaultColorOfC0_180
        End Get
        Set(ByVal value As Color)
            _PolarDiagram_DefaultColorOfC0_180 = value
        End Set
    End Property

    Public Shared Property PolarDiagram_DefaultColorOfC90_270() As Color
        Get
            Return _PolarDiagram_DefaultColorOfC90_270
        End Get
        Set(ByVal value As Color)
            _PolarDiagram_DefaultColorOfC90_270 = value
        End Set
    End Property
    Public Shared Property PolarDiagram_DefaultColor_RotatedDiagram() As Color
        Get
            Return _PolarDiagram_DefaultColor_RotatedDiagram
        End Get
        Set(ByVal value As Color)
            _PolarDiagram_DefaultColor_RotatedDiagram = value
        End Set
    End Property
    ''' <summary>
    ''' The polar Show switches return False until assigned.
    ''' </summary>
    Public Shared Property PolarDiagram_ShowMaxIntensity() As Boolean
        Get
            Return _PolarDiagram_ShowMaxIntensity
        End Get
        Set(ByVal value As Boolean)
            _PolarDiagram_ShowMaxIntensity = value
        End Set
    End Property
    Public Shared Property PolarDiagram_ShowTotalLumen() As Boolean
        Get
            Return _PolarDiagram_ShowTotalLumen
        End Get
        Set(ByVal value As Boolean)
            _PolarDiagram_ShowTotalLumen = value
        End Set
    End Property
    Public Shared Property PolarDiagram_ShowIntensityValues() As Boolean
        Get
            Return _PolarDiagram_ShowIntensityValues
        End Get
        Set(ByVal value As Boolean)
            _PolarDiagram_ShowIntensityValues = value
        End Set
    End Property
    Public Shared Property PolarDiagram_ShowAngles() As Boolean
        Get
            Return _PolarDiagram_ShowAngles
        End Get
        Set(ByVal value As Boolean)
            _PolarDiagram_ShowAngles = value
        End Set
    End Property
    Public Shared Property PolarDiagram_ShowInformationOfPlanes() As Boolean
        Get
            Return _PolarDiagram_ShowInformationOfPlanes
        End Get
        Set(ByVal value As Boolean)
            _PolarDiagram_ShowInformationOfPlanes = value
        End Set
    End Property
    Public Shared Property PolarDiagram_ShowUnit() As Boolean
        Get
            Return _PolarDiagram_ShowUnit
        End Get
        Set(ByVal value As Boolean)
            _PolarDiagram_ShowUnit = value
        End Set
    End Property
    ''' <summary>
    ''' The CU colour properties return Color.Empty until assigned.
    ''' </summary>
    Public Shared Property CUDiagram_PictureBoxBackGroundColor() As Color
        Get
            Return _CUDiagram_PictureBoxBackGroundColor
        End Get
        Set(ByVal value As Color)
            _CUDiagram_PictureBoxBackGroundColor = value
        End Set
    End Property
    Public Shared Property CUDiagram_DiagramBackGroundColor() As Color
        Get
            Return _CUDiagram_DiagramBackGroundColor
        End Get
        Set(ByVal value As Color)
            _CUDiagram_DiagramBackGroundColor = value
        End Set
    End Property
    Public Shared Property CUDiagram_AxisLineColor() As Color
        Get
            Return _CUDiagram_AxisLineColor
        End Get
        Set(ByVal value As Color)
            _CUDiagram_AxisLineColor = value
        End Set
    End Property
    Public Shared Property CUDiagram_MainLinesColor() As Color
        Get
            Return _CUDiagram_MainLinesColor
        End Get
        Set(ByVal value As Color)
            _CUDiagram_MainLinesColor = value
        End Set
    End Property
    Public Shared Property CUDiagram_SubLinesColor() As Color
        Get
            Return _CUDiagram_SubLinesColor
        End Get
        Set(ByVal value As Color)
            _CUDiagram_SubLinesColor = value
        End Set
    End Property
    Public Shared Property CUDiagram_InformationShow() As Boolean
        Get
            Return _CUDiagram_InformationShow
        End Get
        Set(ByVal value As Boolean)
            _CUDiagram_InformationShow = value
        End Set
    End Property
    ''' <summary>
    ''' The CU fonts return Nothing until assigned.
    ''' </summary>
    Public Shared Property CUDiagram_InformationFont() As Font
        Get
            Return _CUDiagram_InformationFont
        End Get
        Set(ByVal value As Font)
            _CUDiagram_InformationFont = value
        End Set
    End Property
    Public Shared Property CUDiagram_InformationColor() As Color
        Get
            Return _CUDiagram_InformationColor
        End Get
        Set(ByVal value As Color)
            _CUDiagram_InformationColor = value
        End Set
    End Property
    Public Shared Property CUDiagram_SideInformationShow() As Boolean
        Get
            Return _CUDiagram_SideInformationShow
        End Get
        Set(ByVal value As Boolean)
            _CUDiagram_SideInformationShow = value
        End Set
    End Property
    Public Shared Property CUDiagram_SideInformationFont() As Font
        Get
            Return _CUDiagram_SideInformationFont
        End Get
        Set(ByVal value As Font)
            _CUDiagram_SideInformationFont = value
        End Set
    End Property
    ''' <summary>
    ''' The property keeps the "CUDIagram" spelling of its field.
    ''' </summary>
    Public Shared Property CUDIagram_SideInformationColor() As Color
        Get
            Return _CUDIagram_SideInformationColor
        End Get
        Set(ByVal value As Color)
            _CUDIagram_SideInformationColor = value
        End Set
    End Property
    Public Shared Property CUDiagram_FluxRatioInformationShow() As Boolean
        Get
            Return _CUDiagram_FluxRatioInformationShow
        End Get
        Set(ByVal value As Boolean)
            _CUDiagram_FluxRatioInformationShow = value
        End Set
    End Property
    Public Shared Property CUDiagram_FluxRatioInformationFont() As Font
        Get
            Return _CUDiagram_FluxRatioInformationFont
        End Get
        Set(ByVal value As Font)
            _CUDiagram_FluxRatioInformationFont = value
        End Set
    End Property
    Public Shared Property CUDiagram_FluxRatioInformationFontColor() As Color
        Get
            Return _CUDiagram_FluxRatioInformationFontColor
        End Get
        Set(ByVal value As Color)
            _CUDiagram_FluxRatioInformationFontColor = value
        End Set
    End Property
    Public Shared Property CUDiagram_MountingRatioInformationShow() As Boolean
        Get
            Return _CUDiagram_MountingRatioInformationShow
        End Get
        Set(ByVal value As Boolean)
            _CUDiagram_MountingRatioInformationShow = value
        End Set
    End Property
    Public Shared Property CUDiagram_MountingRatioInformationFont() As Font
        Get
            Return _CUDiagram_MountingRatioInformationFont
        End Get
        Set(ByVal value As Font)
            _CUDiagram_MountingRatioInformationFont = value
        End Set
    End Property
    Public Shared Property CUDiagram_MountingRatioInformationColor() As Color
        Get
            Return _CUDiagram_MountingRatioInformationColor
        End Get
        Set(ByVal value As Color)
            _CUDiagram_MountingRatioInformationColor = value
        End Set
    End Property
    Public Shared Property CUDiagram_HouseLineColor() As Color
        Get
            Return _CUDiagram_HouseLineColor
        End Get
        Set(ByVal value As Color)
            _CUDiagram_HouseLineColor = value
        End Set
    End Property
    Public Shared Property CUDiagram_StreetLineColor() As Color
        Get
            Return _CUDiagram_StreetLineColor
        End Get
        Set(ByVal value As Color)
            _CUDiagram_StreetLineColor = value
        End Set
    End Property

    ''' <summary>
    ''' The intensity table Default switch starts as True and Advanced as False. Setting one does
    ''' not change the other.
    ''' </summary>
    Public Shared Property IntensityTable_TableView_Default() As Boolean
        Get
            Return _IntensityTable_TableView_Default
        End Get
        Set(ByVal value As Boolean)
            _IntensityTable_TableView_Default = value
        End Set
    End Property
    Public Shared Property IntensityTable_TableView_Advanced() As Boolean
        Get
            Return _IntensityTable_TableView_Advanced
        End Get
        Set(ByVal value As Boolean)
            _IntensityTable_TableView_Advanced = value
        End Set
    End Property
    ''' <summary>
    ''' The CD and CDKLM switches start as True and False, and neither setter changes the other.
    ''' </summary>
    Public Shared Property IntensityTable_TableValues_CD() As Boolean
        Get
            Return _IntensityTable_TableValues_CD
        End Get
        Set(ByVal value As Boolean)
            _IntensityTable_TableValues_CD = value
        End Set
    End Property
    Public Shared Property IntensityTable_TableValues_CDKLM() As Boolean
        Get
            Return _IntensityTable_TableValues_CDKLM
        End Get
        Set(ByVal value As Boolean)
            _IntensityTable_TableValues_CDKLM = value
        End Set
    End Property


    ''' <summary>
    ''' The zonal table switches start as True for Default and False for Advanced.
    ''' </summary>
    Public Shared Property ZonalLumensTable_TableView_Default() As Boolean
        Get
            Return _ZonalLumensTable_TableView_Default
        End Get
        Set(ByVal value As Boolean)
            _ZonalLumensTable_TableView_Default = value
        End Set
    End Property
    Public Shared Property ZonalLumensTable_TableView_Advanced() As Boolean
        Get
            Return _ZonalLumensTable_TableView_Advanced
        End Get
        Set(ByVal value As Boolean)
            _ZonalLumensTable_TableView_Advanced = value
        End Set
    End Property

    ''' <summary>
    ''' The angles-and-lumens switches all start as True, including both table view flags.
    ''' </summary>
    Public Shared Property AnglesAndLumens_InverseCalculation() As Boolean
        Get
            Return _AnglesAndLumens_InverseCalculation
        End Get
        Set(ByVal value As Boolean)
            _AnglesAndLumens_InverseCalculation = value
        End Set
    End Property
    Public Shared Property AnglesAndLumens_TableView_Default() As Boolean
        Get
            Return _AnglesAndLumens_TableView_Default
        End Get
        Set(ByVal value As Boolean)
            _AnglesAndLumens_TableView_Default = value
        End Set
    End Property
    Public Shared Property AnglesAndLumens_TableView_Advanced() As Boolean
        Get
            Return _AnglesAndLumens_TableView_Advanced
        End Get
        Set(ByVal value As Boolean)
            _AnglesAndLumens_TableView_Advanced = value
        End Set
    End Property
    Public Shared Property AnglesAndLumens_AngleCalculation_MBCP() As Boolean
        Get
            Return _AnglesAndLumens_AngleCalculation_MBCP
        End Get
        Set(ByVal value As Boolean)
            _AnglesAndLumens_AngleCalculation_MBCP = value
        End Set
    End Property
    Public Shared Property AnglesAndLumens_AngleCalculation_CBCP() As Boolean
        Get
            Return _AnglesAndLumens_AngleCalculation_CBCP
        End Get
        Set(ByVal value As Boolean)
            _AnglesAndLumens_AngleCalculation_CBCP = value
        End Set
    End Property

    ''' <summary>
    ''' MH is a Double that starts at 0.0; its unit is held in
    ''' RoadwayIsoluxDiagramProperty_unitOfMH.
    ''' </summary>
    Public Shared Property RoadwayIsoluxDiagramProperty_MH() As Double
        Get
            Return _RoadwayIsoluxDiagramProperty_MH
        End Get
        Set(ByVal value As Double)
            _RoadwayIsoluxDiagramProperty_MH = value
        End Set
    End Property
    Public Shared Property RoadwayIsoluxDiagramProperty_unitOfMH() As String
        Get
            Return _RoadwayIsoluxDiagramProperty_unitOfMH
        End Get
        Set(ByVal value As String)
            _RoadwayIsoluxDiagramProperty_unitOfMH = value
        End Set
    End Property
    ''' <summary>
    ''' The range is an Integer, so assigning a fractional value converts it by VB rules.
    ''' </summary>
    Public Shared Property RoadwayIsoluxDiagramProperty_rangeOfMH() As Integer
        Get
            Return _RoadwayIsoluxDiagramProperty_rangeOfMH
        End Get
        Set(ByVal value As Integer)
            _RoadwayIsoluxDiagramProperty_rangeOfMH = value
        End Set
    End Property
    Public Shared Property RoadwayIsoluxDiagramProperty_showPositionOfMBCP() As Boolean
        Get
            Return _RoadwayIsoluxDiagramProperty_showPositionOfMBCP
        End Get
        Set(ByVal value As Boolean)
            _RoadwayIsoluxDiagramProperty_showPositionOfMBCP = value
        End Set
    End Property
    Public Shared Property RoadwayIsoluxDiagramProperty_MBCPColor() As Color
        Get
            Return _RoadwayIsoluxDiagramProperty_MBCPColor
        End Get
        Set(ByVal value As Color)
            _RoadwayIsoluxDiagramProperty_MBCPColor = value
        End Set
    End Property
    ''' <summary>
    ''' The contour values return Nothing until assigned and are returned by reference.
    ''' </summary>
    Public Shared Property RoadwayIsoluxDiagramProperty_contourLines() As Double()
        Get
            Return _RoadwayIsoluxDiagramProperty_contourLines
        End Get
        Set(ByVal value As Double())
            _RoadwayIsoluxDiagramProperty_contourLines = value
        End Set
    End Property
    ''' <summary>
    ''' The contour colours are returned by reference. Their length is not tied to that of the
    ''' contour values.
    ''' </summary>
    Public Shared Property RoadwayIsoluxDiagramProperty_contourLineColors() As Color()
        Get
            Return _RoadwayIsoluxDiagramProperty_contourLineColors
        End Get
        Set(ByVal value As Color())
            _RoadwayIsoluxDiagramProperty_contourLineColors = value
        End Set
    End Property
    Public Shared Property RoadwayIsoluxDiagramProperty_bgColor() As Color
        Get
            Return _RoadwayIsoluxDiagramProperty_bgColor
        End Get
        Set(ByVal value As Color)
            _RoadwayIsoluxDiagramProperty_bgColor = value
        End Set
    End Property
    Public Shared Property RoadwayIsoluxDiagramProperty_bgDiagramColor() As Color
        Get
            Return _RoadwayIsoluxDiagramProperty_bgDiagramColor
        End Get
        Set(ByVal value As Color)
            _RoadwayIsoluxDiagramProperty_bgDiagramColor = value
        End Set
    End Property
    Public Shared Property RoadwayIsoluxDiagramProperty_diagramFrameColor() As Color
        Get
            Return _RoadwayIsoluxDiagramProperty_diagramFrameColor
        End Get
        Set(ByVal value As Color)
            _RoadwayIsoluxDiagramProperty_diagramFrameColor = value
        End Set
    End Property

    Public Shared Property RoadwayIsoluxDiagramProperty_subLineColor() As Color
        Get
            Return _RoadwayIsoluxDiagramProperty_subLineColor
        End Get
        Set(ByVal value As Color)
            _RoadwayIsoluxDiagramProperty_subLineColor = value
        End Set
    End Property
    Public Shared Property RoadwayIsoluxDiagramProperty_mainLineColor() As Color
        Get
            Return _RoadwayIsoluxDiagramProperty_mainLineColor
        End Get
        Set(ByVal value As Color)
            _RoadwayIsoluxDiagramProperty_mainLineColor = value
        End Set
    End Property
    ''' <summary>
    ''' One Font is used for the isolux text, and the setter only swaps the reference.
    ''' </summary>
    Public Shared Property RoadwayIsoluxDiagramProperty_fontStyle() As Font
        Get
            Return _RoadwayIsoluxDiagramProperty_fontStyle
        End Get
        Set(ByVal value As Font)
            _RoadwayIsoluxDiagramProperty_fontStyle = value
        End Set
    End Property
    Public Shared Property RoadwayIsoluxDiagramProperty_fontColor() As Color
        Get
            Return _RoadwayIsoluxDiagramProperty_fontColor
        End Get
        Set(ByVal value As Color)
            _RoadwayIsoluxDiagramProperty_fontColor = value
        End Set
    End Property
    ''' <summary>
    ''' The house-and-street-side switch starts as False.
    ''' </summary>
    Public Shared Property RoadwayIsoluxDiagramProperty_showHouseAndStreetSide() As Boolean
        Get
            Return _RoadwayIsoluxDiagramProperty_showHouseAndStreetSide
        End Get
        Set(ByVal value As Boolean)
            _RoadwayIsoluxDiagramProperty_showHouseAndStreetSide = value
        End Set
    End Property


#End Region

End Class
