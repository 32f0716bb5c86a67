<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_node_add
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
        Me.lbl_node_name = New System.Windows.Forms.Label()
        Me.lbl_node_desc = New System.Windows.Forms.Label()
        Me.tbx_node_name = New System.Windows.Forms.TextBox()
        Me.rtbx_node_desc = New System.Windows.Forms.RichTextBox()
        Me.rtbx_node_design_intent = New System.Windows.Forms.RichTextBox()
        Me.lbl_node_team_members = New System.Windows.Forms.Label()
        Me.lbl_node_start_date = New System.Windows.Forms.Label()
        Me.dtp_node_start_date = New System.Windows.Forms.DateTimePicker()
        Me.dtp_node_completion_date = New System.Windows.Forms.DateTimePicker()
        Me.lbl_node_completion_date = New System.Windows.Forms.Label()
        Me.btn_cancel = New System.Windows.Forms.Button()
        Me.rtbx_node_team_members = New System.Windows.Forms.RichTextBox()
        Me.lbl_node_design_intent = New System.Windows.Forms.Label()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl_dwg_and_doc = New System.Windows.Forms.Label()
        Me.rtbx_node_dwg_and_doc = New System.Windows.Forms.RichTextBox()
        Me.tbx_node_project_name = New System.Windows.Forms.TextBox()
        Me.lbl_node_project_name = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.rtbx_node_remarks_2 = New System.Windows.Forms.RichTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.rtbx_node_remarks_1 = New System.Windows.Forms.RichTextBox()
        Me.lbl_remarks_2 = New System.Windows.Forms.Label()
        Me.rtbx_remarks_2 = New System.Windows.Forms.RichTextBox()
        Me.lbl_remarks_1 = New System.Windows.Forms.Label()
        Me.rtbx_remarks_1 = New System.Windows.Forms.RichTextBox()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_node_name
        '
        Me.lbl_node_name.AutoSize = True
        Me.lbl_node_name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lbl_node_name.Location = New System.Drawing.Point(215, 37)
        Me.lbl_node_name.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_node_name.Name = "lbl_node_name"
        Me.lbl_node_name.Size = New System.Drawing.Size(90, 16)
        Me.lbl_node_name.TabIndex = 1
        Me.lbl_node_name.Text = "Node Name"
        '
        'lbl_node_desc
        '
        Me.lbl_node_desc.AutoSize = True
        Me.lbl_node_desc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lbl_node_desc.Location = New System.Drawing.Point(215, 107)
        Me.lbl_node_desc.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_node_desc.Name = "lbl_node_desc"
        Me.lbl_node_desc.Size = New System.Drawing.Size(128, 16)
        Me.lbl_node_desc.TabIndex = 2
        Me.lbl_node_desc.Text = "Node Description"
        '
        'tbx_node_name
        '
        Me.tbx_node_name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.tbx_node_name.Location = New System.Drawing.Point(368, 34)
        Me.tbx_node_name.Margin = New System.Windows.Forms.Padding(4)
        Me.tbx_node_name.Name = "tbx_node_name"
        Me.tbx_node_name.Size = New System.Drawing.Size(153, 22)
        Me.tbx_node_name.TabIndex = 4
        '
        'rtbx_node_desc
        '
        Me.rtbx_node_desc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.rtbx_node_desc.Location = New System.Drawing.Point(368, 87)
        Me.rtbx_node_desc.Margin = New System.Windows.Forms.Padding(4)
        Me.rtbx_node_desc.Name = "rtbx_node_desc"
        Me.rtbx_node_desc.Size = New System.Drawing.Size(553, 60)
        Me.rtbx_node_desc.TabIndex = 5
        Me.rtbx_node_desc.Text = ""
        '
        'rtbx_node_design_intent
        '
        Me.rtbx_node_design_intent.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.rtbx_node_design_intent.Location = New System.Drawing.Point(368, 171)
        Me.rtbx_node_design_intent.Margin = New System.Windows.Forms.Padding(4)
        Me.rtbx_node_design_intent.Name = "rtbx_node_design_intent"
        Me.rtbx_node_design_intent.Size = New System.Drawing.Size(553, 60)
        Me.rtbx_node_design_intent.TabIndex = 11
        Me.rtbx_node_design_intent.Text = ""
        '
        'lbl_node_team_members
        '
        Me.lbl_node_team_members.AutoSize = True
        Me.lbl_node_team_members.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lbl_node_team_members.Location = New System.Drawing.Point(215, 364)
        Me.lbl_node_team_members.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_node_team_members.Name = "lbl_node_team_members"
        Me.lbl_node_team_members.Size = New System.Drawing.Size(115, 16)
        Me.lbl_node_team_members.TabIndex = 10
        Me.lbl_node_team_members.Text = "Team Members"
        '
        'lbl_node_start_date
        '
        Me.lbl_node_start_date.AutoSize = True
        Me.lbl_node_start_date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lbl_node_start_date.Location = New System.Drawing.Point(215, 428)
        Me.lbl_node_start_date.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_node_start_date.Name = "lbl_node_start_date"
        Me.lbl_node_start_date.Size = New System.Drawing.Size(76, 16)
        Me.lbl_node_start_date.TabIndex = 12
        Me.lbl_node_start_date.Text = "Start Date"
        '
        'dtp_node_start_date
        '
        Me.dtp_node_start_date.CustomFormat = "dd/MM/yyyy"
        Me.dtp_node_start_date.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_node_start_date.Location = New System.Drawing.Point(368, 423)
        Me.dtp_node_start_date.Margin = New System.Windows.Forms.Padding(4)
        Me.dtp_node_start_date.Name = "dtp_node_start_date"
        Me.dtp_node_start_date.Size = New System.Drawing.Size(153, 22)
        Me.dtp_node_start_date.TabIndex = 14
        '
        'dtp_node_completion_date
        '
        Me.dtp_node_completion_date.CustomFormat = "dd/MM/yyyy"
        Me.dtp_node_completion_date.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_node_completion_date.Location = New System.Drawing.Point(768, 423)
        Me.dtp_node_completion_date.Margin = New System.Windows.Forms.Padding(4)
        Me.dtp_node_completion_date.Name = "dtp_node_completion_date"
        Me.dtp_node_completion_date.Size = New System.Drawing.Size(153, 22)
        Me.dtp_node_completion_date.TabIndex = 16
        '
        'lbl_node_completion_date
        '
        Me.lbl_node_completion_date.AutoSize = True
        Me.lbl_node_completion_date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lbl_node_completion_date.Location = New System.Drawing.Point(620, 428)
        Me.lbl_node_completion_date.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_node_completion_date.Name = "lbl_node_completion_date"
        Me.lbl_node_completion_date.Size = New System.Drawing.Size(122, 16)
        Me.lbl_node_completion_date.TabIndex = 15
        Me.lbl_node_completion_date.Text = "Completion Date"
        '
        'btn_cancel
        '
        Me.btn_cancel.BackColor = System.Drawing.SystemColors.Window
        Me.btn_cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.btn_cancel.Location = New System.Drawing.Point(482, 583)
        Me.btn_cancel.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(112, 28)
        Me.btn_cancel.TabIndex = 17
        Me.btn_cancel.Text = "Cancel"
        Me.btn_cancel.UseVisualStyleBackColor = False
        '
        'rtbx_node_team_members
        '
        Me.rtbx_node_team_members.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.rtbx_node_team_members.Location = New System.Drawing.Point(368, 334)
        Me.rtbx_node_team_members.Margin = New System.Windows.Forms.Padding(4)
        Me.rtbx_node_team_members.Name = "rtbx_node_team_members"
        Me.rtbx_node_team_members.Size = New System.Drawing.Size(553, 60)
        Me.rtbx_node_team_members.TabIndex = 19
        Me.rtbx_node_team_members.Text = ""
        '
        'lbl_node_design_intent
        '
        Me.lbl_node_design_intent.AutoSize = True
        Me.lbl_node_design_intent.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lbl_node_design_intent.Location = New System.Drawing.Point(215, 194)
        Me.lbl_node_design_intent.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_node_design_intent.Name = "lbl_node_design_intent"
        Me.lbl_node_design_intent.Size = New System.Drawing.Size(97, 16)
        Me.lbl_node_design_intent.TabIndex = 18
        Me.lbl_node_design_intent.Text = "Design Intent"
        '
        'btn_save
        '
        Me.btn_save.BackColor = System.Drawing.SystemColors.Window
        Me.btn_save.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.btn_save.Location = New System.Drawing.Point(757, 583)
        Me.btn_save.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(112, 28)
        Me.btn_save.TabIndex = 20
        Me.btn_save.Text = "Save"
        Me.btn_save.UseVisualStyleBackColor = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(40, 25)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1250, 538)
        Me.TabControl1.TabIndex = 24
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.lbl_dwg_and_doc)
        Me.TabPage1.Controls.Add(Me.rtbx_node_dwg_and_doc)
        Me.TabPage1.Controls.Add(Me.tbx_node_project_name)
        Me.TabPage1.Controls.Add(Me.lbl_node_project_name)
        Me.TabPage1.Controls.Add(Me.lbl_node_name)
        Me.TabPage1.Controls.Add(Me.lbl_node_desc)
        Me.TabPage1.Controls.Add(Me.tbx_node_name)
        Me.TabPage1.Controls.Add(Me.rtbx_node_desc)
        Me.TabPage1.Controls.Add(Me.lbl_node_team_members)
        Me.TabPage1.Controls.Add(Me.rtbx_node_team_members)
        Me.TabPage1.Controls.Add(Me.dtp_node_completion_date)
        Me.TabPage1.Controls.Add(Me.rtbx_node_design_intent)
        Me.TabPage1.Controls.Add(Me.lbl_node_completion_date)
        Me.TabPage1.Controls.Add(Me.lbl_node_design_intent)
        Me.TabPage1.Controls.Add(Me.lbl_node_start_date)
        Me.TabPage1.Controls.Add(Me.dtp_node_start_date)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Size = New System.Drawing.Size(1242, 509)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Node"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.Label1.Location = New System.Drawing.Point(215, 291)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 16)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "Documents"
        '
        'lbl_dwg_and_doc
        '
        Me.lbl_dwg_and_doc.AutoSize = True
        Me.lbl_dwg_and_doc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lbl_dwg_and_doc.Location = New System.Drawing.Point(215, 268)
        Me.lbl_dwg_and_doc.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_dwg_and_doc.Name = "lbl_dwg_and_doc"
        Me.lbl_dwg_and_doc.Size = New System.Drawing.Size(101, 16)
        Me.lbl_dwg_and_doc.TabIndex = 24
        Me.lbl_dwg_and_doc.Text = "Drawings and"
        '
        'rtbx_node_dwg_and_doc
        '
        Me.rtbx_node_dwg_and_doc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.rtbx_node_dwg_and_doc.Location = New System.Drawing.Point(368, 252)
        Me.rtbx_node_dwg_and_doc.Margin = New System.Windows.Forms.Padding(4)
        Me.rtbx_node_dwg_and_doc.Name = "rtbx_node_dwg_and_doc"
        Me.rtbx_node_dwg_and_doc.Size = New System.Drawing.Size(553, 60)
        Me.rtbx_node_dwg_and_doc.TabIndex = 25
        Me.rtbx_node_dwg_and_doc.Text = ""
        '
        'tbx_node_project_name
        '
        Me.tbx_node_project_name.BackColor = System.Drawing.SystemColors.Control
        Me.tbx_node_project_name.Enabled = False
        Me.tbx_node_project_name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.tbx_node_project_name.Location = New System.Drawing.Point(773, 37)
        Me.tbx_node_project_name.Name = "tbx_node_project_name"
        Me.tbx_node_project_name.ReadOnly = True
        Me.tbx_node_project_name.Size = New System.Drawing.Size(153, 22)
        Me.tbx_node_project_name.TabIndex = 23
        '
        'lbl_node_project_name
        '
        Me.lbl_node_project_name.AutoSize = True
        Me.lbl_node_project_name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lbl_node_project_name.Location = New System.Drawing.Point(620, 37)
        Me.lbl_node_project_name.Name = "lbl_node_project_name"
        Me.lbl_node_project_name.Size = New System.Drawing.Size(101, 16)
        Me.lbl_node_project_name.TabIndex = 22
        Me.lbl_node_project_name.Text = "Project Name"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Window
        Me.TabPage2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Size = New System.Drawing.Size(1242, 509)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Remarks"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.rtbx_node_remarks_2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.rtbx_node_remarks_1)
        Me.GroupBox1.Location = New System.Drawing.Point(75, 25)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(856, 235)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.Label2.Location = New System.Drawing.Point(6, 172)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 16)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Remarks 2"
        '
        'rtbx_node_remarks_2
        '
        Me.rtbx_node_remarks_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.rtbx_node_remarks_2.Location = New System.Drawing.Point(246, 135)
        Me.rtbx_node_remarks_2.Name = "rtbx_node_remarks_2"
        Me.rtbx_node_remarks_2.Size = New System.Drawing.Size(558, 80)
        Me.rtbx_node_remarks_2.TabIndex = 9
        Me.rtbx_node_remarks_2.Text = ""
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.Label3.Location = New System.Drawing.Point(6, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 16)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Remarks 1"
        '
        'rtbx_node_remarks_1
        '
        Me.rtbx_node_remarks_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.rtbx_node_remarks_1.Location = New System.Drawing.Point(246, 21)
        Me.rtbx_node_remarks_1.Name = "rtbx_node_remarks_1"
        Me.rtbx_node_remarks_1.Size = New System.Drawing.Size(558, 80)
        Me.rtbx_node_remarks_1.TabIndex = 7
        Me.rtbx_node_remarks_1.Text = ""
        '
        'lbl_remarks_2
        '
        Me.lbl_remarks_2.AutoSize = True
        Me.lbl_remarks_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lbl_remarks_2.Location = New System.Drawing.Point(6, 172)
        Me.lbl_remarks_2.Name = "lbl_remarks_2"
        Me.lbl_remarks_2.Size = New System.Drawing.Size(82, 16)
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
        Me.lbl_remarks_1.Size = New System.Drawing.Size(82, 16)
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
        'frm_node_add
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1360, 651)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btn_save)
        Me.Controls.Add(Me.btn_cancel)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "frm_node_add"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Node - Add"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_node_name As Label
    Friend WithEvents lbl_node_desc As Label
    Friend WithEvents tbx_node_name As TextBox
    Friend WithEvents rtbx_node_desc As RichTextBox
    Friend WithEvents rtbx_node_design_intent As RichTextBox
    Friend WithEvents lbl_node_team_members As Label
    Friend WithEvents lbl_node_start_date As Label
    Friend WithEvents dtp_node_start_date As DateTimePicker
    Friend WithEvents dtp_node_completion_date As DateTimePicker
    Friend WithEvents lbl_node_completion_date As Label
    Friend WithEvents btn_cancel As Button
    Friend WithEvents rtbx_node_team_members As RichTextBox
    Friend WithEvents lbl_node_design_intent As Label
    Friend WithEvents btn_save As Button
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents tbx_node_project_name As TextBox
    Friend WithEvents lbl_node_project_name As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents lbl_dwg_and_doc As Label
    Friend WithEvents rtbx_node_dwg_and_doc As RichTextBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label2 As Label
    Friend WithEvents rtbx_node_remarks_2 As RichTextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents rtbx_node_remarks_1 As RichTextBox
    Friend WithEvents lbl_remarks_2 As Label
    Friend WithEvents rtbx_remarks_2 As RichTextBox
    Friend WithEvents lbl_remarks_1 As Label
    Friend WithEvents rtbx_remarks_1 As RichTextBox
End Class
