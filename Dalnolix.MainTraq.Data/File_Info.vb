''' <summary>
''' Pairs a file name with a Single array so both are binary-serialized together, letting a reader
''' compare the stored name with the name it expected before it uses the data.
''' </summary>
<Serializable()> _
Public Class File_Info

    Private _Archivo As String
    Private _Datos As Single()

    Public Sub New(ByVal Archivo As String, ByRef Datos As Single())
        _Archivo = Archivo
        _Datos = Datos
    End Sub

    Public ReadOnly Property Archivo() As String
        Get
            Return _Archivo
        End Get
    End Property

    Public ReadOnly Property Datos() As Single()
        Get
            Return _Datos
        End Get
    End Property

End Class
