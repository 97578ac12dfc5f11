<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "8.0.0.0")>  _
Friend NotInheritable Class SetAgenda
    Inherits Global.GalvaLin.Impostazioni
    
    Private Shared defaultInstance As SetAgenda = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New SetAgenda()),SetAgenda)
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New()
    End Sub
    
    Public Shared ReadOnly Property [Default]() As SetAgenda
        Get
            Return defaultInstance
        End Get
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property NomeVisualizzato() As String
        Get
            Return CType(Me("NomeVisualizzato"),String)
        End Get
        Set
            Me("NomeVisualizzato") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property email() As String
        Get
            Return CType(Me("email"),String)
        End Get
        Set
            Me("email") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property POP3() As String
        Get
            Return CType(Me("POP3"),String)
        End Get
        Set
            Me("POP3") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("localhost")>  _
    Public Property SMTP() As String
        Get
            Return CType(Me("SMTP"),String)
        End Get
        Set
            Me("SMTP") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property user() As String
        Get
            Return CType(Me("user"),String)
        End Get
        Set
            Me("user") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property password() As String
        Get
            Return CType(Me("password"),String)
        End Get
        Set
            Me("password") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property formatoHTML() As Boolean
        Get
            Return CType(Me("formatoHTML"),Boolean)
        End Get
        Set
            Me("formatoHTML") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property DeleteEmailAfterLoad() As Boolean
        Get
            Return CType(Me("DeleteEmailAfterLoad"),Boolean)
        End Get
        Set
            Me("DeleteEmailAfterLoad") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property GeneraAllegatozip() As Boolean
        Get
            Return CType(Me("GeneraAllegatozip"),Boolean)
        End Get
        Set
            Me("GeneraAllegatozip") = value
        End Set
    End Property
End Class
