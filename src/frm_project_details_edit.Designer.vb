<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_project_details_edit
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
        btn_update = New Button()
        TabPage2 = New TabPage()
        GroupBox1 = New GroupBox()
        lbl_remarks_2 = New Label()
        rtbx_remarks_2 = New RichTextBox()
        lbl_remarks_1 = New Label()
        rtbx_remarks_1 = New RichTextBox()
        TabPage1 = New TabPage()
        tbx_client_location = New TextBox()
        tbx_client_name = New TextBox()
        rtbx_project_team_members = New RichTextBox()
        tbx_project_name = New TextBox()
        tbx_plant_location = New TextBox()
        rtbx_project_desc = New RichTextBox()
        tbx_plant_name = New TextBox()
        lbl_client_location = New Label()
        lbl_client_name = New Label()
        lbl_project_name = New Label()
        lbl_project_desc = New Label()
        lbl_project_team_members = New Label()
        lbl_project_start_date = New Label()
        dtp_project_start_date = New DateTimePicker()
        lbl_plant_location = New Label()
        lbl_project_completion_date = New Label()
        lbl_plant_name = New Label()
        dtp_project_completion_date = New DateTimePicker()
        TabControl1 = New TabControl()
        TabPage2.SuspendLayout()
        GroupBox1.SuspendLayout()
        TabPage1.SuspendLayout()
        TabControl1.SuspendLayout()
        SuspendLayout()
        ' 
        ' btn_cancel
        ' 
        btn_cancel.BackColor = SystemColors.Window
        btn_cancel.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        btn_cancel.Location = New Point(484, 543)
        btn_cancel.Margin = New Padding(4, 3, 4, 3)
        btn_cancel.Name = "btn_cancel"
        btn_cancel.Size = New Size(88, 27)
        btn_cancel.TabIndex = 17
        btn_cancel.Text = "Cancel"
        btn_cancel.UseVisualStyleBackColor = False
        ' 
        ' btn_update
        ' 
        btn_update.BackColor = SystemColors.Window
        btn_update.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        btn_update.Location = New Point(764, 543)
        btn_update.Margin = New Padding(4, 3, 4, 3)
        btn_update.Name = "btn_update"
        btn_update.Size = New Size(88, 27)
        btn_update.TabIndex = 18
        btn_update.Text = "Update"
        btn_update.UseVisualStyleBackColor = False
        ' 
        ' TabPage2
        ' 
        TabPage2.BackColor = Color.White
        TabPage2.BorderStyle = BorderStyle.Fixed3D
        TabPage2.Controls.Add(GroupBox1)
        TabPage2.Location = New Point(4, 25)
        TabPage2.Margin = New Padding(4, 3, 4, 3)
        TabPage2.Name = "TabPage2"
        TabPage2.Padding = New Padding(4, 3, 4, 3)
        TabPage2.Size = New Size(1242, 481)
        TabPage2.TabIndex = 1
        TabPage2.Text = "Remarks"
        ' 
        ' GroupBox1
        ' 
        GroupBox1.BackColor = Color.White
        GroupBox1.Controls.Add(lbl_remarks_2)
        GroupBox1.Controls.Add(rtbx_remarks_2)
        GroupBox1.Controls.Add(lbl_remarks_1)
        GroupBox1.Controls.Add(rtbx_remarks_1)
        GroupBox1.Location = New Point(26, 29)
        GroupBox1.Margin = New Padding(4, 3, 4, 3)
        GroupBox1.Name = "GroupBox1"
        GroupBox1.Padding = New Padding(4, 3, 4, 3)
        GroupBox1.Size = New Size(999, 271)
        GroupBox1.TabIndex = 0
        GroupBox1.TabStop = False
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
        rtbx_remarks_2.BackColor = Color.White
        rtbx_remarks_2.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        rtbx_remarks_2.Location = New Point(287, 156)
        rtbx_remarks_2.Margin = New Padding(4, 3, 4, 3)
        rtbx_remarks_2.Name = "rtbx_remarks_2"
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
        rtbx_remarks_1.BackColor = Color.White
        rtbx_remarks_1.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        rtbx_remarks_1.Location = New Point(287, 24)
        rtbx_remarks_1.Margin = New Padding(4, 3, 4, 3)
        rtbx_remarks_1.Name = "rtbx_remarks_1"
        rtbx_remarks_1.Size = New Size(650, 92)
        rtbx_remarks_1.TabIndex = 7
        rtbx_remarks_1.Text = ""
        ' 
        ' TabPage1
        ' 
        TabPage1.BackColor = Color.White
        TabPage1.BorderStyle = BorderStyle.Fixed3D
        TabPage1.Controls.Add(tbx_client_location)
        TabPage1.Controls.Add(tbx_client_name)
        TabPage1.Controls.Add(rtbx_project_team_members)
        TabPage1.Controls.Add(tbx_project_name)
        TabPage1.Controls.Add(tbx_plant_location)
        TabPage1.Controls.Add(rtbx_project_desc)
        TabPage1.Controls.Add(tbx_plant_name)
        TabPage1.Controls.Add(lbl_client_location)
        TabPage1.Controls.Add(lbl_client_name)
        TabPage1.Controls.Add(lbl_project_name)
        TabPage1.Controls.Add(lbl_project_desc)
        TabPage1.Controls.Add(lbl_project_team_members)
        TabPage1.Controls.Add(lbl_project_start_date)
        TabPage1.Controls.Add(dtp_project_start_date)
        TabPage1.Controls.Add(lbl_plant_location)
        TabPage1.Controls.Add(lbl_project_completion_date)
        TabPage1.Controls.Add(lbl_plant_name)
        TabPage1.Controls.Add(dtp_project_completion_date)
        TabPage1.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        TabPage1.Location = New Point(4, 25)
        TabPage1.Margin = New Padding(4, 3, 4, 3)
        TabPage1.Name = "TabPage1"
        TabPage1.Padding = New Padding(4, 3, 4, 3)
        TabPage1.Size = New Size(1242, 481)
        TabPage1.TabIndex = 0
        TabPage1.Text = "Project"
        ' 
        ' tbx_client_location
        ' 
        tbx_client_location.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        tbx_client_location.Location = New Point(910, 205)
        tbx_client_location.Margin = New Padding(4, 3, 4, 3)
        tbx_client_location.Name = "tbx_client_location"
        tbx_client_location.Size = New Size(178, 22)
        tbx_client_location.TabIndex = 20
        ' 
        ' tbx_client_name
        ' 
        tbx_client_name.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        tbx_client_name.Location = New Point(438, 205)
        tbx_client_name.Margin = New Padding(4, 3, 4, 3)
        tbx_client_name.Name = "tbx_client_name"
        tbx_client_name.Size = New Size(178, 22)
        tbx_client_name.TabIndex = 18
        ' 
        ' rtbx_project_team_members
        ' 
        rtbx_project_team_members.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        rtbx_project_team_members.Location = New Point(438, 338)
        rtbx_project_team_members.Margin = New Padding(4, 3, 4, 3)
        rtbx_project_team_members.Name = "rtbx_project_team_members"
        rtbx_project_team_members.Size = New Size(650, 65)
        rtbx_project_team_members.TabIndex = 11
        rtbx_project_team_members.Text = ""
        ' 
        ' tbx_project_name
        ' 
        tbx_project_name.BackColor = SystemColors.Control
        tbx_project_name.Enabled = False
        tbx_project_name.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        tbx_project_name.Location = New Point(438, 22)
        tbx_project_name.Margin = New Padding(4, 3, 4, 3)
        tbx_project_name.Name = "tbx_project_name"
        tbx_project_name.ReadOnly = True
        tbx_project_name.Size = New Size(178, 22)
        tbx_project_name.TabIndex = 4
        ' 
        ' tbx_plant_location
        ' 
        tbx_plant_location.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        tbx_plant_location.Location = New Point(910, 279)
        tbx_plant_location.Margin = New Padding(4, 3, 4, 3)
        tbx_plant_location.Name = "tbx_plant_location"
        tbx_plant_location.Size = New Size(178, 22)
        tbx_plant_location.TabIndex = 9
        ' 
        ' rtbx_project_desc
        ' 
        rtbx_project_desc.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        rtbx_project_desc.Location = New Point(438, 75)
        rtbx_project_desc.Margin = New Padding(4, 3, 4, 3)
        rtbx_project_desc.Name = "rtbx_project_desc"
        rtbx_project_desc.Size = New Size(650, 92)
        rtbx_project_desc.TabIndex = 5
        rtbx_project_desc.Text = ""
        ' 
        ' tbx_plant_name
        ' 
        tbx_plant_name.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        tbx_plant_name.Location = New Point(438, 279)
        tbx_plant_name.Margin = New Padding(4, 3, 4, 3)
        tbx_plant_name.Name = "tbx_plant_name"
        tbx_plant_name.Size = New Size(178, 22)
        tbx_plant_name.TabIndex = 7
        ' 
        ' lbl_client_location
        ' 
        lbl_client_location.AutoSize = True
        lbl_client_location.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        lbl_client_location.Location = New Point(736, 208)
        lbl_client_location.Margin = New Padding(4, 0, 4, 0)
        lbl_client_location.Name = "lbl_client_location"
        lbl_client_location.Size = New Size(109, 16)
        lbl_client_location.TabIndex = 19
        lbl_client_location.Text = "Client Location"
        ' 
        ' lbl_client_name
        ' 
        lbl_client_name.AutoSize = True
        lbl_client_name.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        lbl_client_name.Location = New Point(235, 208)
        lbl_client_name.Margin = New Padding(4, 0, 4, 0)
        lbl_client_name.Name = "lbl_client_name"
        lbl_client_name.Size = New Size(91, 16)
        lbl_client_name.TabIndex = 17
        lbl_client_name.Text = "Client Name"
        ' 
        ' lbl_project_name
        ' 
        lbl_project_name.AutoSize = True
        lbl_project_name.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        lbl_project_name.Location = New Point(235, 25)
        lbl_project_name.Margin = New Padding(4, 0, 4, 0)
        lbl_project_name.Name = "lbl_project_name"
        lbl_project_name.Size = New Size(101, 16)
        lbl_project_name.TabIndex = 1
        lbl_project_name.Text = "Project Name"
        ' 
        ' lbl_project_desc
        ' 
        lbl_project_desc.AutoSize = True
        lbl_project_desc.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        lbl_project_desc.Location = New Point(235, 99)
        lbl_project_desc.Margin = New Padding(4, 0, 4, 0)
        lbl_project_desc.Name = "lbl_project_desc"
        lbl_project_desc.Size = New Size(139, 16)
        lbl_project_desc.TabIndex = 2
        lbl_project_desc.Text = "Project Description"
        ' 
        ' lbl_project_team_members
        ' 
        lbl_project_team_members.AutoSize = True
        lbl_project_team_members.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        lbl_project_team_members.Location = New Point(235, 363)
        lbl_project_team_members.Margin = New Padding(4, 0, 4, 0)
        lbl_project_team_members.Name = "lbl_project_team_members"
        lbl_project_team_members.Size = New Size(115, 16)
        lbl_project_team_members.TabIndex = 10
        lbl_project_team_members.Text = "Team Members"
        ' 
        ' lbl_project_start_date
        ' 
        lbl_project_start_date.AutoSize = True
        lbl_project_start_date.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        lbl_project_start_date.Location = New Point(235, 439)
        lbl_project_start_date.Margin = New Padding(4, 0, 4, 0)
        lbl_project_start_date.Name = "lbl_project_start_date"
        lbl_project_start_date.Size = New Size(76, 16)
        lbl_project_start_date.TabIndex = 12
        lbl_project_start_date.Text = "Start Date"
        ' 
        ' dtp_project_start_date
        ' 
        dtp_project_start_date.CustomFormat = "dd/MM/yyyy"
        dtp_project_start_date.Format = DateTimePickerFormat.Custom
        dtp_project_start_date.Location = New Point(438, 434)
        dtp_project_start_date.Margin = New Padding(4, 3, 4, 3)
        dtp_project_start_date.Name = "dtp_project_start_date"
        dtp_project_start_date.Size = New Size(178, 22)
        dtp_project_start_date.TabIndex = 14
        ' 
        ' lbl_plant_location
        ' 
        lbl_plant_location.AutoSize = True
        lbl_plant_location.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        lbl_plant_location.Location = New Point(736, 282)
        lbl_plant_location.Margin = New Padding(4, 0, 4, 0)
        lbl_plant_location.Name = "lbl_plant_location"
        lbl_plant_location.Size = New Size(105, 16)
        lbl_plant_location.TabIndex = 8
        lbl_plant_location.Text = "Plant Location"
        ' 
        ' lbl_project_completion_date
        ' 
        lbl_project_completion_date.AutoSize = True
        lbl_project_completion_date.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        lbl_project_completion_date.Location = New Point(736, 439)
        lbl_project_completion_date.Margin = New Padding(4, 0, 4, 0)
        lbl_project_completion_date.Name = "lbl_project_completion_date"
        lbl_project_completion_date.Size = New Size(122, 16)
        lbl_project_completion_date.TabIndex = 15
        lbl_project_completion_date.Text = "Completion Date"
        ' 
        ' lbl_plant_name
        ' 
        lbl_plant_name.AutoSize = True
        lbl_plant_name.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        lbl_plant_name.Location = New Point(235, 282)
        lbl_plant_name.Margin = New Padding(4, 0, 4, 0)
        lbl_plant_name.Name = "lbl_plant_name"
        lbl_plant_name.Size = New Size(87, 16)
        lbl_plant_name.TabIndex = 6
        lbl_plant_name.Text = "Plant Name"
        ' 
        ' dtp_project_completion_date
        ' 
        dtp_project_completion_date.CustomFormat = "dd/MM/yyyy"
        dtp_project_completion_date.Format = DateTimePickerFormat.Custom
        dtp_project_completion_date.Location = New Point(910, 434)
        dtp_project_completion_date.Margin = New Padding(4, 3, 4, 3)
        dtp_project_completion_date.Name = "dtp_project_completion_date"
        dtp_project_completion_date.Size = New Size(178, 22)
        dtp_project_completion_date.TabIndex = 16
        ' 
        ' TabControl1
        ' 
        TabControl1.Controls.Add(TabPage1)
        TabControl1.Controls.Add(TabPage2)
        TabControl1.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        TabControl1.Location = New Point(13, 12)
        TabControl1.Margin = New Padding(4, 3, 4, 3)
        TabControl1.Name = "TabControl1"
        TabControl1.SelectedIndex = 0
        TabControl1.Size = New Size(1250, 510)
        TabControl1.TabIndex = 23
        ' 
        ' frm_project_details_edit
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        BackColor = Color.White
        ClientSize = New Size(1360, 607)
        Controls.Add(btn_update)
        Controls.Add(TabControl1)
        Controls.Add(btn_cancel)
        FormBorderStyle = FormBorderStyle.Fixed3D
        Margin = New Padding(4, 3, 4, 3)
        MaximizeBox = False
        Name = "frm_project_details_edit"
        StartPosition = FormStartPosition.CenterScreen
        Text = "Project - Edit"
        TabPage2.ResumeLayout(False)
        GroupBox1.ResumeLayout(False)
        GroupBox1.PerformLayout()
        TabPage1.ResumeLayout(False)
        TabPage1.PerformLayout()
        TabControl1.ResumeLayout(False)
        ResumeLayout(False)
    End Sub

    Friend WithEvents btn_cancel As Button
    Friend WithEvents btn_update As Button
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents lbl_remarks_2 As Label
    Friend WithEvents rtbx_remarks_2 As RichTextBox
    Friend WithEvents lbl_remarks_1 As Label
    Friend WithEvents rtbx_remarks_1 As RichTextBox
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents tbx_client_location As TextBox
    Friend WithEvents tbx_client_name As TextBox
    Friend WithEvents rtbx_project_team_members As RichTextBox
    Friend WithEvents tbx_project_name As TextBox
    Friend WithEvents tbx_plant_location As TextBox
    Friend WithEvents rtbx_project_desc As RichTextBox
    Friend WithEvents tbx_plant_name As TextBox
    Friend WithEvents lbl_client_location As Label
    Friend WithEvents lbl_client_name As Label
    Friend WithEvents lbl_project_name As Label
    Friend WithEvents lbl_project_desc As Label
    Friend WithEvents lbl_project_team_members As Label
    Friend WithEvents lbl_project_start_date As Label
    Friend WithEvents dtp_project_start_date As DateTimePicker
    Friend WithEvents lbl_plant_location As Label
    Friend WithEvents lbl_project_completion_date As Label
    Friend WithEvents lbl_plant_name As Label
    Friend WithEvents dtp_project_completion_date As DateTimePicker
    Friend WithEvents TabControl1 As TabControl
End Class
