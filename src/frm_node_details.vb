' Shows the details of one HAZOP node read from MySQL: the row in table3 that matches the current
' project name, node name and user email fills the text boxes and the two date pickers. On load,
' the form becomes borderless and maximized, the login status check runs, and then the query runs.
' Cancel closes the form and shows the open-project form inside hazop_main again.
Imports MySql.Data.MySqlClient

Public Class frm_node_details

    ''' <summary>
    ''' Closes this form first, then re-shows frm_1_open_project as an MDI child of hazop_main,
    ''' maximized.
    ''' </summary>
    Private Sub btn_cancel_Click(sender As Object, e As EventArgs) Handles btn_cancel.Click
        Me.Close()
        frm_1_open_project.MdiParent = hazop_main
        frm_1_open_project.Show()
        frm_1_open_project.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub frm_node_details_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The form is pinned at the top-left with no border or window buttons. Its state is set to
        ' Normal and then to Maximized, so it ends up filling the parent area.
        Me.StartPosition = FormStartPosition.Manual
        Me.Location = New Point(0, 0)
        Me.FormBorderStyle = FormBorderStyle.None
        Me.ControlBox = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.WindowState = FormWindowState.Normal
        Me.BackColor = Color.White
        Me.WindowState = FormWindowState.Maximized

        ' This call is made before any database access, so the query below only runs after it
        ' returns.
        frm_user_login_status_checking.user_login_status_checking()

        Try

            ' The Using block disposes the connection even when an exception leaves the block
            ' early.
            Using mysql_conn As New MySqlConnection(connection_string)
                Dim mysql_cmd As MySqlCommand

                mysql_conn.Open()
                ' All three filters are parameters, which keeps the names and email out of the SQL
                ' text. Columns are read by name, so a column renamed in table3 breaks the
                ' matching reader.Item line.
                mysql_cmd = New MySqlCommand("Select * from table3 Where Node_Project_Name = @project_name And Node_Name = @node_name And user_email_address = @user_email_address", mysql_conn)
                mysql_cmd.Parameters.AddWithValue("@project_name", project_tvnode_lbl)
                mysql_cmd.Parameters.AddWithValue("@node_name", nodes_tvnode_lbl)
                mysql_cmd.Parameters.AddWithValue("@user_email_address", user_email_address)

                Dim reader As MySqlDataReader = mysql_cmd.ExecuteReader
                ' Read is called only once, so only the first matching row is shown. If nothing
                ' matches, HasRows is False and every control keeps its designer value.
                reader.Read()

                If reader.HasRows = True Then

                    tbx_node_name.Text = reader.Item("Node_Name").ToString
                    rtbx_node_desc.Text = reader.Item("Node_Description").ToString
                    rtbx_node_design_intent.Text = reader.Item("Node_Design_Intent").ToString
                    rtbx_node_team_members.Text = reader.Item("Node_Team_Members").ToString

                    ' The form shows dates as dd/MM/yyyy (.CustomFormat = "dd/MM/yyyy", Format = DateTimePickerFormat.Custom)

                    Dim mysql_date_time_string As String
                    Dim mysql_date_time_string_day As String
                    Dim mysql_date_time_string_month As String
                    Dim mysql_date_time_string_year As String

                    mysql_date_time_string = reader.Item("Node_Start_date").ToString
                    ' The date text must hold the year at 0-3, the month at 5-6 and the day at
                    ' 8-9, as in "yyyy-MM-dd ...". A NULL column gives an empty string, which
                    ' leaves the picker as it is.
                    If mysql_date_time_string.Length >= 10 Then
                        mysql_date_time_string_year = mysql_date_time_string.Substring(0, 4)
                        mysql_date_time_string_month = mysql_date_time_string.Substring(5, 2)
                        mysql_date_time_string_day = mysql_date_time_string.Substring(8, 2)
                        ' For example, "YYYY-MM-DD hh:mm:ss" becomes "DD/MM/YYYY". That text must
                        ' then match the exact "dd/MM/yyyy" pattern, which is parsed with the
                        ' invariant culture so regional settings don't change the result.
                        mysql_date_time_string = mysql_date_time_string_day & "/" & mysql_date_time_string_month & "/" & mysql_date_time_string_year

                        Dim myDate As DateTime = DateTime.ParseExact(mysql_date_time_string, "dd/MM/yyyy", System.Globalization.DateTimeFormatInfo.InvariantInfo)
                        dtp_node_start_date.Value = myDate
                    End If

                    ' The completion date follows the same length check and slicing rules as the
                    ' start date.
                    mysql_date_time_string = reader.Item("Node_Completion_date").ToString
                    If mysql_date_time_string.Length >= 10 Then
                        mysql_date_time_string_year = mysql_date_time_string.Substring(0, 4)
                        mysql_date_time_string_month = mysql_date_time_string.Substring(5, 2)
                        mysql_date_time_string_day = mysql_date_time_string.Substring(8, 2)
                        mysql_date_time_string = mysql_date_time_string_day & "/" & mysql_date_time_string_month & "/" & mysql_date_time_string_year

                        Dim myDate2 As DateTime = DateTime.ParseExact(mysql_date_time_string, "dd/MM/yyyy", System.Globalization.DateTimeFormatInfo.InvariantInfo)
                        dtp_node_completion_date.Value = myDate2
                    End If

                    tbx_node_project_name.Text = reader.Item("Node_Project_Name").ToString
                    rtbx_node_dwg_and_doc.Text = reader.Item("Node_dwg_and_doc").ToString
                    rtbx_node_remarks_1.Text = reader.Item("Node_remarks_1").ToString
                    rtbx_node_remarks_2.Text = reader.Item("Node_remarks_2").ToString

                End If

                mysql_conn.Close()
            End Using

        Catch ex As MySqlException
            ' Only MySqlException is caught here. Its message is shown, and the form stays open
            ' with any fields that were filled before the error.
            MessageBox.Show(ex.Message)

        Finally

        End Try


    End Sub


End Class
