''' <summary>
''' Holds one named point's vertical, horizontal and axial values, each with a color that starts
''' gray and a flag for whether it is present; there is no logic.
''' </summary>
Public Class ClsPunto

#Region "Miembros"

    Public Nombre As String = "Punto"
    Public Vertical As Single = "0"
    Public Horizontal As Single = "0"
    Public Axial As Single = "0"
    Public ColorVertical As System.Drawing.Color = Color.Gray
    Public ColorHorizontal As System.Drawing.Color = Color.Gray
    Public ColorAxial As System.Drawing.Color = Color.Gray
    Public TieneHorizontal As Boolean
    Public TieneVertical As Boolean
    Public TieneAxial As Boolean


#End Region

End Class
