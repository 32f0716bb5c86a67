<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_node_details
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
        Label1 = New Label()
        lbl_dwg_and_doc = New Label()
        rtbx_node_dwg_and_doc = New RichTextBox()
        tbx_node_project_name = New TextBox()
        lbl_node_project_name = New Label()
        lbl_node_name = New Label()
        lbl_node_desc = New Label()
        tbx_node_name = New TextBox()
        rtbx_node_desc = New RichTextBox()
        lbl_node_team_members = New Label()
        rtbx_node_team_members = New RichTextBox()
        dtp_node_completion_date = New DateTimePicker()
        rtbx_node_design_intent = New RichTextBox()
        lbl_node_completion_date = New Label()
        lbl_node_design_intent = New Label()
        lbl_node_start_date = New Label()
        dtp_node_start_date = New DateTimePicker()
        TabPage2 = New TabPage()
        GroupBox1 = New GroupBox()
        Label2 = New Label()
        rtbx_node_remarks_2 = New RichTextBox()
        Label3 = New Label()
        rtbx_node_remarks_1 = New RichTextBox()
        TabControl1.SuspendLayout()
        TabPage1.SuspendLayout()
        TabPage2.SuspendLayout()
        GroupBox1.SuspendLayout()
        SuspendLayout()
        ' 
        ' btn_cancel
        ' 
        btn_cancel.BackColor = SystemColors.Window
        btn_cancel.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        btn_cancel.Location = New Point(576, 583)
        btn_cancel.Margin = New Padding(4)
        btn_cancel.Name = "btn_cancel"
        btn_cancel.Size = New Size(112, 28)
        btn_cancel.TabIndex = 26
        btn_cancel.Text = "Cancel"
        btn_cancel.UseVisualStyleBackColor = False
        ' 
        ' TabControl1
        ' 
        TabControl1.Controls.Add(TabPage1)
        TabControl1.Controls.Add(TabPage2)
        TabControl1.Location = New Point(40, 25)
        TabControl1.Margin = New Padding(4)
        TabControl1.Name = "TabControl1"
        TabControl1.SelectedIndex = 0
        TabControl1.Size = New Size(1250, 550)
        TabControl1.TabIndex = 27
        ' 
        ' TabPage1
        ' 
        TabPage1.BackColor = SystemColors.Window
        TabPage1.BorderStyle = BorderStyle.Fixed3D
        TabPage1.Controls.Add(Label1)
        TabPage1.Controls.Add(lbl_dwg_and_doc)
        TabPage1.Controls.Add(rtbx_node_dwg_and_doc)
        TabPage1.Controls.Add(tbx_node_project_name)
        TabPage1.Controls.Add(lbl_node_project_name)
        TabPage1.Controls.Add(lbl_node_name)
        TabPage1.Controls.Add(lbl_node_desc)
        TabPage1.Controls.Add(tbx_node_name)
        TabPage1.Controls.Add(rtbx_node_desc)
        TabPage1.Controls.Add(lbl_node_team_members)
        TabPage1.Controls.Add(rtbx_node_team_members)
        TabPage1.Controls.Add(dtp_node_completion_date)
        TabPage1.Controls.Add(rtbx_node_design_intent)
        TabPage1.Controls.Add(lbl_node_completion_date)
        TabPage1.Controls.Add(lbl_node_design_intent)
        TabPage1.Controls.Add(lbl_node_start_date)
        TabPage1.Controls.Add(dtp_node_start_date)
        TabPage1.Location = New Point(4, 25)
        TabPage1.Margin = New Padding(4)
        TabPage1.Name = "TabPage1"
        TabPage1.Padding = New Padding(4)
        TabPage1.Size = New Size(1242, 521)
        TabPage1.TabIndex = 0
        TabPage1.Text = "Node"
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        Label1.Location = New Point(215, 281)
        Label1.Margin = New Padding(4, 0, 4, 0)
        Label1.Name = "Label1"
        Label1.Size = New Size(84, 16)
        Label1.TabIndex = 26
        Label1.Text = "Documents"
        ' 
        ' lbl_dwg_and_doc
        ' 
        lbl_dwg_and_doc.AutoSize = True
        lbl_dwg_and_doc.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        lbl_dwg_and_doc.Location = New Point(215, 258)
        lbl_dwg_and_doc.Margin = New Padding(4, 0, 4, 0)
        lbl_dwg_and_doc.Name = "lbl_dwg_and_doc"
        lbl_dwg_and_doc.Size = New Size(101, 16)
        lbl_dwg_and_doc.TabIndex = 24
        lbl_dwg_and_doc.Text = "Drawings and"
        ' 
        ' rtbx_node_dwg_and_doc
        ' 
        rtbx_node_dwg_and_doc.BackColor = SystemColors.Control
        rtbx_node_dwg_and_doc.Enabled = False
        rtbx_node_dwg_and_doc.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        rtbx_node_dwg_and_doc.Location = New Point(368, 242)
        rtbx_node_dwg_and_doc.Margin = New Padding(4)
        rtbx_node_dwg_and_doc.Name = "rtbx_node_dwg_and_doc"
        rtbx_node_dwg_and_doc.ReadOnly = True
        rtbx_node_dwg_and_doc.Size = New Size(553, 60)
        rtbx_node_dwg_and_doc.TabIndex = 25
        rtbx_node_dwg_and_doc.Text = ""
        ' 
        ' tbx_node_project_name
        ' 
        tbx_node_project_name.BackColor = SystemColors.Control
        tbx_node_project_name.Enabled = False
        tbx_node_project_name.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        tbx_node_project_name.Location = New Point(768, 27)
        tbx_node_project_name.Name = "tbx_node_project_name"
        tbx_node_project_name.ReadOnly = True
        tbx_node_project_name.Size = New Size(153, 22)
        tbx_node_project_name.TabIndex = 23
        ' 
        ' lbl_node_project_name
        ' 
        lbl_node_project_name.AutoSize = True
        lbl_node_project_name.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        lbl_node_project_name.Location = New Point(620, 27)
        lbl_node_project_name.Name = "lbl_node_project_name"
        lbl_node_project_name.Size = New Size(101, 16)
        lbl_node_project_name.TabIndex = 22
        lbl_node_project_name.Text = "Project Name"
        ' 
        ' lbl_node_name
        ' 
        lbl_node_name.AutoSize = True
        lbl_node_name.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        lbl_node_name.Location = New Point(215, 27)
        lbl_node_name.Margin = New Padding(4, 0, 4, 0)
        lbl_node_name.Name = "lbl_node_name"
        lbl_node_name.Size = New Size(90, 16)
        lbl_node_name.TabIndex = 1
        lbl_node_name.Text = "Node Name"
        ' 
        ' lbl_node_desc
        ' 
        lbl_node_desc.AutoSize = True
        lbl_node_desc.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        lbl_node_desc.Location = New Point(215, 97)
        lbl_node_desc.Margin = New Padding(4, 0, 4, 0)
        lbl_node_desc.Name = "lbl_node_desc"
        lbl_node_desc.Size = New Size(128, 16)
        lbl_node_desc.TabIndex = 2
        lbl_node_desc.Text = "Node Description"
        ' 
        ' tbx_node_name
        ' 
        tbx_node_name.BackColor = SystemColors.Control
        tbx_node_name.Enabled = False
        tbx_node_name.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        tbx_node_name.Location = New Point(368, 24)
        tbx_node_name.Margin = New Padding(4)
        tbx_node_name.Name = "tbx_node_name"
        tbx_node_name.ReadOnly = True
        tbx_node_name.Size = New Size(153, 22)
        tbx_node_name.TabIndex = 4
        ' 
        ' rtbx_node_desc
        ' 
        rtbx_node_desc.BackColor = SystemColors.Control
        rtbx_node_desc.Enabled = False
        rtbx_node_desc.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        rtbx_node_desc.Location = New Point(368, 77)
        rtbx_node_desc.Margin = New Padding(4)
        rtbx_node_desc.Name = "rtbx_node_desc"
        rtbx_node_desc.ReadOnly = True
        rtbx_node_desc.Size = New Size(553, 60)
        rtbx_node_desc.TabIndex = 5
        rtbx_node_desc.Text = ""
        ' 
        ' lbl_node_team_members
        ' 
        lbl_node_team_members.AutoSize = True
        lbl_node_team_members.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        lbl_node_team_members.Location = New Point(215, 354)
        lbl_node_team_members.Margin = New Padding(4, 0, 4, 0)
        lbl_node_team_members.Name = "lbl_node_team_members"
        lbl_node_team_members.Size = New Size(115, 16)
        lbl_node_team_members.TabIndex = 10
        lbl_node_team_members.Text = "Team Members"
        ' 
        ' rtbx_node_team_members
        ' 
        rtbx_node_team_members.BackColor = SystemColors.Control
        rtbx_node_team_members.Enabled = False
        rtbx_node_team_members.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        rtbx_node_team_members.Location = New Point(368, 324)
        rtbx_node_team_members.Margin = New Padding(4)
        rtbx_node_team_members.Name = "rtbx_node_team_members"
        rtbx_node_team_members.ReadOnly = True
        rtbx_node_team_members.Size = New Size(553, 60)
        rtbx_node_team_members.TabIndex = 19
        rtbx_node_team_members.Text = ""
        ' 
        ' dtp_node_completion_date
        ' 
        dtp_node_completion_date.CustomFormat = "dd/MM/yyyy"
        dtp_node_completion_date.Enabled = False
        dtp_node_completion_date.Format = DateTimePickerFormat.Custom
        dtp_node_completion_date.Location = New Point(768, 417)
        dtp_node_completion_date.Margin = New Padding(4)
        dtp_node_completion_date.Name = "dtp_node_completion_date"
        dtp_node_completion_date.Size = New Size(153, 22)
        dtp_node_completion_date.TabIndex = 16
        ' 
        ' rtbx_node_design_intent
        ' 
        rtbx_node_design_intent.BackColor = SystemColors.Control
        rtbx_node_design_intent.Enabled = False
        rtbx_node_design_intent.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        rtbx_node_design_intent.Location = New Point(368, 161)
        rtbx_node_design_intent.Margin = New Padding(4)
        rtbx_node_design_intent.Name = "rtbx_node_design_intent"
        rtbx_node_design_intent.ReadOnly = True
        rtbx_node_design_intent.Size = New Size(553, 60)
        rtbx_node_design_intent.TabIndex = 11
        rtbx_node_design_intent.Text = ""
        ' 
        ' lbl_node_completion_date
        ' 
        lbl_node_completion_date.AutoSize = True
        lbl_node_completion_date.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        lbl_node_completion_date.Location = New Point(620, 422)
        lbl_node_completion_date.Margin = New Padding(4, 0, 4, 0)
        lbl_node_completion_date.Name = "lbl_node_completion_date"
        lbl_node_completion_date.Size = New Size(122, 16)
        lbl_node_completion_date.TabIndex = 15
        lbl_node_completion_date.Text = "Completion Date"
        ' 
        ' lbl_node_design_intent
        ' 
        lbl_node_design_intent.AutoSize = True
        lbl_node_design_intent.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        lbl_node_design_intent.Location = New Point(215, 184)
        lbl_node_design_intent.Margin = New Padding(4, 0, 4, 0)
        lbl_node_design_intent.Name = "lbl_node_design_intent"
        lbl_node_design_intent.Size = New Size(97, 16)
        lbl_node_design_intent.TabIndex = 18
        lbl_node_design_intent.Text = "Design Intent"
        ' 
        ' lbl_node_start_date
        ' 
        lbl_node_start_date.AutoSize = True
        lbl_node_start_date.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        lbl_node_start_date.Location = New Point(215, 422)
        lbl_node_start_date.Margin = New Padding(4, 0, 4, 0)
        lbl_node_start_date.Name = "lbl_node_start_date"
        lbl_node_start_date.Size = New Size(76, 16)
        lbl_node_start_date.TabIndex = 12
        lbl_node_start_date.Text = "Start Date"
        ' 
        ' dtp_node_start_date
        ' 
        dtp_node_start_date.CustomFormat = "dd/MM/yyyy"
        dtp_node_start_date.Enabled = False
        dtp_node_start_date.Format = DateTimePickerFormat.Custom
        dtp_node_start_date.Location = New Point(368, 417)
        dtp_node_start_date.Margin = New Padding(4)
        dtp_node_start_date.Name = "dtp_node_start_date"
        dtp_node_start_date.Size = New Size(153, 22)
        dtp_node_start_date.TabIndex = 14
        ' 
        ' TabPage2
        ' 
        TabPage2.BackColor = SystemColors.Window
        TabPage2.BorderStyle = BorderStyle.Fixed3D
        TabPage2.Controls.Add(GroupBox1)
        TabPage2.Location = New Point(4, 25)
        TabPage2.Margin = New Padding(4)
        TabPage2.Name = "TabPage2"
        TabPage2.Padding = New Padding(4)
        TabPage2.Size = New Size(1242, 521)
        TabPage2.TabIndex = 1
        TabPage2.Text = "Remarks"
        ' 
        ' GroupBox1
        ' 
        GroupBox1.Controls.Add(Label2)
        GroupBox1.Controls.Add(rtbx_node_remarks_2)
        GroupBox1.Controls.Add(Label3)
        GroupBox1.Controls.Add(rtbx_node_remarks_1)
        GroupBox1.Location = New Point(75, 25)
        GroupBox1.Name = "GroupBox1"
        GroupBox1.Size = New Size(856, 235)
        GroupBox1.TabIndex = 1
        GroupBox1.TabStop = False
        ' 
        ' Label2
        ' 
        Label2.AutoSize = True
        Label2.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        Label2.Location = New Point(6, 172)
        Label2.Name = "Label2"
        Label2.Size = New Size(81, 16)
        Label2.TabIndex = 8
        Label2.Text = "Remarks 2"
        ' 
        ' rtbx_node_remarks_2
        ' 
        rtbx_node_remarks_2.BackColor = SystemColors.Control
        rtbx_node_remarks_2.Enabled = False
        rtbx_node_remarks_2.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        rtbx_node_remarks_2.Location = New Point(246, 135)
        rtbx_node_remarks_2.Name = "rtbx_node_remarks_2"
        rtbx_node_remarks_2.ReadOnly = True
        rtbx_node_remarks_2.Size = New Size(558, 80)
        rtbx_node_remarks_2.TabIndex = 9
        rtbx_node_remarks_2.Text = ""
        ' 
        ' Label3
        ' 
        Label3.AutoSize = True
        Label3.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        Label3.Location = New Point(6, 58)
        Label3.Name = "Label3"
        Label3.Size = New Size(81, 16)
        Label3.TabIndex = 6
        Label3.Text = "Remarks 1"
        ' 
        ' rtbx_node_remarks_1
        ' 
        rtbx_node_remarks_1.BackColor = SystemColors.Control
        rtbx_node_remarks_1.Enabled = False
        rtbx_node_remarks_1.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        rtbx_node_remarks_1.Location = New Point(246, 21)
        rtbx_node_remarks_1.Name = "rtbx_node_remarks_1"
        rtbx_node_remarks_1.ReadOnly = True
        rtbx_node_remarks_1.Size = New Size(558, 80)
        rtbx_node_remarks_1.TabIndex = 7
        rtbx_node_remarks_1.Text = ""
        ' 
        ' frm_node_details
        ' 
        AutoScaleDimensions = New SizeF(9F, 16F)
        AutoScaleMode = AutoScaleMode.Font
        BackColor = SystemColors.Window
        ClientSize = New Size(1360, 636)
        Controls.Add(TabControl1)
        Controls.Add(btn_cancel)
        Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        FormBorderStyle = FormBorderStyle.FixedSingle
        Margin = New Padding(4)
        MaximizeBox = False
        Name = "frm_node_details"
        StartPosition = FormStartPosition.CenterScreen
        Text = "Node - Details"
        TabControl1.ResumeLayout(False)
        TabPage1.ResumeLayout(False)
        TabPage1.PerformLayout()
        TabPage2.ResumeLayout(False)
        GroupBox1.ResumeLayout(False)
        GroupBox1.PerformLayout()
        ResumeLayout(False)
    End Sub

    Friend WithEvents btn_cancel As Button
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents Label1 As Label
    Friend WithEvents lbl_dwg_and_doc As Label
    Friend WithEvents rtbx_node_dwg_and_doc As RichTextBox
    Friend WithEvents tbx_node_project_name As TextBox
    Friend WithEvents lbl_node_project_name As Label
    Friend WithEvents lbl_node_name As Label
    Friend WithEvents lbl_node_desc As Label
    Friend WithEvents tbx_node_name As TextBox
    Friend WithEvents rtbx_node_desc As RichTextBox
    Friend WithEvents lbl_node_team_members As Label
    Friend WithEvents rtbx_node_team_members As RichTextBox
    Friend WithEvents dtp_node_completion_date As DateTimePicker
    Friend WithEvents rtbx_node_design_intent As RichTextBox
    Friend WithEvents lbl_node_completion_date As Label
    Friend WithEvents lbl_node_design_intent As Label
    Friend WithEvents lbl_node_start_date As Label
    Friend WithEvents dtp_node_start_date As DateTimePicker
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label2 As Label
    Friend WithEvents rtbx_node_remarks_2 As RichTextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents rtbx_node_remarks_1 As RichTextBox
End Class
