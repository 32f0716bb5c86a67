Imports MySql.Data.MySqlClient
Public Class frm_hazopid_details_original
    Private Sub btn_cancel_Click(sender As Object, e As EventArgs) Handles btn_cancel.Click ' Button Cancel -> Return back to Frame DetailScreen=Open Project
        ' This form closes first, and then the open-project screen is shown again as a maximized
        ' child of the main MDI window.
        Me.Close()
        frm_1_open_project.MdiParent = hazop_main
        frm_1_open_project.Show()
        frm_1_open_project.WindowState = FormWindowState.Maximized
    End Sub


    Private Sub frm_hazopid_details_original_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' These settings override the designer's centred, bordered window. With the border and
        ' control box removed, the Cancel button is the only way provided to leave the screen.
        Me.StartPosition = FormStartPosition.Manual
        Me.Location = New Point(0, 0)
        Me.Width = 1375
        Me.Height = 684
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None 'to remove form border when load
        Me.ControlBox = False 'to remove X,- sign when load
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.WindowState = FormWindowState.Maximized

        Me.BackColor = Color.White
        ' Add entries to dropdown option cbx_classification
        Me.cbx_classification.Items.Add("Equipment")
        Me.cbx_classification.Items.Add("Line")
        Me.cbx_classification.Items.Add("Other")

        ' Add entries to dropdown option Deviation (Parameter & Guide Word)
        Me.cbx_hazop_guide_word.Items.Add("High")
        Me.cbx_hazop_guide_word.Items.Add("More")
        Me.cbx_hazop_guide_word.Items.Add("Less")
        Me.cbx_hazop_guide_word.Items.Add("No")
        Me.cbx_hazop_guide_word.Items.Add("Not")
        Me.cbx_hazop_guide_word.Items.Add("None")
        Me.cbx_hazop_guide_word.Items.Add("As well as")
        Me.cbx_hazop_guide_word.Items.Add("Part of")
        Me.cbx_hazop_guide_word.Items.Add("Reverse")
        Me.cbx_hazop_guide_word.Items.Add("Other")
        Me.cbx_hazop_guide_word.Items.Add("Other than")

        Me.cbx_hazop_parameter.Items.Add("Flow")
        Me.cbx_hazop_parameter.Items.Add("Pressure")
        Me.cbx_hazop_parameter.Items.Add("Temperature")
        Me.cbx_hazop_parameter.Items.Add("Level")
        Me.cbx_hazop_parameter.Items.Add("Composition")
        Me.cbx_hazop_parameter.Items.Add("pH")
        Me.cbx_hazop_parameter.Items.Add("Concentration")
        Me.cbx_hazop_parameter.Items.Add("Loss of Containment")
        Me.cbx_hazop_parameter.Items.Add("Other")

        ' Add entries to dropdown option Risk on Personnel = Primary Consequence / without safeguards (Frequency & Severity)
        Me.cbx_freq_personnel.Items.Add("Almost Certain")
        Me.cbx_freq_personnel.Items.Add("Likely")
        Me.cbx_freq_personnel.Items.Add("Possible")
        Me.cbx_freq_personnel.Items.Add("Unlikely")
        Me.cbx_freq_personnel.Items.Add("Rare")

        Me.cbx_severity_personnel.Items.Add("Insignificant")
        Me.cbx_severity_personnel.Items.Add("Minor")
        Me.cbx_severity_personnel.Items.Add("Moderate")
        Me.cbx_severity_personnel.Items.Add("Major")
        Me.cbx_severity_personnel.Items.Add("Catastrophic")

        ' Add entries to dropdown option Risk on Personnel = Primary Consequence / without safeguards (Risk Ranking)
        Me.cbx_risk_ranking_personnel.Items.Add("Low")
        Me.cbx_risk_ranking_personnel.Items.Add("Moderate")
        Me.cbx_risk_ranking_personnel.Items.Add("High")
        Me.cbx_risk_ranking_personnel.Items.Add("Critical")

        ' Add entries to dropdown option Risk on assets = Primary Consequence / with safeguards (Frequency & Severity)
        Me.cbx_freq_assets.Items.Add("Almost Certain")
        Me.cbx_freq_assets.Items.Add("Likely")
        Me.cbx_freq_assets.Items.Add("Possible")
        Me.cbx_freq_assets.Items.Add("Unlikely")
        Me.cbx_freq_assets.Items.Add("Rare")

        Me.cbx_severity_assets.Items.Add("Insignificant")
        Me.cbx_severity_assets.Items.Add("Minor")
        Me.cbx_severity_assets.Items.Add("Moderate")
        Me.cbx_severity_assets.Items.Add("Major")
        Me.cbx_severity_assets.Items.Add("Catastrophic")

        ' Add entries to dropdown option Risk on assets = Primary Consequence / with safeguards (Risk Ranking)
        Me.cbx_risk_ranking_assets.Items.Add("Low")
        Me.cbx_risk_ranking_assets.Items.Add("Moderate")
        Me.cbx_risk_ranking_assets.Items.Add("High")
        Me.cbx_risk_ranking_assets.Items.Add("Critical")

        ' Add entries to dropdown option Risk on environment = Primary Consequence / with recommendation implementation (Frequency & Severity)
        Me.cbx_freq_env.Items.Add("Almost Certain")
        Me.cbx_freq_env.Items.Add("Likely")
        Me.cbx_freq_env.Items.Add("Possible")
        Me.cbx_freq_env.Items.Add("Unlikely")
        Me.cbx_freq_env.Items.Add("Rare")

        Me.cbx_severity_env.Items.Add("Insignificant")
        Me.cbx_severity_env.Items.Add("Minor")
        Me.cbx_severity_env.Items.Add("Moderate")
        Me.cbx_severity_env.Items.Add("Major")
        Me.cbx_severity_env.Items.Add("Catastrophic")


        ' Add entries to dropdown option Risk on environment = Primary Consequence / with recommendation implementation (Risk Ranking)
        Me.cbx_risk_ranking_env.Items.Add("Low")
        Me.cbx_risk_ranking_env.Items.Add("Moderate")
        Me.cbx_risk_ranking_env.Items.Add("High")
        Me.cbx_risk_ranking_env.Items.Add("Critical")


        ' The item lists must be filled before the record is read, because the DropDownList combo
        ' boxes below get their value by setting Text, which selects a matching item.
        Try

            ' A new connection is opened on each load and released when the Using block ends.
            Using conn As New MySqlConnection(connection_string) ' build up database connection for development
                conn.Open() ' create a conection and open 
                ' All four values must match, so a user only sees entries stored under their own
                ' email address.
                Dim cmnd2 As New MySqlCommand("Select * from table4 Where Hazop_Project_Name = @project_name And Hazop_Node_Name = @node_name And Hazop_ID_Name = @hazop_id_name And user_email_address = @user_email_address", conn)
                cmnd2.Parameters.AddWithValue("@project_name", global_variables.project_tvnode_lbl)
                cmnd2.Parameters.AddWithValue("@node_name", global_variables.nodes_tvnode_lbl)
                cmnd2.Parameters.AddWithValue("@hazop_id_name", global_variables.hazopid_tvnode_lbl)
                cmnd2.Parameters.AddWithValue("@user_email_address", global_variables.user_email_address)
                Dim reader3 As MySqlDataReader = cmnd2.ExecuteReader
                ' Only one Read is made, so if several rows match, only the first one is shown.
                reader3.Read()

                ' When nothing matches, every field keeps its empty designer state and no message
                ' is shown.
                If reader3.HasRows Then ' User found it returns back a row
                    tbx_hazop_id.Text = reader3.Item("Hazop_ID_name").ToString()

                    cbx_classification.Text = reader3.Item("Classification_hazop").ToString()
                    rtbx_hazop_desc.Text = reader3.Item("Description_hazop").ToString()
                    rtbx_hazop_drawings.Text = reader3.Item("Drawing_hazop").ToString()
                    rtbx_hazop_team_members.Text = reader3.Item("Team_members_hazop").ToString()

                    '------------------------------- Beginning of Date conversion from MySQL to DateTime picker---------------------------------------------------------------

                    Dim my_review_date As String = reader3.Item("review_date_hazop").ToString()
                    ' The stored date is read as text and cut by position, so the year must sit in
                    ' characters 0-3, the month in 5-6 and the day in 8-9, as in a "yyyy-MM-dd"
                    ' form. A string shorter than ten characters, including an empty value, leaves
                    ' the picker as it is.
                    If my_review_date.Length >= 10 Then
                        Dim year4 As String = my_review_date.Substring(0, 4)
                        Dim month4 As String = my_review_date.Substring(5, 2)
                        Dim day4 As String = my_review_date.Substring(8, 2)

                        ' The pieces are reassembled as "dd/MM/yyyy" so they match the exact pattern
                        ' parsed next and the picker's custom format.
                        Dim datestr4 As String = day4 + "/" + month4 + "/" + year4

                        Dim num_date4 As System.DateTime

                        ' The invariant culture keeps the "/" separator and digit parsing the same
                        ' whatever the user's regional settings. Non-numeric pieces throw
                        ' FormatException, which is not caught here.
                        num_date4 = DateTime.ParseExact(datestr4, "dd/MM/yyyy", System.Globalization.DateTimeFormatInfo.InvariantInfo)
                        dtp_hazop_review_date.Value = num_date4
                    End If

                    '----------------------------------------------------------------------------------------------------------------------------------

                    cbx_hazop_guide_word.Text = reader3.Item("guide_word_hazop").ToString()
                    cbx_hazop_parameter.Text = reader3.Item("parameter_hazop").ToString()

                    rtbx_hazop_deviation.Text = reader3.Item("deviation_hazop").ToString()
                    rtbx_hazop_cause.Text = reader3.Item("cause_hazop").ToString()
                    rtbx_hazop_consequence.Text = reader3.Item("consequence_hazop").ToString()
                    rtbx_hazop_present_control.Text = reader3.Item("present_control_hazop").ToString()
                    rtbx_hazop_comment.Text = reader3.Item("comment_hazop").ToString()

                    ' These three boxes sit in a group box that the designer hides, so their
                    ' values are loaded but not visible.
                    tbx_hazop_risk.Text = reader3.Item("risk_hazop").ToString()
                    tbx_hazop_sil.Text = reader3.Item("sil_hazop").ToString()
                    tbx_hazop_lop.Text = reader3.Item("lop_hazop").ToString()

                    ' The project and node captions come from the returned row, not from the
                    ' global selection.
                    lbl_project_name_value.Text = reader3.Item("Hazop_Project_Name").ToString()
                    lbl_node_name_value.Text = reader3.Item("Hazop_Node_Name").ToString()

                    rtbx_remarks_1.Text = reader3.Item("Hazop_remarks_1").ToString()
                    rtbx_remarks_2.Text = reader3.Item("Hazop_remarks_2").ToString()


                    ' Risk on Personnel = Primary Consequence / without safeguards (Frequency & Severity)
                    cbx_freq_personnel.Text = reader3.Item("Hazop_risk_freq_personnel").ToString()
                    cbx_severity_personnel.Text = reader3.Item("Hazop_risk_severity_personnel").ToString()

                    ' Risk on Personnel = Primary Consequence / without safeguards (Risk Ranking)
                    cbx_risk_ranking_personnel.Text = reader3.Item("Hazop_risk_ranking_personnel").ToString()

                    ' Risk on assets = Primary Consequence / with safeguards (Frequency & Severity)
                    cbx_freq_assets.Text = reader3.Item("Hazop_risk_freq_assets").ToString()
                    cbx_severity_assets.Text = reader3.Item("Hazop_risk_severity_assets").ToString()

                    ' Risk on assets = Primary Consequence / with safeguards (Risk Ranking)
                    cbx_risk_ranking_assets.Text = reader3.Item("Hazop_risk_ranking_assets").ToString()

                    ' Risk on environment = Primary Consequence / with recommendation implementation (Frequency & Severity)
                    cbx_freq_env.Text = reader3.Item("Hazop_risk_freq_env").ToString()
                    cbx_severity_env.Text = reader3.Item("Hazop_risk_severity_env").ToString()

                    ' Risk on environment = Primary Consequence / with recommendation implementation (Risk Ranking)
                    cbx_risk_ranking_env.Text = reader3.Item("Hazop_risk_ranking_env").ToString()

                    tbx_item_identification.Text = reader3.Item("Hazop_item_identification").ToString()
                End If
                conn.Close()
            End Using
        Catch ex As MySqlException
            ' Only database errors are reported to the user; any other exception propagates out of
            ' the Load handler.
            MessageBox.Show(ex.Message)
        Finally
        End Try
    End Sub

End Class
