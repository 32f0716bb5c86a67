' Shows one HAZOP node's details for editing and saves them back. The record in table3 is found by
' three values held outside this form: project_tvnode_lbl, nodes_tvnode_lbl and
' user_email_address. Load reads that row into the text boxes and date pickers. The update handler
' writes the fields back, matching the row by the same three values. Both cancel and a successful
' update close this form and show frm_1_open_project maximized as an MDI child of hazop_main.
Imports System.Net.Mail
Imports MySql.Data.MySqlClient
Imports System.Globalization

Public Class frm_node_details_edit

    ''' <summary>
    ''' Leaves without writing anything, so any edits made since the form loaded are discarded.
    ''' </summary>
    Private Sub btn_cancel_Click(sender As Object, e As EventArgs) Handles btn_cancel.Click
        Me.Close()
        frm_1_open_project.MdiParent = hazop_main
        frm_1_open_project.Show()
        frm_1_open_project.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' Shows the form borderless and maximized from the top-left corner, checks the login status,
    ''' and then fills the controls from the database.
    ''' </summary>
    Private Sub frm_node_details_edit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.StartPosition = FormStartPosition.Manual
        Me.Location = New Point(0, 0)
        Me.FormBorderStyle = FormBorderStyle.None
        Me.ControlBox = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.WindowState = FormWindowState.Normal
        Me.BackColor = Color.White
        Me.WindowState = FormWindowState.Maximized


        'call frm_user_login_status_checking form to check if user is logged in
        frm_user_login_status_checking.user_login_status_checking()

        Try
            Using mySqlConn As New MySqlConnection(connection_string)

                mySqlConn.Open()

                ' The same three-part key is used again in the UPDATE's WHERE clause, so the row
                ' loaded here is the row that gets saved.
                Dim mySqlCmd As MySqlCommand = New MySqlCommand(" Select * from table3 Where Node_Project_Name = @project_name And Node_Name = @node_name And user_email_address = @user_email_address ", mySqlConn)
                mySqlCmd.Parameters.AddWithValue("@project_name", project_tvnode_lbl)
                mySqlCmd.Parameters.AddWithValue("@node_name", nodes_tvnode_lbl)
                mySqlCmd.Parameters.AddWithValue("@user_email_address", user_email_address)
                Dim mySqlReader As MySqlDataReader = mySqlCmd.ExecuteReader()


                ' Only the first matching row is read. If nothing matches, no control is changed
                ' and the form keeps its designer defaults.
                mySqlReader.Read() ' Read a single row
                If mySqlReader.HasRows Then
                    ' The node name is displayed, but the update never writes it back, because it
                    ' is part of the row's key.
                    tbx_node_name.Text = mySqlReader("Node_Name").ToString
                    rtbx_node_desc.Text = mySqlReader("Node_Description").ToString
                    rtbx_node_design_intent.Text = mySqlReader("Node_Design_Intent").ToString
                    rtbx_node_team_members.Text = mySqlReader("Node_Team_Members").ToString


                    ' The substring positions expect the stored value's text to start in
                    ' yyyy?MM?dd form: year at 0–3, month at 5–6, day at 8–9. A shorter string,
                    ' such as a NULL column, leaves the picker as it is.
                    Dim Node_Start_date As String = mySqlReader("Node_Start_date").ToString()
                    If Node_Start_date.Length >= 10 Then
                        Dim year As String = Node_Start_date.Substring(0, 4)
                        Dim month As String = Node_Start_date.Substring(5, 2)
                        Dim day As String = Node_Start_date.Substring(8, 2)
                        ' For example, text laid out as yyyy-MM-dd becomes dd/MM/yyyy. With
                        ' InvariantInfo, the slash in the ParseExact pattern matches this literal
                        ' slash whatever the user's culture.
                        Node_Start_date = day & "/" & month & "/" & year

                        Dim My_Node_Start_date = DateTime.ParseExact(Node_Start_date, "dd/MM/yyyy", DateTimeFormatInfo.InvariantInfo)
                        dtp_node_start_date.Value = My_Node_Start_date
                    End If


                    ' Uses the same position-based conversion as the start date, applied to the
                    ' completion date.
                    Dim Node_Completion_date As String = mySqlReader("Node_Completion_date").ToString()
                    If Node_Completion_date.Length >= 10 Then
                        Dim year2 As String = Node_Completion_date.Substring(0, 4)
                        Dim month2 As String = Node_Completion_date.Substring(5, 2)
                        Dim day2 As String = Node_Completion_date.Substring(8, 2)
                        Node_Completion_date = day2 & "/" & month2 & "/" & year2
                        Dim My_Node_Completion_date = DateTime.ParseExact(Node_Completion_date, "dd/MM/yyyy", DateTimeFormatInfo.InvariantInfo)
                        dtp_node_completion_date.Value = My_Node_Completion_date
                    End If


                    tbx_node_project_name.Text = mySqlReader("Node_Project_Name").ToString
                    rtbx_node_dwg_and_doc.Text = mySqlReader("Node_dwg_and_doc").ToString
                    rtbx_node_remarks_1.Text = mySqlReader("Node_remarks_1").ToString
                    rtbx_node_remarks_2.Text = mySqlReader("Node_remarks_2").ToString
                    ' The reader is closed here only when a row was found. Otherwise, disposing
                    ' the connection at End Using releases it.
                    mySqlReader.Close()

                End If

                mySqlConn.Close()
            End Using

        Catch ex As MySqlException
            ' Only MySqlException is caught and shown. The form stays open with whatever fields
            ' were filled before the error.
            MessageBox.Show(ex.Message)
        Finally

        End Try

    End Sub


    ''' <summary>
    ''' Sends the dates to MySQL as yyyy/MM/dd strings and the other fields as plain text. The WHERE
    ''' clause uses the key values from when the form opened, not the edited text boxes.
    ''' </summary>
    Private Sub btn_update_Click(sender As Object, e As EventArgs) Handles btn_update.Click

        Dim Node_Start_date As String
        Dim DateFormat1 As String
        DateFormat1 = "dd-MM-yyyy"
        ' The dd-MM-yyyy pattern fixes the positions: day at 0–1, month at 3–4 and the four-digit
        ' year at 6–9. The substrings below rely on these positions.
        Node_Start_date = dtp_node_start_date.Value.ToString(DateFormat1)
        Dim day As String = Node_Start_date.Substring(0, 2)
        Dim month As String = Node_Start_date.Substring(3, 2)
        Dim year As String = Node_Start_date.Substring(6, 4)
        ' Reorders the parts so the year comes first, which is the order read back in the Load
        ' handler.
        Node_Start_date = year & "/" & month & "/" & day

        Dim Node_Completion_date As String
        Dim DateFormat2 As String
        DateFormat2 = "dd-MM-yyyy"
        ' Converted in the same way as the start date.
        Node_Completion_date = dtp_node_completion_date.Value.ToString(DateFormat2)
        Dim day2 As String = Node_Completion_date.Substring(0, 2)
        Dim month2 As String = Node_Completion_date.Substring(3, 2)
        Dim year2 As String = Node_Completion_date.Substring(6, 4)
        Node_Completion_date = year2 & "/" & month2 & "/" & day2


        Try
            Using connection As New MySqlConnection(connection_string)
                connection.Open()

                Using myCommand As MySqlCommand = connection.CreateCommand()
                    ' Node_Project_Name is in both SET and WHERE. If the project name box is
                    ' edited, the row is still found by the old project_tvnode_lbl, and its
                    ' project name is then changed to the new text.
                    myCommand.CommandText = "UPDATE table3 SET Node_Description = @node_description,Node_Design_Intent = @node_design_intent,Node_Team_Members = @node_team_members,Node_Start_Date = @node_start_date,Node_Completion_Date = @node_completion_date,Node_Project_Name = @node_project_name,Node_dwg_and_doc = @node_dwg_and_doc,Node_remarks_1 = @node_remarks_1,Node_remarks_2 = @node_remarks_2 Where Node_Project_Name = @project_name And Node_Name = @node_name And user_email_address = @user_email_address"
                    myCommand.Parameters.AddWithValue("@node_description", rtbx_node_desc.Text)
                    myCommand.Parameters.AddWithValue("@node_design_intent", rtbx_node_design_intent.Text)
                    myCommand.Parameters.AddWithValue("@node_team_members", rtbx_node_team_members.Text)
                    myCommand.Parameters.AddWithValue("@node_start_date", Node_Start_date)
                    myCommand.Parameters.AddWithValue("@node_completion_date", Node_Completion_date)
                    myCommand.Parameters.AddWithValue("@node_project_name", tbx_node_project_name.Text)
                    myCommand.Parameters.AddWithValue("@node_dwg_and_doc", rtbx_node_dwg_and_doc.Text)
                    myCommand.Parameters.AddWithValue("@node_remarks_1", rtbx_node_remarks_1.Text)
                    myCommand.Parameters.AddWithValue("@node_remarks_2", rtbx_node_remarks_2.Text)
                    myCommand.Parameters.AddWithValue("@project_name", project_tvnode_lbl)
                    myCommand.Parameters.AddWithValue("@node_name", nodes_tvnode_lbl)
                    myCommand.Parameters.AddWithValue("@user_email_address", user_email_address)

                    ' The number of affected rows is ignored, so the code below runs whenever no
                    ' MySqlException is raised.
                    myCommand.ExecuteNonQuery()
                    connection.Close()
                End Using
            End Using
        Catch ex As MySqlException
            MessageBox.Show(ex.Message)
            ' Leaving here skips the success message and the navigation below.
            Exit Sub
        Finally

        End Try
        ' After a caught MySqlException the form stays open with the edits, so the user can retry.
        MsgBox(" Data Updated", MsgBoxStyle.Information, "Hazop Software - Alert Message")

        ' Returns to the project form in the same way as the cancel button.
        Me.Close()
        frm_1_open_project.MdiParent = hazop_main
        frm_1_open_project.Show()
        frm_1_open_project.WindowState = FormWindowState.Maximized

    End Sub

End Class
