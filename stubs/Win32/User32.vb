' Stands in for the Windows user32 call HideCaret, same name and signature. There is no system caret
' to hide here, so it does nothing and reports success.
Public Module User32

    Public Function HideCaret(ByVal hWnd As IntPtr) As Integer
        Return 1
    End Function

End Module
