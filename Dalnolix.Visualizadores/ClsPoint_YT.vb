''' <summary>
''' Mutable sample pairing a Single value Y with its DateTime T; ClsCurva searches by T and takes
''' its range from Y.
''' </summary>
Public Class ClsPoint_YT
    Private _Y As Single
    Private _T As DateTime

    Public Property Y() As Single
        Get
            Return _Y
        End Get
        Set(ByVal Value As Single)
            _Y = Value
        End Set
    End Property

    Public Property T() As DateTime
        Get
            Return _T
        End Get
        Set(ByVal Value As DateTime)
            _T = Value
        End Set
    End Property

End Class
