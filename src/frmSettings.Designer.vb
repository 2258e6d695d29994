<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnFlipButton = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'btnFlipButton
        '
        Me.btnFlipButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnFlipButton.Name = "btnFlipButton"
        Me.btnFlipButton.Text = "Choose the Flip 3D button"
        '
        'frmSettings
        '
        Me.Controls.Add(Me.btnFlipButton)
        Me.Name = "frmSettings"
        Me.Text = "Flip 3D Settings"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnFlipButton As System.Windows.Forms.Button
End Class
