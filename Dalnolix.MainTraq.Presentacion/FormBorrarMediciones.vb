' Asks for a date range of measurements to delete: loading presets the last month, the delete
' button validates and confirms before returning OK, and the caller then reads Desde and Hasta.
Imports MainTraq.Service
Imports Dalnolix.MainTraq.Presentacion.MsgService

Friend Class FormBorrarMediciones

#Region " Constructores "
    Public Sub New(ByVal Nombre As String)

      'Esta llamada es exigida por el Diseñador.
      InitializeComponent()

      'Agregue cualquier inicialización después de la llamada a InitializeComponent().
      Me.Text = GetMsg("BorrarMedicionesDe", Nombre)
    End Sub
#End Region

#Region " Métodos Privados "
    Private Sub CtrEliminarDatos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
      Dim Ahora As DateTime = Today
      Dim Desde As DateTime
      Dim Hasta As DateTime
      ' Hasta becomes the last second of today, 23:59:59.
      Dim Fin As New DateTime(Today.Year, Ahora.Month, Today.Day, 23, 59, 59)
      Dim Inicio As DateTime

      Hasta = Fin

      Fin = Now
      ' Desde is midnight one month back; at 10:00 on 31 March, AddMonths clamps to the end of
      ' February, giving 28 or 29 February at 00:00.
      Inicio = Fin.AddMonths(-1)
      Desde = New DateTime(Inicio.Year, Inicio.Month, Inicio.Day, 0, 0, 0)

      DTP_Mediciones_Hasta.Value = Hasta
      DTP_Mediciones_Desde.Value = Desde
    End Sub

    Private Sub B_EliminarDatos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_EliminarDatos.Click
      ' Equal dates are rejected too, not only reversed ones.
      If DTP_Mediciones_Hasta.Value <= DTP_Mediciones_Desde.Value Then
        ShowMsg("FechaHastaPosteriorAFechaDesde", MsgBoxStyle.Exclamation)
      Else
        If ShowMsg("PregEliminarDatos", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
          ' Setting DialogResult closes the modal form with OK; answering No keeps it open.
          Me.DialogResult = DialogResult.OK
        End If
      End If
    End Sub
#End Region

#Region " Propiedades Públicas "
    Public ReadOnly Property Desde() As System.DateTime
      Get
        Return Me.DTP_Mediciones_Desde.Value
      End Get
    End Property
    Public ReadOnly Property Hasta() As System.DateTime
      Get
        Return Me.DTP_Mediciones_Hasta.Value
      End Get
    End Property
#End Region
End Class
