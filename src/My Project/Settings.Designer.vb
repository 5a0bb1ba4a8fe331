Option Strict On
Option Explicit On

Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "17.0.0.0"),
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property AppExpired17() As Boolean
            Get
                Return CType(Me("AppExpired17"), Boolean)
            End Get
            Set(value As Boolean)
                Me("AppExpired17") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property Col1Width() As Integer
            Get
                Return CType(Me("Col1Width"), Integer)
            End Get
            Set(value As Integer)
                Me("Col1Width") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("140")>
        Public Property ColOutputsWidth() As Integer
            Get
                Return CType(Me("ColOutputsWidth"), Integer)
            End Get
            Set(value As Integer)
                Me("ColOutputsWidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property ColormatrixConversion() As Integer
            Get
                Return CType(Me("ColormatrixConversion"), Integer)
            End Get
            Set(value As Integer)
                Me("ColormatrixConversion") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property CustomerEmail() As String
            Get
                Return CType(Me("CustomerEmail"), String)
            End Get
            Set(value As String)
                Me("CustomerEmail") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property CustomerFullname() As String
            Get
                Return CType(Me("CustomerFullname"), String)
            End Get
            Set(value As String)
                Me("CustomerFullname") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property CustomerLicense() As String
            Get
                Return CType(Me("CustomerLicense"), String)
            End Get
            Set(value As String)
                Me("CustomerLicense") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property LastFormHeight() As Integer
            Get
                Return CType(Me("LastFormHeight"), Integer)
            End Get
            Set(value As Integer)
                Me("LastFormHeight") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property LastFormWidth() As Integer
            Get
                Return CType(Me("LastFormWidth"), Integer)
            End Get
            Set(value As Integer)
                Me("LastFormWidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property LastLeft() As Integer
            Get
                Return CType(Me("LastLeft"), Integer)
            End Get
            Set(value As Integer)
                Me("LastLeft") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property LastPathAdded() As String
            Get
                Return CType(Me("LastPathAdded"), String)
            End Get
            Set(value As String)
                Me("LastPathAdded") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property LastPreset1() As String
            Get
                Return CType(Me("LastPreset1"), String)
            End Get
            Set(value As String)
                Me("LastPreset1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property LastTop() As Integer
            Get
                Return CType(Me("LastTop"), Integer)
            End Get
            Set(value As Integer)
                Me("LastTop") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property RAWCol1Width() As Integer
            Get
                Return CType(Me("RAWCol1Width"), Integer)
            End Get
            Set(value As Integer)
                Me("RAWCol1Width") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property RAWColorspace() As Integer
            Get
                Return CType(Me("RAWColorspace"), Integer)
            End Get
            Set(value As Integer)
                Me("RAWColorspace") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("1")>
        Public Property RAWCores() As Integer
            Get
                Return CType(Me("RAWCores"), Integer)
            End Get
            Set(value As Integer)
                Me("RAWCores") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("24")>
        Public Property RAWDefaultFramerate() As Double
            Get
                Return CType(Me("RAWDefaultFramerate"), Double)
            End Get
            Set(value As Double)
                Me("RAWDefaultFramerate") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property RAWDeleteSources() As Boolean
            Get
                Return CType(Me("RAWDeleteSources"), Boolean)
            End Get
            Set(value As Boolean)
                Me("RAWDeleteSources") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property RAWLastFormHeight() As Integer
            Get
                Return CType(Me("RAWLastFormHeight"), Integer)
            End Get
            Set(value As Integer)
                Me("RAWLastFormHeight") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property RAWLastFormWidth() As Integer
            Get
                Return CType(Me("RAWLastFormWidth"), Integer)
            End Get
            Set(value As Integer)
                Me("RAWLastFormWidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property RAWLastLeft() As Integer
            Get
                Return CType(Me("RAWLastLeft"), Integer)
            End Get
            Set(value As Integer)
                Me("RAWLastLeft") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property RAWLastPathAdded() As String
            Get
                Return CType(Me("RAWLastPathAdded"), String)
            End Get
            Set(value As String)
                Me("RAWLastPathAdded") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property RAWLastTop() As Integer
            Get
                Return CType(Me("RAWLastTop"), Integer)
            End Get
            Set(value As Integer)
                Me("RAWLastTop") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property RAWPathSpecific() As String
            Get
                Return CType(Me("RAWPathSpecific"), String)
            End Get
            Set(value As String)
                Me("RAWPathSpecific") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property RAWPostAction() As Integer
            Get
                Return CType(Me("RAWPostAction"), Integer)
            End Get
            Set(value As Integer)
                Me("RAWPostAction") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("1")>
        Public Property RAW_H() As Decimal
            Get
                Return CType(Me("RAW_H"), Decimal)
            End Get
            Set(value As Decimal)
                Me("RAW_H") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property RAW_Interpolation() As Integer
            Get
                Return CType(Me("RAW_Interpolation"), Integer)
            End Get
            Set(value As Integer)
                Me("RAW_Interpolation") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property RAW_WB_DDL() As Integer
            Get
                Return CType(Me("RAW_WB_DDL"), Integer)
            End Get
            Set(value As Integer)
                Me("RAW_WB_DDL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("5")>
        Public Property RAW_b() As Decimal
            Get
                Return CType(Me("RAW_b"), Decimal)
            End Get
            Set(value As Decimal)
                Me("RAW_b") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property RAW_g() As Integer
            Get
                Return CType(Me("RAW_g"), Integer)
            End Get
            Set(value As Integer)
                Me("RAW_g") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("1.8")>
        Public ReadOnly Property Version() As String
            Get
                Return CType(Me("Version"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public ReadOnly Property VersionPremium() As Short
            Get
                Return CType(Me("VersionPremium"), Short)
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property VersionPremiumIsValid() As Boolean
            Get
                Return CType(Me("VersionPremiumIsValid"), Boolean)
            End Get
            Set(value As Boolean)
                Me("VersionPremiumIsValid") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property VersionPremiumLicense() As String
            Get
                Return CType(Me("VersionPremiumLicense"), String)
            End Get
            Set(value As String)
                Me("VersionPremiumLicense") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property chkCineform() As String
            Get
                Return CType(Me("chkCineform"), String)
            End Get
            Set(value As String)
                Me("chkCineform") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property chk_4() As Boolean
            Get
                Return CType(Me("chk_4"), Boolean)
            End Get
            Set(value As Boolean)
                Me("chk_4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property chk_d() As Boolean
            Get
                Return CType(Me("chk_d"), Boolean)
            End Get
            Set(value As Boolean)
                Me("chk_d") = value
            End Set
        End Property

    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>
        Friend ReadOnly Property Settings() As Global.Dalritec.My.MySettings
            Get
                Return Global.Dalritec.My.MySettings.Default
            End Get
        End Property
    End Module

End Namespace
