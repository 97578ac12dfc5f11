Option Strict On
Option Explicit On


<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "8.0.0.0")> _
Friend NotInheritable Class SetCodBar
    Inherits Global.GalvaLin.Impostazioni

    Private Shared defaultInstance As SetCodBar = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New SetCodBar), SetCodBar)

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
    End Sub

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
