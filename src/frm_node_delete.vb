Imports MySql.Data.MySqlClient
''' <summary>
''' Shows one node's row read-only. On delete, removes that node's rows from table3, table5, table4
''' and table1, matched on project name, node name and the signed-in user's email.
''' </summary>
Public Class frm_node_delete

    Private Sub btn_cancel_Click(sender As Object, e As EventArgs) Handles btn_cancel.Click
        ' This form is closed first, then the open-project screen is shown maximized as a child of
        ' hazop_main.
        Me.Close()
        frm_1_open_project.MdiParent = hazop_main
        frm_1_open_project.Show()
        frm_1_open_project.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub frm_node_delete_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Set the location of the form to the top left corner
        Me.StartPosition = FormStartPosition.Manual
        Me.Location = New Point(0, 0)

        ' Set the width and height of the form
        Me.Width = 1375
        Me.Height = 684

        ' Disable resizing of the form
        Me.FormBorderStyle = FormBorderStyle.None

        Me.ControlBox = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.WindowState = FormWindowState.Normal

        ' Set the background color of the form to white
        Me.BackColor = Color.White

        ' Set last, so it overrides the Normal above. The fixed location and size only act as the
        ' restored bounds.
        Me.WindowState = FormWindowState.Maximized

        ' Check whether the user has logged in successfully
        Call frm_user_login_status_checking.user_login_status_checking()

        Try
            Using conn = New MySqlConnection(connection_string)
                conn.Open()
                Dim cmd = New MySqlCommand("Select * from table3 Where Node_Project_Name = @project And Node_Name = @node And user_email_address = @email", conn)
                cmd.Parameters.AddWithValue("@project", project_tvnode_lbl)
                cmd.Parameters.AddWithValue("@node", nodes_tvnode_lbl)
                cmd.Parameters.AddWithValue("@email", user_email_address)
                Dim adapter As MySqlDataReader = cmd.ExecuteReader
                ' Only the first matching row is read. With no match, the fields stay blank and
                ' the date pickers keep their defaults.
                adapter.Read()

                If adapter.HasRows Then

                    Me.tbx_node_name.Text = adapter.Item("Node_Name").ToString
                    Me.rtbx_node_desc.Text = adapter.Item("Node_Description").ToString
                    Me.rtbx_node_design_intent.Text = adapter.Item("Node_Design_Intent").ToString
                    Me.rtbx_node_team_members.Text = adapter.Item("Node_Team_Members").ToString
                    ' Convert the date to dd/MM/yyyy format
                    Dim dateString As String = adapter.Item("Node_Start_date").ToString
                    ' Expects the date text to start year-first: year at 0-3, month at 5-6, day at
                    ' 8-9. For example, "yyyy-MM-dd hh:mm:ss" becomes "dd/MM/yyyy". Text shorter
                    ' than 10 characters, such as a NULL column, leaves the picker as it is.
                    If dateString.Length >= 10 Then
                        Dim year As String = dateString.Substring(0, 4)
                        Dim month As String = dateString.Substring(5, 2)
                        Dim day As String = dateString.Substring(8, 2)
                        dateString = day & "/" & month & "/" & year
                        ' Any part that is not a valid day, month or year throws FormatException here.
                        Dim date1 As Date = Date.ParseExact(dateString, "dd/MM/yyyy", System.Globalization.DateTimeFormatInfo.InvariantInfo)
                        dtp_node_start_date.Value = date1
                    End If

                    ' Convert the date to dd/MM/yyyy format
                    Dim dateString2 As String = adapter.Item("Node_Completion_date").ToString
                    If dateString2.Length >= 10 Then
                        Dim year2 As String = dateString2.Substring(0, 4)
                        Dim month2 As String = dateString2.Substring(5, 2)
                        Dim day2 As String = dateString2.Substring(8, 2)
                        dateString2 = day2 & "/" & month2 & "/" & year2
                        Dim date2 As Date = Date.ParseExact(dateString2, "dd/MM/yyyy", System.Globalization.DateTimeFormatInfo.InvariantInfo)
                        dtp_node_completion_date.Value = date2
                    End If
                    Me.tbx_node_project_name.Text = adapter.Item("Node_Project_Name").ToString
                    Me.rtbx_node_dwg_and_doc.Text = adapter.Item("Node_dwg_and_doc").ToString
                    Me.rtbx_node_remarks_1.Text = adapter.Item("Node_remarks_1").ToString
                    Me.rtbx_node_remarks_2.Text = adapter.Item("Node_remarks_2").ToString
                End If
                conn.Close()
            End Using

        Catch ex As MySqlException
            MessageBox.Show(ex.Message)
        Finally

        End Try

    End Sub

    Private Sub btn_delete_Click(sender As Object, e As EventArgs) Handles btn_delete.Click

        ' Each delete runs on its own connection with no shared transaction. A failure part-way
        ' leaves the earlier deletes in place and stops before the later ones, with this form
        ' still open, so the delete can be run again.
        Try
            Using conn = New MySqlConnection(connection_string)
                'Deleting the record Based on the node name and project name in table 3
                conn.Open()

                Dim cmd = New MySqlCommand("Delete from table3 Where Node_Project_Name = @project And Node_Name = @node  And user_email_address = @email", conn)
                cmd.Parameters.AddWithValue("@project", project_tvnode_lbl)
                cmd.Parameters.AddWithValue("@node", nodes_tvnode_lbl)
                cmd.Parameters.AddWithValue("@email", user_email_address)
                ' Zero matching rows is not treated as an error.
                cmd.ExecuteNonQuery()
                conn.Close()
            End Using

            Using conn = New MySqlConnection(connection_string)
                'deleting the action record based on the ProjectNode and NodeName
                conn.Open()

                Dim cmd = New MySqlCommand(" Delete from table5 Where Action_Project_Name = @project And Action_Node_Name = @node And user_email_address = @email", conn)
                cmd.Parameters.AddWithValue("@project", project_tvnode_lbl)
                cmd.Parameters.AddWithValue("@node", nodes_tvnode_lbl)
                cmd.Parameters.AddWithValue("@email", user_email_address)
                cmd.ExecuteNonQuery()
                conn.Close()

            End Using

        Catch ex As MySqlException
            MessageBox.Show(ex.Message)
            Exit Sub
        Finally

        End Try

        Try
            Using conn = New MySqlConnection(connection_string)
                'deleting the Hazop record for the node chosen
                conn.Open()

                Dim cmd = New MySqlCommand(" Delete from table4 Where Hazop_Project_Name = @project And Hazop_Node_Name = @node And user_email_address = @email", conn)
                cmd.Parameters.AddWithValue("@project", project_tvnode_lbl)
                cmd.Parameters.AddWithValue("@node", nodes_tvnode_lbl)
                cmd.Parameters.AddWithValue("@email", user_email_address)
                cmd.ExecuteNonQuery()
                conn.Close()
            End Using
        Catch ex As MySqlException
            MessageBox.Show(ex.Message)
            Exit Sub
        Finally

        End Try
        Try
            Using conn = New MySqlConnection(connection_string)
                'deleting the record for the node chosen in table 1
                conn.Open()

                Dim cmd = New MySqlCommand(" Delete from table1 Where Project_Name = @project And Node_Name = @node And user_email_address = @email", conn)
                cmd.Parameters.AddWithValue("@project", project_tvnode_lbl)
                cmd.Parameters.AddWithValue("@node", nodes_tvnode_lbl)
                cmd.Parameters.AddWithValue("@email", user_email_address)
                cmd.ExecuteNonQuery()
                conn.Close()
                ' Shown only when every delete has succeeded.
                MsgBox("Node and associated HazopID's / ActionID's Deleted", MsgBoxStyle.Information, "Hazop Software - Alert Message")
            End Using
        Catch ex As MySqlException
            MessageBox.Show(ex.Message)
        Finally

        End Try
        ' Returns to the open-project screen whatever the outcome of the deletes.
        Me.Close()
        frm_1_open_project.MdiParent = hazop_main
        frm_1_open_project.Show()
        frm_1_open_project.WindowState = FormWindowState.Maximized
    End Sub
End Class
