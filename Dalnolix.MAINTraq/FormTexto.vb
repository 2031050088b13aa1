Partial Friend Class FormTexto

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    Public WriteOnly Property TextoDelLabel() As String
        Set(ByVal value As String)
            L_Texto.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Enter and Escape also close the dialog, so check whether ShowDialog returned OK before
    ''' using this text.
    ''' </summary>
    Public ReadOnly Property TextoEscrito() As String
        Get
            Return TB_Texto.Text
        End Get
    End Property
End Class
