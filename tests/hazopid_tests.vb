Imports quatalin

''' <summary>The HazopID screens, opened from the main window's HazopID menu.</summary>
Public Class hazopid_tests

    ''' <summary>
    ''' Picks P1 and N1, opens the add screen from the HazopID menu, fills a fixed set of fields and
    ''' saves. It returns run's list, which the tests compare with the messages shown. Only the id
    ''' varies between calls.
    ''' </summary>
    Private Function add_hazopid(id As String) As List(Of String)
        Return run(Sub()
                       pick("P1", "N1")
                       forms.hazop_main.mnu_hazopid_add.PerformClick()
                       Dim screen As frm_hazopid_add = open_form(Of frm_hazopid_add)()
                       ' The add screen's labels must already show the picked project and node
                       ' before anything is typed.
                       Assert.Equal({"P1", "N1"}, {screen.lbl_project_name_value.Text, screen.lbl_node_name_value.Text})
                       screen.tbx_hazop_id.Text = id
                       screen.cbx_classification.Text = "Equipment"
                       screen.cbx_hazop_guide_word.Text = "Low"
                       screen.cbx_hazop_parameter.Text = "Flow"
                       screen.cbx_freq_personnel.Text = "Rare"
                       screen.cbx_risk_ranking_env.Text = "Critical"
                       ' This date is saved later as the text "2026/07/08", so the stored date is
                       ' year/month/day with slashes.
                       screen.dtp_hazop_review_date.Value = New Date(2026, 7, 8)
                       screen.rtbx_hazop_cause.Text = "Valve shut"
                       screen.btn_save.PerformClick()
                   End Sub)
    End Function

    ''' <summary>
    ''' Picks the seeded P1/N1/H1 path, clicks the given menu command and returns the screen it
    ''' opened. Callers invoke it inside run, like the other screen steps.
    ''' </summary>
    Private Function open_hazopid_screen(Of T As Form)(command As ToolStripMenuItem) As T
        pick("P1", "N1", "H1")
        command.PerformClick()
        Return open_form(Of T)()
    End Function

    <Fact>
    Public Sub add_hazopid_saves_it_under_its_node()
        signed_in()
        add_study_rows()
        Assert.Equal({title & ": Data Inserted"}, add_hazopid("H2"))
        Dim saved As DataRow = sql("SELECT * FROM table4 WHERE Hazop_ID_name = 'H2'").Rows(0)
        ' guideword_parameter joins the two picks with a space, so "Low" and "Flow" give "Low
        ' Flow". count_analytics is 1 for the new row.
        Assert.Equal({"P1", "N1", "Equipment", "Low", "Flow", "Low Flow", "Rare", "Critical", "2026/07/08", "Valve shut", "1"},
                     {saved("Hazop_Project_Name"), saved("Hazop_Node_Name"), saved("Classification_hazop"), saved("guide_word_hazop"), saved("parameter_hazop"),
                      saved("guideword_parameter"), saved("Hazop_risk_freq_personnel"), saved("Hazop_risk_ranking_env"), saved("review_date_hazop"), saved("cause_hazop"), saved("count_analytics").ToString})
        ' The table1 key joins project, node and id with no separator: P1, N1 and H2 give
        ' "P1N1H2".
        Assert.Equal("P1N1H2", sql("SELECT Project_Node_HazopID_Name FROM table1 WHERE Hazop_ID_Name = 'H2'").Rows(0)(0))
        ' The tree now lists the seeded H1 beside the new H2 under N1.
        run(Sub() Assert.Equal({"H1", "H2"}, tree_under("P1", "N1")))
    End Sub

    <Fact>
    Public Sub add_hazopid_refuses_an_empty_and_a_duplicate_id()
        signed_in()
        add_study_rows()
        ' An empty id is refused and the add screen stays open.
        Assert.Equal({title & ": Enter HazopID first"}, add_hazopid(""))
        ' Closing that leftover screen lets the next add_hazopid open and find a fresh one.
        run(Sub() open_form(Of frm_hazopid_add)().btn_cancel.PerformClick())
        Assert.Equal({title & ": HazopID Already Exist"}, add_hazopid("H1"))
        ' Neither attempt inserted anything: table4 still holds only the seeded H1 row.
        Assert.Equal(1, sql("SELECT * FROM table4").Rows.Count)
    End Sub

    <Fact>
    Public Sub hazopid_details_shows_every_tabs_fields()
        signed_in()
        add_study_rows()
        run(Sub()
                ' Every value checked below comes from the seeded H1 row, its project and its
                ' node, spread over the screen's tabs.
                Dim screen As frm_hazopid_details = open_hazopid_screen(Of frm_hazopid_details)(forms.hazop_main.mnu_hazopid_details)
                Assert.Equal({"H1", "Line", "H desc", "DWG-2", "H team", "High", "Pressure", "Dev", "Cause", "Cons", "Control", "Comment", "Risk", "SIL2", "LOP1", "P1", "N1", "HR1", "HR2"},
                             {screen.tbx_hazop_id.Text, screen.cbx_classification.Text, screen.rtbx_hazop_desc.Text, screen.rtbx_hazop_drawings.Text, screen.rtbx_hazop_team_members.Text,
                              screen.cbx_hazop_guide_word.Text, screen.cbx_hazop_parameter.Text, screen.rtbx_hazop_deviation.Text, screen.rtbx_hazop_cause.Text,
                              screen.rtbx_hazop_consequence.Text, screen.rtbx_hazop_present_control.Text, screen.rtbx_hazop_comment.Text, screen.tbx_hazop_risk.Text,
                              screen.tbx_hazop_sil.Text, screen.tbx_hazop_lop.Text, screen.lbl_project_name_value.Text, screen.lbl_node_name_value.Text,
                              screen.rtbx_remarks_1.Text, screen.rtbx_remarks_2.Text})
                Assert.Equal({"Likely", "Major", "High", "Rare", "Minor", "Low", "Possible", "Moderate", "Critical", "Item"},
                             {screen.cbx_freq_personnel.Text, screen.cbx_severity_personnel.Text, screen.cbx_risk_ranking_personnel.Text, screen.cbx_freq_assets.Text,
                              screen.cbx_severity_assets.Text, screen.cbx_risk_ranking_assets.Text, screen.cbx_freq_env.Text, screen.cbx_severity_env.Text,
                              screen.cbx_risk_ranking_env.Text, screen.tbx_item_identification.Text})
                ' Only the date part is compared, so any time of day on the picker is ignored.
                Assert.Equal(New Date(2026, 5, 6), screen.dtp_hazop_review_date.Value.Date)
            End Sub)
    End Sub

    <Fact>
    Public Sub hazopid_edit_saves_the_changes_and_the_guideword_parameter()
        signed_in()
        add_study_rows()
        Dim shown As List(Of String) = run(Sub()
                                               Dim screen As frm_hazopid_details_edit = open_hazopid_screen(Of frm_hazopid_details_edit)(forms.hazop_main.mnu_hazopid_details_edit)
                                               ' The edit screen loads the stored guide word before
                                               ' it is changed.
                                               Assert.Equal("High", screen.cbx_hazop_guide_word.Text)
                                               screen.cbx_hazop_guide_word.Text = "Reverse"
                                               screen.cbx_hazop_parameter.Text = "Flow"
                                               screen.cbx_severity_assets.Text = "Major"
                                               screen.btn_save.PerformClick()
                                           End Sub)
        ' The expected text has two spaces after the colon, and the comparison is exact.
        Assert.Equal({title & ":  Data Updated"}, shown)
        Dim saved As DataRow = sql("SELECT * FROM table4").Rows(0)
        ' guideword_parameter is rebuilt from the new picks, "Reverse" and "Flow" giving "Reverse
        ' Flow". Untouched fields such as the cause keep their seeded values.
        Assert.Equal({"H1", "Reverse", "Flow", "Reverse Flow", "Major", "Cause"},
                     {saved("Hazop_ID_name"), saved("guide_word_hazop"), saved("parameter_hazop"), saved("guideword_parameter"), saved("Hazop_risk_severity_assets"), saved("cause_hazop")})
    End Sub

    <Fact>
    Public Sub hazopid_delete_removes_its_rows_and_actions()
        signed_in()
        add_study_rows()
        Dim shown As List(Of String) = run(Sub()
                                               ' The delete button removes H1 and its rows, leaving
                                               ' N1 with no children in the tree.
                                               open_hazopid_screen(Of frm_hazopid_delete)(forms.hazop_main.mnu_hazopid_delete).btn_delete.PerformClick()
                                               Assert.Empty(tree_under("P1", "N1"))
                                           End Sub)
        Assert.Equal({title & ": HazopID and associated ActionID's Deleted"}, shown)
        Assert.Equal(0, sql("SELECT * FROM table4").Rows.Count)
        ' table5 empties too, so the HazopID's action rows go with it.
        Assert.Equal(0, sql("SELECT * FROM table5").Rows.Count)
        ' Two table1 rows remain after the HazopID's rows are gone.
        Assert.Equal(2, sql("SELECT * FROM table1").Rows.Count)
    End Sub

    <Fact>
    Public Sub hazopid_copy_revise_saves_the_loaded_fields_under_a_new_id()
        signed_in()
        add_study_rows()
        Dim shown As List(Of String) = run(Sub()
                                               Dim screen As frm_hazopid_copy_revise = open_hazopid_screen(Of frm_hazopid_copy_revise)(forms.hazop_main.mnu_hazopid_copy_revise)
                                               ' The screen loads H1's fields, ready to be saved
                                               ' under another id.
                                               Assert.Equal({"Line", "High", "Cons", "Critical"}, {screen.cbx_classification.Text, screen.cbx_hazop_guide_word.Text, screen.rtbx_hazop_consequence.Text, screen.cbx_risk_ranking_env.Text})
                                               ' Saving under the existing id "H1" is refused and
                                               ' the screen stays open, so the same screen saves
                                               ' again under "H1-r1".
                                               screen.tbx_hazop_id.Text = "H1"
                                               screen.btn_save.PerformClick()
                                               screen.tbx_hazop_id.Text = "H1-r1"
                                               screen.btn_save.PerformClick()
                                               Assert.Equal({"H1", "H1-r1"}, tree_under("P1", "N1"))
                                           End Sub)
        Assert.Equal({title & ": HazopID Already Exist", title & ": Data Inserted"}, shown)
        Dim copy As DataRow = sql("SELECT * FROM table4 WHERE Hazop_ID_name = 'H1-r1'").Rows(0)
        ' The copy keeps H1's project, node, consequence and ranking, and its review date stored
        ' as "2026/05/06".
        Assert.Equal({"P1", "N1", "Line", "High Pressure", "Cons", "2026/05/06", "Critical"},
                     {copy("Hazop_Project_Name"), copy("Hazop_Node_Name"), copy("Classification_hazop"), copy("guideword_parameter"), copy("consequence_hazop"), copy("review_date_hazop"), copy("Hazop_risk_ranking_env")})
    End Sub

    <Fact>
    Public Sub a_command_without_its_selection_says_so_and_opens_nothing()
        signed_in()
        ' Nothing is seeded or picked yet, so the project command has no project to show.
        Dim shown As List(Of String) = run(Sub() forms.hazop_main.mnu_project_details.PerformClick())
        add_study_rows()
        shown.AddRange(run(Sub()
                           ' Only a project is picked, so the node command asks for a node.
                           pick("P1")
                           forms.hazop_main.mnu_node_delete.PerformClick()
                           ' A project and a node are picked, but no HazopID.
                           pick("P1", "N1")
                           forms.hazop_main.mnu_hazopid_details_edit.PerformClick()
                           ' None of the three commands opened a screen: the open-project window
                           ' is the only MDI child.
                           Assert.Equal({"frm_1_open_project"}, forms.hazop_main.MdiChildren.Select(Function(child) child.Name))
                       End Sub))
        ' Each refusal adds one message, in the order the commands ran.
        Assert.Equal({title & ": Select Project first", title & ": Select Node first", title & ": Select HazopID first"}, shown)
    End Sub
End Class
