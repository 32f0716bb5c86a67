''' <summary>
''' The main window: an MDI container whose children are frm_1_open_project and the screens that
''' its commands open.
''' </summary>
Public Class hazop_main

    ''' <summary>
    ''' Opens a screen as an MDI child once the tree's selection has the level that the screen
    ''' reads (-1 none, 0 a project, 1 a node, 2 a HazopID), else says which to select first.
    ''' frm_1_open_project closes, so that the screen's return shows a new one with the tree
    ''' reloaded.
    ''' </summary>
    Private Sub open_screen(screen As Func(Of Form), needed_level As Integer)
        ' A needed_level of -1 skips the whole check, so adding a project works with nothing
        ' selected. For 0 to 2 both tests matter: a newly loaded tree has level 0 but an empty
        ' project label, so the label test is what refuses a project screen there. Because
        ' AfterSelect fills the project label from the parents too, a deeper selection passes a
        ' shallower check; for example a node (level 1) opens a project screen (0) but not a
        ' HazopID screen (2).
        If needed_level >= 0 AndAlso (project_tvnode_lbl = "" OrElse frm_1_open_project_treeview_level < needed_level) Then
            ' The array is only indexed when needed_level is 0, 1 or 2, so the index is in range;
            ' needed_level 1 gives "Select Node first". A refused command leaves the tree and
            ' every other child as they were.
            MsgBox("Select " & {"Project", "Node", "HazopID"}(needed_level) & " first", MsgBoxStyle.Information, "Hazop Software - Alert Message")
            Exit Sub
        End If
        ' The tree is closed before the screen exists, so only the new screen is left as a child.
        ' A refused command never reaches this line, and the tree stays the sole MDI child.
        frm_1_open_project.Close()
        ' A reference to a default form instance creates it when needed. Passing the screen as a
        ' Func defers that reference until after the check, so a refused command creates no
        ' screen.
        Dim opened As Form = screen()
        ' MdiParent is set before Show, so the screen opens inside the main window and becomes its
        ' ActiveMdiChild.
        opened.MdiParent = Me
        opened.Show()
    End Sub

    ''' <summary>
    ''' -1 because a new project needs no selection.
    ''' </summary>
    Private Sub mnu_project_add_Click(sender As Object, e As EventArgs) Handles mnu_project_add.Click
        open_screen(Function() frm_project_add, -1)
    End Sub

    Private Sub mnu_project_details_Click(sender As Object, e As EventArgs) Handles mnu_project_details.Click
        open_screen(Function() frm_project_details, 0)
    End Sub

    Private Sub mnu_project_details_edit_Click(sender As Object, e As EventArgs) Handles mnu_project_details_edit.Click
        open_screen(Function() frm_project_details_edit, 0)
    End Sub

    ''' <summary>
    ''' A new node needs only its project, so any selected entry passes.
    ''' </summary>
    Private Sub mnu_node_add_Click(sender As Object, e As EventArgs) Handles mnu_node_add.Click
        open_screen(Function() frm_node_add, 0)
    End Sub

    Private Sub mnu_node_details_Click(sender As Object, e As EventArgs) Handles mnu_node_details.Click
        open_screen(Function() frm_node_details, 1)
    End Sub

    Private Sub mnu_node_details_edit_Click(sender As Object, e As EventArgs) Handles mnu_node_details_edit.Click
        open_screen(Function() frm_node_details_edit, 1)
    End Sub

    Private Sub mnu_node_delete_Click(sender As Object, e As EventArgs) Handles mnu_node_delete.Click
        open_screen(Function() frm_node_delete, 1)
    End Sub

    ''' <summary>
    ''' A new HazopID goes under a node, so at least a node must be selected.
    ''' </summary>
    Private Sub mnu_hazopid_add_Click(sender As Object, e As EventArgs) Handles mnu_hazopid_add.Click
        open_screen(Function() frm_hazopid_add, 1)
    End Sub

    Private Sub mnu_hazopid_details_Click(sender As Object, e As EventArgs) Handles mnu_hazopid_details.Click
        ' Level 2 is required here and by the other HazopID commands below, since they read
        ' hazopid_tvnode_lbl, which only a level-2 selection sets.
        open_screen(Function() frm_hazopid_details, 2)
    End Sub

    Private Sub mnu_hazopid_details_edit_Click(sender As Object, e As EventArgs) Handles mnu_hazopid_details_edit.Click
        open_screen(Function() frm_hazopid_details_edit, 2)
    End Sub

    Private Sub mnu_hazopid_delete_Click(sender As Object, e As EventArgs) Handles mnu_hazopid_delete.Click
        open_screen(Function() frm_hazopid_delete, 2)
    End Sub

    Private Sub mnu_hazopid_copy_revise_Click(sender As Object, e As EventArgs) Handles mnu_hazopid_copy_revise.Click
        open_screen(Function() frm_hazopid_copy_revise, 2)
    End Sub

    Private Sub mnu_graph_output_guideword_Click(sender As Object, e As EventArgs) Handles mnu_graph_output_guideword.Click
        ' Every graph output and the analytics screen need only level 0. Any selection therefore
        ' passes, because each one carries its project's label.
        open_screen(Function() frm_graph_output_guideword, 0)
    End Sub

    Private Sub mnu_graph_output_parameter_Click(sender As Object, e As EventArgs) Handles mnu_graph_output_parameter.Click
        open_screen(Function() frm_graph_output_parameter, 0)
    End Sub

    Private Sub mnu_graph_output_guideword_parameter_Click(sender As Object, e As EventArgs) Handles mnu_graph_output_guideword_parameter.Click
        open_screen(Function() frm_graph_output_guideword_parameter, 0)
    End Sub

    Private Sub mnu_graph_output_before_recom_like_Click(sender As Object, e As EventArgs) Handles mnu_graph_output_before_recom_like.Click
        open_screen(Function() frm_graph_output_before_recom_like, 0)
    End Sub

    Private Sub mnu_graph_output_before_recom_cons_Click(sender As Object, e As EventArgs) Handles mnu_graph_output_before_recom_cons.Click
        open_screen(Function() frm_graph_output_before_recom_cons, 0)
    End Sub

    Private Sub mnu_graph_output_before_recom_rr_Click(sender As Object, e As EventArgs) Handles mnu_graph_output_before_recom_rr.Click
        open_screen(Function() frm_graph_output_before_recom_rr, 0)
    End Sub

    Private Sub mnu_graph_output_after_recom_like_Click(sender As Object, e As EventArgs) Handles mnu_graph_output_after_recom_like.Click
        open_screen(Function() frm_graph_output_after_recom_like, 0)
    End Sub

    Private Sub mnu_graph_output_after_recom_cons_Click(sender As Object, e As EventArgs) Handles mnu_graph_output_after_recom_cons.Click
        open_screen(Function() frm_graph_output_after_recom_cons, 0)
    End Sub

    Private Sub mnu_graph_output_after_recom_rr_Click(sender As Object, e As EventArgs) Handles mnu_graph_output_after_recom_rr.Click
        open_screen(Function() frm_graph_output_after_recom_rr, 0)
    End Sub

    Private Sub mnu_graph_output_after_consequence_like_Click(sender As Object, e As EventArgs) Handles mnu_graph_output_after_consequence_like.Click
        open_screen(Function() frm_graph_output_after_consequence_like, 0)
    End Sub

    Private Sub mnu_graph_output_after_consequence_cons_Click(sender As Object, e As EventArgs) Handles mnu_graph_output_after_consequence_cons.Click
        open_screen(Function() frm_graph_output_after_consequence_cons, 0)
    End Sub

    Private Sub mnu_graph_output_after_consequence_rr_Click(sender As Object, e As EventArgs) Handles mnu_graph_output_after_consequence_rr.Click
        open_screen(Function() frm_graph_output_after_consequence_rr, 0)
    End Sub

    Private Sub mnu_graph_output_priority_Click(sender As Object, e As EventArgs) Handles mnu_graph_output_priority.Click
        open_screen(Function() frm_graph_output_priority, 0)
    End Sub

    Private Sub mnu_graph_output_status_Click(sender As Object, e As EventArgs) Handles mnu_graph_output_status.Click
        open_screen(Function() frm_graph_output_status, 0)
    End Sub

    Private Sub mnu_analytics_single_criteria_actionid_Click(sender As Object, e As EventArgs) Handles mnu_analytics_single_criteria_actionid.Click
        open_screen(Function() frm_analytics_single_criteria_actionid, 0)
    End Sub

End Class
