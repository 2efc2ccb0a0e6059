''' <summary>
''' Every interface text lives here as a Public Shared String field, so the whole process shares one
''' copy and forms read it by name. The fields are not Const or ReadOnly, so any code can reassign
''' them while the program runs. Their initializers run once, in declaration order, when the type is
''' initialized. A field built from another field, such as a form title taken from a menu item,
''' copies that value at that moment and does not follow later changes to its source.
''' </summary>
Public Class GlobalLanguage
    ' Menu items
    Public Shared MENU_ITEMNAME_1 As String = "File"
    ''' <summary>
    ''' The number after MENU_ITEMNAME_ is only part of the name; it says nothing about position.
    ''' MENU_ITEMNAME_31 is declared between 19 and 20, and declaration order matters only to fields
    ''' that read another field's value while being initialized.
    ''' </summary>
    Public Shared MENU_ITEMNAME_2 As String = "Open"
    Public Shared MENU_ITEMNAME_3 As String = "Save"
    ''' <summary>
    ''' This holds the same text as MENU_ITEMNAME_3 but is a separate field, so changing one caption
    ''' leaves the other as it was. Several other keys also repeat a value: 23 and 26, 40 and 46,
    ''' and 60 and 66.
    ''' </summary>
    Public Shared MENU_ITEMNAME_4 As String = "Save"
    Public Shared MENU_ITEMNAME_5 As String = "Save as"
    Public Shared MENU_ITEMNAME_6 As String = "Save all"
    Public Shared MENU_ITEMNAME_7 As String = "Exit"
    Public Shared MENU_ITEMNAME_8 As String = "Properties"
    Public Shared MENU_ITEMNAME_9 As String = "Evaluation"
    Public Shared MENU_ITEMNAME_10 As String = "Lamp"
    Public Shared MENU_ITEMNAME_11 As String = "Indoor luminaire"
    Public Shared MENU_ITEMNAME_12 As String = "Roadway luminaire"
    Public Shared MENU_ITEMNAME_13 As String = "Flood luminaire"
    ''' <summary>
    ''' ZONALLUMENTABLE_TITLE is built from this value with Trim(), so the zonal lumens window title
    ''' follows whatever this field holds when the type is initialized.
    ''' </summary>
    Public Shared MENU_ITEMNAME_14 As String = "Zonal lumens table"
    Public Shared MENU_ITEMNAME_15 As String = "Intensity distribution table"
    Public Shared MENU_ITEMNAME_16 As String = "Beam and field angle"
    ''' <summary>
    ''' POLARDIAGRAM_FORM_TITLE copies this text through Trim(). The polar diagram window and its
    ''' menu entry therefore start with the same caption, "Polar diagram".
    ''' </summary>
    Public Shared MENU_ITEMNAME_17 As String = "Polar diagram"
    Public Shared MENU_ITEMNAME_18 As String = "BUG rating"
    Public Shared MENU_ITEMNAME_19 As String = "Coefficient of utilization diagram"
    ''' <summary>
    ''' MENU_ITEMNAME_31 is declared ahead of 20. No field reads it during initialization, so moving
    ''' it has no effect; only a field that reads another must stay below its source.
    ''' </summary>
    Public Shared MENU_ITEMNAME_31 As String = "Tools"
    Public Shared MENU_ITEMNAME_20 As String = "Adjust"
    Public Shared MENU_ITEMNAME_21 As String = "Eliminate"
    ''' <summary>
    ''' ROUND_TOOL_FORMNAME copies this with Trim(), giving the rounding window the title "Round".
    ''' </summary>
    Public Shared MENU_ITEMNAME_22 As String = "Round"
    Public Shared MENU_ITEMNAME_23 As String = "Convert"
    Public Shared MENU_ITEMNAME_24 As String = "Mirror"
    ''' <summary>
    ''' FLUXCONVERTER_TOOL_FORMNAME appends " converter" to the trimmed value, so the flux converter
    ''' window is titled "Normalization converter". A change here carries into that title.
    ''' </summary>
    Public Shared MENU_ITEMNAME_25 As String = "Normalization"
    Public Shared MENU_ITEMNAME_26 As String = "Convert"
    Public Shared MENU_ITEMNAME_27 As String = "Rotate"
    Public Shared MENU_ITEMNAME_28 As String = "Split"
    Public Shared MENU_ITEMNAME_29 As String = "Merge"
    ''' <summary>
    ''' SCALING_TOOL_FORMNAME takes this through Trim(), so the scaling window is titled "Scale".
    ''' The scaling tool's Scale button is a separate literal.
    ''' </summary>
    Public Shared MENU_ITEMNAME_30 As String = "Scale"
    Public Shared MENU_ITEMNAME_32 As String = "3D polar plot"
    Public Shared MENU_ITEMNAME_33 As String = "Manager"
    ''' <summary>
    ''' KEYWORDSMANAGER_TITLE is initialized from this field further down. Because it is a copy,
    ''' reassigning this field after type initialization does not rename the keywords window.
    ''' </summary>
    Public Shared MENU_ITEMNAME_34 As String = "Keywords manager"
    Public Shared MENU_ITEMNAME_35 As String = "Lamp manager"
    Public Shared MENU_ITEMNAME_36 As String = "Symmetry manager"
    Public Shared MENU_ITEMNAME_37 As String = "Direct ratio manager"
    Public Shared MENU_ITEMNAME_38 As String = "Dimension manager"
    Public Shared MENU_ITEMNAME_39 As String = "Luminous intensity and glare classification"
    ''' <summary>
    ''' This field and MENU_ITEMNAME_46 both hold "Comparation". COMPARATION_FORMTITLE is built from
    ''' 46, not from this one, so only a change to 46 reaches that window title.
    ''' </summary>
    Public Shared MENU_ITEMNAME_40 As String = "Comparation"
    Public Shared MENU_ITEMNAME_41 As String = "Luminance table"
    Public Shared MENU_ITEMNAME_42 As String = "Wall exitance utilization"
    Public Shared MENU_ITEMNAME_43 As String = "Ceiling cavity exitance coefficient"
    ''' <summary>
    ''' UGR_FORM_TITLE is copied from this text. The window title therefore keeps the "(UGR)"
    ''' suffix.
    ''' </summary>
    Public Shared MENU_ITEMNAME_44 As String = "Unified glare rating (UGR)"
    Public Shared MENU_ITEMNAME_45 As String = "Extension"
    Public Shared MENU_ITEMNAME_46 As String = "Comparation"
    Public Shared MENU_ITEMNAME_47 As String = "Zonal lumen calculator"
    Public Shared MENU_ITEMNAME_48 As String = "Cone lumen calculator"
    ''' <summary>
    ''' This and the entries after it down to 54 form the Help menu texts. None of them is read by
    ''' another field.
    ''' </summary>
    Public Shared MENU_ITEMNAME_49 As String = "Help"
    Public Shared MENU_ITEMNAME_50 As String = "Website"
    Public Shared MENU_ITEMNAME_51 As String = "Documentation"
    Public Shared MENU_ITEMNAME_52 As String = "License manager"
    Public Shared MENU_ITEMNAME_53 As String = "Changelog"
    Public Shared MENU_ITEMNAME_54 As String = "About"
    Public Shared MENU_ITEMNAME_55 As String = "Coefficient of utilization"
    ''' <summary>
    ''' LUMINAIRE_INFO_WINDOW_TITLE copies this value with Trim(), so the luminaire information
    ''' window title changes with it at initialization.
    ''' </summary>
    Public Shared MENU_ITEMNAME_56 As String = "Luminaire informations"
    ''' <summary>
    ''' AVERAGE_TOOL_FORMNAME is built as MENU_ITEMNAME_57.Trim().ToString. ToString on a String
    ''' returns that same string, so the title is simply "Average".
    ''' </summary>
    Public Shared MENU_ITEMNAME_57 As String = "Average"
    ''' <summary>
    ''' SYMMETRIZATION_TOOL_FORMNAME copies this value through Trim().ToString in the same way as
    ''' the averaging tool, which gives "Symmetrization".
    ''' </summary>
    Public Shared MENU_ITEMNAME_58 As String = "Symmetrization"
    ''' <summary>
    ''' ISOLINE_FORMTITLE is taken from this key, so the isoline window is titled "Isolux diagram"
    ''' even though its own fields use the ISOLINE_ prefix.
    ''' </summary>
    Public Shared MENU_ITEMNAME_59 As String = "Isolux diagram"
    ''' <summary>
    ''' "Transformation" is held here and again under MENU_ITEMNAME_66, each in its own field.
    ''' </summary>
    Public Shared MENU_ITEMNAME_60 As String = "Transformation"
    Public Shared MENU_ITEMNAME_61 As String = "Resolution"
    ''' <summary>
    ''' MOUNTINGCONVERTER_TOOL_FORMNAME appends " converter" to this value, which yields "Mount
    ''' converter".
    ''' </summary>
    Public Shared MENU_ITEMNAME_62 As String = "Mount"
    Public Shared MENU_ITEMNAME_63 As String = "Tilt"
    ''' <summary>
    ''' FLIP_TOOL_FORMNAME copies "Flip" from this field through Trim().
    ''' </summary>
    Public Shared MENU_ITEMNAME_64 As String = "Flip"
    Public Shared MENU_ITEMNAME_65 As String = "Roll"
    Public Shared MENU_ITEMNAME_66 As String = "Transformation"
    Public Shared MENU_ITEMNAME_67 As String = "Mathematical"
    Public Shared MENU_ITEMNAME_68 As String = "Orientation"
    Public Shared MENU_ITEMNAME_69 As String = "Reflection"

    ' IES LM-63-19 Standard
    'REF: https://optics.ansys.com/hc/en-us/articles/360034924793-Instructions-for-manual-creation-of-IES-and-EULUMDAT-files

    'Group name: File information
    Public Shared DEFAULT_FILEINFO_GRP As String = "File informations"
    ''' <summary>
    ''' The DEFAULT_EVO_ fields below each group header are the row labels for that group. The group
    ''' names themselves are held in the DEFAULT_*_GRP fields declared just above each block.
    ''' </summary>
    Public Shared DEFAULT_EVO_FILENAME As String = "Filaname"
    Public Shared DEFAULT_EVO_FILEPATH As String = "Filepath"
    Public Shared DEFAULT_EVO_FILEFORMAT As String = "File format"
    'Group name: Photometry data
    Public Shared DEFAULT_PHOTODATA_GRP As String = "Photometry data"
    Public Shared DEFAULT_EVO_TOTALFLUX As String = "Total luminous flux"
    Public Shared DEFAULT_EVO_DOWNWARDFLUX As String = "Downward flux"
    Public Shared DEFAULT_EVO_UPWARDFLUX As String = "Upward flux"
    ''' <summary>
    ''' "Nadir" is the straight-down direction, which is γ 0° in the C-γ angle system that the other
    ''' labels in this class use. This row therefore names the intensity in that single direction.
    ''' </summary>
    Public Shared DEFAULT_EVO_CBCP As String = "Nadir candela power"
    Public Shared DEFAULT_EVO_MBCP As String = "Maximum beam candela power"
    ''' <summary>
    ''' The 90° and 120° labels are fixed texts. COMPARATION_90DEG_CONE_FLUX and
    ''' COMPARATION_120DEG_CONE_FLUX further down word the same pair differently, in separate
    ''' fields.
    ''' </summary>
    Public Shared DEFAULT_EVO_USEFUL_LUMEN1 As String = "90° useful luminous flux"
    Public Shared DEFAULT_EVO_USEFUL_LUMEN2 As String = "120° useful luminous flux"
    'Group name: Lamp/Luminal data
    Public Shared DEFAULT_LAMP_LUM_DATA_GRP As String = "Lamp/Luminaire data"
    ''' <summary>
    ''' These lamp and luminaire labels overlap with the Lamp manager labels, for example "Ballast
    ''' factor" here and "Ballast Factor" there. They are independent strings with different letter
    ''' case, so changing one set does not change the other.
    ''' </summary>
    Public Shared DEFAULT_EVO_NUMBEROFLAMPS As String = "Number of lamps"
    Public Shared DEFAULT_EVO_PHOTOMETRY_TYPE As String = "Photometry type"
    Public Shared DEFAULT_EVO_LUMINOUS_EFFICACY As String = "Luminous efficacy"
    Public Shared DEFAULT_EVO_BALLASTLAMPFACTOR As String = "Ballast lamp factor"
    Public Shared DEFAULT_EVO_BALLASTFACTOR As String = "Ballast factor"
    Public Shared DEFAULT_EVO_CANDELAMULTIPLIER As String = "Candela multiplier"
    Public Shared DEFAULT_EVO_INPUTWATTS As String = "Input watts"
    Public Shared DEFAULT_EVO_LUMENSPERLAMP As String = "Lumens per lamp"
    Public Shared DEFAULT_EVO_TOTALCONNPOWER As String = "Total connected power"
    Public Shared DEFAULT_EVO_NUMBER_OF_STD_LAMPS As String = "Number of standard lamp(s)"
    Public Shared DEFAULT_EVO_CONVERSION_FACTOR As String = "Conversion factor"
    Public Shared DEFAULT_EVO_TOTALLUMEN_STD_LAMPS As String = "Total lumen of standard lamp(s)"
    'Group name: Light output ratio
    Public Shared DEFAULT_LOR_GRP As String = "Light output ratio of lamp/luminaire"
    ''' <summary>
    ''' These six labels come in three pairs: total, downward and upward, first as flux fraction
    ''' ratio and then as light output ratio.
    ''' </summary>
    Public Shared DEFAULT_EVO_FFR As String = "Flux fraction ratio"
    Public Shared DEFAULT_EVO_DFFR As String = "Downward flux fraction ratio"
    Public Shared DEFAULT_EVO_UFFR As String = "Upward flux fraction ratio"
    Public Shared DEFAULT_EVO_LOR As String = "Light output ratio"
    Public Shared DEFAULT_EVO_DLOR As String = "Downward light output ratio"
    Public Shared DEFAULT_EVO_ULOR As String = "Upward light output ratio"
    'Group name: Auto-correction(s)
    Public Shared DEFAULT_AUTO_CORR_GRP As String = "Auto-correction(s)"
    ''' <summary>
    ''' Five horizontal symmetry options follow this table name, numbered TYPE1 to TYPE5. The
    ''' Symmetry manager holds the same five options in its own wording, using "C0-180" where these
    ''' texts say "0-180 deg". A string comparison between the two sets would therefore not match.
    ''' </summary>
    Public Shared DEFAULT_EVO_HORIZONTALSYMMETRY_TABLE_NAME As String = "Horizontal symmetry"
    Public Shared DEFAULT_EVO_HORIZONTALSYMMETRY_TYPE1 As String = "No symmetry"
    ''' <summary>
    ''' The spacing inside this literal, including the double spaces, is part of the value. It is
    ''' shown exactly as written, and any code comparing against this field must use the same
    ''' characters.
    ''' </summary>
    Public Shared DEFAULT_EVO_HORIZONTALSYMMETRY_TYPE2 As String = "Bilaterally symmetric about  the 0-180 deg  photometric plane"
    Public Shared DEFAULT_EVO_HORIZONTALSYMMETRY_TYPE3 As String = "Bilaterally symmetric about  the 90-270 deg  photometric plane"
    Public Shared DEFAULT_EVO_HORIZONTALSYMMETRY_TYPE4 As String = "Symmetric in each quadrant"
    Public Shared DEFAULT_EVO_HORIZONTALSYMMETRY_TYPE5 As String = "Laterally symmetric in all photometric planes"
    Public Shared DEFAULT_EVO_VERTICALSYMMETRY_TABLE_NAME As String = "Vertical symmetry"
    ''' <summary>
    ''' Each vertical option names the first and last γ angle. With γ 0° pointing straight down, 0°
    ''' to 90° covers only the lower half-space, 90° to 180° only the upper half-space, and 0° to
    ''' 180° covers both.
    ''' </summary>
    Public Shared DEFAULT_EVO_VERTICALSYMMETRY_TYPE1 As String = "The first angle is 0 deg and the last angle is 90 deg"
    Public Shared DEFAULT_EVO_VERTICALSYMMETRY_TYPE2 As String = "The first angle is 0 deg and the last angle is 180 deg"
    Public Shared DEFAULT_EVO_VERTICALSYMMETRY_TYPE3 As String = "The first angle is 90 deg and the last angle is 180 deg"

    Public Shared DEFAULT_EVO_INTDISTR_TABLE_NAME As String = "Intensity distribution"

    Public Shared DEFAULT_EVO_ZONALLUMENS_TABLE_NAME As String = "Zonal lumens summary"
    ''' <summary>
    ''' These three headers are the zonal lumens summary columns: the zone, its luminous flux, and
    ''' that flux's ratio.
    ''' </summary>
    Public Shared DEFAULT_EVO_ZONALLUMENS_TABLE_COLUMN1 As String = "Zonal"
    Public Shared DEFAULT_EVO_ZONALLUMENS_TABLE_COLUMN2 As String = "Lum. flux"
    Public Shared DEFAULT_EVO_ZONALLUMENS_TABLE_COLUMN3 As String = "Ratio"

    ''' <summary>
    ''' The closing question sits among the LM-63 field labels but is not one of them. Nothing here
    ''' reads it, so its place in the list has no effect on initialization.
    ''' </summary>
    Public Shared CLOSE_APPLICATION_QUESTION1 As String = "Do you really want to close the application?"

    ' LM-63-19 file fields - END

    ' Get started
    Public Shared GET_STARTED_TITLE As String = "Get started"
    ''' <summary>
    ''' These texts belong to the first-run screen. Each choice has a short caption plus a _SUB
    ''' field that holds its one-line explanation.
    ''' </summary>
    Public Shared GET_STARTED_TITLE_SUB As String = "Select what would you like to do."
    Public Shared GET_STARTED_COPY_PRODUCT_ID As String = "Copy Product ID"
    Public Shared GET_STARTED_SIGN_UP As String = "Sign up"
    Public Shared GET_STARTED_HAVE_ACCOUNT_QUESTION As String = "Don't have an account?"
    Public Shared GET_STARTED_WELCOME_TEXT1 As String = "Thanks for downloading and using the application."
    ''' <summary>
    ''' This welcome text is one literal with no line breaks, so how it wraps depends entirely on
    ''' the control that shows it.
    ''' </summary>
    Public Shared GET_STARTED_WELCOME_TEXT2 As String = "Garremex Photometric Toolset is a professional toolset especially designed for lighting engineers, lighting manufacturers to read, view, edit and evaluate their Eulumdat and IES luminaire data files."
    Public Shared GET_STARTED_USE_FREE_VERSION As String = "Use free"
    Public Shared GET_STARTED_USE_FREE_VERSION_SUB As String = "Free with limited functionality."
    Public Shared GET_STARTED_INSTALL_LICENSE As String = "Install license"
    Public Shared GET_STARTED_INSTALL_LICENSE_SUB As String = "Do you already have license file?"
    Public Shared GET_STARTED_GET_TRIAL_LICENSE As String = "Get trial license"
    ''' <summary>
    ''' The _SUB text for the trial option states its conditions: it can be used once and requires
    ''' sign-up.
    ''' </summary>
    Public Shared GET_STARTED_GET_TRIAL_LICENSE_SUB As String = "At one time. Sign up required."
    Public Shared GET_STARTED_PURCHASE_LICENSE As String = "Purchase license"
    Public Shared GET_STARTED_PURCHASE_LICENSE_SUB As String = "Buy your full license now."

    ' Default license manager
    Public Shared DEFAULT_LICENSE_LOCKED_DATA As String = "hidden data"

    ' Isolux diagram
    Public Shared ISOLUXDIAGRAM_DIAGRAM_INFORMATIONS As String = "Informations"
    ''' <summary>
    ''' The isolux diagram property texts are grouped here by page: information, calculation,
    ''' colours and fonts, then the isoline controls.
    ''' </summary>
    Public Shared ISOLUXDIAGRAM_CALCULATION_METHOD As String = "Calculation"
    Public Shared ISOLUXDIAGRAM_DIAGRAM_COLORS As String = "Colors"
    Public Shared ISOLUXDIAGRAM_DIAGRAM_FONTS As String = "Fonts"
    Public Shared ISOLUXDIAGRAM_DIAGRAM_LINECOLORS As String = "Isolines and colors"
    Public Shared ISOLUXDIAGRAM_SHOW_MBCP_INFORMATIONS As String = "Show max candela position"
    Public Shared ISOLUXDIAGRAM_DIAGRAM_RANGE As String = "Range Of diagram"
    Public Shared ISOLUXDIAGRAM_MH As String = "Mounting height"
    Public Shared ISOLUXDIAGRAM_UNIT_OF_MH As String = "Unit Of mounting height"
    Public Shared ISOLUXDIAGRAM_BGCOLOR_TEXT As String = "Background color"
    Public Shared ISOLUXDIAGRAM_DIAGRAM_BGCOLOR_TEXT As String = "Diagram background color"
    Public Shared ISOLUXDIAGRAM_DIAGRAM_FRAMECOLOR_TEXT As String = "Diagram frame color"
    Public Shared ISOLUXDIAGRAM_MAIN_LINECOLOR_TEXT As String = "Major gridlines color"
    Public Shared ISOLUXDIAGRAM_SUB_LINECOLOR_TEXT As String = "Minor gridlines color"
    ''' <summary>
    ''' "MBCP" is the same abbreviation as DEFAULT_EVO_MBCP, whose label reads "Maximum beam candela
    ''' power". This entry captions the colour of the cross that
    ''' ISOLUXDIAGRAM_SHOW_MBCP_INFORMATIONS switches on.
    ''' </summary>
    Public Shared ISOLUXDIAGRAM_MBCP_LINECOLOR_TEXT As String = "MBCP cross color"
    Public Shared ISOLUXDIAGRAM_FONT_STYLE_TEXT As String = "Font style"
    Public Shared ISOLUXDIAGRAM_SHOW_HOUSESTREETSIDE_INFORMATIONS As String = "Show house And street side"
    Public Shared ISOLUXDIAGRAM_ADD_ISOLINE_TEXT As String = "Add isoline"
    Public Shared ISOLUXDIAGRAM_REMOVE_ISOLINE_TEXT As String = "Remove"

    ' Common
    Public Shared MESSAGETITLE_1 As String = "Information"

    ' Common messages
    Public Shared OPERATION_MESSAGE_4 As String = "The selected distribution file has been succesfully loaded."
    ''' <summary>
    ''' The OPERATION_MESSAGE_ and ERROR_MESSAGE_ numbers are spread across the class. Numbers 4 to
    ''' 8 and ERROR_MESSAGE_4 and 6 are here, ERROR_MESSAGE_5 is near the tilt block, and 1 to 3 of
    ''' both are in the isoline region. Visual Basic rejects two members with the same name, so any
    ''' new number has to be checked against the whole class.
    ''' </summary>
    Public Shared OPERATION_MESSAGE_5 As String = "The modification was succesfully saved into the temporary file."
    ''' <summary>
    ''' The sentence ends with a colon and has no placeholder. Any file name shown with it has to be
    ''' joined after it, not formatted into it.
    ''' </summary>
    Public Shared OPERATION_MESSAGE_6 As String = "Would you like to overwrite the below mentioned file:"
    Public Shared OPERATION_MESSAGE_7 As String = "Would you like to save these files?"
    ''' <summary>
    ''' As with OPERATION_MESSAGE_6, the list of unsaved files must be appended after the colon,
    ''' because the text has no {0} slot.
    ''' </summary>
    Public Shared OPERATION_MESSAGE_8 As String = "You have some unsaved file(s). Please check the below mentioned file(s):"


    ''' <summary>
    ''' This error text is the negative of OPERATION_MESSAGE_4 and shares its suffix.
    ''' ERROR_MESSAGE_6 below is the negative of OPERATION_MESSAGE_5, so the suffixes of the two
    ''' groups do not always line up.
    ''' </summary>
    Public Shared ERROR_MESSAGE_4 As String = "The selected distribution file have not been succesfully loaded."
    Public Shared ERROR_MESSAGE_6 As String = "The modification was not succesfully saved into the temporary file."

    ' Opendialogs
    Public Shared LICENSE_LOADFILE As String = "License"

    ' Lamp - manager
    Public Shared LAMP_MANAGER_FORM_TITLE As String = "Lamp Manager"
    ''' <summary>
    ''' Lamp manager texts: two buttons, a group box caption, six field labels, and a success and a
    ''' failure message.
    ''' </summary>
    Public Shared LAMP_MANAGER_FORM_BUTTON_1 As String = "Apply"
    Public Shared LAMP_MANAGER_FORM_BUTTON_2 As String = "Close"
    Public Shared LAMP_MANAGER_FORM_GROUPBOX_1 As String = "Properties"
    ''' <summary>
    ''' Letter case differs from the matching DEFAULT_EVO_ labels, for example "Ballast Factor" here
    ''' and "Ballast factor" there. The two are separate fields.
    ''' </summary>
    Public Shared LAMP_MANAGER_INFORMATION_LABEL_1 As String = "Ballast Factor"
    Public Shared LAMP_MANAGER_INFORMATION_LABEL_2 As String = "Ballast Lamp Factor"
    Public Shared LAMP_MANAGER_INFORMATION_LABEL_3 As String = "Candela Multiplier"
    Public Shared LAMP_MANAGER_INFORMATION_LABEL_4 As String = "Input Power"
    Public Shared LAMP_MANAGER_INFORMATION_LABEL_5 As String = "Lumer per Lamp"
    Public Shared LAMP_MANAGER_INFORMATION_LABEL_6 As String = "Number of Lamps"
    ''' <summary>
    ''' "Succesfully saved." and "Unsuccesfully saved." are repeated as separate fields in nearly
    ''' every tool below. Editing one tool's message leaves the others unchanged.
    ''' </summary>
    Public Shared LAMP_MANAGER_OPERATION_MESSAGE_1 As String = "Succesfully saved."
    Public Shared LAMP_MANAGER_ERROR_MESSAGE_1 As String = "Unsuccesfully saved."

    ' Symmetry manager
    Public Shared SYMMETRY_MANAGER_FORMNAME As String = "Symmetry manager"
    ''' <summary>
    ''' The five GROUPBOX1 radio-button texts match the horizontal symmetry options under
    ''' DEFAULT_EVO_HORIZONTALSYMMETRY_. The three GROUPBOX2 texts match the vertical ones, worded
    ''' with "°" instead of "deg".
    ''' </summary>
    Public Shared SYMMETRY_MANAGER_FILENAME As String = "Filename"
    Public Shared SYMMETRY_MANAGER_BUTTON1 As String = "Apply"
    Public Shared SYMMETRY_MANAGER_BUTTON2 As String = "Close"
    Public Shared SYMMETRY_MANAGER_GROUPBOX1_NAME As String = "Horizontal symmetry (C-planes)"
    Public Shared SYMMETRY_MANAGER_GROUPBOX2_NAME As String = "Vertical symmetry (G-planes)"
    Public Shared SYMMETRY_MANAGER_GROUPBOX1_RBN1 As String = "No symmetry"
    Public Shared SYMMETRY_MANAGER_GROUPBOX1_RBN2 As String = "Bilaterally symmetric about the C0-180 photometric plane."
    Public Shared SYMMETRY_MANAGER_GROUPBOX1_RBN3 As String = "Bilaterally symmetric about the C90-270 photometric plane."
    Public Shared SYMMETRY_MANAGER_GROUPBOX1_RBN4 As String = "Symmetric in each quadrant."
    Public Shared SYMMETRY_MANAGER_GROUPBOX1_RBN5 As String = "Laterally symmetric in all photometric planes."
    Public Shared SYMMETRY_MANAGER_GROUPBOX2_RBN1 As String = "The first angle is 0° and the last angle is 90°."
    Public Shared SYMMETRY_MANAGER_GROUPBOX2_RBN2 As String = "The first angle is 0° and the last angle is 180°."
    Public Shared SYMMETRY_MANAGER_GROUPBOX2_RBN3 As String = "The first angle is 90° and the last angle is 180°."
    ''' <summary>
    ''' This question comes with the symmetry change and warns that changing symmetry can lose data.
    ''' </summary>
    Public Shared SYMMETRY_MANAGER_QUESTION1 As String = "Changing the symmetry of the distribution can lead to loss of data. Would like to change the symmetry?"

    ' Dimension manager
    Public Shared DIMENSIONMANAGER_FORM_GROUPBOX_1 As String = "Properties"
    ''' <summary>
    ''' The group box caption is declared above the title here. Neither field reads the other, so
    ''' the order is irrelevant.
    ''' </summary>
    Public Shared DIMENSIONMANAGER_FORM_TITLE As String = "Dimension manager"
    Public Shared DIMENSIONMANAGER_FORM_BUTTON_1 As String = "Save"
    Public Shared DIMENSIONMANAGER_FORM_BUTTON_2 As String = "Close"
    Public Shared DIMENSIONMANAGER_OPERATION_MESSAGE_1 As String = "Succesfully saved."
    Public Shared DIMENSIONMANAGER_ERROR_MESSAGE_1 As String = "Unsuccesfully saved."

    ' Keywords Manager
    Public Shared KEYWORDSMANAGER_TITLE As String = MENU_ITEMNAME_34.Trim()
    ''' <summary>
    ''' KEYWORDSMANAGER_TITLE, just above, is the only keywords-manager text built from a menu
    ''' entry. The "File", "View" and other literals from here on are separate copies of the main
    ''' menu words.
    ''' </summary>
    Public Shared KEYWORDSMANAGER_FILE_MENUITEM As String = "File"
    Public Shared KEYWORDSMANAGER_VIEW_MENUITEM As String = "View"
    Public Shared KEYWORDSMANAGER_CLOSE_MENUITEM As String = "Close"
    Public Shared KEYWORDSMANAGER_PROPERTIES_MENUITEM As String = "Properties"
    Public Shared KEYWORDSMANAGER_SAVE_MENUITEM As String = "Save"
    ''' <summary>
    ''' The window has two group boxes, current and standard keywords. The Add, Delete, Move Up and
    ''' Move Down captions below belong to the list controls.
    ''' </summary>
    Public Shared KEYWORDSMANAGER_CURRENTKEYWORDS_GROUPBOX As String = "Current keywords"
    Public Shared KEYWORDSMANAGER_STANDARDKEYWORDS_GROUPBOX As String = "Standard keywords"
    Public Shared KEYWORDSMANAGER_ADD_BUTTON As String = "Add"
    Public Shared KEYWORDSMANAGER_DELETE_BUTTON As String = "Delete"
    Public Shared KEYWORDSMANAGER_MOVEDOWN_BUTTON As String = "Move Down"
    Public Shared KEYWORDSMANAGER_MOVEUP_BUTTON As String = "Move Up"
    Public Shared KEYWORDSMANAGER_SAVE_BUTTON As String = "Save"
    Public Shared KEYWORDSMANAGER_CLOSE_BUTTON As String = "Close"
    Public Shared KEYWORDSMANAGER_CURRENTFILENAME_LABEL As String = "Current filename"
    Public Shared KEYWORDSMANAGER_OPERATION_MESSAGE_1 As String = "Succesfully saved."
    Public Shared KEYWORDSMANAGER_ERROR_MESSAGE_1 As String = "Unsuccesfully saved."


    ' Luminaire info
    Public Shared LUMINAIRE_INFO_WINDOW_TITLE As String = MENU_ITEMNAME_56.Trim()

    ''' <summary>
    ''' Close is declared before File in this block. Initialization order does not matter here
    ''' because no field reads another.
    ''' </summary>
    Public Shared LUMINAIRE_INFO_CLOSE_MENUITEM As String = "Close"
    Public Shared LUMINAIRE_INFO_FILE_MENUITEM As String = "File"
    Public Shared LUMINAIRE_INFO_REFRESH_MENUITEM As String = "Refresh"
    Public Shared LUMINAIRE_INFO_SAVE_MENUITEM As String = "Save"
    Public Shared LUMINAIRE_INFO_CLOSE_BUTTON As String = "Close"
    Public Shared LUMINAIRE_INFO_SAVE_BUTTON As String = "Save"
    Public Shared LUMINAIRE_INFO_CURRENTFILE_LABEL As String = "Current filename"
    ''' <summary>
    ''' A single label covers both the date and the person.
    ''' </summary>
    Public Shared LUMINAIRE_INFO_DATEPERSON_LABEL As String = "Date / Person"
    Public Shared LUMINAIRE_INFO_FILENAME_LABEL As String = "Filename"
    Public Shared LUMINAIRE_INFO_LUMINAIRENAME_LABEL As String = "Luminaire name"
    Public Shared LUMINAIRE_INFO_LUMINAIRENUMBER_LABEL As String = "Luminaire number"
    Public Shared LUMINAIRE_INFO_MANUFACTURER_LABEL As String = "Manufacturer"
    Public Shared LUMINAIRE_INFO_MEAUREMENTREPORT_LABEL As String = "Measurement report number"
    Public Shared LUMINAIRE_INFO_TYPEINDICATOR_LABEL As String = "Type indicator"
    ''' <summary>
    ''' These four type indicator texts are suffixed 0 to 3, while the other option sets in this
    ''' class start at 1. Keep this in mind when adding an entry or when selecting one by its
    ''' suffix.
    ''' </summary>
    Public Shared LUMINAIRE_INFO_TYPEINDICATOR_0 As String = "point source with no symmetry"
    Public Shared LUMINAIRE_INFO_TYPEINDICATOR_1 As String = "symmetry about the vertical axis"
    Public Shared LUMINAIRE_INFO_TYPEINDICATOR_2 As String = "linear luminaire"
    Public Shared LUMINAIRE_INFO_TYPEINDICATOR_3 As String = "point source with any other symmetry"

    ' Average tool
    Public Shared AVERAGE_TOOL_FORMNAME As String = MENU_ITEMNAME_57.Trim().ToString
    ''' <summary>
    ''' The averaging tool texts follow the layout used by most tools below: a file selector, Apply
    ''' and Close buttons, a success and a failure message, and a save question.
    ''' </summary>
    Public Shared AVERAGE_TOOL_FILESELECTOR As String = "File selector"
    Public Shared AVERAGE_TOOL_BUTTON1 As String = "Apply"
    Public Shared AVERAGE_TOOL_BUTTON2 As String = "Close"
    Public Shared AVERAGE_TOOL_OPERATION_MESSAGE1 As String = "Succesfully finished."
    Public Shared AVERAGE_TOOL_ERROR_MESSAGE1 As String = "Unsuccesfully saved."
    ''' <summary>
    ''' The message states the precondition for averaging: the C-halfplanes must be evenly spaced.
    ''' Planes at 0°, 15°, 30° and 45° have a constant step of 15°. Planes at 0°, 10° and 30° have
    ''' steps of 10° and 20°, so this text applies.
    ''' </summary>
    Public Shared AVERAGE_TOOL_OPERATION_MESSAGE2 As String = "Averaging is not possible because the distance between the C-halfplanes is not constant."
    ''' <summary>
    ''' The question gives meaning to both answers: 'No' means saving to a new file. The dialog that
    ''' shows it therefore has to offer Yes and No. Nearly every tool below repeats this sentence in
    ''' its own field.
    ''' </summary>
    Public Shared AVERAGE_TOOL_OPERATION_MESSAGE3 As String = "Would you like to save the averaged intensity distribution into the original file? Select 'No', if you would like to save into a new file."
    ''' <summary>
    ''' These are the three averaging method choices shown under AVERAGE_TOOL_LABEL1.
    ''' </summary>
    Public Shared AVERAGE_TOOL_METHOD1 As String = "All"
    Public Shared AVERAGE_TOOL_METHOD2 As String = "Line"
    Public Shared AVERAGE_TOOL_METHOD3 As String = "Cross"
    Public Shared AVERAGE_TOOL_LABEL1 As String = "Method of averaging"
    Public Shared AVERAGE_TOOL_FILE_MENUITEM As String = "File"
    Public Shared AVERAGE_TOOL_CLOSE_SUBMENUITEM As String = "Close"
    Public Shared AVERAGE_TOOL_GROUPBOX_PROPERTIES As String = "Properties"

    ' Symmetrization tool
    Public Shared SYMMETRIZATION_TOOL_FORMNAME As String = MENU_ITEMNAME_58.Trim().ToString
    Public Shared SYMMETRIZATION_TOOL_FILESELECTOR As String = "File selector"
    Public Shared SYMMETRIZATION_TOOL_BUTTON1 As String = "Apply"
    Public Shared SYMMETRIZATION_TOOL_BUTTON2 As String = "Close"
    Public Shared SYMMETRIZATION_TOOL_OPERATION_MESSAGE1 As String = "Succesfully finished."
    Public Shared SYMMETRIZATION_TOOL_ERROR_MESSAGE1 As String = "Unsuccesfully saved."
    ''' <summary>
    ''' This is the same even-spacing precondition as the averaging tool, in the symmetrization
    ''' tool's own field.
    ''' </summary>
    Public Shared SYMMETRIZATION_TOOL_OPERATION_MESSAGE2 As String = "Symmetrization is not possible because the distance between the C-halfplanes is not constant."
    Public Shared SYMMETRIZATION_TOOL_OPERATION_MESSAGE3 As String = "Would you like to save the symmetzited intensity distribution into the original file? Select 'No', if you would like to save into a new file."
    ''' <summary>
    ''' These three method labels describe how a pair of mirrored values is combined. For 120 cd and
    ''' 100 cd they name 110 (averaging), 100 (the lower) and 120 (the higher).
    ''' </summary>
    Public Shared SYMMETRIZATION_TOOL_METHOD1 As String = "Averaging"
    Public Shared SYMMETRIZATION_TOOL_METHOD2 As String = "Always use the lower value"
    Public Shared SYMMETRIZATION_TOOL_METHOD3 As String = "Always use the higher value"
    ''' <summary>
    ''' The tool offers two choices, captioned by these labels: the plane to symmetrize about and
    ''' the method from the list above.
    ''' </summary>
    Public Shared SYMMETRIZATION_TOOL_LABEL1 As String = "Plane of symmetrization"
    Public Shared SYMMETRIZATION_TOOL_LABEL2 As String = "Method of symmetrization"
    Public Shared SYMMETRIZATION_TOOL_MENUITEM1 As String = "File"
    Public Shared SYMMETRIZATION_TOOL_MENUITEM1_SUBITEM1 As String = "Close"
    Public Shared SYMMETRIZATION_TOOL_GROUPBOX_PROPERTIES As String = "Properties"

    ' Scaling tool
    Public Shared SCALING_TOOL_FORMNAME As String = MENU_ITEMNAME_30.Trim()

    ''' <summary>
    ''' ToUpper() runs once, at type initialization, and follows the current culture at that moment.
    ''' Under most cultures "File" becomes "FILE". Under a Turkish culture the "i" becomes a dotted
    ''' capital "İ". Other tools' File menus use plain "File".
    ''' </summary>
    Public Shared SCALING_TOOL_FILE_MENUITEM As String = MENU_ITEMNAME_1.Trim().ToUpper()

    Public Shared SCALING_TOOL_CLOSE_SUBMENUITEM As String = "Close"

    Public Shared SCALING_TOOL_GROUPBOX_NAME_1 As String = "Scaling properties"
    Public Shared SCALING_TOOL_GROUPBOX_NAME_2 As String = "Zonal properties"
    Public Shared SCALING_TOOL_GROUPBOX1_INFO As String = "Select the scaling operation and add its value."
    Public Shared SCALING_TOOL_GROUPBOX1_OPERATION As String = "Scaling operation:"
    ''' <summary>
    ''' The four scaling operations each apply one constant, entered in the field captioned by
    ''' SCALING_TOOL_GROUPBOX1_OPVALUE.
    ''' </summary>
    Public Shared SCALING_TOOL_OPERATION_ADDITION As String = "Addition with a constant"
    Public Shared SCALING_TOOL_OPERATION_SUBSTRACTION As String = "Substraction with a constant"
    Public Shared SCALING_TOOL_OPERATION_MULTIPLICATION As String = "Multiplication by a constant"
    Public Shared SCALING_TOOL_OPERATION_DIVIDE As String = "Division by a constant"

    Public Shared SCALING_TOOL_GROUPBOX1_OPVALUE As String = "Value of the scaling:"

    ''' <summary>
    ''' The zone is set on two axes, C halfplanes and γ angles. The rounding, elimination and
    ''' adjusting tools caption the second axis "γ planes" instead, in their own fields.
    ''' </summary>
    Public Shared SCALING_TOOL_GROUPBOX2_FIELD1 As String = "C halfplanes"
    Public Shared SCALING_TOOL_GROUPBOX2_FIELD2 As String = "γ angles"
    Public Shared SCALING_TOOL_GROUPBOX2_INFO As String = "Select the zonal where the operation will be applied."

    ''' <summary>
    ''' Two similar names exist here: SCALING_TOOL_OPERATION_MESSAGE_1 with an underscore is the
    ''' success text, and SCALING_TOOL_OPERATION_MESSAGE1 without one is the save question further
    ''' down. Both are legal, separate names.
    ''' </summary>
    Public Shared SCALING_TOOL_OPERATION_MESSAGE_1 As String = "Succesfully saved."

    Public Shared SCALING_TOOL_FILESELECTOR As String = "File selector"

    Public Shared SCALING_TOOL_BUTTON1 As String = "Scale"
    Public Shared SCALING_TOOL_BUTTON2 As String = "Close"

    Public Shared SCALING_TOOL_ERROR_MESSAGE1 As String = "Unsuccesfully saved."

    ''' <summary>
    ''' The start-before-end rule is stated as "has to be smaller", so an equal start and end is
    ''' ruled out by the wording. INFORMATION_MESSAGE_1 and 2 further down use "can not be higher",
    ''' which allows equal values.
    ''' </summary>
    Public Shared SCALING_TOOL_ERROR_MESSAGE2 As String = "The start C-halfplane has to be smaller than end C-halfplane."
    Public Shared SCALING_TOOL_ERROR_MESSAGE3 As String = "The start γ angle has to be smaller than end γ angle."

    Public Shared SCALING_TOOL_OPERATION_MESSAGE1 As String = "Would you like to save the scaled intensity distribution into the original file? Select 'No', if you would like to save into a new file."

    ' Rounding tool
    Public Shared ROUND_TOOL_FORMNAME As String = MENU_ITEMNAME_22.Trim()
    Public Shared ROUND_TOOL_FILE_MENUITEM As String = "File"
    Public Shared ROUND_TOOL_CLOSE_SUBMENUITEM As String = "Close"
    Public Shared ROUND_TOOL_GROUPBOX_NAME1 As String = "Rounding properties"
    Public Shared ROUND_TOOL_GROUPBOX_NAME2 As String = "Zonal properties"
    ''' <summary>
    ''' The rounding tool takes only the number of decimal places, captioned by
    ''' ROUND_TOOL_GROUPBOX1_OPVALUE, together with the same C and γ zone selection as scaling.
    ''' </summary>
    Public Shared ROUND_TOOL_GROUPBOX1_INFO As String = "Select of places of decimals."
    Public Shared ROUND_TOOL_GROUPBOX1_OPVALUE As String = "Decimal places"
    Public Shared ROUND_TOOL_GROUPBOX2_FIELD1 As String = "C halfplanes"
    Public Shared ROUND_TOOL_GROUPBOX2_FIELD2 As String = "γ planes"
    Public Shared ROUND_TOOL_GROUPBOX2_INFO As String = "Select the zonal where the operation will be applied."
    Public Shared ROUND_TOOL_OPERATION_MESSAGE1 As String = "Succesfully saved."
    Public Shared ROUND_TOOL_ERROR_MESSAGE1 As String = "Unsuccesfully saved."
    Public Shared ROUND_TOOL_FILESELECTOR As String = "File selector"
    Public Shared ROUND_TOOL_BUTTON1 As String = "Apply"
    Public Shared ROUND_TOOL_BUTTON2 As String = "Close"

    ''' <summary>
    ''' The same two range texts are repeated for the scaling, rounding, elimination and adjusting
    ''' tools, each in a field with its own prefix.
    ''' </summary>
    Public Shared ROUND_TOOL_ERROR_MESSAGE2 As String = "The start C-halfplane has to be smaller than end C-halfplane."
    Public Shared ROUND_TOOL_ERROR_MESSAGE3 As String = "The start γ angle has to be smaller than end γ angle."

    ' Eliminate
    Public Shared ELIMINATE_TOOL_FORMNAME As String = MENU_ITEMNAME_21.Trim()
    Public Shared ELIMINATE_TOOL_FILE_MENUITEM As String = "File"
    Public Shared ELIMINATE_TOOL_CLOSE_SUBMENUITEM As String = "Close"
    ''' <summary>
    ''' The elimination tool has only a zone group box and no value field, so GROUPBOX1 here is the
    ''' zone selection. In the scaling and rounding tools, GROUPBOX2 holds that selection.
    ''' </summary>
    Public Shared ELIMINATE_TOOL_GROUPBOX1_NAME As String = "Zonal properties"
    Public Shared ELIMINATE_TOOL_GROUPBOX2_FIELD1 As String = "C halfplanes"
    Public Shared ELIMINATE_TOOL_GROUPBOX2_FIELD2 As String = "γ planes"
    Public Shared ELIMINATE_TOOL_GROUPBOX1_INFO As String = "Select the zonal where the operation will be applied."
    Public Shared ELIMINATE_TOOL_OPERATION_MESSAGE1 As String = "Succesfully saved."
    Public Shared ELIMINATE_TOOL_ERROR_MESSAGE1 As String = "Unsuccesfully saved."
    Public Shared ELIMINATE_TOOL_FILESELECTOR As String = "File selector"
    Public Shared ELIMINATE_TOOL_BUTTON1 As String = "Apply"
    Public Shared ELIMINATE_TOOL_BUTTON2 As String = "Close"

    Public Shared ELIMINATE_TOOL_ERROR_MESSAGE2 As String = "The start C-halfplane has to be smaller than end C-halfplane."
    Public Shared ELIMINATE_TOOL_ERROR_MESSAGE3 As String = "The start γ angle has to be smaller than end γ angle."

    ' Mirror tool
    Public Shared MIRROR_TOOL_FORMNAME As String = MENU_ITEMNAME_24.Trim()
    ''' <summary>
    ''' This copies MENU_ITEMNAME_1 with Trim() only, so the mirror tool's menu reads "File". The
    ''' scaling tool's copy is upper-cased.
    ''' </summary>
    Public Shared MIRROR_TOOL_FILE_MENUITEM As String = MENU_ITEMNAME_1.Trim()
    Public Shared MIRROR_TOOL_CLOSE_SUBMENUITEM As String = "Close"
    Public Shared MIRROR_TOOL_GROUPBOX_NAME1 As String = "Mirroring properties"
    Public Shared MIRROR_TOOL_GROUPBOX_NAME2 As String = "Notes"
    Public Shared MIRROR_TOOL_OPERATION_MESSAGE1 As String = "Succesfully saved."
    Public Shared MIRROR_TOOL_ERROR_MESSAGE1 As String = "Unsuccesfully saved."
    ''' <summary>
    ''' BUTTON2 is declared before BUTTON1. The suffix, not the order, identifies each caption.
    ''' </summary>
    Public Shared MIRROR_TOOL_BUTTON2 As String = "Close"
    Public Shared MIRROR_TOOL_BUTTON1 As String = "Mirror"
    Public Shared MIRROR_TOOL_FILESELECTOR As String = "File selector"
    ''' <summary>
    ''' The six mirroring choices each name a source half and the target half it is copied into.
    ''' They come in three opposite pairs: down and upper, C0-C180 and C180-C360, and C90-C270 and
    ''' C270-C90.
    ''' </summary>
    Public Shared MIRROR_TOOL_PLANE1 As String = "Down hemisphere into the upper hemisphere"
    Public Shared MIRROR_TOOL_PLANE2 As String = "Upper hemisphere into the down hemisphere"
    Public Shared MIRROR_TOOL_PLANE3 As String = "C0-C180 hemisphere into the C180-C360 hemisphere"
    Public Shared MIRROR_TOOL_PLANE4 As String = "C180-C360 hemisphere into the C0-C180 hemisphere"
    Public Shared MIRROR_TOOL_PLANE5 As String = "C90-C270 hemisphere into the C270-C90 hemisphere"
    Public Shared MIRROR_TOOL_PLANE6 As String = "C270-C90 hemisphere into the C90-C270 hemisphere"
    ''' <summary>
    ''' This note belongs in the "Notes" group box. It warns that mirroring removes symmetry and
    ''' that the photometric data should be checked afterwards.
    ''' </summary>
    Public Shared MIRROR_TOOL_GROUPBOX2_SUB1 As String = "Mirroring can change the photometric data. After completing the operation, check the photometric data of the modified file. With mirroring the symmetry will be eliminated."
    Public Shared MIRROR_TOOL_QUESTIONS1 As String = "Would you like to save the intensity distribution into the original file? Select 'No', if you would like to save into a new file."

    ' FLIP - START
    Public Shared FLIP_TOOL_FORMNAME As String = MENU_ITEMNAME_64.Trim()
    Public Shared FLIP_TOOL_FILE_MENUITEM As String = "File"
    Public Shared FLIP_TOOL_CLOSE_SUBMENUITEM As String = "Close"
    Public Shared FLIP_TOOL_FILESELECTOR As String = "File selector"
    ''' <summary>
    ''' The flip tool defines its File and Close menu texts twice, as FILE_MENUITEM and
    ''' CLOSE_SUBMENUITEM and again as MENUITEM1 and MENUITEM1_SUBITEM1. All four are independent
    ''' fields.
    ''' </summary>
    Public Shared FLIP_TOOL_BUTTON1 As String = "Apply"
    Public Shared FLIP_TOOL_BUTTON2 As String = "Close"
    Public Shared FLIP_TOOL_LABEL1 As String = "Flip method selector"
    Public Shared FLIP_TOOL_LABEL2 As String = "Flip axis selector"
    Public Shared FLIP_TOOL_MENUITEM1 As String = "File"
    Public Shared FLIP_TOOL_MENUITEM1_SUBITEM1 As String = "Close"
    Public Shared FLIP_TOOL_GROUPBOX_PROPERTIES As String = "Properties"

    ''' <summary>
    ''' The suffixes 1, 2 and 4 appear here and 3 appears further down as the save question. The
    ''' numbering is not in declaration order.
    ''' </summary>
    Public Shared FLIP_TOOL_OPERATION_MESSAGE1 As String = "Succesfully saved."
    Public Shared FLIP_TOOL_OPERATION_MESSAGE2 As String = "Processing..."
    ''' <summary>
    ''' Flipping has the same even-spacing precondition for C-halfplanes as averaging and
    ''' symmetrization.
    ''' </summary>
    Public Shared FLIP_TOOL_OPERATION_MESSAGE4 As String = "Flipping is not possible because the distance between the C-halfplanes is not constant."
    Public Shared FLIP_TOOL_ERROR_MESSAGE_1 As String = "Unsuccesfully saved."
    ''' <summary>
    ''' These two flip methods are listed under FLIP_TOOL_LABEL1. FLIP_TOOL_LABEL2 captions a
    ''' separate axis choice that has no text of its own here.
    ''' </summary>
    Public Shared FLIP_TOOL_METHOD1 As String = "Horizontal flip"
    Public Shared FLIP_TOOL_METHOD2 As String = "Vertical flip"
    Public Shared FLIP_TOOL_OPERATION_MESSAGE3 As String = "Would you like to save the intensity distribution into the original file? Select 'No', if you would like to save into a new file."
    ' FLIP - END

    ' MERGE - START
    Public Shared MERGE_TOOL_FORMNAME As String = MENU_ITEMNAME_29.Trim()
    Public Shared MERGE_TOOL_MENUITEM1 As String = "File"
    Public Shared MERGE_TOOL_MENUITEM1_SUBITEM1 As String = "Close"
    Public Shared MERGE_TOOL_BUTTON1 As String = "Apply"
    Public Shared MERGE_TOOL_BUTTON2 As String = "Close"
    ''' <summary>
    ''' The merge tool takes two files, one selected as the downlight part and one as the uplight
    ''' part.
    ''' </summary>
    Public Shared MERGE_TOOL_DOWNLIGHT_FILESELECTOR As String = "Downlight"
    Public Shared MERGE_TOOL_UPLIGHT_FILESELECTOR As String = "Uplight"
    Public Shared MERGE_TOOL_H_ANGLES_ERROR1 As String = "sss"
    Public Shared MERGE_TOOL_V_ANGLES_ERROR1 As String = "sss"
    ' MERGE - END

    ' ROTATE - START
    Public Shared ROTATE_TOOL_FORMNAME As String = MENU_ITEMNAME_27.Trim()
    Public Shared ROTATE_TOOL_FILENAME As String = "Filename"
    Public Shared ROTATE_TOOL_FILE_MENUITEM As String = "File"
    Public Shared ROTATE_TOOL_CLOSE_SUBMENUITEM As String = "Close"
    Public Shared ROTATE_TOOL_FILESELECTOR As String = "File selector"
    Public Shared ROTATE_TOOL_GROUPBOX_NAME1 As String = "Rotate properties"
    Public Shared ROTATE_TOOL_OPERATION_MESSAGE1 As String = "Succesfully saved."
    Public Shared ROTATE_TOOL_OPERATION_MESSAGE2 As String = "Processing..."
    Public Shared ROTATE_TOOL_ERROR_MESSAGE1 As String = "Unsuccesfully saved."
    Public Shared ROTATE_TOOL_BUTTON2 As String = "Close"
    Public Shared ROTATE_TOOL_BUTTON1 As String = "Rotate"
    ''' <summary>
    ''' The rotation text names G0-180 as the axis. The tilt tool's text further down names C0-180
    ''' for tilting, so the two tools describe different axes.
    ''' </summary>
    Public Shared ROTATE_TOOL_GROUPBOX1_SUB1 As String = "During rotation, the axis of rotation is G0-180 axis."
    ''' <summary>
    ''' The rotation value is entered in degrees.
    ''' </summary>
    Public Shared ROTATE_TOOL_GROUPBOX2_SUB1 As String = "Rotation angle in degree"
    Public Shared ROTATE_TOOL_QUESTIONS1 As String = "Would you like to save the rotated intensity distribution into the original file? Select 'No', if you would like to save into a new file."
    ' ROTATE - END

    ' ADJUSTING - START
    Public Shared ADJUSTING_TOOL_FORMNAME As String = MENU_ITEMNAME_20.Trim()
    ''' <summary>
    ''' Like MIRROR_TOOL_FILE_MENUITEM, this copies MENU_ITEMNAME_1 through Trim() alone and keeps
    ''' "File" in its original case.
    ''' </summary>
    Public Shared ADJUSTING_TOOL_FILE_MENUITEM As String = MENU_ITEMNAME_1.Trim()
    Public Shared ADJUSTING_TOOL_CLOSE_SUBMENUITEM As String = "Close"
    Public Shared ADJUSTING_TOOL_GROUPBOX1_NAME As String = "Adjusting properties"
    Public Shared ADJUSTING_TOOL_GROUPBOX2_NAME As String = "Zonal properties"
    ''' <summary>
    ''' The adjusting tool takes one value, captioned here, and applies it to the C and γ zone set
    ''' in its second group box.
    ''' </summary>
    Public Shared ADJUSTING_TOOL_GROUPBOX1_VALUE As String = "Value of adjusting"
    Public Shared ADJUSTING_TOOL_GROUPBOX2_INFO As String = "Select the zonal where the operation will be applied."
    Public Shared ADJUSTING_TOOL_GROUPBOX2_FIELD1 As String = "C halfplanes"
    Public Shared ADJUSTING_TOOL_GROUPBOX2_FIELD2 As String = "γ planes"
    Public Shared ADJUSTING_TOOL_OPERATION_MESSAGE_1 As String = "Succesfully saved."
    Public Shared ADJUSTING_TOOL_ERROR_MESSAGE_1 As String = "Unsuccesfully saved."
    Public Shared ADJUSTING_TOOL_BUTTON2 As String = "Close"
    Public Shared ADJUSTING_TOOL_BUTTON1 As String = "Apply"
    Public Shared ADJUSTING_TOOL_FILESELECTOR As String = "File selector"

    Public Shared ADJUSTING_TOOL_ERROR_MESSAGE2 As String = "The start C-halfplane has to be smaller than end C-halfplane."
    Public Shared ADJUSTING_TOOL_ERROR_MESSAGE3 As String = "The start γ angle has to be smaller than end γ angle."
    Public Shared ADJUSTING_TOOL_OPERATION_MESSAGE1 As String = "Would you like to save the adjusted intensity distribution into the original file? Select 'No', if you would like to save into a new file."
    ' ADJUSTING - END

    ' RESOLUTION - START
    Public Shared RESOLUTION_TOOL_FORMNAME As String = MENU_ITEMNAME_61.Trim()
    Public Shared RESOLUTION_TOOL_FILE_MENUITEM As String = "File"
    Public Shared RESOLUTION_TOOL_CLOSE_SUBMENUITEM As String = "Close"
    Public Shared RESOLUTION_TOOL_FILESELECTOR As String = "File selector"
    ''' <summary>
    ''' The resolution tool's two inputs are the step sizes. A 15° C step over a full circle gives
    ''' 0° to 345°, or 24 halfplanes. A 5° γ step over 0° to 180° gives 37 angles.
    ''' </summary>
    Public Shared RESOLUTION_TOOL_LABELTITLE1 As String = "Step of the C-halfplanes"
    Public Shared RESOLUTION_TOOL_LABELTITLE2 As String = "Step of the γ-planes"
    Public Shared RESOLUTION_TOOL_BUTTON1 As String = "Apply"
    Public Shared RESOLUTION_TOOL_BUTTON2 As String = "Close"
    Public Shared RESOLUTION_TOOL_GROUPBOX1 As String = "Properties"
    Public Shared RESOLUTION_TOOL_OPERATION_MESSAGE1 As String = "Succesfully saved."
    ''' <summary>
    ''' "Processing..." appears as a separate field in the flip, rotate, resolution, mounting and
    ''' tilt tools. Each tool's copy can change on its own.
    ''' </summary>
    Public Shared RESOLUTION_TOOL_OPERATION_MESSAGE2 As String = "Processing..."
    Public Shared RESOLUTION_TOOL_ERROR_MESSAGE1 As String = "Unsuccesfully saved."
    Public Shared RESOLUTION_TOOL_QUESTIONS1 As String = "Would you like to save the intensity distribution into the original file? Select 'No', if you would like to save into a new file."
    ' RESOLUTION - END

    ' FLUXCONVERTER - START
    Public Shared FLUXCONVERTER_TOOL_FORMNAME As String = MENU_ITEMNAME_25.Trim() & " converter"
    Public Shared FLUXCONVERTER_TOOL_MENUITEM1 As String = "File"
    Public Shared FLUXCONVERTER_TOOL_MENUITEM1_SUBITEM1 As String = "Close"
    Public Shared FLUXCONVERTER_TOOL_FILESELECTOR As String = "File selector"
    Public Shared FLUXCONVERTER_TOOL_GROUPBOX_PROPERTIES As String = "Properties"
    ''' <summary>
    ''' The target flux is entered as a number. FLUXCONVERTER_TOOL_LABEL2 holds the unit shown next
    ''' to it. For example, the label asks for a new total such as 3000, with "lm" beside it.
    ''' </summary>
    Public Shared FLUXCONVERTER_TOOL_LABEL1 As String = "Convert total luminous flux to value:"
    Public Shared FLUXCONVERTER_TOOL_LABEL2 As String = "lm"
    Public Shared FLUXCONVERTER_TOOL_BUTTON1 As String = "Apply"
    Public Shared FLUXCONVERTER_TOOL_BUTTON2 As String = "Close"
    Public Shared FLUXCONVERTER_OPERATION_MESSAGE1 As String = "Succesfully saved."
    Public Shared FLUXCONVERTER_ERROR_MESSAGE1 As String = "Unsuccesfully saved."
    Public Shared FLUXCONVERTER_TOOL_QUESTIONS_1 As String = "Would you like to save the flux converted intensity distribution into the original file? Select 'No', if you would like to save into a new file."
    ' FLUXCONVERTER - END
    ' MOUNTINGCONVERTER - START
    Public Shared MOUNTINGCONVERTER_TOOL_FORMNAME As String = MENU_ITEMNAME_62.Trim() & " converter"
    ''' <summary>
    ''' The &amp; in MOUNTINGCONVERTER_TOOL_FORMNAME just above joins after Trim(), so the space
    ''' before "converter" comes from the literal. The result is "Mount converter".
    ''' </summary>
    Public Shared MOUNTINGCONVERTER_TOOL_MENUITEM1 As String = "File"
    Public Shared MOUNTINGCONVERTER_TOOL_MENUITEM1_SUBITEM1 As String = "Close"
    Public Shared MOUNTINGCONVERTER_TOOL_FILESELECTOR As String = "File selector"
    Public Shared MOUNTINGCONVERTER_TOOL_GROUPBOX_PROPERTIES As String = "Properties"
    Public Shared MOUNTINGCONVERTER_TOOL_CONVERT_PROPERTIES As String = "Convert properties"
    Public Shared MOUNTINGCONVERTER_TOOL_BUTTON1 As String = "Apply"
    Public Shared MOUNTINGCONVERTER_TOOL_BUTTON2 As String = "Close"
    Public Shared MOUNTINGCONVERTER_OPERATION_MESSAGE1 As String = "Succesfully saved."
    Public Shared MOUNTINGCONVERTER_OPERATION_MESSAGE2 As String = "Processing..."
    Public Shared MOUNTINGCONVERTER_ERROR_MESSAGE1 As String = "Unsuccesfully saved."
    ''' <summary>
    ''' The two directions are opposites, and the combo box offers one of them at a time.
    ''' </summary>
    Public Shared MOUNTINGCONVERTER_COMBOBOX_SELECTOR_US_TO_EU As String = "North-American mounting to Europian mounting"
    Public Shared MOUNTINGCONVERTER_COMBOBOX_SELECTOR_EU_TO_US As String = "Europian mounting to North-American mounting"
    Public Shared MOUNTINGCONVERTER_TOOL_QUESTIONS_1 As String = "Would you like To save the mounting converted intensity distribution into the original file? Select 'No', if you would like to save into a new file."
    ' MOUNTINGCONVERTER - END

    ' TILT - START
    Public Shared TILT_TOOL_FORMNAME As String = MENU_ITEMNAME_63.Trim()
    Public Shared TILT_TOOL_FILE_MENUITEM As String = "File"
    Public Shared TILT_TOOL_CLOSE_SUBMENUITEM As String = "Close"
    Public Shared TILT_TOOL_BUTTON1 As String = "Apply"
    Public Shared TILT_TOOL_BUTTON2 As String = "Close"
    Public Shared TILT_TOOL_FILESELECTOR As String = "File selector"
    Public Shared TILT_TOOL_GROUPBOX_NAME As String = "Properties"
    ''' <summary>
    ''' Tilting is described about the C0-180 axis, unlike rotation's G0-180 axis. The tilt amount
    ''' is captioned by TILT_TOOL_TILTING_LABEL.
    ''' </summary>
    Public Shared TILT_TOOL_GROUPBOX1_SUB1 As String = "During tilting, the axis of tilting is C0-180 axis."
    Public Shared TILT_TOOL_TILTING_LABEL As String = "Tilting angle"
    Public Shared TILT_TOOL_OPERATION_MESSAGE1 As String = "Succesfully saved."
    Public Shared TILT_TOOL_OPERATION_MESSAGE2 As String = "Processing..."
    Public Shared TILT_TOOL_ERROR_MESSAGE1 As String = "Unsuccesfully saved."
    Public Shared TILT_TOOL_QUESTIONS1 As String = "Would you like to save the tilted intensity distribution into the original file? Select 'No', if you would like to save into a new file."
    ' TILT - END

    Public Shared INFORMATION_MESSAGE_1 As String = "The start horizontal angle can not be higher than the end horizontal angle."
    ''' <summary>
    ''' These general range texts reject only a start above the end, so equal values are acceptable
    ''' by their wording. The per-tool texts demand a strictly smaller start.
    ''' </summary>
    Public Shared INFORMATION_MESSAGE_2 As String = "The start vertical angle can not be higher than the end vertical angle."

    ''' <summary>
    ''' ERROR_MESSAGE_5 stands alone here, away from ERROR_MESSAGE_4 and 6 and the isoline region's
    ''' 1 to 3.
    ''' </summary>
    Public Shared ERROR_MESSAGE_5 As String = "Zonal lumen can not be calculated."

#Region "Polar diagram - START"
    ''' <summary>
    ''' #Region only folds code in the editor. It has no effect on the order of initialization or on
    ''' how members are reached. This title copies MENU_ITEMNAME_17.
    ''' </summary>
    Public Shared POLARDIAGRAM_FORM_TITLE As String = MENU_ITEMNAME_17.Trim()
    Public Shared POLARDIAGRAM_FORM_FILE_MENUITEM As String = "File"
    Public Shared POLARDIAGRAM_FORM_VIEW_MENUITEM As String = "View"
    Public Shared POLARDIAGRAM_FORM_EXPORT_SUBMENUITEM As String = "Export"
    Public Shared POLARDIAGRAM_FORM_CLOSE_SUBMENUITEM As String = "Close"
    ''' <summary>
    ''' cd/klm is candela per thousand lumens of luminaire flux. A luminaire of 2000 lm with 500 cd
    ''' in one direction shows 250 cd/klm in that view and 500 cd in the plain cd view.
    ''' </summary>
    Public Shared POLARDIAGRAM_FORM_CDKLM_SUBMENUITEM As String = "Values in cd/klm"
    Public Shared POLARDIAGRAM_FORM_CD_SUBMENUITEM As String = "Values in cd"
    Public Shared POLARDIAGRAM_FORM_PROPERTIES_SUBMENUITEM As String = "Properties"

    Public Shared POLARDIAGRAM_FORM_FILESELECTOR As String = "File selector"
    Public Shared POLARDIAGRAM_FORM_PLANE_PROPERTIES As String = "Properties"

    ''' <summary>
    ''' The polar diagram has left and right halves, each with its own property. Zoom and
    ''' magnification are captioned separately.
    ''' </summary>
    Public Shared POLARDIAGRAM_FORM_DIAGRAM_LEFT_SIDE As String = "Diagram left side"
    Public Shared POLARDIAGRAM_FORM_DIAGRAM_RIGHT_SIDE As String = "Diagram right side"
    Public Shared POLARDIAGRAM_FORM_ZOOM As String = "Zoom"
    Public Shared POLARDIAGRAM_FORM_MAGNIFICATION As String = "Magnification"
#End Region
#Region "BUG rating - START"
    ''' <summary>
    ''' The LCS_ prefix is kept as it stands. The window title copies MENU_ITEMNAME_18, "BUG
    ''' rating", which LCS_DIAGRAM_LABEL1 also holds as a separate field.
    ''' </summary>
    Public Shared LCS_DIAGRAM_TITLE As String = MENU_ITEMNAME_18.Trim()
    Public Shared LCS_DIAGRAM_MENUITEM1 As String = "File"
    Public Shared LCS_DIAGRAM_MENUITEM2 As String = "View"
    Public Shared LCS_DIAGRAM_MENUITEM3 As String = "Refresh"
    Public Shared LCS_DIAGRAM_MENUITEM4 As String = "Mounting"
    Public Shared LCS_DIAGRAM_SUBMENUITEM1 As String = "Export"
    Public Shared LCS_DIAGRAM_SUBMENUITEM2 As String = "Close"
    Public Shared LCS_DIAGRAM_SUBMENUITEM3 As String = "Diagram"
    Public Shared LCS_DIAGRAM_SUBMENUITEM4 As String = "To Clipboard"
    ''' <summary>
    ''' Two file exports are offered, CSV and TXT. The clipboard export, LCS_DIAGRAM_SUBMENUITEM4,
    ''' is listed just above them.
    ''' </summary>
    Public Shared LCS_DIAGRAM_SUBMENUITEM5 As String = "To *.CSV file"
    Public Shared LCS_DIAGRAM_SUBMENUITEM6 As String = "To *.TXT file"
    Public Shared LCS_DIAGRAM_SUBMENUITEM7 As String = "Properties"
    ''' <summary>
    ''' The two mounting menu entries pair with the two LCS_DIAGRAM_LABEL3_ texts below: US_MOUNTING
    ''' goes with North American and EU_MOUNTING with the other.
    ''' </summary>
    Public Shared LCS_DIAGRAM_SUBMENUITEM8 As String = "According to North American mounting"
    Public Shared LCS_DIAGRAM_SUBMENUITEM9 As String = "According to Europian mounting"

    Public Shared LCS_IESNA_CLASSIFICATION As String = "Luminaire IES classification"
    Public Shared LCS_FILENAME As String = "Filename"
    Public Shared LCS_DIAGRAM_LABEL1 As String = "BUG rating"
    ''' <summary>
    ''' The standard is named only inside the label text. Changing the wording does not change any
    ''' calculation.
    ''' </summary>
    Public Shared LCS_DIAGRAM_LABEL2 As String = "The calculation is based on ANSI/IES TM-15-20."
    Public Shared LCS_DIAGRAM_LABEL3_US_MOUNTING As String = "The BUG rating calculation is based on North American mounting."
    Public Shared LCS_DIAGRAM_LABEL3_EU_MOUNTING As String = "The BUG rating calculation is based on Europian mounting."
#End Region

#Region "Coefficient of utilisation - START"
    ''' <summary>
    ''' The title copies MENU_ITEMNAME_19. MENU_ITEMNAME_55, "Coefficient of utilization", feeds
    ''' COEFFICIENT_TABLE_FORM_TITLE instead.
    ''' </summary>
    Public Shared CU_DIAGRAM_FORM_TITLE As String = MENU_ITEMNAME_19.Trim()
    Public Shared CU_DIAGRAM_MENUITEM1 As String = "File"
    Public Shared CU_DIAGRAM_MENUITEM2 As String = "View"
    Public Shared CU_DIAGRAM_MENUITEM3 As String = "Refresh"
    Public Shared CU_DIAGRAM_MENUITEM1_SUB1 As String = "Export"
    Public Shared CU_DIAGRAM_MENUITEM1_SUB2 As String = "Close"
    Public Shared CU_DIAGRAM_MENUITEM1_SUB3 As String = "To clipboard"
    Public Shared CU_DIAGRAM_MENUITEM1_SUB4 As String = "To *.CSV File"
    Public Shared CU_DIAGRAM_MENUITEM1_SUB5 As String = "To *.TXT File"
    ''' <summary>
    ''' "Export" appears under both MENUITEM1_SUB1 and MENUITEM1_SUB6, as separate fields.
    ''' </summary>
    Public Shared CU_DIAGRAM_MENUITEM1_SUB6 As String = "Export"
    Public Shared CU_DIAGRAM_MENUITEM2_SUB1 As String = "Default"
    Public Shared CU_DIAGRAM_MENUITEM2_SUB2 As String = "Advanced"
    Public Shared CU_DIAGRAM_MENUITEM2_SUB3 As String = "Properties"
    Public Shared CU_DIAGRAM_MENUITEM4 As String = "Mounting"
    ''' <summary>
    ''' These abbreviated mounting entries pair with CU_DIAGRAM_INFORMATION2 and 3 below, one for
    ''' each mounting.
    ''' </summary>
    Public Shared CU_DIAGRAM_MENUITEM4_SUB1 As String = "Acc. to North American mounting"
    Public Shared CU_DIAGRAM_MENUITEM4_SUB2 As String = "Acc. to Europian mounting"

    ''' <summary>
    ''' Downward and upward flux are each divided into street side and house side plus a total. The
    ''' last field covers all flux.
    ''' </summary>
    Public Shared CU_DIAGRAM_DOWNWARD_STREET_SIDE As String = "Downward Street Side"
    Public Shared CU_DIAGRAM_DOWNWARD_HOUSE_SIDE As String = "Downward House Side"
    Public Shared CU_DIAGRAM_DOWNWARD_TOTAL As String = "Downward Total"
    Public Shared CU_DIAGRAM_UPWARD_STREET_SIDE As String = "Upward Street Side"
    Public Shared CU_DIAGRAM_UPWARD_HOUSE_SIDE As String = "Upward House Side"
    Public Shared CU_DIAGRAM_UPWARD_TOTAL As String = "Upward Total"
    Public Shared CU_DIAGRAM_TOTAL_LUMEN As String = "Total Flux"

    Public Shared CU_DIAGRAM_INFORMATION1 As String = "Filename"
    ''' <summary>
    ''' The two texts differ only in the mounting named, and one of them accompanies the table at a
    ''' time.
    ''' </summary>
    Public Shared CU_DIAGRAM_INFORMATION2 As String = "Calculation is based on North American mounting."
    Public Shared CU_DIAGRAM_INFORMATION3 As String = "Calculation is based on European mounting."
