Imports System.IO

''' <summary>
''' Every value lives in a Shared field behind a Shared property, so there is one copy per AppDomain
''' that any form reads or changes without creating an instance. Nothing here saves these values, so
''' anything set at run time lasts only until the application exits.
''' </summary>
Public Class LocalVariables

    ''' <summary>
    ''' This field has no initializer, so it holds Date.MinValue, the default for Date, until
    ''' something assigns it. Any comparison made before the first assignment sees the earliest
    ''' possible date.
    ''' </summary>
    Private Shared _update_check_last_date As Date
    ''' <summary>
    ''' ReadOnly fields like this one are fixed when the type initializer runs and have getter-only
    ''' properties, unlike the plain fields below, which have public setters.
    ''' </summary>
    Private Shared ReadOnly _AppName As String = "Garremex Photometric Toolset"
    ''' <summary>
    ''' Unlike the other identity values, this one is not ReadOnly, and BaseUrl has a setter, so
    ''' callers can replace it at run time. The initializer only supplies the starting value.
    ''' </summary>
    Private Shared _BaseUrl As String = "https://www.sytetec.com/"
    Private Shared ReadOnly _EmailAddress As String = "contact@sytetec.com"
    ''' <summary>
    ''' The dotted version and the version code are separate literals with nothing linking them, so
    ''' a release must update both by hand; the code is the version with the dots removed, as 1.4.0
    ''' becomes 140.
    ''' </summary>
    Private Shared ReadOnly _AppVersion As String = "1.4.0"
    Private Shared ReadOnly _AppVersionCode As String = "140"
    ''' <summary>
    ''' This is only a relative path string; nothing here checks that the file exists or loads it.
    ''' </summary>
    Private Shared ReadOnly _AppLogo As String = "img/application_logo.png"
    ''' <summary>
    ''' Unlike AppLogo, the icon file is opened by the type initializer the first time any member of
    ''' the class is used, with the relative path resolved against the process's current directory.
    ''' If that read throws, the type initializer fails and the class stays unusable for the rest of
    ''' the run.
    ''' </summary>
    Private Shared ReadOnly _AppIcon As Icon = New Icon("img/32_x_32.ico")
    ''' <summary>
    ''' The path is built once, from the current user's roaming ApplicationData folder plus two
    ''' fixed subfolder levels joined with backslashes. This class only builds the string and never
    ''' creates the directory.
    ''' </summary>
    Private Shared ReadOnly _AppDataDir As String = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData).ToString() & "\syteTec\Garremex"
    ''' <summary>
    ''' This field starts as "released" and can be overwritten through AppEnviroment.
    ''' </summary>
    Private Shared _AppEnviroment As String = "released"
    ''' <summary>
    ''' The license and subscription fields start as empty strings rather than Nothing, and only
    ''' their setters ever change them.
    ''' </summary>
    Private Shared _LicenseFilePath As String = ""
    ''' <summary>
    ''' Only the getter-only LicensePassword property exposes this field, so no outside code can
    ''' change it at run time.
    ''' </summary>
    Private Shared _LicensePassword As String = "LICENSE_PASSWORD_PLACEHOLDER"
    Private Shared _ProductID As String = ""
    Private Shared _LicenseFileProductID As String = ""
    Private Shared _LicenseText As String = ""
    Private Shared _LicenseToName As String = ""
    Private Shared _LicenseToCompany As String = ""
    Private Shared _LicenseType As String = ""
    Private Shared _LicenseVersionCode As String = ""
    ''' <summary>
    ''' The subscription dates are kept as strings, not Date values, so the code that reads them
    ''' must do any parsing or comparison. By contrast, update_check_last_date is a real Date.
    ''' </summary>
    Private Shared _SubscriptionStartDate As String = ""
    Private Shared _SubscriptionEndDate As String = ""

    ''' <summary>
    ''' This field starts as "Exit" and is replaced through PleaseWaitFunction_Sender; the class
    ''' only stores the string and attaches no meaning to it.
    ''' </summary>
    Private Shared _PleaseWaitFunction_Sender As String = "Exit"

    ''' <summary>
    ''' This field starts at 10; the class stores it with no unit and no range check, so zero or
    ''' negative values are kept as given.
    ''' </summary>
    Private Shared _update_check_interval_property As Integer = 10
    ''' <summary>
    ''' Both update file fields stay empty until assigned, and nothing in this class joins the path
    ''' and the file name.
    ''' </summary>
    Private Shared _update_new_version_filepath As String = String.Empty
    Private Shared _update_new_version_filename As String = String.Empty
    Private Shared _splashscreen_Image_Url As String = String.Empty
    Private Shared _splashscreen_URL_ID As String = "default_homepage"
    ''' <summary>
    ''' The splash width and height both default to 100 and are stored without validation.
    ''' </summary>
    Private Shared _splashscreen_Width As Integer = 100
    Private Shared _splashscreen_Height As Integer = 100
    ''' <summary>
    ''' This is the only integer setting that starts below zero; the class gives -1 no special
    ''' handling and only stores and returns it.
    ''' </summary>
    Private Shared _splashscreen_purchased_adv As Integer = -1
    Private Shared _splashscreen_adv_length As Integer = 3
    ''' <summary>
    ''' Both splash-screen flags default to True until a setter changes them.
    ''' </summary>
    Private Shared _splashscreen_auto_app_start As Boolean = True
    Private Shared _splashscreen_show_visit_website_button As Boolean = True

    ''' <summary>
    ''' Every rounding default starts at 0 and is exposed through a property whose name begins with
    ''' DefaultProperties_. The setters accept any integer, including negative ones.
    ''' </summary>
    Private Shared _TotalLumFlux_Round_ToValue As Integer = 0
    Private Shared _DownLumFlux_Round_ToValue As Integer = 0
    Private Shared _UpLumFlux_Round_ToValue As Integer = 0
    Private Shared _CBCP_Round_ToValue As Integer = 0
    Private Shared _MBCP_Round_ToValue As Integer = 0
    Private Shared _ZonalLumensTable_Round_ToValue As Integer = 0
    Private Shared _IntensityTable_Round_ToValue As Integer = 0

