''' <summary>The pixels of a drawing, as a test reads a chart or a printed page back.</summary>
Public Module Pixeles

    ''' <summary>Pixels of exactly color C inside R (the whole image when R is empty).</summary>
    Public Function Contar(ByVal B As Bitmap, ByVal C As Color, Optional ByVal R As Rectangle = Nothing) As Integer
        Return Contar(B, Function(P) P.ToArgb = C.ToArgb, R)
    End Function

    Public Function Contar(ByVal B As Bitmap, ByVal Condicion As Func(Of Color, Boolean), Optional ByVal R As Rectangle = Nothing) As Integer
        If R.IsEmpty Then R = New Rectangle(0, 0, B.Width, B.Height)
        R.Intersect(New Rectangle(0, 0, B.Width, B.Height))
        Dim N As Integer
        For X = R.Left To R.Right - 1
            For Y = R.Top To R.Bottom - 1
                If Condicion(B.GetPixel(X, Y)) Then N += 1
            Next
        Next
        Return N
    End Function

    ''' <summary>Pixels of R that are not white.</summary>
    Public Function Tinta(ByVal B As Bitmap, ByVal R As Rectangle) As Integer
        Return R.Width * R.Height - Contar(B, Color.White, R)
    End Function

End Module