#End Region

#Region "UGR - START"

    ''' <summary>
    ''' The title copies MENU_ITEMNAME_44, including "(UGR)".
    ''' </summary>
    Public Shared UGR_FORM_TITLE As String = MENU_ITEMNAME_44.Trim()
    Public Shared UGR_MENU1_CLOSE As String = "Close"
    Public Shared UGR_MENU2 As String = "View"
    Public Shared UGR_MENU1 As String = "File"
    Public Shared UGR_MENU2_SUBMENU1 As String = "Corrected UGR table"
    ''' <summary>
    ''' The uncorrected table is normalized to 1000 lm. This is the same base as the cd/klm view of
    ''' the polar diagram.
    ''' </summary>
    Public Shared UGR_MENU2_SUBMENU2 As String = "Uncorrected (normalized to 1000 lm)"
    Public Shared UGR_MENU2_SUBMENU_PROPERTIES As String = "Properties"
    Public Shared UGR_MENU3_REFRESH As String = "Refresh"
    Public Shared UGR_MENU1_SUBMENU1 As String = "Export"
    Public Shared UGR_EXPORT_CLIPBOARD As String = "To clipboard"
    Public Shared UGR_EXPORT_CSV As String = "To *.CSV file"
    Public Shared UGR_EXPORT_TXT As String = "To *.TXT file"
    ''' <summary>
    ''' The UGR table headers consist of three reflectance columns, a room-size column and the two
    ''' viewing directions, crosswise and endwise.
    ''' </summary>
    Public Shared UGR_TABLE_REFL1 As String = "Ceiling refl."
    Public Shared UGR_TABLE_REFL2 As String = "Wall refl."
    Public Shared UGR_TABLE_REFL3 As String = "Floor refl."
    Public Shared UGR_TABLE_ROOMSIZE As String = "Room Size"
    Public Shared UGR_TABLE_DIRECTION1 As String = "Crosswise"
    Public Shared UGR_TABLE_DIRECTION2 As String = "Endwise"

    Public Shared UGR_INFO1 As String = "Maximum UGR"
    Public Shared UGR_INFO2 As String = "Average UGR"
    ''' <summary>
    ''' The conditions are carried only in the label. SHR = 1.0 is stated as fixed in this text.
    ''' </summary>
    Public Shared UGR_CALC_BASED_ON As String = "Calculation based on CIE 190-2010 standard conditions. SHR = 1.0."
