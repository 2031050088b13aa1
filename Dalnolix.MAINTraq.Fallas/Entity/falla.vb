' Holds one failure record: its description text and its short code, the key the data layer uses
' to find, update and delete rows.
Namespace Entity
    <Serializable()> _
    Public Class Falla
        Implements ICloneable

        '///////////////////////////////////////////////////////////////////
        ' Members
        '///////////////////////////////////////////////////////////////////
        ' private 
        Private _Falla As String
        ''' <summary>
        ''' FallasBusiness.Validate limits it to between 1 and 5 characters.
        ''' </summary>
        Private _Codigo As String

        '///////////////////////////////////////////////////////////////////
        ' Methods
        '///////////////////////////////////////////////////////////////////
        ' public 
        Public Property Falla() As String
            Get
                Return _Falla
            End Get
            Set(ByVal val As String)
                _Falla = val
            End Set
        End Property

        Public Property Codigo() As String
            Get
                Return _Codigo
            End Get
            Set(ByVal val As String)
                _Codigo = val
            End Set
        End Property

        Public Function Clone() As Object Implements System.ICloneable.Clone
            ' MemberwiseClone copies both string fields, and strings are immutable, so setting a
            ' property on the clone leaves the original unchanged.
            Return Me.MemberwiseClone()
        End Function 'Clone

    End Class
End Namespace
