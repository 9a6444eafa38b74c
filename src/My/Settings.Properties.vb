
Namespace My
Partial Friend NotInheritable Class MySettings
    Inherits Global.System.Configuration.ApplicationSettingsBase
    
    ''' <summary>
    ''' User-scoped, so the value can be changed and saved at run time. The default "2" is text, and
    ''' the tests expect it to show the same colour as the PictureBoxBW swatch.
    ''' </summary>
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
    Public Property CalculatorBckG() As String
        Get
            ' Each getter reads the base-class indexer by the same key as its setter. The key has
            ' to match the setting's name, or ApplicationSettingsBase cannot find it.
            Return CType(Me("CalculatorBckG"),String)
        End Get
        Set
            ' Setting only changes the value in memory. Save writes it to the user's store and
            ' Reload throws it away again; the tests depend on both.
            Me("CalculatorBckG") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
    Public Property ButtonsBckG() As String
        Get
            Return CType(Me("ButtonsBckG"),String)
        End Get
        Set
            Me("ButtonsBckG") = value
        End Set
    End Property
    
    ''' <summary>
    ''' Kept as text, not a number, so whoever reads it must parse it. The default has a comma, so
    ''' the parsed value depends on the current culture's decimal separator.
    ''' </summary>
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("1936,27")>  _
    Public Property ConversionVal() As String
        Get
            Return CType(Me("ConversionVal"),String)
        End Get
        Set
            Me("ConversionVal") = value
        End Set
    End Property
    
    ''' <summary>
    ''' Holds a short code such as "EN", "IT" or "FR", as the tests read it back, not the language
    ''' name that the Settings dialog shows.
    ''' </summary>
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("EN")>  _
    Public Property Language() As String
        Get
            Return CType(Me("Language"),String)
        End Get
        Set
            Me("Language") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property LastChanged() As String
        Get
            Return CType(Me("LastChanged"),String)
        End Get
        Set
            Me("LastChanged") = value
        End Set
    End Property
    
    ''' <summary>
    ''' The settings system's type conversion turns the default text into a Font when the value is
    ''' first read.
    ''' </summary>
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Arial, 9.75pt")>  _
    Public Property Fonts() As Global.System.Drawing.Font
        Get
            Return CType(Me("Fonts"),Global.System.Drawing.Font)
        End Get
        Set
            Me("Fonts") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property SplshOnEx() As Boolean
        Get
            Return CType(Me("SplshOnEx"),Boolean)
        End Get
        Set
            Me("SplshOnEx") = value
        End Set
    End Property
End Class
End Namespace