#End Region


#Region "3D Polar plot - START"
    ''' <summary>
    ''' The title copies MENU_ITEMNAME_32, "3D polar plot". The plot's texts that follow have no
    ''' link to the 2D polar diagram fields.
    ''' </summary>
    Public Shared POLARPLOT_FORM_TITLE As String = MENU_ITEMNAME_32.Trim()

    Public Shared POLARPLOT_FILENAME As String = "Filename"

    Public Shared POLARPLOT_MENUITEM_FILE As String = "File"
    Public Shared POLARPLOT_MENUITEM_EXPORT As String = "Export"
    Public Shared POLARPLOT_MENUITEM_CLOSE As String = "Close"

    Public Shared POLARPLOT_MENUITEM_VIEW As String = "View"
    Public Shared POLARPLOT_MENUITEM_REFRESH As String = "Refresh"
    ''' <summary>
    ''' Six fixed camera positions: back, front, left, right, top and bottom.
    ''' </summary>
    Public Shared POLARPLOT_MENUITEM_BACKCAM As String = "Back"
    Public Shared POLARPLOT_MENUITEM_FRONTCAM As String = "Front"
    Public Shared POLARPLOT_MENUITEM_LEFTCAM As String = "Left"
    Public Shared POLARPLOT_MENUITEM_RIGHTCAM As String = "Right"
    Public Shared POLARPLOT_MENUITEM_TOPCAM As String = "Top"
    Public Shared POLARPLOT_MENUITEM_BOTTOMCAM As String = "Bottom"
    Public Shared POLARPLOT_MENUITEM_VIEWREPRES As String = "Representation"
    Public Shared POLARPLOT_MENUITEM_VIEWCAMERAPOS As String = "Camera position"
    ''' <summary>
    ''' The three representation choices, dots, surface and frame, appear under
    ''' POLARPLOT_MENUITEM_VIEWREPRES. Grid is listed with them.
    ''' </summary>
    Public Shared POLARPLOT_MENUITEM_VIEWRDOTS As String = "Dots"
    Public Shared POLARPLOT_MENUITEM_VIEWSURFACE As String = "Surface"
    Public Shared POLARPLOT_MENUITEM_VIEWFRAME As String = "Frame"
    Public Shared POLARPLOT_MENUITEM_VIEWGRID As String = "Grid"
    ''' <summary>
    ''' This holds the same text as POLARPLOT_MENUITEM_VIEWCAMERAPOS but is a different field, used
    ''' for a group instead of a menu entry.
    ''' </summary>
    Public Shared POLARPLOT_MENUITEM_GROUPCAMERAPOS As String = "Camera position"
    Public Shared POLARPLOT_MENUITEM_GROUPCAMERAMOVE As String = "Camera movement"

    Public Shared POLARPLOT_MENUITEM_VIEWZOOM As String = "Zoom"
    Public Shared POLARPLOT_MENUITEM_ZOOMIN As String = "Zoom in"
    Public Shared POLARPLOT_MENUITEM_ZOOMOUT As String = "Zoom out"
#End Region

    ''' <summary>
    ''' Visual Basic identifiers are case-insensitive, so code that writes this name as
    ''' LUMINANCE_TABLE_FORM_TITLE refers to the same field. The title copies MENU_ITEMNAME_41.
    ''' </summary>
    Public Shared lUMINANCE_TABLE_FORM_TITLE As String = MENU_ITEMNAME_41.Trim()
    Public Shared INTDISTR_TABLE_FORM_TITLE As String = MENU_ITEMNAME_15.Trim()
    Public Shared ZONALLUMENTABLE_TITLE As String = MENU_ITEMNAME_14.Trim()
    Public Shared ZONALLUMENTABLE_FILE_MENUITEM As String = "File"
    Public Shared ZONALLUMENTABLE_VIEW_MENUITEM As String = "View"
    Public Shared ZONALLUMENTABLE_EXPORT_MENUITEM As String = "Export"
    Public Shared ZONALLUMENTABLE_CLOSE_MENUITEM As String = "Close"
    Public Shared ZONALLUMENTABLE_PROPERTIES_MENUITEM As String = "Properties"
    Public Shared ZONALLUMENTABLE_TOCLIPBOARD_MENUITEM As String = "To clipboard"
    Public Shared ZONALLUMENTABLE_TOTXT_MENUITEM As String = "To TXT"
    Public Shared ZONALLUMENTABLE_TOCSV_MENUITEM As String = "To CSV"
    ''' <summary>
    ''' The three coefficient table titles copy MENU_ITEMNAME_55, 42 and 43 respectively, each
    ''' through Trim().
    ''' </summary>
    Public Shared COEFFICIENT_TABLE_FORM_TITLE As String = MENU_ITEMNAME_55.Trim()
    Public Shared WALL_EXITANCE_COEFFICIENT_TABLE_FORM_TITLE As String = MENU_ITEMNAME_42.Trim()
    Public Shared CEILING_EXITANCE_COEFFICIENT_TABLE_FORM_TITLE As String = MENU_ITEMNAME_43.Trim()

    ''' <summary>
    ''' The title copies MENU_ITEMNAME_16, "Beam and field angle".
    ''' </summary>
    Public Shared BEAMANDFIELD_FORM_TITLE As String = MENU_ITEMNAME_16.Trim()

    Public Shared BEAMANDFIELD_MENUITEM_FILE As String = "File"
    Public Shared BEAMANDFIELD_MENUITEM_CLOSE As String = "Close"
    Public Shared BEAMANDFIELD_MENUITEM_REFRESH As String = "Refresh"
    ''' <summary>
    ''' This shows while the calculation runs. The result rows captioned below display after it.
    ''' </summary>
    Public Shared BEAMANDFIELD_PROGRESS_LABEL As String = "Calculation progress..."

    Public Shared BEAMANDFIELD_FILENAME_TITLE As String = "Filename"
    ''' <summary>
    ''' The result rows come in three kinds: centroid direction, the beam ellipse axes and their
    ''' difference, and declared beam and field angles with their lumens.
    ''' </summary>
    Public Shared BEAMANDFIELD_CENTROID_AZIMUTH_TITLE As String = "Centroid azimuth"
    Public Shared BEAMANDFIELD_CENTROID_ELEVATION_TITLE As String = "Centroid elevation"
    Public Shared BEAMANDFIELD_CENTRE_BEAM_INTENSITY_TITLE As String = "Centre-beam intensity"
    Public Shared BEAMANDFIELD_ELLIPSE_LONGAXIS_TITLE As String = "Ellipse long axis"
    Public Shared BEAMANDFIELD_ELLIPSE_SHORTAXIS_TITLE As String = "Ellipse short axis"
    Public Shared BEAMANDFIELD_AXIS_LENGTH_DIFFERENCE_TITLE As String = "Axis length difference"
    Public Shared BEAMANDFIELD_DECLARED_BEAM_ANGLE_TITLE As String = "Declared beam angle"
    Public Shared BEAMANDFIELD_DECLARED_FIELD_ANGLE_TITLE As String = "Declared field angle"
    Public Shared BEAMANDFIELD_BEAM_LUMEN_TITLE As String = "Beam lumen"
    Public Shared BEAMANDFIELD_FIELD_LUMEN_TITLE As String = "Field lumen"

    ''' <summary>
    ''' EN13201_ is the prefix for these classification texts. The title copies MENU_ITEMNAME_39.
    ''' </summary>
    Public Shared EN13201_FORM_TITLE As String = MENU_ITEMNAME_39.Trim()
    Public Shared EN13201_LUMINT_CLASS_NAME As String = "Luminous intensity class"
    Public Shared EN13201_GLARECLASS_NAME As String = "Glare index class"
    ''' <summary>
    ''' The note sets a threshold relative to flux. For a 10000 lm luminaire, 1 cd/klm equals 10 cd,
    ''' so intensities up to 10 cd count as zero by this text.
    ''' </summary>
    Public Shared EN13201_LUMINT_CLASS_NOTE As String = "Luminous intensity up to 1 cd/klm can be regarded as being zero."

    Public Shared EN13201_FILENAME As String = "Filename"
    Public Shared EN13201_GLARE_INDEX As String = "Glare index"
    Public Shared EN13201_MAXINT_V85 As String = "Maximum luminous intensity at 85°"
    Public Shared EN13201_NO_DIMENSIONS As String = "There are no dimensions."
    ''' <summary>
    ''' The relative rows give intensity limits at 70°, 80° and 90° and above. The absolute rows
    ''' that follow are above 90° and 95°.
    ''' </summary>
    Public Shared EN13201_MAX_RELINT_AT_70_AND_ABOVE As String = "Max. rel. luminous intensity at 70° and above"
    Public Shared EN13201_MAX_RELINT_AT_80_AND_ABOVE As String = "Max. rel. luminous intensity at 80° and above"
    Public Shared EN13201_MAX_RELINT_AT_90_AND_ABOVE As String = "Max. rel. luminous intensity at 90° and above"
    Public Shared EN13201_MAX_INT_AT_90_AND_ABOVE As String = "Max. luminous intensity above 90°"
    Public Shared EN13201_MAX_INT_AT_95_AND_ABOVE As String = "Max. luminous intensity above 95°"
    Public Shared EN13201_CALC_BASED_ON As String = "All calculation based on EN 13201-2:2015 Annex A."

    Public Shared EN13201_OTHER_REQ As String = "Other requirements"
    Public Shared EN13201_CLASS As String = "Class"
    ''' <summary>
    ''' The two zero-intensity requirements pair with EN13201_MAX_INT_AT_95_AND_ABOVE and _90_
    ''' above. EN13201_NONE covers the case with no such requirement.
    ''' </summary>
    Public Shared EN13201_LUMINT_ABOVE_95_TO_BE_ZERO As String = "Luminous intensity above 95° to be zero"
    Public Shared EN13201_LUMINT_ABOVE_90_TO_BE_ZERO As String = "Luminous intensity above 90° to be zero"
    Public Shared EN13201_NONE As String = "None"
    ''' <summary>
    ''' "and above" is a separate fragment, so texts that use it must be joined from more than one
    ''' field.
    ''' </summary>
    Public Shared EN13201_AND_ABOVE As String = "and above"