#Region "PUBLIC PROPERTIES"
    Public Shared ReadOnly Property AppName() As String
        Get
            Return _AppName
        End Get
    End Property

    Public Shared ReadOnly Property AppIcon() As Icon
        Get
            Return _AppIcon
        End Get
    End Property

    Public Shared Property BaseUrl() As String
        Get
            Return _BaseUrl
        End Get
        Set(ByVal value As String)
            ' The setter stores the value exactly as given, including Nothing; every setter in
            ' this region works the same way, with no checks and no side effects.
            _BaseUrl = value
        End Set
    End Property

    Public Shared ReadOnly Property EmailAddress() As String
        Get
            Return _EmailAddress
        End Get
    End Property

    Public Shared ReadOnly Property AppVersion() As String
        Get
            Return _AppVersion
        End Get
    End Property

    Public Shared ReadOnly Property AppVersionCode() As String
        Get
            Return _AppVersionCode
        End Get
    End Property

    Public Shared Property AppEnviroment() As String
        Get
            ' The getter returns whatever was last assigned, or "released" if nothing has been.
            Return _AppEnviroment
        End Get
        Set(ByVal value As String)
            _AppEnviroment = value
        End Set
    End Property

    Public Shared ReadOnly Property AppLogo() As String
        Get
            Return _AppLogo
        End Get
    End Property

    Public Shared ReadOnly Property AppDataDir() As String
        Get
            ' The getter returns the path computed once at type initialization, so later changes
            ' to the user profile do not change it during the run.
            Return _AppDataDir
        End Get
    End Property

    Public Shared ReadOnly Property LicensePassword() As String
        Get
            ' The getter returns the value from the field initializer unchanged on every call.
            Return _LicensePassword
        End Get
    End Property

    'Product ID
    Public Shared Property ProductID() As String
        Get
            ' ProductID and LicenseFileProductID are separate fields; this class never compares or
            ' synchronizes them, so each must be set on its own.
            Return _ProductID
        End Get
        Set(ByVal value As String)
            _ProductID = value
        End Set
    End Property

    'License Text
    Public Shared Property LicenseText() As String
        Get
            Return _LicenseText
        End Get
        Set(ByVal value As String)
            _LicenseText = value
        End Set
    End Property

    'License To Name
    Public Shared Property LicenseToName() As String
        Get
            Return _LicenseToName
        End Get
        Set(ByVal value As String)
            _LicenseToName = value
        End Set
    End Property

    'License To Company
    Public Shared Property LicenseToCompany() As String
        Get
            Return _LicenseToCompany
        End Get
        Set(ByVal value As String)
            _LicenseToCompany = value
        End Set
    End Property

    'Subscription Start Date
    Public Shared Property SubscriptionStartDate() As String
        Get
            Return _SubscriptionStartDate
        End Get
        Set(ByVal value As String)
            _SubscriptionStartDate = value
        End Set
    End Property

    'Subscription End Date
    Public Shared Property SubscriptionEndDate() As String
        Get
            Return _SubscriptionEndDate
        End Get
        Set(ByVal value As String)
            _SubscriptionEndDate = value
        End Set
    End Property

    'License File Path
    Public Shared Property LicenseFilePath() As String
        Get
            Return _LicenseFilePath
        End Get
        Set(ByVal value As String)
            _LicenseFilePath = value
        End Set
    End Property

    'License Type - SL or NL
    Public Shared Property LicenseType() As String
        Get
            ' The value is stored as free text; this class does not limit it to the two codes
            ' named in the comment above.
            Return _LicenseType
        End Get
        Set(ByVal value As String)
            _LicenseType = value
        End Set
    End Property

    'License Version Code
    Public Shared Property LicenseVersionCode() As String
        Get
            ' The license version code is a String, like AppVersionCode, so any comparison between
            ' them happens in the calling code.
            Return _LicenseVersionCode
        End Get
        Set(ByVal value As String)
            _LicenseVersionCode = value
        End Set
    End Property

    'License File - Product ID
    Public Shared Property LicenseFileProductID() As String
        Get
            Return _LicenseFileProductID
        End Get
        Set(ByVal value As String)
            _LicenseFileProductID = value
        End Set
    End Property

    Public Shared Property PleaseWaitFunction_Sender() As String
        Get
            Return _PleaseWaitFunction_Sender
        End Get
        Set(ByVal value As String)
            _PleaseWaitFunction_Sender = value
        End Set
    End Property

    Public Shared Property update_check_last_date() As Date
        Get
            ' The getter returns Date.MinValue until the setter is first called.
            Return _update_check_last_date
        End Get
        Set(ByVal value As Date)
            _update_check_last_date = value
        End Set
    End Property
    Public Shared Property update_check_interval_property() As Integer
        Get
            ' The getter returns 10 until the value is reassigned.
            Return _update_check_interval_property
        End Get
        Set(value As Integer)
            _update_check_interval_property = value
        End Set
    End Property
    Public Shared Property update_new_version_filepath As String
        Get
            Return _update_new_version_filepath
        End Get
        Set(value As String)
            _update_new_version_filepath = value
        End Set
    End Property
    Public Shared Property update_new_version_filename As String
        Get
            Return _update_new_version_filename
        End Get
        Set(value As String)
            _update_new_version_filename = value
        End Set
    End Property
    Public Shared Property splashscreen_URL_ID As String
        Get
            ' This value starts as "default_homepage", while splashscreen_Image_Url starts empty,
            ' so one of them can be set without the other.
            Return _splashscreen_URL_ID
        End Get
        Set(value As String)
            _splashscreen_URL_ID = value
        End Set
    End Property
    Public Shared Property splashscreen_Image_Url As String
        Get
            Return _splashscreen_Image_Url
        End Get
        Set(value As String)
            _splashscreen_Image_Url = value
        End Set
    End Property
    Public Shared Property splashscreen_Width As Integer
        Get
            Return _splashscreen_Width
        End Get
        Set(value As Integer)
            _splashscreen_Width = value
        End Set
    End Property
    Public Shared Property splashscreen_Height As Integer
        Get
            Return _splashscreen_Height
        End Get
        Set(value As Integer)
            _splashscreen_Height = value
        End Set
    End Property
    Public Shared Property splashscreen_purchased_adv As Integer
        Get
            ' The getter returns -1 until the value is assigned.
            Return _splashscreen_purchased_adv
        End Get
        Set(value As Integer)
            _splashscreen_purchased_adv = value
        End Set
    End Property
    Public Shared Property splashscreen_adv_length As Integer
        Get
            Return _splashscreen_adv_length
        End Get
        Set(value As Integer)
            _splashscreen_adv_length = value
        End Set
    End Property
    Public Shared Property splashscreen_auto_app_start As Boolean
        Get
            Return _splashscreen_auto_app_start
        End Get
        Set(value As Boolean)
            _splashscreen_auto_app_start = value
        End Set
    End Property
    Public Shared Property splashscreen_show_visit_website_button As Boolean
        Get
            Return _splashscreen_show_visit_website_button
        End Get
        Set(value As Boolean)
            _splashscreen_show_visit_website_button = value
        End Set
    End Property
    Public Shared Property DefaultProperties_TotalLumFlux_Round_ToValue As Integer
        Get
            ' Each rounding getter returns 0 until its setter runs.
            Return _TotalLumFlux_Round_ToValue
        End Get
        Set(value As Integer)
            _TotalLumFlux_Round_ToValue = value
        End Set
    End Property
    Public Shared Property DefaultProperties_DownLumFlux_Round_ToValue As Integer
        Get
            Return _DownLumFlux_Round_ToValue
        End Get
        Set(value As Integer)
            _DownLumFlux_Round_ToValue = value
        End Set
    End Property
    Public Shared Property DefaultProperties_UpLumFlux_Round_ToValue As Integer
        Get
            Return _UpLumFlux_Round_ToValue
        End Get
        Set(value As Integer)
            _UpLumFlux_Round_ToValue = value
        End Set
    End Property
    Public Shared Property DefaultProperties_CBCP_Round_ToValue As Integer
        Get
            Return _CBCP_Round_ToValue
        End Get
        Set(value As Integer)
            _CBCP_Round_ToValue = value
        End Set
    End Property
    Public Shared Property DefaultProperties_MBCP_Round_ToValue As Integer
        Get
            Return _MBCP_Round_ToValue
        End Get
        Set(value As Integer)
            _MBCP_Round_ToValue = value
        End Set
    End Property
    Public Shared Property DefaultProperties_ZonalLumensTable_Round_ToValue As Integer
        Get
            Return _ZonalLumensTable_Round_ToValue
        End Get
        Set(value As Integer)
            _ZonalLumensTable_Round_ToValue = value
        End Set
    End Property
    Public Shared Property DefaultProperties_IntensityTable_Round_ToValue As Integer
        Get
            Return _IntensityTable_Round_ToValue
        End Get
        Set(value As Integer)
            ' This is the last rounding setter and works like the others: it assigns the value,
            ' and every later read anywhere in the process sees the new value.
            _IntensityTable_Round_ToValue = value
        End Set
    End Property
#End Region

End Class
