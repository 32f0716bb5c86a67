' Creates a new project record for the current user. The typed name is checked against a fixed set
' of characters when its box loses focus. On save, the handler rejects an empty name and looks for
' an existing table2 row with the same user email and name; if there is none, it inserts the full
' project row into table2 and a name row into table1. Duplicate_project_check reports its result
' only through the Duplicate_project_check_result field, so the save handler must zero that field
' before each check. Both the save handler and Button2 finish by closing this form and showing
' frm_1_open_project maximized inside hazop_main.
Imports MySql.Data.MySqlClient


Public Class frm_project_add

#Region "Global Variables"
    ''' <summary>
    ''' Flag set to 1 by Duplicate_project_check when a matching row exists; that method never sets
    ''' it back to 0, so Button1_Click_1 resets it first.
    ''' </summary>
    Public Duplicate_project_check_result As Integer
    ''' <summary>
    ''' Used only by Duplicate_project_check, which replaces this connection and the command below
    ''' on every call.
    ''' </summary>
    Private MysqlConn As MySqlConnection
    Private Command_1 As New MySqlCommand
#End Region

    Private Sub tbx_project_name_Leave(sender As Object, e As EventArgs) Handles tbx_project_name.Leave
        ' Letters, digits, underscore and hyphen; any other character, including a space, fails
        ' the check.
        Dim allowedstring As String = "abcdefghijklmnopqrstuvwxyzABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789_-"
        Dim test_char As String

        ' Each character is tested separately; an empty box runs no iterations and passes. For
        ' "plant 1", the space at index 5 fails, so the whole name is cleared rather than just
        ' that character.
        For control_loop As Integer = 0 To tbx_project_name.Text.Length - 1

            test_char = tbx_project_name.Text.Substring(control_loop, 1)
            If Not allowedstring.Contains(test_char) Then

                MsgBox("Only Characheters, numbers and underscore allowed", MsgBoxStyle.Information, "Hazop Software - Alert Message")
                tbx_project_name.Text = ""

                ' One message per bad entry, since the box is already empty after clearing.
                Exit For
            End If
        Next
    End Sub

    Private Sub rtbx_project_desc_KeyDown(sender As Object, e As KeyEventArgs) Handles rtbx_project_desc.KeyDown
        If e.Control AndAlso e.KeyCode = Keys.V Then
            ' Ctrl+V inserts only the clipboard's plain text at the caret, so formatting is
            ' dropped. Any selected text is kept rather than replaced, because the insert happens
            ' at SelectionStart. Setting Handled stops the rich text box's own paste from adding a
            ' second copy. The three handlers below follow the same pattern.
            rtbx_project_desc.Text = rtbx_project_desc.Text.Insert(rtbx_project_desc.SelectionStart, Clipboard.GetText)
            e.Handled = True
        End If
    End Sub
    Private Sub rtbx_project_team_members_KeyDown(sender As Object, e As KeyEventArgs) Handles rtbx_project_team_members.KeyDown
        If e.Control AndAlso e.KeyCode = Keys.V Then
            rtbx_project_team_members.Text = rtbx_project_team_members.Text.Insert(rtbx_project_team_members.SelectionStart, Clipboard.GetText)
            e.Handled = True
        End If
    End Sub
    Private Sub rtbx_remarks_1_KeyDown(sender As Object, e As KeyEventArgs) Handles rtbx_remarks_1.KeyDown
        If e.Control AndAlso e.KeyCode = Keys.V Then
            rtbx_remarks_1.Text = rtbx_remarks_1.Text.Insert(rtbx_remarks_1.SelectionStart, Clipboard.GetText)
            e.Handled = True
        End If
    End Sub
    Private Sub rtbx_remarks_2_KeyDown(sender As Object, e As KeyEventArgs) Handles rtbx_remarks_2.KeyDown
        If e.Control AndAlso e.KeyCode = Keys.V Then
            rtbx_remarks_2.Text = rtbx_remarks_2.Text.Insert(rtbx_remarks_2.SelectionStart, Clipboard.GetText)
            e.Handled = True
        End If
    End Sub



    Private Sub frm_project_add_Load(sender As Object, e As EventArgs) Handles MyBase.Load

#Region "Load Section"
        ' Manual start position is needed for the Location of 0,0 to take effect before the form
        ' is maximized.
        Me.StartPosition = FormStartPosition.Manual
        Me.Location = New Point(0, 0) 'for form location at top left corner
        Me.FormBorderStyle = FormBorderStyle.None
        Me.ControlBox = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.BackColor = Color.White
        Me.WindowState = FormWindowState.Maximized
        ' Runs the shared login status check each time this form loads.
        frm_user_login_status_checking.user_login_status_checking() ' Login check 
#End Region
    End Sub
    Private Sub btn_cancel_Click(sender As Object, e As EventArgs)
        frm_project_details.Show()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)
        frm_project_details_edit.Show()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
        ' Reopens the project list as a child of hazop_main, which is the same sequence that ends
        ' a save.
        frm_1_open_project.MdiParent = hazop_main
        frm_1_open_project.Show()
        frm_1_open_project.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub table_1_data_entry()
#Region "writing data in table 1"
        Try
            ' Opens its own connection, separate from the one holding the table2 transaction in
            ' Button1_Click_1.
            Using Connect As New MySqlConnection(connection_string)
                Connect.Open()

                Using Command As MySqlCommand = Connect.CreateCommand()
                    Command.CommandText = "Insert into table1(user_email_address,Project_Name) values (@c1,@c2)"
                    Command.Parameters.AddWithValue("@c1", user_email_address)
                    Command.Parameters.AddWithValue("@c2", tbx_project_name.Text)
                    Command.ExecuteNonQuery()
                End Using
                Connect.Close()
            End Using
        Catch ex As MySqlException
            ' Rethrows so that the caller's Catch shows the message and its Commit line is
            ' skipped.
            Throw
        Finally
        End Try
