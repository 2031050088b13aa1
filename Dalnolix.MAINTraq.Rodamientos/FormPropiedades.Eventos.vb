' Loads a Rodamiento's name, geometry and four frequency factors into the form, then keeps each
' displayed frequency equal to its stored factor times the RPM box, in CPM or Hz. The fields BPFI,
' BPFO, BSP and FTF hold per-revolution factors. SetFrecuenciasCaracteristicas scales them for
' display, B_Aceptar_Click divides the displayed values back before saving, and
' B_CalcularFrecCarac_Click replaces them from the geometry. Saving validates with CheckReglas and
' then inserts or updates through RodamientoService, with DialogResult telling the caller the
' outcome.
Imports System.Resources
Imports Dalnolix.MAINTraq.Rodamientos.Service

Partial Public Class FormPropiedades
    Inherits Form

    Public ReadOnly Property Rodamiento() As Rodamiento
        Get
            Return Me.R
        End Get
    End Property
    Public ReadOnly Property Fabricante() As Fabricante
        Get
            Return Me.F
        End Get
    End Property

    Private Sub CB_Fabricantes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_Fabricantes.SelectedIndexChanged
        ' The selected item is kept in F, and its Fabricante code is copied onto the Rodamiento,
        ' which CheckReglas later requires not to be -1.
        Me.F = Me.CB_Fabricantes.SelectedItem
        Me.Rodamiento.Fabricante = Me.F.Fabricante
    End Sub

    Private Sub FormMaquina_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me.R
            Me.TB_Modelo.Text = .Nombre
            Me.NB_AnguloContacto.Value = .AnguloContacto
            Me.NB_BPFI.Value = .FactorBpfi
            Me.NB_BPFO.Value = .FactorBpfo
            Me.NB_BSP.Value = .FactorBsf
            Me.NB_FTF.Value = .FactorFtf
            Me.NB_Cantidad.Value = .NumeroBolas
            Me.NB_DiametroExterior.Value = .DiametroExterior
            Me.NB_DiametroInterior.Value = .DiametroInterior
            Me.NB_DiametroBola.Value = .DiametroBola
            ' RPM starts at 1, so in CPM each frequency box shows its stored factor unchanged.
            Me.NB_RPM.Value = 1
            ' The factors are kept apart from the boxes so that later RPM or unit changes rescale
            ' from them rather than from rounded display values.
            Me.BPFI = .FactorBpfi
            Me.BPFO = .FactorBpfo
            Me.BSP = .FactorBsf
            Me.FTF = .FactorFtf
        End With

    End Sub

    Private Sub B_Aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Aceptar.Click
        ' Form values are written onto R before the rules are checked, so R holds the edited
        ' values even when saving is refused.
        With Me.R
            .Nombre = Me.TB_Modelo.Text
            Dim factorRPs As Integer = 1
            If Me.RB_Hz.Checked Then
                factorRPs = 60
            End If
            ' This is the inverse of SetFrecuenciasCaracteristicas. With Hz, a box showing 50 at
            ' 1500 RPM gives 50 * 60 / 1500 = 2 per revolution.
            Me.R.FactorBpfi = Me.NB_BPFI.Value * factorRPs / Me.NB_RPM.Value
            Me.R.FactorBpfo = Me.NB_BPFO.Value * factorRPs / Me.NB_RPM.Value
            Me.R.FactorBsf = Me.NB_BSP.Value * factorRPs / Me.NB_RPM.Value
            Me.R.FactorFtf = Me.NB_FTF.Value * factorRPs / Me.NB_RPM.Value
            .AnguloContacto = Me.NB_AnguloContacto.Value
            .NumeroBolas = Me.NB_Cantidad.Value
            .DiametroExterior = Me.NB_DiametroExterior.Value
            .DiametroInterior = Me.NB_DiametroInterior.Value
            .DiametroBola = Me.NB_DiametroBola.Value
        End With

        Try
            ' A rule failure returns without setting DialogResult, so the dialog stays open for
            ' correction.
            If Not CheckReglas(Me.R) Then
                Return
            End If
            If Me.Nuevo Then
                Service.RodamientoService.Insert(Me.R)
            Else
                Service.RodamientoService.Update(Me.R)
            End If

            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception
            If Me.Nuevo Then
                ' Yes leaves the dialog open to retry, and No closes it with Cancel.
                If MsgService.ShowMsg("ErrorInsertarRodamiento", vbCrLf, MsgBoxStyle.Critical Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                End If
            Else
                If MsgService.ShowMsg("ErrorActualizarRodamiento", vbCrLf, MsgBoxStyle.Critical Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                End If
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Rules are checked in order and only the first failure is shown: the name must be at most 15
    ''' characters, not empty and free of '@', and a manufacturer must be chosen.
    ''' </summary>
    Function CheckReglas(ByVal entity As Rodamiento) As Boolean

        If entity.Nombre.Length > 15 Then
            MsgService.ShowMsg("ErrorRodamientoCodigoLargo", MsgBoxStyle.Exclamation)
            Return (False)
        End If

        If entity.Nombre.Length = 0 Then
            MsgService.ShowMsg("ErrorRodamientoSinCodigo", MsgBoxStyle.Exclamation)
            Return (False)
        End If

        ' Si el codigo contiene un @ -> al lanzar una Query, no hace match si el registro se repite, y el @ fue omitido.
        If entity.Nombre.IndexOf("@") <> -1 Then
            MsgService.ShowMsg("ErrorRodamientoArroba", MsgBoxStyle.Exclamation)
            Return (False)
        End If

        If entity.Fabricante = -1 Then
            MsgService.ShowMsg("ErrorRodamientoSinFabricante", MsgBoxStyle.Exclamation)
            Return (False)
        End If
        Return (True)

    End Function

    ''' <summary>
    ''' The member names are used directly as the unit label text.
    ''' </summary>
    Private Enum Unidad
        CPM
        Hz
    End Enum
    Private Sub RB_CPM_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_CPM.CheckedChanged, _
        RB_Hz.CheckedChanged

        ' Both radio buttons run this handler, so a switch raises it twice. Each pass sets the
        ' labels from whichever button is checked and rescales the frequencies.
        If Me.RB_CPM.Checked Then
            Me.L_UnidadBPFI.Text = Unidad.CPM.ToString
            Me.L_UnidadBPFO.Text = Unidad.CPM.ToString
            Me.L_UnidadBSP.Text = Unidad.CPM.ToString
            Me.L_UnidadFTF.Text = Unidad.CPM.ToString
        End If

        If Me.RB_Hz.Checked Then
            Me.L_UnidadBPFI.Text = Unidad.Hz.ToString
            Me.L_UnidadBPFO.Text = Unidad.Hz.ToString
            Me.L_UnidadBSP.Text = Unidad.Hz.ToString
            Me.L_UnidadFTF.Text = Unidad.Hz.ToString
        End If

        Me.SetFrecuenciasCaracteristicas()

    End Sub

    Private Sub NB_RPM_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NB_RPM.TextChanged, NB_RPM.ValueChanged
        Me.SetFrecuenciasCaracteristicas()

    End Sub

    Private Sub NB_RPM_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NB_RPM.LostFocus
        Me.NB_RPM.Value = Me.NB_RPM.Value
    End Sub

    Private Sub SetFrecuenciasCaracteristicas()

        ' Frequency = factor * RPM / divisor, rounded to 3 decimals. A factor of 3.5 at 1200 RPM
        ' shows 4200 in CPM or 70 in Hz.
        Dim factorRPm As Integer = 1
        If Me.RB_Hz.Checked Then
            factorRPm = 60
        End If

        Me.NB_BPFO.Value = Math.Round(Me.BPFO * Me.NB_RPM.Value / factorRPm, 3)
        Me.NB_BPFI.Value = Math.Round(Me.BPFI * Me.NB_RPM.Value / factorRPm, 3)
        Me.NB_BSP.Value = Math.Round(Me.BSP * Me.NB_RPM.Value / factorRPm, 3)
        Me.NB_FTF.Value = Math.Round(Me.FTF * Me.NB_RPM.Value / factorRPm, 3)

    End Sub

    Private Sub NB_Cantidad_ValueChange(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles NB_Cantidad.ValueChange, NB_AnguloContacto.ValueChange, _
        NB_DiametroBola.ValueChange, NB_DiametroExterior.ValueChange, NB_DiametroInterior.ValueChange

        ' -1 is these boxes' null value, so calculation is enabled only when all five geometry
        ' inputs hold a valid number.
        Dim habilitado As Boolean = True
        habilitado = habilitado And (Me.NB_AnguloContacto.Value <> -1)
        habilitado = habilitado And (Me.NB_Cantidad.Value <> -1)
        habilitado = habilitado And (Me.NB_DiametroBola.Value <> -1)
        habilitado = habilitado And (Me.NB_DiametroExterior.Value <> -1)
        habilitado = habilitado And (Me.NB_DiametroInterior.Value <> -1)

        Me.B_CalcularFrecCarac.Enabled = habilitado

    End Sub

    Private Sub NB_Cantidad_TextChange(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles NB_Cantidad.TextChanged, NB_AnguloContacto.TextChanged, _
        NB_DiametroBola.TextChanged, NB_DiametroExterior.TextChanged, NB_DiametroInterior.TextChanged

        ' The same check runs on every text change, because typing alone does not raise
        ' ValueChange until Value is set.
        Dim habilitado As Boolean = True
        habilitado = habilitado And (Me.NB_AnguloContacto.Value <> -1)
        habilitado = habilitado And (Me.NB_Cantidad.Value <> -1)
        habilitado = habilitado And (Me.NB_DiametroBola.Value <> -1)
        habilitado = habilitado And (Me.NB_DiametroExterior.Value <> -1)
        habilitado = habilitado And (Me.NB_DiametroInterior.Value <> -1)

        Me.B_CalcularFrecCarac.Enabled = habilitado

    End Sub

    Private Sub B_CalcularFrecCarac_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CalcularFrecCarac.Click

        If Me.NB_Cantidad.Value = -1 Then
            Return
        End If
        If Me.NB_DiametroExterior.Value = -1 Then
            Return
        End If
        If Me.NB_DiametroInterior.Value = -1 Then
            Return
        End If
        If Me.NB_DiametroBola.Value = -1 Then
            Return
        End If
        If Me.NB_AnguloContacto.Value = -1 Then
            Return
        End If

        ' The outer diameter must be at least the inner one, and their gap at least one ball
        ' diameter. For example, 52 and 25 leave 27, enough for a 7.9 ball.
        If Me.NB_DiametroExterior.Value < Me.NB_DiametroInterior.Value Or Me.NB_DiametroExterior.Value - Me.NB_DiametroInterior.Value < Me.NB_DiametroBola.Value Then
            MsgService.ShowMsg("ErrorCaracMec", MsgBoxStyle.Exclamation)
            Return
        End If

        Dim N As Integer
        Dim D As Single
        Dim Dm As Single
        Dim Gamma As Single
        Dim Cos_Gamma As Single
        Dim FTF_factor As Single = 1

        N = CInt(Me.NB_Cantidad.Value)
        ' The division by 10 cancels in every ratio below, so it does not change the factors.
        D = Me.NB_DiametroBola.Value / 10
        Dm = (Me.NB_DiametroExterior.Value / 10 + Me.NB_DiametroInterior.Value / 10) / 2
        ' Gamma holds the cosine of the contact angle, and Cos_Gamma holds (D / Dm) * cos(angle).
        Gamma = Math.Cos(CDbl(Me.NB_AnguloContacto.Value) * Math.PI / 180)
        Cos_Gamma = Gamma * D / Dm

        ' These are per-revolution factors. N=9, D=7.9, diameters 52 and 25 and angle 0 give a
        ' ratio of about 0.205, so FTF is 0.397, BSP 2.334, BPFI 5.423 and BPFO 3.577.
        Me.FTF = FTF_factor * (1 - Cos_Gamma) / 2
        Me.BSP = Dm / (2 * D) * (1 - Cos_Gamma * Cos_Gamma)
        Me.BPFI = N * FTF_factor * (1 + Cos_Gamma) / 2
        Me.BPFO = N * FTF_factor * (1 - Cos_Gamma) / 2

        ' The new factors are already stored when this runs, so an error while filling the boxes
        ' only shows a message.
        Try
            Me.SetFrecuenciasCaracteristicas()
        Catch ex As Exception
            MsgService.ShowMsg("ErrorFrecCarac", vbCrLf, MsgBoxStyle.Exclamation)
        End Try

    End Sub
End Class
