''' <summary>
''' Checks that GetButton returns 0 when no button is pressed. End to end, it runs the program under
''' mono, has xdotool click in the settings window, and expects the process to print the rundll32
''' command line.
''' </summary>
Public Class Tests
    <Fact>
    Public Sub GetButtonWithNoPressReturnsZero()
        Assert.Equal(0, New frmGetButton().GetButton())
    End Sub

    <Fact>
    Public Sub ChosenButtonOpensFlip3D()
        Dim p = Process.Start(New ProcessStartInfo("mono", GetType(MouseHook).Assembly.Location) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Process.Start("xdotool", "search --sync --name ""Flip 3D Settings"" mousemove --window %1 9 9 click 1 sleep 2 click 9 sleep 2 click 8 click 9 sleep 1").WaitForExit()
        p.Kill()
        Assert.Equal("rundll32 DwmApi #105" & vbLf, p.StandardOutput.ReadToEnd)
    End Sub
End Class
