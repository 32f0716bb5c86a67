' Adds one HAZOP record under the project and node held in the shared globals project_tvnode_lbl
' and nodes_tvnode_lbl. Load fills the fixed choice lists and shows both names. Save needs a
' HazopID and runs Duplicate_hazopid_check, which sets a form-level flag when table4 already holds
' that ID for the same user, project and node. Save then inserts the full record into table4 and,
' through table_1_data_entry, a linking row into table1. Each database step opens its own
' connection from connection_string, and both Save and Cancel hand control back to
' frm_1_open_project.
Imports MySql.Data.MySqlClient

Public Class frm_hazopid_add

    ''' <summary>
    ''' Flag written only by Duplicate_hazopid_check: 1 means a matching row exists, 0 means none
    ''' was found or the query failed. btn_save_Click resets it before each check.
    ''' </summary>
    Public Duplicate_hazopid_check_result As Integer
    ''' <summary>
    ''' Used only by Duplicate_hazopid_check, which creates a fresh connection on each call and
    ''' disposes it in its Finally block.
    ''' </summary>
    Dim MysqlConn As MySqlConnection
    ''' <summary>
    ''' Command_1 is replaced by a new command on every duplicate check, so the instance created
    ''' here is never executed.
    ''' </summary>
    Dim Command_1, Command_2 As New MySqlCommand

    ''' <summary>
    ''' Writes nothing to the database. It closes the form and reshows frm_1_open_project maximized
    ''' as an MDI child of hazop_main, the same hand-back a successful save performs.
    ''' </summary>
    Private Sub btn_cancel_Click(sender As Object, e As EventArgs) Handles btn_cancel.Click
        Me.Close()
        frm_1_open_project.MdiParent = hazop_main
        frm_1_open_project.Show()
        frm_1_open_project.WindowState = FormWindowState.Maximized

    End Sub

    ''' <summary>
    ''' Makes the form a borderless window at the top-left, maximized, with no window buttons, so
    ''' Save and Cancel are the only ways out.
    ''' </summary>
    Private Sub frm_hazopid_add_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.StartPosition = FormStartPosition.Manual
        Me.Location = New Point(0, 0)
        Me.FormBorderStyle = FormBorderStyle.None
        Me.ControlBox = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.WindowState = FormWindowState.Normal
        Me.BackColor = Color.White
        Me.WindowState = FormWindowState.Maximized
        '=================================================================================================

        cbx_classification.Items.Add("Equipment")
        cbx_classification.Items.Add("Line")
        cbx_classification.Items.Add("Other")

        cbx_hazop_guide_word.Items.Add("High")
        cbx_hazop_guide_word.Items.Add("Low")
        cbx_hazop_guide_word.Items.Add("More")
        cbx_hazop_guide_word.Items.Add("Less")
        cbx_hazop_guide_word.Items.Add("No")
        cbx_hazop_guide_word.Items.Add("Not")
        cbx_hazop_guide_word.Items.Add("None")
        cbx_hazop_guide_word.Items.Add("As well as")
        cbx_hazop_guide_word.Items.Add("Part of")
        cbx_hazop_guide_word.Items.Add("Reverse")
        cbx_hazop_guide_word.Items.Add("Other")
        cbx_hazop_guide_word.Items.Add("Other than")
        cbx_hazop_guide_word.Items.Add("Early")
        cbx_hazop_guide_word.Items.Add("Late")
        cbx_hazop_guide_word.Items.Add("Before")
        cbx_hazop_guide_word.Items.Add("After")
        cbx_hazop_guide_word.Items.Add("Instead")
        cbx_hazop_guide_word.Items.Add("Wrong")
        cbx_hazop_guide_word.Items.Add("Out of Sequence")
        cbx_hazop_guide_word.Items.Add("Too Little")
        cbx_hazop_guide_word.Items.Add("Too Much")
        cbx_hazop_guide_word.Items.Add("Too Fast")
        cbx_hazop_guide_word.Items.Add("Too Slow")

        cbx_hazop_parameter.Items.Add("Flow")
        cbx_hazop_parameter.Items.Add("Pressure")
        cbx_hazop_parameter.Items.Add("Temperature")
        cbx_hazop_parameter.Items.Add("Level")
        cbx_hazop_parameter.Items.Add("Composition")
        cbx_hazop_parameter.Items.Add("pH")
        cbx_hazop_parameter.Items.Add("Quantity")
        cbx_hazop_parameter.Items.Add("Time")
        cbx_hazop_parameter.Items.Add("Agitation")
        cbx_hazop_parameter.Items.Add("Mixing")
        cbx_hazop_parameter.Items.Add("Reaction")
        cbx_hazop_parameter.Items.Add("Concentration")
        cbx_hazop_parameter.Items.Add("Loss of Containment")
        cbx_hazop_parameter.Items.Add("Startup / Shutdown")
        cbx_hazop_parameter.Items.Add("Maintenance")
        cbx_hazop_parameter.Items.Add("Utility failure")
        cbx_hazop_parameter.Items.Add("DCS failure")
        cbx_hazop_parameter.Items.Add("Action")
        cbx_hazop_parameter.Items.Add("Information")
        cbx_hazop_parameter.Items.Add("Other")

        ' The personnel, assets and environment groups get identical frequency, severity and
        ' ranking lists. The ranking is picked by the user, not computed from the other two.
        cbx_freq_personnel.Items.Add("Almost Certain")
        cbx_freq_personnel.Items.Add("Likely")
        cbx_freq_personnel.Items.Add("Possible")
        cbx_freq_personnel.Items.Add("Unlikely")
        cbx_freq_personnel.Items.Add("Rare")

        cbx_severity_personnel.Items.Add("Insignificant")
        cbx_severity_personnel.Items.Add("Minor")
        cbx_severity_personnel.Items.Add("Moderate")
        cbx_severity_personnel.Items.Add("Major")
        cbx_severity_personnel.Items.Add("Catastrophic")

        cbx_risk_ranking_personnel.Items.Add("Low")
        cbx_risk_ranking_personnel.Items.Add("Moderate")
        cbx_risk_ranking_personnel.Items.Add("High")
        cbx_risk_ranking_personnel.Items.Add("Critical")

        cbx_freq_assets.Items.Add("Almost Certain")
        cbx_freq_assets.Items.Add("Likely")
        cbx_freq_assets.Items.Add("Possible")
        cbx_freq_assets.Items.Add("Unlikely")
        cbx_freq_assets.Items.Add("Rare")

        cbx_severity_assets.Items.Add("Insignificant")
        cbx_severity_assets.Items.Add("Minor")
        cbx_severity_assets.Items.Add("Moderate")
        cbx_severity_assets.Items.Add("Major")
        cbx_severity_assets.Items.Add("Catastrophic")

        cbx_risk_ranking_assets.Items.Add("Low")
        cbx_risk_ranking_assets.Items.Add("Moderate")
        cbx_risk_ranking_assets.Items.Add("High")
        cbx_risk_ranking_assets.Items.Add("Critical")

        cbx_freq_env.Items.Add("Almost Certain")
        cbx_freq_env.Items.Add("Likely")
        cbx_freq_env.Items.Add("Possible")
        cbx_freq_env.Items.Add("Unlikely")
        cbx_freq_env.Items.Add("Rare")

        cbx_severity_env.Items.Add("Insignificant")
        cbx_severity_env.Items.Add("Minor")
        cbx_severity_env.Items.Add("Moderate")
        cbx_severity_env.Items.Add("Major")
        cbx_severity_env.Items.Add("Catastrophic")

        cbx_risk_ranking_env.Items.Add("Low")
        cbx_risk_ranking_env.Items.Add("Moderate")
        cbx_risk_ranking_env.Items.Add("High")
        cbx_risk_ranking_env.Items.Add("Critical")
        '===============================================================================================
        lbl_project_name_value.Text = project_tvnode_lbl
        lbl_node_name_value.Text = nodes_tvnode_lbl
        '=================================================================================================
        frm_user_login_status_checking.user_login_status_checking()
    End Sub

    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click

        ' The check only ever sets the flag to 1, never back to 0. Without this reset, one
        ' duplicate would block every later save on this form.
        Duplicate_hazopid_check_result = 0

        ' Only the HazopID is mandatory. Every other field may be left empty and is stored as an
        ' empty string. A value of spaces passes because it is compared to "" exactly.
        If tbx_hazop_id.Text = "" Then
            MsgBox("Enter HazopID first", MsgBoxStyle.Information, "Hazop Software - Alert Message")
            tbx_hazop_id.Focus()
            Exit Sub
        End If

        ' If the lookup raises a MySqlException, its message is shown and the flag stays 0, so the
        ' save continues.
        Call Duplicate_hazopid_check()
        If Duplicate_hazopid_check_result = 1 Then
            MsgBox("HazopID Already Exist", MsgBoxStyle.Information, "Hazop Software - Alert Message")
            ' Clears only the ID box. All other inputs are kept so the user can type a new ID and
            ' save again.
            tbx_hazop_id.Clear()
            tbx_hazop_id.Focus()
            Exit Sub
        End If

        Try
            Using conn As New MySqlConnection(connection_string)
                conn.Open()
                ' Only the Commit call below references this transaction.
                Dim hazopid_insert As MySqlTransaction = conn.BeginTransaction()
                Using Command4 As MySqlCommand = conn.CreateCommand
                    Command4.CommandText = "Insert into table4 (Hazop_ID_name,Classification_hazop,Description_hazop,Drawing_hazop,Team_members_hazop,review_date_hazop,guide_word_hazop,parameter_hazop,deviation_hazop,cause_hazop,consequence_hazop,present_control_hazop,comment_hazop,risk_hazop,sil_hazop,lop_hazop,Hazop_Project_Name,Hazop_Node_Name,Hazop_remarks_1,Hazop_remarks_2,Hazop_risk_freq_personnel,Hazop_risk_severity_personnel,Hazop_risk_ranking_personnel,Hazop_risk_freq_assets,Hazop_risk_severity_assets,Hazop_risk_ranking_assets,Hazop_risk_freq_env,Hazop_risk_severity_env,Hazop_risk_ranking_env,Hazop_item_identification,user_email_address,guideword_parameter) Values (@c1,@c2,@c3,@c4,@c5,@c6,@c7,@c8,@c9,@c10,@c11,@c12,@c13,@c14,@c15,@c16,@c17,@c18,@c19,@c20,@c21,@c22,@c23,@c24,@c25,@c26,@c27,@c28,@c29,@c30,@c31,@c32)"

                    Command4.Parameters.AddWithValue("@c1", tbx_hazop_id.Text)
                    Command4.Parameters.AddWithValue("@c2", cbx_classification.Text)
                    Command4.Parameters.AddWithValue("@c3", rtbx_hazop_desc.Text)
                    Command4.Parameters.AddWithValue("@c4", rtbx_hazop_drawings.Text)
                    Command4.Parameters.AddWithValue("@c5", rtbx_hazop_team_members.Text)

                    Dim review_date, day, month, year As String
                    Dim strFORMAT As String = ("dd-MM-yyyy")
                    ' Formats the picker date as dd-MM-yyyy. Day sits at characters 0-1, month at
                    ' 3-4 and year at 6-9, and they are rejoined as yyyy/MM/dd. The Substring
                    ' offsets depend on this exact format string.
                    review_date = dtp_hazop_review_date.Value.ToString(strFORMAT)
                    day = review_date.Substring(0, 2)
                    month = review_date.Substring(3, 2)
                    year = review_date.Substring(6, 4)
                    review_date = year & "/" & month & "/" & day
                    Command4.Parameters.AddWithValue("@c6", review_date)

                    Command4.Parameters.AddWithValue("@c7", cbx_hazop_guide_word.Text)
                    Command4.Parameters.AddWithValue("@c8", cbx_hazop_parameter.Text)
                    Command4.Parameters.AddWithValue("@c9", rtbx_hazop_deviation.Text)
                    Command4.Parameters.AddWithValue("@c10", rtbx_hazop_cause.Text)
                    Command4.Parameters.AddWithValue("@c11", rtbx_hazop_consequence.Text)
                    Command4.Parameters.AddWithValue("@c12", rtbx_hazop_present_control.Text)
                    Command4.Parameters.AddWithValue("@c13", rtbx_hazop_comment.Text)
                    Command4.Parameters.AddWithValue("@c14", tbx_hazop_risk.Text)
                    Command4.Parameters.AddWithValue("@c15", tbx_hazop_sil.Text)
                    Command4.Parameters.AddWithValue("@c16", tbx_hazop_lop.Text)

                    ' Project and node come from the globals, not the form, so the record lands
                    ' under whatever tree node was selected before this form opened.
                    Command4.Parameters.AddWithValue("@c17", project_tvnode_lbl)
                    Command4.Parameters.AddWithValue("@c18", nodes_tvnode_lbl)

                    Command4.Parameters.AddWithValue("@c19", rtbx_remarks_1.Text)
                    Command4.Parameters.AddWithValue("@c20", rtbx_remarks_2.Text)


                    Command4.Parameters.AddWithValue("@c21", cbx_freq_personnel.Text)
                    Command4.Parameters.AddWithValue("@c22", cbx_severity_personnel.Text)
                    Command4.Parameters.AddWithValue("@c23", cbx_risk_ranking_personnel.Text)

                    Command4.Parameters.AddWithValue("@c24", cbx_freq_assets.Text)
                    Command4.Parameters.AddWithValue("@c25", cbx_severity_assets.Text)
                    Command4.Parameters.AddWithValue("@c26", cbx_risk_ranking_assets.Text)

                    Command4.Parameters.AddWithValue("@c27", cbx_freq_env.Text)
                    Command4.Parameters.AddWithValue("@c28", cbx_severity_env.Text)
                    Command4.Parameters.AddWithValue("@c29", cbx_risk_ranking_env.Text)

                    Command4.Parameters.AddWithValue("@c30", tbx_item_identification.Text)
                    Command4.Parameters.AddWithValue("@c31", user_email_address)

                    ' Stores the two choices joined by one space, so "High" and "Flow" give "High
                    ' Flow". If both are empty, the value is a single space.
                    Dim concatenate_guideword_parameter As String = cbx_hazop_guide_word.Text + " " + cbx_hazop_parameter.Text
                    Command4.Parameters.AddWithValue("@c32", concatenate_guideword_parameter)


                    ' Parameters @c1 to @c32 must match the 32 column names above in order.
                    Command4.ExecuteNonQuery()

                End Using
                ' Runs only after the table4 insert has succeeded, on its own connection. If this
                ' insert fails, its error is shown below and the table4 row is not committed.
                Call table_1_data_entry()
                ' The table1 row was written on a separate connection, so it is not part of this
                ' transaction.
                hazopid_insert.Commit()
                conn.Close()

                ' The success message, closing the form and returning to frm_1_open_project happen
                ' only after both inserts and the commit succeed.
                MsgBox("Data Inserted", MsgBoxStyle.Information, "Hazop Software - Alert Message")
                Me.Close()
                frm_1_open_project.MdiParent = hazop_main
                frm_1_open_project.Show()
                frm_1_open_project.WindowState = FormWindowState.Maximized
            End Using
        Catch ex As MySqlException
            ' Catches MySqlException only, including the one rethrown from table_1_data_entry. The
            ' form stays open with all inputs intact, so Save can be pressed again.
            MessageBox.Show(ex.Message)
        Finally


        End Try

    End Sub

    ''' <summary>
    ''' Writes the row that links the user, project, node and HazopID. btn_save_Click calls it after
    ''' the table4 insert and before the commit. It has no other caller here.
    ''' </summary>
    Private Sub table_1_data_entry()
        Try
            Using conn As New MySqlConnection(connection_string)
                conn.Open()
                Using Command2 As MySqlCommand = conn.CreateCommand
                    Command2.CommandText = "Insert into table1(user_email_address,Project_Name,Node_Name,Hazop_ID_Name,Project_Node_HazopID_Name) values (@c1,@c2,@c3,@c4,@c5)"
                    Command2.Parameters.AddWithValue("@c1", user_email_address)

                    Command2.Parameters.AddWithValue("@c2", project_tvnode_lbl)
                    Command2.Parameters.AddWithValue("@c3", nodes_tvnode_lbl)

                    Command2.Parameters.AddWithValue("@c4", tbx_hazop_id.Text)

                    ' The combined key joins the three names with no separator. Project "P1", node
                    ' "N2" and ID "H3" give "P1N2H3".
                    Command2.Parameters.AddWithValue("@c5", project_tvnode_lbl & nodes_tvnode_lbl & tbx_hazop_id.Text)

                    Command2.ExecuteNonQuery()

                End Using
                conn.Close()
            End Using
        Catch ex As MySqlException
            ' Passes the error up to btn_save_Click, whose handler shows it. The table4 commit is
            ' then never reached.
            Throw
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Looks up the current ID in table4 and sets Duplicate_hazopid_check_result to 1 if any row is
    ''' found. It never sets the flag to 0, so callers must reset it first.
    ''' </summary>
    Private Sub Duplicate_hazopid_check()
        MysqlConn = New MySqlConnection()
        MysqlConn.ConnectionString =
            connection_string
        Dim MysqlDtrd As MySqlDataReader
        Try
            Dim Query As String
            MysqlConn.Open()
            Dim count As Integer = 0

            ' A duplicate means the same user, project, node and HazopID together. The same ID may
            ' still be used under another node or project, or by another user.
            Query = "SELECT * FROM `table4` WHERE user_email_address = @email AND Hazop_Project_Name = @project AND Hazop_Node_Name = @node AND Hazop_ID_name = @hazopid "

            Command_1 = New MySqlCommand(Query, MysqlConn)
            Command_1.Parameters.AddWithValue("@email", user_email_address)
            Command_1.Parameters.AddWithValue("@project", project_tvnode_lbl)
            Command_1.Parameters.AddWithValue("@node", nodes_tvnode_lbl)
            Command_1.Parameters.AddWithValue("@hazopid", tbx_hazop_id.Text)
            MysqlDtrd = Command_1.ExecuteReader

            ' Reads through every returned row just to count them. The count only matters as zero
            ' versus non-zero.
            While MysqlDtrd.Read()
                count = count + 1
            End While

            ' If a MySqlException is raised before this line, the connection is still released by
            ' Dispose in Finally.
            MysqlConn.Close()

            If count > 0 Then
                Duplicate_hazopid_check_result = 1
            End If

        Catch ex As MySqlException
            MessageBox.Show(ex.Message)
        Finally
            MysqlConn.Dispose()
        End Try
    End Sub
End Class
