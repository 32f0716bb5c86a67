' Shows one project's stored details for the current user in a borderless, maximized white window,
' and goes back to the project-opening window on cancel. On load it first runs the login-status
' check, then queries table2 by the project name and user email held in global_variables. It
' copies the first matching row into the text boxes and turns the two date columns into
' date-picker values. Only MySQL errors are caught, and they are shown in a message box.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Drawing.Drawing2D

Public Class frm_project_details
    Private Sub frm_project_details_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.StartPosition = FormStartPosition.Manual ' Enable custom positioning
        Me.Location = New Point(0, 0) ' Position the form at the top-left corner
        Me.FormBorderStyle = FormBorderStyle.None
        Me.ControlBox = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False

        Me.BackColor = Color.White

        Me.AutoSizeMode = False
        Me.WindowState = FormWindowState.Maximized

        ' This check runs before the query, so it happens before any project data reaches the
        ' controls.
        Call frm_user_login_status_checking.user_login_status_checking()

        Try
            ' The Using block disposes the connection even when an exception leaves the block
            ' early.
            Using sqlConn As New MySqlConnection(connection_string & ";Allow User Variables='True'")
                sqlConn.Open()
                Dim sqlCmd As New MySqlCommand(" Select * from table2 Where Project_Name = @project_name And user_email_address = @user_email_address  ", sqlConn)
                ' Both filter values come from global_variables, so they must already be set when
                ' the form loads.
                sqlCmd.Parameters.AddWithValue("@project_name", global_variables.project_tvnode_lbl)
                sqlCmd.Parameters.AddWithValue("@user_email_address", global_variables.user_email_address)
                Dim projectReader As MySqlDataReader = sqlCmd.ExecuteReader()
                ' Read moves to the first row only, so any further rows with the same name and
                ' email are ignored. With no rows, every control keeps its designer value.
                projectReader.Read()

                If projectReader.HasRows Then
                    tbx_project_name.Text = projectReader("Project_Name").ToString
                    rtbx_project_desc.Text = projectReader("Project_Description").ToString
                    tbx_plant_name.Text = projectReader("Project_Plant_Name").ToString
                    tbx_plant_location.Text = projectReader("Project_Plant_Location").ToString
                    rtbx_project_team_members.Text = projectReader("Project_Team_members").ToString
                    tbx_client_name.Text = projectReader("Project_client_name").ToString
                    tbx_client_location.Text = projectReader("Project_Client_location").ToString
                    rtbx_remarks_1.Text = projectReader("Project_remarks_1").ToString
                    rtbx_remarks_2.Text = projectReader("Project_remarks_2").ToString

                    ' Positions 0-3, 5-6 and 8-9 are read as year, month and day, so the text must
                    ' start in yyyy-MM-dd form; a shorter string, such as a NULL column, leaves the
                    ' picker as it is.
                    Dim TempDateString_3 As String
                    TempDateString_3 = projectReader("Project_Start_date").ToString
                    If TempDateString_3.Length >= 10 Then
                        Dim TempYearStringPos_3 = TempDateString_3.Substring(0, 4)
                        Dim TempMonthStringPos_3 = TempDateString_3.Substring(5, 2)
                        Dim TempDayStringPos_3 = TempDateString_3.Substring(8, 2)
                        ' The year, month and day taken from yyyy-MM-dd text are rebuilt as
                        ' dd/MM/yyyy to match the exact format parsed on the next line.
                        TempDateString_3 = TempDayStringPos_3 & "/" & TempMonthStringPos_3 & "/" & TempYearStringPos_3
                        ' InvariantInfo keeps parsing the same on every machine culture. A
                        ' FormatException from non-digit text is not a MySqlException, so the
                        ' Catch below does not handle it.
                        Dim converteddate_3 As DateTime = DateTime.ParseExact(TempDateString_3, "dd/MM/yyyy", System.Globalization.DateTimeFormatInfo.InvariantInfo)
                        dtp_project_start_date.Value = converteddate_3
                    End If

                    Dim TempDateString_4 As String
                    ' The completion date goes through the same length check and the same
                    ' rearrangement as the start date.
                    TempDateString_4 = projectReader("Project_Completion_date").ToString
                    If TempDateString_4.Length >= 10 Then
                        Dim TempYearStringPos_4 = TempDateString_4.Substring(0, 4)
                        Dim TempMonthStringPos_4 = TempDateString_4.Substring(5, 2)
                        Dim TempDayStringPos_4 = TempDateString_4.Substring(8, 2)
                        TempDateString_4 = TempDayStringPos_4 & "/" & TempMonthStringPos_4 & "/" & TempYearStringPos_4
                        Dim converteddate_4 As DateTime = DateTime.ParseExact(TempDateString_4, "dd/MM/yyyy", System.Globalization.DateTimeFormatInfo.InvariantInfo)
                        dtp_project_completion_date.Value = converteddate_4
                    End If



                End If
                sqlConn.Close()

            End Using
        Catch ex As MySqlException
            ' Any other exception type passes out of the Load handler.
            MessageBox.Show(ex.Message)
        Finally
        End Try


    End Sub

    Private Sub btn_cancel_Click(sender As Object, e As EventArgs) Handles btn_cancel.Click
        ' This form is closed first; then the shared default instance of the project-opening form
        ' is attached to hazop_main as an MDI child, shown, and maximized.
        Me.Close()
        frm_1_open_project.MdiParent = hazop_main
        frm_1_open_project.Show()
        frm_1_open_project.WindowState = FormWindowState.Maximized
    End Sub
End Class
