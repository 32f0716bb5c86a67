''' <summary>
''' Module members are shared across the whole program and have no initializers, so strings start as
''' Nothing, the level as 0 and dates as Date.MinValue until assigned.
''' </summary>
Module global_variables

    'Project name
    '=============
    Public project_tvnode_lbl As String

    'Nodes treenode label
    '====================
    Public nodes_tvnode_lbl As String

    'HazOp Id treenode label
    '=======================
    Public hazopid_tvnode_lbl As String

    'Action treenode label
    '=====================
    Public actionid_tvnode_lbl As String

    'Email Address
    '=============
    Public user_email_address As String

    'Frm_1 open project treenode level
    '=================================
    Public frm_1_open_project_treeview_level As Integer

    'Host name
    Public host_name As String

    'Ipaddress
    Public user_ip_address As String

    'Login date and time
    Public login_date_time As Date

    'Logout date and time
    Public logout_date_time As Date

    'Time difference between logout and log in time
    Public time_difference_mins As String

    'Session code
    Public session_code As String

    'Handling date and time for crash in application
    Public login_date_time_crash As Date
    ''' <summary>
    ''' Like its login pair above, stays Date.MinValue until assigned.
    ''' </summary>
    Public logout_date_time_crash As Date

    'DateCheck textbox data
    Public date_check_textbox_data As String

    'Licence check: internet connectivity flags, expiry date, current internet date and days left
    Public internet_connectivity_status_output As Long
    Public final_allowed_date_string_converted_date As Date
    Public current_internet_date As Date
    Public days_diff_final_allowed_date_string_and_current_internet_date As Long

    'Database connection string, from the program's config file
    Public ReadOnly Property connection_string As String
        Get
            Return Configuration.ConfigurationManager.ConnectionStrings("hazopdb").ConnectionString
        End Get
    End Property

End Module
