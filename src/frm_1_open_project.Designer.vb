<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_1_open_project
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
        Me.tvw_projects = New System.Windows.Forms.TreeView()
        Me.SuspendLayout()
        '
        'tvw_projects
        '
        Me.tvw_projects.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvw_projects.HideSelection = False
        Me.tvw_projects.Location = New System.Drawing.Point(0, 0)
        Me.tvw_projects.Name = "tvw_projects"
        Me.tvw_projects.Size = New System.Drawing.Size(800, 450)
        Me.tvw_projects.TabIndex = 0
        '
        'frm_1_open_project
        '
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.tvw_projects)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.Name = "frm_1_open_project"
        Me.Text = "Open Project"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tvw_projects As TreeView
End Class
