''' <summary>
''' Forwards opening, closing, and the version and number queries to a shared ConfigData, returning
''' its results unchanged without raising errors of its own.
''' </summary>
Public Class DatabaseBusinessBase
	Protected Shared mDataBase As New Data.ConfigData

	Public Function OpenDataBase(ByVal entity As String) As Boolean
		Return mDataBase.Open(entity)
	End Function

	Public Function CloseDataBase() As Boolean
		' Close is called on the ConfigData type, not through mDataBase.
		Return Data.ConfigData.Close
	End Function

	Public Function GetVersion() As Integer
		Return mDataBase.GetVersion()
	End Function

	Public Function GetNumero() As Integer
		Return mDataBase.GetNumero()
	End Function

	Public Function ActualizarNumero(ByVal Numero As Integer) As Boolean
		Return mDataBase.ActualizarNumero(Numero)
	End Function

End Class
