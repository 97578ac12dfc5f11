<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "8.0.0.0")>  _
Friend NotInheritable Class SetDesktop
    Inherits Global.GalvaLin.Impostazioni
    
    Private Shared defaultInstance As SetDesktop = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New SetDesktop()),SetDesktop)
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New()
    End Sub
    
    Public Shared ReadOnly Property [Default]() As SetDesktop
        Get
            Return defaultInstance
        End Get
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property dreg() As String
        Get
            Return CType(Me("dreg"),String)
        End Get
        Set
            Me("dreg") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
    Public Property ctrldate() As Integer
        Get
            Return CType(Me("ctrldate"),Integer)
        End Get
        Set
            Me("ctrldate") = value
        End Set
    End Property
End Class
