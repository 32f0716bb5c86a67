' Loads one HAZOP record from table4 into this form for editing and writes the edits back to the
' same row. The row is picked by four shared values: project_tvnode_lbl, nodes_tvnode_lbl,
' hazopid_tvnode_lbl and user_email_address. The load handler fills the fixed drop-down lists
' first, then reads the row into the controls and turns the stored date text into a picker value.
' The save handler turns the picker date back into year-first text, adds a joined guide word and
' parameter value, and runs one UPDATE keyed on the same four values. Save on success and cancel
' both close the form and show the open-project form inside hazop_main.
Imports MySql.Data.MySqlClient

Public Class frm_hazopid_details_edit


    ''' <summary>
    ''' Runs once per form instance: it sets the window style, checks the login status, fills the
    ''' lists and then reads the record. The lists are filled before the row is read, so each .Text
    ''' assignment below can match an entry in its list.
    ''' </summary>
    Private Sub frm_hazopid_details_edit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'To maximise the Form
        Me.StartPosition = FormStartPosition.Manual
        Me.Location = New Point(0, 0)
        Me.FormBorderStyle = FormBorderStyle.None
        Me.ControlBox = False 'To remove the Mimimize, Restore and Close Button at Top Right Corner of The Form
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.BackColor = Color.White
        Me.WindowState = FormWindowState.Maximized

        'Call to checks user validity if user is login remotely using more than 1 PC or account is disabled
        frm_user_login_status_checking.user_login_status_checking()


        ' These fixed choices are the only list entries, but a stored value outside them is still
        ' assigned to .Text when the row is loaded.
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

        ' The three risk groups (personnel, assets, environment) each get the same five
        ' frequencies, five severities and four rankings. The rankings are not worked out from
        ' frequency and severity anywhere in this form; each is picked or loaded on its own.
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


        Try

            ' The Using block disposes of the connection when it exits, including when a
            ' MySqlException skips the Close call further down.
            Using conn As MySqlConnection = New MySqlConnection(connection_string)
                Dim cmd As MySqlCommand
                conn.Open()

                ' The user's email is part of the filter, so a record is found only for the
                ' signed-in user. If more than one row matches, only the first row returned is
                ' shown.
                cmd = New MySqlCommand("Select * from table4 Where Hazop_Project_Name = @project_name And Hazop_Node_Name = @node_name And Hazop_ID_Name = @hazopid_name And user_email_address = @user_email_address", conn)
                cmd.Parameters.AddWithValue("@project_name", project_tvnode_lbl)
                cmd.Parameters.AddWithValue("@node_name", nodes_tvnode_lbl)
                cmd.Parameters.AddWithValue("@hazopid_name", hazopid_tvnode_lbl)
                cmd.Parameters.AddWithValue("@user_email_address", user_email_address)
                Dim reader1 As MySqlDataReader
                reader1 = cmd.ExecuteReader

                ' Read is called before HasRows is checked. When no row matches, every control
                ' keeps its empty default and the date picker keeps its initial value.
                reader1.Read()
                If reader1.HasRows Then
                    tbx_hazop_id.Text = reader1("Hazop_ID_name").ToString
                    cbx_classification.Text = reader1("Classification_hazop").ToString
                    rtbx_hazop_desc.Text = reader1("Description_hazop").ToString
                    rtbx_hazop_drawings.Text = reader1("Drawing_hazop").ToString
                    rtbx_hazop_team_members.Text = reader1("Team_members_hazop").ToString

                    ' The date column is read back as text, and the substring positions below
                    ' depend on that text being year-first.
                    Dim review_date_app As String = reader1("review_date_hazop").ToString

                    ' The stored date text must begin with a four-digit year at positions 0 to 3,
                    ' the month at 5 to 6 and the day at 8 to 9. Shorter text, such as a NULL
                    ' column, leaves the picker as it is.
                    If review_date_app.Length >= 10 Then
                        ' The characters at positions 4 and 7 are skipped as separators whatever
                        ' they are, so a dash or a slash between the parts gives the same result.
                        Dim year As String = review_date_app.Substring(0, 4)
                        Dim month As String = review_date_app.Substring(5, 2)
                        Dim day As String = review_date_app.Substring(8, 2)
                        ' The pieces are put together as day/month/year so that they exactly match
                        ' the "dd/MM/yyyy" pattern in ParseExact. InvariantInfo makes the slash a
                        ' literal separator, whatever the PC's regional settings are.
                        review_date_app = day & "/" & month & "/" & year

                        ' If the pieces are not digits or do not form a real date, ParseExact
                        ' throws a FormatException, and the MySqlException handler below does not
                        ' catch it.
                        Dim DateTimeObj As DateTime = DateTime.ParseExact(review_date_app, "dd/MM/yyyy", System.Globalization.DateTimeFormatInfo.InvariantInfo)

                        dtp_hazop_review_date.Value = DateTimeObj
                    End If
                    ' Guide word and parameter are loaded from their own columns. The combined
                    ' guideword_parameter column is only written by the save handler.
                    cbx_hazop_guide_word.Text = reader1("guide_word_hazop").ToString
                    cbx_hazop_parameter.Text = reader1("parameter_hazop").ToString
                    rtbx_hazop_deviation.Text = reader1("deviation_hazop").ToString
                    rtbx_hazop_cause.Text = reader1("cause_hazop").ToString
                    rtbx_hazop_consequence.Text = reader1("consequence_hazop").ToString
                    rtbx_hazop_present_control.Text = reader1("present_control_hazop").ToString
                    rtbx_hazop_comment.Text = reader1("comment_hazop").ToString

                    tbx_hazop_risk.Text = reader1("risk_hazop").ToString
                    tbx_hazop_sil.Text = reader1("sil_hazop").ToString
                    tbx_hazop_lop.Text = reader1("lop_hazop").ToString
                    ' The project and node labels show the values stored in the row. The UPDATE in
                    ' the save handler is keyed on the shared variables, not on these labels.
                    lbl_project_name_value.Text = reader1("Hazop_Project_Name").ToString
                    lbl_node_name_value.Text = reader1("Hazop_Node_Name").ToString
                    rtbx_remarks_1.Text = reader1("Hazop_remarks_1").ToString
                    rtbx_remarks_2.Text = reader1("Hazop_remarks_2").ToString

                    cbx_freq_personnel.Text = reader1("Hazop_risk_freq_personnel").ToString
                    cbx_severity_personnel.Text = reader1("Hazop_risk_severity_personnel").ToString
                    cbx_risk_ranking_personnel.Text = reader1("Hazop_risk_ranking_personnel").ToString

                    cbx_freq_assets.Text = reader1("Hazop_risk_freq_assets").ToString
                    cbx_severity_assets.Text = reader1("Hazop_risk_severity_assets").ToString
                    cbx_risk_ranking_assets.Text = reader1("Hazop_risk_ranking_assets").ToString

                    cbx_freq_env.Text = reader1("Hazop_risk_freq_env").ToString
                    cbx_severity_env.Text = reader1("Hazop_risk_severity_env").ToString
                    cbx_risk_ranking_env.Text = reader1("Hazop_risk_ranking_env").ToString
                    tbx_item_identification.Text = reader1("Hazop_item_identification").ToString

                End If

                conn.Close()
            End Using


        Catch ex As MySqlException
            ' On a database error only the message is shown. Controls already filled before the
            ' error keep their values, and the form stays open.
            MessageBox.Show(ex.Message)

        Finally


        End Try
    End Sub
    ''' <summary>
    ''' Reads every editable control and writes it to the record loaded above. The row to update is
    ''' found by the same four key values the load handler used.
    ''' </summary>
    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        Dim date_converted As String
        ' Formatting the picker value with a fixed "dd-MM-yyyy" pattern gives two-digit day and
        ' month and a four-digit year. That fixes the positions the substrings below rely on: day
        ' at 0 to 1, month at 3 to 4, year at 6 to 9.
        Dim FormatString As String = "dd-MM-yyyy"

        date_converted = dtp_hazop_review_date.Value.ToString(FormatString)
        Dim day As String = date_converted.Substring(0, 2)
        Dim month As String = date_converted.Substring(3, 2)
        Dim year As String = date_converted.Substring(6, 4)

        ' The text is stored year first, in the order that the load handler's substring positions
        ' 0 to 3, 5 to 6 and 8 to 9 expect when the record is opened again.
        date_converted = year & "/" & month & "/" & day


        Try
            Using conn As MySqlConnection = New MySqlConnection(connection_string)
                conn.Open()
                Using command As MySqlCommand = conn.CreateCommand()

                    Dim guidewordparameter As String
                    ' Joined with one space: guide word "High" and parameter "Pressure" give "High
                    ' Pressure". An empty parameter leaves "High" followed by a trailing space.
                    guidewordparameter = cbx_hazop_guide_word.Text + " " + cbx_hazop_parameter.Text

                    ' The SET list does not include Hazop_ID_Name, project name or node name. Text
                    ' typed into the ID box is therefore not saved, and the WHERE keys remain the
                    ' values from when the form was opened.
                    command.CommandText = "UPDATE table4 SET Classification_Hazop = @classification,Description_hazop = @description,Drawing_hazop = @drawing,Team_members_hazop = @team_members,review_date_hazop = @review_date,guide_word_hazop = @guide_word,parameter_hazop = @parameter,deviation_hazop = @deviation,cause_hazop = @cause,consequence_hazop = @consequence,present_control_hazop = @present_control,comment_hazop = @comment,risk_hazop = @risk,sil_hazop = @sil,lop_hazop = @lop,hazop_remarks_1 = @remarks_1,hazop_remarks_2 = @remarks_2,hazop_risk_freq_personnel = @freq_personnel,hazop_risk_severity_personnel = @severity_personnel,hazop_risk_ranking_personnel = @ranking_personnel,hazop_risk_freq_assets = @freq_assets,hazop_risk_severity_assets = @severity_assets,hazop_risk_ranking_assets = @ranking_assets,hazop_risk_freq_env = @freq_env,hazop_risk_severity_env = @severity_env,hazop_risk_ranking_env = @ranking_env,hazop_item_identification = @item_identification,guideword_parameter = @guideword_parameter Where Hazop_Project_Name = @project_name And Hazop_Node_Name = @node_name And Hazop_ID_Name = @hazopid_name And user_email_address = @user_email_address"
                    ' Every value is passed as the control's text, so an empty box stores an empty
                    ' string rather than NULL.
                    command.Parameters.AddWithValue("@classification", cbx_classification.Text)
                    command.Parameters.AddWithValue("@description", rtbx_hazop_desc.Text)
                    command.Parameters.AddWithValue("@drawing", rtbx_hazop_drawings.Text)
                    command.Parameters.AddWithValue("@team_members", rtbx_hazop_team_members.Text)
                    command.Parameters.AddWithValue("@review_date", date_converted)
                    command.Parameters.AddWithValue("@guide_word", cbx_hazop_guide_word.Text)
                    command.Parameters.AddWithValue("@parameter", cbx_hazop_parameter.Text)
                    command.Parameters.AddWithValue("@deviation", rtbx_hazop_deviation.Text)
                    command.Parameters.AddWithValue("@cause", rtbx_hazop_cause.Text)
                    command.Parameters.AddWithValue("@consequence", rtbx_hazop_consequence.Text)
                    command.Parameters.AddWithValue("@present_control", rtbx_hazop_present_control.Text)
                    command.Parameters.AddWithValue("@comment", rtbx_hazop_comment.Text)
                    command.Parameters.AddWithValue("@risk", tbx_hazop_risk.Text)
                    command.Parameters.AddWithValue("@sil", tbx_hazop_sil.Text)
                    command.Parameters.AddWithValue("@lop", tbx_hazop_lop.Text)
                    command.Parameters.AddWithValue("@remarks_1", rtbx_remarks_1.Text)
                    command.Parameters.AddWithValue("@remarks_2", rtbx_remarks_2.Text)
                    command.Parameters.AddWithValue("@freq_personnel", cbx_freq_personnel.Text)
                    command.Parameters.AddWithValue("@severity_personnel", cbx_severity_personnel.Text)
                    command.Parameters.AddWithValue("@ranking_personnel", cbx_risk_ranking_personnel.Text)
                    command.Parameters.AddWithValue("@freq_assets", cbx_freq_assets.Text)
                    command.Parameters.AddWithValue("@severity_assets", cbx_severity_assets.Text)
                    command.Parameters.AddWithValue("@ranking_assets", cbx_risk_ranking_assets.Text)
                    command.Parameters.AddWithValue("@freq_env", cbx_freq_env.Text)
                    command.Parameters.AddWithValue("@severity_env", cbx_severity_env.Text)
                    command.Parameters.AddWithValue("@ranking_env", cbx_risk_ranking_env.Text)
                    command.Parameters.AddWithValue("@item_identification", tbx_item_identification.Text)
                    command.Parameters.AddWithValue("@guideword_parameter", guidewordparameter)
                    ' The key parameters come from the same shared variables as the load query, so
                    ' the same row that was shown is the one updated.
                    command.Parameters.AddWithValue("@project_name", project_tvnode_lbl)
                    command.Parameters.AddWithValue("@node_name", nodes_tvnode_lbl)
                    command.Parameters.AddWithValue("@hazopid_name", hazopid_tvnode_lbl)
                    command.Parameters.AddWithValue("@user_email_address", user_email_address)
                    ' The affected-row count is not checked. If no row matches, nothing changes,
                    ' yet the "Data Updated" message below still appears.
                    command.ExecuteNonQuery()


                End Using
                conn.Close()
                ' This message is reached only if the UPDATE raised no MySqlException.
                MsgBox(" Data Updated", vbInformation, "Hazop Software - Alert Message")
            End Using
        Catch ex As MySqlException
            MessageBox.Show(ex.Message)
            Exit Sub
        Finally

        End Try
        ' A failed update has left the form open above, with the edits, so the user can retry.
        Me.Close()
        ' MdiParent is set before Show so that the open-project form opens as a child window of
        ' hazop_main, and it is maximised after it becomes visible.
        frm_1_open_project.MdiParent = hazop_main
        frm_1_open_project.Show()
        frm_1_open_project.WindowState = FormWindowState.Maximized
    End Sub


    ''' <summary>
    ''' Closes without writing anything, so all edits are lost. It then returns to the open-project
    ''' form in the same way as a successful save.
    ''' </summary>
    Private Sub btn_cancel_Click(sender As Object, e As EventArgs) Handles btn_cancel.Click
        Me.Close()
        frm_1_open_project.MdiParent = hazop_main
        frm_1_open_project.Show()
        frm_1_open_project.WindowState = FormWindowState.Maximized
    End Sub
End Class