#End Region
    End Sub

    Private Sub Duplicate_project_check()

        MysqlConn = New MySqlConnection
        MysqlConn.ConnectionString = connection_string

        Dim mysqlread As MySqlDataReader

        Try

            MysqlConn.Open()
            Dim Query As String

            ' The duplicate rule is per user: the same project name under a different
            ' user_email_address does not count as a match.
            Query = "SELECT * FROM `table2` WHERE user_email_address = @c1 AND Project_Name = @c2"

            Command_1 = New MySqlCommand(Query, MysqlConn)
            Command_1.Parameters.AddWithValue("@c1", user_email_address)
            Command_1.Parameters.AddWithValue("@c2", tbx_project_name.Text)
            mysqlread = Command_1.ExecuteReader

            Dim count As Integer
            count = 0

            ' Rows are only counted; any count above zero marks a duplicate.
            While mysqlread.Read
                count += 1
            End While

            MysqlConn.Close()

            If count > 0 Then
                Duplicate_project_check_result = 1
            End If

        Catch ex As MySqlException
            MessageBox.Show(ex.Message)

        Finally
            ' Runs on success and on failure, so the field never holds an open connection between
            ' calls.
            MysqlConn.Dispose()

        End Try

    End Sub

    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        ' Must come before the check, because Duplicate_project_check can only raise the flag.
        Duplicate_project_check_result = 0
        If tbx_project_name.Text = "" Then
            MsgBox("Enter Project Name first", MsgBoxStyle.Information, "Hazop Software - Alert Message")
            tbx_project_name.Focus()
        Else
            Duplicate_project_check()
            If Duplicate_project_check_result = 1 Then
                MsgBox("Project Name Already Exist", MsgBoxStyle.Information, "Hazop Software - Alert Message")
                tbx_project_name.Clear()
                tbx_project_name.Focus()
            Else
                Try
                    Using Connect As New MySqlConnection(connection_string)
                        Connect.Open()
                        ' The table2 insert is staged in this transaction and is made final only
                        ' by the Commit below.
                        Dim project_insert As MySqlTransaction = Connect.BeginTransaction()

                        Using Command As MySqlCommand = Connect.CreateCommand()

                            Command.CommandText = "Insert into table2(Project_Name,Project_Description,Project_Plant_Name,Project_Plant_Location,Project_Team_members,Project_Start_date,Project_Completion_date,Project_client_name,Project_Client_location,Project_remarks_1,Project_remarks_2,user_email_address) values (@c1,@c2,@c3,@c4,@c5,@c6,@c7,@c8,@c9,@c10,@c11,@c12)"
                            Command.Parameters.AddWithValue("@c1", tbx_project_name.Text)
                            Command.Parameters.AddWithValue("@c2", rtbx_project_desc.Text)
                            Command.Parameters.AddWithValue("@c3", tbx_plant_name.Text)
                            Command.Parameters.AddWithValue("@c4", tbx_plant_location.Text)
                            Command.Parameters.AddWithValue("@c5", rtbx_project_team_members.Text)

                            Dim mydate1 As String
                            ' Formatting as dd-MM-yyyy fixes the positions: the day is at 0–1, the
                            ' month at 3–4, and the year at 6–9. That lets the substrings rebuild
                            ' the date as yyyy/MM/dd, for example 07-03-2024 becomes 2024/03/07.
                            mydate1 = dtp_project_start_date.Value.ToString("dd-MM-yyyy")
                            Dim day1 As String = mydate1.Substring(0, 2)
                            Dim month1 As String = mydate1.Substring(3, 2)
                            Dim year1 As String = mydate1.Substring(6, 4)
                            mydate1 = year1 & "/" & month1 & "/" & day1
                            Command.Parameters.AddWithValue("@c6", mydate1)

                            Dim mydate2 As String
                            ' Uses the same positional rebuild as the start date.
                            mydate2 = dtp_project_completion_date.Value.ToString("dd-MM-yyyy")
                            Dim day2 As String = mydate2.Substring(0, 2)
                            Dim month2 As String = mydate2.Substring(3, 2)
                            Dim year2 As String = mydate2.Substring(6, 4)
                            mydate2 = year2 & "/" & month2 & "/" & day2
                            Command.Parameters.AddWithValue("@c7", mydate2)

                            Command.Parameters.AddWithValue("@c8", tbx_client_name.Text)
                            Command.Parameters.AddWithValue("@c9", tbx_client_location.Text)
                            Command.Parameters.AddWithValue("@c10", rtbx_remarks_1.Text)
                            Command.Parameters.AddWithValue("@c11", rtbx_remarks_2.Text)
                            ' The owner email is saved with the row, which is what
                            ' Duplicate_project_check later matches on.
                            Command.Parameters.AddWithValue("@c12", user_email_address)

                            Command.ExecuteNonQuery()

                            'writing data in table 1
                        End Using

                        ' Table1 is written only after the table2 insert returned without an
                        ' exception, and the table2 row is committed only once table1 is written.
                        table_1_data_entry()
                        project_insert.Commit()
                        Connect.Close()

                        MsgBox("Data Inserted ", MsgBoxStyle.Information, "Hazop Software - Alert Message")

                    End Using

                Catch ex As MySqlException
                    MessageBox.Show(ex.Message)
                Finally
                End Try
                ' Reached whether the save succeeded or an error was shown, so the form closes
                ' either way and the user returns to the project list.
                Me.Close()
                frm_1_open_project.MdiParent = hazop_main
                frm_1_open_project.Show()
                frm_1_open_project.WindowState = FormWindowState.Maximized
            End If
        End If

    End Sub

End Class
