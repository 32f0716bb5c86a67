' Loads one HAZOP entry from table4 into the form's controls so the user can see it before
' deleting it. On request, it removes that entry, its action rows in table5 and its row in table1.
' Every query picks rows by the same four values: project name, node name, HAZOP ID and user email
' address. Those values come from shared variables that this form reads but never sets. Load fills
' the fixed pick lists first and then sets their text from the stored row. Cancel and a completed
' delete both close this form and show the project form maximized inside the main MDI window.
Imports MySql.Data.MySqlClient

Public Class frm_hazopid_delete

    ''' <summary>
    ''' Nothing is written to the database here. The rest of the handler still runs after Close, so
    ''' the project form is reparented and shown afterwards.
    ''' </summary>
    Private Sub btn_cancel_Click(sender As Object, e As EventArgs) Handles btn_cancel.Click

        Me.Close()
        frm_1_open_project.MdiParent = hazop_main
        frm_1_open_project.Show()
        frm_1_open_project.WindowState = FormWindowState.Maximized

    End Sub

    Private Sub frm_hazopid_delete_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Puts the form at the top-left with no border or caption buttons, so that once it is
        ' maximized at the end of Load it covers the parent area without a frame.
        Me.StartPosition = FormStartPosition.Manual
        Me.Location = New Point(0, 0)
        Me.FormBorderStyle = FormBorderStyle.None
        ControlBox = False
        MaximizeBox = False
        MinimizeBox = False
        Me.WindowState = FormWindowState.Normal
        Me.BackColor = Color.White

        ' Fixed choice lists. They are built before the row is read below, and each box's Text is
        ' then set from the stored data.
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

        ' Personnel, assets and environment each get the same five frequency, five severity and
        ' four ranking choices. Nothing in this form derives the ranking from frequency and
        ' severity; all three come straight from the stored row.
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

        frm_user_login_status_checking.user_login_status_checking()

        Me.WindowState = FormWindowState.Maximized

        Try

            Dim cmd As MySqlCommand
            Using Conn As New MySqlConnection(connection_string)

                Conn.Open()

                ' Matching on all four values means an entry with the same HAZOP ID under another
                ' project, node or email address is not loaded.
                cmd = New MySqlCommand("Select * from table4 Where Hazop_Project_Name = @project And Hazop_Node_Name = @node And Hazop_ID_Name = @hazopid And user_email_address = @email", Conn)
                cmd.Parameters.AddWithValue("@project", project_tvnode_lbl)
                cmd.Parameters.AddWithValue("@node", nodes_tvnode_lbl)
                cmd.Parameters.AddWithValue("@hazopid", hazopid_tvnode_lbl)
                cmd.Parameters.AddWithValue("@email", user_email_address)

                Dim hazopReader As MySqlDataReader = cmd.ExecuteReader

                ' Only the first matching row is read. If none matches, HasRows is false and every
                ' control keeps its empty or default state.
                hazopReader.Read()


                If hazopReader.HasRows Then

                    ' Columns are read by name. ToString turns a database null into an empty
                    ' string, so null columns clear the control rather than fail.
                    tbx_hazop_id.Text = (hazopReader("Hazop_ID_name")).ToString

                    cbx_classification.Text = (hazopReader("Classification_hazop")).ToString
                    rtbx_hazop_desc.Text = (hazopReader("Description_hazop")).ToString
                    rtbx_hazop_drawings.Text = (hazopReader("Drawing_hazop")).ToString
                    rtbx_hazop_team_members.Text = (hazopReader("Team_members_hazop")).ToString

                    ' The stored value must start with year, month and day at character offsets 0,
                    ' 5 and 8, as in a yyyy-MM-dd form. A value shorter than ten characters leaves
                    ' the picker as it is.
                    Dim DateString As String = (hazopReader("review_date_hazop")).ToString
                    If DateString.Length >= 10 Then
                        Dim Year As String = DateString.Substring(0, 4)
                        Dim Month As String = DateString.Substring(5, 2)
                        Dim Day As String = DateString.Substring(8, 2)

                        ' The pieces are rebuilt as day/month/year to fit the exact format below.
                        ' Anything past the tenth character, such as a time part, is dropped.
                        DateString = Day & "/" & Month & "/" & Year

                        ' The invariant culture keeps the slash and digit handling fixed whatever
                        ' the machine's regional settings. A FormatException from non-numeric
                        ' pieces is not a MySqlException, so the Catch below does not take it.
                        Dim newDate As Date = Date.ParseExact(DateString, "dd/MM/yyyy", System.Globalization.DateTimeFormatInfo.InvariantInfo)
                        dtp_hazop_review_date.Value = newDate
                    End If

                    cbx_hazop_guide_word.Text = (hazopReader("guide_word_hazop")).ToString
                    cbx_hazop_parameter.Text = (hazopReader("parameter_hazop")).ToString
                    rtbx_hazop_deviation.Text = (hazopReader("deviation_hazop")).ToString
                    rtbx_hazop_cause.Text = (hazopReader("cause_hazop")).ToString
                    rtbx_hazop_consequence.Text = (hazopReader("consequence_hazop")).ToString
                    rtbx_hazop_present_control.Text = (hazopReader("present_control_hazop")).ToString
                    rtbx_hazop_comment.Text = (hazopReader("comment_hazop")).ToString

                    tbx_hazop_risk.Text = (hazopReader("risk_hazop")).ToString
                    tbx_hazop_sil.Text = (hazopReader("sil_hazop")).ToString
                    tbx_hazop_lop.Text = (hazopReader("lop_hazop")).ToString

                    ' These labels show the names stored in the row, which equal the query's
                    ' project and node values for any row found.
                    lbl_project_name_value.Text = (hazopReader("Hazop_Project_Name")).ToString
                    lbl_node_name_value.Text = (hazopReader("Hazop_Node_Name")).ToString
                    rtbx_remarks_1.Text = (hazopReader("Hazop_remarks_1")).ToString
                    rtbx_remarks_2.Text = (hazopReader("Hazop_remarks_2")).ToString

                    cbx_freq_personnel.Text = (hazopReader("Hazop_risk_freq_personnel")).ToString
                    cbx_severity_personnel.Text = (hazopReader("Hazop_risk_severity_personnel")).ToString
                    cbx_risk_ranking_personnel.Text = (hazopReader("Hazop_risk_ranking_personnel")).ToString

                    cbx_freq_assets.Text = (hazopReader("Hazop_risk_freq_assets")).ToString
                    cbx_severity_assets.Text = (hazopReader("Hazop_risk_severity_assets")).ToString
                    cbx_risk_ranking_assets.Text = (hazopReader("Hazop_risk_ranking_assets")).ToString

                    cbx_freq_env.Text = (hazopReader("Hazop_risk_freq_env")).ToString
                    cbx_severity_env.Text = (hazopReader("Hazop_risk_severity_env")).ToString
                    cbx_risk_ranking_env.Text = (hazopReader("Hazop_risk_ranking_env")).ToString

                    tbx_item_identification.Text = (hazopReader("Hazop_item_identification")).ToString

                End If

                Conn.Close()

            End Using

        Catch ex As MySqlException

            ' A database error is only shown. The form still opens with whatever controls were
            ' filled before the error.
            MessageBox.Show(ex.Message)

        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Deletes run in this order: the study entry in table4, its actions in table5, then its tree
    ''' entry in table1. A MySqlException in the first block is reported and stops the delete
    ''' there, with this form still open.
    ''' </summary>
    Private Sub btn_delete_Click(sender As Object, e As EventArgs) Handles btn_delete.Click

        Try

            Dim cmd As MySqlCommand

            Using Conn As New MySqlConnection(connection_string)

                Conn.Open()

                ' Uses the same four-value filter as the load query, so the entry shown is
                ' removed, along with any other rows sharing those four values.
                cmd = New MySqlCommand("Delete from table4 Where Hazop_Project_Name = @project And Hazop_Node_Name = @node And Hazop_ID_name = @hazopid And user_email_address = @email", Conn)
                cmd.Parameters.AddWithValue("@project", project_tvnode_lbl)
                cmd.Parameters.AddWithValue("@node", nodes_tvnode_lbl)
                cmd.Parameters.AddWithValue("@hazopid", hazopid_tvnode_lbl)
                cmd.Parameters.AddWithValue("@email", user_email_address)
                cmd.ExecuteNonQuery()

                Conn.Close()

            End Using

            ' Action rows keep project, node and HAZOP ID in their own column names. A new
            ' connection is opened because the first Using block has already closed and disposed
            ' its own.
            Using Conn2 As New MySqlConnection(connection_string)

                Dim cmd2 As MySqlCommand

                Conn2.Open()

                cmd2 = New MySqlCommand(" Delete from table5 Where Action_Project_Name = @project And Action_Node_Name = @node And Action_HazopID_Name = @hazopid And user_email_address = @email", Conn2)
                cmd2.Parameters.AddWithValue("@project", project_tvnode_lbl)
                cmd2.Parameters.AddWithValue("@node", nodes_tvnode_lbl)
                cmd2.Parameters.AddWithValue("@hazopid", hazopid_tvnode_lbl)
                cmd2.Parameters.AddWithValue("@email", user_email_address)

                cmd2.ExecuteNonQuery()

                Conn2.Close()

            End Using

        Catch ex As MySqlException
            MessageBox.Show(ex.Message)
            Exit Sub

        End Try

        ' Reached only when both earlier deletes succeeded. No transaction spans the three
        ' statements, so if this one fails the table4 and table5 rows are already gone while the
        ' form stays open with the message shown.
        Try

            Using Conn3 As New MySqlConnection(connection_string)

                Dim cmd3 As MySqlCommand

                Conn3.Open()

                cmd3 = New MySqlCommand(" Delete from table1 Where Project_Name = @project And Node_Name = @node And Hazop_ID_Name = @hazopid And user_email_address = @email", Conn3)
                cmd3.Parameters.AddWithValue("@project", project_tvnode_lbl)
                cmd3.Parameters.AddWithValue("@node", nodes_tvnode_lbl)
                cmd3.Parameters.AddWithValue("@hazopid", hazopid_tvnode_lbl)
                cmd3.Parameters.AddWithValue("@email", user_email_address)

                cmd3.ExecuteNonQuery()

                Conn3.Close()

                ' The confirmation and navigation sit inside the Using block after
                ' ExecuteNonQuery. They run whenever the table1 delete raised no MySqlException,
                ' even if it matched zero rows.
                MsgBox("HazopID and associated ActionID's Deleted", MsgBoxStyle.Information, "Hazop Software - Alert Message")

                Me.Close()
                frm_1_open_project.MdiParent = hazop_main
                frm_1_open_project.Show()
                frm_1_open_project.WindowState = FormWindowState.Maximized

            End Using

        Catch ex As MySqlException
            MessageBox.Show(ex.Message)

        End Try

    End Sub

End Class
