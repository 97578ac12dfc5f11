Option Strict On
Option Explicit On


<System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "8.0.0.0")>  _
Friend NotInheritable Class SetBrowser
    Inherits Global.GalvaLin.Impostazioni
    
    Private Shared defaultInstance As SetBrowser = CType(System.Configuration.ApplicationSettingsBase.Synchronized(New SetBrowser),SetBrowser)
    
    Public Shared ReadOnly Property [Default]() As SetBrowser
        Get
            Return defaultInstance
        End Get
    End Property
    
    <System.Configuration.UserScopedSettingAttribute(),  _
     System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.Configuration.DefaultSettingValueAttribute("www.notizie.example/news.php")>  _
    Public Property HomePage() As String
        Get
            Return CType(Me("HomePage"),String)
        End Get
        Set
            Me("HomePage") = value
        End Set
    End Property
End Class
