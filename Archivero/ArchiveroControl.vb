' Extends the base control with a root folder, a drawer and a folder, and joins them into the
' inherited Path. Setting the three properties does not change Path; CrearPATH must be called
' after they are set.
Partial Public Class ArchiveroControl
    Inherits Archivero.ArchiveroControlBase

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

    Private mCarpetaRaiz As String
    Private mCajon As String
    Private mCarpeta As String

    Public Property CarpetaRaiz() As String
        Get
            Return mCarpetaRaiz
        End Get
        Set(ByVal Value As String)
            mCarpetaRaiz = Value
        End Set
    End Property

    Public Property Cajon() As String
        Get
            Return mCajon
        End Get
        Set(ByVal Value As String)
            mCajon = Value
        End Set
    End Property

    Public Property Carpeta() As String
        Get
            Return mCarpeta
        End Get
        Set(ByVal Value As String)
            mCarpeta = Value
        End Set
    End Property


    ''' <summary>
    ''' For example, "C:\A", "B" and "C" give "C:\A\B\C" on Windows. A part left unset adds nothing,
    ''' so two separators end up side by side.
    ''' </summary>
    Public Sub CrearPATH()
        Path = mCarpetaRaiz + System.IO.Path.DirectorySeparatorChar + mCajon + System.IO.Path.DirectorySeparatorChar + mCarpeta
    End Sub
End Class
