' The settings that GalvaLin's Generale and RoutForm read (SetApp, SetCodBar, SetStyle), in GalvaLin
' because the parts that hold them (007) reference GalvaLin. Libreria reads SetApp and SetCodBar here; CodBar reads SetCodBar's label layout.
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "8.0.0.0")> _
Public NotInheritable Class SetApp
    Inherits Global.GalvaLin.Impostazioni

    Private Shared defaultInstance As SetApp = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New SetApp), SetApp)

    Public Shared ReadOnly Property [Default]() As SetApp
        Get
            Return defaultInstance
        End Get
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property PostazionediRete() As Boolean
        Get
            Return CType(Me("PostazionediRete"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("PostazionediRete") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property GestioneOperatori() As Boolean
        Get
            Return CType(Me("GestioneOperatori"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("GestioneOperatori") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property legal() As Boolean
        Get
            Return CType(Me("legal"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("legal") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property ass() As Boolean
        Get
            Return CType(Me("ass"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("ass") = value
        End Set
    End Property
End Class

<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "8.0.0.0")> _
Public NotInheritable Class SetCodBar
    Inherits Global.GalvaLin.Impostazioni

    Private Shared defaultInstance As SetCodBar = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New SetCodBar), SetCodBar)

    Public Shared ReadOnly Property [Default]() As SetCodBar
        Get
            Return defaultInstance
        End Get
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property ContatoreCodbarGenerale() As Integer
        Get
            Return CType(Me("ContatoreCodbarGenerale"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("ContatoreCodbarGenerale") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("10")> _
    Public Property NumeriInizialiGenerico() As Integer
        Get
            Return CType(Me("NumeriInizialiGenerico"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("NumeriInizialiGenerico") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("10")> _
    Public Property margSx() As Integer
        Get
            Return CType(Me("margSx"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("margSx") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("10")> _
    Public Property margDx() As Integer
        Get
            Return CType(Me("margDx"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("margDx") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("10")> _
    Public Property margUp() As Integer
        Get
            Return CType(Me("margUp"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("margUp") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("10")> _
    Public Property margInf() As Integer
        Get
            Return CType(Me("margInf"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("margInf") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("50")> _
    Public Property altezza() As Integer
        Get
            Return CType(Me("altezza"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("altezza") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("50")> _
    Public Property larghezza() As Integer
        Get
            Return CType(Me("larghezza"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("larghezza") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("20")> _
    Public Property spaziovert() As Integer
        Get
            Return CType(Me("spaziovert"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("spaziovert") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property spaziooriz() As Integer
        Get
            Return CType(Me("spaziooriz"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("spaziooriz") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property logoeventuale() As String
        Get
            Return CType(Me("logoeventuale"), String)
        End Get
        Set(ByVal value As String)
            Me("logoeventuale") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property logo() As Boolean
        Get
            Return CType(Me("logo"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("logo") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("True")> _
    Public Property Descrizione() As Boolean
        Get
            Return CType(Me("Descrizione"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("Descrizione") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("True")> _
    Public Property codice() As Boolean
        Get
            Return CType(Me("codice"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("codice") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("True")> _
    Public Property prezzo() As Boolean
        Get
            Return CType(Me("prezzo"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("prezzo") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property CodBarPiccolo() As Boolean
        Get
            Return CType(Me("CodBarPiccolo"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("CodBarPiccolo") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("True")> _
    Public Property A4() As Boolean
        Get
            Return CType(Me("A4"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("A4") = value
        End Set
    End Property
End Class

<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "8.0.0.0")> _
Friend NotInheritable Class SetStyle
    Inherits Global.GalvaLin.Impostazioni

    Private Shared defaultInstance As SetStyle = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New SetStyle), SetStyle)

    Public Shared ReadOnly Property [Default]() As SetStyle
        Get
            Return defaultInstance
        End Get
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("LemonChiffon")> _
    Public Property ColorPanel() As Global.System.Drawing.Color
        Get
            Return CType(Me("ColorPanel"), Global.System.Drawing.Color)
        End Get
        Set(ByVal value As Global.System.Drawing.Color)
            Me("ColorPanel") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("Ivory")> _
    Public Property ColorListView() As Global.System.Drawing.Color
        Get
            Return CType(Me("ColorListView"), Global.System.Drawing.Color)
        End Get
        Set(ByVal value As Global.System.Drawing.Color)
            Me("ColorListView") = value
        End Set
    End Property
End Class
