Imports System.Xml
Imports System.Xml.Serialization
Imports System.IO


Module SerializacionTexto

    'Retorna el objeto COMPLETO serializado en un string, Hay que desitnguir que tipo de objeto es.
    'Se agrega en el punto mas arriba:
    '           Imports System.Xml
    'Para poder utilizar esta funcion hay que enviarle el objeto a serializar como parametro, el retorno
    'es un string que esta entre comillas simples, osea 'este es el texto serializado'
    Public Function Serializar(ByVal objeto As Object) As String
        If objeto Is Nothing Then Return "null"
        Try
            Dim xmlSer As New XmlSerializer(objeto.GetType)
            Dim sb As New Text.StringBuilder
            Dim sw As New StringWriter(sb)

            xmlSer.Serialize(sw, objeto)
            Serializar = "'" & sb.ToString() & "'"
        Catch ex As Exception
            Return "null"
        End Try
    End Function

    'Retorna el objeto que esta en el string entre comillas que se envia en "str" y de tipo "TIPO"
    'Los tipos de los objetos se encuentran en:
    '   Tipo = GetType(Objeto)
    'Para poder usar esta funcion hay que agregarle en el principio:
    '           Imports System.Xml
    'y se usa:
    '   Objeto = DesSerializar(Cadena, GetType(Objeto))
    Public Function DesSerializar(ByVal Str As String, ByVal Tipo As Type) As Object
        If Str Is Nothing Or Tipo Is Nothing Then Return Nothing
        Try
            Dim xmlSer As New XmlSerializer(Tipo)
            Dim sr As New StringReader(Str)
            Dim Ajustes As New XmlReaderSettings()
            Ajustes.DtdProcessing = DtdProcessing.Prohibit
            Ajustes.XmlResolver = Nothing
            Dim xr As XmlReader = XmlReader.Create(sr, Ajustes)
            DesSerializar = xmlSer.Deserialize(xr)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
End Module
