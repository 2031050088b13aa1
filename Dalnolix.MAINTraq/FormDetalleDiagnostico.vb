' Shows one machine diagnosis read-only. The constructor copies the record's path, machine name
' and date into labels. It then fills the observation, fault name and priority according to the
' diagnosis type, looking the fault up by code in the supplied list. The checkbox handler undoes
' any user toggle, so the shown completion flag stays equal to the stored one.
Option Strict On
Option Explicit On 

Imports Dalnolix.MainTraq.Entity
Imports System.Collections
Friend Class FormDetalleDiagnostico
    Inherits System.Windows.Forms.Form

    Private Info As Diagnostico.InfoParaConsulta
    Public Sub New(ByVal Info As Diagnostico.InfoParaConsulta, ByVal Fallas As ArrayList)
        MyBase.New()
        InitializeComponent()

        ' Assigned before the checkbox is set, because its change handler reads this field.
        Me.Info = Info
        Me.L_Path.Text = Info.Path
        Me.L_NombreDeMaquina.Text = Info.NombreDeMaquina
        Me.L_FechaRealizado.Text = Info.Fecha.ToShortDateString
        ' Cleared first so Parada and Normal diagnoses show no priority; only Observada sets one.
        Me.L_PrioridadDelDiag.Text = ""
        Select Case Info.Tipo
            Case Enu.DiagnosticoDeMaquina.Parada
                Me.L_Observacion.Text = MsgService.GetMsg("DetalleDiagnostico1")
            Case Enu.DiagnosticoDeMaquina.Observada
                Me.L_Observacion.Text = Info.Observacion
                Me.CB_ObservacionCumplida.Checked = Info.ObservacionCumplida
                Dim itemFalla As Dalnolix.MAINTraq.Fallas.Entity.Falla
                ' Each list item is cast to Falla; the first matching code wins, and with no match
                ' the fault label keeps its design-time text.
                For Each itemFalla In Fallas
                    If itemFalla.Codigo = Info.Falla Then
                        Me.L_NombreFalla.Text = itemFalla.Falla
                        Exit For
                    End If
                Next
                Select Case Info.Prioridad
                    Case Enu.Prioridad.Baja
                        Me.L_PrioridadDelDiag.Text = MsgService.GetMsg("DetalleDiagnostico2")
                    Case Enu.Prioridad.SinPrioridad
                        Me.L_PrioridadDelDiag.Text = MsgService.GetMsg("DetalleDiagnostico3")
                    Case Enu.Prioridad.Alta
                        Me.L_PrioridadDelDiag.Text = MsgService.GetMsg("DetalleDiagnostico4")
                    Case Enu.Prioridad.Media
                        Me.L_PrioridadDelDiag.Text = MsgService.GetMsg("DetalleDiagnostico5")
                End Select
            Case Enu.DiagnosticoDeMaquina.Normal
                Me.L_Observacion.Text = MsgService.GetMsg("DetalleDiagnostico6")
        End Select
    End Sub

    Private Sub CB_ObservacionCumplida_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_ObservacionCumplida.CheckedChanged
        ' Setting Checked below raises this event again; this equality check ends that second
        ' call.
        If CB_ObservacionCumplida.Checked = Info.ObservacionCumplida Then Return
        CB_ObservacionCumplida.Checked = Info.ObservacionCumplida
    End Sub
End Class
