''' <summary>
''' Reads and writes an image width and height as integers in the "JPG" section of an INI file, with
''' both shared functions going through one IniData instance.
''' </summary>
Public Class ImgService
    Private Shared m_ImgData As IniData = _
    New IniData With {.FileName = System.IO.Path.Combine(System.IO.Directory.GetCurrentDirectory, "MAINTraq Predictive.INI"), .Seccion = "JPG"}

    Shared Function GetResolicion() As Size
        Dim Ancho As Integer
        Dim Alto As Integer

        Ancho = m_ImgData.GetIntValue("ANCHO", 600)
        Alto = m_ImgData.GetIntValue("ALTO", 400)

        GetResolicion = New Size(Ancho, Alto)
    End Function

    Shared Function SetResolicion(ByVal Value As Size) As Boolean
        ' Starts as True and becomes False if either SaveProp call returns 0; the height is still
        ' written when the width write fails.
        SetResolicion = True
        If m_ImgData.SaveProp("ANCHO", Value.Width) = 0 Then
            SetResolicion = False
        End If
        If m_ImgData.SaveProp("ALTO", Value.Height) = 0 Then
            SetResolicion = False
        End If
    End Function
End Class
