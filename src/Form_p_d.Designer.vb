<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form_p_d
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
        SuspendLayout()
        ' 
        ' Form_p_d
        ' 
        AutoScaleDimensions = New SizeF(9F, 16F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(1244, 611)
        Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
        Margin = New Padding(4, 3, 4, 3)
        Name = "Form_p_d"
        Text = "Form_p_d"
        ResumeLayout(False)
    End Sub

End Class
