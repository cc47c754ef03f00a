' Declares two Win32 imports: CreateEllipticRgn builds an elliptical region handle, and
' SetWindowRgn applies a region to a window handle.
Option Strict Off
Option Explicit On

Module APILibrary
    Public Declare Function CreateEllipticRgn Lib "gdi32" (ByVal X1 As Integer, ByVal Y1 As Integer, ByVal X2 As Integer, ByVal Y2 As Integer) As Integer
    Public Declare Function SetWindowRgn Lib "user32" (ByVal hwnd As Integer, ByVal hRgn As Integer, ByVal bRedraw As Boolean) As Integer

End Module
