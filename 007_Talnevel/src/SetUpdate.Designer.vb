<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "8.0.0.0")>  _
Friend NotInheritable Class SetUpdate
    Inherits Global.GalvaLin.Impostazioni
    
    Private Shared defaultInstance As SetUpdate = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New SetUpdate()),SetUpdate)
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New()
    End Sub
    
    Public Shared ReadOnly Property [Default]() As SetUpdate
        Get
            Return defaultInstance
        End Get
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property aggiornaEXE() As Boolean
        Get
            Return CType(Me("aggiornaEXE"),Boolean)
        End Get
        Set
            Me("aggiornaEXE") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property DaAvviareSetupUpdateCambioPicture() As Boolean
        Get
            Return CType(Me("DaAvviareSetupUpdateCambioPicture"),Boolean)
        End Get
        Set
            Me("DaAvviareSetupUpdateCambioPicture") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property UpdatePrezzi_Descrizione() As Boolean
        Get
            Return CType(Me("UpdatePrezzi_Descrizione"),Boolean)
        End Get
        Set
            Me("UpdatePrezzi_Descrizione") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property ChiestoUpdateDescrizione() As Boolean
        Get
            Return CType(Me("ChiestoUpdateDescrizione"),Boolean)
        End Get
        Set
            Me("ChiestoUpdateDescrizione") = value
        End Set
    End Property
End Class
