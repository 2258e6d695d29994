''' <summary>
''' Chooses the trigger button again. The hook is paused while frmGetButton.GetButton runs, and a
''' zero result keeps the old FlipButton. The label then shows the button's enum name.
''' </summary>
Public Class frmSettings
    Dim M As New MouseHook

    Private Sub btnFlipButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFlipButton.Click
        M.Stop()
        Dim b As Integer = My.Forms.frmGetButton.GetButton
        If b <> 0 Then M.FlipButton = b
        btnFlipButton.Text = "Flip 3D button: " & CType(M.FlipButton, MouseButtons).ToString
        M.Start()
    End Sub
End Class
