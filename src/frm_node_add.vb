' Collects the details of a new node for the current project on a borderless, maximized child
' form, and saves it. On save, the node name must be non-empty; Duplicate_node_check then queries
' table3 for the same user, project and name and sets the shared Duplicate_node_check_result flag,
' which btn_save_Click reads immediately afterwards. Only when the flag is still 0 are the table3
' row and a linking table1 row written. After that the form closes and frm_1_open_project is shown
' again. The project name and user email come from the module-level values project_tvnode_lbl and
' user_email_address.
Imports MySql.Data.MySqlClient
Public Class frm_node_add
    ''' <summary>
    ''' 1 means a matching node already exists. btn_save_Click resets it to 0 before each check
    ''' because Duplicate_node_check only ever sets it to 1.
    ''' </summary>
    Public Duplicate_node_check_result As Integer
    Dim MysqlConn As MySqlConnection
    Dim Command_1 As MySqlCommand = New MySqlCommand

    Private Sub btn_cancel_Click(sender As Object, e As EventArgs) Handles btn_cancel.Click
        ' Cancel and a successful save both end the same way: this form closes and the
        ' open-project form is shown again as a maximized MDI child of hazop_main.
        Me.Close()
        frm_1_open_project.MdiParent = hazop_main
        frm_1_open_project.Show()
        frm_1_open_project.WindowState = FormWindowState.Maximized
    End Sub
    ''' <summary>
    ''' Runs when focus leaves the box and tests each character against allowedstring. For "pump 1",
    ''' the space at index 4 fails the test, so the whole text is cleared, not just that character,
    ''' and the loop stops there. Empty text skips the loop entirely.
    ''' </summary>
    Private Sub tbx_node_name_Leave(sender As Object, e As EventArgs) Handles tbx_node_name.Leave
        ' if using special characters then add it in the allowedstring variable 
        Dim allowedstring As String = "abcdefghijklmnopqrstuvwxyzABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789_.-"
        Dim extracted_string As String
        For i = 0 To tbx_node_name.Text.Length - 1
            extracted_string = tbx_node_name.Text.Substring(i, 1)
            If allowedstring.Contains(extracted_string) = False Then
                MsgBox("Only Characheters, numbers and underscore allowed", MsgBoxStyle.Information, "Hazop Software - Alert Message")
                tbx_node_name.Text = ""
                Exit For
            End If
        Next
    End Sub
    Private Sub rtbx_node_team_members_KeyDown(sender As Object, e As KeyEventArgs) Handles rtbx_node_team_members.KeyDown
        ' Intercepts Ctrl+V so that only the clipboard's plain text is inserted at the caret.
        ' e.Handled blocks the control's own paste. Any selected text is kept, because Insert
        ' ignores SelectionLength.
        If (e.Control = True) AndAlso (e.KeyCode = Keys.V) Then
            rtbx_node_team_members.Text = rtbx_node_team_members.Text.Insert(rtbx_node_team_members.SelectionStart, Clipboard.GetText)
            e.Handled = True
        End If
    End Sub
    Private Sub rtbx_node_dwg_and_doc_KeyDown(sender As Object, e As KeyEventArgs) Handles rtbx_node_dwg_and_doc.KeyDown
        ' Same plain-text paste handling as the team members box.
        If (e.Control = True) AndAlso (e.KeyCode = Keys.V) Then
            rtbx_node_dwg_and_doc.Text = rtbx_node_dwg_and_doc.Text.Insert(rtbx_node_dwg_and_doc.SelectionStart, Clipboard.GetText)
            e.Handled = True
        End If
    End Sub
    Private Sub rtbx_node_remarks_1_KeyDown(sender As Object, e As KeyEventArgs) Handles rtbx_node_remarks_1.KeyDown
        ' Same plain-text paste handling as the team members box.
        If (e.Control = True) AndAlso (e.KeyCode = Keys.V) Then
            rtbx_node_remarks_1.Text = rtbx_node_remarks_1.Text.Insert(rtbx_node_remarks_1.SelectionStart, Clipboard.GetText)
            e.Handled = True
        End If
    End Sub
    Private Sub rtbx_node_remarks_2_KeyDown(sender As Object, e As KeyEventArgs) Handles rtbx_node_remarks_2.KeyDown
        ' Same plain-text paste handling as the team members box.
        If (e.Control = True) AndAlso (e.KeyCode = Keys.V) Then
            rtbx_node_remarks_2.Text = rtbx_node_remarks_2.Text.Insert(rtbx_node_remarks_2.SelectionStart, Clipboard.GetText)
            e.Handled = True
        End If
    End Sub
    Private Sub frm_node_add_Load(sender As Object, e As EventArgs) Handles Me.Load
        StartPosition = FormStartPosition.Manual
        Location = New Point(0, 0)
        FormBorderStyle = FormBorderStyle.None
        ControlBox = False
        MaximizeBox = False
        MinimizeBox = False
        WindowState = FormWindowState.Normal
        BackColor = Color.White
        WindowState = FormWindowState.Maximized
        ' The read-only project name shown here is the same value that table_1_data_entry later
        ' reuses, both directly and through this box.
        tbx_node_project_name.Text = project_tvnode_lbl
        ' The login status check runs every time the form loads.
        frm_user_login_status_checking.user_login_status_checking()
    End Sub
    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        ' Must be reset on every click. Otherwise a duplicate found earlier would keep blocking
        ' later saves.
        Duplicate_node_check_result = 0
        If tbx_node_name.Text = "" Then
            MsgBox("Enter Node Name first", MsgBoxStyle.Information, "Hazop Software - Alert Message")
            tbx_node_name.Focus()
            Exit Sub
        End If

        ' Runs synchronously and communicates only through Duplicate_node_check_result, so it must
        ' finish before the flag is read.
        Call Duplicate_node_check()
        If Duplicate_node_check_result = 1 Then
            MsgBox("Node Name Already Exist", MsgBoxStyle.Information, "Hazop Software - Alert Message")
            tbx_node_name.Clear()
            tbx_node_name.Focus()
            Exit Sub
        End If

        Try
            Using cn As New MySqlConnection(connection_string)
                cn.Open()
                ' The transaction is opened before the command is created on the same connection,
                ' and nothing is committed until every step below has succeeded.
                Dim node_insert As MySqlTransaction = cn.BeginTransaction()
                Using cmd As MySqlCommand = cn.CreateCommand()
                    cmd.CommandText = ("Insert into table3(Node_Name,Node_Description,Node_Design_Intent,Node_Team_Members,Node_Start_date,Node_Completion_date,Node_Project_Name,Node_dwg_and_doc,Node_remarks_1,Node_remarks_2,user_email_address) values (@c1,@c2,@c3,@c4,@c5,@c6,@c7,@c8,@c9,@c10,@c11)")
                    cmd.Parameters.AddWithValue("@c1", tbx_node_name.Text)
                    cmd.Parameters.AddWithValue("@c2", rtbx_node_desc.Text)
                    cmd.Parameters.AddWithValue("@c3", rtbx_node_design_intent.Text)
                    cmd.Parameters.AddWithValue("@c4", rtbx_node_team_members.Text)

                    Dim dateString5 As String
                    Dim format5 As [String] = "dd-MM-yyyy"
                    ' The date is formatted as dd-MM-yyyy, so the day sits at positions 0-1, the
                    ' month at 3-4 and the year at 6-9. These slices are reassembled as yyyy/MM/dd
                    ' and sent as a string.
                    dateString5 = dtp_node_start_date.Value.ToString(format5)
                    Dim day5 As String = dateString5.Substring(0, 2)
                    Dim month5 As String = dateString5.Substring(3, 2)
                    Dim year5 As String = dateString5.Substring(6, 4)
                    dateString5 = year5 & "/" & month5 & "/" & day5
                    cmd.Parameters.AddWithValue("@c5", dateString5)

                    Dim dateString6 As String
                    Dim format6 As [String] = "dd-MM-yyyy"
                    ' Same slicing as the start date, applied to the completion picker.
                    dateString6 = dtp_node_completion_date.Value.ToString(format6)
                    Dim day6 As String = dateString6.Substring(0, 2)
                    Dim month6 As String = dateString6.Substring(3, 2)
                    Dim year6 As String = dateString6.Substring(6, 4)
                    dateString6 = year6 & "/" & month6 & "/" & day6
                    cmd.Parameters.AddWithValue("@c6", dateString6)

                    cmd.Parameters.AddWithValue("@c7", tbx_node_project_name.Text)
                    cmd.Parameters.AddWithValue("@c8", rtbx_node_dwg_and_doc.Text)
                    cmd.Parameters.AddWithValue("@c9", rtbx_node_remarks_1.Text)
                    cmd.Parameters.AddWithValue("@c10", rtbx_node_remarks_2.Text)
                    cmd.Parameters.AddWithValue("@c11", user_email_address)
                    cmd.ExecuteNonQuery()
                End Using
                ' Runs only after the table3 insert has succeeded, on its own connection. The
                ' table3 row is committed only after it, so if it fails no table3 row stays.
                Call table_1_data_entry()
                ' If anything earlier throws a MySqlException, the Using block disposes cn without
                ' reaching Commit. The Catch then shows the message and the form stays open so the
                ' user can retry.
                node_insert.Commit()
                cn.Close()
                MsgBox(" Data Inserted ", MsgBoxStyle.Information, "Hazop Software - Alert Message")
                Me.Close()
                frm_1_open_project.MdiParent = hazop_main
                frm_1_open_project.Show()
                frm_1_open_project.WindowState = FormWindowState.Maximized
            End Using
        Catch myerror As MySqlException
            MessageBox.Show(myerror.Message)
        Finally

        End Try
    End Sub
    Private Sub table_1_data_entry()
        Using cn As New MySqlConnection(connection_string)
            cn.Open()
            Using cmd As MySqlCommand = cn.CreateCommand()
                cmd.CommandText = ("Insert into table1(user_email_address,Project_Name,Node_Name,Project_Node_Name) values (@c1,@c2,@c3,@c4)")
                cmd.Parameters.AddWithValue("@c1", user_email_address)
                cmd.Parameters.AddWithValue("@c2", tbx_node_project_name.Text)
                cmd.Parameters.AddWithValue("@c3", tbx_node_name.Text)
                cmd.Parameters.AddWithValue("@c4", project_tvnode_lbl & tbx_node_name.Text)
                cmd.ExecuteNonQuery()
            End Using
            cn.Close()
        End Using
    End Sub
    ''' <summary>
    ''' Counts every matching row by reading through them all; any count above 0 sets the flag. The
    ''' project is taken from project_tvnode_lbl. If the query throws a MySqlException, the message
    ''' is shown and the flag stays 0, so the save carries on.
    ''' </summary>
    Private Sub Duplicate_node_check()
        MysqlConn = New MySqlConnection
        MysqlConn.ConnectionString = connection_string
        Try
            Dim Reader_1 As MySqlDataReader
            MysqlConn.Open()
            Dim Query_1 As String
            Query_1 = "SELECT * FROM `table3` WHERE user_email_address = @email AND Node_Project_Name = @project AND Node_Name = @node  "
            Command_1 = New MySqlCommand(Query_1, MysqlConn)
            Command_1.Parameters.AddWithValue("@email", user_email_address)
            Command_1.Parameters.AddWithValue("@project", project_tvnode_lbl)
            Command_1.Parameters.AddWithValue("@node", tbx_node_name.Text)
            Reader_1 = Command_1.ExecuteReader
            Dim Count_1 As Integer
            Count_1 = 0
            While Reader_1.Read
                Count_1 = Count_1 + 1
            End While
            MysqlConn.Close()
            If Count_1 > 0 Then
                Duplicate_node_check_result = 1
            End If
        Catch myerror As MySqlException
            MessageBox.Show(myerror.Message)
        Finally
            ' Disposing in Finally also releases the connection when the query throws before
            ' reaching Close.
            MysqlConn.Dispose()
        End Try
    End Sub
End Class
