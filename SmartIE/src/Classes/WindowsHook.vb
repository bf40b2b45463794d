Namespace Classes
Public Class WindowsHook
    '--------hookОЕадИЁКъ------------
    Private Const WH_MOUSE = 7
    ''' <summary>
    ''' Keeps the delegate referenced by the instance so the garbage collector cannot collect it
    ''' while User32 still holds a pointer to it.
    ''' </summary>
    Private hookProcMouse As CallBack
    Private Shared hHookMouse As Integer = 0

    Declare Auto Function SetWindowsHookEx Lib "User32.dll" Alias "SetWindowsHookEx" (ByVal idHook As Integer, ByVal HookProc As CallBack, ByVal hInstance As IntPtr, ByVal wParam As Integer) As Integer
    Declare Auto Function CallNextHookEx Lib "User32.dll" Alias "CallNextHookEx" (ByVal idHook As Integer, ByVal nCode As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As Integer
    Public Delegate Function CallBack(ByVal nCode As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As Integer
    Declare Auto Function UnhookWindowsHookEx Lib "User32.dll" Alias "UnhookWindowsHookEx" (ByVal idHook As Integer) As Boolean

    Friend Sub Activate()
        hookProcMouse = New CallBack(AddressOf MouseHookProc)
        ' A zero module handle with the current native thread ID installs a thread-local hook, so
        ' only this thread's mouse messages reach MouseHookProc; the returned handle is saved for
        ' chaining and later removal.
        hHookMouse = SetWindowsHookEx(WH_MOUSE, hookProcMouse, IntPtr.Zero, System.AppDomain.GetCurrentThreadId)
    End Sub

    Friend Sub DeActivate()
        Call UnhookWindowsHookEx(hHookMouse)
    End Sub

    Public Shared Function MouseHookProc(ByVal nCode As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As Integer
        ' Returning 1 swallows message 516 so it goes no further; every other message is handed on
        ' to the next hook in the chain.
        If wParam.ToInt32 = 516 Then
            Return 1
        Else
            Return CallNextHookEx(hHookMouse, nCode, wParam, lParam)
        End If
    End Function

End Class
End Namespace
