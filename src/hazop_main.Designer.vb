<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class hazop_main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.mns_main = New System.Windows.Forms.MenuStrip()
        Me.mnu_project = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_project_add = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_project_details = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_project_details_edit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_node = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_node_add = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_node_details = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_node_details_edit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_node_delete = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_hazopid = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_hazopid_add = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_hazopid_details = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_hazopid_details_edit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_hazopid_delete = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_hazopid_copy_revise = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_analytics = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_graph_output_guideword = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_graph_output_parameter = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_graph_output_guideword_parameter = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_graph_output_before_recom_like = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_graph_output_before_recom_cons = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_graph_output_before_recom_rr = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_graph_output_after_recom_like = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_graph_output_after_recom_cons = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_graph_output_after_recom_rr = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_graph_output_after_consequence_like = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_graph_output_after_consequence_cons = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_graph_output_after_consequence_rr = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_graph_output_priority = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_graph_output_status = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_analytics_single_criteria_actionid = New System.Windows.Forms.ToolStripMenuItem()
        Me.mns_main.SuspendLayout()
        Me.SuspendLayout()
        '
        'mns_main
        '
        Me.mns_main.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_project, Me.mnu_node, Me.mnu_hazopid, Me.mnu_analytics})
        Me.mns_main.Location = New System.Drawing.Point(0, 0)
        Me.mns_main.Name = "mns_main"
        Me.mns_main.Size = New System.Drawing.Size(1300, 24)
        Me.mns_main.TabIndex = 0
        '
        'mnu_project
        '
        Me.mnu_project.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_project_add, Me.mnu_project_details, Me.mnu_project_details_edit})
        Me.mnu_project.Name = "mnu_project"
        Me.mnu_project.Text = "Project"
        '
        'mnu_project_add
        '
        Me.mnu_project_add.Name = "mnu_project_add"
        Me.mnu_project_add.Text = "Create"
        '
        'mnu_project_details
        '
        Me.mnu_project_details.Name = "mnu_project_details"
        Me.mnu_project_details.Text = "Details"
        '
        'mnu_project_details_edit
        '
        Me.mnu_project_details_edit.Name = "mnu_project_details_edit"
        Me.mnu_project_details_edit.Text = "Edit"
        '
        'mnu_node
        '
        Me.mnu_node.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_node_add, Me.mnu_node_details, Me.mnu_node_details_edit, Me.mnu_node_delete})
        Me.mnu_node.Name = "mnu_node"
        Me.mnu_node.Text = "Node"
        '
        'mnu_node_add
        '
        Me.mnu_node_add.Name = "mnu_node_add"
        Me.mnu_node_add.Text = "Add"
        '
        'mnu_node_details
        '
        Me.mnu_node_details.Name = "mnu_node_details"
        Me.mnu_node_details.Text = "Details"
        '
        'mnu_node_details_edit
        '
        Me.mnu_node_details_edit.Name = "mnu_node_details_edit"
        Me.mnu_node_details_edit.Text = "Edit"
        '
        'mnu_node_delete
        '
        Me.mnu_node_delete.Name = "mnu_node_delete"
        Me.mnu_node_delete.Text = "Delete"
        '
        'mnu_hazopid
        '
        Me.mnu_hazopid.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_hazopid_add, Me.mnu_hazopid_details, Me.mnu_hazopid_details_edit, Me.mnu_hazopid_delete, Me.mnu_hazopid_copy_revise})
        Me.mnu_hazopid.Name = "mnu_hazopid"
        Me.mnu_hazopid.Text = "HazopID"
        '
        'mnu_hazopid_add
        '
        Me.mnu_hazopid_add.Name = "mnu_hazopid_add"
        Me.mnu_hazopid_add.Text = "Add"
        '
        'mnu_hazopid_details
        '
        Me.mnu_hazopid_details.Name = "mnu_hazopid_details"
        Me.mnu_hazopid_details.Text = "Details"
        '
        'mnu_hazopid_details_edit
        '
        Me.mnu_hazopid_details_edit.Name = "mnu_hazopid_details_edit"
        Me.mnu_hazopid_details_edit.Text = "Edit"
        '
        'mnu_hazopid_delete
        '
        Me.mnu_hazopid_delete.Name = "mnu_hazopid_delete"
        Me.mnu_hazopid_delete.Text = "Delete"
        '
        'mnu_hazopid_copy_revise
        '
        Me.mnu_hazopid_copy_revise.Name = "mnu_hazopid_copy_revise"
        Me.mnu_hazopid_copy_revise.Text = "Copy - Revise"
        '
        'mnu_analytics
        '
        Me.mnu_analytics.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_graph_output_guideword, Me.mnu_graph_output_parameter, Me.mnu_graph_output_guideword_parameter, Me.mnu_graph_output_before_recom_like, Me.mnu_graph_output_before_recom_cons, Me.mnu_graph_output_before_recom_rr, Me.mnu_graph_output_after_recom_like, Me.mnu_graph_output_after_recom_cons, Me.mnu_graph_output_after_recom_rr, Me.mnu_graph_output_after_consequence_like, Me.mnu_graph_output_after_consequence_cons, Me.mnu_graph_output_after_consequence_rr, Me.mnu_graph_output_priority, Me.mnu_graph_output_status, Me.mnu_analytics_single_criteria_actionid})
        Me.mnu_analytics.Name = "mnu_analytics"
        Me.mnu_analytics.Text = "Analytics"
        '
        'mnu_graph_output_guideword
        '
        Me.mnu_graph_output_guideword.Name = "mnu_graph_output_guideword"
        Me.mnu_graph_output_guideword.Text = "HazopID Guideword"
        '
        'mnu_graph_output_parameter
        '
        Me.mnu_graph_output_parameter.Name = "mnu_graph_output_parameter"
        Me.mnu_graph_output_parameter.Text = "HazopID Paramter"
        '
        'mnu_graph_output_guideword_parameter
        '
        Me.mnu_graph_output_guideword_parameter.Name = "mnu_graph_output_guideword_parameter"
        Me.mnu_graph_output_guideword_parameter.Text = "HazopID Guideword + Paramter"
        '
        'mnu_graph_output_before_recom_like
        '
        Me.mnu_graph_output_before_recom_like.Name = "mnu_graph_output_before_recom_like"
        Me.mnu_graph_output_before_recom_like.Text = "Risk Analysis - Before Recommendation Implementation - Likelihood"
        '
        'mnu_graph_output_before_recom_cons
        '
        Me.mnu_graph_output_before_recom_cons.Name = "mnu_graph_output_before_recom_cons"
        Me.mnu_graph_output_before_recom_cons.Text = "Risk Analysis - Before Recommendation Implementation - Consequence"
        '
        'mnu_graph_output_before_recom_rr
        '
        Me.mnu_graph_output_before_recom_rr.Name = "mnu_graph_output_before_recom_rr"
        Me.mnu_graph_output_before_recom_rr.Text = "Risk Analysis - Before Recommendation Implementation - Risk Ranking"
        '
        'mnu_graph_output_after_recom_like
        '
        Me.mnu_graph_output_after_recom_like.Name = "mnu_graph_output_after_recom_like"
        Me.mnu_graph_output_after_recom_like.Text = "Risk Analysis - After Recommendation Implementation - Likelihood"
        '
        'mnu_graph_output_after_recom_cons
        '
        Me.mnu_graph_output_after_recom_cons.Name = "mnu_graph_output_after_recom_cons"
        Me.mnu_graph_output_after_recom_cons.Text = "Risk Analysis - After Recommendation Implementation - Consequence"
        '
        'mnu_graph_output_after_recom_rr
        '
        Me.mnu_graph_output_after_recom_rr.Name = "mnu_graph_output_after_recom_rr"
        Me.mnu_graph_output_after_recom_rr.Text = "Risk Analysis - After Recommendation Implementation - Risk Ranking"
        '
        'mnu_graph_output_after_consequence_like
        '
        Me.mnu_graph_output_after_consequence_like.Name = "mnu_graph_output_after_consequence_like"
        Me.mnu_graph_output_after_consequence_like.Text = "Risk Analysis - After Consequence - Likelihood"
        '
        'mnu_graph_output_after_consequence_cons
        '
        Me.mnu_graph_output_after_consequence_cons.Name = "mnu_graph_output_after_consequence_cons"
        Me.mnu_graph_output_after_consequence_cons.Text = "Risk Analysis - After Consequence - Consequence"
        '
        'mnu_graph_output_after_consequence_rr
        '
        Me.mnu_graph_output_after_consequence_rr.Name = "mnu_graph_output_after_consequence_rr"
        Me.mnu_graph_output_after_consequence_rr.Text = "Risk Analysis - After Consequence - Risk Ranking"
        '
        'mnu_graph_output_priority
        '
        Me.mnu_graph_output_priority.Name = "mnu_graph_output_priority"
        Me.mnu_graph_output_priority.Text = "ActionID - Priority"
        '
        'mnu_graph_output_status
        '
        Me.mnu_graph_output_status.Name = "mnu_graph_output_status"
        Me.mnu_graph_output_status.Text = "ActionID - Status"
        '
        'mnu_analytics_single_criteria_actionid
        '
        Me.mnu_analytics_single_criteria_actionid.Name = "mnu_analytics_single_criteria_actionid"
        Me.mnu_analytics_single_criteria_actionid.Text = "Single Criteria"
        '
        'hazop_main
        '
        Me.ClientSize = New System.Drawing.Size(1300, 700)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.Controls.Add(Me.mns_main)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.mns_main
        Me.Name = "hazop_main"
        Me.Text = "Hazop Software"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.mns_main.ResumeLayout(False)
        Me.mns_main.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents mns_main As MenuStrip
    Friend WithEvents mnu_project As ToolStripMenuItem
    Friend WithEvents mnu_project_add As ToolStripMenuItem
    Friend WithEvents mnu_project_details As ToolStripMenuItem
    Friend WithEvents mnu_project_details_edit As ToolStripMenuItem
    Friend WithEvents mnu_node As ToolStripMenuItem
    Friend WithEvents mnu_node_add As ToolStripMenuItem
    Friend WithEvents mnu_node_details As ToolStripMenuItem
    Friend WithEvents mnu_node_details_edit As ToolStripMenuItem
    Friend WithEvents mnu_node_delete As ToolStripMenuItem
    Friend WithEvents mnu_hazopid As ToolStripMenuItem
    Friend WithEvents mnu_hazopid_add As ToolStripMenuItem
    Friend WithEvents mnu_hazopid_details As ToolStripMenuItem
    Friend WithEvents mnu_hazopid_details_edit As ToolStripMenuItem
    Friend WithEvents mnu_hazopid_delete As ToolStripMenuItem
    Friend WithEvents mnu_hazopid_copy_revise As ToolStripMenuItem

    Friend WithEvents mnu_analytics As ToolStripMenuItem
    Friend WithEvents mnu_graph_output_guideword As ToolStripMenuItem
    Friend WithEvents mnu_graph_output_parameter As ToolStripMenuItem
    Friend WithEvents mnu_graph_output_guideword_parameter As ToolStripMenuItem
    Friend WithEvents mnu_graph_output_before_recom_like As ToolStripMenuItem
    Friend WithEvents mnu_graph_output_before_recom_cons As ToolStripMenuItem
    Friend WithEvents mnu_graph_output_before_recom_rr As ToolStripMenuItem
    Friend WithEvents mnu_graph_output_after_recom_like As ToolStripMenuItem
    Friend WithEvents mnu_graph_output_after_recom_cons As ToolStripMenuItem
    Friend WithEvents mnu_graph_output_after_recom_rr As ToolStripMenuItem
    Friend WithEvents mnu_graph_output_after_consequence_like As ToolStripMenuItem
    Friend WithEvents mnu_graph_output_after_consequence_cons As ToolStripMenuItem
    Friend WithEvents mnu_graph_output_after_consequence_rr As ToolStripMenuItem
    Friend WithEvents mnu_graph_output_priority As ToolStripMenuItem
    Friend WithEvents mnu_graph_output_status As ToolStripMenuItem
    Friend WithEvents mnu_analytics_single_criteria_actionid As ToolStripMenuItem
End Class