#Region "Isoline - START"
    ''' <summary>
    ''' The title copies MENU_ITEMNAME_59, "Isolux diagram".
    ''' </summary>
    Public Shared ISOLINE_FORMTITLE As String = MENU_ITEMNAME_59.Trim()
    ''' <summary>
    ''' The trailing comments on these lines repeat each value and go stale if the text changes.
    ''' </summary>
    Public Shared ISOLINE_MENUITEM1 As String = "File" 'File
    Public Shared ISOLINE_MENUITEM2 As String = "Export" 'Export
    Public Shared ISOLINE_MENUITEM3 As String = "Diagram" 'Diagram
    Public Shared ISOLINE_MENUITEM4 As String = "Close" 'Close
    Public Shared ISOLINE_MENUITEM5 As String = "View" 'View
    Public Shared ISOLINE_MENUITEM6 As String = "Properties" 'Properties
    Public Shared ISOLINE_MENUITEM7 As String = "Mounting" 'Mounting
    ''' <summary>
    ''' The two mounting entries use the same wording as LCS_DIAGRAM_SUBMENUITEM8 and 9 but are
    ''' separate fields.
    ''' </summary>
    Public Shared ISOLINE_MENUITEM8 As String = "According to North American mounting"
    Public Shared ISOLINE_MENUITEM9 As String = "According to Europian mounting"
    Public Shared ISOLINE_MENUITEM10 As String = "Refresh" 'Refresh

    ''' <summary>
    ''' Despite its name, ISOLINE_FILENAME holds "File selector".
    ''' </summary>
    Public Shared ISOLINE_FILENAME As String = "File selector"

    ' Common messages
    Public Shared OPERATION_MESSAGE_1 As String = "Changes have been succesfully saved."
    ''' <summary>
    ''' These common messages sit inside the isoline region but, like every field here, belong to
    ''' the whole class. Each success text has a matching ERROR_MESSAGE_ with the same suffix.
    ''' </summary>
    Public Shared OPERATION_MESSAGE_2 As String = "Saving as default has been succesfully saved."
    Public Shared OPERATION_MESSAGE_3 As String = "Restoring from default has been succesfully saved."
    Public Shared ERROR_MESSAGE_1 As String = "Changes have not been succesfully saved."
    Public Shared ERROR_MESSAGE_2 As String = "Saving as default has not been succesfully saved."
    Public Shared ERROR_MESSAGE_3 As String = "Restoring from default has not been succesfully saved."

#End Region

#Region "Comparation START"
    ''' <summary>
    ''' The title copies MENU_ITEMNAME_46, not 40, although both hold "Comparation".
    ''' </summary>
    Public Shared COMPARATION_FORMTITLE As String = MENU_ITEMNAME_46.Trim()
    Public Shared COMPARATION_COMMENT As String = "Comment"
    Public Shared COMPARATION_UNIT As String = "Unit"
    Public Shared COMPARATION_FILENAME As String = "Filename"
    Public Shared COMPARATION_TOTALFLUX As String = "Total flux"
    Public Shared COMPARATION_NADIR_CANDELA As String = "Nadir candela power"
    Public Shared COMPARATION_MBCP As String = "Maximum beam candela power"
    Public Shared COMPARATION_DOWNWARD_FLUX As String = "Downward flux"
    ''' <summary>
    ''' The cone flux rows match DEFAULT_EVO_USEFUL_LUMEN1 and 2 in meaning but are worded
    ''' separately.
    ''' </summary>
    Public Shared COMPARATION_90DEG_CONE_FLUX As String = "90° cone useful flux"
    Public Shared COMPARATION_120DEG_CONE_FLUX As String = "120° cone useful flux"
    Public Shared COMPARATION_IESNA_CLASSIFICATION As String = "IESNA Classification"
    Public Shared COMPARATION_IESNA_CUTOFF_CLASS As String = "IESNA Cutoff classification"
    Public Shared COMPARATION_IESNA_LOGITUDINAL_CLASS As String = "IESNA Longitudinal classification"
    Public Shared COMPARATION_LUMINOUS_EFFICACY As String = "Luminous efficacy"
    Public Shared COMPARATION_UPWARD_FLUX As String = "Upward flux"
    Public Shared COMPARATION_ZONALLUMEN As String = "Zonal lumen"
    ''' <summary>
    ''' "zonal" is lower-case because it is joined into a longer caption, unlike the full labels
    ''' around it.
    ''' </summary>
    Public Shared COMPARATION_BUG_ZONAL As String = "zonal"
    Public Shared COMPARATION_BUG_RATING As String = "BUG rating"
    Public Shared COMPARATION_TOTAL_INPUT_POWER As String = "Total input power"

