''' <summary>
''' Asks for the range of dates of a query. The range takes in the whole of both days.
''' </summary>
Partial Friend Class FormFechas

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        DTP_Desde.Value = Today.AddMonths(-1)
        DTP_Hasta.Value = Today
    End Sub

    Public ReadOnly Property FechaDesde() As Date
        Get
            Return DTP_Desde.Value.Date
        End Get
    End Property

    Public ReadOnly Property FechaHasta() As Date
        Get
            Return DTP_Hasta.Value.Date.AddDays(1).AddSeconds(-1)
        End Get
    End Property

End Class
