' Holds user-scoped preferences as typed properties backed by the
' System.Configuration.ApplicationSettingsBase store, and exposes one shared instance through
' My.Settings. Each property reads and writes a named slot through the base class indexer. When no
' stored value exists, the default comes from the property's attribute string. The module at the
' end forwards to MySettings.Default, so every caller of My.Settings shares one object and sees
' each other's changes. Because the settings are user-scoped, edits made through the setters stay
' in memory until Save is called on that instance.
Namespace My

    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "11.0.0.0")> _
    Partial Friend NotInheritable Class MySettings
        Inherits System.Configuration.ApplicationSettingsBase

        ''' <summary>
        ''' Built once when the class is first touched. Synchronized wraps the new instance so that
        ''' concurrent reads and writes from several threads are serialized through the base class.
        ''' </summary>
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        ''' <summary>
        ''' Returns the same wrapped instance every time, so values set through one reference are
        ''' visible through all others.
        ''' </summary>
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ''' <summary>
        ''' The DefaultSettingValueAttribute text is converted to the property type when no user
        ''' value is stored, so "True" here yields a Boolean True on first run.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property FAAC_VBR() As Boolean
            Get
                ' The key string must match the property name exactly. A mismatch makes the base
                ' indexer throw a SettingsPropertyNotFoundException rather than return a default.
                Return CType(Me("FAAC_VBR"),Boolean)
            End Get
            Set
                ' Assigning through the indexer raises SettingChanging before the value is stored,
                ' and a handler that sets Cancel keeps the old value. PropertyChanged follows when
                ' the change goes through.
                Me("FAAC_VBR") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property FAAC_ABR() As Boolean
            Get
                Return CType(Me("FAAC_ABR"),Boolean)
            End Get
            Set
                Me("FAAC_ABR") = value
            End Set
        End Property

        ''' <summary>
        ''' Integer defaults parse the same way, so "1" becomes 1 here and "100" on the next
        ''' property becomes 100.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property FAAC_Header() As Integer
            Get
                Return CType(Me("FAAC_Header"),Integer)
            End Get
            Set
                Me("FAAC_Header") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property FAAC_VBRBitrate() As Integer
            Get
                Return CType(Me("FAAC_VBRBitrate"),Integer)
            End Get
            Set
                Me("FAAC_VBRBitrate") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("192")>  _
        Public Property FAAC_ABRBitrate() As Integer
            Get
                Return CType(Me("FAAC_ABRBitrate"),Integer)
            End Get
            Set
                Me("FAAC_ABRBitrate") = value
            End Set
        End Property

        ''' <summary>
        ''' Declared as Long, while the FAAC numbers above are Integer. Code reading these must use
        ''' a Long target or accept a narrowing conversion.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property QAAC_Mode() As Long
            Get
                Return CType(Me("QAAC_Mode"),Long)
            End Get
            Set
                Me("QAAC_Mode") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property QAAC_EncodingQuality() As Long
            Get
                Return CType(Me("QAAC_EncodingQuality"),Long)
            End Get
            Set
                Me("QAAC_EncodingQuality") = value
            End Set
        End Property

        ''' <summary>
        ''' The key "QAAV_TVBR_Bitrate" must stay spelled the same in the getter, the setter and the
        ''' property name, since stored user values are looked up by this exact string.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64")>  _
        Public Property QAAV_TVBR_Bitrate() As Long
            Get
                Return CType(Me("QAAV_TVBR_Bitrate"),Long)
            End Get
            Set
                Me("QAAV_TVBR_Bitrate") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("80")>  _
        Public Property QAAC_Bitrate() As Long
            Get
                Return CType(Me("QAAC_Bitrate"),Long)
            End Get
            Set
                Me("QAAC_Bitrate") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property QAAC_HE_AAC() As Boolean
            Get
                Return CType(Me("QAAC_HE_AAC"),Boolean)
            End Get
            Set
                Me("QAAC_HE_AAC") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    ''' <summary>
    ''' HideModuleName lets callers write My.Settings instead of naming the module.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.addins.beltalix.My.MySettings
            Get
                ' Returns the shared instance from MySettings rather than creating a new one, so
                ' all My.Settings access goes through the synchronized wrapper.
                Return Global.addins.beltalix.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
