<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "8.0.0.0")>  _
Public NotInheritable Class SetEdicola
    Inherits Global.GalvaLin.Impostazioni
    
    Private Shared defaultInstance As SetEdicola = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New SetEdicola()),SetEdicola)
    
    Public Shared ReadOnly Property [Default]() As SetEdicola
        Get
            Return defaultInstance
        End Get
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
    Public Property IDFornitoreQuotidiani1() As Integer
        Get
            Return CType(Me("IDFornitoreQuotidiani1"),Integer)
        End Get
        Set
            Me("IDFornitoreQuotidiani1") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
    Public Property IDFornitore1() As Integer
        Get
            Return CType(Me("IDFornitore1"),Integer)
        End Get
        Set
            Me("IDFornitore1") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
    Public Property IDFornitore2() As Integer
        Get
            Return CType(Me("IDFornitore2"),Integer)
        End Get
        Set
            Me("IDFornitore2") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
    Public Property IDFornitore3() As Integer
        Get
            Return CType(Me("IDFornitore3"),Integer)
        End Get
        Set
            Me("IDFornitore3") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
    Public Property IDFornitoreQuotidiani2() As Integer
        Get
            Return CType(Me("IDFornitoreQuotidiani2"),Integer)
        End Get
        Set
            Me("IDFornitoreQuotidiani2") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
    Public Property IDFornitoreQuotidiani3() As Integer
        Get
            Return CType(Me("IDFornitoreQuotidiani3"),Integer)
        End Get
        Set
            Me("IDFornitoreQuotidiani3") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property PrimoAvvioImpostaFornitori() As Boolean
        Get
            Return CType(Me("PrimoAvvioImpostaFornitori"),Boolean)
        End Get
        Set
            Me("PrimoAvvioImpostaFornitori") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property MostraFornitoriPredefiniti() As Boolean
        Get
            Return CType(Me("MostraFornitoriPredefiniti"),Boolean)
        End Get
        Set
            Me("MostraFornitoriPredefiniti") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property PathInforiv() As String
        Get
            Return CType(Me("PathInforiv"),String)
        End Get
        Set
            Me("PathInforiv") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property RipristinaQuMagaResiIfModifica() As Boolean
        Get
            Return CType(Me("RipristinaQuMagaResiIfModifica"),Boolean)
        End Get
        Set
            Me("RipristinaQuMagaResiIfModifica") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property PathInforivOut() As String
        Get
            Return CType(Me("PathInforivOut"),String)
        End Get
        Set
            Me("PathInforivOut") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property UserFTP() As String
        Get
            Return CType(Me("UserFTP"),String)
        End Get
        Set
            Me("UserFTP") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property PassFTP() As String
        Get
            Return CType(Me("PassFTP"),String)
        End Get
        Set
            Me("PassFTP") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("ftp.fornitore.example")>  _
    Public Property ServerFtp() As String
        Get
            Return CType(Me("ServerFtp"),String)
        End Get
        Set
            Me("ServerFtp") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property PVEdicola() As String
        Get
            Return CType(Me("PVEdicola"),String)
        End Get
        Set
            Me("PVEdicola") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property IDEdicola2() As String
        Get
            Return CType(Me("IDEdicola2"),String)
        End Get
        Set
            Me("IDEdicola2") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property CercaPerTestoInArtBol() As Boolean
        Get
            Return CType(Me("CercaPerTestoInArtBol"),Boolean)
        End Get
        Set
            Me("CercaPerTestoInArtBol") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property ResoPerUscita() As Boolean
        Get
            Return CType(Me("ResoPerUscita"),Boolean)
        End Get
        Set
            Me("ResoPerUscita") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property CaricoStessoArtsommaqu() As Boolean
        Get
            Return CType(Me("CaricoStessoArtsommaqu"),Boolean)
        End Get
        Set
            Me("CaricoStessoArtsommaqu") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
    Public Property IDFornitoreLiberia() As Integer
        Get
            Return CType(Me("IDFornitoreLiberia"),Integer)
        End Get
        Set
            Me("IDFornitoreLiberia") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
    Public Property UscitaInforiv() As Integer
        Get
            Return CType(Me("UscitaInforiv"),Integer)
        End Get
        Set
            Me("UscitaInforiv") = value
        End Set
    End Property
End Class
