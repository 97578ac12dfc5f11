Option Strict On
Option Explicit On


<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "8.0.0.0")> _
Friend NotInheritable Class Magazzino
    Inherits Global.GalvaLin.Impostazioni

    Private Shared defaultInstance As Magazzino = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New Magazzino), Magazzino)

    Public Shared ReadOnly Property [Default]() As Magazzino
        Get
            Return defaultInstance
        End Get
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property FiltroXFornitore() As Boolean
        Get
            Return CType(Me("FiltroXFornitore"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("FiltroXFornitore") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property VediConfezioni() As Boolean
        Get
            Return CType(Me("VediConfezioni"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("VediConfezioni") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("True")> _
    Public Property FiltroXSottoCatego() As Boolean
        Get
            Return CType(Me("FiltroXSottoCatego"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("FiltroXSottoCatego") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("###0.0")> _
    Public Property CifreDecOrdine() As String
        Get
            Return CType(Me("CifreDecOrdine"), String)
        End Get
        Set(ByVal value As String)
            Me("CifreDecOrdine") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property OrdinaXConfezione() As Boolean
        Get
            Return CType(Me("OrdinaXConfezione"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("OrdinaXConfezione") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("True")> _
    Public Property PrezziIvaInclusa() As Boolean
        Get
            Return CType(Me("PrezziIvaInclusa"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("PrezziIvaInclusa") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property ConsentiModifiQu() As Boolean
        Get
            Return CType(Me("ConsentiModifiQu"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("ConsentiModifiQu") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("True")> _
    Public Property VediGrigliaLV() As Boolean
        Get
            Return CType(Me("VediGrigliaLV"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("VediGrigliaLV") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property EscludiConsumidaScortaMinima() As Boolean
        Get
            Return CType(Me("EscludiConsumidaScortaMinima"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("EscludiConsumidaScortaMinima") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("True")> _
    Public Property primoclickModificaButton() As Boolean
        Get
            Return CType(Me("primoclickModificaButton"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("primoclickModificaButton") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("True")> _
    Public Property primoclickAggiungiButton() As Boolean
        Get
            Return CType(Me("primoclickAggiungiButton"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("primoclickAggiungiButton") = value
        End Set
    End Property
End Class
