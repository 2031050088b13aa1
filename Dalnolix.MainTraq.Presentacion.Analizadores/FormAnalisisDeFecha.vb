Public Class FormAnalisisDeFecha

#Region "   Constructor "
    ''' <summary>
    ''' Set after InitializeComponent so the caller's title replaces the caption loaded from
    ''' resources.
    ''' </summary>
    Public Sub New(ByVal Titulo As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Text = Titulo
    End Sub
#End Region

#Region "   Propiedades "
    Public ReadOnly Property Fecha() As Date
        Get
            ' MaxSelectionCount is 1, so Start is the single date chosen.
            Return Me.MC_Fecha.SelectionRange.Start
        End Get
    End Property
#End Region

#Region "   Eventos de Formulario "
    Private Sub FormEspectroDeFecha_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MC_Fecha.SelectionRange.Start = Now
        Me.MC_Fecha.SelectionRange.End = Me.MC_Fecha.SelectionRange.Start
    End Sub
#End Region

End Class
