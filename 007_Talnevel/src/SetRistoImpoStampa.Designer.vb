<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "8.0.0.0")>  _
Friend NotInheritable Class SetRistoImpoStampa
    Inherits Global.GalvaLin.Impostazioni
    
    Private Shared defaultInstance As SetRistoImpoStampa = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New SetRistoImpoStampa()),SetRistoImpoStampa)
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New()
    End Sub
    
    Public Shared ReadOnly Property [Default]() As SetRistoImpoStampa
        Get
            Return defaultInstance
        End Get
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property Stampante() As String
        Get
            Return CType(Me("Stampante"),String)
        End Get
        Set
            Me("Stampante") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Courier New")>  _
    Public Property CharFont() As String
        Get
            Return CType(Me("CharFont"),String)
        End Get
        Set
            Me("CharFont") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
    Public Property CharSize() As Integer
        Get
            Return CType(Me("CharSize"),Integer)
        End Get
        Set
            Me("CharSize") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("40")>  _
    Public Property CharRow() As Integer
        Get
            Return CType(Me("CharRow"),Integer)
        End Get
        Set
            Me("CharRow") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
    Public Property FineRiga() As Integer
        Get
            Return CType(Me("FineRiga"),Integer)
        End Get
        Set
            Me("FineRiga") = value
        End Set
    End Property
End Class
