<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Formularz
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'Formularz
        '
        Me.ClientSize = New System.Drawing.Size(284, 262)
        Me.Name = "Formularz"
        Me.Text = "Formularz"
        Me.ResumeLayout(False)

    End Sub

End Class
