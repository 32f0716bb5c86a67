<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_project_add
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
        Me.lbl_project_name = New System.Windows.Forms.Label()
        Me.lbl_project_desc = New System.Windows.Forms.Label()
        Me.tbx_project_name = New System.Windows.Forms.TextBox()
        Me.rtbx_project_desc = New System.Windows.Forms.RichTextBox()
        Me.tbx_plant_name = New System.Windows.Forms.TextBox()
        Me.lbl_plant_name = New System.Windows.Forms.Label()
        Me.tbx_plant_location = New System.Windows.Forms.TextBox()
        Me.lbl_plant_location = New System.Windows.Forms.Label()
        Me.rtbx_project_team_members = New System.Windows.Forms.RichTextBox()
        Me.lbl_project_team_members = New System.Windows.Forms.Label()
        Me.lbl_project_start_date = New System.Windows.Forms.Label()
        Me.dtp_project_start_date = New System.Windows.Forms.DateTimePicker()
        Me.dtp_project_completion_date = New System.Windows.Forms.DateTimePicker()
        Me.lbl_project_completion_date = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.tbx_client_location = New System.Windows.Forms.TextBox()
        Me.lbl_client_location = New System.Windows.Forms.Label()
        Me.lbl_client_name = New System.Windows.Forms.Label()
        Me.tbx_client_name = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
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
        'lbl_project_name
        '
        Me.lbl_project_name.AutoSize = True
        Me.lbl_project_name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lbl_project_name.Location = New System.Drawing.Point(238, 25)
        Me.lbl_project_name.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_project_name.Name = "lbl_project_name"
        Me.lbl_project_name.Size = New System.Drawing.Size(101, 16)
        Me.lbl_project_name.TabIndex = 1
        Me.lbl_project_name.Text = "Project Name"
        '
        'lbl_project_desc
        '
        Me.lbl_project_desc.AutoSize = True
        Me.lbl_project_desc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lbl_project_desc.Location = New System.Drawing.Point(238, 107)
        Me.lbl_project_desc.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_project_desc.Name = "lbl_project_desc"
        Me.lbl_project_desc.Size = New System.Drawing.Size(139, 16)
        Me.lbl_project_desc.TabIndex = 2
        Me.lbl_project_desc.Text = "Project Description"
        '
        'tbx_project_name
        '
        Me.tbx_project_name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.tbx_project_name.Location = New System.Drawing.Point(416, 22)
        Me.tbx_project_name.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tbx_project_name.Name = "tbx_project_name"
        Me.tbx_project_name.Size = New System.Drawing.Size(178, 22)
        Me.tbx_project_name.TabIndex = 4
        '
        'rtbx_project_desc
        '
        Me.rtbx_project_desc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.rtbx_project_desc.Location = New System.Drawing.Point(416, 70)
        Me.rtbx_project_desc.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.rtbx_project_desc.Name = "rtbx_project_desc"
        Me.rtbx_project_desc.Size = New System.Drawing.Size(650, 92)
        Me.rtbx_project_desc.TabIndex = 5
        Me.rtbx_project_desc.Text = ""
        '
        'tbx_plant_name
        '
        Me.tbx_plant_name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.tbx_plant_name.Location = New System.Drawing.Point(416, 250)
        Me.tbx_plant_name.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tbx_plant_name.Name = "tbx_plant_name"
        Me.tbx_plant_name.Size = New System.Drawing.Size(178, 22)
        Me.tbx_plant_name.TabIndex = 7
        '
        'lbl_plant_name
        '
        Me.lbl_plant_name.AutoSize = True
        Me.lbl_plant_name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lbl_plant_name.Location = New System.Drawing.Point(238, 250)
        Me.lbl_plant_name.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_plant_name.Name = "lbl_plant_name"
        Me.lbl_plant_name.Size = New System.Drawing.Size(87, 16)
        Me.lbl_plant_name.TabIndex = 6
        Me.lbl_plant_name.Text = "Plant Name"
        '
        'tbx_plant_location
        '
        Me.tbx_plant_location.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.tbx_plant_location.Location = New System.Drawing.Point(889, 250)
        Me.tbx_plant_location.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tbx_plant_location.Name = "tbx_plant_location"
        Me.tbx_plant_location.Size = New System.Drawing.Size(178, 22)
        Me.tbx_plant_location.TabIndex = 9
        '
        'lbl_plant_location
        '
        Me.lbl_plant_location.AutoSize = True
        Me.lbl_plant_location.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lbl_plant_location.Location = New System.Drawing.Point(723, 250)
        Me.lbl_plant_location.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_plant_location.Name = "lbl_plant_location"
        Me.lbl_plant_location.Size = New System.Drawing.Size(105, 16)
        Me.lbl_plant_location.TabIndex = 8
        Me.lbl_plant_location.Text = "Plant Location"
        '
        'rtbx_project_team_members
        '
        Me.rtbx_project_team_members.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.rtbx_project_team_members.Location = New System.Drawing.Point(416, 305)
        Me.rtbx_project_team_members.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.rtbx_project_team_members.Name = "rtbx_project_team_members"
        Me.rtbx_project_team_members.Size = New System.Drawing.Size(650, 65)
        Me.rtbx_project_team_members.TabIndex = 11
        Me.rtbx_project_team_members.Text = ""
        '
        'lbl_project_team_members
        '
        Me.lbl_project_team_members.AutoSize = True
        Me.lbl_project_team_members.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lbl_project_team_members.Location = New System.Drawing.Point(238, 319)
        Me.lbl_project_team_members.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_project_team_members.Name = "lbl_project_team_members"
        Me.lbl_project_team_members.Size = New System.Drawing.Size(115, 16)
        Me.lbl_project_team_members.TabIndex = 10
        Me.lbl_project_team_members.Text = "Team Members"
        '
        'lbl_project_start_date
        '
        Me.lbl_project_start_date.AutoSize = True
        Me.lbl_project_start_date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lbl_project_start_date.Location = New System.Drawing.Point(238, 405)
        Me.lbl_project_start_date.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_project_start_date.Name = "lbl_project_start_date"
        Me.lbl_project_start_date.Size = New System.Drawing.Size(76, 16)
        Me.lbl_project_start_date.TabIndex = 12
        Me.lbl_project_start_date.Text = "Start Date"
        '
        'dtp_project_start_date
        '
        Me.dtp_project_start_date.CustomFormat = "dd/MM/yyyy"
        Me.dtp_project_start_date.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_project_start_date.Location = New System.Drawing.Point(416, 405)
        Me.dtp_project_start_date.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dtp_project_start_date.Name = "dtp_project_start_date"
        Me.dtp_project_start_date.Size = New System.Drawing.Size(178, 22)
        Me.dtp_project_start_date.TabIndex = 14
        '
        'dtp_project_completion_date
        '
        Me.dtp_project_completion_date.CustomFormat = "dd/MM/yyyy"
        Me.dtp_project_completion_date.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_project_completion_date.Location = New System.Drawing.Point(889, 405)
        Me.dtp_project_completion_date.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dtp_project_completion_date.Name = "dtp_project_completion_date"
        Me.dtp_project_completion_date.Size = New System.Drawing.Size(178, 22)
        Me.dtp_project_completion_date.TabIndex = 16
        '
        'lbl_project_completion_date
        '
        Me.lbl_project_completion_date.AutoSize = True
        Me.lbl_project_completion_date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lbl_project_completion_date.Location = New System.Drawing.Point(710, 405)
        Me.lbl_project_completion_date.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_project_completion_date.Name = "lbl_project_completion_date"
        Me.lbl_project_completion_date.Size = New System.Drawing.Size(122, 16)
        Me.lbl_project_completion_date.TabIndex = 15
        Me.lbl_project_completion_date.Text = "Completion Date"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.TabControl1.Location = New System.Drawing.Point(40, 12)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1250, 560)
        Me.TabControl1.TabIndex = 22
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.Button2)
        Me.TabPage1.Controls.Add(Me.tbx_client_location)
        Me.TabPage1.Controls.Add(Me.lbl_client_location)
        Me.TabPage1.Controls.Add(Me.lbl_client_name)
        Me.TabPage1.Controls.Add(Me.tbx_client_name)
        Me.TabPage1.Controls.Add(Me.lbl_project_name)
        Me.TabPage1.Controls.Add(Me.rtbx_project_team_members)
        Me.TabPage1.Controls.Add(Me.lbl_project_desc)
        Me.TabPage1.Controls.Add(Me.lbl_project_team_members)
        Me.TabPage1.Controls.Add(Me.lbl_project_start_date)
        Me.TabPage1.Controls.Add(Me.tbx_project_name)
        Me.TabPage1.Controls.Add(Me.tbx_plant_location)
        Me.TabPage1.Controls.Add(Me.dtp_project_start_date)
        Me.TabPage1.Controls.Add(Me.rtbx_project_desc)
        Me.TabPage1.Controls.Add(Me.lbl_plant_location)
        Me.TabPage1.Controls.Add(Me.lbl_project_completion_date)
        Me.TabPage1.Controls.Add(Me.lbl_plant_name)
        Me.TabPage1.Controls.Add(Me.tbx_plant_name)
        Me.TabPage1.Controls.Add(Me.dtp_project_completion_date)
        Me.TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TabPage1.Size = New System.Drawing.Size(1242, 531)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Project"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Window
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.Button1.Location = New System.Drawing.Point(393, 488)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(88, 27)
        Me.Button1.TabIndex = 25
        Me.Button1.Text = "Save"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.Window
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.Button2.Location = New System.Drawing.Point(654, 488)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(88, 27)
        Me.Button2.TabIndex = 24
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'tbx_client_location
        '
        Me.tbx_client_location.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.tbx_client_location.Location = New System.Drawing.Point(888, 185)
        Me.tbx_client_location.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tbx_client_location.Name = "tbx_client_location"
        Me.tbx_client_location.Size = New System.Drawing.Size(178, 22)
        Me.tbx_client_location.TabIndex = 20
        '
        'lbl_client_location
        '
        Me.lbl_client_location.AutoSize = True
        Me.lbl_client_location.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lbl_client_location.Location = New System.Drawing.Point(723, 185)
        Me.lbl_client_location.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_client_location.Name = "lbl_client_location"
        Me.lbl_client_location.Size = New System.Drawing.Size(109, 16)
        Me.lbl_client_location.TabIndex = 19
        Me.lbl_client_location.Text = "Client Location"
        '
        'lbl_client_name
        '
        Me.lbl_client_name.AutoSize = True
        Me.lbl_client_name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lbl_client_name.Location = New System.Drawing.Point(238, 185)
        Me.lbl_client_name.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_client_name.Name = "lbl_client_name"
        Me.lbl_client_name.Size = New System.Drawing.Size(91, 16)
        Me.lbl_client_name.TabIndex = 17
        Me.lbl_client_name.Text = "Client Name"
        '
        'tbx_client_name
        '
        Me.tbx_client_name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.tbx_client_name.Location = New System.Drawing.Point(416, 185)
        Me.tbx_client_name.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tbx_client_name.Name = "tbx_client_name"
        Me.tbx_client_name.Size = New System.Drawing.Size(178, 22)
        Me.tbx_client_name.TabIndex = 18
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TabPage2.Size = New System.Drawing.Size(1242, 531)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Remarks"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lbl_remarks_2)
        Me.GroupBox1.Controls.Add(Me.rtbx_remarks_2)
        Me.GroupBox1.Controls.Add(Me.lbl_remarks_1)
        Me.GroupBox1.Controls.Add(Me.rtbx_remarks_1)
        Me.GroupBox1.Location = New System.Drawing.Point(26, 29)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.GroupBox1.Size = New System.Drawing.Size(999, 271)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'lbl_remarks_2
        '
        Me.lbl_remarks_2.AutoSize = True
        Me.lbl_remarks_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lbl_remarks_2.Location = New System.Drawing.Point(7, 198)
        Me.lbl_remarks_2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_remarks_2.Name = "lbl_remarks_2"
        Me.lbl_remarks_2.Size = New System.Drawing.Size(81, 16)
        Me.lbl_remarks_2.TabIndex = 8
        Me.lbl_remarks_2.Text = "Remarks 2"
        '
        'rtbx_remarks_2
        '
        Me.rtbx_remarks_2.BackColor = System.Drawing.Color.White
        Me.rtbx_remarks_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.rtbx_remarks_2.Location = New System.Drawing.Point(287, 156)
        Me.rtbx_remarks_2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.rtbx_remarks_2.Name = "rtbx_remarks_2"
        Me.rtbx_remarks_2.Size = New System.Drawing.Size(650, 92)
        Me.rtbx_remarks_2.TabIndex = 9
        Me.rtbx_remarks_2.Text = ""
        '
        'lbl_remarks_1
        '
        Me.lbl_remarks_1.AutoSize = True
        Me.lbl_remarks_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.lbl_remarks_1.Location = New System.Drawing.Point(7, 67)
        Me.lbl_remarks_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_remarks_1.Name = "lbl_remarks_1"
        Me.lbl_remarks_1.Size = New System.Drawing.Size(81, 16)
        Me.lbl_remarks_1.TabIndex = 6
        Me.lbl_remarks_1.Text = "Remarks 1"
        '
        'rtbx_remarks_1
        '
        Me.rtbx_remarks_1.BackColor = System.Drawing.Color.White
        Me.rtbx_remarks_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.rtbx_remarks_1.Location = New System.Drawing.Point(287, 24)
        Me.rtbx_remarks_1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.rtbx_remarks_1.Name = "rtbx_remarks_1"
        Me.rtbx_remarks_1.Size = New System.Drawing.Size(650, 92)
        Me.rtbx_remarks_1.TabIndex = 7
        Me.rtbx_remarks_1.Text = ""
        '
        'frm_project_add
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1332, 556)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MaximizeBox = False
        Me.Name = "frm_project_add"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Project - Create"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lbl_project_name As Label
    Friend WithEvents lbl_project_desc As Label
    Friend WithEvents tbx_project_name As TextBox
    Friend WithEvents rtbx_project_desc As RichTextBox
    Friend WithEvents tbx_plant_name As TextBox
    Friend WithEvents lbl_plant_name As Label
    Friend WithEvents tbx_plant_location As TextBox
    Friend WithEvents lbl_plant_location As Label
    Friend WithEvents rtbx_project_team_members As RichTextBox
    Friend WithEvents lbl_project_team_members As Label
    Friend WithEvents lbl_project_start_date As Label
    Friend WithEvents dtp_project_start_date As DateTimePicker
    Friend WithEvents dtp_project_completion_date As DateTimePicker
    Friend WithEvents lbl_project_completion_date As Label
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents tbx_client_location As TextBox
    Friend WithEvents lbl_client_location As Label
    Friend WithEvents lbl_client_name As Label
    Friend WithEvents tbx_client_name As TextBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents lbl_remarks_1 As Label
    Friend WithEvents rtbx_remarks_1 As RichTextBox
    Friend WithEvents lbl_remarks_2 As Label
    Friend WithEvents rtbx_remarks_2 As RichTextBox
    Friend WithEvents Button2 As Button
    Friend WithEvents Button1 As Button
End Class
