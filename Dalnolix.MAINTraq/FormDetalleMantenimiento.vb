Imports Dalnolix.MainTraq.Entity

Friend Class FormDetalleMantenimiento
    ''' <summary>
    ''' Labels are filled after InitializeComponent, which sets their resource texts.
    ''' </summary>
    Public Sub New(ByVal Info As Mantenimiento.InfoParaConsulta)


        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        L_Path.Text = Info.Path
        L_NombreDeMaquina.Text = Info.NombreDeMaquina
        ' Short date in the current culture; the time is dropped.
        L_FechaRealizado.Text = Info.Fecha.ToShortDateString
        L_Mantenimiento.Text = Info.Titulo
        TB_Descripcion.Text = Info.Descripcion


    End Sub

End Class
