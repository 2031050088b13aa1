' Serializable holder for the header data: company name, six text lines and a logo image.
' EncabezadoService fills it from resources or from a saved .hdr file and writes it back with
' BinaryFormatter. The binder there resolves only InfEncabezado and Bitmap, so a saved logo must
' be a Bitmap to load again.
Imports System.Drawing
<Serializable()> Friend Class InfEncabezado
	Public Property Empresa() As String
		Get
			Return m_Empresa
		End Get
		Set(ByVal Value As String)
			m_Empresa = Value
		End Set
	End Property
	Public Property Linea1() As String
		Get
			Return m_Linea1
		End Get
		Set(ByVal Value As String)
			m_Linea1 = Value
		End Set
	End Property
	Public Property Linea2() As String
		Get
			Return m_Linea2
		End Get
		Set(ByVal Value As String)
			m_Linea2 = Value
		End Set
	End Property
	Public Property Linea3() As String
		Get
			Return m_Linea3
		End Get
		Set(ByVal Value As String)
			m_Linea3 = Value
		End Set
	End Property
	Public Property Linea4() As String
		Get
			Return m_Linea4
		End Get
		Set(ByVal Value As String)
			m_Linea4 = Value
		End Set
	End Property
	Public Property Linea5() As String
		Get
			Return m_Linea5
		End Get
		Set(ByVal Value As String)
			m_Linea5 = Value
		End Set
	End Property
	Public Property Linea6() As String
		Get
			Return m_Linea6
		End Get
		Set(ByVal Value As String)
			m_Linea6 = Value
		End Set
	End Property
	Public Property Logo() As Image
		Get
			Return m_Logo
		End Get
		Set(ByVal Value As Image)
			m_Logo = Value
		End Set
	End Property

	''' <summary>
	''' BinaryFormatter stores these private fields by name, so renaming or retyping them keeps
	''' older .hdr files from loading; they then fall back to the defaults.
	''' </summary>
	Private m_Empresa As String
	Private m_Linea1 As String
	Private m_Linea2 As String
	Private m_Linea3 As String
	Private m_Linea4 As String
	Private m_Linea5 As String
	Private m_Linea6 As String
	Private m_Logo As Image
End Class
