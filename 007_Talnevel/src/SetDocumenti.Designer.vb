<Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "8.0.0.0")> _
Partial Friend NotInheritable Class SetDocumenti
    Inherits Global.GalvaLin.Impostazioni

    Private Shared defaultInstance As SetDocumenti = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New SetDocumenti), SetDocumenti)

    Public Shared ReadOnly Property [Default]() As SetDocumenti
        Get
            Return defaultInstance
        End Get
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property CheckAccompagnatoria() As Boolean
        Get
            Return CType(Me("CheckAccompagnatoria"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("CheckAccompagnatoria") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("20")> _
    Public Property IvaSpese() As Double
        Get
            Return CType(Me("IvaSpese"), Double)
        End Get
        Set(ByVal value As Double)
            Me("IvaSpese") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("1.81")> _
    Public Property SpeseBollo() As Double
        Get
            Return CType(Me("SpeseBollo"), Double)
        End Get
        Set(ByVal value As Double)
            Me("SpeseBollo") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0.52")> _
    Public Property SpesePostali() As Double
        Get
            Return CType(Me("SpesePostali"), Double)
        End Get
        Set(ByVal value As Double)
            Me("SpesePostali") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property SpesePostaliEsenti() As Boolean
        Get
            Return CType(Me("SpesePostaliEsenti"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("SpesePostaliEsenti") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property ScontoDocinTotDoc() As Boolean
        Get
            Return CType(Me("ScontoDocinTotDoc"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("ScontoDocinTotDoc") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("True")> _
    Public Property ScontaAncheSpese() As Boolean
        Get
            Return CType(Me("ScontaAncheSpese"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("ScontaAncheSpese") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("True")> _
    Public Property ScontosoloSUImponibile() As Boolean
        Get
            Return CType(Me("ScontosoloSUImponibile"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("ScontosoloSUImponibile") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("True")> _
    Public Property ListinoIvaCompresa() As Boolean
        Get
            Return CType(Me("ListinoIvaCompresa"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("ListinoIvaCompresa") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2")> _
    Public Property CifreDecInDoc() As Short
        Get
            Return CType(Me("CifreDecInDoc"), Short)
        End Get
        Set(ByVal value As Short)
            Me("CifreDecInDoc") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("32")> _
    Public Property NumRigheForPageFatt() As Short
        Get
            Return CType(Me("NumRigheForPageFatt"), Short)
        End Get
        Set(ByVal value As Short)
            Me("NumRigheForPageFatt") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("True")> _
    Public Property CheckSearchArtFilterCatego() As Boolean
        Get
            Return CType(Me("CheckSearchArtFilterCatego"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("CheckSearchArtFilterCatego") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property NotaCreditoNoIva() As Boolean
        Get
            Return CType(Me("NotaCreditoNoIva"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("NotaCreditoNoIva") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property NotaCreditoImponibileIvaInclusa() As Boolean
        Get
            Return CType(Me("NotaCreditoImponibileIvaInclusa"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("NotaCreditoImponibileIvaInclusa") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property NotaCreditoNoScontoVedo() As Boolean
        Get
            Return CType(Me("NotaCreditoNoScontoVedo"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("NotaCreditoNoScontoVedo") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property StampeGrayScale() As Boolean
        Get
            Return CType(Me("StampeGrayScale"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("StampeGrayScale") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("Ragione Sociale")> _
    Public Property NomeRagioneRiga1() As String
        Get
            Return CType(Me("NomeRagioneRiga1"), String)
        End Get
        Set(ByVal value As String)
            Me("NomeRagioneRiga1") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("Ragione Sociale Riga 2")> _
    Public Property NomeRagioneRiga2() As String
        Get
            Return CType(Me("NomeRagioneRiga2"), String)
        End Get
        Set(ByVal value As String)
            Me("NomeRagioneRiga2") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("True")> _
    Public Property PrzVenditaArrotondato() As Boolean
        Get
            Return CType(Me("PrzVenditaArrotondato"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("PrzVenditaArrotondato") = value
        End Set
    End Property
End Class
