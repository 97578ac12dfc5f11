<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "8.0.0.0")>  _
Friend NotInheritable Class SetStyle
    Inherits Global.GalvaLin.Impostazioni
    
    Private Shared defaultInstance As SetStyle = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New SetStyle()),SetStyle)
    
    Public Shared ReadOnly Property [Default]() As SetStyle
        Get
            Return defaultInstance
        End Get
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("LemonChiffon")>  _
    Public Property ColorPanel() As Global.System.Drawing.Color
        Get
            Return CType(Me("ColorPanel"),Global.System.Drawing.Color)
        End Get
        Set
            Me("ColorPanel") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Ivory")>  _
    Public Property ColorListView() As Global.System.Drawing.Color
        Get
            Return CType(Me("ColorListView"),Global.System.Drawing.Color)
        End Get
        Set
            Me("ColorListView") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Gold")>  _
    Public Property ColorToucSelect() As Global.System.Drawing.Color
        Get
            Return CType(Me("ColorToucSelect"),Global.System.Drawing.Color)
        End Get
        Set
            Me("ColorToucSelect") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Yellow")>  _
    Public Property ClButton() As Global.System.Drawing.Color
        Get
            Return CType(Me("ClButton"),Global.System.Drawing.Color)
        End Get
        Set
            Me("ClButton") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("255, 158, 30")>  _
    Public Property ClButtOver() As Global.System.Drawing.Color
        Get
            Return CType(Me("ClButtOver"),Global.System.Drawing.Color)
        End Get
        Set
            Me("ClButtOver") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Gold")>  _
    Public Property ClButtBorder() As Global.System.Drawing.Color
        Get
            Return CType(Me("ClButtBorder"),Global.System.Drawing.Color)
        End Get
        Set
            Me("ClButtBorder") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("PaleGoldenrod")>  _
    Public Property SplitContainer() As Global.System.Drawing.Color
        Get
            Return CType(Me("SplitContainer"),Global.System.Drawing.Color)
        End Get
        Set
            Me("SplitContainer") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("PaleGoldenrod")>  _
    Public Property BonusPaneCorpo() As Global.System.Drawing.Color
        Get
            Return CType(Me("BonusPaneCorpo"),Global.System.Drawing.Color)
        End Get
        Set
            Me("BonusPaneCorpo") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("ActiveCaption")>  _
    Public Property BonusPaneTestataLow() As Global.System.Drawing.Color
        Get
            Return CType(Me("BonusPaneTestataLow"),Global.System.Drawing.Color)
        End Get
        Set
            Me("BonusPaneTestataLow") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("GradientActiveCaption")>  _
    Public Property BonusPaneTestataHight() As Global.System.Drawing.Color
        Get
            Return CType(Me("BonusPaneTestataHight"),Global.System.Drawing.Color)
        End Get
        Set
            Me("BonusPaneTestataHight") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("ActiveCaptionText")>  _
    Public Property BonusPaneTestataForeColor() As Global.System.Drawing.Color
        Get
            Return CType(Me("BonusPaneTestataForeColor"),Global.System.Drawing.Color)
        End Get
        Set
            Me("BonusPaneTestataForeColor") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("InactiveCaptionText")>  _
    Public Property BonusPaneTestataForeColorInactive() As Global.System.Drawing.Color
        Get
            Return CType(Me("BonusPaneTestataForeColorInactive"),Global.System.Drawing.Color)
        End Get
        Set
            Me("BonusPaneTestataForeColorInactive") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Khaki")>  _
    Public Property BonusPaneLabel() As Global.System.Drawing.Color
        Get
            Return CType(Me("BonusPaneLabel"),Global.System.Drawing.Color)
        End Get
        Set
            Me("BonusPaneLabel") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Goldenrod")>  _
    Public Property BorderColor() As Global.System.Drawing.Color
        Get
            Return CType(Me("BorderColor"),Global.System.Drawing.Color)
        End Get
        Set
            Me("BorderColor") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif, 9.75pt")>  _
    Public Property FontTxt() As Global.System.Drawing.Font
        Get
            Return CType(Me("FontTxt"),Global.System.Drawing.Font)
        End Get
        Set
            Me("FontTxt") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Ivory")>  _
    Public Property BackColorTxtBox() As Global.System.Drawing.Color
        Get
            Return CType(Me("BackColorTxtBox"),Global.System.Drawing.Color)
        End Get
        Set
            Me("BackColorTxtBox") = value
        End Set
    End Property
End Class
