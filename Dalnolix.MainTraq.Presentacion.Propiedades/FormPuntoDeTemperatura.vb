' A Windows Forms dialog that creates or edits a temperature point: load copies the point into the
' controls, and accept copies them back and saves through PuntoService. The constructor used sets
' the mode. An existing point is edited as a clone and updated, while a machine number starts a
' new point with defaults and inserts it. Read-only mode disables input and leaves only one
' button. Callers read the edited copy through Punto.
Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Entity.Enu
Imports Dalnolix.MainTraq.Service

Public Class FormPuntoDeTemperatura

#Region "Propiedades"

    ''' <summary>
    ''' Chooses InsertPunto or UpdatePunto on accept; only the machine-number constructors set it to
    ''' True.
    ''' </summary>
    Private Nuevo As Boolean
    Private SoloLectura As Boolean

    ''' <summary>
    ''' Working copy that the controls read and write; after a successful accept it holds the saved
    ''' values.
    ''' </summary>
    Private P As PuntoDeTemperatura
    Public ReadOnly Property Punto() As PuntoDeTemperatura
        Get
            Return P
        End Get
    End Property

#End Region

#Region "Constructor"

    Public Sub New(ByVal Punto As PuntoDeTemperatura, ByVal SoloLectura As Boolean)
        InitializeComponent()
        Me.Nuevo = False
        Me.SoloLectura = SoloLectura
        Me.P = Punto.Clone 'Para que no cambie el objeto original
    End Sub

    ''' <summary>
    ''' Chains to the machine constructor so all defaults are applied first, then replaces the
    ''' default (-1, -1) coordinate.
    ''' </summary>
    Public Sub New(ByVal Maquina As Integer, ByVal Posicion As PointF)
        Me.New(Maquina)
        Me.P.Coordenada = Posicion
    End Sub


    ''' <summary>
    ''' New points start with IdPunto 0 and Numero 1, and the High threshold of 60 sits below the
    ''' HighHigh threshold of 80.
    ''' </summary>
    Public Sub New(ByVal Maquina As Integer)
        InitializeComponent()
        Me.Nuevo = True
        Me.P = New PuntoDeTemperatura
        With Me.P
            .Maquina = Maquina
            .Numero = 1
            .IdPunto = 0
            .TemperaturaHigh = 60
            .TemperaturaHighHigh = 80
            .Ubicacion = Ubicacion.Motor
            .Apoyo = CType(2, Apoyo)
            .Eje = -1
            .Estado = CType(3, Estado)
            .Lubricacion = CType(2, Lubricacion)
            .Rodamiento = -1
            .Secuencia = -1
            .Ruta = -1
            .Coordenada = New PointF(-1, -1)
        End With
    End Sub

#End Region

#Region "Form Methods"

    Private Sub FormPuntoDeTemperatura_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me.P
            Me.NB_TemperaturaH.Value = .TemperaturaHigh
            Me.NB_TemperaturaHH.Value = .TemperaturaHighHigh
            Me.NB_Numero.Value = .Numero
            Me.TB_Nombre.Text = .Nombre
            ' The enum's numeric value is used as the list index, so the combo items must follow
            ' Ubicacion's order; the same mapping is reversed on accept.
            Me.CB_Ubicacion.SelectedIndex = .Ubicacion
        End With
        If Me.SoloLectura Then
            Me.NB_TemperaturaH.Enabled = False
            Me.NB_TemperaturaHH.Enabled = False
            Me.CB_Ubicacion.Enabled = False
            Me.NB_Numero.Enabled = False
            Me.TB_Nombre.Enabled = False
            ' The remaining button takes the hidden accept button's caption.
            Me.B_Cancelar.Text = Me.B_Aceptar.Text
            Me.B_Aceptar.Visible = False
        End If
    End Sub

    Private Sub B_Aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Aceptar.Click
        With Me.P
            .TemperaturaHigh = Me.NB_TemperaturaH.Value
            .TemperaturaHighHigh = Me.NB_TemperaturaHH.Value
            .Numero = Me.NB_Numero.Value
            .Ubicacion = Me.CB_Ubicacion.SelectedIndex
            ' Numero and Ubicacion must be assigned first, because the default name is built from them.
            .Nombre = GetPuntoNombre()
        End With
        If Nuevo Then
            Try
                PuntoService.InsertPunto(Me.P)
                Me.DialogResult = DialogResult.OK
                Exit Sub
            Catch ex As Exception
                If MsgService.ShowMsg("ErrorInsertPuntoPregContinuar", vbCrLf, MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation) = MsgBoxResult.No Then
                    Me.DialogResult = DialogResult.Cancel
                    Exit Sub
                End If
            End Try
        Else
            Try
                PuntoService.UpdatePunto(Me.P)
                Me.DialogResult = DialogResult.OK
                Exit Sub
            Catch ex As Exception
                If MsgService.ShowMsg("ErrorUpdatePuntoPregContinuar", vbCrLf, MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation) = MsgBoxResult.No Then
                    Me.DialogResult = DialogResult.Cancel
                    Exit Sub
                End If
            End Try
        End If
        ' Reached only when a save failed and the user chose Yes; None keeps the dialog open with
        ' the edited values for another attempt, while No cancels it.
        Me.DialogResult = DialogResult.None
    End Sub

    Private Function GetPuntoNombre() As String
        ' An empty name is generated, e.g. Numero 3 with Motor gives "3 - " followed by the
        ' message text for "Motor".
        If Me.TB_Nombre.Text.Length = 0 Then
            Return Me.P.Numero.ToString & " - " & UbicacionToString(Me.P.Ubicacion)
        Else
            Return Me.TB_Nombre.Text
        End If
    End Function

    Private Function UbicacionToString(ByVal U As Ubicacion) As String
        Select Case U
            Case Ubicacion.EquipoConducido
                Return MsgService.GetMsg("EquipoConducido")
            Case Ubicacion.Motor
                Return MsgService.GetMsg("Motor")
            Case Ubicacion.Transmision
                Return MsgService.GetMsg("Transmision")
            Case Ubicacion.NoDefinido
                Return MsgService.GetMsg("NoDefinida")
            ' Covers any value outside the four listed members.
            Case Else
                Return MsgService.GetMsg("ErrorenlaUbicacion")
        End Select
    End Function


#End Region

End Class
