<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_hazopid_details_edit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lbl_node_name_value = New System.Windows.Forms.Label()
        Me.lbl_node_name = New System.Windows.Forms.Label()
        Me.lbl_project_name_value = New System.Windows.Forms.Label()
        Me.lbl_project_name = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.cbx_hazop_parameter = New System.Windows.Forms.ComboBox()
        Me.cbx_hazop_guide_word = New System.Windows.Forms.ComboBox()
        Me.lbl_deviation = New System.Windows.Forms.Label()
        Me.lbl_comment = New System.Windows.Forms.Label()
        Me.lbl_present_control = New System.Windows.Forms.Label()
        Me.lbl_consequence = New System.Windows.Forms.Label()
        Me.lbl_cause = New System.Windows.Forms.Label()
        Me.lbl_parameter = New System.Windows.Forms.Label()
        Me.lbl_guide_word = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.rtbx_hazop_deviation = New System.Windows.Forms.RichTextBox()
        Me.rtbx_hazop_cause = New System.Windows.Forms.RichTextBox()
        Me.rtbx_hazop_consequence = New System.Windows.Forms.RichTextBox()
        Me.rtbx_hazop_present_control = New System.Windows.Forms.RichTextBox()
        Me.rtbx_hazop_comment = New System.Windows.Forms.RichTextBox()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tbx_item_identification = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbx_classification = New System.Windows.Forms.ComboBox()
        Me.dtp_hazop_review_date = New System.Windows.Forms.DateTimePicker()
        Me.lbl_review_date = New System.Windows.Forms.Label()
        Me.rtbx_hazop_team_members = New System.Windows.Forms.RichTextBox()
        Me.rtbx_hazop_drawings = New System.Windows.Forms.RichTextBox()
        Me.rtbx_hazop_desc = New System.Windows.Forms.RichTextBox()
        Me.tbx_hazop_id = New System.Windows.Forms.TextBox()
        Me.lbl_team_members = New System.Windows.Forms.Label()
        Me.lbl_classification = New System.Windows.Forms.Label()
        Me.lbl_drawings = New System.Windows.Forms.Label()
        Me.lbl_description = New System.Windows.Forms.Label()
        Me.lbl_hazop_id = New System.Windows.Forms.Label()
        Me.btn_cancel = New System.Windows.Forms.Button()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.tbx_hazop_lop = New System.Windows.Forms.TextBox()
        Me.lbl_lop = New System.Windows.Forms.Label()
        Me.tbx_hazop_sil = New System.Windows.Forms.TextBox()
        Me.tbx_hazop_risk = New System.Windows.Forms.TextBox()
        Me.lbl_sil = New System.Windows.Forms.Label()
        Me.lbl_risk = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cbx_risk_ranking_env = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cbx_severity_env = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cbx_freq_env = New System.Windows.Forms.ComboBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cbx_risk_ranking_assets = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cbx_severity_assets = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cbx_freq_assets = New System.Windows.Forms.ComboBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.cbx_risk_ranking_personnel = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cbx_severity_personnel = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cbx_freq_personnel = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lbl_remarks_2 = New System.Windows.Forms.Label()
        Me.rtbx_remarks_2 = New System.Windows.Forms.RichTextBox()
        Me.lbl_remarks_1 = New System.Windows.Forms.Label()
        Me.rtbx_remarks_1 = New System.Windows.Forms.RichTextBox()
        Me.ListBox7 = New System.Windows.Forms.ListBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.ListBox8 = New System.Windows.Forms.ListBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.ListBox9 = New System.Windows.Forms.ListBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TabPage2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_node_name_value
        '
        Me.lbl_node_name_value.AutoSize = True
        Me.lbl_node_name_value.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lbl_node_name_value.Location = New System.Drawing.Point(829, 20)
        Me.lbl_node_name_value.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_node_name_value.Name = "lbl_node_name_value"
        Me.lbl_node_name_value.Size = New System.Drawing.Size(90, 16)
        Me.lbl_node_name_value.TabIndex = 7
        Me.lbl_node_name_value.Text = "Node Name"
        '
        'lbl_node_name
        '
        Me.lbl_node_name.AutoSize = True
        Me.lbl_node_name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lbl_node_name.Location = New System.Drawing.Point(648, 20)
        Me.lbl_node_name.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_node_name.Name = "lbl_node_name"
        Me.lbl_node_name.Size = New System.Drawing.Size(90, 16)
        Me.lbl_node_name.TabIndex = 6
        Me.lbl_node_name.Text = "Node Name"
        '
        'lbl_project_name_value
        '
        Me.lbl_project_name_value.AutoSize = True
        Me.lbl_project_name_value.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lbl_project_name_value.Location = New System.Drawing.Point(208, 20)
        Me.lbl_project_name_value.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_project_name_value.Name = "lbl_project_name_value"
        Me.lbl_project_name_value.Size = New System.Drawing.Size(101, 16)
        Me.lbl_project_name_value.TabIndex = 5
        Me.lbl_project_name_value.Text = "Project Name"
        '
        'lbl_project_name
        '
        Me.lbl_project_name.AutoSize = True
        Me.lbl_project_name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lbl_project_name.Location = New System.Drawing.Point(45, 20)
        Me.lbl_project_name.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_project_name.Name = "lbl_project_name"
        Me.lbl_project_name.Size = New System.Drawing.Size(101, 16)
        Me.lbl_project_name.TabIndex = 4
        Me.lbl_project_name.Text = "Project Name"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Window
        Me.TabPage2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPage2.Controls.Add(Me.cbx_hazop_parameter)
        Me.TabPage2.Controls.Add(Me.cbx_hazop_guide_word)
        Me.TabPage2.Controls.Add(Me.lbl_deviation)
        Me.TabPage2.Controls.Add(Me.lbl_comment)
        Me.TabPage2.Controls.Add(Me.lbl_present_control)
        Me.TabPage2.Controls.Add(Me.lbl_consequence)
        Me.TabPage2.Controls.Add(Me.lbl_cause)
        Me.TabPage2.Controls.Add(Me.lbl_parameter)
        Me.TabPage2.Controls.Add(Me.lbl_guide_word)
        Me.TabPage2.Controls.Add(Me.TableLayoutPanel1)
        Me.TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.TabPage2.Location = New System.Drawing.Point(4, 28)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Size = New System.Drawing.Size(1242, 518)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "  Deviation  "
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'cbx_hazop_parameter
        '
        Me.cbx_hazop_parameter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbx_hazop_parameter.DropDownWidth = 300
        Me.cbx_hazop_parameter.FormattingEnabled = True
        Me.cbx_hazop_parameter.Location = New System.Drawing.Point(681, 31)
        Me.cbx_hazop_parameter.Name = "cbx_hazop_parameter"
        Me.cbx_hazop_parameter.Size = New System.Drawing.Size(214, 24)
        Me.cbx_hazop_parameter.TabIndex = 49
        '
        'cbx_hazop_guide_word
        '
        Me.cbx_hazop_guide_word.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbx_hazop_guide_word.DropDownWidth = 300
        Me.cbx_hazop_guide_word.FormattingEnabled = True
        Me.cbx_hazop_guide_word.Location = New System.Drawing.Point(270, 31)
        Me.cbx_hazop_guide_word.Name = "cbx_hazop_guide_word"
        Me.cbx_hazop_guide_word.Size = New System.Drawing.Size(214, 24)
        Me.cbx_hazop_guide_word.TabIndex = 48
        '
        'lbl_deviation
        '
        Me.lbl_deviation.AutoSize = True
        Me.lbl_deviation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lbl_deviation.Location = New System.Drawing.Point(75, 89)
        Me.lbl_deviation.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_deviation.Name = "lbl_deviation"
        Me.lbl_deviation.Size = New System.Drawing.Size(73, 16)
        Me.lbl_deviation.TabIndex = 39
        Me.lbl_deviation.Text = "Deviation"
        '
        'lbl_comment
        '
        Me.lbl_comment.AutoSize = True
        Me.lbl_comment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lbl_comment.Location = New System.Drawing.Point(1002, 89)
        Me.lbl_comment.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_comment.Name = "lbl_comment"
        Me.lbl_comment.Size = New System.Drawing.Size(213, 16)
        Me.lbl_comment.TabIndex = 37
        Me.lbl_comment.Text = "Comment / Recommendations"
        '
        'lbl_present_control
        '
        Me.lbl_present_control.AutoSize = True
        Me.lbl_present_control.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lbl_present_control.Location = New System.Drawing.Point(758, 89)
        Me.lbl_present_control.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_present_control.Name = "lbl_present_control"
        Me.lbl_present_control.Size = New System.Drawing.Size(206, 16)
        Me.lbl_present_control.TabIndex = 36
        Me.lbl_present_control.Text = "Present Control / Safeguards"
        '
        'lbl_consequence
        '
        Me.lbl_consequence.AutoSize = True
        Me.lbl_consequence.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lbl_consequence.Location = New System.Drawing.Point(558, 89)
        Me.lbl_consequence.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_consequence.Name = "lbl_consequence"
        Me.lbl_consequence.Size = New System.Drawing.Size(102, 16)
        Me.lbl_consequence.TabIndex = 35
        Me.lbl_consequence.Text = "Consequence"
        '
        'lbl_cause
        '
        Me.lbl_cause.AutoSize = True
        Me.lbl_cause.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lbl_cause.Location = New System.Drawing.Point(354, 89)
        Me.lbl_cause.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_cause.Name = "lbl_cause"
        Me.lbl_cause.Size = New System.Drawing.Size(51, 16)
        Me.lbl_cause.TabIndex = 34
        Me.lbl_cause.Text = "Cause"
        '
        'lbl_parameter
        '
        Me.lbl_parameter.AutoSize = True
        Me.lbl_parameter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lbl_parameter.Location = New System.Drawing.Point(567, 34)
        Me.lbl_parameter.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_parameter.Name = "lbl_parameter"
        Me.lbl_parameter.Size = New System.Drawing.Size(79, 16)
        Me.lbl_parameter.TabIndex = 33
        Me.lbl_parameter.Text = "Parameter"
        '
        'lbl_guide_word
        '
        Me.lbl_guide_word.AutoSize = True
        Me.lbl_guide_word.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lbl_guide_word.Location = New System.Drawing.Point(146, 34)
        Me.lbl_guide_word.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_guide_word.Name = "lbl_guide_word"
        Me.lbl_guide_word.Size = New System.Drawing.Size(89, 16)
        Me.lbl_guide_word.TabIndex = 32
        Me.lbl_guide_word.Text = "Guide Word"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 5
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.Controls.Add(Me.rtbx_hazop_deviation, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.rtbx_hazop_cause, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.rtbx_hazop_consequence, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.rtbx_hazop_present_control, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.rtbx_hazop_comment, 4, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(2, 115)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1235, 391)
        Me.TableLayoutPanel1.TabIndex = 31
        '
        'rtbx_hazop_deviation
        '
        Me.rtbx_hazop_deviation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbx_hazop_deviation.Location = New System.Drawing.Point(4, 4)
        Me.rtbx_hazop_deviation.Margin = New System.Windows.Forms.Padding(4)
        Me.rtbx_hazop_deviation.Name = "rtbx_hazop_deviation"
        Me.rtbx_hazop_deviation.Size = New System.Drawing.Size(237, 383)
        Me.rtbx_hazop_deviation.TabIndex = 2
        Me.rtbx_hazop_deviation.Text = ""
        '
        'rtbx_hazop_cause
        '
        Me.rtbx_hazop_cause.Location = New System.Drawing.Point(249, 4)
        Me.rtbx_hazop_cause.Margin = New System.Windows.Forms.Padding(4)
        Me.rtbx_hazop_cause.Name = "rtbx_hazop_cause"
        Me.rtbx_hazop_cause.Size = New System.Drawing.Size(237, 383)
        Me.rtbx_hazop_cause.TabIndex = 3
        Me.rtbx_hazop_cause.Text = ""
        '
        'rtbx_hazop_consequence
        '
        Me.rtbx_hazop_consequence.Location = New System.Drawing.Point(494, 4)
        Me.rtbx_hazop_consequence.Margin = New System.Windows.Forms.Padding(4)
        Me.rtbx_hazop_consequence.Name = "rtbx_hazop_consequence"
        Me.rtbx_hazop_consequence.Size = New System.Drawing.Size(237, 383)
        Me.rtbx_hazop_consequence.TabIndex = 5
        Me.rtbx_hazop_consequence.Text = ""
        '
        'rtbx_hazop_present_control
        '
        Me.rtbx_hazop_present_control.Location = New System.Drawing.Point(739, 4)
        Me.rtbx_hazop_present_control.Margin = New System.Windows.Forms.Padding(4)
        Me.rtbx_hazop_present_control.Name = "rtbx_hazop_present_control"
        Me.rtbx_hazop_present_control.Size = New System.Drawing.Size(237, 383)
        Me.rtbx_hazop_present_control.TabIndex = 6
        Me.rtbx_hazop_present_control.Text = ""
        '
        'rtbx_hazop_comment
        '
        Me.rtbx_hazop_comment.Location = New System.Drawing.Point(984, 4)
        Me.rtbx_hazop_comment.Margin = New System.Windows.Forms.Padding(4)
        Me.rtbx_hazop_comment.Name = "rtbx_hazop_comment"
        Me.rtbx_hazop_comment.Size = New System.Drawing.Size(243, 383)
        Me.rtbx_hazop_comment.TabIndex = 4
        Me.rtbx_hazop_comment.Text = ""
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Window
        Me.TabPage1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.tbx_item_identification)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.cbx_classification)
        Me.TabPage1.Controls.Add(Me.lbl_node_name_value)
        Me.TabPage1.Controls.Add(Me.lbl_node_name)
        Me.TabPage1.Controls.Add(Me.lbl_project_name_value)
        Me.TabPage1.Controls.Add(Me.lbl_project_name)
        Me.TabPage1.Controls.Add(Me.dtp_hazop_review_date)
        Me.TabPage1.Controls.Add(Me.lbl_review_date)
        Me.TabPage1.Controls.Add(Me.rtbx_hazop_team_members)
        Me.TabPage1.Controls.Add(Me.rtbx_hazop_drawings)
        Me.TabPage1.Controls.Add(Me.rtbx_hazop_desc)
        Me.TabPage1.Controls.Add(Me.tbx_hazop_id)
        Me.TabPage1.Controls.Add(Me.lbl_team_members)
        Me.TabPage1.Controls.Add(Me.lbl_classification)
        Me.TabPage1.Controls.Add(Me.lbl_drawings)
        Me.TabPage1.Controls.Add(Me.lbl_description)
        Me.TabPage1.Controls.Add(Me.lbl_hazop_id)
        Me.TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.TabPage1.Location = New System.Drawing.Point(4, 28)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Size = New System.Drawing.Size(1242, 495)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "  General  "
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.Label2.Location = New System.Drawing.Point(45, 262)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 16)
        Me.Label2.TabIndex = 33
        Me.Label2.Text = "Documents"
        '
        'tbx_item_identification
        '
        Me.tbx_item_identification.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.tbx_item_identification.Location = New System.Drawing.Point(815, 64)
        Me.tbx_item_identification.Margin = New System.Windows.Forms.Padding(4)
        Me.tbx_item_identification.Name = "tbx_item_identification"
        Me.tbx_item_identification.Size = New System.Drawing.Size(214, 22)
        Me.tbx_item_identification.TabIndex = 32
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.Label1.Location = New System.Drawing.Point(678, 65)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(128, 16)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "Item Identification"
        '
        'cbx_classification
        '
        Me.cbx_classification.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbx_classification.DropDownWidth = 300
        Me.cbx_classification.FormattingEnabled = True
        Me.cbx_classification.Location = New System.Drawing.Point(483, 62)
        Me.cbx_classification.Name = "cbx_classification"
        Me.cbx_classification.Size = New System.Drawing.Size(153, 24)
        Me.cbx_classification.TabIndex = 30
        '
        'dtp_hazop_review_date
        '
        Me.dtp_hazop_review_date.CustomFormat = "dd/MM/yyyy"
        Me.dtp_hazop_review_date.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_hazop_review_date.Location = New System.Drawing.Point(198, 442)
        Me.dtp_hazop_review_date.Margin = New System.Windows.Forms.Padding(4)
        Me.dtp_hazop_review_date.Name = "dtp_hazop_review_date"
        Me.dtp_hazop_review_date.Size = New System.Drawing.Size(170, 22)
        Me.dtp_hazop_review_date.TabIndex = 25
        '
        'lbl_review_date
        '
        Me.lbl_review_date.AutoSize = True
        Me.lbl_review_date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lbl_review_date.Location = New System.Drawing.Point(45, 448)
        Me.lbl_review_date.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_review_date.Name = "lbl_review_date"
        Me.lbl_review_date.Size = New System.Drawing.Size(95, 16)
        Me.lbl_review_date.TabIndex = 24
        Me.lbl_review_date.Text = "Review Date"
        '
        'rtbx_hazop_team_members
        '
        Me.rtbx_hazop_team_members.Location = New System.Drawing.Point(200, 332)
        Me.rtbx_hazop_team_members.Margin = New System.Windows.Forms.Padding(4)
        Me.rtbx_hazop_team_members.Name = "rtbx_hazop_team_members"
        Me.rtbx_hazop_team_members.Size = New System.Drawing.Size(848, 69)
        Me.rtbx_hazop_team_members.TabIndex = 23
        Me.rtbx_hazop_team_members.Text = ""
        '
        'rtbx_hazop_drawings
        '
        Me.rtbx_hazop_drawings.Location = New System.Drawing.Point(200, 224)
        Me.rtbx_hazop_drawings.Margin = New System.Windows.Forms.Padding(4)
        Me.rtbx_hazop_drawings.Name = "rtbx_hazop_drawings"
        Me.rtbx_hazop_drawings.Size = New System.Drawing.Size(848, 69)
        Me.rtbx_hazop_drawings.TabIndex = 21
        Me.rtbx_hazop_drawings.Text = ""
        '
        'rtbx_hazop_desc
        '
        Me.rtbx_hazop_desc.Location = New System.Drawing.Point(200, 122)
        Me.rtbx_hazop_desc.Margin = New System.Windows.Forms.Padding(4)
        Me.rtbx_hazop_desc.Name = "rtbx_hazop_desc"
        Me.rtbx_hazop_desc.Size = New System.Drawing.Size(848, 69)
        Me.rtbx_hazop_desc.TabIndex = 20
        Me.rtbx_hazop_desc.Text = ""
        '
        'tbx_hazop_id
        '
        Me.tbx_hazop_id.BackColor = System.Drawing.SystemColors.Control
        Me.tbx_hazop_id.Enabled = False
        Me.tbx_hazop_id.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.tbx_hazop_id.Location = New System.Drawing.Point(200, 65)
        Me.tbx_hazop_id.Margin = New System.Windows.Forms.Padding(4)
        Me.tbx_hazop_id.Name = "tbx_hazop_id"
        Me.tbx_hazop_id.ReadOnly = True
        Me.tbx_hazop_id.Size = New System.Drawing.Size(148, 22)
        Me.tbx_hazop_id.TabIndex = 13
        '
        'lbl_team_members
        '
        Me.lbl_team_members.AutoSize = True
        Me.lbl_team_members.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lbl_team_members.Location = New System.Drawing.Point(45, 357)
        Me.lbl_team_members.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_team_members.Name = "lbl_team_members"
        Me.lbl_team_members.Size = New System.Drawing.Size(71, 32)
        Me.lbl_team_members.TabIndex = 22
        Me.lbl_team_members.Text = "Team" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Members"
        '
        'lbl_classification
        '
        Me.lbl_classification.AutoSize = True
        Me.lbl_classification.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lbl_classification.Location = New System.Drawing.Point(375, 65)
        Me.lbl_classification.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_classification.Name = "lbl_classification"
        Me.lbl_classification.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_classification.Size = New System.Drawing.Size(100, 16)
        Me.lbl_classification.TabIndex = 18
        Me.lbl_classification.Text = "Classification"
        '
        'lbl_drawings
        '
        Me.lbl_drawings.AutoSize = True
        Me.lbl_drawings.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lbl_drawings.Location = New System.Drawing.Point(45, 246)
        Me.lbl_drawings.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_drawings.Name = "lbl_drawings"
        Me.lbl_drawings.Size = New System.Drawing.Size(101, 16)
        Me.lbl_drawings.TabIndex = 16
        Me.lbl_drawings.Text = "Drawings and"
        '
        'lbl_description
        '
        Me.lbl_description.AutoSize = True
        Me.lbl_description.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lbl_description.Location = New System.Drawing.Point(45, 122)
        Me.lbl_description.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_description.Name = "lbl_description"
        Me.lbl_description.Size = New System.Drawing.Size(86, 16)
        Me.lbl_description.TabIndex = 14
        Me.lbl_description.Text = "Description"
        '
        'lbl_hazop_id
        '
        Me.lbl_hazop_id.AutoSize = True
        Me.lbl_hazop_id.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lbl_hazop_id.Location = New System.Drawing.Point(45, 65)
        Me.lbl_hazop_id.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_hazop_id.Name = "lbl_hazop_id"
        Me.lbl_hazop_id.Size = New System.Drawing.Size(71, 16)
        Me.lbl_hazop_id.TabIndex = 12
        Me.lbl_hazop_id.Text = "Hazop ID"
        '
        'btn_cancel
        '
        Me.btn_cancel.BackColor = System.Drawing.SystemColors.Window
        Me.btn_cancel.Location = New System.Drawing.Point(406, 565)
        Me.btn_cancel.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(112, 28)
        Me.btn_cancel.TabIndex = 27
        Me.btn_cancel.Text = "Cancel"
        Me.btn_cancel.UseVisualStyleBackColor = False
        '
        'btn_save
        '
        Me.btn_save.BackColor = System.Drawing.SystemColors.Window
        Me.btn_save.Location = New System.Drawing.Point(687, 565)
        Me.btn_save.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(112, 28)
        Me.btn_save.TabIndex = 26
        Me.btn_save.Text = "Update"
        Me.btn_save.UseVisualStyleBackColor = False
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.TabControl1.Location = New System.Drawing.Point(55, 28)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1250, 527)
        Me.TabControl1.TabIndex = 8
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Window
        Me.TabPage3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPage3.Controls.Add(Me.GroupBox1)
        Me.TabPage3.Controls.Add(Me.GroupBox7)
        Me.TabPage3.Controls.Add(Me.GroupBox6)
        Me.TabPage3.Controls.Add(Me.GroupBox5)
        Me.TabPage3.Location = New System.Drawing.Point(4, 28)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1242, 518)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Risk"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.tbx_hazop_lop)
        Me.GroupBox1.Controls.Add(Me.lbl_lop)
        Me.GroupBox1.Controls.Add(Me.tbx_hazop_sil)
        Me.GroupBox1.Controls.Add(Me.tbx_hazop_risk)
        Me.GroupBox1.Controls.Add(Me.lbl_sil)
        Me.GroupBox1.Controls.Add(Me.lbl_risk)
        Me.GroupBox1.Location = New System.Drawing.Point(413, 352)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(377, 74)
        Me.GroupBox1.TabIndex = 58
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(52, 11)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(203, 16)
        Me.Label15.TabIndex = 46
        Me.Label15.Text = "Groupbox text visible =False"
        '
        'tbx_hazop_lop
        '
        Me.tbx_hazop_lop.Location = New System.Drawing.Point(306, 30)
        Me.tbx_hazop_lop.Margin = New System.Windows.Forms.Padding(4)
        Me.tbx_hazop_lop.Name = "tbx_hazop_lop"
        Me.tbx_hazop_lop.Size = New System.Drawing.Size(60, 22)
        Me.tbx_hazop_lop.TabIndex = 45
        '
        'lbl_lop
        '
        Me.lbl_lop.AutoSize = True
        Me.lbl_lop.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lbl_lop.Location = New System.Drawing.Point(261, 36)
        Me.lbl_lop.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_lop.Name = "lbl_lop"
        Me.lbl_lop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_lop.Size = New System.Drawing.Size(36, 16)
        Me.lbl_lop.TabIndex = 44
        Me.lbl_lop.Text = "LOP"
        '
        'tbx_hazop_sil
        '
        Me.tbx_hazop_sil.Location = New System.Drawing.Point(175, 31)
        Me.tbx_hazop_sil.Margin = New System.Windows.Forms.Padding(4)
        Me.tbx_hazop_sil.Name = "tbx_hazop_sil"
        Me.tbx_hazop_sil.Size = New System.Drawing.Size(60, 22)
        Me.tbx_hazop_sil.TabIndex = 43
        '
        'tbx_hazop_risk
        '
        Me.tbx_hazop_risk.Location = New System.Drawing.Point(52, 31)
        Me.tbx_hazop_risk.Margin = New System.Windows.Forms.Padding(4)
        Me.tbx_hazop_risk.Name = "tbx_hazop_risk"
        Me.tbx_hazop_risk.Size = New System.Drawing.Size(60, 22)
        Me.tbx_hazop_risk.TabIndex = 41
        '
        'lbl_sil
        '
        Me.lbl_sil.AutoSize = True
        Me.lbl_sil.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lbl_sil.Location = New System.Drawing.Point(137, 34)
        Me.lbl_sil.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_sil.Name = "lbl_sil"
        Me.lbl_sil.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sil.Size = New System.Drawing.Size(29, 16)
        Me.lbl_sil.TabIndex = 42
        Me.lbl_sil.Text = "SIL"
        '
        'lbl_risk
        '
        Me.lbl_risk.AutoSize = True
        Me.lbl_risk.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lbl_risk.Location = New System.Drawing.Point(8, 34)
        Me.lbl_risk.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_risk.Name = "lbl_risk"
        Me.lbl_risk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_risk.Size = New System.Drawing.Size(38, 16)
        Me.lbl_risk.TabIndex = 40
        Me.lbl_risk.Text = "Risk"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label9)
        Me.GroupBox7.Controls.Add(Me.cbx_risk_ranking_env)
        Me.GroupBox7.Controls.Add(Me.Label11)
        Me.GroupBox7.Controls.Add(Me.cbx_severity_env)
        Me.GroupBox7.Controls.Add(Me.Label12)
        Me.GroupBox7.Controls.Add(Me.cbx_freq_env)
        Me.GroupBox7.Location = New System.Drawing.Point(810, 43)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(357, 247)
        Me.GroupBox7.TabIndex = 57
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "After Recommendation Implementation"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.Label9.Location = New System.Drawing.Point(18, 115)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(102, 16)
        Me.Label9.TabIndex = 56
        Me.Label9.Text = "Consequence"
        '
        'cbx_risk_ranking_env
        '
        Me.cbx_risk_ranking_env.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbx_risk_ranking_env.DropDownWidth = 300
        Me.cbx_risk_ranking_env.FormattingEnabled = True
        Me.cbx_risk_ranking_env.Location = New System.Drawing.Point(174, 183)
        Me.cbx_risk_ranking_env.Name = "cbx_risk_ranking_env"
        Me.cbx_risk_ranking_env.Size = New System.Drawing.Size(153, 24)
        Me.cbx_risk_ranking_env.TabIndex = 54
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.Label11.Location = New System.Drawing.Point(18, 51)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(79, 16)
        Me.Label11.TabIndex = 50
        Me.Label11.Text = "Likelihood"
        '
        'cbx_severity_env
        '
        Me.cbx_severity_env.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbx_severity_env.DropDownWidth = 300
        Me.cbx_severity_env.FormattingEnabled = True
        Me.cbx_severity_env.Location = New System.Drawing.Point(174, 112)
        Me.cbx_severity_env.Name = "cbx_severity_env"
        Me.cbx_severity_env.Size = New System.Drawing.Size(153, 24)
        Me.cbx_severity_env.TabIndex = 53
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.Label12.Location = New System.Drawing.Point(18, 186)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(99, 16)
        Me.Label12.TabIndex = 49
        Me.Label12.Text = "Risk Ranking"
        '
        'cbx_freq_env
        '
        Me.cbx_freq_env.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbx_freq_env.DropDownWidth = 300
        Me.cbx_freq_env.FormattingEnabled = True
        Me.cbx_freq_env.Location = New System.Drawing.Point(174, 48)
        Me.cbx_freq_env.Name = "cbx_freq_env"
        Me.cbx_freq_env.Size = New System.Drawing.Size(153, 24)
        Me.cbx_freq_env.TabIndex = 52
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label4)
        Me.GroupBox6.Controls.Add(Me.cbx_risk_ranking_assets)
        Me.GroupBox6.Controls.Add(Me.Label7)
        Me.GroupBox6.Controls.Add(Me.cbx_severity_assets)
        Me.GroupBox6.Controls.Add(Me.Label8)
        Me.GroupBox6.Controls.Add(Me.cbx_freq_assets)
        Me.GroupBox6.Location = New System.Drawing.Point(422, 43)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(357, 247)
        Me.GroupBox6.TabIndex = 56
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Before Recommendation Implementation"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.Label4.Location = New System.Drawing.Point(18, 115)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(102, 16)
        Me.Label4.TabIndex = 55
        Me.Label4.Text = "Consequence"
        '
        'cbx_risk_ranking_assets
        '
        Me.cbx_risk_ranking_assets.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbx_risk_ranking_assets.DropDownWidth = 300
        Me.cbx_risk_ranking_assets.FormattingEnabled = True
        Me.cbx_risk_ranking_assets.Location = New System.Drawing.Point(174, 183)
        Me.cbx_risk_ranking_assets.Name = "cbx_risk_ranking_assets"
        Me.cbx_risk_ranking_assets.Size = New System.Drawing.Size(153, 24)
        Me.cbx_risk_ranking_assets.TabIndex = 54
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.Label7.Location = New System.Drawing.Point(18, 51)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(79, 16)
        Me.Label7.TabIndex = 50
        Me.Label7.Text = "Likelihood"
        '
        'cbx_severity_assets
        '
        Me.cbx_severity_assets.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbx_severity_assets.DropDownWidth = 300
        Me.cbx_severity_assets.FormattingEnabled = True
        Me.cbx_severity_assets.Location = New System.Drawing.Point(174, 112)
        Me.cbx_severity_assets.Name = "cbx_severity_assets"
        Me.cbx_severity_assets.Size = New System.Drawing.Size(153, 24)
        Me.cbx_severity_assets.TabIndex = 53
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.Label8.Location = New System.Drawing.Point(18, 186)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(99, 16)
        Me.Label8.TabIndex = 49
        Me.Label8.Text = "Risk Ranking"
        '
        'cbx_freq_assets
        '
        Me.cbx_freq_assets.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbx_freq_assets.DropDownWidth = 300
        Me.cbx_freq_assets.FormattingEnabled = True
        Me.cbx_freq_assets.Location = New System.Drawing.Point(174, 48)
        Me.cbx_freq_assets.Name = "cbx_freq_assets"
        Me.cbx_freq_assets.Size = New System.Drawing.Size(153, 24)
        Me.cbx_freq_assets.TabIndex = 52
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.cbx_risk_ranking_personnel)
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Controls.Add(Me.cbx_severity_personnel)
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Controls.Add(Me.cbx_freq_personnel)
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.Location = New System.Drawing.Point(38, 43)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(357, 247)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "After Consequence"
        '
        'cbx_risk_ranking_personnel
        '
        Me.cbx_risk_ranking_personnel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbx_risk_ranking_personnel.DropDownWidth = 300
        Me.cbx_risk_ranking_personnel.FormattingEnabled = True
        Me.cbx_risk_ranking_personnel.Location = New System.Drawing.Point(174, 183)
        Me.cbx_risk_ranking_personnel.Name = "cbx_risk_ranking_personnel"
        Me.cbx_risk_ranking_personnel.Size = New System.Drawing.Size(153, 24)
        Me.cbx_risk_ranking_personnel.TabIndex = 54
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.Label6.Location = New System.Drawing.Point(18, 51)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(79, 16)
        Me.Label6.TabIndex = 50
        Me.Label6.Text = "Likelihood"
        '
        'cbx_severity_personnel
        '
        Me.cbx_severity_personnel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbx_severity_personnel.DropDownWidth = 300
        Me.cbx_severity_personnel.FormattingEnabled = True
        Me.cbx_severity_personnel.Location = New System.Drawing.Point(174, 112)
        Me.cbx_severity_personnel.Name = "cbx_severity_personnel"
        Me.cbx_severity_personnel.Size = New System.Drawing.Size(153, 24)
        Me.cbx_severity_personnel.TabIndex = 53
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.Label3.Location = New System.Drawing.Point(18, 186)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(99, 16)
        Me.Label3.TabIndex = 49
        Me.Label3.Text = "Risk Ranking"
        '
        'cbx_freq_personnel
        '
        Me.cbx_freq_personnel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbx_freq_personnel.DropDownWidth = 300
        Me.cbx_freq_personnel.FormattingEnabled = True
        Me.cbx_freq_personnel.Location = New System.Drawing.Point(174, 48)
        Me.cbx_freq_personnel.Name = "cbx_freq_personnel"
        Me.cbx_freq_personnel.Size = New System.Drawing.Size(153, 24)
        Me.cbx_freq_personnel.TabIndex = 52
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.Label5.Location = New System.Drawing.Point(18, 115)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(102, 16)
        Me.Label5.TabIndex = 48
        Me.Label5.Text = "Consequence"
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.SystemColors.Window
        Me.TabPage4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPage4.Controls.Add(Me.GroupBox3)
        Me.TabPage4.Location = New System.Drawing.Point(4, 28)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1242, 518)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Remarks"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lbl_remarks_2)
        Me.GroupBox3.Controls.Add(Me.rtbx_remarks_2)
        Me.GroupBox3.Controls.Add(Me.lbl_remarks_1)
        Me.GroupBox3.Controls.Add(Me.rtbx_remarks_1)
        Me.GroupBox3.Location = New System.Drawing.Point(35, 33)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(856, 235)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        '
        'lbl_remarks_2
        '
        Me.lbl_remarks_2.AutoSize = True
        Me.lbl_remarks_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lbl_remarks_2.Location = New System.Drawing.Point(6, 172)
        Me.lbl_remarks_2.Name = "lbl_remarks_2"
        Me.lbl_remarks_2.Size = New System.Drawing.Size(81, 16)
        Me.lbl_remarks_2.TabIndex = 8
        Me.lbl_remarks_2.Text = "Remarks 2"
        '
        'rtbx_remarks_2
        '
        Me.rtbx_remarks_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.rtbx_remarks_2.Location = New System.Drawing.Point(246, 135)
        Me.rtbx_remarks_2.Name = "rtbx_remarks_2"
        Me.rtbx_remarks_2.Size = New System.Drawing.Size(558, 80)
        Me.rtbx_remarks_2.TabIndex = 9
        Me.rtbx_remarks_2.Text = ""
        '
        'lbl_remarks_1
        '
        Me.lbl_remarks_1.AutoSize = True
        Me.lbl_remarks_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lbl_remarks_1.Location = New System.Drawing.Point(6, 58)
        Me.lbl_remarks_1.Name = "lbl_remarks_1"
        Me.lbl_remarks_1.Size = New System.Drawing.Size(81, 16)
        Me.lbl_remarks_1.TabIndex = 6
        Me.lbl_remarks_1.Text = "Remarks 1"
        '
        'rtbx_remarks_1
        '
        Me.rtbx_remarks_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.rtbx_remarks_1.Location = New System.Drawing.Point(246, 21)
        Me.rtbx_remarks_1.Name = "rtbx_remarks_1"
        Me.rtbx_remarks_1.Size = New System.Drawing.Size(558, 80)
        Me.rtbx_remarks_1.TabIndex = 7
        Me.rtbx_remarks_1.Text = ""
        '
        'ListBox7
        '
        Me.ListBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.ListBox7.FormattingEnabled = True
        Me.ListBox7.ItemHeight = 18
        Me.ListBox7.Location = New System.Drawing.Point(399, 361)
        Me.ListBox7.Margin = New System.Windows.Forms.Padding(4)
        Me.ListBox7.Name = "ListBox7"
        Me.ListBox7.Size = New System.Drawing.Size(260, 58)
        Me.ListBox7.TabIndex = 41
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.Label25.Location = New System.Drawing.Point(70, 384)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(189, 16)
        Me.Label25.TabIndex = 40
        Me.Label25.Text = "Consequence ( Monetary )"
        '
        'ListBox8
        '
        Me.ListBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.ListBox8.FormattingEnabled = True
        Me.ListBox8.ItemHeight = 18
        Me.ListBox8.Location = New System.Drawing.Point(404, 43)
        Me.ListBox8.Margin = New System.Windows.Forms.Padding(4)
        Me.ListBox8.Name = "ListBox8"
        Me.ListBox8.Size = New System.Drawing.Size(256, 58)
        Me.ListBox8.TabIndex = 31
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.Label26.Location = New System.Drawing.Point(70, 74)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(81, 16)
        Me.Label26.TabIndex = 30
        Me.Label26.Text = "Frequency"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(975, 319)
        Me.TextBox8.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(102, 23)
        Me.TextBox8.TabIndex = 39
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(975, 223)
        Me.TextBox9.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(102, 23)
        Me.TextBox9.TabIndex = 37
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(975, 138)
        Me.TextBox10.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(102, 23)
        Me.TextBox10.TabIndex = 35
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.Label27.Location = New System.Drawing.Point(908, 324)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(37, 16)
        Me.Label27.TabIndex = 38
        Me.Label27.Text = "LOP"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.Label31.Location = New System.Drawing.Point(908, 228)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label31.Size = New System.Drawing.Size(30, 16)
        Me.Label31.TabIndex = 36
        Me.Label31.Text = "SIL"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.Label32.Location = New System.Drawing.Point(908, 143)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label32.Size = New System.Drawing.Size(39, 16)
        Me.Label32.TabIndex = 34
        Me.Label32.Text = "Risk"
        '
        'ListBox9
        '
        Me.ListBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.ListBox9.FormattingEnabled = True
        Me.ListBox9.ItemHeight = 18
        Me.ListBox9.Location = New System.Drawing.Point(399, 197)
        Me.ListBox9.Margin = New System.Windows.Forms.Padding(4)
        Me.ListBox9.Name = "ListBox9"
        Me.ListBox9.Size = New System.Drawing.Size(260, 58)
        Me.ListBox9.TabIndex = 33
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.Label33.Location = New System.Drawing.Point(70, 228)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label33.Size = New System.Drawing.Size(162, 16)
        Me.Label33.TabIndex = 32
        Me.Label33.Text = "Consequence ( Injury )"
        '
        'frm_hazopid_details_edit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1360, 607)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btn_cancel)
        Me.Controls.Add(Me.btn_save)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_hazopid_details_edit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "HazopID - Edit"
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lbl_node_name_value As Label
    Friend WithEvents lbl_node_name As Label
    Friend WithEvents lbl_project_name_value As Label
    Friend WithEvents lbl_project_name As Label
    Friend WithEvents TabPage2 As TabPage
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
    Friend WithEvents rtbx_hazop_comment As RichTextBox
    Friend WithEvents rtbx_hazop_consequence As RichTextBox
    Friend WithEvents rtbx_hazop_present_control As RichTextBox
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents btn_cancel As Button
    Friend WithEvents btn_save As Button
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
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents ListBox7 As ListBox
    Friend WithEvents Label25 As Label
    Friend WithEvents ListBox8 As ListBox
    Friend WithEvents Label26 As Label
    Friend WithEvents TextBox8 As TextBox
    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents TextBox10 As TextBox
    Friend WithEvents Label27 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents ListBox9 As ListBox
    Friend WithEvents Label33 As Label
    Friend WithEvents cbx_classification As ComboBox
    Friend WithEvents cbx_hazop_parameter As ComboBox
    Friend WithEvents cbx_hazop_guide_word As ComboBox
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents lbl_remarks_2 As Label
    Friend WithEvents rtbx_remarks_2 As RichTextBox
    Friend WithEvents lbl_remarks_1 As Label
    Friend WithEvents rtbx_remarks_1 As RichTextBox
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents cbx_risk_ranking_personnel As ComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents cbx_severity_personnel As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents cbx_freq_personnel As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents cbx_risk_ranking_assets As ComboBox
    Friend WithEvents Label7 As Label
    Friend WithEvents cbx_severity_assets As ComboBox
    Friend WithEvents Label8 As Label
    Friend WithEvents cbx_freq_assets As ComboBox
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents cbx_risk_ranking_env As ComboBox
    Friend WithEvents Label11 As Label
    Friend WithEvents cbx_severity_env As ComboBox
    Friend WithEvents Label12 As Label
    Friend WithEvents cbx_freq_env As ComboBox
    Friend WithEvents tbx_item_identification As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents tbx_hazop_lop As TextBox
    Friend WithEvents lbl_lop As Label
    Friend WithEvents tbx_hazop_sil As TextBox
    Friend WithEvents tbx_hazop_risk As TextBox
    Friend WithEvents lbl_sil As Label
    Friend WithEvents lbl_risk As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label4 As Label
End Class
