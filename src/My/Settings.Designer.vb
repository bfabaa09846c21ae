Option Strict On
Option Explicit On


Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "10.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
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
        
        Public Sub New()
            If ShouldUpgrade Then
                Upgrade()
                ShouldUpgrade = False
                ' Under Mono, Save writes a setting still at its unset default as empty; setting each one keeps it.
                For Each p As Global.System.Configuration.SettingsProperty In Properties : Me(p.Name) = Me(p.Name) : Next
                Save()
            End If
        End Sub
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("total")>  _
        Public Property OverallTotalToken() As String
            Get
                Return CType(Me("OverallTotalToken"),String)
            End Get
            Set
                Me("OverallTotalToken") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("reportscount")>  _
        Public Property ReportsCountToken() As String
            Get
                Return CType(Me("ReportsCountToken"),String)
            End Get
            Set
                Me("ReportsCountToken") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("mm")>  _
        Public Property mmiLevelToken() As String
            Get
                Return CType(Me("mmiLevelToken"),String)
            End Get
            Set
                Me("mmiLevelToken") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("mmmin")>  _
        Public Property mmiMinLevelToken() As String
            Get
                Return CType(Me("mmiMinLevelToken"),String)
            End Get
            Set
                Me("mmiMinLevelToken") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("count")>  _
        Public Property feltCountToken() As String
            Get
                Return CType(Me("feltCountToken"),String)
            End Get
            Set
                Me("feltCountToken") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("place")>  _
        Public Property placeNameToken() As String
            Get
                Return CType(Me("placeNameToken"),String)
            End Get
            Set
                Me("placeNameToken") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("id")>  _
        Public Property elementSeparatorToken() As String
            Get
                Return CType(Me("elementSeparatorToken"),String)
            End Get
            Set
                Me("elementSeparatorToken") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property outputStyleValue() As Short
            Get
                Return CType(Me("outputStyleValue"),Short)
            End Get
            Set
                Me("outputStyleValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property OATotalFlag() As Boolean
            Get
                Return CType(Me("OATotalFlag"),Boolean)
            End Get
            Set
                Me("OATotalFlag") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property RepCountsFlag() As Boolean
            Get
                Return CType(Me("RepCountsFlag"),Boolean)
            End Get
            Set
                Me("RepCountsFlag") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property LevelFlagMM() As Boolean
            Get
                Return CType(Me("LevelFlagMM"),Boolean)
            End Get
            Set
                Me("LevelFlagMM") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property MinLevelFlagMM() As Boolean
            Get
                Return CType(Me("MinLevelFlagMM"),Boolean)
            End Get
            Set
                Me("MinLevelFlagMM") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property CountFeltFlag() As Boolean
            Get
                Return CType(Me("CountFeltFlag"),Boolean)
            End Get
            Set
                Me("CountFeltFlag") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property PlaceNameFlag() As Boolean
            Get
                Return CType(Me("PlaceNameFlag"),Boolean)
            End Get
            Set
                Me("PlaceNameFlag") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property CIBracketsFlag() As Boolean
            Get
                Return CType(Me("CIBracketsFlag"),Boolean)
            End Get
            Set
                Me("CIBracketsFlag") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property SuppressPlaceTokenFlag() As Boolean
            Get
                Return CType(Me("SuppressPlaceTokenFlag"),Boolean)
            End Get
            Set
                Me("SuppressPlaceTokenFlag") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property PlaceGeometryFlag() As Boolean
            Get
                Return CType(Me("PlaceGeometryFlag"),Boolean)
            End Get
            Set
                Me("PlaceGeometryFlag") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property SingleLinePlaceFlag() As Boolean
            Get
                Return CType(Me("SingleLinePlaceFlag"),Boolean)
            End Get
            Set
                Me("SingleLinePlaceFlag") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property CreateCSVFlag() As Boolean
            Get
                Return CType(Me("CreateCSVFlag"),Boolean)
            End Get
            Set
                Me("CreateCSVFlag") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Instrumental")>  _
        Public Property MM01Code() As String
            Get
                Return CType(Me("MM01Code"),String)
            End Get
            Set
                Me("MM01Code") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Weak")>  _
        Public Property MM02Code() As String
            Get
                Return CType(Me("MM02Code"),String)
            End Get
            Set
                Me("MM02Code") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Slight")>  _
        Public Property MM03Code() As String
            Get
                Return CType(Me("MM03Code"),String)
            End Get
            Set
                Me("MM03Code") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Moderate")>  _
        Public Property MM04Code() As String
            Get
                Return CType(Me("MM04Code"),String)
            End Get
            Set
                Me("MM04Code") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Rather Strong")>  _
        Public Property MM05Code() As String
            Get
                Return CType(Me("MM05Code"),String)
            End Get
            Set
                Me("MM05Code") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Strong")>  _
        Public Property MM06Code() As String
            Get
                Return CType(Me("MM06Code"),String)
            End Get
            Set
                Me("MM06Code") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Very Strong")>  _
        Public Property MM07Code() As String
            Get
                Return CType(Me("MM07Code"),String)
            End Get
            Set
                Me("MM07Code") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Destructive")>  _
        Public Property MM08Code() As String
            Get
                Return CType(Me("MM08Code"),String)
            End Get
            Set
                Me("MM08Code") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Violent")>  _
        Public Property MM09Code() As String
            Get
                Return CType(Me("MM09Code"),String)
            End Get
            Set
                Me("MM09Code") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Intense")>  _
        Public Property MM10Code() As String
            Get
                Return CType(Me("MM10Code"),String)
            End Get
            Set
                Me("MM10Code") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Extreme")>  _
        Public Property MM11Code() As String
            Get
                Return CType(Me("MM11Code"),String)
            End Get
            Set
                Me("MM11Code") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Cataclysmic")>  _
        Public Property MM12Code() As String
            Get
                Return CType(Me("MM12Code"),String)
            End Get
            Set
                Me("MM12Code") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ShouldUpgrade() As Boolean
            Get
                Return CType(Me("ShouldUpgrade"),Boolean)
            End Get
            Set
                Me("ShouldUpgrade") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property SBCategories() As Boolean
            Get
                Return CType(Me("SBCategories"),Boolean)
            End Get
            Set
                Me("SBCategories") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property WebIcon01() As String
            Get
                Return CType(Me("WebIcon01"),String)
            End Get
            Set
                Me("WebIcon01") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property WebIcon02() As String
            Get
                Return CType(Me("WebIcon02"),String)
            End Get
            Set
                Me("WebIcon02") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property WebIcon03() As String
            Get
                Return CType(Me("WebIcon03"),String)
            End Get
            Set
                Me("WebIcon03") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property WebIcon04() As String
            Get
                Return CType(Me("WebIcon04"),String)
            End Get
            Set
                Me("WebIcon04") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property WebIcon05() As String
            Get
                Return CType(Me("WebIcon05"),String)
            End Get
            Set
                Me("WebIcon05") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property WebIcon06() As String
            Get
                Return CType(Me("WebIcon06"),String)
            End Get
            Set
                Me("WebIcon06") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property WebIcon07() As String
            Get
                Return CType(Me("WebIcon07"),String)
            End Get
            Set
                Me("WebIcon07") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property WebIcon08() As String
            Get
                Return CType(Me("WebIcon08"),String)
            End Get
            Set
                Me("WebIcon08") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property WebIcon09() As String
            Get
                Return CType(Me("WebIcon09"),String)
            End Get
            Set
                Me("WebIcon09") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property WebIcon10() As String
            Get
                Return CType(Me("WebIcon10"),String)
            End Get
            Set
                Me("WebIcon10") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property WebIcon11() As String
            Get
                Return CType(Me("WebIcon11"),String)
            End Get
            Set
                Me("WebIcon11") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property WebIcon12() As String
            Get
                Return CType(Me("WebIcon12"),String)
            End Get
            Set
                Me("WebIcon12") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property FeltOnlyTicked() As Boolean
            Get
                Return CType(Me("FeltOnlyTicked"),Boolean)
            End Get
            Set
                Me("FeltOnlyTicked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property DBMulti() As Boolean
            Get
                Return CType(Me("DBMulti"),Boolean)
            End Get
            Set
                Me("DBMulti") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Felt Reports")>  _
        Public Property ReportHeading() As String
            Get
                Return CType(Me("ReportHeading"),String)
            End Get
            Set
                Me("ReportHeading") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property HTMLHeading() As Boolean
            Get
                Return CType(Me("HTMLHeading"),Boolean)
            End Get
            Set
                Me("HTMLHeading") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property HTMLHeadOption() As Short
            Get
                Return CType(Me("HTMLHeadOption"),Short)
            End Get
            Set
                Me("HTMLHeadOption") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property HeadBold() As Boolean
            Get
                Return CType(Me("HeadBold"),Boolean)
            End Get
            Set
                Me("HeadBold") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property HeadItalic() As Boolean
            Get
                Return CType(Me("HeadItalic"),Boolean)
            End Get
            Set
                Me("HeadItalic") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property HeadUnderline() As Boolean
            Get
                Return CType(Me("HeadUnderline"),Boolean)
            End Get
            Set
                Me("HeadUnderline") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property HeadSized() As Boolean
            Get
                Return CType(Me("HeadSized"),Boolean)
            End Get
            Set
                Me("HeadSized") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property HeadPercent() As Decimal
            Get
                Return CType(Me("HeadPercent"),Decimal)
            End Get
            Set
                Me("HeadPercent") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property HeadFontColour() As Global.System.Drawing.Color
            Get
                Return CType(Me("HeadFontColour"),Global.System.Drawing.Color)
            End Get
            Set
                Me("HeadFontColour") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property HTMLID() As Boolean
            Get
                Return CType(Me("HTMLID"),Boolean)
            End Get
            Set
                Me("HTMLID") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property HTMLIDOption() As Short
            Get
                Return CType(Me("HTMLIDOption"),Short)
            End Get
            Set
                Me("HTMLIDOption") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property IDBold() As Boolean
            Get
                Return CType(Me("IDBold"),Boolean)
            End Get
            Set
                Me("IDBold") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property IDItalic() As Boolean
            Get
                Return CType(Me("IDItalic"),Boolean)
            End Get
            Set
                Me("IDItalic") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property IDUnderline() As Boolean
            Get
                Return CType(Me("IDUnderline"),Boolean)
            End Get
            Set
                Me("IDUnderline") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property IDSized() As Boolean
            Get
                Return CType(Me("IDSized"),Boolean)
            End Get
            Set
                Me("IDSized") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property IDPercent() As Decimal
            Get
                Return CType(Me("IDPercent"),Decimal)
            End Get
            Set
                Me("IDPercent") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property IDFontColour() As Global.System.Drawing.Color
            Get
                Return CType(Me("IDFontColour"),Global.System.Drawing.Color)
            End Get
            Set
                Me("IDFontColour") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property EventSepStyle() As Short
            Get
                Return CType(Me("EventSepStyle"),Short)
            End Get
            Set
                Me("EventSepStyle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property EventSepNumLines() As Short
            Get
                Return CType(Me("EventSepNumLines"),Short)
            End Get
            Set
                Me("EventSepNumLines") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("50")>  _
        Public Property HRNumCharacters() As Decimal
            Get
                Return CType(Me("HRNumCharacters"),Decimal)
            End Get
            Set
                Me("HRNumCharacters") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("_")>  _
        Public Property HRCharacter() As String
            Get
                Return CType(Me("HRCharacter"),String)
            End Get
            Set
                Me("HRCharacter") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property NoParaFirstBlock() As Boolean
            Get
                Return CType(Me("NoParaFirstBlock"),Boolean)
            End Get
            Set
                Me("NoParaFirstBlock") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property ParagraphMarkers() As Boolean
            Get
                Return CType(Me("ParagraphMarkers"),Boolean)
            End Get
            Set
                Me("ParagraphMarkers") = value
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
        Friend ReadOnly Property Settings() As Global.MelraRen.My.MySettings
            Get
                Return Global.MelraRen.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
