Option Strict On
Option Explicit On


<Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "8.0.0.0")>  _
Friend NotInheritable Class SetPatentino
    Inherits Global.GalvaLin.Impostazioni
    
    Private Shared defaultInstance As SetPatentino = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New SetPatentino), SetPatentino)
    
    Public Shared ReadOnly Property [Default]() As SetPatentino
        Get
            Return defaultInstance
        End Get
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
    Public Property ClientiSelectIndex() As Short
        Get
            Return CType(Me("ClientiSelectIndex"),Short)
        End Get
        Set
            Me("ClientiSelectIndex") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
    Public Property NumRicevuta() As Integer
        Get
            Return CType(Me("NumRicevuta"),Integer)
        End Get
        Set
            Me("NumRicevuta") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
    Public Property sconto() As Double
        Get
            Return CType(Me("sconto"),Double)
        End Get
        Set
            Me("sconto") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property CaricaStecche() As Boolean
        Get
            Return CType(Me("CaricaStecche"),Boolean)
        End Get
        Set
            Me("CaricaStecche") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property ScaricaDaMagazzino() As Boolean
        Get
            Return CType(Me("ScaricaDaMagazzino"),Boolean)
        End Get
        Set
            Me("ScaricaDaMagazzino") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property CaricoAutomatico() As Boolean
        Get
            Return CType(Me("CaricoAutomatico"),Boolean)
        End Get
        Set
            Me("CaricoAutomatico") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
    Public Property NumEsercente() As String
        Get
            Return CType(Me("NumEsercente"),String)
        End Get
        Set
            Me("NumEsercente") = value
        End Set
    End Property
End Class
