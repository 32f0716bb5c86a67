<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_login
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_login))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tbx_email_address = New System.Windows.Forms.TextBox()
        Me.tbx_session_code = New System.Windows.Forms.TextBox()
        Me.btn_log_in = New System.Windows.Forms.Button()
        Me.btn_cancel = New System.Windows.Forms.Button()
        Me.btn_generate_code = New System.Windows.Forms.Button()
        Me.tbx_verification_code = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(109, 90)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Email Address"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(109, 144)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 17)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Session Code"
        '
        'tbx_email_address
        '
        Me.tbx_email_address.Location = New System.Drawing.Point(260, 88)
        Me.tbx_email_address.Name = "tbx_email_address"
        Me.tbx_email_address.Size = New System.Drawing.Size(202, 25)
        Me.tbx_email_address.TabIndex = 21
        '
        'tbx_session_code
        '
        Me.tbx_session_code.Location = New System.Drawing.Point(260, 136)
        Me.tbx_session_code.Name = "tbx_session_code"
        Me.tbx_session_code.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tbx_session_code.Size = New System.Drawing.Size(202, 25)
        Me.tbx_session_code.TabIndex = 22
        '
        'btn_log_in
        '
        Me.btn_log_in.Location = New System.Drawing.Point(275, 300)
        Me.btn_log_in.Name = "btn_log_in"
        Me.btn_log_in.Size = New System.Drawing.Size(75, 31)
        Me.btn_log_in.TabIndex = 25
        Me.btn_log_in.Text = "Log In"
        Me.btn_log_in.UseVisualStyleBackColor = True
        '
        'btn_cancel
        '
        Me.btn_cancel.Location = New System.Drawing.Point(420, 300)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(75, 31)
        Me.btn_cancel.TabIndex = 26
        Me.btn_cancel.Text = "Cancel"
        Me.btn_cancel.UseVisualStyleBackColor = True
        '
        'btn_generate_code
        '
        Me.btn_generate_code.Location = New System.Drawing.Point(109, 300)
        Me.btn_generate_code.Name = "btn_generate_code"
        Me.btn_generate_code.Size = New System.Drawing.Size(114, 31)
        Me.btn_generate_code.TabIndex = 23
        Me.btn_generate_code.Text = "Generate Code"
        Me.btn_generate_code.UseVisualStyleBackColor = True
        '
        'tbx_verification_code
        '
        Me.tbx_verification_code.Location = New System.Drawing.Point(260, 188)
        Me.tbx_verification_code.Name = "tbx_verification_code"
        Me.tbx_verification_code.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tbx_verification_code.Size = New System.Drawing.Size(202, 25)
        Me.tbx_verification_code.TabIndex = 24
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(109, 196)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(114, 17)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Verification Code"
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(502, 358)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowTemplate.Height = 25
        Me.DataGridView1.Size = New System.Drawing.Size(62, 25)
        Me.DataGridView1.TabIndex = 9
        Me.DataGridView1.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(95, 235)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(411, 17)
        Me.Label4.TabIndex = 27
        Me.Label4.Text = "Please Wait while Verification Code is getting generated ............."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(95, 264)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(396, 17)
        Me.Label5.TabIndex = 28
        Me.Label5.Text = "Please Wait while Verification Code is getting verified ............."
        '
        'frm_login
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(605, 410)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.tbx_verification_code)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btn_generate_code)
        Me.Controls.Add(Me.btn_cancel)
        Me.Controls.Add(Me.btn_log_in)
        Me.Controls.Add(Me.tbx_session_code)
        Me.Controls.Add(Me.tbx_email_address)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frm_login"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PHAMaster- Hazop Software - Login Screen"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents tbx_email_address As TextBox
    Friend WithEvents tbx_session_code As TextBox
    Friend WithEvents btn_log_in As Button
    Friend WithEvents btn_cancel As Button
    Friend WithEvents btn_generate_code As Button
    Friend WithEvents tbx_verification_code As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
End Class
