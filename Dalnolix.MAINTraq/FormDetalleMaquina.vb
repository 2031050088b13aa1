' Fills a read-only detail window for one machine from the lookup record passed to the
' constructor. Every label is set once here and never updated afterwards, with diagnosis and state
' texts looked up in MsgService by key.
Imports Dalnolix.MainTraq.Entity

Friend Class FormDetalleMaquina
  Inherits Form

#Region " Constructor "

  Public Sub New(ByVal Info As Entity.Maquina.InfoParaConsulta)
    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponent()

    ' Must run after InitializeComponent, which creates the labels; before it they are Nothing.
    L_Path.Text = Info.Path
    L_NombreDeMaquina.Text = Info.Nombre

    ' Date.MinValue marks a missing date, so the dash stays; otherwise the short date in the
    ' current culture is shown.
    L_FechaRealizado.Text = "-"
    If Not Info.Fecha.Equals(Date.MinValue) Then
      L_FechaRealizado.Text = Info.Fecha.ToShortDateString

    End If

    ' Diagnosis messages get a trailing space, SinDiagnosticar shows a spaced dash, and any
    ' unlisted value keeps the designer text.
    Select Case Info.Diagnostico
      Case Enu.DiagnosticoDeMaquina.Normal
        L_Diagnostico.Text = MsgService.GetMsg("DetalleMaquina1") & " "
      Case Enu.DiagnosticoDeMaquina.Observada
        L_Diagnostico.Text = MsgService.GetMsg("DetalleMaquina2") & " "
      Case Enu.DiagnosticoDeMaquina.Parada
        L_Diagnostico.Text = MsgService.GetMsg("DetalleMaquina3") & " "
      Case Enu.DiagnosticoDeMaquina.SinDiagnosticar
        L_Diagnostico.Text = " - "
    End Select

    ' Normal shows a dash instead of a message; any value not listed keeps the designer text.
    Select Case Info.Estado
      Case Enu.Estado.Alarma
        L_Estado.Text = MsgService.GetMsg("DetalleMaquina4")
      Case Enu.Estado.Normal
        L_Estado.Text = "-"
      Case Enu.Estado.NoDefinido
        L_Estado.Text = MsgService.GetMsg("DetalleMaquina6")
      Case Enu.Estado.Peligro
        L_Estado.Text = MsgService.GetMsg("DetalleMaquina5")

    End Select

  End Sub

#End Region

End Class