#End Region

#Region "Cone lumen calculator - START"
    ''' <summary>
    ''' The title copies MENU_ITEMNAME_48. The cone lumen tool takes one cone angle and shows one
    ''' result.
    ''' </summary>
    Public Shared CONELUMENCALCULATOR_TITLE As String = MENU_ITEMNAME_48.Trim()
    Public Shared CONELUMENCALCULATOR_FILESELECTOR As String = "File selector"
    Public Shared CONELUMENCALCULATOR_PROPERTIES_GROUPBOX As String = "Properties"
    Public Shared CONELUMENCALCULATOR_RESULTS_GROUPBOX As String = "Result"
    Public Shared CONELUMENCALCULATOR_CONEANGLE_LABEL As String = "Cone angle"
    Public Shared CONELUMENCALCULATOR_RESULT_LABAL As String = "Result"
    Public Shared CONELUMENCALCULATOR_CALCULATE_BUTTON As String = "Calculate"
    Public Shared CONELUMENCALCULATOR_CLOSE_BUTTON As String = "Close"
#End Region

#Region "Zonal lumen calculator - START"
    ''' <summary>
    ''' The title copies MENU_ITEMNAME_47. The tool takes four bounds, a horizontal start and end
    ''' and a vertical start and end, and shows one result.
    ''' </summary>
    Public Shared ZONALLUMENCALCULATOR_TITLE As String = MENU_ITEMNAME_47.Trim()
    Public Shared ZONALLUMENCALCULATOR_FILESELECTOR_LABEL As String = "File selector"
    Public Shared ZONALLUMENCALCULATOR_PROPERTIES_GROUPBOX As String = "Properties"
    Public Shared ZONALLUMENCALCULATOR_HSTARTPOINT_LABEL As String = "Horizontal plane start point"
    Public Shared ZONALLUMENCALCULATOR_HENDPOINT_LABEL As String = "Horizontal plane end point"
    Public Shared ZONALLUMENCALCULATOR_VSTARTPOINT_LABEL As String = "Vertical plane start point"
    Public Shared ZONALLUMENCALCULATOR_VENDPOINT_LABEL As String = "Vertical plane end point"
    Public Shared ZONALLUMENCALCULATOR_RESULT_GROUPBOX As String = "Result"
    Public Shared ZONALLUMENCALCULATOR_CALCULATE_BUTTON As String = "Calculate"
    Public Shared ZONALLUMENCALCULATOR_CLOSE_BUTTON As String = "Close"

    ''' <summary>
    ''' The checkbox caption names an inverse mode. What the mode computes is not part of these
    ''' texts.
    ''' </summary>
    Public Shared ZONALLUMENCALCULATOR_INVERSE_CALCULATION_CHECKBOX As String = "Inverse calculation"
