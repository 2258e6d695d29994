''' <summary>
''' Installs a mouse hook for all threads and, on each button-down message, either records the
''' button for a pending capture or, if it matches FlipButton, runs rundll32 and swallows the click.
''' Start and Stop add and remove the hook. GetButtonFromMouse sets Getting, hooks, and pumps
''' messages until MouseProc stores a button in Pressed or ten seconds pass, then unhooks. Getting
''' and Pressed are the state that loop shares with the callback.
''' </summary>
Public Class MouseHook
    Delegate Function HookProc(ByVal nCode As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As Integer
    Declare Function SetWindowsHookEx Lib "user32" Alias "SetWindowsHookExA" (ByVal idHook As Integer, ByVal lpfn As HookProc, ByVal hMod As IntPtr, ByVal dwThreadId As Integer) As IntPtr
    Declare Function CallNextHookEx Lib "user32" (ByVal hHook As IntPtr, ByVal nCode As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As Integer
    Declare Function UnhookWindowsHookEx Lib "user32" (ByVal hHook As IntPtr) As Boolean
    Public FlipButton As Integer
    ''' <summary>
    ''' Proc keeps the delegate reachable while the hook is installed, so the garbage collector
    ''' cannot free it while native code still calls it.
    ''' </summary>
    Dim Hook As IntPtr, Proc As HookProc, Getting As Boolean, Pressed As Integer

    Public Sub Start()
        Proc = AddressOf MouseProc
        Hook = SetWindowsHookEx(14, Proc, Marshal.GetHINSTANCE(GetType(MouseHook).Module), 0)
    End Sub

    Public Sub [Stop]()
        UnhookWindowsHookEx(Hook)
    End Sub

    Public Function GetButtonFromMouse() As Integer
        Pressed = 0
        Getting = True
        Start()
        Dim d As Date = Now
        Do
            ' DoEvents keeps messages flowing so the hook callback can run on this thread; on
            ' timeout Pressed stays 0.
            Application.DoEvents()
        Loop Until Pressed <> 0 OrElse Now >= d.AddSeconds(10)
        [Stop]()
        Getting = False
        Return Pressed
    End Function

    Private Function MouseProc(ByVal nCode As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As Integer
        Dim b As MouseButtons
        If nCode >= 0 Then
            Select Case wParam.ToInt32
                Case &H201 : b = MouseButtons.Left
                Case &H204 : b = MouseButtons.Right
                Case &H207 : b = MouseButtons.Middle
                ' Reads the high word of mouseData: 1 selects XButton1, and any other value
                ' selects XButton2.
                Case &H20B : b = If(Marshal.ReadInt16(lParam, 10) = 1, MouseButtons.XButton1, MouseButtons.XButton2)
            End Select
        End If
        ' Capture is checked first, so picking the current FlipButton never also triggers
        ' rundll32. Returning 1 stops the click from being passed on.
        If b <> 0 AndAlso Getting Then
            Pressed = b
            Return 1
        ElseIf b <> 0 AndAlso b = FlipButton Then
            Process.Start("rundll32.exe", "DwmApi #105")
            Return 1
        End If
        Return CallNextHookEx(Hook, nCode, wParam, lParam)
    End Function
End Class
