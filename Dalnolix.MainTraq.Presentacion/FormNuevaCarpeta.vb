''' <summary>
''' Asks for the name of a new folder. CarpetaPresentacion inserts the folder when the dialog closes
''' with OK and the name is not empty.
''' </summary>
Friend Class FormNuevaCarpeta

    Sub New()

        InitializeComponent()

    End Sub

    Friend ReadOnly Property Nombre() As String
        Get
            Return TB_Nombre.Text.Trim
        End Get
    End Property

End Class
