' Shows a dialog that creates or edits a current measurement point and saves it through
' PuntoService. Either the edit constructor works on a clone of the passed point, or the new-point
' constructor builds a point with default values. On load, the point's values fill the controls;
' in read-only mode the inputs are locked. On accept, the controls' values go back into the point,
' which is then inserted or updated.
Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Service

Public Class FormPuntoDeCorriente

#Region " Windows Form Designer generated code "

    Public Sub New(ByVal Punto As PuntoDeCorriente, ByVal SoloLectura As Boolean)
        MyBase.New()
        InitializeComponent()
        Me.Nuevo = False
        Me.SoloLectura = SoloLectura
        P = Punto.Clone
        Dim i As String = P.Sensor
    End Sub
    Public Sub New(ByVal Maquina As Integer, ByVal Posicion As Drawing.PointF)
        ' Runs the default-filling constructor first, then replaces its (-1, -1) placeholder
        ' coordinate with the given position.
        Me.New(Maquina)
        P.Coordenada = Posicion
    End Sub
    Public Sub New(ByVal Maquina As Integer)
        MyBase.New()
        InitializeComponent()
        Me.Nuevo = True
        P = New PuntoDeCorriente
        With P
            .Maquina = Maquina
            .Numero = 1
            .IdPunto = 0
            .Apoyo = Enu.Apoyo.NoDefinido
            .CorrienteHigh = 10
            .CorrienteHighHigh = 20
            .Eje = -1
            .Estado = Enu.Estado.Normal
            .Lubricacion = Enu.Lubricacion.Grasa
            .Rodamiento = -1
            .Ubicacion = Enu.Ubicacion.EquipoConducido
            .Secuencia = -1
            .Ruta = -1
            .Coordenada = New Drawing.PointF(-1, -1)
        End With
        Dim i As String = P.Sensor
    End Sub

#End Region

    Private P As PuntoDeCorriente
    Private Nuevo As Boolean
    Private SoloLectura As Boolean
    Public ReadOnly Property Punto() As PuntoDeCorriente
        Get
            Return Me.P
        End Get
    End Property


    Private Sub FormPuntoCorriente_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Shows thresholds as at least 1, so a stored 0 appears as 1, and accepting then saves 1.
        Me.NB_CorrienteH.Value = Math.Max(Me.P.CorrienteHigh, 1)
        Me.NB_CorrienteHH.Value = Math.Max(P.CorrienteHighHigh, 1)
        Me.NB_Numero.Value = Me.P.Numero
        Me.TB_Nombre.Text = Me.P.Nombre
        If Me.SoloLectura Then
            Me.NB_CorrienteH.Enabled = False
            Me.NB_CorrienteHH.Enabled = False
            Me.NB_Numero.Enabled = False
            Me.TB_Nombre.Enabled = False
            ' With Accept hidden, the Cancel button takes its caption and becomes the only way to
            ' close.
            Me.B_Cancelar.Text = Me.B_Aceptar.Text
            Me.B_Aceptar.Visible = False
        End If
    End Sub
    Private Sub B_Aceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_Aceptar.Click
        With Me.P
            .CorrienteHigh = Me.NB_CorrienteH.Value
            .CorrienteHighHigh = Me.NB_CorrienteHH.Value
            .Numero = Me.NB_Numero.Value
            ' Runs after Numero is set, so a generated default name uses the newly entered number.
            .Nombre = Me.GetPuntoNombre
        End With
        If Me.Nuevo Then
            Try
                PuntoService.InsertPunto(Me.P)
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Exit Sub
            Catch ex As Exception
                If MsgService.ShowMsg("ErrorInsertPuntoPregContinuar", vbCrLf, MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation) = MsgBoxResult.No Then
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                    Exit Sub
                End If
            End Try
        Else
            Try
                PuntoService.UpdatePunto(Me.P)
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Exit Sub
            Catch ex As Exception
                If MsgService.ShowMsg("ErrorUpdatePuntoPregContinuar", vbCrLf, MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation) = MsgBoxResult.No Then
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                    Exit Sub
                End If
            End Try
        End If
        ' Reached only after a failed save the user chose to continue; None keeps the dialog open
        ' to retry.
        Me.DialogResult = Windows.Forms.DialogResult.None
    End Sub
    Private Function GetPuntoNombre() As String
        ' With an empty name and Numero 3, returns "3 - " followed by the message text for
        ' "Corriente".
        If Me.TB_Nombre.Text.Length = 0 Then Return Me.P.Numero.ToString + " - " + MsgService.GetMsg("Corriente")
        Return Me.TB_Nombre.Text
    End Function


End Class
