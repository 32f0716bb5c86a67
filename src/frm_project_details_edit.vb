' Loads one project row from table2, matched by project_tvnode_lbl and user_email_address, into
' the form's text boxes and date pickers, and writes the edited values back with an UPDATE keyed
' the same way. Load fills the controls; the update button saves them, and both the update and
' cancel buttons then close this form and show frm_1_open_project maximized inside hazop_main. The
' two date columns pass through the pickers as yyyy/MM/dd text: load slices that text by position,
' and update rebuilds it the same way.
Imports MySql.Data.MySqlClient

Public Class frm_project_details_edit
    ''''''''''''''''''''project details section'''''''''''''
    Private Sub frm_project_details_edit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Manual start position makes the (0, 0) location take effect, though the maximized state
        ' set below then fills the screen anyway.
        Me.StartPosition = FormStartPosition.Manual

        Me.Location = New Point(0, 0)

        Me.FormBorderStyle = FormBorderStyle.None
        Me.ControlBox = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.BackColor = Color.White
        Me.WindowState = FormWindowState.Maximized
        ' The login status check runs before any database access.
        call  frm_user_login_status_checking.user_login_status_checking()
        Try
            Using dbconnection As New MySqlConnection(connection_string)
                dbconnection.Open()
                ' Only the first matching row is read, so if several rows share the project name
                ' and email address, the rest are ignored.
                Dim dbcommand = New MySqlCommand(" Select * from table2 Where Project_Name = @project_name And user_email_address = @user_email_address  ", dbconnection)
                dbcommand.Parameters.AddWithValue("@project_name", project_tvnode_lbl)
                dbcommand.Parameters.AddWithValue("@user_email_address", user_email_address)
                Dim dbreader = dbcommand.ExecuteReader
                ' Read is called only once; when no row matches, HasRows is false and every
                ' control keeps its designer value.
                dbreader.Read()
                If dbreader.HasRows = True Then
                    tbx_project_name.Text = (dbreader.Item("Project_Name")).ToString
                    rtbx_project_desc.Text = (dbreader.Item("Project_Description")).ToString
                    tbx_plant_name.Text = (dbreader.Item("Project_Plant_Name")).ToString
                    tbx_plant_location.Text = (dbreader.Item("Project_Plant_Location")).ToString
                    rtbx_project_team_members.Text = (dbreader.Item("Project_Team_members")).ToString
                    tbx_client_name.Text = (dbreader.Item("Project_client_name")).ToString
                    tbx_client_location.Text = (dbreader.Item("Project_Client_location")).ToString
                    rtbx_remarks_1.Text = (dbreader.Item("Project_remarks_1")).ToString
                    rtbx_remarks_2.Text = (dbreader.Item("Project_remarks_2")).ToString

                    Dim convertdatefromdb_startdate As String
                    ' The date text is sliced by position, taking the year at 0-3, the month at
                    ' 5-6 and the day at 8-9, so it must begin yyyy?MM?dd. Shorter text, such
                    ' as a NULL column, leaves the picker as it is, and text that doesn't parse
                    ' throws from ParseExact, which the catch below doesn't handle.
                    convertdatefromdb_startdate = (dbreader.Item("Project_Start_date")).ToString
                    If convertdatefromdb_startdate.Length >= 10 Then
                        Dim convertdatefromdb_st_year_startdate As String = convertdatefromdb_startdate.Substring(0, 4)
                        Dim convertdatefromdb_st_month_startdate As String = convertdatefromdb_startdate.Substring(5, 2)
                        Dim convertdatefromdb_st_day_startdate As String = convertdatefromdb_startdate.Substring(8, 2)
                        convertdatefromdb_startdate = convertdatefromdb_st_day_startdate & "/" & convertdatefromdb_st_month_startdate & "/" & convertdatefromdb_st_year_startdate
                        dtp_project_start_date.Value = Date.ParseExact(convertdatefromdb_startdate, "dd/MM/yyyy", Globalization.DateTimeFormatInfo.InvariantInfo)
                    End If

                    Dim convertdatefromdb_completiondate As String
                    convertdatefromdb_completiondate = (dbreader.Item("Project_Completion_date")).ToString
                    ' The completion date follows the same positional slicing and length guard as
                    ' the start date above.
                    If convertdatefromdb_completiondate.Length >= 10 Then
                        Dim convertdatefromdb_st_year_completiondate As String = convertdatefromdb_completiondate.Substring(0, 4)
                        Dim convertdatefromdb_st_month_completiondate As String = convertdatefromdb_completiondate.Substring(5, 2)
                        Dim convertdatefromdb_st_day_completiondate As String = convertdatefromdb_completiondate.Substring(8, 2)
                        convertdatefromdb_completiondate = convertdatefromdb_st_day_completiondate & "/" & convertdatefromdb_st_month_completiondate & "/" & convertdatefromdb_st_year_completiondate
                        dtp_project_completion_date.Value = Date.ParseExact(convertdatefromdb_completiondate, "dd/MM/yyyy", Globalization.DateTimeFormatInfo.InvariantInfo)
                    End If
                    dbreader.Close()
                End If
                dbconnection.Close()
            End Using
        Catch myerror As MySqlException
            ' Only MySqlException is caught here; any other exception, such as one from
            ' ParseExact, leaves Load unhandled.
            MessageBox.Show(myerror.Message)
        Finally
        End Try
    End Sub

    Private Sub btn_update_Click(sender As Object, e As EventArgs) Handles btn_update.Click

        Dim string_startdate As String
        Dim mydateformat_startdate As String = "dd-MM-yyyy"
        ' With the dd-MM-yyyy custom format, the hyphens are literal, so the day is always at 0-1,
        ' the month at 3-4 and the year at 6-9. The parts are then rejoined as yyyy/MM/dd, which
        ' puts the year at 0-3, the month at 5-6 and the day at 8-9, the positions the load code
        ' slices.
        string_startdate = dtp_project_start_date.Value.ToString(mydateformat_startdate)
        Dim sst_day As String = string_startdate.Substring(0, 2)
        Dim sst_month As String = string_startdate.Substring(3, 2)
        Dim sst_year As String = string_startdate.Substring(6, 4)
        string_startdate = sst_year & "/" & sst_month & "/" & sst_day

        Dim string_completiondate As String
        Dim mydateformat_completiondate As String = "dd-MM-yyyy"
        string_completiondate = dtp_project_completion_date.Value.ToString(mydateformat_completiondate)
        Dim scd_day As String = string_completiondate.Substring(0, 2)
        Dim scd_month As String = string_completiondate.Substring(3, 2)
        Dim scd_year As String = string_completiondate.Substring(6, 4)
        ' The completion date is rebuilt into the same yyyy/MM/dd text as the start date.
        string_completiondate = scd_year & "/" & scd_month & "/" & scd_day

        Try
            Using dbconnection As New MySqlConnection(connection_string)
                dbconnection.Open()
                Using dbcommand = dbconnection.CreateCommand
                    ' Project_Name appears only in the WHERE clause, not in SET, so text typed
                    ' into tbx_project_name is never saved; the row is always found by
                    ' project_tvnode_lbl.
                    dbcommand.CommandText = "UPDATE table2 SET Project_Description = @project_desc, Project_Plant_Name = @plant_name,Project_Plant_Location = @plant_location,Project_Team_Members = @team_members,Project_Start_Date = @start_date,Project_Completion_Date = @completion_date,Project_client_name = @client_name,Project_client_location = @client_location,Project_remarks_1 = @remarks_1,Project_remarks_2 = @remarks_2 Where Project_Name = @project_name And user_email_address = @user_email_address"
                    dbcommand.Parameters.AddWithValue("@project_desc", rtbx_project_desc.Text)
                    dbcommand.Parameters.AddWithValue("@plant_name", tbx_plant_name.Text)
                    dbcommand.Parameters.AddWithValue("@plant_location", tbx_plant_location.Text)
                    dbcommand.Parameters.AddWithValue("@team_members", rtbx_project_team_members.Text)
                    ' Both dates are sent as strings, not Date values, so it is the database that
                    ' interprets the yyyy/MM/dd text.
                    dbcommand.Parameters.AddWithValue("@start_date", string_startdate)
                    dbcommand.Parameters.AddWithValue("@completion_date", string_completiondate)
                    dbcommand.Parameters.AddWithValue("@client_name", tbx_client_name.Text)
                    dbcommand.Parameters.AddWithValue("@client_location", tbx_client_location.Text)
                    dbcommand.Parameters.AddWithValue("@remarks_1", rtbx_remarks_1.Text)
                    dbcommand.Parameters.AddWithValue("@remarks_2", rtbx_remarks_2.Text)
                    dbcommand.Parameters.AddWithValue("@project_name", project_tvnode_lbl)
                    dbcommand.Parameters.AddWithValue("@user_email_address", user_email_address)

                    ' The affected-row count is not read, so the confirmation below appears
                    ' whenever the statement runs without an exception, even if no row matched.
                    dbcommand.ExecuteNonQuery()
                End Using
                dbconnection.Close()
                MsgBox(" Data Updated", MsgBoxStyle.Information, "Hazop Software - Alert Message")
            End Using
        Catch myerror As MySqlException
            MessageBox.Show(myerror.Message)
            ' Leaving here skips the close and the navigation below.
            Exit Sub
        Finally
        End Try

        ' A failed update has left the form open above, with the edits, so the user can retry.
        Me.Close()
        ' The project list is reattached to hazop_main as an MDI child and maximized, the same way
        ' the cancel button does it.
        frm_1_open_project.MdiParent = hazop_main
        frm_1_open_project.Show()
        frm_1_open_project.WindowState = FormWindowState.Maximized

    End Sub


    Private Sub btn_cancel_Click(sender As Object, e As EventArgs) Handles btn_cancel.Click
        ' Cancel writes nothing to the database, so any edits are discarded and the stored row
        ' stays as it was.
        Me.Close()
        frm_1_open_project.MdiParent = hazop_main
        frm_1_open_project.Show()
        frm_1_open_project.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged

    End Sub
End Class
