''' <summary>
''' Asks for a name: the spectrum analyzer uses it to name a new label or to rename one. The
''' caller reads Nombre when the dialog closes with OK; an empty name adds or changes nothing.
''' </summary>
Friend Class FormInputName

    Sub New(ByVal Titulo As String, ByVal Texto As String)

        InitializeComponent()

        Me.Text = Titulo
        L_Nombre.Text = Titulo
        TB_Nombre.Text = Texto

    End Sub

    Friend ReadOnly Property Nombre() As String
        Get
            Return TB_Nombre.Text.Trim
        End Get
    End Property

End Class
