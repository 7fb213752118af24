''' <summary>
''' Declares GDI and user32 entry points that build an elliptical region and set it as a window's
''' visible area.
''' </summary>
Module APILibrary
    Declare Function CreateEllipticRgn Lib "gdi32" Alias "CreateEllipticRgn" _
                    (ByVal X1 As Integer, ByVal Y1 As Integer, ByVal X2 As Integer, ByVal Y2 As Integer) As Integer
    Declare Function SetWindowRgn Lib "user32" Alias "SetWindowRgn" _
                    (ByVal hwnd As Integer, ByVal hRgn As Integer, ByVal bRedraw As Boolean) As Integer
End Module
