Imports System
Imports System.Runtime.InteropServices

Public Module Gobal

    Private Declare Function CreateEllipticRgn Lib "gdi32" _
    (ByVal X1 As Integer, ByVal Y1 As Integer, _
    ByVal X2 As Integer, ByVal Y2 As Integer) As IntPtr


    Private Declare Function SetWindowRgn Lib "user32" _
    (ByVal hWnd As IntPtr, ByVal hRgn As IntPtr, _
    ByVal bRedraw As Boolean) As Integer

    Public elcontrol As Control
    ''' <summary>
    ''' Clips the control's window to the ellipse inscribed in its current width and height, so a
    ''' square control shows as a circle.
    ''' </summary>
    Public Sub RedondearControl(ByVal ctrl As Control)

        Dim hRgn As IntPtr = CreateEllipticRgn(0, 0, ctrl.Width, _
        ctrl.Height)

        ' After a successful SetWindowRgn the system owns hRgn, so it is not deleted here; True
        ' redraws the control at once.
        SetWindowRgn(ctrl.Handle, hRgn, True)

    End Sub
End Module
