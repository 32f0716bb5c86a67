Imports quatalin

''' <summary>The main window's tree, and the status check that each screen runs on Load.</summary>
Public Class main_window_tests

    <Fact>
    Public Sub tree_shows_the_users_table1_rows_and_a_selection_sets_the_globals()
        signed_in()
        ' A row with a NULL node name stands for a project, and a row with a NULL HazopID stands
        ' for a node. The last row belongs to another address.
        sql("INSERT INTO table1 (user_email_address, Project_Name, Node_Name, Hazop_ID_Name) VALUES " &
            "(@p0, 'P1', NULL, NULL), (@p0, 'P1', 'N1', NULL), (@p0, 'P1', 'N1', 'H1'), (@p0, 'P1', 'N2', NULL), " &
            "(@p0, 'P2', NULL, NULL), ('other@example.com', 'P3', NULL, NULL)", user)
        run(Sub()
                show_tree_anew()
                ' Only the signed-in user's projects appear, so P3 is left out.
                Assert.Equal({"P1", "P2"}, tree_under())
                Assert.Equal({"N1", "N2"}, tree_under("P1"))
                Assert.Equal({"H1"}, tree_under("P1", "N1"))

                pick("P1", "N1", "H1")
                Assert.Equal({"P1", "N1", "H1"}, {project_tvnode_lbl, nodes_tvnode_lbl, hazopid_tvnode_lbl})
                ' Picking a HazopID sets tree level 2, while picking a project sets level 0.
                Assert.Equal(2, frm_1_open_project_treeview_level)
                pick("P2")
                ' Picking a project alone clears the node and HazopID labels to empty text.
                Assert.Equal({"P2", "", ""}, {project_tvnode_lbl, nodes_tvnode_lbl, hazopid_tvnode_lbl})
                Assert.Equal(0, frm_1_open_project_treeview_level)
            End Sub)
    End Sub

    <Fact>
    Public Sub status_check_lets_a_logged_in_users_screen_open()
        signed_in()
        Dim shown As List(Of String) = run(Sub()
                                               ' The screen is shown directly as an MDI child, so
                                               ' its Load-time status check runs for the signed-in
                                               ' user and must show no message.
                                               forms.frm_project_add.MdiParent = forms.hazop_main
                                               forms.frm_project_add.Show()
                                               Assert.True(open_form(Of frm_project_add)().Visible)
                                           End Sub)
        Assert.Empty(shown)
    End Sub

    <Theory>
    <InlineData("mnu_project", "mnu_project_details", "P1")>
    <InlineData("mnu_project", "mnu_project_details_edit", "P1")>
    <InlineData("mnu_node", "mnu_node_details", "P1/N1")>
    <InlineData("mnu_node", "mnu_node_details_edit", "P1/N1")>
    <InlineData("mnu_node", "mnu_node_delete", "P1/N1")>
    <InlineData("mnu_hazopid", "mnu_hazopid_details", "P1/N1/H1")>
    <InlineData("mnu_hazopid", "mnu_hazopid_details_edit", "P1/N1/H1")>
    <InlineData("mnu_hazopid", "mnu_hazopid_delete", "P1/N1/H1")>
    <InlineData("mnu_hazopid", "mnu_hazopid_copy_revise", "P1/N1/H1")>
    Public Sub a_screen_opens_a_row_that_has_no_dates_stored(menu As String, command As String, path As String)
        signed_in()
        add_study_rows()
        ' Every stored date is nulled, so each screen has to load a row with no dates.
        sql("UPDATE table2 SET Project_Start_date = NULL, Project_Completion_date = NULL")
        sql("UPDATE table3 SET Node_Start_date = NULL, Node_Completion_date = NULL")
        sql("UPDATE table4 SET review_date_hazop = NULL")
        Dim shown As List(Of String) = run(Sub()
                                               ' The path becomes the pick sequence: "P1/N1/H1"
                                               ' gives {"P1", "N1", "H1"}.
                                               pick(path.Split("/"c))
                                               ' The top menu is looked up by control name, then
                                               ' its command.
                                               CType(forms.hazop_main.mns_main.Items(menu), ToolStripMenuItem).DropDownItems(command).PerformClick()
                                               ' The opened screen is named after the command:
                                               ' "mnu_node_delete" drops its first four characters
                                               ' to give "frm_node_delete", compared without case.
                                               Assert.Equal("frm_" & command.Substring(4), forms.hazop_main.ActiveMdiChild.Name, ignoreCase:=True)
                                           End Sub)
        ' No message means the screen loaded without the missing dates raising an error.
        Assert.Empty(shown)
    End Sub
End Class
