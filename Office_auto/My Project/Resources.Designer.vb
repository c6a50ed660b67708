Namespace My.Resources
    ''' <summary>The program's pictures (My Project\Resources.resx), looked up by name.</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager
        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Office_auto.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property Actions_contact_new_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Actions_contact_new_icon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Actions_edit_clear_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Actions_edit_clear_icon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Apps_internet_mail_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Apps_internet_mail_icon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Apps_preferences_system_login_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Apps_preferences_system_login_icon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property E_mail_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("E_mail_icon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Emails_Folder_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Emails_Folder_icon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FIND() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FIND", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Groups_Meeting_Light_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Groups_Meeting_Light_icon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Help_and_Support_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Help_and_Support_icon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Keys_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Keys_icon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Phone_Red_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Phone_Red_icon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Play_Normal_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Play_Normal_icon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Play_Normal_icon___Copy() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Play_Normal_icon___Copy", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Text_Document_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Text_Document_icon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Untitled_11() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Untitled_11", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Zoom_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Zoom_icon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _14_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_14_icon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property applications_ico() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("applications_ico", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property applications_ico1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("applications_ico1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btn1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btn1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btn11() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btn11", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btn2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btn2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btn21() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btn21", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btn3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btn3", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btn4() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btn4", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btn_1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btn_1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btn_2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btn_2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property center() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("center", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property comment_edit_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("comment_edit_icon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property create_ticket_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("create_ticket_icon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property create_ticket_icon1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("create_ticket_icon1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property delete_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("delete_icon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property distributor_report_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("distributor_report_icon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property document_archive_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("document_archive_icon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property docx_mac_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("docx_mac_icon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property edit_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("edit_icon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fax() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("fax", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property file_warning_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("file_warning_icon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property inbox_download_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("inbox_download_icon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property inbox_download_icon___Copy() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("inbox_download_icon___Copy", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property left() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("left", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property mail() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("mail", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property mail_14_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("mail_14_icon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property mail___Copy() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("mail___Copy", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property monitor_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("monitor_icon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property outbox_download_icon_copy() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("outbox_download_icon_copy", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property outbox_download_icon_copy___Copy() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("outbox_download_icon_copy___Copy", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pages_brown_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pages_brown_icon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pdf_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pdf_icon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pic_border() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pic_border", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property print_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("print_icon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property provider_256() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("provider_256", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property right() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("right", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property rules_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("rules_icon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property save_data() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("save_data", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property security_policies_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("security_policies_icon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property update_manager_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("update_manager_icon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
