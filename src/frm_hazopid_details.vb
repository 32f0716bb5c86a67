' Shows one saved HAZOP ID record in a borderless, maximized form. On load, the form styles itself
' and runs the login status check. It then fills the drop-down lists with fixed choices. Next it
' reads the table4 row that matches project_tvnode_lbl, nodes_tvnode_lbl, hazopid_tvnode_lbl and
' user_email_address, and copies that row's columns into the controls. Cancel closes the form and
' brings frm_1_open_project back, maximized, inside hazop_main.
Imports System.Globalization
Imports MySql.Data.MySqlClient

''' <summary>
''' Only loads and displays data. No handler here writes changes back to table4.
''' </summary>
Public Class frm_hazopid_details
    ''' <summary>
    ''' Closes this form first, then reopens the project form. That form is reached through its
    ''' default instance, so no new form object is created here.
    ''' </summary>
    Private Sub btn_cancel_Click(sender As Object, e As EventArgs) Handles btn_cancel.Click
        Me.Close()

        ' MdiParent is set before Show so the project form opens inside hazop_main's client area
        ' rather than as a separate top-level window.
        frm_1_open_project.MdiParent = hazop_main
        frm_1_open_project.Show()
        frm_1_open_project.WindowState = FormWindowState.Maximized
    End Sub


    ''' <summary>
    ''' Works in a fixed order: window styling, login check, list items, then the database read. The
    ''' read sets each combo's Text only after its choices are already in place.
    ''' </summary>
    Private Sub frm_hazopid_details_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Without Manual, the Location of (0, 0) on the next line would be ignored in favour of
        ' the default start position.
        StartPosition = FormStartPosition.Manual
        Me.Location = New Point(0, 0)
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        Me.ControlBox = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.WindowState = FormWindowState.Maximized
        Me.BackColor = Color.White

        ' Runs before any list is filled or any record is read.
        frm_user_login_status_checking.user_login_status_checking()

        ' The choices are hard-coded, not loaded from the database. A stored value that is not in
        ' a list still reaches the combo through its Text property further down.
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

        'personnel risk criteria
        cbx_freq_personnel.Items.Add("Almost Certain")
        cbx_freq_personnel.Items.Add("Likely")
        cbx_freq_personnel.Items.Add("Possible")
        cbx_freq_personnel.Items.Add("Unlikely")
        cbx_freq_personnel.Items.Add("Rare")


        ' The personnel, assets and environment criteria all share the same scales: five frequency
        ' levels from most to least likely, five severity levels from least to most serious, and
        ' four rankings from Low to Critical.
        cbx_severity_personnel.Items.Add("Insignificant")
        cbx_severity_personnel.Items.Add("Minor")
        cbx_severity_personnel.Items.Add("Moderate")
        cbx_severity_personnel.Items.Add("Major")
        cbx_severity_personnel.Items.Add("Catastrophic")


        cbx_risk_ranking_personnel.Items.Add("Low")
        cbx_risk_ranking_personnel.Items.Add("Moderate")
        cbx_risk_ranking_personnel.Items.Add("High")
        cbx_risk_ranking_personnel.Items.Add("Critical")

        'assets risk criteria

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

        'env risk criteria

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

        ' Only MySqlException is caught here. Any other exception raised in the block, such as one
        ' from the date parse, is not handled by this Try.
        Try
            ' Using disposes the connection when the block ends, including when a MySqlException
            ' jumps to the Catch.
            Using MysqlConn As New MySqlConnection(connection_string)
                MysqlConn.Open()
                ' The four values are bound as parameters rather than joined into the SQL text.
                ' The email condition limits the match to rows stored under the current user's
                ' address.
                Dim sql_command As New MySqlCommand("Select * from table4 Where Hazop_Project_Name = @project_name And Hazop_Node_Name = @node_name And Hazop_ID_Name = @hazop_id_name And user_email_address = @user_email_address", MysqlConn)
                sql_command.Parameters.AddWithValue("@project_name", project_tvnode_lbl)
                sql_command.Parameters.AddWithValue("@node_name", nodes_tvnode_lbl)
                sql_command.Parameters.AddWithValue("@hazop_id_name", hazopid_tvnode_lbl)
                sql_command.Parameters.AddWithValue("@user_email_address", user_email_address)
                ' Read is called once, so the controls show only the first matching row even if
                ' several rows match.
                Dim reader As MySqlDataReader = sql_command.ExecuteReader
                reader.Read()
                ' With no match, every control keeps the empty or default state set above, and no
                ' message is shown.
                If reader.HasRows Then

                    ' A NULL column comes back as DBNull, whose ToString is an empty string, so
                    ' the control is set to blank text rather than failing.
                    tbx_hazop_id.Text = reader.Item("Hazop_ID_name").ToString
                    cbx_classification.Text = reader.Item("Classification_hazop").ToString
                    rtbx_hazop_desc.Text = reader.Item("Description_hazop").ToString
                    rtbx_hazop_drawings.Text = reader.Item("Drawing_hazop").ToString
                    rtbx_hazop_team_members.Text = reader.Item("Team_members_hazop").ToString
                    Dim var_review_date As String
                    var_review_date = reader.Item("review_date_hazop").ToString
                    Dim var_review_date_yy As String
                    Dim var_review_date_mm As String
                    Dim var_review_date_dd As String
                    ' The slices need the year at characters 0-3, the month at 5-6 and the day at
                    ' 8-9. For example, "yyyy-MM-dd ..." becomes "dd/MM/yyyy". A shorter or NULL
                    ' value leaves the picker as it is.
                    If var_review_date.Length >= 10 Then
                        var_review_date_yy = var_review_date.Substring(0, 4)
                        var_review_date_mm = var_review_date.Substring(5, 2)
                        var_review_date_dd = var_review_date.Substring(8, 2)

                        ' Rebuilt as day, slash, month, slash, year so it fits the exact
                        ' "dd/MM/yyyy" pattern parsed next. The invariant culture keeps the parse
                        ' independent of the machine's regional settings.
                        var_review_date = var_review_date_dd & "/" & var_review_date_mm & "/" & var_review_date_yy
                        ' If the sliced characters are not digits forming a valid calendar date,
                        ' ParseExact throws a FormatException instead of returning a value.
                        Dim result_date As DateTime = DateTime.ParseExact(var_review_date, "dd/MM/yyyy", DateTimeFormatInfo.InvariantInfo)
                        dtp_hazop_review_date.Value = result_date
                    End If

                    'deviation tab
                    cbx_hazop_guide_word.Text = reader.Item("guide_word_hazop").ToString
                    cbx_hazop_parameter.Text = reader.Item("parameter_hazop").ToString
                    rtbx_hazop_deviation.Text = reader.Item("deviation_hazop").ToString
                    rtbx_hazop_cause.Text = reader.Item("cause_hazop").ToString
                    rtbx_hazop_consequence.Text = reader.Item("consequence_hazop").ToString
                    rtbx_hazop_present_control.Text = reader.Item("present_control_hazop").ToString
                    rtbx_hazop_comment.Text = reader.Item("comment_hazop").ToString

                    ' Risk, SIL and LOP are shown exactly as stored; nothing here computes them
                    ' from the criteria selections.
                    tbx_hazop_risk.Text = reader.Item("risk_hazop").ToString
                    tbx_hazop_sil.Text = reader.Item("sil_hazop").ToString
                    tbx_hazop_lop.Text = reader.Item("lop_hazop").ToString

                    ' The labels take their names from the row itself. The query only returns rows
                    ' whose project and node equal the filter values, so these match the current
                    ' selection.
                    lbl_project_name_value.Text = reader.Item("Hazop_Project_Name").ToString
                    lbl_node_name_value.Text = reader.Item("Hazop_Node_Name").ToString

                    'remarks tab
                    rtbx_remarks_1.Text = reader.Item("Hazop_remarks_1").ToString
                    rtbx_remarks_2.Text = reader.Item("Hazop_remarks_2").ToString

                    'criteria tab
                    cbx_freq_personnel.Text = reader.Item("Hazop_risk_freq_personnel").ToString
                    cbx_severity_personnel.Text = reader.Item("Hazop_risk_severity_personnel").ToString
                    cbx_risk_ranking_personnel.Text = reader.Item("Hazop_risk_ranking_personnel").ToString

                    cbx_freq_assets.Text = reader.Item("Hazop_risk_freq_assets").ToString
                    cbx_severity_assets.Text = reader.Item("Hazop_risk_severity_assets").ToString
                    cbx_risk_ranking_assets.Text = reader.Item("Hazop_risk_ranking_assets").ToString

                    cbx_freq_env.Text = reader.Item("Hazop_risk_freq_env").ToString
                    cbx_severity_env.Text = reader.Item("Hazop_risk_severity_env").ToString
                    cbx_risk_ranking_env.Text = reader.Item("Hazop_risk_ranking_env").ToString

                    tbx_item_identification.Text = reader.Item("Hazop_item_identification").ToString


                End If
                ' Closes explicitly inside the Using. Disposal at End Using would close the
                ' connection anyway.
                MysqlConn.Close()
            End Using
        Catch ex As MySqlException
            ' Shows only the database error text. Any controls already filled before the failure
            ' keep their values, and the form stays open.
            MessageBox.Show(ex.Message)
        Finally

        End Try

    End Sub

End Class
