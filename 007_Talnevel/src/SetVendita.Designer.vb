<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "8.0.0.0")>  _
Friend NotInheritable Class SetVendita
    Inherits Global.GalvaLin.Impostazioni
    
    Private Shared defaultInstance As SetVendita = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New SetVendita()),SetVendita)
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New()
    End Sub
    
    Public Shared ReadOnly Property [Default]() As SetVendita
        Get
            Return defaultInstance
        End Get
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property MisuratoreFiscale() As Boolean
        Get
            Return CType(Me("MisuratoreFiscale"),Boolean)
        End Get
        Set
            Me("MisuratoreFiscale") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property ScontrinoNoFiscale() As Boolean
        Get
            Return CType(Me("ScontrinoNoFiscale"),Boolean)
        End Get
        Set
            Me("ScontrinoNoFiscale") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property StampaFattura() As Boolean
        Get
            Return CType(Me("StampaFattura"),Boolean)
        End Get
        Set
            Me("StampaFattura") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property StampaRicevuta() As Boolean
        Get
            Return CType(Me("StampaRicevuta"),Boolean)
        End Get
        Set
            Me("StampaRicevuta") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property StampaFatturaMFDitron() As Boolean
        Get
            Return CType(Me("StampaFatturaMFDitron"),Boolean)
        End Get
        Set
            Me("StampaFatturaMFDitron") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property StampaPreContoMFDitron() As Boolean
        Get
            Return CType(Me("StampaPreContoMFDitron"),Boolean)
        End Get
        Set
            Me("StampaPreContoMFDitron") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property ChiudiTransazionedopoContoDitron() As Boolean
        Get
            Return CType(Me("ChiudiTransazionedopoContoDitron"),Boolean)
        End Get
        Set
            Me("ChiudiTransazionedopoContoDitron") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property ChiudiScontrinodopoStampa() As Boolean
        Get
            Return CType(Me("ChiudiScontrinodopoStampa"),Boolean)
        End Get
        Set
            Me("ChiudiScontrinodopoStampa") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property NoScontrinoseDocumentoStampa() As Boolean
        Get
            Return CType(Me("NoScontrinoseDocumentoStampa"),Boolean)
        End Get
        Set
            Me("NoScontrinoseDocumentoStampa") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property ScontrinoPerConsInterno() As Boolean
        Get
            Return CType(Me("ScontrinoPerConsInterno"),Boolean)
        End Get
        Set
            Me("ScontrinoPerConsInterno") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property StampaDocumentodaVendita() As Boolean
        Get
            Return CType(Me("StampaDocumentodaVendita"),Boolean)
        End Get
        Set
            Me("StampaDocumentodaVendita") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
    Public Property CostoServizio() As Double
        Get
            Return CType(Me("CostoServizio"),Double)
        End Get
        Set
            Me("CostoServizio") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Servizio")>  _
    Public Property TestoServizio() As String
        Get
            Return CType(Me("TestoServizio"),String)
        End Get
        Set
            Me("TestoServizio") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Maggiorazione")>  _
    Public Property TestoMaggiorazione() As String
        Get
            Return CType(Me("TestoMaggiorazione"),String)
        End Get
        Set
            Me("TestoMaggiorazione") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Abbuono")>  _
    Public Property TestoAbbuono() As String
        Get
            Return CType(Me("TestoAbbuono"),String)
        End Get
        Set
            Me("TestoAbbuono") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
    Public Property IDMagazzino() As Integer
        Get
            Return CType(Me("IDMagazzino"),Integer)
        End Get
        Set
            Me("IDMagazzino") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("1000")>  _
    Public Property maxvendita() As Double
        Get
            Return CType(Me("maxvendita"),Double)
        End Get
        Set
            Me("maxvendita") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property ArrotondaSconti() As Boolean
        Get
            Return CType(Me("ArrotondaSconti"),Boolean)
        End Get
        Set
            Me("ArrotondaSconti") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property NoscontoForAggio() As Boolean
        Get
            Return CType(Me("NoscontoForAggio"),Boolean)
        End Get
        Set
            Me("NoscontoForAggio") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property MostraQuPrimadiVendo() As Boolean
        Get
            Return CType(Me("MostraQuPrimadiVendo"),Boolean)
        End Get
        Set
            Me("MostraQuPrimadiVendo") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property ArticoliTuttiVisibili() As Boolean
        Get
            Return CType(Me("ArticoliTuttiVisibili"),Boolean)
        End Get
        Set
            Me("ArticoliTuttiVisibili") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property AbilitaGestioneCrediti() As Boolean
        Get
            Return CType(Me("AbilitaGestioneCrediti"),Boolean)
        End Get
        Set
            Me("AbilitaGestioneCrediti") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property ButtonConto() As Boolean
        Get
            Return CType(Me("ButtonConto"),Boolean)
        End Get
        Set
            Me("ButtonConto") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property ButtonConsumoInterno() As Boolean
        Get
            Return CType(Me("ButtonConsumoInterno"),Boolean)
        End Get
        Set
            Me("ButtonConsumoInterno") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property ResoButton() As Boolean
        Get
            Return CType(Me("ResoButton"),Boolean)
        End Get
        Set
            Me("ResoButton") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property RegistraCorrispettiviVinciteLotterie() As Boolean
        Get
            Return CType(Me("RegistraCorrispettiviVinciteLotterie"),Boolean)
        End Get
        Set
            Me("RegistraCorrispettiviVinciteLotterie") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property Preconto_AbilitaStampa() As Boolean
        Get
            Return CType(Me("Preconto_AbilitaStampa"),Boolean)
        End Get
        Set
            Me("Preconto_AbilitaStampa") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property Preconto_StampanteSel() As String
        Get
            Return CType(Me("Preconto_StampanteSel"),String)
        End Get
        Set
            Me("Preconto_StampanteSel") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Courier New")>  _
    Public Property Preconto_CarattereStampa() As String
        Get
            Return CType(Me("Preconto_CarattereStampa"),String)
        End Get
        Set
            Me("Preconto_CarattereStampa") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
    Public Property Preconto_DimensioneCarattere() As Integer
        Get
            Return CType(Me("Preconto_DimensioneCarattere"),Integer)
        End Get
        Set
            Me("Preconto_DimensioneCarattere") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("40")>  _
    Public Property Preconto_NumCharForRow() As Integer
        Get
            Return CType(Me("Preconto_NumCharForRow"),Integer)
        End Get
        Set
            Me("Preconto_NumCharForRow") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
    Public Property Preconto_DistanzaVerticale() As Integer
        Get
            Return CType(Me("Preconto_DistanzaVerticale"),Integer)
        End Get
        Set
            Me("Preconto_DistanzaVerticale") = value
        End Set
    End Property
End Class
