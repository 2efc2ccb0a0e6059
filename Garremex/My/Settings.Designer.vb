Option Strict On
Option Explicit On

Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "17.14.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Public NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        If My.Application.SaveMySettingsOnExit Then
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                
#If _MyType = "WindowsForms" Then
               If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property FilePath() As String
            Get
                Return CType(Me("FilePath"),String)
            End Get
            Set
                Me("FilePath") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property FileContent() As String
            Get
                Return CType(Me("FileContent"),String)
            End Get
            Set
                Me("FileContent") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property PolarDiagram_Default_PenColor_For_C0_C180() As Global.System.Drawing.Color
            Get
                Return CType(Me("PolarDiagram_Default_PenColor_For_C0_C180"),Global.System.Drawing.Color)
            End Get
            Set
                Me("PolarDiagram_Default_PenColor_For_C0_C180") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Red")>  _
        Public Property PolarDiagram_Default_PenColor_For_C90_C270() As Global.System.Drawing.Color
            Get
                Return CType(Me("PolarDiagram_Default_PenColor_For_C90_C270"),Global.System.Drawing.Color)
            End Get
            Set
                Me("PolarDiagram_Default_PenColor_For_C90_C270") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property PolarDiagram_DefaultStepTimeForAnimate() As Integer
            Get
                Return CType(Me("PolarDiagram_DefaultStepTimeForAnimate"),Integer)
            End Get
            Set
                Me("PolarDiagram_DefaultStepTimeForAnimate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property PolarDiagram_Diagram_MainLines_Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("PolarDiagram_Diagram_MainLines_Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("PolarDiagram_Diagram_MainLines_Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property PolarDiagram_Diagram_BorderLinesColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("PolarDiagram_Diagram_BorderLinesColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("PolarDiagram_Diagram_BorderLinesColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property PolarDiagram_Default_LabelColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("PolarDiagram_Default_LabelColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("PolarDiagram_Default_LabelColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif, 8.25pt")>  _
        Public Property PolarDiagram_Default_LabelsFontFamily() As Global.System.Drawing.Font
            Get
                Return CType(Me("PolarDiagram_Default_LabelsFontFamily"),Global.System.Drawing.Font)
            End Get
            Set
                Me("PolarDiagram_Default_LabelsFontFamily") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property PolarDiagram_Default_ShowMaxIntensity() As Boolean
            Get
                Return CType(Me("PolarDiagram_Default_ShowMaxIntensity"),Boolean)
            End Get
            Set
                Me("PolarDiagram_Default_ShowMaxIntensity") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property PolarDiagram_Default_ShowTotalLumen() As Boolean
            Get
                Return CType(Me("PolarDiagram_Default_ShowTotalLumen"),Boolean)
            End Get
            Set
                Me("PolarDiagram_Default_ShowTotalLumen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property PolarDiagram_Default_ShowIntensityValues() As Boolean
            Get
                Return CType(Me("PolarDiagram_Default_ShowIntensityValues"),Boolean)
            End Get
            Set
                Me("PolarDiagram_Default_ShowIntensityValues") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property PolarDiagram_Default_ShowAngles() As Boolean
            Get
                Return CType(Me("PolarDiagram_Default_ShowAngles"),Boolean)
            End Get
            Set
                Me("PolarDiagram_Default_ShowAngles") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property PolarDiagram_Default_ShowInformationOfPlanes() As Boolean
            Get
                Return CType(Me("PolarDiagram_Default_ShowInformationOfPlanes"),Boolean)
            End Get
            Set
                Me("PolarDiagram_Default_ShowInformationOfPlanes") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property PolarDiagram_Diagram_BackGroundColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("PolarDiagram_Diagram_BackGroundColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("PolarDiagram_Diagram_BackGroundColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property PolarDiagram_BackGroundColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("PolarDiagram_BackGroundColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("PolarDiagram_BackGroundColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property PolarDiagram_Default_ShowUnit() As Boolean
            Get
                Return CType(Me("PolarDiagram_Default_ShowUnit"),Boolean)
            End Get
            Set
                Me("PolarDiagram_Default_ShowUnit") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property PolarDiagram_Default_InformationsColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("PolarDiagram_Default_InformationsColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("PolarDiagram_Default_InformationsColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property PolarDiagram_Default_AnglesColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("PolarDiagram_Default_AnglesColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("PolarDiagram_Default_AnglesColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property PolarDiagram_Default_ValuesColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("PolarDiagram_Default_ValuesColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("PolarDiagram_Default_ValuesColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("224, 224, 224")>  _
        Public Property PolarDiagram_Default_SublinesColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("PolarDiagram_Default_SublinesColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("PolarDiagram_Default_SublinesColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif, 8.25pt")>  _
        Public Property PolarDiagram_Default_AnglesFontType() As Global.System.Drawing.Font
            Get
                Return CType(Me("PolarDiagram_Default_AnglesFontType"),Global.System.Drawing.Font)
            End Get
            Set
                Me("PolarDiagram_Default_AnglesFontType") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif, 8.25pt")>  _
        Public Property PolarDiagram_Default_InformationsFontType() As Global.System.Drawing.Font
            Get
                Return CType(Me("PolarDiagram_Default_InformationsFontType"),Global.System.Drawing.Font)
            End Get
            Set
                Me("PolarDiagram_Default_InformationsFontType") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif, 8.25pt")>  _
        Public Property PolarDiagram_Default_ValuesFontType() As Global.System.Drawing.Font
            Get
                Return CType(Me("PolarDiagram_Default_ValuesFontType"),Global.System.Drawing.Font)
            End Get
            Set
                Me("PolarDiagram_Default_ValuesFontType") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Red")>  _
        Public Property PolarDiagram_Default_Values_BackgroundColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("PolarDiagram_Default_Values_BackgroundColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("PolarDiagram_Default_Values_BackgroundColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property PolarDiagram_Default_UnitInformation_Color() As Global.System.Drawing.Color
            Get
                Return CType(Me("PolarDiagram_Default_UnitInformation_Color"),Global.System.Drawing.Color)
            End Get
            Set
                Me("PolarDiagram_Default_UnitInformation_Color") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property PolarDiagram_Default_UnitInformation_BackgroundColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("PolarDiagram_Default_UnitInformation_BackgroundColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("PolarDiagram_Default_UnitInformation_BackgroundColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif, 8.25pt")>  _
        Public Property PolarDiagram_Default_UnitFontType() As Global.System.Drawing.Font
            Get
                Return CType(Me("PolarDiagram_Default_UnitFontType"),Global.System.Drawing.Font)
            End Get
            Set
                Me("PolarDiagram_Default_UnitFontType") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("192, 64, 0")>  _
        Public Property LCSDiagram_FL_FillColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("LCSDiagram_FL_FillColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("LCSDiagram_FL_FillColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LCSDiagram_FM_FillColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("LCSDiagram_FM_FillColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("LCSDiagram_FM_FillColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LCSDiagram_FH_FillColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("LCSDiagram_FH_FillColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("LCSDiagram_FH_FillColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LCSDiagram_FVH_FillColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("LCSDiagram_FVH_FillColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("LCSDiagram_FVH_FillColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LCSDiagram_BL_FillColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("LCSDiagram_BL_FillColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("LCSDiagram_BL_FillColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LCSDiagram_BM_FillColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("LCSDiagram_BM_FillColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("LCSDiagram_BM_FillColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LCSDiagram_BH_FillColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("LCSDiagram_BH_FillColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("LCSDiagram_BH_FillColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("20, 26, 54")>  _
        Public Property LCSDiagram_BVH_FillColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("LCSDiagram_BVH_FillColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("LCSDiagram_BVH_FillColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LCSDiagram_UL_FillColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("LCSDiagram_UL_FillColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("LCSDiagram_UL_FillColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LCSDiagram_UH_FillColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("LCSDiagram_UH_FillColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("LCSDiagram_UH_FillColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif, 8.25pt")>  _
        Public Property LCSDiagram_LabelFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("LCSDiagram_LabelFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("LCSDiagram_LabelFont") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property LCSDiagram_LabelColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("LCSDiagram_LabelColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("LCSDiagram_LabelColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property LCS_Diagram_ShowAreaInformations() As Boolean
            Get
                Return CType(Me("LCS_Diagram_ShowAreaInformations"),Boolean)
            End Get
            Set
                Me("LCS_Diagram_ShowAreaInformations") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property LCS_Diagram_ShowAngleInformations() As Boolean
            Get
                Return CType(Me("LCS_Diagram_ShowAngleInformations"),Boolean)
            End Get
            Set
                Me("LCS_Diagram_ShowAngleInformations") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property LCS_Diagram_ShowValueInformations() As Boolean
            Get
                Return CType(Me("LCS_Diagram_ShowValueInformations"),Boolean)
            End Get
            Set
                Me("LCS_Diagram_ShowValueInformations") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property LCS_Diagram_ShowSideInformations() As Boolean
            Get
                Return CType(Me("LCS_Diagram_ShowSideInformations"),Boolean)
            End Get
            Set
                Me("LCS_Diagram_ShowSideInformations") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property LCS_Diagram_AreaInformationFontColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("LCS_Diagram_AreaInformationFontColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("LCS_Diagram_AreaInformationFontColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property LCS_Diagram_SideInformationFontColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("LCS_Diagram_SideInformationFontColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("LCS_Diagram_SideInformationFontColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property LCS_Diagram_FluxValueInformationFontColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("LCS_Diagram_FluxValueInformationFontColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("LCS_Diagram_FluxValueInformationFontColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property LCS_Diagram_AngleInformationFontColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("LCS_Diagram_AngleInformationFontColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("LCS_Diagram_AngleInformationFontColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif, 8.25pt, style=Bold")>  _
        Public Property LCS_Diagram_AreaInformationFontType() As Global.System.Drawing.Font
            Get
                Return CType(Me("LCS_Diagram_AreaInformationFontType"),Global.System.Drawing.Font)
            End Get
            Set
                Me("LCS_Diagram_AreaInformationFontType") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif, 8.25pt, style=Bold")>  _
        Public Property LCS_Diagram_SideInformationFontType() As Global.System.Drawing.Font
            Get
                Return CType(Me("LCS_Diagram_SideInformationFontType"),Global.System.Drawing.Font)
            End Get
            Set
                Me("LCS_Diagram_SideInformationFontType") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif, 8.25pt")>  _
        Public Property LCS_Diagram_FluxValueInformationFontType() As Global.System.Drawing.Font
            Get
                Return CType(Me("LCS_Diagram_FluxValueInformationFontType"),Global.System.Drawing.Font)
            End Get
            Set
                Me("LCS_Diagram_FluxValueInformationFontType") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif, 8.25pt")>  _
        Public Property LCS_Diagram_AngleInformationFontType() As Global.System.Drawing.Font
            Get
                Return CType(Me("LCS_Diagram_AngleInformationFontType"),Global.System.Drawing.Font)
            End Get
            Set
                Me("LCS_Diagram_AngleInformationFontType") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property LCS_Diagram_BackGroundColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("LCS_Diagram_BackGroundColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("LCS_Diagram_BackGroundColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property LCS_Diagram_LineColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("LCS_Diagram_LineColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("LCS_Diagram_LineColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property LCS_Diagram_ValueBackGroundColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("LCS_Diagram_ValueBackGroundColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("LCS_Diagram_ValueBackGroundColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property CUDiagram_AxisLineColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("CUDiagram_AxisLineColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("CUDiagram_AxisLineColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("224, 224, 224")>  _
        Public Property CUDiagram_SubLinesColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("CUDiagram_SubLinesColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("CUDiagram_SubLinesColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property CUDiagram_InformationShow() As Boolean
            Get
                Return CType(Me("CUDiagram_InformationShow"),Boolean)
            End Get
            Set
                Me("CUDiagram_InformationShow") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif, 8.25pt")>  _
        Public Property CUDiagram_InformationFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("CUDiagram_InformationFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("CUDiagram_InformationFont") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property CUDiagram_InformationColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("CUDiagram_InformationColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("CUDiagram_InformationColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property CUDiagram_SideInformationShow() As Boolean
            Get
                Return CType(Me("CUDiagram_SideInformationShow"),Boolean)
            End Get
            Set
                Me("CUDiagram_SideInformationShow") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif, 8.25pt")>  _
        Public Property CUDiagram_SideInformationFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("CUDiagram_SideInformationFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("CUDiagram_SideInformationFont") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property CUDIagram_SideInformationColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("CUDIagram_SideInformationColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("CUDIagram_SideInformationColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property CUDiagram_FluxRatioInformationShow() As Boolean
            Get
                Return CType(Me("CUDiagram_FluxRatioInformationShow"),Boolean)
            End Get
            Set
                Me("CUDiagram_FluxRatioInformationShow") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif, 8.25pt")>  _
        Public Property CUDiagram_FluxRatioInformationFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("CUDiagram_FluxRatioInformationFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("CUDiagram_FluxRatioInformationFont") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property CUDiagram_FluxRatioInformationFontColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("CUDiagram_FluxRatioInformationFontColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("CUDiagram_FluxRatioInformationFontColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property CUDiagram_MountingStreetDIVInformationShow() As Boolean
            Get
                Return CType(Me("CUDiagram_MountingStreetDIVInformationShow"),Boolean)
            End Get
            Set
                Me("CUDiagram_MountingStreetDIVInformationShow") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif, 8.25pt")>  _
        Public Property CUDiagram_MountingStreetDIVInformationFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("CUDiagram_MountingStreetDIVInformationFont"),Global.System.Drawing.Font)
            End Get
            Set
                Me("CUDiagram_MountingStreetDIVInformationFont") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property CUDiagram_MountingStreetDIVInformationColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("CUDiagram_MountingStreetDIVInformationColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("CUDiagram_MountingStreetDIVInformationColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("111, 111, 210")>  _
        Public Property CUDiagram_HouseLineColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("CUDiagram_HouseLineColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("CUDiagram_HouseLineColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("222, 222, 222")>  _
        Public Property CUDiagram_StreetLineColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("CUDiagram_StreetLineColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("CUDiagram_StreetLineColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property System_LicenseFilePath() As String
            Get
                Return CType(Me("System_LicenseFilePath"),String)
            End Get
            Set
                Me("System_LicenseFilePath") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Comparation_ShowAverage() As Boolean
            Get
                Return CType(Me("Comparation_ShowAverage"),Boolean)
            End Get
            Set
                Me("Comparation_ShowAverage") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Comparation_ShowSTDEV() As Boolean
            Get
                Return CType(Me("Comparation_ShowSTDEV"),Boolean)
            End Get
            Set
                Me("Comparation_ShowSTDEV") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Comparation_ShowSTDEVPercent() As Boolean
            Get
                Return CType(Me("Comparation_ShowSTDEVPercent"),Boolean)
            End Get
            Set
                Me("Comparation_ShowSTDEVPercent") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Comparation_ShowMAX() As Boolean
            Get
                Return CType(Me("Comparation_ShowMAX"),Boolean)
            End Get
            Set
                Me("Comparation_ShowMAX") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Comparation_ShowMIN() As Boolean
            Get
                Return CType(Me("Comparation_ShowMIN"),Boolean)
            End Get
            Set
                Me("Comparation_ShowMIN") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Comparation_ShowMAX_MIN() As Boolean
            Get
                Return CType(Me("Comparation_ShowMAX_MIN"),Boolean)
            End Get
            Set
                Me("Comparation_ShowMAX_MIN") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Comparation_ShowTotalFlux() As Boolean
            Get
                Return CType(Me("Comparation_ShowTotalFlux"),Boolean)
            End Get
            Set
                Me("Comparation_ShowTotalFlux") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Comparation_ShowDownFlux() As Boolean
            Get
                Return CType(Me("Comparation_ShowDownFlux"),Boolean)
            End Get
            Set
                Me("Comparation_ShowDownFlux") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Comparation_ShowUpFlux() As Boolean
            Get
                Return CType(Me("Comparation_ShowUpFlux"),Boolean)
            End Get
            Set
                Me("Comparation_ShowUpFlux") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Comparation_ShowMBCP() As Boolean
            Get
                Return CType(Me("Comparation_ShowMBCP"),Boolean)
            End Get
            Set
                Me("Comparation_ShowMBCP") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Comparation_ShowCBCP() As Boolean
            Get
                Return CType(Me("Comparation_ShowCBCP"),Boolean)
            End Get
            Set
                Me("Comparation_ShowCBCP") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Comparation_ShowZonalLumens() As Boolean
            Get
                Return CType(Me("Comparation_ShowZonalLumens"),Boolean)
            End Get
            Set
                Me("Comparation_ShowZonalLumens") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property KeywordsManager_DefaultKeywords() As String
            Get
                Return CType(Me("KeywordsManager_DefaultKeywords"),String)
            End Get
            Set
                Me("KeywordsManager_DefaultKeywords") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Properties_Default_AutoCorr_InputWatts_ToValue() As Double
            Get
                Return CType(Me("Properties_Default_AutoCorr_InputWatts_ToValue"),Double)
            End Get
            Set
                Me("Properties_Default_AutoCorr_InputWatts_ToValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Properties_Default_AutoCorr_InputWatts() As Boolean
            Get
                Return CType(Me("Properties_Default_AutoCorr_InputWatts"),Boolean)
            End Get
            Set
                Me("Properties_Default_AutoCorr_InputWatts") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Properties_Default_AutoCorr_ZenithCandela() As Boolean
            Get
                Return CType(Me("Properties_Default_AutoCorr_ZenithCandela"),Boolean)
            End Get
            Set
                Me("Properties_Default_AutoCorr_ZenithCandela") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Properties_Default_AutoCorr_NadirCandela() As Boolean
            Get
                Return CType(Me("Properties_Default_AutoCorr_NadirCandela"),Boolean)
            End Get
            Set
                Me("Properties_Default_AutoCorr_NadirCandela") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Properties_Default_AutoCorr_NumberOfLamps() As Boolean
            Get
                Return CType(Me("Properties_Default_AutoCorr_NumberOfLamps"),Boolean)
            End Get
            Set
                Me("Properties_Default_AutoCorr_NumberOfLamps") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Properties_Default_AutoCorr_NumberOfLamps_ToValue() As Integer
            Get
                Return CType(Me("Properties_Default_AutoCorr_NumberOfLamps_ToValue"),Integer)
            End Get
            Set
                Me("Properties_Default_AutoCorr_NumberOfLamps_ToValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Properties_Default_AutoCorr_CandellaMultiplier() As Boolean
            Get
                Return CType(Me("Properties_Default_AutoCorr_CandellaMultiplier"),Boolean)
            End Get
            Set
                Me("Properties_Default_AutoCorr_CandellaMultiplier") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Properties_Default_AutoCorr_CandellaMultiplier_ToValue() As Double
            Get
                Return CType(Me("Properties_Default_AutoCorr_CandellaMultiplier_ToValue"),Double)
            End Get
            Set
                Me("Properties_Default_AutoCorr_CandellaMultiplier_ToValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Properties_Default_AutoCorr_BallastFactor() As Boolean
            Get
                Return CType(Me("Properties_Default_AutoCorr_BallastFactor"),Boolean)
            End Get
            Set
                Me("Properties_Default_AutoCorr_BallastFactor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Properties_Default_AutoCorr_BallastFactor_ToValue() As Double
            Get
                Return CType(Me("Properties_Default_AutoCorr_BallastFactor_ToValue"),Double)
            End Get
            Set
                Me("Properties_Default_AutoCorr_BallastFactor_ToValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Properties_Default_AutoCorr_BallastLampFactor() As Boolean
            Get
                Return CType(Me("Properties_Default_AutoCorr_BallastLampFactor"),Boolean)
            End Get
            Set
                Me("Properties_Default_AutoCorr_BallastLampFactor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Properties_Default_AutoCorr_BallastLampFactor_ToValue() As Double
            Get
                Return CType(Me("Properties_Default_AutoCorr_BallastLampFactor_ToValue"),Double)
            End Get
            Set
                Me("Properties_Default_AutoCorr_BallastLampFactor_ToValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Properties_Default_TotalLumFlux_Round_ToValue() As Integer
            Get
                Return CType(Me("Properties_Default_TotalLumFlux_Round_ToValue"),Integer)
            End Get
            Set
                Me("Properties_Default_TotalLumFlux_Round_ToValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Properties_Default_DownLumFlux_Round_ToValue() As Integer
            Get
                Return CType(Me("Properties_Default_DownLumFlux_Round_ToValue"),Integer)
            End Get
            Set
                Me("Properties_Default_DownLumFlux_Round_ToValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Properties_Default_UpLumFlux_Round_ToValue() As Integer
            Get
                Return CType(Me("Properties_Default_UpLumFlux_Round_ToValue"),Integer)
            End Get
            Set
                Me("Properties_Default_UpLumFlux_Round_ToValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Properties_Default_CBCP_Round_ToValue() As Integer
            Get
                Return CType(Me("Properties_Default_CBCP_Round_ToValue"),Integer)
            End Get
            Set
                Me("Properties_Default_CBCP_Round_ToValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Properties_Default_ZonalLumensTable_Round_ToValue() As Integer
            Get
                Return CType(Me("Properties_Default_ZonalLumensTable_Round_ToValue"),Integer)
            End Get
            Set
                Me("Properties_Default_ZonalLumensTable_Round_ToValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Properties_Default_MBCP_Round_ToValue() As Integer
            Get
                Return CType(Me("Properties_Default_MBCP_Round_ToValue"),Integer)
            End Get
            Set
                Me("Properties_Default_MBCP_Round_ToValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Properties_Default_IntensityTable_Round_ToValue() As Integer
            Get
                Return CType(Me("Properties_Default_IntensityTable_Round_ToValue"),Integer)
            End Get
            Set
                Me("Properties_Default_IntensityTable_Round_ToValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AnglesAndLumens_InverseCalculation() As Boolean
            Get
                Return CType(Me("AnglesAndLumens_InverseCalculation"),Boolean)
            End Get
            Set
                Me("AnglesAndLumens_InverseCalculation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property AnglesAndLumens_TableView_Default() As Boolean
            Get
                Return CType(Me("AnglesAndLumens_TableView_Default"),Boolean)
            End Get
            Set
                Me("AnglesAndLumens_TableView_Default") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AnglesAndLumens_TableView_Advanced() As Boolean
            Get
                Return CType(Me("AnglesAndLumens_TableView_Advanced"),Boolean)
            End Get
            Set
                Me("AnglesAndLumens_TableView_Advanced") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property AnglesAndLumens_AngleCalculation_MBCP() As Boolean
            Get
                Return CType(Me("AnglesAndLumens_AngleCalculation_MBCP"),Boolean)
            End Get
            Set
                Me("AnglesAndLumens_AngleCalculation_MBCP") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property AnglesAndLumens_AngleCalculation_CBCP() As Boolean
            Get
                Return CType(Me("AnglesAndLumens_AngleCalculation_CBCP"),Boolean)
            End Get
            Set
                Me("AnglesAndLumens_AngleCalculation_CBCP") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ZonalLumensTable_TableView_Default() As Boolean
            Get
                Return CType(Me("ZonalLumensTable_TableView_Default"),Boolean)
            End Get
            Set
                Me("ZonalLumensTable_TableView_Default") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ZonalLumensTable_TableView_Advanced() As Boolean
            Get
                Return CType(Me("ZonalLumensTable_TableView_Advanced"),Boolean)
            End Get
            Set
                Me("ZonalLumensTable_TableView_Advanced") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property IntensityTable_TableView_Default() As Boolean
            Get
                Return CType(Me("IntensityTable_TableView_Default"),Boolean)
            End Get
            Set
                Me("IntensityTable_TableView_Default") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property IntensityTable_TableView_Advanced() As Boolean
            Get
                Return CType(Me("IntensityTable_TableView_Advanced"),Boolean)
            End Get
            Set
                Me("IntensityTable_TableView_Advanced") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property IntensityTable_TableValues_CD() As Boolean
            Get
                Return CType(Me("IntensityTable_TableValues_CD"),Boolean)
            End Get
            Set
                Me("IntensityTable_TableValues_CD") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property IntensityTable_TableValues_CDKLM() As Boolean
            Get
                Return CType(Me("IntensityTable_TableValues_CDKLM"),Boolean)
            End Get
            Set
                Me("IntensityTable_TableValues_CDKLM") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property CUDiagram_PictureBoxBackGroundColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("CUDiagram_PictureBoxBackGroundColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("CUDiagram_PictureBoxBackGroundColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property CUDiagram_MainLinesColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("CUDiagram_MainLinesColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("CUDiagram_MainLinesColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property PolarDiagram_Default_IntUnit_Cd() As Boolean
            Get
                Return CType(Me("PolarDiagram_Default_IntUnit_Cd"),Boolean)
            End Get
            Set
                Me("PolarDiagram_Default_IntUnit_Cd") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property PolarDiagram_Default_IntUnit_CdKlm() As Boolean
            Get
                Return CType(Me("PolarDiagram_Default_IntUnit_CdKlm"),Boolean)
            End Get
            Set
                Me("PolarDiagram_Default_IntUnit_CdKlm") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property PolarDiagram_DefaultColor_RotatedDiagram() As Global.System.Drawing.Color
            Get
                Return CType(Me("PolarDiagram_DefaultColor_RotatedDiagram"),Global.System.Drawing.Color)
            End Get
            Set
                Me("PolarDiagram_DefaultColor_RotatedDiagram") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CUDiagram_DiagramBackGroundColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("CUDiagram_DiagramBackGroundColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("CUDiagram_DiagramBackGroundColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property System_LicenseFile_Installed() As String
            Get
                Return CType(Me("System_LicenseFile_Installed"),String)
            End Get
            Set
                Me("System_LicenseFile_Installed") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Properties_Default_AutoCorr_NegativeIntensity() As Boolean
            Get
                Return CType(Me("Properties_Default_AutoCorr_NegativeIntensity"),Boolean)
            End Get
            Set
                Me("Properties_Default_AutoCorr_NegativeIntensity") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Properties_Default_AutoCorr_NegativeIntensity_ToValue() As Integer
            Get
                Return CType(Me("Properties_Default_AutoCorr_NegativeIntensity_ToValue"),Integer)
            End Get
            Set
                Me("Properties_Default_AutoCorr_NegativeIntensity_ToValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property System_NewInstall() As Boolean
            Get
                Return CType(Me("System_NewInstall"),Boolean)
            End Get
            Set
                Me("System_NewInstall") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property LicenseVersion() As String
            Get
                Return CType(Me("LicenseVersion"),String)
            End Get
            Set
                Me("LicenseVersion") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property update_check_last_date() As Date
            Get
                Return CType(Me("update_check_last_date"),Date)
            End Get
            Set
                Me("update_check_last_date") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property update_check_interval_property() As Integer
            Get
                Return CType(Me("update_check_interval_property"),Integer)
            End Get
            Set
                Me("update_check_interval_property") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property RoadwayIsoluxDiagram_MH() As Integer
            Get
                Return CType(Me("RoadwayIsoluxDiagram_MH"),Integer)
            End Get
            Set
                Me("RoadwayIsoluxDiagram_MH") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("m")>  _
        Public Property RoadwayIsoluxDiagram_unitOfMH() As String
            Get
                Return CType(Me("RoadwayIsoluxDiagram_unitOfMH"),String)
            End Get
            Set
                Me("RoadwayIsoluxDiagram_unitOfMH") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property RoadwayIsoluxDiagram_rangeOfMH() As Integer
            Get
                Return CType(Me("RoadwayIsoluxDiagram_rangeOfMH"),Integer)
            End Get
            Set
                Me("RoadwayIsoluxDiagram_rangeOfMH") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property RoadwayIsoluxDiagram_showPositionOfMBCP() As Boolean
            Get
                Return CType(Me("RoadwayIsoluxDiagram_showPositionOfMBCP"),Boolean)
            End Get
            Set
                Me("RoadwayIsoluxDiagram_showPositionOfMBCP") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property RoadwayIsoluxDiagram_bgColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("RoadwayIsoluxDiagram_bgColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("RoadwayIsoluxDiagram_bgColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RoadwayIsoluxDiagram_bgDiagramColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("RoadwayIsoluxDiagram_bgDiagramColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("RoadwayIsoluxDiagram_bgDiagramColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property RoadwayIsoluxDiagram_diagramFrameColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("RoadwayIsoluxDiagram_diagramFrameColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("RoadwayIsoluxDiagram_diagramFrameColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gray")>  _
        Public Property RoadwayIsoluxDiagram_subLineColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("RoadwayIsoluxDiagram_subLineColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("RoadwayIsoluxDiagram_subLineColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gray")>  _
        Public Property RoadwayIsoluxDiagram_mainLineColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("RoadwayIsoluxDiagram_mainLineColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("RoadwayIsoluxDiagram_mainLineColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property RoadwayIsoluxDiagram_fontColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("RoadwayIsoluxDiagram_fontColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("RoadwayIsoluxDiagram_fontColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Arial, 8.25pt")>  _
        Public Property RoadwayIsoluxDiagram_fontStyle() As Global.System.Drawing.Font
            Get
                Return CType(Me("RoadwayIsoluxDiagram_fontStyle"),Global.System.Drawing.Font)
            End Get
            Set
                Me("RoadwayIsoluxDiagram_fontStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("[0.1,0.2,0.5,1.0,2.0,5.0,10,20,50]")>  _
        Public Property RoadwayIsoluxDiagram_contourLines() As String
            Get
                Return CType(Me("RoadwayIsoluxDiagram_contourLines"),String)
            End Get
            Set
                Me("RoadwayIsoluxDiagram_contourLines") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("['#ffcf1d1d','#ffbe212e','#ffae253f','#ff9d284c','#ff8c2c60','#f"& _ 
            "f7c3071','#ff6b3482','#ff5a3792','#ff4a3ba3','#ff393fb4']")>  _
        Public Property RoadwayIsoluxDiagram_contourLineColors() As String
            Get
                Return CType(Me("RoadwayIsoluxDiagram_contourLineColors"),String)
            End Get
            Set
                Me("RoadwayIsoluxDiagram_contourLineColors") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Red")>  _
        Public Property RoadwayIsoluxDiagram_MBCPColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("RoadwayIsoluxDiagram_MBCPColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("RoadwayIsoluxDiagram_MBCPColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property RoadwayIsoluxDiagramProperty_showHouseAndStreetSide() As Boolean
            Get
                Return CType(Me("RoadwayIsoluxDiagramProperty_showHouseAndStreetSide"),Boolean)
            End Get
            Set
                Me("RoadwayIsoluxDiagramProperty_showHouseAndStreetSide") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ProductKey() As String
            Get
                Return CType(Me("ProductKey"),String)
            End Get
            Set
                Me("ProductKey") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property LicenseFileContent() As String
            Get
                Return CType(Me("LicenseFileContent"),String)
            End Get
            Set
                Me("LicenseFileContent") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.Garremex.My.MySettings
            Get
                Return Global.Garremex.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
