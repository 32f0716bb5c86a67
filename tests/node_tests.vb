Imports quatalin

''' <summary>The node screens, opened from the main window's Node menu.</summary>
Public Class node_tests

    ''' <summary>
    ''' Picks P1, opens the add screen from the Node menu, fills name, description and start date,
    ''' and saves. It returns run's list for comparison with the messages shown.
    ''' </summary>
    Private Function add_node(name As String) As List(Of String)
        Return run(Sub()
                       pick("P1")
                       forms.hazop_main.mnu_node_add.PerformClick()
                       Dim screen As frm_node_add = open_form(Of frm_node_add)()
                       ' The add screen carries the picked project's name.
                       Assert.Equal("P1", screen.tbx_node_project_name.Text)
                       screen.tbx_node_name.Text = name
                       screen.rtbx_node_desc.Text = "Node desc"
                       screen.dtp_node_start_date.Value = New Date(2026, 6, 7)
                       screen.btn_save.PerformClick()
                   End Sub)
    End Function

    <Fact>
    Public Sub add_node_saves_it_under_its_project()
        signed_in()
        add_study_rows()
        ' This insert message has two spaces after the colon and ends with a space; the match is
        ' exact.
        Assert.Equal({title & ":  Data Inserted "}, add_node("N2"))
        Dim saved As DataRow = sql("SELECT * FROM table3 WHERE Node_Name = 'N2'").Rows(0)
        ' The start date is stored as "2026/06/07", and the row records the signed-in user's
        ' email.
        Assert.Equal({"P1", "Node desc", "2026/06/07", user}, {saved("Node_Project_Name"), saved("Node_Description"), saved("Node_Start_date"), saved("user_email_address")})
        ' The table1 key joins project and node names: P1 and N2 give "P1N2".
        Assert.Equal("P1N2", sql("SELECT Project_Node_Name FROM table1 WHERE Node_Name = 'N2'").Rows(0)(0))
        ' N2 now appears beside the seeded N1.
        run(Sub() Assert.Equal({"N1", "N2"}, tree_under("P1")))
    End Sub

    <Fact>
    Public Sub add_node_refuses_an_empty_and_a_duplicate_name()
        signed_in()
        add_study_rows()
        ' An empty name is refused and the add screen stays open.
        Assert.Equal({title & ": Enter Node Name first"}, add_node(""))
        ' Closing that screen lets the next add_node open a fresh one.
        run(Sub() open_form(Of frm_node_add)().btn_cancel.PerformClick())
        Assert.Equal({title & ": Node Name Already Exist"}, add_node("N1"))
        ' Only the seeded N1 row remains in table3.
        Assert.Equal(1, sql("SELECT * FROM table3").Rows.Count)
    End Sub

    <Fact>
    Public Sub node_details_shows_every_field()
        signed_in()
        add_study_rows()
        run(Sub()
                pick("P1", "N1")
                forms.hazop_main.mnu_node_details.PerformClick()
                Dim screen As frm_node_details = open_form(Of frm_node_details)()
                ' These values come from the seeded N1 row and its project.
                Assert.Equal({"N1", "Node desc", "Intent", "Node team", "P1", "DWG-1", "NR1", "NR2"},
                             {screen.tbx_node_name.Text, screen.rtbx_node_desc.Text, screen.rtbx_node_design_intent.Text, screen.rtbx_node_team_members.Text,
                              screen.tbx_node_project_name.Text, screen.rtbx_node_dwg_and_doc.Text, screen.rtbx_node_remarks_1.Text, screen.rtbx_node_remarks_2.Text})
                ' Dates are compared without their time of day.
                Assert.Equal({New Date(2026, 1, 10), New Date(2026, 2, 20)}, {screen.dtp_node_start_date.Value.Date, screen.dtp_node_completion_date.Value.Date})
            End Sub)
    End Sub

    <Fact>
    Public Sub node_edit_saves_the_changes()
        signed_in()
        add_study_rows()
        Dim shown As List(Of String) = run(Sub()
                                               pick("P1", "N1")
                                               forms.hazop_main.mnu_node_details_edit.PerformClick()
                                               Dim screen As frm_node_details_edit = open_form(Of frm_node_details_edit)()
                                               Assert.Equal("Intent", screen.rtbx_node_design_intent.Text)
                                               screen.rtbx_node_design_intent.Text = "New intent"
                                               ' The new date is saved below as "2026/09/30".
                                               screen.dtp_node_completion_date.Value = New Date(2026, 9, 30)
                                               screen.btn_update.PerformClick()
                                           End Sub)
        Assert.Equal({title & ":  Data Updated"}, shown)
        Dim saved As DataRow = sql("SELECT * FROM table3").Rows(0)
        ' Fields left alone, such as the description, keep their seeded values.
        Assert.Equal({"N1", "New intent", "2026/09/30", "Node desc"}, {saved("Node_Name"), saved("Node_Design_Intent"), saved("Node_Completion_date"), saved("Node_Description")})
    End Sub

    <Fact>
    Public Sub node_delete_removes_its_rows_and_its_hazopids()
        signed_in()
        add_study_rows()
        Dim shown As List(Of String) = run(Sub()
                                               pick("P1", "N1")
                                               forms.hazop_main.mnu_node_delete.PerformClick()
                                               ' Deleting N1 also removes its HazopID and action
                                               ' rows.
                                               open_form(Of frm_node_delete)().btn_delete.PerformClick()
                                               Assert.Empty(tree_under("P1"))
                                           End Sub)
        Assert.Equal({title & ": Node and associated HazopID's / ActionID's Deleted"}, shown)
        ' The node, HazopID and action tables all end up empty.
        For Each table As String In {"table3", "table4", "table5"}
            Assert.Equal(0, sql("SELECT * FROM " & table).Rows.Count)
        Next
        ' One table1 row remains once the node and its HazopID are gone.
        Assert.Equal(1, sql("SELECT * FROM table1").Rows.Count)
    End Sub
End Class
