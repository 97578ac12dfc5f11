Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0")> _
    Friend Class Risorse_Wizard

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        Friend Sub New()
        End Sub

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Talnevel.Risorse_Wizard", GetType(Risorse_Wizard).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_6", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _7() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_7", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property _8() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_8", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend Shared ReadOnly Property Anchor() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Anchor", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '''</summary>
        Friend Shared ReadOnly Property BlueGem() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("BlueGem", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '''</summary>
        Friend Shared ReadOnly Property boop() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("boop", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property btn_access_bg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_access_bg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property btn_action_log_bg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_action_log_bg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property btn_auto_updates_bg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_auto_updates_bg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property btn_backup_bg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_backup_bg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property btn_certificates_bg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_certificates_bg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property btn_change_passwd_bg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_change_passwd_bg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property btn_client_templates_bg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_client_templates_bg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property btn_configure_odbc_bg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_configure_odbc_bg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property btn_crontab_win_bg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_crontab_win_bg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property btn_custom_buttons_bg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_custom_buttons_bg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property btn_databases_bg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_databases_bg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property btn_directories_bg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_directories_bg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property btn_disable_bg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_disable_bg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property btn_domain_user_bg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_domain_user_bg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property btn_edit_bg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_edit_bg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property btn_eventmgr_bg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_eventmgr_bg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property btn_file_manager_bg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_file_manager_bg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property btn_iis_app_pool_bg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_iis_app_pool_bg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property btn_key_info_bg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_key_info_bg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property btn_limits_bg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_limits_bg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property btn_log_manager_bg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_log_manager_bg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property btn_mail_bg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_mail_bg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property btn_mimetypes_bg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_mimetypes_bg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property btn_new_client_bg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_new_client_bg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property btn_new_domain_bg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_new_domain_bg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property btn_notifications_bg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_notifications_bg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property btn_preferences_bg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_preferences_bg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property btn_refresh_bg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_refresh_bg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property btn_session_setup_bg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_session_setup_bg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property btn_setup_bg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_setup_bg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property btn_shared_ssl_bg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_shared_ssl_bg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property btn_shutdown_bg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_shutdown_bg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property btn_site_apppkgs_bg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_site_apppkgs_bg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property btn_skins_bg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_skins_bg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property btn_statistics_bg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_statistics_bg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property btn_subdomains_bg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_subdomains_bg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property btn_support_bg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_support_bg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property btn_system_time_bg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_system_time_bg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property btn_traffic_bg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_traffic_bg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Shared ReadOnly Property btn_web_users_bg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btn_web_users_bg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '''</summary>
        Friend Shared ReadOnly Property BumpIce() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("BumpIce", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '''</summary>
        Friend Shared ReadOnly Property BumpWood() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("BumpWood", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '''</summary>
        Friend Shared ReadOnly Property Highlight() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("Highlight", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '''</summary>
        Friend Shared ReadOnly Property HORN1() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("HORN1", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '''</summary>
        Friend Shared ReadOnly Property sheep_baa() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("sheep_baa", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend Shared ReadOnly Property SheP() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("SheP", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.IO.UnmanagedMemoryStream similar to System.IO.MemoryStream.
        '''</summary>
        Friend Shared ReadOnly Property Un_Slow() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("Un_Slow", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
