<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "8.0.0.0")> _
Friend NotInheritable Class SetApp
    Inherits Global.GalvaLin.Impostazioni

    Private Shared defaultInstance As SetApp = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New SetApp), SetApp)

    Public Shared ReadOnly Property [Default]() As SetApp
        Get
            Return defaultInstance
        End Get
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("Talnevel")> _
    Public Property NomeApplicazione() As String
        Get
            Return CType(Me("NomeApplicazione"), String)
        End Get
        Set(ByVal value As String)
            Me("NomeApplicazione") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("Lanlarascreen.jpg")> _
    Public Property SplashScreen() As String
        Get
            Return CType(Me("SplashScreen"), String)
        End Get
        Set(ByVal value As String)
            Me("SplashScreen") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("True")> _
    Public Property Sizable() As Boolean
        Get
            Return CType(Me("Sizable"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("Sizable") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property NoBorder() As Boolean
        Get
            Return CType(Me("NoBorder"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("NoBorder") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property TopMost() As Boolean
        Get
            Return CType(Me("TopMost"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("TopMost") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("True")> _
    Public Property NoTool() As Boolean
        Get
            Return CType(Me("NoTool"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("NoTool") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("True")> _
    Public Property NoMenuStrip() As Boolean
        Get
            Return CType(Me("NoMenuStrip"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("NoMenuStrip") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("True")> _
    Public Property NoBarraStato() As Boolean
        Get
            Return CType(Me("NoBarraStato"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("NoBarraStato") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("1024, 768")> _
    Public Property SizeForm() As Global.System.Drawing.Size
        Get
            Return CType(Me("SizeForm"), Global.System.Drawing.Size)
        End Get
        Set(ByVal value As Global.System.Drawing.Size)
            Me("SizeForm") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("True")> _
    Public Property Oroblu() As Boolean
        Get
            Return CType(Me("Oroblu"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("Oroblu") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("White")> _
    Public Property Orocolor() As Global.System.Drawing.Color
        Get
            Return CType(Me("Orocolor"), Global.System.Drawing.Color)
        End Get
        Set(ByVal value As Global.System.Drawing.Color)
            Me("Orocolor") = value
        End Set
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
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property ID() As Integer
        Get
            Return CType(Me("ID"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("ID") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property NR() As Integer
        Get
            Return CType(Me("NR"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("NR") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property CR() As Integer
        Get
            Return CType(Me("CR"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("CR") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property dd() As Integer
        Get
            Return CType(Me("dd"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("dd") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property progstop() As Boolean
        Get
            Return CType(Me("progstop"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("progstop") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property ManutenzionePeriodicaSQL() As Date
        Get
            Return CType(Me("ManutenzionePeriodicaSQL"), Date)
        End Get
        Set(ByVal value As Date)
            Me("ManutenzionePeriodicaSQL") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property BackupAutoGiornaliero() As Boolean
        Get
            Return CType(Me("BackupAutoGiornaliero"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("BackupAutoGiornaliero") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("True")> _
    Public Property BackupPeriodico() As Boolean
        Get
            Return CType(Me("BackupPeriodico"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("BackupPeriodico") = value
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
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property BackupPath() As String
        Get
            Return CType(Me("BackupPath"), String)
        End Get
        Set(ByVal value As String)
            Me("BackupPath") = value
        End Set
    End Property
End Class

<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "8.0.0.0")> _
Friend NotInheritable Class SetConfig
    Inherits Global.GalvaLin.Impostazioni

    Private Shared defaultInstance As SetConfig = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New SetConfig), SetConfig)

    Public Shared ReadOnly Property [Default]() As SetConfig
        Get
            Return defaultInstance
        End Get
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property Attivato() As Boolean
        Get
            Return CType(Me("Attivato"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("Attivato") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property Touch() As Boolean
        Get
            Return CType(Me("Touch"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("Touch") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property Logo() As Boolean
        Get
            Return CType(Me("Logo"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("Logo") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property Report() As Boolean
        Get
            Return CType(Me("Report"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("Report") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property Bar() As Boolean
        Get
            Return CType(Me("Bar"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("Bar") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property Tabacchi() As Boolean
        Get
            Return CType(Me("Tabacchi"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("Tabacchi") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property Edicola() As Boolean
        Get
            Return CType(Me("Edicola"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("Edicola") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property Abbigliamento() As Boolean
        Get
            Return CType(Me("Abbigliamento"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("Abbigliamento") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property Ristorante() As Boolean
        Get
            Return CType(Me("Ristorante"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("Ristorante") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property Ferramenta() As Boolean
        Get
            Return CType(Me("Ferramenta"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("Ferramenta") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property Libreria() As Boolean
        Get
            Return CType(Me("Libreria"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("Libreria") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("True")> _
    Public Property Varie() As Boolean
        Get
            Return CType(Me("Varie"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("Varie") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("00")> _
    Public Property CifreDec() As String
        Get
            Return CType(Me("CifreDec"), String)
        End Get
        Set(ByVal value As String)
            Me("CifreDec") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("10")> _
    Public Property AggioTabacchi() As Double
        Get
            Return CType(Me("AggioTabacchi"), Double)
        End Get
        Set(ByVal value As Double)
            Me("AggioTabacchi") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property Alimentari() As Boolean
        Get
            Return CType(Me("Alimentari"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("Alimentari") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property Lotterie() As Boolean
        Get
            Return CType(Me("Lotterie"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("Lotterie") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property Pizzeria() As Boolean
        Get
            Return CType(Me("Pizzeria"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("Pizzeria") = value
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

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("Gold")> _
    Public Property ColorToucSelect() As Global.System.Drawing.Color
        Get
            Return CType(Me("ColorToucSelect"), Global.System.Drawing.Color)
        End Get
        Set(ByVal value As Global.System.Drawing.Color)
            Me("ColorToucSelect") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("Yellow")> _
    Public Property ClButton() As Global.System.Drawing.Color
        Get
            Return CType(Me("ClButton"), Global.System.Drawing.Color)
        End Get
        Set(ByVal value As Global.System.Drawing.Color)
            Me("ClButton") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("255, 158, 30")> _
    Public Property ClButtOver() As Global.System.Drawing.Color
        Get
            Return CType(Me("ClButtOver"), Global.System.Drawing.Color)
        End Get
        Set(ByVal value As Global.System.Drawing.Color)
            Me("ClButtOver") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("Gold")> _
    Public Property ClButtBorder() As Global.System.Drawing.Color
        Get
            Return CType(Me("ClButtBorder"), Global.System.Drawing.Color)
        End Get
        Set(ByVal value As Global.System.Drawing.Color)
            Me("ClButtBorder") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("PaleGoldenrod")> _
    Public Property SplitContainer() As Global.System.Drawing.Color
        Get
            Return CType(Me("SplitContainer"), Global.System.Drawing.Color)
        End Get
        Set(ByVal value As Global.System.Drawing.Color)
            Me("SplitContainer") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("PaleGoldenrod")> _
    Public Property BonusPaneCorpo() As Global.System.Drawing.Color
        Get
            Return CType(Me("BonusPaneCorpo"), Global.System.Drawing.Color)
        End Get
        Set(ByVal value As Global.System.Drawing.Color)
            Me("BonusPaneCorpo") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("ActiveCaption")> _
    Public Property BonusPaneTestataLow() As Global.System.Drawing.Color
        Get
            Return CType(Me("BonusPaneTestataLow"), Global.System.Drawing.Color)
        End Get
        Set(ByVal value As Global.System.Drawing.Color)
            Me("BonusPaneTestataLow") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("GradientActiveCaption")> _
    Public Property BonusPaneTestataHight() As Global.System.Drawing.Color
        Get
            Return CType(Me("BonusPaneTestataHight"), Global.System.Drawing.Color)
        End Get
        Set(ByVal value As Global.System.Drawing.Color)
            Me("BonusPaneTestataHight") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("ActiveCaptionText")> _
    Public Property BonusPaneTestataForeColor() As Global.System.Drawing.Color
        Get
            Return CType(Me("BonusPaneTestataForeColor"), Global.System.Drawing.Color)
        End Get
        Set(ByVal value As Global.System.Drawing.Color)
            Me("BonusPaneTestataForeColor") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("InactiveCaptionText")> _
    Public Property BonusPaneTestataForeColorInactive() As Global.System.Drawing.Color
        Get
            Return CType(Me("BonusPaneTestataForeColorInactive"), Global.System.Drawing.Color)
        End Get
        Set(ByVal value As Global.System.Drawing.Color)
            Me("BonusPaneTestataForeColorInactive") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("Khaki")> _
    Public Property BonusPaneLabel() As Global.System.Drawing.Color
        Get
            Return CType(Me("BonusPaneLabel"), Global.System.Drawing.Color)
        End Get
        Set(ByVal value As Global.System.Drawing.Color)
            Me("BonusPaneLabel") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("Goldenrod")> _
    Public Property BorderColor() As Global.System.Drawing.Color
        Get
            Return CType(Me("BorderColor"), Global.System.Drawing.Color)
        End Get
        Set(ByVal value As Global.System.Drawing.Color)
            Me("BorderColor") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif, 9.75pt")> _
    Public Property FontTxt() As Global.System.Drawing.Font
        Get
            Return CType(Me("FontTxt"), Global.System.Drawing.Font)
        End Get
        Set(ByVal value As Global.System.Drawing.Font)
            Me("FontTxt") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("Ivory")> _
    Public Property BackColorTxtBox() As Global.System.Drawing.Color
        Get
            Return CType(Me("BackColorTxtBox"), Global.System.Drawing.Color)
        End Get
        Set(ByVal value As Global.System.Drawing.Color)
            Me("BackColorTxtBox") = value
        End Set
    End Property
End Class
