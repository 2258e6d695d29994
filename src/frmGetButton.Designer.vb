<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGetButton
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
        Me.lblGetButtonInstructions = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblGetButtonInstructions
        '
        Me.lblGetButtonInstructions.BackColor = System.Drawing.Color.Transparent
        Me.lblGetButtonInstructions.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGetButtonInstructions.Location = New System.Drawing.Point(24, 9)
        Me.lblGetButtonInstructions.Name = "lblGetButtonInstructions"
        Me.lblGetButtonInstructions.Size = New System.Drawing.Size(241, 46)
        Me.lblGetButtonInstructions.TabIndex = 0
        Me.lblGetButtonInstructions.Text = "Press any button on your mouse to use that button for Flip 3D."
        Me.lblGetButtonInstructions.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmGetButton
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.background2
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(292, 68)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblGetButtonInstructions)
        Me.DoubleBuffered = True
        Me.Name = "frmGetButton"
        Me.Text = "Click a button or wait 10 seconds"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblGetButtonInstructions As System.Windows.Forms.Label
End Class
