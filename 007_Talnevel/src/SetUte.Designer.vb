<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "8.0.0.0")>  _
Friend NotInheritable Class SetUte
    Inherits Global.GalvaLin.Impostazioni
    
    Private Shared defaultInstance As SetUte = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New SetUte()),SetUte)
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New()
    End Sub
    
    Public Shared ReadOnly Property [Default]() As SetUte
        Get
            Return defaultInstance
        End Get
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Mario rossi ")>  _
    Public Property Ditta() As String
        Get
            Return CType(Me("Ditta"),String)
        End Get
        Set
            Me("Ditta") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("via Esempio 1")>  _
    Public Property indirizzo() As String
        Get
            Return CType(Me("indirizzo"),String)
        End Get
        Set
            Me("indirizzo") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("PA")>  _
    Public Property prov() As String
        Get
            Return CType(Me("prov"),String)
        End Get
        Set
            Me("prov") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("91020")>  _
    Public Property cap() As String
        Get
            Return CType(Me("cap"),String)
        End Get
        Set
            Me("cap") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Palermo")>  _
    Public Property Citta() As String
        Get
            Return CType(Me("Citta"),String)
        End Get
        Set
            Me("Citta") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("000 0000000")>  _
    Public Property telefono() As String
        Get
            Return CType(Me("telefono"),String)
        End Get
        Set
            Me("telefono") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("000 0000001")>  _
    Public Property Fax() As String
        Get
            Return CType(Me("Fax"),String)
        End Get
        Set
            Me("Fax") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("info@ditta.example")>  _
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
     Global.System.Configuration.DefaultSettingValueAttribute("-")>  _
    Public Property url() As String
        Get
            Return CType(Me("url"),String)
        End Get
        Set
            Me("url") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("00000000000")>  _
    Public Property piva() As String
        Get
            Return CType(Me("piva"),String)
        End Get
        Set
            Me("piva") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("XXXXXX00X00X000X")>  _
    Public Property CodFisc() As String
        Get
            Return CType(Me("CodFisc"),String)
        End Get
        Set
            Me("CodFisc") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("logolanlara.gif")>  _
    Public Property Logo() As String
        Get
            Return CType(Me("Logo"),String)
        End Get
        Set
            Me("Logo") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("300 0000000")>  _
    Public Property cell() As String
        Get
            Return CType(Me("cell"),String)
        End Get
        Set
            Me("cell") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
    Public Property RivNum() As String
        Get
            Return CType(Me("RivNum"),String)
        End Get
        Set
            Me("RivNum") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
    Public Property CodCliente() As String
        Get
            Return CType(Me("CodCliente"),String)
        End Get
        Set
            Me("CodCliente") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Rossi")>  _
    Public Property CognomeTitolare() As String
        Get
            Return CType(Me("CognomeTitolare"),String)
        End Get
        Set
            Me("CognomeTitolare") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Mario")>  _
    Public Property NomeTitolare() As String
        Get
            Return CType(Me("NomeTitolare"),String)
        End Get
        Set
            Me("NomeTitolare") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Trapani")>  _
    Public Property MagazzinoMonopolio() As String
        Get
            Return CType(Me("MagazzinoMonopolio"),String)
        End Get
        Set
            Me("MagazzinoMonopolio") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("O")>  _
    Public Property TipologiaOrdine() As String
        Get
            Return CType(Me("TipologiaOrdine"),String)
        End Get
        Set
            Me("TipologiaOrdine") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Trapani")>  _
    Public Property RivenditaCitta() As String
        Get
            Return CType(Me("RivenditaCitta"),String)
        End Get
        Set
            Me("RivenditaCitta") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property OrdineOrdinario() As Boolean
        Get
            Return CType(Me("OrdineOrdinario"),Boolean)
        End Get
        Set
            Me("OrdineOrdinario") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property NoteUtente() As String
        Get
            Return CType(Me("NoteUtente"),String)
        End Get
        Set
            Me("NoteUtente") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
    Public Property IDFornTabacchi() As Integer
        Get
            Return CType(Me("IDFornTabacchi"),Integer)
        End Get
        Set
            Me("IDFornTabacchi") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property legal() As Boolean
        Get
            Return CType(Me("legal"),Boolean)
        End Get
        Set
            Me("legal") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property ass() As Boolean
        Get
            Return CType(Me("ass"),Boolean)
        End Get
        Set
            Me("ass") = value
        End Set
    End Property
End Class