#End Region

    ''' <summary>
    ''' The direct ratios manager has its own success and failure fields, with the same wording as
    ''' OPERATION_MESSAGE_1 and ERROR_MESSAGE_1.
    ''' </summary>
    Public Shared DIRECT_RATIOS_MANAGER_OPERATION_MESSAGE_1 As String = "Changes have been succesfully saved."
    Public Shared DIRECT_RATIOS_MANAGER_ERROR_MESSAGE_1 As String = "Changes have not been succesfully saved."

#Region "Default auto-correct messages"
    ''' <summary>
    ''' Each auto-correction topic has two forms. _1 reports a correction already made. _2 states
    ''' the same condition as a correction that has not been applied yet. The _1 texts end with
    ''' "Original value:" and no placeholder, so any value shown must be joined after the colon.
    ''' </summary>
    Public Shared AUTO_CORR_NUMBEROFLAMPS_1 As String = "Auto-correction has been applied in Number of Lamps because the value had been equal or less than zero. Original value:"
    Public Shared AUTO_CORR_NUMBEROFLAMPS_2 As String = "Auto-correction should be apply in Number of Lamps because the value is equal or less than zero."
    Public Shared AUTO_CORR_CANDELAMULTIPLIER_1 As String = "Auto-correction has been applied in Candela Multiplier because the value had been equal or less than zero. Original value:"
    Public Shared AUTO_CORR_CANDELAMULTIPLIER_2 As String = "Auto-correction should be apply in Candela Multiplier because the value is equal or less than zero."
    Public Shared AUTO_CORR_BALLASTFACTOR_1 As String = "Auto-correction has been applied in Ballast Factor because the value had been equal or less than zero. Original value:"
    Public Shared AUTO_CORR_BALLASTFACTOR_2 As String = "Auto-correction should be apply in Ballast Factor because the value is equal or less than zero."
    Public Shared AUTO_CORR_BALLASTLAMPFACTOR_1 As String = "Auto-correction has been applied in Ballast Lamp Factor because the value had been equal or less than zero. Original value:"
    Public Shared AUTO_CORR_BALLASTLAMPFACTOR_2 As String = "Auto-correction should be apply in Ballast Lamp Factor because the value is equal or less than zero."
    Public Shared AUTO_CORR_INPUTWATTS_1 As String = "Auto-correction has been applied in Input Watts because the value had been equal or less than zero. Original value:"
    Public Shared AUTO_CORR_INPUTWATTS_2 As String = "Auto-correction should be apply in Input Watts because the value is equal or less than zero."
    ''' <summary>
    ''' The condition in this text is that the last vertical angle must be 90° or 180°. This matches
    ''' the last angles of the three vertical symmetry options.
    ''' </summary>
    Public Shared AUTO_CORR_VERTICAL_ANGLE1 As String = "Auto-correction has been applied because the last vertical angle has to be 90° or 180°."
    ''' <summary>
    ''' {0} is a composite format slot. Passing this text through String.Format with no argument
    ''' throws FormatException, and one argument fills the slot. For example, 12.5 gives "...on the
    ''' 12.5 value...".
    ''' </summary>
    Public Shared AUTO_CORR_NEGATIVE_INT_VALUES1 As String = "Auto-correction has been applied on the {0} value because of less than zero."
    Public Shared AUTO_CORR_NEGATIVE_INT_VALUES2 As String = "Auto-correction should be applied on the {0} value because of less than zero."
    ''' <summary>
    ''' Every C-plane meets the others at the nadir, so the nadir values from all planes describe
    ''' one direction. The texts require them to be equal. With four planes reading 300, 300, 298
    ''' and 302 cd, this message applies.
    ''' </summary>
    Public Shared AUTO_CORR_NADIR_CANDELA1 As String = "Auto-correction has been applied on nadir candelas because the nadir candelas have to be equal."
    Public Shared AUTO_CORR_NADIR_CANDELA2 As String = "Auto-correction should be applied on nadir candelas because the nadir candelas have to be equal."
    ''' <summary>
    ''' The zenith rule is the same as the nadir rule, applied to the straight-up direction where
    ''' all C-planes also meet.
    ''' </summary>
    Public Shared AUTO_CORR_ZENITH_CANDELA1 As String = "Auto-correction has been applied on zenith candelas because the zenith candelas have to be equal."
    Public Shared AUTO_CORR_ZENITH_CANDELA2 As String = "Auto-correction should be applied on zenith candelas because the zenith candelas have to be equal."
#End Region

End Class
