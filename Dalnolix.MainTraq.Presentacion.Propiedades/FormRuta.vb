' Shows a dialog for creating or editing one route and saving it through the route service. One
' constructor edits the result of Clone on a given entity, so the form changes that copy rather
' than the caller's object. The other builds a new route in a given folder with default values. On
' load, the route's fields fill the controls, which are locked in read-only mode. On accept, the
' name is checked, the controls are written back to the route, and it is inserted or updated; the
' caller then reads the Ruta property.
Imports Dalnolix.MainTraq.Entity.Ruta
Imports Dalnolix.MainTraq.Service.RutaService

Public Class FormRuta

    Sub New(ByVal Entity As MainTraq.Entity.Ruta, ByVal PathDeCarpeta As String, ByVal SoloLectura As Boolean)
        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        Nueva = False
        Me.SoloLectura = SoloLectura

        ' Clona la entidad a la copia local.
        R = Entity.Clone()
        ' Agrega la etiqueta que muestra el pathFisico, temporalmente.
        L_PathCompleto.Text = PathDeCarpeta
    End Sub
    Sub New(ByVal Carpeta As Integer, ByVal PathDeCarpeta As String, Optional ByVal Nombre As String = Nothing)
        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' In VB, comparing a string to Nothing with = is also true for an empty string, so an
        ' empty name gets the default message too.
        If Nombre = Nothing Then
            Nombre = MsgService.GetMsg("NuevaRuta")
        End If
        Nueva = True

        R = New MainTraq.Entity.Ruta()
        With R
            .Carpeta = Carpeta
            .Nombre = Nombre
            .Periodo = -1
            .ProximaInspeccion = Now()
            .IdRuta = 0 ' A medida no relevante si no está committeada en la bd
            .UltimaInspeccion = Nothing
        End With
        ' Agrega la etiqueta que muestra el pathFisico, temporalmente.
        L_PathCompleto.Text = PathDeCarpeta
    End Sub

    Private R As MainTraq.Entity.Ruta
    Private Nueva As Boolean
    Private SoloLectura As Boolean

    Public ReadOnly Property Ruta() As MainTraq.Entity.Ruta
        Get
            Return R
        End Get
    End Property

    Private Sub FormRuta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        With R
            TB_Nombre.Text = .Nombre
            ' For a Date, Nothing is the default value, so a route that has never been inspected
            ' leaves the label unchanged.
            If .UltimaInspeccion <> Nothing Then
                L_UltimaInspeccion.Text = .UltimaInspeccion.ToLongDateString
            End If
            NB_Periodo.Value = .Periodo
            DTP_ProximaInspeccion.Value = .ProximaInspeccion
        End With

        If SoloLectura Then
            TB_Nombre.Enabled = False
            NB_Periodo.Enabled = False
            DTP_ProximaInspeccion.Enabled = False
            ' The cancel button takes the accept caption and remains as the only button, so
            ' closing a read-only form always returns Cancel.
            B_Cancelar.Text = B_Aceptar.Text
            B_Aceptar.Visible = False
        End If
    End Sub

    Private Sub B_Aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Aceptar.Click

        If CheckReglas() = False Then Exit Sub

        With R
            .Nombre = TB_Nombre.Text
            .Periodo = NB_Periodo.Value
            ' Only new routes have their last inspection cleared; edits keep the loaded value.
            If Nueva Then .UltimaInspeccion = Nothing
            .ProximaInspeccion = DTP_ProximaInspeccion.Value
        End With

        If Nueva Then
            Try
                InsertRuta(R)
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Exit Sub
            Catch ex As Exception
                ' Answering No closes the dialog with Cancel; Yes falls through to the end of the
                ' method.
                If MsgService.ShowMsg("ErrorInsertRutaPregContinuar", ControlChars.NewLine, MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation) = MsgBoxResult.No Then
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                    Exit Sub
                End If
            End Try
        Else
            Try
                UpdateRuta(R)
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Exit Sub
            Catch ex As Exception
                If MsgService.ShowMsg("ErrorUpdateRutaPregContinuar", ControlChars.NewLine, MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation) = MsgBoxResult.No Then
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                    Exit Sub
                End If
            End Try
        End If

        ' None keeps the modal dialog open after a failed save, so the user can correct the values
        ' and press accept again.
        Me.DialogResult = Windows.Forms.DialogResult.None
    End Sub

    ''' <summary>
    ''' The only rule is a non-empty name; focus moves to the name box before the warning is shown.
    ''' </summary>
    Private Function CheckReglas() As Boolean
        If TB_Nombre.Text.Length = 0 Then
            TB_Nombre.Focus()
            MsgService.ShowMsg("ErrorRutaSinNombre", MsgBoxStyle.Exclamation)
            Return False
        End If
        Return True
    End Function

    Private Sub B_Cancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Cancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

End Class
