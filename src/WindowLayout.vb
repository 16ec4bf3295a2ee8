''' <summary>
''' Wraps the Win32 SetWindowPos call and its z-order and flag constants, with one helper that keeps
''' a form above ordinary windows without taking focus. It also defines two plain holders: vertex,
''' with three Double coordinates, and Triangle, with three Integer fields.
''' </summary>
Public Class WindowLayout
    Public Declare Function SetWindowPos Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal hWndInsertAfter As IntPtr, ByVal X As Integer, ByVal Y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal uFlags As Integer) As Boolean

    Public Const HWND_BOTTOM As Long = 1&
    Public Const HWND_NOTOPMOST As Long = -2&
    Public Const HWND_TOP As Long = 0&
    Public Const HWND_TOPMOST As Long = -1&

    Public Const SWP_NOSIZE As Long = &H1
    Public Const SWP_NOMOVE As Long = &H2
    Public Const SWP_NOZORDER As Long = &H4
    Public Const SWP_NOREDRAW As Long = &H8
    Public Const SWP_NOACTIVATE As Long = &H10
    Public Const SWP_FRAMECHANGED As Long = &H20
    Public Const SWP_SHOWWINDOW As Long = &H40
    Public Const SWP_HIDEWINDOW As Long = &H80
    Public Const SWP_NOCOPYBITS As Long = &H100
    Public Const SWP_NOOWNERZORDER As Long = &H200
    Public Const SWP_NOSENDCHANGING As Long = &H400

    Public Shared Sub WindowBringToTopAbsoluteNoActivate(formOnTop As Form)
        ' HWND_TOPMOST puts the form in the topmost band. The form's current bounds are passed
        ' back because neither SWP_NOMOVE nor SWP_NOSIZE is set, so position and size stay
        ' unchanged. SWP_NOACTIVATE leaves the active window as it was.
        SetWindowPos(formOnTop.Handle, New IntPtr(HWND_TOPMOST), formOnTop.Left, formOnTop.Top, formOnTop.Width, formOnTop.Height, SWP_NOACTIVATE Or SWP_SHOWWINDOW Or SWP_FRAMECHANGED)
    End Sub

End Class

Public Class vertex
    Public X As Double
    Public Y As Double
    Public Z As Double
End Class

Public Class Triangle
    Public V1 As Integer
    Public V2 As Integer
    Public V3 As Integer
End Class
