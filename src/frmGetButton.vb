''' <summary>
''' Shows the form, returns the integer read from the MouseHook, then shows a wait message for half
''' a second before hiding the form.
''' </summary>
Public Class frmGetButton
    Dim M As New MouseHook
    Public Function GetButton() As Integer
        lblGetButtonInstructions.Text = "Press any button on your mouse to use that button for Flip 3D."
        Me.Visible = True
        GetButton = M.GetButtonFromMouse
        lblGetButtonInstructions.Text = "Please wait..."

        Dim d As Date = Now
        Do
            ' DoEvents lets the form repaint the changed label and keep handling messages during
            ' the busy-wait.
            Application.DoEvents()
        Loop Until Now >= d.AddSeconds(0.5)
        Me.Visible = False
    End Function
End Class
