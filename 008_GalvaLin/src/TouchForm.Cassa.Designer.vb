' The till's settings that 007 reads beside the others of TouchForm.Designer.vb.
Partial NotInheritable Class TouchForm
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property MDIGoMinimize() As Boolean
        Get
            Return CType(Me("MDIGoMinimize"),Boolean)
        End Get
        Set
            Me("MDIGoMinimize") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property PermettiDrop() As Boolean
        Get
            Return CType(Me("PermettiDrop"),Boolean)
        End Get
        Set
            Me("PermettiDrop") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("48")>  _
    Public Property sizePrezzo() As Single
        Get
            Return CType(Me("sizePrezzo"),Single)
        End Get
        Set
            Me("sizePrezzo") = value
        End Set
    End Property
End Class
