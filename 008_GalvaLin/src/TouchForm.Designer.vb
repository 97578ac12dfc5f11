<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "8.0.0.0")>  _
Public NotInheritable Class TouchForm
    Inherits Global.GalvaLin.Impostazioni
    
    Private Shared defaultInstance As TouchForm = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New TouchForm()),TouchForm)
    
    Public Shared ReadOnly Property [Default]() As TouchForm
        Get
            Return defaultInstance
        End Get
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("ImgTouch")>  _
    Public Property PathImg() As String
        Get
            Return CType(Me("PathImg"),String)
        End Get
        Set
            Me("PathImg") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("80")>  _
    Public Property TCImgSize() As String
        Get
            Return CType(Me("TCImgSize"),String)
        End Get
        Set
            Me("TCImgSize") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property Maximize() As Boolean
        Get
            Return CType(Me("Maximize"),Boolean)
        End Get
        Set
            Me("Maximize") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property TotImpOperatori() As Boolean
        Get
            Return CType(Me("TotImpOperatori"),Boolean)
        End Get
        Set
            Me("TotImpOperatori") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
    Public Property ColorDisplaySfondo() As Global.System.Drawing.Color
        Get
            Return CType(Me("ColorDisplaySfondo"),Global.System.Drawing.Color)
        End Get
        Set
            Me("ColorDisplaySfondo") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Lime")>  _
    Public Property ColorDisplayFore() As Global.System.Drawing.Color
        Get
            Return CType(Me("ColorDisplayFore"),Global.System.Drawing.Color)
        End Get
        Set
            Me("ColorDisplayFore") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Yellow")>  _
    Public Property ColorDesc() As Global.System.Drawing.Color
        Get
            Return CType(Me("ColorDesc"),Global.System.Drawing.Color)
        End Get
        Set
            Me("ColorDesc") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property NascondiTotTransazioni() As Boolean
        Get
            Return CType(Me("NascondiTotTransazioni"),Boolean)
        End Get
        Set
            Me("NascondiTotTransazioni") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property PulsanteVirgola() As Boolean
        Get
            Return CType(Me("PulsanteVirgola"),Boolean)
        End Get
        Set
            Me("PulsanteVirgola") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property TastieraInResto() As Boolean
        Get
            Return CType(Me("TastieraInResto"),Boolean)
        End Get
        Set
            Me("TastieraInResto") = value
        End Set
    End Property
End Class
