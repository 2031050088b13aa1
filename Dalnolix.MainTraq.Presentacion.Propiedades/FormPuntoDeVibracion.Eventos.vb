' Edits the settings of one vibration measurement point in a dialog, covering its sensor, the four
' measurement kinds with their H and HH levels, mounting, bearing and speeds. Load copies the
' point into the controls, and the accept handler copies them back and inserts or updates the
' point through the service. The bearing is held as two fields that the CodigoRodamiento property
' packs into and unpacks from one "@"-separated string. The checkbox and combo handlers keep the
' controls consistent, and the envelope filter values stay in form fields until accept writes them
' to the point.
Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Entity.Enu
Imports Dalnolix.MainTraq.Service

Imports Dalnolix.MAINTraq.Rodamientos.Service
Imports Dalnolix.MAINTraq.Rodamientos

Partial Public Class FormPuntoDeVibracion
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gives the caller the point object, which holds the edited values once accept has run.
    ''' </summary>
    Public ReadOnly Property Punto() As PuntoDeVibracion
        Get
            Return P
        End Get
    End Property

    ''' <summary>
    ''' Assigning SelectedIndex and Checked here raises the matching change handlers, so visibility,
    ''' enabled state and the rule that at least one measurement box stays checked are applied while
    ''' loading. Each NumericUpDown assignment throws if the stored value is outside that control's
    ''' range.
    ''' </summary>
    Private Sub FormPuntoVibracion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With P
            ' The sensor is set before the checkboxes so the boxes that the Proximidad branch
            ' forces are then overwritten by the stored flags.
            CB_Sensor.SelectedIndex = .Sensor
            ChB_Aceleracion.Checked = .Aceleracion
            NB_AceleracionH.Value = .AceleracionHigh
            NB_AceleracionHH.Value = .AceleracionHighHigh
            ChB_Desplazamiento.Checked = .Desplazamiento
            NB_DesplazamientoH.Value = .DesplazamientoHigh
            NB_DesplazamientoHH.Value = .DesplazamientoHighHigh
            ChB_Envolvente.Checked = .Envolvente
            NB_EnvolventeH.Value = .EnvolventeHigh
            NB_EnvolventeHH.Value = .EnvolventeHighHigh
            ChB_Velocidad.Checked = .Velocidad
            NB_VelocidadH.Value = .VelocidadHigh
            NB_VelocidadHH.Value = .VelocidadHighHigh
            CB_TipoApoyo.SelectedIndex = .Apoyo
            CB_Direccion.SelectedIndex = .Direccion
            NB_Eje.Value = .Eje
            CB_Lubricante.SelectedIndex = .Lubricacion
            NB_Numero.Value = .Numero
            TB_Nombre.Text = .Nombre
            ' Stored observation times are mapped to list positions: 10 gives index 3, and any
            ' value not in the list gives index 5.
            CB_TiempoObs.SelectedIndex = TimpoObsToIndex(.TiempoObservacion)
            DuracionImpacto = .DuracionImpacto
            FmaxPasabanda = .FmaxPasabanda
            FminPasabanda = .FminPasabanda
            NB_RpmNominal.Value = .Rpm
            NB_RpmMinima.Value = .RpmMinima
            NB_RpmMaxima.Value = .RpmMaxima
            CB_Ubicacion.SelectedIndex = .Ubicacion
            ' This runs after CB_TipoApoyo is set, but the setter parses the string without
            ' checking the support type.
            Me.CodigoRodamiento = .Rodamiento
        End With
        ' In read-only mode every editor is disabled and the bearing search button is removed, so
        ' the only way out is closing.
        If SoloLectura = True Then
            'Desabilita entodos
            CB_Sensor.Enabled = False
            ChB_Aceleracion.Enabled = False
            NB_AceleracionH.Enabled = False
            NB_AceleracionHH.Enabled = False
            ChB_Desplazamiento.Enabled = False
            NB_DesplazamientoH.Enabled = False
            NB_DesplazamientoHH.Enabled = False
            ChB_Envolvente.Enabled = False
            NB_EnvolventeH.Enabled = False
            NB_EnvolventeHH.Enabled = False
            ChB_Velocidad.Enabled = False
            NB_VelocidadH.Enabled = False
            NB_VelocidadHH.Enabled = False
            CB_TipoApoyo.Enabled = False
            CB_Direccion.Enabled = False
            NB_Eje.Enabled = False
            CB_Lubricante.Enabled = False
            NB_Numero.Enabled = False
            TB_Nombre.Enabled = False
            CB_TiempoObs.Enabled = False
            B_BuscarRodamiento.Enabled = False
            B_BuscarRodamiento.Visible = False
            ' The label is moved because the search button beside it is hidden.
            L_Rodamiento.Location = New Point(11, 32)
            NB_RpmNominal.Enabled = False
            NB_RpmMinima.Enabled = False
            NB_RpmMaxima.Enabled = False
            CB_Ubicacion.Enabled = False
            B_Iso.Enabled = False
            B_ValoresRecomendados.Enabled = False

            ' The cancel button takes the accept caption, so the one visible button reads as the
            ' confirming action but closes without saving.
            B_Cancelar.Text = B_Aceptar.Text
            B_Aceptar.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The point is changed in memory before the save is attempted, so P keeps the edited values
    ''' even when the insert or update fails.
    ''' </summary>
    Private Sub B_Aceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_Aceptar.Click
        With P
            'Propio del Punto:
            .SetSensor(CB_Sensor.SelectedIndex)
            .Aceleracion = ChB_Aceleracion.Checked
            .AceleracionHigh = NB_AceleracionH.Value
            .AceleracionHighHigh = NB_AceleracionHH.Value

            .Desplazamiento = ChB_Desplazamiento.Checked
            .DesplazamientoHigh = NB_DesplazamientoH.Value
            .DesplazamientoHighHigh = NB_DesplazamientoHH.Value

            .Envolvente = ChB_Envolvente.Checked
            .EnvolventeHigh = NB_EnvolventeH.Value
            .EnvolventeHighHigh = NB_EnvolventeHH.Value

            .Velocidad = ChB_Velocidad.Checked
            .VelocidadHigh = NB_VelocidadH.Value
            .VelocidadHighHigh = NB_VelocidadHH.Value

            .Apoyo = CB_TipoApoyo.SelectedIndex
            .Direccion = CB_Direccion.SelectedIndex
            .Eje = CInt(NB_Eje.Value)
            .Lubricacion = CB_Lubricante.SelectedIndex
            .Numero = CInt(NB_Numero.Value)
            ' This depends on Numero and Direccion being assigned above, because an empty name is
            ' built from those fields of P.
            .Nombre = Me.GetPuntoNombre()
            ' Index 5, or any other index not in the list, is stored as -1.
            .TiempoObservacion = IndexToTimpoObs(CB_TiempoObs.SelectedIndex)

            .DuracionImpacto = DuracionImpacto
            .FmaxPasabanda = FmaxPasabanda
            .FminPasabanda = FminPasabanda

            .Rpm = NB_RpmNominal.Value
            .RpmMinima = NB_RpmMinima.Value
            .RpmMaxima = NB_RpmMaxima.Value
            .Ubicacion = CB_Ubicacion.SelectedIndex
            ' The getter returns "-1" unless the support type is Rodamiento and both bearing parts
            ' are set.
            .Rodamiento = Me.CodigoRodamiento
        End With
        ' Nuevo selects insert or update. On a failure the user chooses between closing with
        ' Cancel and staying with None, which keeps the modal form open to retry.
        If Nuevo = True Then
            Try
                PuntoService.InsertPunto(P)
                DialogResult = DialogResult.OK
            Catch ex As Exception
                If MsgService.ShowMsg("ErrorInsertPuntoPregContinuar", vbCrLf, MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation) = MsgBoxResult.No Then
                    DialogResult = DialogResult.Cancel
                Else
                    DialogResult = DialogResult.None
                End If
            End Try
        Else
            Try
                PuntoService.UpdatePunto(P)
                DialogResult = DialogResult.OK
            Catch ex As Exception
                If MsgService.ShowMsg("ErrorUpdatePuntoPregContinuar", vbCrLf, MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation) = MsgBoxResult.No Then
                    DialogResult = DialogResult.Cancel
                Else
                    DialogResult = DialogResult.None
                End If
            End Try
        End If


    End Sub
    ''' <summary>
    ''' The bearing database is closed only when this form's search opened it.
    ''' </summary>
    Private Sub FormPuntoDeVibracion_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        If m_RdmDBConnected Then
            RodamientoDBService.CloseDataBase()
        End If
    End Sub
    ''' <summary>
    ''' The database is opened on the first search and kept open for later searches. If opening
    ''' fails, each later click tries again.
    ''' </summary>
    Private Sub B_BuscarRodamiento_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_BuscarRodamiento.Click
        If Not m_RdmDBConnected Then
            Dim BaseDeDatos As String
            m_RdmDBConnected = RodamientoDBService.SelectDataBase(BaseDeDatos)
        End If

        If m_RdmDBConnected Then
            Dim Busu As FormBuscarRodamiento
            Busu = New FormBuscarRodamiento
            ' Only an OK result replaces the bearing, and the label shows it as
            ' "Fabricante-Codigo".
            If Busu.ShowDialog = DialogResult.OK Then
                m_RdmCod = Busu.InfoRodamientoSeleccionado.NombreRodamiento
                m_RdmFab = Busu.InfoRodamientoSeleccionado.NombreFabricante
                L_Rodamiento.Text = m_RdmFab & "-" & m_RdmCod
            End If
        Else
            MsgService.ShowMsg("ErroNoHayBDRodamientos", MsgBoxStyle.Critical)
        End If
    End Sub

    ''' <summary>
    ''' Packs the manufacturer and code into "Fab@Cod" for storage and unpacks such a string back
    ''' into the two fields and the label.
    ''' </summary>
    Private Property CodigoRodamiento() As String
        Get
            ' The "-1" result also covers a valid bearing whose support type has since been
            ' changed, so switching away from Rodamiento drops the bearing on save.
            If CB_TipoApoyo.SelectedIndex = Apoyo.Rodamiento AndAlso m_RdmFab IsNot Nothing AndAlso m_RdmCod IsNot Nothing AndAlso m_RdmFab.Length > 0 AndAlso m_RdmCod.Length > 0 Then
                Return m_RdmFab & "@" & m_RdmCod
            Else
                Return "-1"
            End If
        End Get
        Set(ByVal value As String)
            ' Empty input, input without "@", input that starts with "@" or input with nothing
            ' after "@" all clear the bearing. "-1" is cleared because it contains no "@".
            If value Is Nothing OrElse value.Length = 0 Then
                m_RdmCod = Nothing
                m_RdmFab = Nothing
                L_Rodamiento.Text = ""
            Else
                Dim IndexArroba As Integer
                IndexArroba = value.IndexOf("@")
                If IndexArroba <= 0 Then
                    m_RdmCod = Nothing
                    m_RdmFab = Nothing
                    L_Rodamiento.Text = ""
                Else
                    Dim Fab As String
                    Dim Cod As String
                    ' The split is at the first "@": "ABC@62@05" gives Fab "ABC" and Cod "62@05".
                    Fab = value.Substring(0, IndexArroba)
                    Cod = value.Substring(IndexArroba + 1)
                    If Not Fab Is Nothing AndAlso Not Cod Is Nothing AndAlso Fab.Length > 0 AndAlso Cod.Length > 0 Then
                        m_RdmCod = Cod
                        m_RdmFab = Fab
                        L_Rodamiento.Text = m_RdmFab & "-" & m_RdmCod
                    Else
                        m_RdmCod = Nothing
                        m_RdmFab = Nothing
                        L_Rodamiento.Text = ""
                    End If
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' If unchecking this box would leave all four measurement kinds cleared, it is checked again.
    ''' Setting Checked raises this event once more, and the second pass sets the enabled state.
    ''' </summary>
    Private Sub ChB_Aceleracion_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChB_Aceleracion.CheckedChanged
        If AllUnChecked() Then ChB_Aceleracion.Checked = True

        NB_AceleracionH.Enabled = ChB_Aceleracion.Checked
        NB_AceleracionHH.Enabled = ChB_Aceleracion.Checked
        B_ValoresRecomendados.Enabled = ChB_Aceleracion.Checked
    End Sub

    Private Sub ChB_Velocidad_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChB_Velocidad.CheckedChanged
        If AllUnChecked() Then ChB_Velocidad.Checked = True

        NB_VelocidadH.Enabled = ChB_Velocidad.Checked
        NB_VelocidadHH.Enabled = ChB_Velocidad.Checked
        B_Iso.Enabled = ChB_Velocidad.Checked
    End Sub

    Private Sub ChB_Desplazamiento_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChB_Desplazamiento.CheckedChanged
        If AllUnChecked() Then ChB_Desplazamiento.Checked = True

        NB_DesplazamientoH.Enabled = ChB_Desplazamiento.Checked
        NB_DesplazamientoHH.Enabled = ChB_Desplazamiento.Checked
    End Sub

    Private Sub ChB_Envolvente_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChB_Envolvente.CheckedChanged
        If AllUnChecked() Then ChB_Envolvente.Checked = True

        NB_EnvolventeH.Enabled = ChB_Envolvente.Checked
        NB_EnvolventeHH.Enabled = ChB_Envolvente.Checked
        B_EnvolventeConfig.Enabled = ChB_Envolvente.Checked
    End Sub

    ''' <summary>
    ''' Runs alongside each box's own handler. The observation time matters only while at least one
    ''' measurement kind is checked.
    ''' </summary>
    Private Sub ChB_AVDE_CheckedChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChB_Velocidad.CheckedChanged, ChB_Aceleracion.CheckedChanged, ChB_Envolvente.CheckedChanged, ChB_Desplazamiento.CheckedChanged
        If ChB_Aceleracion.Checked Or ChB_Desplazamiento.Checked Or ChB_Envolvente.Checked Or ChB_Velocidad.Checked Then
            CB_TiempoObs.Enabled = True
        Else
            CB_TiempoObs.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' True only when none of the four measurement boxes is checked.
    ''' </summary>
    Private Function AllUnChecked() As Boolean
        Return (ChB_Aceleracion.Checked Or ChB_Desplazamiento.Checked Or ChB_Envolvente.Checked Or ChB_Velocidad.Checked) = False
    End Function

    ''' <summary>
    ''' The dialog edits a copy of the three envelope filter values. They return to the form fields
    ''' only on OK and reach the point only when accept runs.
    ''' </summary>
    Private Sub B_EnvolventeConfig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_EnvolventeConfig.Click
        ' SoloLectura is passed through so the filter dialog follows this form's read-only mode.
        Dim F As New FormEnvolvente(SoloLectura)
        Dim Fil As New FormEnvolvente.FiltroEnvolvente

        With Me
            Fil.DuracionImpacto = .DuracionImpacto
            Fil.FmaxPasabanda = .FmaxPasabanda
            Fil.FminPasabanda = .FminPasabanda
        End With

        F.Filtro = Fil
        If F.ShowDialog = DialogResult.OK Then
            Fil = F.Filtro
            With Me
                .DuracionImpacto = Fil.DuracionImpacto
                .FmaxPasabanda = Fil.FmaxPasabanda
                .FminPasabanda = Fil.FminPasabanda
            End With
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is released here.
        F.Dispose()
    End Sub

    Private Sub B_Iso_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_Iso.Click
        ' Maquina is Nothing only for a point opened without its machine; the button then does nothing.
        If Maquina Is Nothing Then Exit Sub

        ' A power of -1 or Fundacion.NoDefinido means the machine is not configured; the
        ' levels need both.
        If Maquina.Fundacion = Fundacion.NoDefinido Or Maquina.Potencia = -1 Then
            If Maquina.Potencia = -1 And Maquina.Fundacion = Fundacion.NoDefinido Then
                MsgService.ShowMsg("ConfigurarFundacionyPotencia", MsgBoxStyle.Exclamation)
            ElseIf Maquina.Potencia = -1 Then
                MsgService.ShowMsg("ConfigurarPotencia", MsgBoxStyle.Exclamation)
            Else
                MsgService.ShowMsg("ConfigurarFundacion", MsgBoxStyle.Exclamation)
            End If
        Else
            ' The pair is chosen by power band and foundation type. For example, Potencia 100 with
            ' a non-flexible foundation falls in the under-300 band and gives H 7.1 and HH 11. A
            ' power of 50000 or more matches no band and leaves both values unchanged.
            If Maquina.Potencia < 15 Then
                If Maquina.Fundacion = Fundacion.Flexible Then
                    NB_VelocidadH.Value = 2.8D
                    NB_VelocidadHH.Value = 7.1D
                Else
                    NB_VelocidadH.Value = 4.5D
                    NB_VelocidadHH.Value = 7.1D
                End If
            ElseIf Maquina.Potencia < 300 Then
                If Maquina.Fundacion = Fundacion.Flexible Then
                    NB_VelocidadH.Value = 3.5D
                    NB_VelocidadHH.Value = 7.1D
                Else
                    NB_VelocidadH.Value = 7.1D
                    NB_VelocidadHH.Value = 11
                End If
            ElseIf Maquina.Potencia < 50000 Then
                If Maquina.Fundacion = Fundacion.Flexible Then
                    NB_VelocidadH.Value = 7.1D
                    NB_VelocidadHH.Value = 11
                Else
                    NB_VelocidadH.Value = 11
                    NB_VelocidadHH.Value = 15
                End If
            End If
            ' Refresh redraws the controls so the new values show at once.
            NB_VelocidadH.Refresh()
            NB_VelocidadHH.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Fills the acceleration levels from the nominal speed on screen rather than the stored point.
    ''' A value of -1 is treated as not configured.
    ''' </summary>
    Private Sub B_ValoresRecomendados_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_ValoresRecomendados.Click
        If NB_RpmNominal.Value = -1 Then
            MsgService.ShowMsg("ConfigurarRpmDelPunto", MsgBoxStyle.Exclamation)
        Else
            ' For example, 1500 rpm is not below 1000, so the levels become H 1 and HH 2.
            If NB_RpmNominal.Value < 1000 Then
                NB_AceleracionH.Value = 0.5D
                NB_AceleracionHH.Value = 1
            Else
                NB_AceleracionH.Value = 1
                NB_AceleracionHH.Value = 2
            End If
            NB_AceleracionH.Refresh()
            NB_AceleracionHH.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' The bearing controls are shown only for the Rodamiento support type. This runs during load
    ''' too, because load sets SelectedIndex.
    ''' </summary>
    Private Sub CB_TipoApoyo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_TipoApoyo.SelectedIndexChanged
        B_BuscarRodamiento.Visible = CB_TipoApoyo.SelectedIndex = Apoyo.Rodamiento
        GB_Rodamiento.Visible = CB_TipoApoyo.SelectedIndex = Apoyo.Rodamiento
        L_Rodamiento.Visible = CB_TipoApoyo.SelectedIndex = Apoyo.Rodamiento
    End Sub


    ''' <summary>
    ''' Converts a stored observation time to its list position. Times outside 1, 2, 5, 10 and 20
    ''' fall to index 5.
    ''' </summary>
    Private Function TimpoObsToIndex(ByVal T As Integer) As Integer
        Select Case T
            Case 1 : Return 0
            Case 2 : Return 1
            Case 5 : Return 2
            Case 10 : Return 3
            Case 20 : Return 4
            Case Else
                Return 5
        End Select
    End Function

    ''' <summary>
    ''' Inverse of TimpoObsToIndex for indexes 0 to 4. Any other index gives -1, so an unknown
    ''' stored time is saved back as -1.
    ''' </summary>
    Private Function IndexToTimpoObs(ByVal Index As Integer) As Integer
        Select Case Index
            Case 0 : Return 1
            Case 1 : Return 2
            Case 2 : Return 5
            Case 3 : Return 10
            Case 4 : Return 20
            Case Else
                Return -1
        End Select
    End Function

    ''' <summary>
    ''' Index 0 is the one-second entry, so it takes the singular unit and every other entry takes
    ''' the plural.
    ''' </summary>
    Private Sub CB_TiempoObs_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_TiempoObs.SelectedIndexChanged
        If CB_TiempoObs.SelectedIndex = 0 Then
            L_UnidadTobs.Text = MsgService.GetMsg("Segundo")
        Else
            L_UnidadTobs.Text = MsgService.GetMsg("Segundos")
        End If
    End Sub

    ''' <summary>
    ''' A blank name is replaced by "Numero - Direccion", for example "3 - " followed by the
    ''' localized text for Axial.
    ''' </summary>
    Private Function GetPuntoNombre() As String
        If TB_Nombre.Text.Length = 0 Then
            Return P.Numero.ToString & " - " & DireccionToString(P.Direccion)
        Else
            Return TB_Nombre.Text
        End If
    End Function
    ''' <summary>
    ''' Values outside the enum's named members get a localized error text instead of throwing.
    ''' </summary>
    Private Function DireccionToString(ByVal D As Direccion) As String
        Select Case D
            Case Direccion.Axial : Return MsgService.GetMsg("Axial")
            Case Direccion.Horizontal : Return MsgService.GetMsg("Horizontal")
            Case Direccion.Vertical : Return MsgService.GetMsg("Vertical")
            Case Direccion.NoDefinido : Return MsgService.GetMsg("NoDefinida")
            Case Else : Return MsgService.GetMsg("ErrorenlaDireccion")
        End Select
    End Function

    ''' <summary>
    ''' Other sensor indexes leave the group boxes as they are.
    ''' </summary>
    Private Sub CB_Sensor_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Sensor.SelectedIndexChanged
        If CB_Sensor.SelectedIndex = Sensor.Aceleracion Then
            GB_Aceleracion.Enabled = True
            GB_Velocidad.Enabled = True
            GB_Envolvente.Enabled = True
        ElseIf CB_Sensor.SelectedIndex = Sensor.Proximidad Then
            GB_Aceleracion.Enabled = False
            GB_Velocidad.Enabled = False
            GB_Envolvente.Enabled = False
            ' Desplazamiento is checked first so that clearing the other three never leaves all
            ' boxes unchecked, which AllUnChecked would otherwise undo by checking one again.
            ChB_Desplazamiento.Checked = True
            ChB_Aceleracion.Checked = False
            ChB_Velocidad.Checked = False
            ChB_Envolvente.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Reading Value makes the NumericUpDown commit and check any text typed into it, so a typed
    ''' number is accepted or clamped before focus moves elsewhere.
    ''' </summary>
    Private Sub NB_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NB_VelocidadH.LostFocus, NB_VelocidadHH.LostFocus, NB_AceleracionH.LostFocus, NB_AceleracionHH.LostFocus, NB_EnvolventeH.LostFocus, NB_EnvolventeHH.LostFocus, NB_DesplazamientoH.LostFocus, NB_DesplazamientoHH.LostFocus
        With CType(sender, NumericUpDown)
            .Value = .Value
        End With
    End Sub

End Class
