Imports Microsoft
Imports Microsoft.VisualBasic.DateAndTime
Imports System.Text.RegularExpressions
Imports System.Net.Mail
Imports System.Net
Imports System.Net.Dns
Imports System.Net.Sockets
Imports MySql.Data.MySqlClient
Imports System.Globalization
Imports System.Data
Imports System.Windows.Forms
Imports System.Security.Cryptography

''' <summary>
''' Gates entry to the program through a login form. The user enters an email address and a session
''' code, then requests a six-digit verification code, which is stored on the matching row of
''' tbl_hazop_user_login and emailed to them; they then submit all three values to log in. Both the
''' code request and the login first read the row's allowed_status, then compare the time_sw_used
''' total in tbl_hazop_user_login_logout_data against duration_sw_allowed. A login also requires
''' that the row is not already marked logged in and compares the license expiry with the date from
''' a web server's Date header; it then marks the row logged in, records a login entry, zeroes the
''' code and opens the main window. Helpers return results through shared fields and
''' global_variables rather than return values, so a caller must run a helper before reading the
''' field it sets, and every database step opens its own connection from connection_string.
''' </summary>
Public Class frm_login
    ''' <summary>
    ''' Shared connection that most methods replace with a fresh one and dispose in their Finally
    ''' block, so it is open only while one query runs.
    ''' </summary>
    Dim MysqlConn As MySqlConnection
    ''' <summary>
    ''' Both command fields are reassigned for each query and hold whichever statement ran last.
    ''' </summary>
    Dim Command_1 As MySqlCommand = New MySqlCommand
    Dim Command_2 As MySqlCommand = New MySqlCommand
    ''' <summary>
    ''' Expiry text from the expiry_date column, set by License_checking; it must be in dd-MM-yyyy
    ''' form because it is parsed with that exact pattern.
    ''' </summary>
    Dim expiry_date_license As String
    ''' <summary>
    ''' Code made by the last press of the generate button; it is written to the user row and
    ''' inserted into the email body.
    ''' </summary>
    Public random_value1 As Integer
    ''' <summary>
    ''' Running total of time_sw_used values; callers set it to zero before duration_validity_check
    ''' adds to it.
    ''' </summary>
    Public total_time_sw_used_till_now As Integer
    ''' <summary>
    ''' Limit read from duration_sw_allowed; a request is refused only when the total is strictly
    ''' greater, so a total equal to the limit still passes.
    ''' </summary>
    Public duraation_sw_allowed As Integer
    Public duration_check_result As String
    ''' <summary>
    ''' Set to "PASS" when a user row matches both the email address and the session code, and to
    ''' "FAIL" otherwise.
    ''' </summary>
    Public email_session_code_result As String
    ''' <summary>
    ''' "PASS" when the user row has login_status 0; "FAIL" is read by the generate handler as a
    ''' session that was never closed.
    ''' </summary>
    Public login_status_value_is_zero_result As String
    ''' <summary>
    ''' host_name on the user row while login_status is 1; compared with this machine's name to
    ''' decide between refusing and resetting.
    ''' </summary>
    Public host_name_last_value As String
    ''' <summary>
    ''' login_date_time_crash of the newest open entry, used as the start time when the length of an
    ''' unclosed session is computed.
    ''' </summary>
    Public login_date_last_value As Date
    ''' <summary>
    ''' allowed_status from the user row; the value 0 blocks both login and code generation.
    ''' </summary>
    Public allowed_disallowed_status_value As Integer
    'Check Internet Connetivity using Pinvoke
    Private Declare Function InternetGetConnectedState Lib "wininet" (ByRef conn As Long, ByVal val As Long) As Boolean

    ''' <summary>
    ''' Login handler: checks that each box is filled, in order, then runs the allowed, zero-code
    ''' and time-limit checks before two database matches. Any failure shows a message and stops,
    ''' and License_checking runs only after both matches pass.
    ''' </summary>
    Private Sub btn_login_Click(sender As Object, e As EventArgs) Handles btn_log_in.Click
        If tbx_email_address.Text = "" Then
            MsgBox("Enter Email Address first", MsgBoxStyle.Information, "Hazop Software - Alert Message")
            tbx_email_address.Focus()
        Else
            If tbx_session_code.Text = "" Then
                MsgBox("Enter Session Code first", MsgBoxStyle.Information, "Hazop Software - Alert Message")
                tbx_session_code.Focus()
            Else
                If tbx_verification_code.Text = "" Then
                    MsgBox("Enter Verification Code first", MsgBoxStyle.Information, "Hazop Software - Alert Message")
                    tbx_verification_code.Focus()
                Else
                    ' Label5 acts as a busy indicator; the refusal branches hide it again before
                    ' showing their message.
                    Label5.Visible = True

                    ' Also copies both text boxes into global_variables.session_code and
                    ' user_email_address, which the later helpers filter on.
                    checking_allowed_disallowed_value()
                    If allowed_disallowed_status_value = 0 Then
                        Label5.Visible = False
                        MsgBox("User has been disallowed - Please contact Administrator", MsgBoxStyle.Information, "Hazop Software - Alert Message")
                        tbx_email_address.Clear()
                        tbx_session_code.Clear()
                        tbx_verification_code.Clear()
                    Else
                        ' "0" is the value verification_code_reset_to_zero writes after a
                        ' successful login, so typing it would match a code that has already been
                        ' used; it is refused before any query.
                        If tbx_verification_code.Text = "0" Then
                            Label5.Visible = False
                            MsgBox("Please generate verification code", MsgBoxStyle.Information, "Hazop Software - Alert Message")
                            tbx_verification_code.Clear()
                        Else
                            ' Zeroed first because duration_validity_check adds to the field;
                            ' without this a second click would count the same rows twice.
                            total_time_sw_used_till_now = 0
                            reading_duration_allowed_value()
                            duration_validity_check()
                            ' Example: an allowance of 3600 with logged entries of 1500 and 2200
                            ' gives 3700, which exceeds the limit, so the login stops here.
                            If total_time_sw_used_till_now > duraation_sw_allowed Then
                                Label5.Visible = False
                                MsgBox("Time Limit exceeded", MsgBoxStyle.Information, "Hazop Software - Alert Message")
                            Else
                                MysqlConn = New MySqlConnection
                                MysqlConn.ConnectionString = connection_string

                                Dim reader1 As MySqlDataReader

                                Try
                                    MysqlConn.Open()
                                    Dim query_1 As String
                                    Dim email_address As String = tbx_email_address.Text
                                    Dim session_code As String = tbx_session_code.Text
                                    Dim verification_code As String = tbx_verification_code.Text
                                    ' All three values must match the same row; the parameters
                                    ' keep the typed text out of the SQL string.
                                    query_1 = "SELECT * FROM `tbl_hazop_user_login` WHERE email_address = @email_address AND verification_code = @verification_code AND session_code = @session_code   "
                                    Command_1 = New MySqlCommand(query_1, MysqlConn)
                                    Command_1.Parameters.AddWithValue("@email_address", email_address)
                                    Command_1.Parameters.AddWithValue("@verification_code", verification_code)
                                    Command_1.Parameters.AddWithValue("@session_code", session_code)
                                    reader1 = Command_1.ExecuteReader
                                    Dim count As Integer
                                    count = 0
                                    ' Rows are counted one by one; a single matching row is
                                    ' enough, and extra duplicates change nothing.
                                    While reader1.Read
                                        count = count + 1
                                    End While
                                    MysqlConn.Close()
                                    ' On a match the email address is stored globally for the rest
                                    ' of the program; otherwise the handler exits without a
                                    ' further query.
                                    If count > 0 Then
                                        global_variables.user_email_address = tbx_email_address.Text
                                    Else
                                        Label5.Visible = False
                                        MsgBox("Email Address / Session Code / Verification Code Does not exist / match", MsgBoxStyle.Information, "Hazop Software - Alert Message")
                                        Exit Sub
                                    End If
                                Catch ex As MySqlException
                                    MessageBox.Show(ex.Message)
                                    Exit Sub
                                Finally
                                    MysqlConn.Dispose()
                                End Try

                                ' The second query requires login_status 0 on the same row. A row
                                ' still at 1 means an earlier login was never ended, so the
                                ' account is reported as in use.
                                MysqlConn = New MySqlConnection(connection_string)
                                Try
                                    MysqlConn.Open()
                                    Dim query_2 As String
                                    Dim email_address1 As String = tbx_email_address.Text
                                    ' Stored globally so entry_module and the logging helpers
                                    ' filter on the same session code.
                                    global_variables.session_code = tbx_session_code.Text
                                    query_2 = "SELECT * FROM `tbl_hazop_user_login` WHERE email_address = @email_address AND session_code = @session_code AND login_status = 0 "
                                    Command_2 = New MySqlCommand(query_2, MysqlConn)
                                    Command_2.Parameters.AddWithValue("@email_address", email_address1)
                                    Command_2.Parameters.AddWithValue("@session_code", global_variables.session_code)
                                    reader1 = Command_2.ExecuteReader
                                    Dim count1 As Integer
                                    count1 = 0
                                    While reader1.Read
                                        count1 = count1 + 1
                                    End While
                                    MysqlConn.Close()
                                    ' The Then branch is empty: a match simply falls through to
                                    ' the license step.
                                    If count1 > 0 Then
                                    Else
                                        Label5.Visible = False
                                        MsgBox("Login Account Already in Use", MsgBoxStyle.Information, "Hazop Software - Alert Message")
                                        Exit Sub
                                    End If
                                Catch ex As MySqlException
                                    MessageBox.Show(ex.Message)
                                    Exit Sub
                                Finally
                                    MysqlConn.Dispose()
                                End Try

                                ' Exceptions from the license step are shown but not rethrown, so
                                ' the login form stays open.
                                Try
                                    License_checking()
                                Catch ex As Exception
                                    MessageBox.Show(ex.Message)
                                Finally
                                End Try
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' End terminates the whole application at once, not only this form.
    ''' </summary>
    Private Sub btn_cancel_Click(sender As Object, e As EventArgs) Handles btn_cancel.Click
        End
    End Sub
    ''' <summary>
    ''' Reads expiry_date for this email address and session code. If the machine reports an
    ''' internet connection, it compares that date with the date from a web response: an expired
    ''' license ends the program, and a valid one goes on to entry_module.
    ''' </summary>
    Private Sub License_checking()
        Try
            MysqlConn = New MySqlConnection
            MysqlConn.ConnectionString = connection_string
            MysqlConn.Open()

            Dim reader As MySqlDataReader
            Dim query As String
            Dim email_address As String = tbx_email_address.Text
            Dim session_code As String = tbx_session_code.Text
            query = "SELECT * FROM `tbl_hazop_user_login` WHERE email_address = @email_address AND session_code = @session_code "
            Command_1 = New MySqlCommand(query, MysqlConn)
            Command_1.Parameters.AddWithValue("@email_address", email_address)
            Command_1.Parameters.AddWithValue("@session_code", session_code)
            reader = Command_1.ExecuteReader
            ' Only the first matching row is read; with no row, expiry_date_license keeps whatever
            ' it held before.
            reader.Read()
            If reader.HasRows Then
                expiry_date_license = reader.Item("expiry_date").ToString
            End If
            MysqlConn.Close()

        Catch ex As MySqlException
            MessageBox.Show(ex.Message)

        Finally
            MysqlConn.Dispose()
        End Try
        Try
            Dim conn As Boolean
            ' InternetGetConnectedState from wininet returns True when the system reports a
            ' connection; its first argument receives the connection flags.
            conn = InternetGetConnectedState(internet_connectivity_status_output, 0)

            ' Without a connection, both the expiry check and entry_module are skipped, so the
            ' login goes no further.
            If conn Then
                'Here we got the value from the database in string format, column_name = expiry_date
                'We will convert it into date format //
                final_allowed_date_string_converted_date = DateTime.ParseExact(expiry_date_license, "dd-MM-yyyy", CultureInfo.InvariantCulture.DateTimeFormat)


                'Here we have got the current date by pining google.com web site //
                Dim myWebRequest As HttpWebRequest = WebRequest.Create("http://www.google.com")
                ' The current date is taken from the server's HTTP Date header, so changing the
                ' local clock does not affect the expiry check.
                Dim myWebResponse As WebResponse = myWebRequest.GetResponse()
                Dim todaysDates As String
                todaysDates = myWebResponse.Headers("date")
                ' The header is in RFC 1123 form in GMT. AssumeUniversal reads it as UTC and
                ' returns local time, which is then stored back as text in the String variable and
                ' converted again on the next line.
                todaysDates = DateTime.ParseExact(todaysDates, "ddd, dd MMM yyyy HH:mm:ss 'GMT'", System.Globalization.CultureInfo.InvariantCulture.DateTimeFormat, System.Globalization.DateTimeStyles.AssumeUniversal)
                Dim todays_date As DateTime = Convert.ToDateTime(todaysDates)
                current_internet_date = todays_date
                ' Whole days from the web date to the expiry date: an expiry three days ahead
                ' gives 3, and any negative result means the expiry date has passed.
                days_diff_final_allowed_date_string_and_current_internet_date = DateDiff(DateInterval.Day, current_internet_date, final_allowed_date_string_converted_date)
                If days_diff_final_allowed_date_string_and_current_internet_date < 0 Then
                    Label5.Visible = False
                    ' End closes the application straight after the message.
                    MsgBox(" License expired - Program will Close", MsgBoxStyle.Information, "Hazop Software - Alert Message")
                    End
                Else

                    entry_module()

                End If

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
        End Try
    End Sub
    ''' <summary>
    ''' Marks the user row as logged in with this machine's host name and IPv4 address, writes the
    ''' login entry and zeroes the code. It then opens the main window with the open-project form
    ''' maximised inside it and closes this form.
    ''' </summary>
    Private Sub entry_module()
        'Window Name - Login Window // Action - Entry Module // Parameter 1 - Login Success // Parameter 3 - IP Address, Email Address, Host Name
        Try
            MysqlConn = New MySqlConnection
            MysqlConn.ConnectionString = connection_string
            MysqlConn.Open()
            Dim query1 As String
            Dim email_address As String = tbx_email_address.Text
            ' Fills global_variables.host_name and user_ip_address before they are passed as
            ' parameters.
            get_host_name_and_ip_address()
            ' Setting login_status to 1 is what makes a later login with the same session code
            ' fail the status-0 check.
            query1 = "UPDATE tbl_hazop_user_login SET login_status = 1, host_name = @host_name,user_ip_address = @user_ip_address WHERE email_address = @email_address AND session_code = @session_code "
            Command_2 = New MySqlCommand(query1, MysqlConn)
            Command_2.Parameters.AddWithValue("@host_name", global_variables.host_name)
            Command_2.Parameters.AddWithValue("@user_ip_address", global_variables.user_ip_address)
            Command_2.Parameters.AddWithValue("@email_address", email_address)
            Command_2.Parameters.AddWithValue("@session_code", global_variables.session_code)
            Command_2.ExecuteNonQuery()
            MysqlConn.Close()
            ' Both helpers open their own connections; zeroing the code afterwards stops the code
            ' that was just used from logging in again.
            date_time_login_info_insertion()
            verification_code_reset_to_zero()
            hazop_main.Show()
            ' frm_1_open_project is the form's default instance, shown as an MDI child of
            ' hazop_main.
            frm_1_open_project.MdiParent = hazop_main
            frm_1_open_project.Show()

            frm_1_open_project.WindowState = FormWindowState.Maximized
            Me.Close()
        Catch ex As MySqlException
            MessageBox.Show(ex.Message)
        Finally
            MysqlConn.Dispose()


        End Try
    End Sub

    ''' <summary>
    ''' Both progress labels start hidden; the two buttons show them while their work is running.
    ''' </summary>
    Private Sub frm_login_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label4.Visible = False
        Label5.Visible = False

    End Sub
    ''' <summary>
    ''' Records a login in tbl_hazop_user_login_logout_data in three steps. It sets login_status 0
    ''' on the existing rows for this email address and session code, inserts a new entry with
    ''' status 1, and then sets status 1 on every row for that pair.
    ''' </summary>
    Private Sub date_time_login_info_insertion()
        Dim myWebRequest As HttpWebRequest = WebRequest.Create("http://www.google.com")
        Dim myWebResponse As WebResponse = myWebRequest.GetResponse()
        Dim todaysDates As String
        ' The date comes from the same web response that License_checking uses, not from the local
        ' clock.
        todaysDates = myWebResponse.Headers("date")

        ' The raw header text is kept in the globals; login_date_time_crash is later read back as
        ' the start of a session that was never closed.
        global_variables.login_date_time = myWebResponse.Headers("date")
        global_variables.login_date_time_crash = myWebResponse.Headers("date")

        ' todaysDates becomes the parsed date turned back into text in the current culture, and
        ' that text is stored as login_date.
        todaysDates = DateTime.ParseExact(todaysDates, "ddd, dd MMM yyyy HH:mm:ss 'GMT'", System.Globalization.CultureInfo.InvariantCulture.DateTimeFormat, System.Globalization.DateTimeStyles.AssumeUniversal)

        Try
            MysqlConn = New MySqlConnection
            MysqlConn.ConnectionString = connection_string
            MysqlConn.Open()
            Dim query1 As String
            Dim email_address As String = tbx_email_address.Text
            ' Clears login_status on the existing rows for this pair before the new entry is
            ' inserted.
            query1 = "UPDATE tbl_hazop_user_login_logout_data SET login_status = 0 WHERE email_address = @email_address AND session_code = @session_code"
            Command_2 = New MySqlCommand(query1, MysqlConn)
            Command_2.Parameters.AddWithValue("@email_address", email_address)
            Command_2.Parameters.AddWithValue("@session_code", global_variables.session_code)
            Command_2.ExecuteNonQuery()
            MysqlConn.Close()
        Catch ex As MySqlException
            MessageBox.Show(ex.Message)
        Finally
            MysqlConn.Dispose()


        End Try


        Try
            Using con As New MySqlConnection(connection_string)
                con.Open()
                Using cmd1 As MySqlCommand = con.CreateCommand()
                    cmd1.CommandText = "Insert into tbl_hazop_user_login_logout_data(email_address,login_date,login_time,logout_date,logout_time,host_name,user_ip_address,login_status,session_code,login_date_time_crash) values (@c1,@c2,@c3,@c4,@c5,@c6,@c7,@c8,@c9,@c10)"
                    cmd1.Parameters.AddWithValue("@c1", global_variables.user_email_address)

                    cmd1.Parameters.AddWithValue("@c2", todaysDates)
                    ' The login time uses the local clock, unlike the date, which comes from the
                    ' web server.
                    Dim time As String = TimeOfDay.ToString("HH:mm:ss")
                    cmd1.Parameters.AddWithValue("@c3", time)
                    ' The literal text "Null" is stored for the logout date and time, not a
                    ' database NULL.
                    cmd1.Parameters.AddWithValue("@c4", "Null")
                    cmd1.Parameters.AddWithValue("@c5", "Null")
                    cmd1.Parameters.AddWithValue("@c6", global_variables.host_name)
                    cmd1.Parameters.AddWithValue("@c7", global_variables.user_ip_address)
                    cmd1.Parameters.AddWithValue("@c8", 1)
                    cmd1.Parameters.AddWithValue("@c9", global_variables.session_code)
                    ' The raw header string goes into login_date_time_crash, the column that
                    ' reading_login_date_info_from_login_logout_table sorts on to find the latest
                    ' entry.
                    cmd1.Parameters.AddWithValue("@c10", global_variables.login_date_time_crash)
                    cmd1.ExecuteNonQuery()
                End Using
                con.Close()
            End Using
        Catch ex As MySqlException
            MessageBox.Show(ex.Message)
        Finally
        End Try
        Try
            MysqlConn = New MySqlConnection
            MysqlConn.ConnectionString = connection_string
            MysqlConn.Open()
            Dim query1 As String
            Dim email_address As String = tbx_email_address.Text
            ' Sets status 1 on every row for this email address and session code, including the
            ' older rows set to 0 above.
            query1 = "UPDATE tbl_hazop_user_login_logout_data SET login_status = 1 WHERE email_address = @email_address AND session_code = @session_code  "
            Command_2 = New MySqlCommand(query1, MysqlConn)
            Command_2.Parameters.AddWithValue("@email_address", global_variables.user_email_address)
            Command_2.Parameters.AddWithValue("@session_code", global_variables.session_code)
            Command_2.ExecuteNonQuery()
            MysqlConn.Close()
        Catch ex As MySqlException
            MessageBox.Show(ex.Message)
        Finally
            MysqlConn.Dispose()


        End Try
    End Sub
    ''' <summary>
    ''' Stores the machine name and an IPv4 address for it. When several IPv4 addresses are listed
    ''' the last one is kept, and with none, user_ip_address keeps its earlier value.
    ''' </summary>
    Private Sub get_host_name_and_ip_address()
        global_variables.host_name = Net.Dns.GetHostName
        For Each ip As IPAddress In Dns.GetHostEntry(global_variables.host_name).AddressList
            Select Case Convert.ToInt32(ip.AddressFamily)
                Case 2 ' InterNetwork. The Internet Protocol version 4 (IPv4) address family


                    global_variables.user_ip_address = ip.ToString
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Code request: checks that the email address and session code exist, that the user is allowed
    ''' and within the time limit, and handles a session left open. It then stores a new random code
    ''' on the user row and emails it.
    ''' </summary>
    Private Sub btn_generate_code_Click(sender As Object, e As EventArgs) Handles btn_generate_code.Click
        Label4.Visible = True
        Try
            ' Or evaluates both sides, and either box being empty stops the request.
            If tbx_email_address.Text = "" Or tbx_session_code.Text = "" Then
                Label4.Visible = False
                MsgBox("Please enter valid email address / session code", MsgBoxStyle.Information, "Hazop Software - Alert Message")
                Exit Sub
            End If
        Catch ex As MySqlException
            MessageBox.Show(ex.Message)
        Finally

        End Try
        ' Also copies both boxes into global_variables, which every later helper in this handler
        ' uses.
        check_if_email_session_value_correct()
        If (email_session_code_result = "FAIL") Then
            Label4.Visible = False
            MsgBox("Please enter valid email address / session code", MsgBoxStyle.Information, "Hazop Software - Alert Message")
            tbx_email_address.Clear()
            tbx_session_code.Clear()
        Else
            checking_allowed_disallowed_value()
            If allowed_disallowed_status_value = 0 Then
                Label4.Visible = False
                MsgBox("User has been disallowed - Please contact Administrator", MsgBoxStyle.Information, "Hazop Software - Alert Message")
                tbx_email_address.Clear()
                tbx_session_code.Clear()
                tbx_verification_code.Clear()
            Else
                ' Zeroed before the total is added up, as in the login handler.
                total_time_sw_used_till_now = 0
                reading_duration_allowed_value()
                duration_validity_check()
                If total_time_sw_used_till_now > duraation_sw_allowed Then
                    Label4.Visible = False
                    MsgBox("Time Limit exceeded", MsgBoxStyle.Information, "Hazop Software - Alert Message")
                Else
                    ' "FAIL" means the user row's login_status is not 0, so an earlier login was
                    ' never closed.
                    check_if_login_status_value_is_zero()
                    If login_status_value_is_zero_result = "FAIL" Then
                        ' Reads the host name stored while the row was flagged 1; the comparison
                        ' below decides whether a different machine holds the session.
                        check_last_accessed_machine_name_value()
                        global_variables.host_name = Net.Dns.GetHostName
                        ' A different machine: the request is refused and exits before any code is
                        ' made.
                        If global_variables.host_name <> host_name_last_value Then
                            Label4.Visible = False
                            MsgBox("Another user with same email address / session code logged in ", MsgBoxStyle.Information, "Hazop Software - Alert Message")
                            tbx_email_address.Clear()
                            tbx_session_code.Clear()
                            Exit Sub
                        End If
                        ' The same machine: treated as a session that crashed. A closing entry
                        ' with the elapsed time is written, and both tables go back to status 0
                        ' before a new code is issued.
                        If global_variables.host_name = host_name_last_value Then
                            Label4.Visible = False
                            MsgBox("Account Reset ", MsgBoxStyle.Information, "Hazop Software - Alert Message")
                            Label4.Visible = True
                            ' Must run before the insert, which subtracts this start time from the
                            ' current web date.
                            reading_login_date_info_from_login_logout_table()
                            insert_datat_into_login_logout_table_in_case_of_crash()
                            ' After these resets the login handler's status-0 check passes once
                            ' the new code is used.
                            reset_login_status_to_zero_in_tbl_hazop_user_login()
                            reset_login_status_to_zero_in_tbl_hazop_user_login_logout_data()
                        End If
                    End If
                    ' Reached when the status was already 0, or after the reset above.
                    Dim random_value As Integer
                    random_value = RandomNumberGenerator.GetInt32(100000, 999999)    'Random number generation between the two numbers // Include 100000 but excludes 999999 as upper bound
                    random_value1 = random_value                'Converting Function variable to global variable
                    Try
                        MysqlConn = New MySqlConnection
                        MysqlConn.ConnectionString = connection_string
                        MysqlConn.Open()
                        Dim query1 As String
                        Dim email_address As String = tbx_email_address.Text
                        query1 = "UPDATE tbl_hazop_user_login SET verification_code = @verification_code, host_name = @host_name,user_ip_address = @user_ip_address WHERE email_address = @email_address AND session_code = @session_code"
                        Command_2 = New MySqlCommand(query1, MysqlConn)
                        ' Stored as text and compared at login with the typed code as a string
                        ' parameter.
                        Command_2.Parameters.AddWithValue("@verification_code", CStr(random_value1))
                        Command_2.Parameters.AddWithValue("@host_name", global_variables.host_name)
                        Command_2.Parameters.AddWithValue("@user_ip_address", global_variables.user_ip_address)
                        Command_2.Parameters.AddWithValue("@email_address", email_address)
                        Command_2.Parameters.AddWithValue("@session_code", global_variables.session_code)
                        Command_2.ExecuteNonQuery()
                        MysqlConn.Close()
                    Catch ex As MySqlException
                        MessageBox.Show(ex.Message)
                    Finally
                        MysqlConn.Dispose()

                    End Try

                    ' Mail errors are only shown; the code is already saved, so a later request
                    ' simply overwrites it.
                    Try

                        Dim recipient1 As String = tbx_email_address.Text
                        Dim myEmailMessage As New MailMessage
                        myEmailMessage.Subject = "One-time Verification code - PHAMaster - Hazop software  "
                        myEmailMessage.To.Add(recipient1)


                        myEmailMessage.From = New MailAddress("admin@hazop-mail.example")
                        ' The code is appended after the message text.
                        myEmailMessage.Body = "This is Your one-time Verification code for PHAMaster - Hazop software  " & random_value1
                        Dim SMTPServer As New SmtpClient("smtpout.secureserver.net")
                        SMTPServer.EnableSsl = True
                        ' Port 587 with EnableSsl starts TLS on the connection; the account
                        ' password is read from the smtp_password application setting.
                        SMTPServer.Credentials = New System.Net.NetworkCredential("admin@hazop-mail.example", System.Configuration.ConfigurationManager.AppSettings("smtp_password"))
                        SMTPServer.Port = 587
                        SMTPServer.Send(myEmailMessage)
                        SMTPServer.Dispose()
                        myEmailMessage.Dispose()
                        Label4.Visible = False
                        MsgBox(" Verification Code generated and sent Successfully", MsgBoxStyle.Information, "Hazop Software - Alert Message")
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    Finally
                    End Try
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Loads every logout-data row for the session code whose time_sw_used is not 0 into
    ''' DataGridView1, then adds the cell at index 8 of each grid row to
    ''' total_time_sw_used_till_now.
    ''' </summary>
    Private Sub duration_validity_check()

        Dim sdb As MySqlDataAdapter
        Dim dtbl As New DataTable()
        Dim query_str As String = "SELECT * FROM `tbl_hazop_user_login_logout_data` WHERE session_code = @session_code  And time_sw_used <> 0  "

        ' Convert Zero Datetime=True makes the connector return zero date values as
        ' DateTime.MinValue instead of throwing while filling the table.
        Using MysqlConn As New MySqlConnection(connection_string & ";Convert Zero Datetime=True")
            Try
                MysqlConn.Open()
                sdb = New MySqlDataAdapter(query_str, MysqlConn)
                sdb.SelectCommand.Parameters.AddWithValue("@session_code", global_variables.session_code)
                sdb.Fill(dtbl)
                MysqlConn.Close()
                sdb.Dispose()
            Catch ex As Exception
                MysqlConn.Close()
                MsgBox(ex.Message)
            End Try
        End Using
        ' The sum is read through the grid, so the column position in the SELECT * result decides
        ' what is added. Example: rows holding 600 and 900 at index 8 add 1500.
        DataGridView1.DataSource = dtbl
        For Each row As DataGridViewRow In DataGridView1.Rows
            total_time_sw_used_till_now += row.Cells(8).Value
        Next
    End Sub
    ''' <summary>
    ''' Reads duration_sw_allowed from the first user row with this session code and converts it
    ''' with CInt. With no matching row, the field keeps its earlier value.
    ''' </summary>
    Private Sub reading_duration_allowed_value()
        ' Sets the global session code that duration_validity_check then filters on, which is why
        ' this helper runs first.
        global_variables.session_code = tbx_session_code.Text

        Try

            Using con As New MySqlConnection(connection_string)
                con.Open()
                Dim cmd As New MySqlCommand("Select * from `tbl_hazop_user_login` Where session_code = @session_code", con)
                cmd.Parameters.AddWithValue("@session_code", global_variables.session_code)

                Dim sdr As MySqlDataReader = cmd.ExecuteReader()
                sdr.Read()
                If sdr.HasRows Then
                    Dim mylocalvar As String
                    Dim total_time_sw_used_previously_saved As String
                    total_time_sw_used_previously_saved = sdr("duration_sw_allowed").ToString
                    mylocalvar = total_time_sw_used_previously_saved
                    duraation_sw_allowed = CInt(mylocalvar)
                End If

                con.Close()
            End Using


        Catch ex As MySqlException
            MessageBox.Show(ex.Message)
        Finally

        End Try

    End Sub
    ''' <summary>
    ''' Writes "0" into verification_code, together with the current host and IP, so the code that
    ''' was just used cannot log in again.
    ''' </summary>
    Private Sub verification_code_reset_to_zero()
        Try
            MysqlConn = New MySqlConnection
            MysqlConn.ConnectionString = connection_string
            MysqlConn.Open()
            Dim query1 As String
            Dim email_address As String = tbx_email_address.Text
            Dim verification_code As Integer = 0
            query1 = "UPDATE tbl_hazop_user_login SET verification_code = @verification_code, host_name = @host_name,user_ip_address = @user_ip_address WHERE email_address = @email_address AND session_code = @session_code"
            Command_2 = New MySqlCommand(query1, MysqlConn)
            Command_2.Parameters.AddWithValue("@verification_code", CStr(verification_code))
            Command_2.Parameters.AddWithValue("@host_name", global_variables.host_name)
            Command_2.Parameters.AddWithValue("@user_ip_address", global_variables.user_ip_address)
            Command_2.Parameters.AddWithValue("@email_address", email_address)
            Command_2.Parameters.AddWithValue("@session_code", global_variables.session_code)
            Command_2.ExecuteNonQuery()
            MysqlConn.Close()
        Catch ex As MySqlException
            MessageBox.Show(ex.Message)
        Finally
            MysqlConn.Dispose()

        End Try
    End Sub
    ''' <summary>
    ''' Sets "PASS" when any user row has both the session code and the email address.
    ''' </summary>
    Private Sub check_if_email_session_value_correct()
        global_variables.session_code = tbx_session_code.Text
        global_variables.user_email_address = tbx_email_address.Text
        Try

            Using con As New MySqlConnection(connection_string)
                con.Open()
                Dim cmd As New MySqlCommand("Select * from `tbl_hazop_user_login` Where session_code = @session_code AND email_address = @email_address", con)
                cmd.Parameters.AddWithValue("@session_code", global_variables.session_code)
                cmd.Parameters.AddWithValue("@email_address", global_variables.user_email_address)

                Dim sdr As MySqlDataReader = cmd.ExecuteReader()
                ' Read moves to the first row; HasRows is true whenever the query matched at least
                ' one row.
                sdr.Read()

                If sdr.HasRows Then
                    email_session_code_result = "PASS"
                Else
                    email_session_code_result = "FAIL"
                End If
                con.Close()
            End Using


        Catch ex As MySqlException
            MessageBox.Show(ex.Message)
        Finally

        End Try

    End Sub
    ''' <summary>
    ''' Sets login_status back to 0 on the user row, so the status-0 check at login passes.
    ''' </summary>
    Private Sub reset_login_status_to_zero_in_tbl_hazop_user_login()
        global_variables.session_code = tbx_session_code.Text
        global_variables.user_email_address = tbx_email_address.Text
        Try
            MysqlConn = New MySqlConnection
            MysqlConn.ConnectionString = connection_string
            MysqlConn.Open()
            Dim query1 As String
            Dim login_status As Integer = 0
            query1 = "UPDATE tbl_hazop_user_login SET login_status = @login_status WHERE email_address = @email_address AND session_code = @session_code"
            Command_2 = New MySqlCommand(query1, MysqlConn)
            Command_2.Parameters.AddWithValue("@login_status", CStr(login_status))
            Command_2.Parameters.AddWithValue("@email_address", global_variables.user_email_address)
            Command_2.Parameters.AddWithValue("@session_code", global_variables.session_code)
            Command_2.ExecuteNonQuery()
            MysqlConn.Close()
        Catch ex As MySqlException
            MessageBox.Show(ex.Message)
        Finally
            MysqlConn.Dispose()

        End Try
    End Sub
    ''' <summary>
    ''' Applies the same reset to every logout-data row for this email address and session code.
    ''' </summary>
    Private Sub reset_login_status_to_zero_in_tbl_hazop_user_login_logout_data()
        global_variables.session_code = tbx_session_code.Text
        global_variables.user_email_address = tbx_email_address.Text
        Try
            MysqlConn = New MySqlConnection
            MysqlConn.ConnectionString = connection_string
            MysqlConn.Open()
            Dim query1 As String
            Dim login_status As Integer = 0
            query1 = "UPDATE  tbl_hazop_user_login_logout_data SET login_status = @login_status WHERE email_address = @email_address AND session_code = @session_code"
            Command_2 = New MySqlCommand(query1, MysqlConn)
            Command_2.Parameters.AddWithValue("@login_status", CStr(login_status))
            Command_2.Parameters.AddWithValue("@email_address", global_variables.user_email_address)
            Command_2.Parameters.AddWithValue("@session_code", global_variables.session_code)
            Command_2.ExecuteNonQuery()
            MysqlConn.Close()
        Catch ex As MySqlException
            MessageBox.Show(ex.Message)
        Finally
            MysqlConn.Dispose()

        End Try
    End Sub
    ''' <summary>
    ''' Tests whether the user row's login_status is 0; the value is sent as the string "0".
    ''' </summary>
    Private Sub check_if_login_status_value_is_zero()
        global_variables.session_code = tbx_session_code.Text
        global_variables.user_email_address = tbx_email_address.Text
        Try

            Using con As New MySqlConnection(connection_string)
                con.Open()
                Dim login_status1 As Integer = 0
                Dim cmd As New MySqlCommand("Select * from `tbl_hazop_user_login` Where session_code = @session_code AND email_address = @email_address AND login_status = @login_status", con)
                cmd.Parameters.AddWithValue("@session_code", global_variables.session_code)
                cmd.Parameters.AddWithValue("@email_address", global_variables.user_email_address)
                cmd.Parameters.AddWithValue("@login_status", CStr(login_status1))

                Dim sdr As MySqlDataReader = cmd.ExecuteReader()
                sdr.Read()

                If sdr.HasRows Then
                    login_status_value_is_zero_result = "PASS"
                Else
                    login_status_value_is_zero_result = "FAIL"
                End If
                con.Close()
            End Using


        Catch ex As MySqlException
            MessageBox.Show(ex.Message)
        Finally

        End Try

    End Sub
    ''' <summary>
    ''' Reads host_name from the user row only while it is flagged 1; otherwise host_name_last_value
    ''' is left unchanged.
    ''' </summary>
    Private Sub check_last_accessed_machine_name_value()
        global_variables.session_code = tbx_session_code.Text
        global_variables.user_email_address = tbx_email_address.Text
        Try

            Using con As New MySqlConnection(connection_string)
                con.Open()
                Dim login_status1 As Integer = 1
                Dim cmd As New MySqlCommand("Select * from `tbl_hazop_user_login` Where session_code = @session_code AND email_address = @email_address AND login_status = @login_status", con)
                cmd.Parameters.AddWithValue("@session_code", global_variables.session_code)
                cmd.Parameters.AddWithValue("@email_address", global_variables.user_email_address)
                cmd.Parameters.AddWithValue("@login_status", CStr(login_status1))

                Dim sdr As MySqlDataReader = cmd.ExecuteReader()
                sdr.Read()

                If sdr.HasRows Then
                    host_name_last_value = sdr("host_name").ToString
                End If

                con.Close()
            End Using


        Catch ex As MySqlException
            MessageBox.Show(ex.Message)
        Finally

        End Try

    End Sub
    ''' <summary>
    ''' Reads login_date_time_crash from the first open (status 1) logout-data row after a
    ''' descending sort on that column, meaning the latest login for this pair.
    ''' </summary>
    Private Sub reading_login_date_info_from_login_logout_table()
        global_variables.session_code = tbx_session_code.Text
        global_variables.user_email_address = tbx_email_address.Text
        Try

            Using con As New MySqlConnection(connection_string)
                con.Open()
                Dim login_status1 As Integer = 1
                Dim cmd As New MySqlCommand("Select * from `tbl_hazop_user_login_logout_data` Where session_code = @session_code AND email_address = @email_address AND login_status = @login_status ORDER BY login_date_time_crash DESC", con)
                cmd.Parameters.AddWithValue("@session_code", global_variables.session_code)
                cmd.Parameters.AddWithValue("@email_address", global_variables.user_email_address)
                cmd.Parameters.AddWithValue("@login_status", CStr(login_status1))

                Dim sdr As MySqlDataReader = cmd.ExecuteReader()
                sdr.Read()

                If sdr.HasRows Then
                    ' Assigned to a Date field, so the stored value has to convert to a date.
                    login_date_last_value = sdr("login_date_time_crash")
                End If

                con.Close()
            End Using


        Catch ex As MySqlException
            MessageBox.Show(ex.Message)
        Finally

        End Try

    End Sub
    ''' <summary>
    ''' Writes a closing entry for a session that never logged out. The seconds between the recorded
    ''' login and the current web date are saved as time_sw_used, with the login date and time
    ''' stored as the text "Null" and status 0.
    ''' </summary>
    Private Sub insert_datat_into_login_logout_table_in_case_of_crash()
        Dim upper_most_instance_of_before_last_execution_crash_login_date_info As String
        ' Refreshes the host name and IPv4 address so the entry records this machine.
        get_host_name_and_ip_address()
        Dim myWebRequest As HttpWebRequest = WebRequest.Create("http://www.google.com")
        Dim myWebResponse As WebResponse = myWebRequest.GetResponse()
        ' Uses the same web Date header as the login entries, keeping start and end on one clock.
        upper_most_instance_of_before_last_execution_crash_login_date_info = myWebResponse.Headers("date")
        global_variables.logout_date_time = myWebResponse.Headers("date")
        upper_most_instance_of_before_last_execution_crash_login_date_info = DateTime.ParseExact(upper_most_instance_of_before_last_execution_crash_login_date_info, "ddd, dd MMM yyyy HH:mm:ss 'GMT'", System.Globalization.CultureInfo.InvariantCulture.DateTimeFormat, System.Globalization.DateTimeStyles.AssumeUniversal)

        ' The value is in seconds: a login recorded 90 minutes earlier gives 5400, which
        ' duration_validity_check later adds to the total.
        global_variables.time_difference_mins = global_variables.logout_date_time.Subtract(login_date_last_value).TotalSeconds.ToString
        ' CInt rounds any fractional seconds to the nearest whole number.
        Dim Total_time_spent_sw_saved As Integer = CInt(global_variables.time_difference_mins)


        Try
            Using con As New MySqlConnection(connection_string)
                con.Open()
                Using cmd1 As MySqlCommand = con.CreateCommand()
                    cmd1.CommandText = "Insert into tbl_hazop_user_login_logout_data(email_address,login_date,login_time,logout_date,logout_time,host_name,user_ip_address,login_status,time_sw_used,session_code) values (@c1,@c2,@c3,@c4,@c5,@c6,@c7,@c8,@c9,@c10)"
                    cmd1.Parameters.AddWithValue("@c1", global_variables.user_email_address)
                    cmd1.Parameters.AddWithValue("@c2", "Null")
                    cmd1.Parameters.AddWithValue("@c3", "Null")


                    cmd1.Parameters.AddWithValue("@c4", upper_most_instance_of_before_last_execution_crash_login_date_info)
                    Dim time As String = TimeOfDay.ToString("HH:mm:ss")
                    cmd1.Parameters.AddWithValue("@c5", time)
                    cmd1.Parameters.AddWithValue("@c6", global_variables.host_name)
                    cmd1.Parameters.AddWithValue("@c7", global_variables.user_ip_address)
                    ' Status 0 marks this entry as closed, so later reads of open entries skip it.
                    cmd1.Parameters.AddWithValue("@c8", 0)
                    cmd1.Parameters.AddWithValue("@c9", Total_time_spent_sw_saved)
                    cmd1.Parameters.AddWithValue("@c10", global_variables.session_code)
                    cmd1.ExecuteNonQuery()
                End Using
                con.Close()
            End Using
        Catch ex As MySqlException
            MessageBox.Show(ex.Message)
        Finally
        End Try

    End Sub
    ''' <summary>
    ''' Reads allowed_status from the row for this session code and email address; with no matching
    ''' row, the field keeps its earlier value.
    ''' </summary>
    Private Sub checking_allowed_disallowed_value()
        global_variables.session_code = tbx_session_code.Text
        global_variables.user_email_address = tbx_email_address.Text
        Try

            Using con As New MySqlConnection(connection_string)
                con.Open()
                Dim cmd As New MySqlCommand("Select * from `tbl_hazop_user_login` Where session_code = @session_code AND email_address = @email_address", con)
                cmd.Parameters.AddWithValue("@session_code", global_variables.session_code)
                cmd.Parameters.AddWithValue("@email_address", global_variables.user_email_address)

                Dim sdr As MySqlDataReader = cmd.ExecuteReader()
                sdr.Read()

                If sdr.HasRows Then
                    allowed_disallowed_status_value = sdr("allowed_status")
                End If
                con.Close()
            End Using


        Catch ex As MySqlException
            MessageBox.Show(ex.Message)
        Finally

        End Try

    End Sub
End Class
