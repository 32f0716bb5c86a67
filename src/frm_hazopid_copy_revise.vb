' Builds a new HAZOP record from an existing one. On load the form fills its drop-down lists with
' fixed choices, then reads from table4 the record picked through global_variables (project, node,
' HAZOP ID and user email) into its fields. The user types a new HazopID and may edit the copied
' values. Saving first asks Duplicate_hazopid_check whether that ID already exists for the same
' user, project and node, then inserts one table4 row and one table1 row. The check reports
' through the shared Duplicate_hazopid_check_result field, so the caller must reset it first. Save
' and cancel both end by showing frm_1_open_project as a maximized MDI child of hazop_main.
Imports MySql.Data.MySqlClient
Imports System.Globalization


Public Class frm_hazopid_copy_revise

    ''' <summary>
    ''' Writes nothing to the database. It closes this form and hands control back to the project
    ''' form, the same exit that a successful save takes.
    ''' </summary>
    Private Sub btn_cancel_Click(sender As Object, e As EventArgs) Handles btn_cancel.Click
        Me.Close()
        frm_1_open_project.MdiParent = hazop_main
        frm_1_open_project.Show()
        frm_1_open_project.WindowState = FormWindowState.Maximized

    End Sub

    Private Sub frm_hazopid_copy_revise_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The login status check runs before any layout work or database read on this form.
        frm_user_login_status_checking.user_login_status_checking()
        ' Location and size are set while the state is Normal. They become the form's normal
        ' bounds before it is maximized.
        Me.StartPosition = FormStartPosition.Manual

        ' Set the location of the form to (0, 0)
        Me.Location = New Point(0, 0)

        ' Set the size of the form 
        Me.Width = 1375
        Me.Height = 684

        ' With no border or control box there are no title-bar buttons, so btn_cancel and btn_save
        ' are the form's own ways to close.
        Me.FormBorderStyle = FormBorderStyle.None
        Me.ControlBox = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False

        Me.WindowState = FormWindowState.Normal

        Me.BackColor = Color.White
        Me.WindowState = FormWindowState.Maximized

        ' The lists are filled before hazopid_data_loading runs. That method then sets each box's
        ' Text from the stored row.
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

        ' The same scales repeat for personnel, assets and environment: five frequencies, five
        ' severities and four rankings. No ranking is worked out from frequency and severity in
        ' this form, so each ranking is chosen on its own.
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

        ' Loading runs last, after every list is filled, so the copied values land in fully
        ' populated boxes.
        hazopid_data_loading()

    End Sub

    ''' <summary>
    ''' Used only by Duplicate_hazopid_check, which replaces both objects on every call.
    ''' </summary>
    Dim MysqlConn As MySqlConnection
    Dim Command_1 As New MySqlCommand
    ''' <summary>
    ''' Set to 1 by Duplicate_hazopid_check when a matching row exists. That method never sets it
    ''' back to 0.
    ''' </summary>
    Public Duplicate_hazopid_check_result As Integer

    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click

        Dim result1 As String

        ' The reset is needed because the check only ever writes 1. Without it, one earlier
        ' duplicate would block every later save from this form instance.
        Duplicate_hazopid_check_result = 0

        ' Only an exactly empty ID is stopped here. An ID of spaces goes on to the duplicate check
        ' and the insert.
        If tbx_hazop_id.Text = "" Then
            MsgBox("Enter HazopID first", MsgBoxStyle.Information, "Hazop Software - Alert Message")
            tbx_hazop_id.Focus()
            Exit Sub
        Else
            ' The duplicate test matches user, project and node from global_variables plus the new
            ' ID typed by the user, not the ID of the record being copied.
            Duplicate_hazopid_check()
            If Duplicate_hazopid_check_result = 1 Then
                MsgBox("HazopID Already Exist", MsgBoxStyle.Information, "Hazop Software - Alert Message")
                ' The rejected ID is cleared so the user must type a different one before saving
                ' again.
                tbx_hazop_id.Clear()
                tbx_hazop_id.Focus()
                Exit Sub
            End If
        End If

        ' The transaction is opened on this connection and wraps the table4 insert that follows.
        Using conn As New MySqlConnection(connection_string)
            conn.Open()
            Dim hazopid_insert As MySqlTransaction = conn.BeginTransaction()
            Using command As MySqlCommand = conn.CreateCommand
                command.CommandText = "Insert into table4 (Hazop_ID_name,Classification_hazop,Description_hazop,Drawing_hazop,Team_members_hazop,review_date_hazop,guide_word_hazop,parameter_hazop,deviation_hazop,cause_hazop,consequence_hazop,present_control_hazop,comment_hazop,risk_hazop,sil_hazop,lop_hazop,Hazop_Project_Name,Hazop_Node_Name,Hazop_remarks_1,Hazop_remarks_2,Hazop_risk_freq_personnel,Hazop_risk_severity_personnel,Hazop_risk_ranking_personnel,Hazop_risk_freq_assets,Hazop_risk_severity_assets,Hazop_risk_ranking_assets,Hazop_risk_freq_env,Hazop_risk_severity_env,Hazop_risk_ranking_env,Hazop_item_identification,user_email_address,guideword_parameter) Values (@c1,@c2,@c3,@c4,@c5,@c6,@c7,@c8,@c9,@c10,@c11,@c12,@c13,@c14,@c15,@c16,@c17,@c18,@c19,@c20,@c21,@c22,@c23,@c24,@c25,@c26,@c27,@c28,@c29,@c30,@c31,@c32)"
                command.Parameters.AddWithValue("@c1", tbx_hazop_id.Text)
                command.Parameters.AddWithValue("@c2", cbx_classification.Text)
                command.Parameters.AddWithValue("@c3", rtbx_hazop_desc.Text)
                command.Parameters.AddWithValue("@c4", rtbx_hazop_drawings.Text)
                command.Parameters.AddWithValue("@c5", rtbx_hazop_team_members.Text)
                ' The custom format "dd-MM-yyyy" puts the day at offset 0, the month at 3 and the
                ' four-digit year at 6, with '-' as a literal. The parts are rebuilt as
                ' yyyy/MM/dd, the layout hazopid_data_loading reads back (year 0-3, month 5-6, day
                ' 8-9).
                result1 = dtp_hazop_review_date.Value.ToString("dd-MM-yyyy")
                Dim day As String = result1.Substring(0, 2)
                Dim month As String = result1.Substring(3, 2)
                Dim year As String = result1.Substring(6, 4)
                result1 = year + "/" & month + "/" & day
                command.Parameters.AddWithValue("@c6", result1)
                command.Parameters.AddWithValue("@c7", cbx_hazop_guide_word.Text)
                command.Parameters.AddWithValue("@c8", cbx_hazop_parameter.Text)
                command.Parameters.AddWithValue("@c9", rtbx_hazop_deviation.Text)
                command.Parameters.AddWithValue("@c10", rtbx_hazop_cause.Text)
                command.Parameters.AddWithValue("@c11", rtbx_hazop_consequence.Text)
                command.Parameters.AddWithValue("@c12", rtbx_hazop_present_control.Text)
                command.Parameters.AddWithValue("@c13", rtbx_hazop_comment.Text)
                command.Parameters.AddWithValue("@c14", tbx_hazop_risk.Text)
                command.Parameters.AddWithValue("@c15", tbx_hazop_sil.Text)
                command.Parameters.AddWithValue("@c16", tbx_hazop_lop.Text)
                ' Project and node come from the global selection, not from the labels shown on
                ' the form. The new row therefore sits under the same project and node as the
                ' record it was loaded from.
                command.Parameters.AddWithValue("@c17", global_variables.project_tvnode_lbl)
                command.Parameters.AddWithValue("@c18", global_variables.nodes_tvnode_lbl)
                command.Parameters.AddWithValue("@c19", rtbx_remarks_1.Text)
                command.Parameters.AddWithValue("@c20", rtbx_remarks_2.Text)
                command.Parameters.AddWithValue("@c21", cbx_freq_personnel.Text)
                command.Parameters.AddWithValue("@c22", cbx_severity_personnel.Text)
                command.Parameters.AddWithValue("@c23", cbx_risk_ranking_personnel.Text)
                command.Parameters.AddWithValue("@c24", cbx_freq_assets.Text)
                command.Parameters.AddWithValue("@c25", cbx_severity_assets.Text)
                command.Parameters.AddWithValue("@c26", cbx_risk_ranking_assets.Text)
                command.Parameters.AddWithValue("@c27", cbx_freq_env.Text)
                command.Parameters.AddWithValue("@c28", cbx_severity_env.Text)
                command.Parameters.AddWithValue("@c29", cbx_risk_ranking_env.Text)
                command.Parameters.AddWithValue("@c30", tbx_item_identification.Text)
                command.Parameters.AddWithValue("@c31", global_variables.user_email_address)
                ' The guide word and parameter are joined with one space. For example, "High" and
                ' "Flow" are stored as "High Flow".
                result1 = cbx_hazop_guide_word.Text & " " & cbx_hazop_parameter.Text

                command.Parameters.AddWithValue("@c32", result1)

                ' All 32 parameters are bound by name. Every value is passed as text taken
                ' straight from the controls or globals.
                command.ExecuteNonQuery()
            End Using

            ' This runs only after the table4 insert has returned. It uses its own connection, and
            ' the table4 row is committed only after it, so an exception here leaves no table4 row.
            table_1_data_entry()
            ' Commit runs only after both the table4 insert and the table1 insert have returned
            ' without throwing.
            hazopid_insert.Commit()
            conn.Close()

            MsgBox("Data Inserted", MsgBoxStyle.Information, "Hazop Software - Alert Message")

            ' Me.Close does not leave the method. The lines after it still run, and the Using
            ' block then disposes the connection.
            Me.Close()
            frm_1_open_project.MdiParent = hazop_main
            frm_1_open_project.Show()
            frm_1_open_project.WindowState = FormWindowState.Maximized

        End Using

    End Sub

    ''' <summary>
    ''' Writes the index row in table1 for the new HazopID on a separate connection. Its
    ''' Project_Node_HazopID_Name column is the plain concatenation of project, node and ID.
    ''' </summary>
    Private Sub table_1_data_entry()
        Using conn As New MySqlConnection(connection_string)
            conn.Open()
            Using command As MySqlCommand = conn.CreateCommand
                command.CommandText = "Insert into table1(user_email_address,Project_Name,Node_Name,Hazop_ID_Name,Project_Node_HazopID_Name) values (@c1,@c2,@c3,@c4,@c5)"
                command.Parameters.AddWithValue("@c1", global_variables.user_email_address)
                command.Parameters.AddWithValue("@c2", global_variables.project_tvnode_lbl)
                command.Parameters.AddWithValue("@c3", global_variables.nodes_tvnode_lbl)
                command.Parameters.AddWithValue("@c4", tbx_hazop_id.Text)
                ' No separator is added. Project "P1", node "N2" and ID "H3" give "P1N2H3".
                command.Parameters.AddWithValue("@c5", global_variables.project_tvnode_lbl & global_variables.nodes_tvnode_lbl & tbx_hazop_id.Text)

                command.ExecuteNonQuery()
            End Using
            conn.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Decides whether the typed HazopID already exists for this user, project and node by counting
    ''' the rows returned. The result goes only into Duplicate_hazopid_check_result.
    ''' </summary>
    Private Sub Duplicate_hazopid_check()
        MysqlConn = New MySqlConnection
        MysqlConn.ConnectionString = connection_string
        Dim Reader_1 As MySqlDataReader
        Dim Query_1 As String
        Try
            MysqlConn.Open()
            Query_1 = "SELECT * FROM `table4` WHERE user_email_address = @email AND Hazop_Project_Name = @project AND Hazop_Node_Name = @node AND Hazop_ID_name = @hazopid "
            Command_1 = New MySqlCommand(Query_1, MysqlConn)
            Command_1.Parameters.AddWithValue("@email", global_variables.user_email_address)
            Command_1.Parameters.AddWithValue("@project", global_variables.project_tvnode_lbl)
            Command_1.Parameters.AddWithValue("@node", global_variables.nodes_tvnode_lbl)
            Command_1.Parameters.AddWithValue("@hazopid", tbx_hazop_id.Text)
            Reader_1 = Command_1.ExecuteReader
            Dim Count_1 As Integer
            Count_1 = 0
            ' Every matching row is read just to be counted. Any count above zero sets the flag to
            ' 1.
            While Reader_1.Read
                Count_1 = Count_1 + 1
            End While
            MysqlConn.Close()
            If Count_1 > 0 Then
                Duplicate_hazopid_check_result = 1
            End If
        Catch ex As MySqlException
            MessageBox.Show(ex.Message)
        Finally
            ' Dispose runs in Finally, so the connection is released whether the open, the query
            ' or the read failed.
            MysqlConn.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Fills the form from the record chosen in the tree (hazopid_tvnode_lbl) for the current user,
    ''' project and node. tbx_hazop_id is not assigned here, so the new ID comes only from the user.
    ''' </summary>
    Public Sub hazopid_data_loading()

        Dim rdr As MySqlDataReader

        Using conn As New MySqlConnection(connection_string)
            conn.Open()
            Dim command As MySqlCommand = New MySqlCommand("Select * from table4 Where Hazop_Project_Name = @project And Hazop_Node_Name = @node And Hazop_ID_Name = @hazopid And user_email_address = @email", conn)
            command.Parameters.AddWithValue("@project", global_variables.project_tvnode_lbl)
            command.Parameters.AddWithValue("@node", global_variables.nodes_tvnode_lbl)
            command.Parameters.AddWithValue("@hazopid", global_variables.hazopid_tvnode_lbl)
            command.Parameters.AddWithValue("@email", global_variables.user_email_address)
            rdr = command.ExecuteReader()

            ' Only the first matching row is read. When nothing matches, HasRows is False and
            ' every field keeps the value it had.
            rdr.Read()
            If rdr.HasRows Then

                cbx_classification.Text = rdr("Classification_hazop").ToString
                rtbx_hazop_desc.Text = rdr("Description_hazop").ToString
                rtbx_hazop_drawings.Text = rdr("Drawing_hazop").ToString
                rtbx_hazop_team_members.Text = rdr("Team_members_hazop").ToString


                ' The stored value's text must begin with a four-digit year, followed by a
                ' two-digit month at 5-6 and a two-digit day at 8-9. A shorter string leaves the
                ' picker as it is, and non-digits make ParseExact throw FormatException.
                Dim date_RP As String = rdr("review_date_hazop").ToString
                If date_RP.Length >= 10 Then
                    Dim year As String = date_RP.Substring(0, 4)
                    Dim month As String = date_RP.Substring(5, 2)
                    Dim day As String = date_RP.Substring(8, 2)
                    ' Positions 4 and 7 are skipped without being checked, so "yyyy-MM-dd" and
                    ' "yyyy/MM/dd" both pass. The invariant culture keeps '/' a literal slash in
                    ' ParseExact, whatever the user's locale.
                    date_RP = day + "/" & month & "/" & year


                    Dim result As Date = Date.ParseExact(date_RP, "dd/MM/yyyy", CultureInfo.InvariantCulture)
                    dtp_hazop_review_date.Value = result
                End If

                cbx_hazop_guide_word.Text = rdr("guide_word_hazop").ToString
                cbx_hazop_parameter.Text = rdr("parameter_hazop").ToString
                rtbx_hazop_deviation.Text = rdr("deviation_hazop").ToString
                rtbx_hazop_cause.Text = rdr("cause_hazop").ToString
                rtbx_hazop_consequence.Text = rdr("consequence_hazop").ToString
                rtbx_hazop_present_control.Text = rdr("present_control_hazop").ToString
                rtbx_hazop_comment.Text = rdr("comment_hazop").ToString
                tbx_hazop_risk.Text = rdr("risk_hazop").ToString
                tbx_hazop_sil.Text = rdr("sil_hazop").ToString
                tbx_hazop_lop.Text = rdr("lop_hazop").ToString
                ' These labels show the stored project and node, which equal the globals used in
                ' the query above.
                lbl_project_name_value.Text = rdr("Hazop_Project_Name").ToString
                lbl_node_name_value.Text = rdr("Hazop_Node_Name").ToString

                rtbx_remarks_1.Text = rdr("Hazop_remarks_1").ToString
                rtbx_remarks_2.Text = rdr("Hazop_remarks_2").ToString
                cbx_freq_personnel.Text = rdr("Hazop_risk_freq_personnel").ToString
                cbx_severity_personnel.Text = rdr("Hazop_risk_severity_personnel").ToString
                cbx_risk_ranking_personnel.Text = rdr("Hazop_risk_ranking_personnel").ToString
                cbx_freq_assets.Text = rdr("Hazop_risk_freq_assets").ToString
                cbx_severity_assets.Text = rdr("Hazop_risk_severity_assets").ToString
                cbx_risk_ranking_assets.Text = rdr("Hazop_risk_ranking_assets").ToString
                cbx_freq_env.Text = rdr("Hazop_risk_freq_env").ToString
                cbx_severity_env.Text = rdr("Hazop_risk_severity_env").ToString
                cbx_risk_ranking_env.Text = rdr("Hazop_risk_ranking_env").ToString
                tbx_item_identification.Text = rdr("Hazop_item_identification").ToString

            End If
            ' Closing the connection also ends the reader, which is not closed on its own.
            conn.Close()
        End Using

    End Sub


End Class
