<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_hazopid_details_original
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
        btn_cancel = New Button()
        TabControl1 = New TabControl()
        TabPage1 = New TabPage()
        tbx_item_identification = New TextBox()
        Label1 = New Label()
        cbx_classification = New ComboBox()
        lbl_node_name_value = New Label()
        lbl_node_name = New Label()
        lbl_project_name_value = New Label()
        lbl_project_name = New Label()
        dtp_hazop_review_date = New DateTimePicker()
        lbl_review_date = New Label()
        rtbx_hazop_team_members = New RichTextBox()
        rtbx_hazop_drawings = New RichTextBox()
        rtbx_hazop_desc = New RichTextBox()
        tbx_hazop_id = New TextBox()
        lbl_team_members = New Label()
        lbl_classification = New Label()
        lbl_drawings = New Label()
        lbl_description = New Label()
        lbl_hazop_id = New Label()
        TabPage2 = New TabPage()
        cbx_hazop_parameter = New ComboBox()
        cbx_hazop_guide_word = New ComboBox()
        lbl_deviation = New Label()
        lbl_comment = New Label()
        lbl_present_control = New Label()
        lbl_consequence = New Label()
        lbl_cause = New Label()
        lbl_parameter = New Label()
        lbl_guide_word = New Label()
        TableLayoutPanel1 = New TableLayoutPanel()
        rtbx_hazop_deviation = New RichTextBox()
        rtbx_hazop_cause = New RichTextBox()
        rtbx_hazop_consequence = New RichTextBox()
        rtbx_hazop_present_control = New RichTextBox()
        rtbx_hazop_comment = New RichTextBox()
        TabPage3 = New TabPage()
        GroupBox1 = New GroupBox()
        tbx_hazop_lop = New TextBox()
        lbl_lop = New Label()
        tbx_hazop_sil = New TextBox()
        tbx_hazop_risk = New TextBox()
        lbl_sil = New Label()
        lbl_risk = New Label()
        GroupBox7 = New GroupBox()
        cbx_risk_ranking_env = New ComboBox()
        Label11 = New Label()
        cbx_severity_env = New ComboBox()
        Label12 = New Label()
        cbx_freq_env = New ComboBox()
        Label14 = New Label()
        GroupBox6 = New GroupBox()
        Label2 = New Label()
        cbx_risk_ranking_assets = New ComboBox()
        Label7 = New Label()
        cbx_severity_assets = New ComboBox()
        Label8 = New Label()
        cbx_freq_assets = New ComboBox()
        GroupBox5 = New GroupBox()
        Label4 = New Label()
        cbx_risk_ranking_personnel = New ComboBox()
        Label6 = New Label()
        cbx_severity_personnel = New ComboBox()
        Label3 = New Label()
        cbx_freq_personnel = New ComboBox()
        TabPage4 = New TabPage()
        GroupBox3 = New GroupBox()
        lbl_remarks_2 = New Label()
        rtbx_remarks_2 = New RichTextBox()
        lbl_remarks_1 = New Label()
        rtbx_remarks_1 = New RichTextBox()
        TabControl1.SuspendLayout()
        TabPage1.SuspendLayout()
        TabPage2.SuspendLayout()
        TableLayoutPanel1.SuspendLayout()
        TabPage3.SuspendLayout()
        GroupBox1.SuspendLayout()
        GroupBox7.SuspendLayout()
        GroupBox6.SuspendLayout()
        GroupBox5.SuspendLayout()
        TabPage4.SuspendLayout()
        GroupBox3.SuspendLayout()
        SuspendLayout()
        ' 
        ' btn_cancel
        ' 
        btn_cancel.BackColor = SystemColors.Window
        btn_cancel.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        btn_cancel.Location = New Point(577, 472)
        btn_cancel.Margin = New Padding(5)
        btn_cancel.Name = "btn_cancel"
        btn_cancel.Size = New Size(131, 32)
        btn_cancel.TabIndex = 30
        btn_cancel.Text = "Cancel"
        btn_cancel.UseVisualStyleBackColor = False
        ' 
        ' TabControl1
        ' 
        TabControl1.Appearance = TabAppearance.Buttons
        TabControl1.Controls.Add(TabPage1)
        TabControl1.Controls.Add(TabPage2)
        TabControl1.Controls.Add(TabPage3)
        TabControl1.Controls.Add(TabPage4)
        TabControl1.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        TabControl1.Location = New Point(64, 29)
        TabControl1.Margin = New Padding(5)
        TabControl1.Name = "TabControl1"
        TabControl1.SelectedIndex = 0
        TabControl1.Size = New Size(1250, 550)
        TabControl1.TabIndex = 31
        ' 
        ' TabPage1
        ' 
        TabPage1.BackColor = SystemColors.Window
        TabPage1.BorderStyle = BorderStyle.Fixed3D
        TabPage1.Controls.Add(tbx_item_identification)
        TabPage1.Controls.Add(btn_cancel)
        TabPage1.Controls.Add(Label1)
        TabPage1.Controls.Add(cbx_classification)
        TabPage1.Controls.Add(lbl_node_name_value)
        TabPage1.Controls.Add(lbl_node_name)
        TabPage1.Controls.Add(lbl_project_name_value)
        TabPage1.Controls.Add(lbl_project_name)
        TabPage1.Controls.Add(dtp_hazop_review_date)
        TabPage1.Controls.Add(lbl_review_date)
        TabPage1.Controls.Add(rtbx_hazop_team_members)
        TabPage1.Controls.Add(rtbx_hazop_drawings)
        TabPage1.Controls.Add(rtbx_hazop_desc)
        TabPage1.Controls.Add(tbx_hazop_id)
        TabPage1.Controls.Add(lbl_team_members)
        TabPage1.Controls.Add(lbl_classification)
        TabPage1.Controls.Add(lbl_drawings)
        TabPage1.Controls.Add(lbl_description)
        TabPage1.Controls.Add(lbl_hazop_id)
        TabPage1.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        TabPage1.Location = New Point(4, 28)
        TabPage1.Margin = New Padding(5)
        TabPage1.Name = "TabPage1"
        TabPage1.Padding = New Padding(5)
        TabPage1.Size = New Size(1242, 518)
        TabPage1.TabIndex = 0
        TabPage1.Text = "  General  "
        TabPage1.UseVisualStyleBackColor = True
        ' 
        ' tbx_item_identification
        ' 
        tbx_item_identification.BackColor = SystemColors.Window
        tbx_item_identification.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        tbx_item_identification.Location = New Point(951, 74)
        tbx_item_identification.Margin = New Padding(5)
        tbx_item_identification.Name = "tbx_item_identification"
        tbx_item_identification.ReadOnly = True
        tbx_item_identification.Size = New Size(249, 22)
        tbx_item_identification.TabIndex = 32
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        Label1.Location = New Point(791, 75)
        Label1.Margin = New Padding(5, 0, 5, 0)
        Label1.Name = "Label1"
        Label1.Size = New Size(128, 16)
        Label1.TabIndex = 31
        Label1.Text = "Item Identification"
        ' 
        ' cbx_classification
        ' 
        cbx_classification.DropDownStyle = ComboBoxStyle.DropDownList
        cbx_classification.Enabled = False
        cbx_classification.FormattingEnabled = True
        cbx_classification.Location = New Point(564, 72)
        cbx_classification.Margin = New Padding(4, 3, 4, 3)
        cbx_classification.Name = "cbx_classification"
        cbx_classification.Size = New Size(178, 24)
        cbx_classification.TabIndex = 30
        ' 
        ' lbl_node_name_value
        ' 
        lbl_node_name_value.AutoSize = True
        lbl_node_name_value.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        lbl_node_name_value.Location = New Point(967, 23)
        lbl_node_name_value.Margin = New Padding(5, 0, 5, 0)
        lbl_node_name_value.Name = "lbl_node_name_value"
        lbl_node_name_value.Size = New Size(90, 16)
        lbl_node_name_value.TabIndex = 7
        lbl_node_name_value.Text = "Node Name"
        ' 
        ' lbl_node_name
        ' 
        lbl_node_name.AutoSize = True
        lbl_node_name.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        lbl_node_name.Location = New Point(756, 23)
        lbl_node_name.Margin = New Padding(5, 0, 5, 0)
        lbl_node_name.Name = "lbl_node_name"
        lbl_node_name.Size = New Size(90, 16)
        lbl_node_name.TabIndex = 6
        lbl_node_name.Text = "Node Name"
        ' 
        ' lbl_project_name_value
        ' 
        lbl_project_name_value.AutoSize = True
        lbl_project_name_value.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        lbl_project_name_value.Location = New Point(243, 23)
        lbl_project_name_value.Margin = New Padding(5, 0, 5, 0)
        lbl_project_name_value.Name = "lbl_project_name_value"
        lbl_project_name_value.Size = New Size(101, 16)
        lbl_project_name_value.TabIndex = 5
        lbl_project_name_value.Text = "Project Name"
        ' 
        ' lbl_project_name
        ' 
        lbl_project_name.AutoSize = True
        lbl_project_name.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        lbl_project_name.Location = New Point(52, 23)
        lbl_project_name.Margin = New Padding(5, 0, 5, 0)
        lbl_project_name.Name = "lbl_project_name"
        lbl_project_name.Size = New Size(101, 16)
        lbl_project_name.TabIndex = 4
        lbl_project_name.Text = "Project Name"
        ' 
        ' dtp_hazop_review_date
        ' 
        dtp_hazop_review_date.CustomFormat = "dd/MM/yyyy"
        dtp_hazop_review_date.Enabled = False
        dtp_hazop_review_date.Format = DateTimePickerFormat.Custom
        dtp_hazop_review_date.Location = New Point(233, 406)
        dtp_hazop_review_date.Margin = New Padding(5)
        dtp_hazop_review_date.Name = "dtp_hazop_review_date"
        dtp_hazop_review_date.Size = New Size(198, 22)
        dtp_hazop_review_date.TabIndex = 25
        ' 
        ' lbl_review_date
        ' 
        lbl_review_date.AutoSize = True
        lbl_review_date.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        lbl_review_date.Location = New Point(52, 411)
        lbl_review_date.Margin = New Padding(5, 0, 5, 0)
        lbl_review_date.Name = "lbl_review_date"
        lbl_review_date.Size = New Size(95, 16)
        lbl_review_date.TabIndex = 24
        lbl_review_date.Text = "Review Date"
        ' 
        ' rtbx_hazop_team_members
        ' 
        rtbx_hazop_team_members.BackColor = SystemColors.Window
        rtbx_hazop_team_members.Location = New Point(233, 304)
        rtbx_hazop_team_members.Margin = New Padding(5)
        rtbx_hazop_team_members.Name = "rtbx_hazop_team_members"
        rtbx_hazop_team_members.ReadOnly = True
        rtbx_hazop_team_members.Size = New Size(989, 79)
        rtbx_hazop_team_members.TabIndex = 23
        rtbx_hazop_team_members.Text = ""
        ' 
        ' rtbx_hazop_drawings
        ' 
        rtbx_hazop_drawings.BackColor = SystemColors.Window
        rtbx_hazop_drawings.Location = New Point(233, 210)
        rtbx_hazop_drawings.Margin = New Padding(5)
        rtbx_hazop_drawings.Name = "rtbx_hazop_drawings"
        rtbx_hazop_drawings.ReadOnly = True
        rtbx_hazop_drawings.Size = New Size(989, 79)
        rtbx_hazop_drawings.TabIndex = 21
        rtbx_hazop_drawings.Text = ""
        ' 
        ' rtbx_hazop_desc
        ' 
        rtbx_hazop_desc.BackColor = SystemColors.Window
        rtbx_hazop_desc.Location = New Point(233, 113)
        rtbx_hazop_desc.Margin = New Padding(5)
        rtbx_hazop_desc.Name = "rtbx_hazop_desc"
        rtbx_hazop_desc.ReadOnly = True
        rtbx_hazop_desc.Size = New Size(989, 79)
        rtbx_hazop_desc.TabIndex = 20
        rtbx_hazop_desc.Text = ""
        ' 
        ' tbx_hazop_id
        ' 
        tbx_hazop_id.BackColor = SystemColors.Window
        tbx_hazop_id.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        tbx_hazop_id.Location = New Point(233, 75)
        tbx_hazop_id.Margin = New Padding(5)
        tbx_hazop_id.Name = "tbx_hazop_id"
        tbx_hazop_id.ReadOnly = True
        tbx_hazop_id.Size = New Size(172, 22)
        tbx_hazop_id.TabIndex = 13
        ' 
        ' lbl_team_members
        ' 
        lbl_team_members.AutoSize = True
        lbl_team_members.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        lbl_team_members.Location = New Point(52, 333)
        lbl_team_members.Margin = New Padding(5, 0, 5, 0)
        lbl_team_members.Name = "lbl_team_members"
        lbl_team_members.Size = New Size(71, 32)
        lbl_team_members.TabIndex = 22
        lbl_team_members.Text = "Team" & vbCrLf & "Members"
        ' 
        ' lbl_classification
        ' 
        lbl_classification.AutoSize = True
        lbl_classification.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        lbl_classification.Location = New Point(438, 75)
        lbl_classification.Margin = New Padding(5, 0, 5, 0)
        lbl_classification.Name = "lbl_classification"
        lbl_classification.RightToLeft = RightToLeft.No
        lbl_classification.Size = New Size(100, 16)
        lbl_classification.TabIndex = 18
        lbl_classification.Text = "Classification"
        ' 
        ' lbl_drawings
        ' 
        lbl_drawings.AutoSize = True
        lbl_drawings.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        lbl_drawings.Location = New Point(52, 236)
        lbl_drawings.Margin = New Padding(5, 0, 5, 0)
        lbl_drawings.Name = "lbl_drawings"
        lbl_drawings.Size = New Size(71, 16)
        lbl_drawings.TabIndex = 16
        lbl_drawings.Text = "Drawings"
        ' 
        ' lbl_description
        ' 
        lbl_description.AutoSize = True
        lbl_description.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        lbl_description.Location = New Point(52, 141)
        lbl_description.Margin = New Padding(5, 0, 5, 0)
        lbl_description.Name = "lbl_description"
        lbl_description.Size = New Size(86, 16)
        lbl_description.TabIndex = 14
        lbl_description.Text = "Description"
        ' 
        ' lbl_hazop_id
        ' 
        lbl_hazop_id.AutoSize = True
        lbl_hazop_id.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        lbl_hazop_id.Location = New Point(52, 75)
        lbl_hazop_id.Margin = New Padding(5, 0, 5, 0)
        lbl_hazop_id.Name = "lbl_hazop_id"
        lbl_hazop_id.Size = New Size(71, 16)
        lbl_hazop_id.TabIndex = 12
        lbl_hazop_id.Text = "Hazop ID"
        ' 
        ' TabPage2
        ' 
        TabPage2.BackColor = SystemColors.Window
        TabPage2.BorderStyle = BorderStyle.Fixed3D
        TabPage2.Controls.Add(cbx_hazop_parameter)
        TabPage2.Controls.Add(cbx_hazop_guide_word)
        TabPage2.Controls.Add(lbl_deviation)
        TabPage2.Controls.Add(lbl_comment)
        TabPage2.Controls.Add(lbl_present_control)
        TabPage2.Controls.Add(lbl_consequence)
        TabPage2.Controls.Add(lbl_cause)
        TabPage2.Controls.Add(lbl_parameter)
        TabPage2.Controls.Add(lbl_guide_word)
        TabPage2.Controls.Add(TableLayoutPanel1)
        TabPage2.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        TabPage2.Location = New Point(4, 28)
        TabPage2.Margin = New Padding(5)
        TabPage2.Name = "TabPage2"
        TabPage2.Padding = New Padding(5)
        TabPage2.Size = New Size(1242, 518)
        TabPage2.TabIndex = 1
        TabPage2.Text = "  Deviation  "
        TabPage2.UseVisualStyleBackColor = True
        ' 
        ' cbx_hazop_parameter
        ' 
        cbx_hazop_parameter.DropDownStyle = ComboBoxStyle.DropDownList
        cbx_hazop_parameter.Enabled = False
        cbx_hazop_parameter.FormattingEnabled = True
        cbx_hazop_parameter.Location = New Point(794, 36)
        cbx_hazop_parameter.Margin = New Padding(4, 3, 4, 3)
        cbx_hazop_parameter.Name = "cbx_hazop_parameter"
        cbx_hazop_parameter.Size = New Size(249, 24)
        cbx_hazop_parameter.TabIndex = 49
        ' 
        ' cbx_hazop_guide_word
        ' 
        cbx_hazop_guide_word.DropDownStyle = ComboBoxStyle.DropDownList
        cbx_hazop_guide_word.Enabled = False
        cbx_hazop_guide_word.FormattingEnabled = True
        cbx_hazop_guide_word.Location = New Point(315, 36)
        cbx_hazop_guide_word.Margin = New Padding(4, 3, 4, 3)
        cbx_hazop_guide_word.Name = "cbx_hazop_guide_word"
        cbx_hazop_guide_word.Size = New Size(249, 24)
        cbx_hazop_guide_word.TabIndex = 48
        ' 
        ' lbl_deviation
        ' 
        lbl_deviation.AutoSize = True
        lbl_deviation.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        lbl_deviation.Location = New Point(88, 103)
        lbl_deviation.Margin = New Padding(5, 0, 5, 0)
        lbl_deviation.Name = "lbl_deviation"
        lbl_deviation.Size = New Size(73, 16)
        lbl_deviation.TabIndex = 39
        lbl_deviation.Text = "Deviation"
        ' 
        ' lbl_comment
        ' 
        lbl_comment.AutoSize = True
        lbl_comment.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        lbl_comment.Location = New Point(1166, 103)
        lbl_comment.Margin = New Padding(5, 0, 5, 0)
        lbl_comment.Name = "lbl_comment"
        lbl_comment.Size = New Size(213, 16)
        lbl_comment.TabIndex = 37
        lbl_comment.Text = "Comment / Recommendations"
        ' 
        ' lbl_present_control
        ' 
        lbl_present_control.AutoSize = True
        lbl_present_control.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        lbl_present_control.Location = New Point(882, 103)
        lbl_present_control.Margin = New Padding(5, 0, 5, 0)
        lbl_present_control.Name = "lbl_present_control"
        lbl_present_control.Size = New Size(206, 16)
        lbl_present_control.TabIndex = 36
        lbl_present_control.Text = "Present Control / Safeguards"
        ' 
        ' lbl_consequence
        ' 
        lbl_consequence.AutoSize = True
        lbl_consequence.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        lbl_consequence.Location = New Point(651, 103)
        lbl_consequence.Margin = New Padding(5, 0, 5, 0)
        lbl_consequence.Name = "lbl_consequence"
        lbl_consequence.Size = New Size(102, 16)
        lbl_consequence.TabIndex = 35
        lbl_consequence.Text = "Consequence"
        ' 
        ' lbl_cause
        ' 
        lbl_cause.AutoSize = True
        lbl_cause.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        lbl_cause.Location = New Point(413, 103)
        lbl_cause.Margin = New Padding(5, 0, 5, 0)
        lbl_cause.Name = "lbl_cause"
        lbl_cause.Size = New Size(51, 16)
        lbl_cause.TabIndex = 34
        lbl_cause.Text = "Cause"
        ' 
        ' lbl_parameter
        ' 
        lbl_parameter.AutoSize = True
        lbl_parameter.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        lbl_parameter.Location = New Point(662, 39)
        lbl_parameter.Margin = New Padding(5, 0, 5, 0)
        lbl_parameter.Name = "lbl_parameter"
        lbl_parameter.Size = New Size(79, 16)
        lbl_parameter.TabIndex = 33
        lbl_parameter.Text = "Parameter"
        ' 
        ' lbl_guide_word
        ' 
        lbl_guide_word.AutoSize = True
        lbl_guide_word.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        lbl_guide_word.Location = New Point(170, 39)
        lbl_guide_word.Margin = New Padding(5, 0, 5, 0)
        lbl_guide_word.Name = "lbl_guide_word"
        lbl_guide_word.Size = New Size(89, 16)
        lbl_guide_word.TabIndex = 32
        lbl_guide_word.Text = "Guide Word"
        ' 
        ' TableLayoutPanel1
        ' 
        TableLayoutPanel1.ColumnCount = 5
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle())
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle())
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle())
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle())
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle())
        TableLayoutPanel1.Controls.Add(rtbx_hazop_deviation, 0, 0)
        TableLayoutPanel1.Controls.Add(rtbx_hazop_cause, 1, 0)
        TableLayoutPanel1.Controls.Add(rtbx_hazop_consequence, 2, 0)
        TableLayoutPanel1.Controls.Add(rtbx_hazop_present_control, 3, 0)
        TableLayoutPanel1.Controls.Add(rtbx_hazop_comment, 4, 0)
        TableLayoutPanel1.Location = New Point(2, 133)
        TableLayoutPanel1.Margin = New Padding(5)
        TableLayoutPanel1.Name = "TableLayoutPanel1"
        TableLayoutPanel1.RowCount = 1
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 100F))
        TableLayoutPanel1.Size = New Size(1441, 451)
        TableLayoutPanel1.TabIndex = 31
        ' 
        ' rtbx_hazop_deviation
        ' 
        rtbx_hazop_deviation.BackColor = SystemColors.Window
        rtbx_hazop_deviation.Dock = DockStyle.Fill
        rtbx_hazop_deviation.Location = New Point(5, 5)
        rtbx_hazop_deviation.Margin = New Padding(5)
        rtbx_hazop_deviation.Name = "rtbx_hazop_deviation"
        rtbx_hazop_deviation.ReadOnly = True
        rtbx_hazop_deviation.Size = New Size(276, 441)
        rtbx_hazop_deviation.TabIndex = 2
        rtbx_hazop_deviation.Text = ""
        ' 
        ' rtbx_hazop_cause
        ' 
        rtbx_hazop_cause.BackColor = SystemColors.Window
        rtbx_hazop_cause.Location = New Point(291, 5)
        rtbx_hazop_cause.Margin = New Padding(5)
        rtbx_hazop_cause.Name = "rtbx_hazop_cause"
        rtbx_hazop_cause.ReadOnly = True
        rtbx_hazop_cause.Size = New Size(276, 441)
        rtbx_hazop_cause.TabIndex = 3
        rtbx_hazop_cause.Text = ""
        ' 
        ' rtbx_hazop_consequence
        ' 
        rtbx_hazop_consequence.BackColor = SystemColors.Window
        rtbx_hazop_consequence.Location = New Point(577, 5)
        rtbx_hazop_consequence.Margin = New Padding(5)
        rtbx_hazop_consequence.Name = "rtbx_hazop_consequence"
        rtbx_hazop_consequence.ReadOnly = True
        rtbx_hazop_consequence.Size = New Size(276, 441)
        rtbx_hazop_consequence.TabIndex = 5
        rtbx_hazop_consequence.Text = ""
        ' 
        ' rtbx_hazop_present_control
        ' 
        rtbx_hazop_present_control.BackColor = SystemColors.Window
        rtbx_hazop_present_control.Location = New Point(863, 5)
        rtbx_hazop_present_control.Margin = New Padding(5)
        rtbx_hazop_present_control.Name = "rtbx_hazop_present_control"
        rtbx_hazop_present_control.ReadOnly = True
        rtbx_hazop_present_control.Size = New Size(276, 441)
        rtbx_hazop_present_control.TabIndex = 6
        rtbx_hazop_present_control.Text = ""
        ' 
        ' rtbx_hazop_comment
        ' 
        rtbx_hazop_comment.BackColor = SystemColors.Window
        rtbx_hazop_comment.Location = New Point(1149, 5)
        rtbx_hazop_comment.Margin = New Padding(5)
        rtbx_hazop_comment.Name = "rtbx_hazop_comment"
        rtbx_hazop_comment.ReadOnly = True
        rtbx_hazop_comment.Size = New Size(283, 441)
        rtbx_hazop_comment.TabIndex = 4
        rtbx_hazop_comment.Text = ""
        ' 
        ' TabPage3
        ' 
        TabPage3.BackColor = SystemColors.Window
        TabPage3.Controls.Add(GroupBox1)
        TabPage3.Controls.Add(GroupBox7)
        TabPage3.Controls.Add(GroupBox6)
        TabPage3.Controls.Add(GroupBox5)
        TabPage3.Location = New Point(4, 28)
        TabPage3.Margin = New Padding(4, 3, 4, 3)
        TabPage3.Name = "TabPage3"
        TabPage3.Size = New Size(1242, 518)
        TabPage3.TabIndex = 2
        TabPage3.Text = "Risk"
        ' 
        ' GroupBox1
        ' 
        GroupBox1.Controls.Add(tbx_hazop_lop)
        GroupBox1.Controls.Add(lbl_lop)
        GroupBox1.Controls.Add(tbx_hazop_sil)
        GroupBox1.Controls.Add(tbx_hazop_risk)
        GroupBox1.Controls.Add(lbl_sil)
        GroupBox1.Controls.Add(lbl_risk)
        GroupBox1.Location = New Point(482, 406)
        GroupBox1.Margin = New Padding(4, 3, 4, 3)
        GroupBox1.Name = "GroupBox1"
        GroupBox1.Padding = New Padding(4, 3, 4, 3)
        GroupBox1.Size = New Size(440, 85)
        GroupBox1.TabIndex = 58
        GroupBox1.TabStop = False
        GroupBox1.Visible = False
        ' 
        ' tbx_hazop_lop
        ' 
        tbx_hazop_lop.BackColor = SystemColors.Window
        tbx_hazop_lop.Location = New Point(357, 35)
        tbx_hazop_lop.Margin = New Padding(5)
        tbx_hazop_lop.Name = "tbx_hazop_lop"
        tbx_hazop_lop.ReadOnly = True
        tbx_hazop_lop.Size = New Size(69, 22)
        tbx_hazop_lop.TabIndex = 45
        ' 
        ' lbl_lop
        ' 
        lbl_lop.AutoSize = True
        lbl_lop.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        lbl_lop.Location = New Point(304, 42)
        lbl_lop.Margin = New Padding(5, 0, 5, 0)
        lbl_lop.Name = "lbl_lop"
        lbl_lop.RightToLeft = RightToLeft.No
        lbl_lop.Size = New Size(36, 16)
        lbl_lop.TabIndex = 44
        lbl_lop.Text = "LOP"
        ' 
        ' tbx_hazop_sil
        ' 
        tbx_hazop_sil.BackColor = SystemColors.Window
        tbx_hazop_sil.Location = New Point(204, 36)
        tbx_hazop_sil.Margin = New Padding(5)
        tbx_hazop_sil.Name = "tbx_hazop_sil"
        tbx_hazop_sil.ReadOnly = True
        tbx_hazop_sil.Size = New Size(69, 22)
        tbx_hazop_sil.TabIndex = 43
        ' 
        ' tbx_hazop_risk
        ' 
        tbx_hazop_risk.BackColor = SystemColors.Window
        tbx_hazop_risk.Location = New Point(61, 36)
        tbx_hazop_risk.Margin = New Padding(5)
        tbx_hazop_risk.Name = "tbx_hazop_risk"
        tbx_hazop_risk.ReadOnly = True
        tbx_hazop_risk.Size = New Size(69, 22)
        tbx_hazop_risk.TabIndex = 41
        ' 
        ' lbl_sil
        ' 
        lbl_sil.AutoSize = True
        lbl_sil.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        lbl_sil.Location = New Point(160, 39)
        lbl_sil.Margin = New Padding(5, 0, 5, 0)
        lbl_sil.Name = "lbl_sil"
        lbl_sil.RightToLeft = RightToLeft.No
        lbl_sil.Size = New Size(29, 16)
        lbl_sil.TabIndex = 42
        lbl_sil.Text = "SIL"
        ' 
        ' lbl_risk
        ' 
        lbl_risk.AutoSize = True
        lbl_risk.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        lbl_risk.Location = New Point(9, 39)
        lbl_risk.Margin = New Padding(5, 0, 5, 0)
        lbl_risk.Name = "lbl_risk"
        lbl_risk.RightToLeft = RightToLeft.No
        lbl_risk.Size = New Size(38, 16)
        lbl_risk.TabIndex = 40
        lbl_risk.Text = "Risk"
        ' 
        ' GroupBox7
        ' 
        GroupBox7.Controls.Add(cbx_risk_ranking_env)
        GroupBox7.Controls.Add(Label11)
        GroupBox7.Controls.Add(cbx_severity_env)
        GroupBox7.Controls.Add(Label12)
        GroupBox7.Controls.Add(cbx_freq_env)
        GroupBox7.Controls.Add(Label14)
        GroupBox7.Location = New Point(945, 50)
        GroupBox7.Margin = New Padding(4, 3, 4, 3)
        GroupBox7.Name = "GroupBox7"
        GroupBox7.Padding = New Padding(4, 3, 4, 3)
        GroupBox7.Size = New Size(416, 285)
        GroupBox7.TabIndex = 57
        GroupBox7.TabStop = False
        GroupBox7.Text = "After Recommendation Implementation"
        ' 
        ' cbx_risk_ranking_env
        ' 
        cbx_risk_ranking_env.DropDownStyle = ComboBoxStyle.DropDownList
        cbx_risk_ranking_env.Enabled = False
        cbx_risk_ranking_env.FormattingEnabled = True
        cbx_risk_ranking_env.Location = New Point(203, 211)
        cbx_risk_ranking_env.Margin = New Padding(4, 3, 4, 3)
        cbx_risk_ranking_env.Name = "cbx_risk_ranking_env"
        cbx_risk_ranking_env.Size = New Size(178, 24)
        cbx_risk_ranking_env.TabIndex = 54
        ' 
        ' Label11
        ' 
        Label11.AutoSize = True
        Label11.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        Label11.Location = New Point(21, 58)
        Label11.Margin = New Padding(5, 0, 5, 0)
        Label11.Name = "Label11"
        Label11.RightToLeft = RightToLeft.No
        Label11.Size = New Size(79, 16)
        Label11.TabIndex = 50
        Label11.Text = "Likelihood"
        ' 
        ' cbx_severity_env
        ' 
        cbx_severity_env.DropDownStyle = ComboBoxStyle.DropDownList
        cbx_severity_env.Enabled = False
        cbx_severity_env.FormattingEnabled = True
        cbx_severity_env.Location = New Point(203, 129)
        cbx_severity_env.Margin = New Padding(4, 3, 4, 3)
        cbx_severity_env.Name = "cbx_severity_env"
        cbx_severity_env.Size = New Size(178, 24)
        cbx_severity_env.TabIndex = 53
        ' 
        ' Label12
        ' 
        Label12.AutoSize = True
        Label12.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        Label12.Location = New Point(21, 215)
        Label12.Margin = New Padding(5, 0, 5, 0)
        Label12.Name = "Label12"
        Label12.RightToLeft = RightToLeft.No
        Label12.Size = New Size(99, 16)
        Label12.TabIndex = 49
        Label12.Text = "Risk Ranking"
        ' 
        ' cbx_freq_env
        ' 
        cbx_freq_env.DropDownStyle = ComboBoxStyle.DropDownList
        cbx_freq_env.Enabled = False
        cbx_freq_env.FormattingEnabled = True
        cbx_freq_env.Location = New Point(203, 55)
        cbx_freq_env.Margin = New Padding(4, 3, 4, 3)
        cbx_freq_env.Name = "cbx_freq_env"
        cbx_freq_env.Size = New Size(178, 24)
        cbx_freq_env.TabIndex = 52
        ' 
        ' Label14
        ' 
        Label14.AutoSize = True
        Label14.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        Label14.Location = New Point(21, 138)
        Label14.Margin = New Padding(5, 0, 5, 0)
        Label14.Name = "Label14"
        Label14.RightToLeft = RightToLeft.No
        Label14.Size = New Size(102, 16)
        Label14.TabIndex = 48
        Label14.Text = "Consequence"
        ' 
        ' GroupBox6
        ' 
        GroupBox6.Controls.Add(Label2)
        GroupBox6.Controls.Add(cbx_risk_ranking_assets)
        GroupBox6.Controls.Add(Label7)
        GroupBox6.Controls.Add(cbx_severity_assets)
        GroupBox6.Controls.Add(Label8)
        GroupBox6.Controls.Add(cbx_freq_assets)
        GroupBox6.Location = New Point(492, 50)
        GroupBox6.Margin = New Padding(4, 3, 4, 3)
        GroupBox6.Name = "GroupBox6"
        GroupBox6.Padding = New Padding(4, 3, 4, 3)
        GroupBox6.Size = New Size(416, 285)
        GroupBox6.TabIndex = 56
        GroupBox6.TabStop = False
        GroupBox6.Text = "After Safeguard"
        ' 
        ' Label2
        ' 
        Label2.AutoSize = True
        Label2.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        Label2.Location = New Point(21, 132)
        Label2.Margin = New Padding(5, 0, 5, 0)
        Label2.Name = "Label2"
        Label2.RightToLeft = RightToLeft.No
        Label2.Size = New Size(102, 16)
        Label2.TabIndex = 55
        Label2.Text = "Consequence"
        ' 
        ' cbx_risk_ranking_assets
        ' 
        cbx_risk_ranking_assets.DropDownStyle = ComboBoxStyle.DropDownList
        cbx_risk_ranking_assets.Enabled = False
        cbx_risk_ranking_assets.FormattingEnabled = True
        cbx_risk_ranking_assets.Location = New Point(203, 211)
        cbx_risk_ranking_assets.Margin = New Padding(4, 3, 4, 3)
        cbx_risk_ranking_assets.Name = "cbx_risk_ranking_assets"
        cbx_risk_ranking_assets.Size = New Size(178, 24)
        cbx_risk_ranking_assets.TabIndex = 54
        ' 
        ' Label7
        ' 
        Label7.AutoSize = True
        Label7.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        Label7.Location = New Point(21, 58)
        Label7.Margin = New Padding(5, 0, 5, 0)
        Label7.Name = "Label7"
        Label7.RightToLeft = RightToLeft.No
        Label7.Size = New Size(79, 16)
        Label7.TabIndex = 50
        Label7.Text = "Likelihood"
        ' 
        ' cbx_severity_assets
        ' 
        cbx_severity_assets.DropDownStyle = ComboBoxStyle.DropDownList
        cbx_severity_assets.Enabled = False
        cbx_severity_assets.FormattingEnabled = True
        cbx_severity_assets.Location = New Point(203, 129)
        cbx_severity_assets.Margin = New Padding(4, 3, 4, 3)
        cbx_severity_assets.Name = "cbx_severity_assets"
        cbx_severity_assets.Size = New Size(178, 24)
        cbx_severity_assets.TabIndex = 53
        ' 
        ' Label8
        ' 
        Label8.AutoSize = True
        Label8.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        Label8.Location = New Point(21, 215)
        Label8.Margin = New Padding(5, 0, 5, 0)
        Label8.Name = "Label8"
        Label8.RightToLeft = RightToLeft.No
        Label8.Size = New Size(99, 16)
        Label8.TabIndex = 49
        Label8.Text = "Risk Ranking"
        ' 
        ' cbx_freq_assets
        ' 
        cbx_freq_assets.DropDownStyle = ComboBoxStyle.DropDownList
        cbx_freq_assets.Enabled = False
        cbx_freq_assets.FormattingEnabled = True
        cbx_freq_assets.Location = New Point(203, 55)
        cbx_freq_assets.Margin = New Padding(4, 3, 4, 3)
        cbx_freq_assets.Name = "cbx_freq_assets"
        cbx_freq_assets.Size = New Size(178, 24)
        cbx_freq_assets.TabIndex = 52
        ' 
        ' GroupBox5
        ' 
        GroupBox5.Controls.Add(Label4)
        GroupBox5.Controls.Add(cbx_risk_ranking_personnel)
        GroupBox5.Controls.Add(Label6)
        GroupBox5.Controls.Add(cbx_severity_personnel)
        GroupBox5.Controls.Add(Label3)
        GroupBox5.Controls.Add(cbx_freq_personnel)
        GroupBox5.Location = New Point(44, 50)
        GroupBox5.Margin = New Padding(4, 3, 4, 3)
        GroupBox5.Name = "GroupBox5"
        GroupBox5.Padding = New Padding(4, 3, 4, 3)
        GroupBox5.Size = New Size(416, 285)
        GroupBox5.TabIndex = 1
        GroupBox5.TabStop = False
        GroupBox5.Text = "After Consequence"
        ' 
        ' Label4
        ' 
        Label4.AutoSize = True
        Label4.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        Label4.Location = New Point(21, 132)
        Label4.Margin = New Padding(5, 0, 5, 0)
        Label4.Name = "Label4"
        Label4.RightToLeft = RightToLeft.No
        Label4.Size = New Size(102, 16)
        Label4.TabIndex = 56
        Label4.Text = "Consequence"
        ' 
        ' cbx_risk_ranking_personnel
        ' 
        cbx_risk_ranking_personnel.DropDownStyle = ComboBoxStyle.DropDownList
        cbx_risk_ranking_personnel.Enabled = False
        cbx_risk_ranking_personnel.FormattingEnabled = True
        cbx_risk_ranking_personnel.Location = New Point(203, 211)
        cbx_risk_ranking_personnel.Margin = New Padding(4, 3, 4, 3)
        cbx_risk_ranking_personnel.Name = "cbx_risk_ranking_personnel"
        cbx_risk_ranking_personnel.Size = New Size(178, 24)
        cbx_risk_ranking_personnel.TabIndex = 54
        ' 
        ' Label6
        ' 
        Label6.AutoSize = True
        Label6.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        Label6.Location = New Point(21, 58)
        Label6.Margin = New Padding(5, 0, 5, 0)
        Label6.Name = "Label6"
        Label6.RightToLeft = RightToLeft.No
        Label6.Size = New Size(79, 16)
        Label6.TabIndex = 50
        Label6.Text = "Likelihood"
        ' 
        ' cbx_severity_personnel
        ' 
        cbx_severity_personnel.DropDownStyle = ComboBoxStyle.DropDownList
        cbx_severity_personnel.Enabled = False
        cbx_severity_personnel.FormattingEnabled = True
        cbx_severity_personnel.Location = New Point(203, 129)
        cbx_severity_personnel.Margin = New Padding(4, 3, 4, 3)
        cbx_severity_personnel.Name = "cbx_severity_personnel"
        cbx_severity_personnel.Size = New Size(178, 24)
        cbx_severity_personnel.TabIndex = 53
        ' 
        ' Label3
        ' 
        Label3.AutoSize = True
        Label3.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        Label3.Location = New Point(21, 215)
        Label3.Margin = New Padding(5, 0, 5, 0)
        Label3.Name = "Label3"
        Label3.RightToLeft = RightToLeft.No
        Label3.Size = New Size(99, 16)
        Label3.TabIndex = 49
        Label3.Text = "Risk Ranking"
        ' 
        ' cbx_freq_personnel
        ' 
        cbx_freq_personnel.DropDownStyle = ComboBoxStyle.DropDownList
        cbx_freq_personnel.Enabled = False
        cbx_freq_personnel.FormattingEnabled = True
        cbx_freq_personnel.Location = New Point(203, 55)
        cbx_freq_personnel.Margin = New Padding(4, 3, 4, 3)
        cbx_freq_personnel.Name = "cbx_freq_personnel"
        cbx_freq_personnel.Size = New Size(178, 24)
        cbx_freq_personnel.TabIndex = 52
        ' 
        ' TabPage4
        ' 
        TabPage4.BackColor = SystemColors.Window
        TabPage4.Controls.Add(GroupBox3)
        TabPage4.Location = New Point(4, 28)
        TabPage4.Margin = New Padding(4, 3, 4, 3)
        TabPage4.Name = "TabPage4"
        TabPage4.Size = New Size(1242, 518)
        TabPage4.TabIndex = 3
        TabPage4.Text = "Remarks"
        TabPage4.UseVisualStyleBackColor = True
        ' 
        ' GroupBox3
        ' 
        GroupBox3.Controls.Add(lbl_remarks_2)
        GroupBox3.Controls.Add(rtbx_remarks_2)
        GroupBox3.Controls.Add(lbl_remarks_1)
        GroupBox3.Controls.Add(rtbx_remarks_1)
        GroupBox3.Location = New Point(41, 38)
        GroupBox3.Margin = New Padding(4, 3, 4, 3)
        GroupBox3.Name = "GroupBox3"
        GroupBox3.Padding = New Padding(4, 3, 4, 3)
        GroupBox3.Size = New Size(999, 271)
        GroupBox3.TabIndex = 2
        GroupBox3.TabStop = False
        ' 
        ' lbl_remarks_2
        ' 
        lbl_remarks_2.AutoSize = True
        lbl_remarks_2.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        lbl_remarks_2.Location = New Point(7, 198)
        lbl_remarks_2.Margin = New Padding(4, 0, 4, 0)
        lbl_remarks_2.Name = "lbl_remarks_2"
        lbl_remarks_2.Size = New Size(81, 16)
        lbl_remarks_2.TabIndex = 8
        lbl_remarks_2.Text = "Remarks 2"
        ' 
        ' rtbx_remarks_2
        ' 
        rtbx_remarks_2.BackColor = SystemColors.Window
        rtbx_remarks_2.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        rtbx_remarks_2.Location = New Point(287, 156)
        rtbx_remarks_2.Margin = New Padding(4, 3, 4, 3)
        rtbx_remarks_2.Name = "rtbx_remarks_2"
        rtbx_remarks_2.ReadOnly = True
        rtbx_remarks_2.Size = New Size(650, 92)
        rtbx_remarks_2.TabIndex = 9
        rtbx_remarks_2.Text = ""
        ' 
        ' lbl_remarks_1
        ' 
        lbl_remarks_1.AutoSize = True
        lbl_remarks_1.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        lbl_remarks_1.Location = New Point(7, 67)
        lbl_remarks_1.Margin = New Padding(4, 0, 4, 0)
        lbl_remarks_1.Name = "lbl_remarks_1"
        lbl_remarks_1.Size = New Size(81, 16)
        lbl_remarks_1.TabIndex = 6
        lbl_remarks_1.Text = "Remarks 1"
        ' 
        ' rtbx_remarks_1
        ' 
        rtbx_remarks_1.BackColor = SystemColors.Window
        rtbx_remarks_1.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        rtbx_remarks_1.Location = New Point(287, 24)
        rtbx_remarks_1.Margin = New Padding(4, 3, 4, 3)
        rtbx_remarks_1.Name = "rtbx_remarks_1"
        rtbx_remarks_1.ReadOnly = True
        rtbx_remarks_1.Size = New Size(650, 92)
        rtbx_remarks_1.TabIndex = 7
        rtbx_remarks_1.Text = ""
        ' 
        ' frm_hazopid_details_original
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(1360, 745)
        Controls.Add(TabControl1)
        FormBorderStyle = FormBorderStyle.Fixed3D
        Margin = New Padding(4, 3, 4, 3)
        MaximizeBox = False
        MinimizeBox = False
        Name = "frm_hazopid_details_original"
        StartPosition = FormStartPosition.CenterScreen
        Text = "HazopID - Details"
        TabControl1.ResumeLayout(False)
        TabPage1.ResumeLayout(False)
        TabPage1.PerformLayout()
        TabPage2.ResumeLayout(False)
        TabPage2.PerformLayout()
        TableLayoutPanel1.ResumeLayout(False)
        TabPage3.ResumeLayout(False)
        GroupBox1.ResumeLayout(False)
        GroupBox1.PerformLayout()
        GroupBox7.ResumeLayout(False)
        GroupBox7.PerformLayout()
        GroupBox6.ResumeLayout(False)
        GroupBox6.PerformLayout()
        GroupBox5.ResumeLayout(False)
        GroupBox5.PerformLayout()
        TabPage4.ResumeLayout(False)
        GroupBox3.ResumeLayout(False)
        GroupBox3.PerformLayout()
        ResumeLayout(False)
    End Sub

    Friend WithEvents btn_cancel As Button
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents tbx_item_identification As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents cbx_classification As ComboBox
    Friend WithEvents lbl_node_name_value As Label
    Friend WithEvents lbl_node_name As Label
    Friend WithEvents lbl_project_name_value As Label
    Friend WithEvents lbl_project_name As Label
    Friend WithEvents dtp_hazop_review_date As DateTimePicker
    Friend WithEvents lbl_review_date As Label
    Friend WithEvents rtbx_hazop_team_members As RichTextBox
    Friend WithEvents rtbx_hazop_drawings As RichTextBox
    Friend WithEvents rtbx_hazop_desc As RichTextBox
    Friend WithEvents tbx_hazop_id As TextBox
    Friend WithEvents lbl_team_members As Label
    Friend WithEvents lbl_classification As Label
    Friend WithEvents lbl_drawings As Label
    Friend WithEvents lbl_description As Label
    Friend WithEvents lbl_hazop_id As Label
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents cbx_hazop_parameter As ComboBox
    Friend WithEvents cbx_hazop_guide_word As ComboBox
    Friend WithEvents lbl_deviation As Label
    Friend WithEvents lbl_comment As Label
    Friend WithEvents lbl_present_control As Label
    Friend WithEvents lbl_consequence As Label
    Friend WithEvents lbl_cause As Label
    Friend WithEvents lbl_parameter As Label
    Friend WithEvents lbl_guide_word As Label
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents rtbx_hazop_deviation As RichTextBox
    Friend WithEvents rtbx_hazop_cause As RichTextBox
    Friend WithEvents rtbx_hazop_consequence As RichTextBox
    Friend WithEvents rtbx_hazop_present_control As RichTextBox
    Friend WithEvents rtbx_hazop_comment As RichTextBox
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents tbx_hazop_lop As TextBox
    Friend WithEvents lbl_lop As Label
    Friend WithEvents tbx_hazop_sil As TextBox
    Friend WithEvents tbx_hazop_risk As TextBox
    Friend WithEvents lbl_sil As Label
    Friend WithEvents lbl_risk As Label
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents cbx_risk_ranking_env As ComboBox
    Friend WithEvents Label11 As Label
    Friend WithEvents cbx_severity_env As ComboBox
    Friend WithEvents Label12 As Label
    Friend WithEvents cbx_freq_env As ComboBox
    Friend WithEvents Label14 As Label
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents cbx_risk_ranking_assets As ComboBox
    Friend WithEvents Label7 As Label
    Friend WithEvents cbx_severity_assets As ComboBox
    Friend WithEvents Label8 As Label
    Friend WithEvents cbx_freq_assets As ComboBox
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents cbx_risk_ranking_personnel As ComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents cbx_severity_personnel As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents cbx_freq_personnel As ComboBox
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents lbl_remarks_2 As Label
    Friend WithEvents rtbx_remarks_2 As RichTextBox
    Friend WithEvents lbl_remarks_1 As Label
    Friend WithEvents rtbx_remarks_1 As RichTextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label4 As Label
End Class
