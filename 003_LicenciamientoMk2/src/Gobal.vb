Imports System
Imports System.Runtime.InteropServices

Public Module Gobal

    Private Declare Function CreateEllipticRgn Lib "gdi32" _
    (ByVal X1 As Long, ByVal Y1 As Long, _
    ByVal X2 As Long, ByVal Y2 As Long) As Long


    Private Declare Function SetWindowRgn Lib "user32" _
    (ByVal hWnd As Long, ByVal hRgn As Long, _
    ByVal bRedraw As Boolean) As Long

    Public elcontrol As Control
    Public Sub RedondearControl(ByVal ctrl As Control)

        Dim hRgn As Long = CreateEllipticRgn(0, 0, ctrl.Width, _
        ctrl.Height)

        SetWindowRgn(ctrl.Handle, hRgn, True)

    End Sub
End Module
