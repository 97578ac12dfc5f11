<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "8.0.0.0")>  _
Friend NotInheritable Class SetDistributore
    Inherits Global.GalvaLin.Impostazioni
    
    Private Shared defaultInstance As SetDistributore = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New SetDistributore()),SetDistributore)
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New()
    End Sub
    
    Public Shared ReadOnly Property [Default]() As SetDistributore
        Get
            Return defaultInstance
        End Get
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
    Public Property NumRic() As Integer
        Get
            Return CType(Me("NumRic"),Integer)
        End Get
        Set
            Me("NumRic") = value
        End Set
    End Property
End Class
