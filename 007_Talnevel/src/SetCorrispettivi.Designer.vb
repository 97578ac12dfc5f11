<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "8.0.0.0")>  _
Friend NotInheritable Class SetCorrispettivi
    Inherits Global.GalvaLin.Impostazioni
    
    Private Shared defaultInstance As SetCorrispettivi = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New SetCorrispettivi()),SetCorrispettivi)
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New()
    End Sub
    
    Public Shared ReadOnly Property [Default]() As SetCorrispettivi
        Get
            Return defaultInstance
        End Get
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property IncludiOperazioniConto() As Boolean
        Get
            Return CType(Me("IncludiOperazioniConto"),Boolean)
        End Get
        Set
            Me("IncludiOperazioniConto") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property IncludiOperazioniConsumoInterno() As Boolean
        Get
            Return CType(Me("IncludiOperazioniConsumoInterno"),Boolean)
        End Get
        Set
            Me("IncludiOperazioniConsumoInterno") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property SaldoComplessivo() As Boolean
        Get
            Return CType(Me("SaldoComplessivo"),Boolean)
        End Get
        Set
            Me("SaldoComplessivo") = value
        End Set
    End Property
End Class
