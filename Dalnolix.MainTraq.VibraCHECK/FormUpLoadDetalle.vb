' Shows an upload's outcome as a grid of five count rows (not recorded, existing, not measured,
' recorded, total) against three columns: measurements, spectra and waveforms. On load the row
' captions are localized through MsgService. Each setter then fills one column and tints nonzero
' warning cells. When errors are reported, it also enables the error button and appends detail
' text to a shared buffer, which the button shows in a modal FormUpLoadErrores. The designer must
' supply five list items with at least four subitems each, or the indexed accesses throw.
Imports Dalnolix.MainTraq
Imports Dalnolix.MainTraq.Interfaces
Imports Dalnolix.MainTraq.VibraCHECK.Propiedades

Public Class FormUpLoadDetalle

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' The setters rely on this fixed row order: row 0 holds error counts, row 4 totals.
    ''' </summary>
    Private Sub FormUpLoadDetalle_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LV_Detalle.Items(0).Text = MsgService.GetMsg("NoGrabados")
        LV_Detalle.Items(1).Text = MsgService.GetMsg("Existentes")
        LV_Detalle.Items(2).Text = MsgService.GetMsg("NoMedidos")
        LV_Detalle.Items(3).Text = MsgService.GetMsg("Grabados")
        LV_Detalle.Items(4).Text = MsgService.GetMsg("Total")

    End Sub

    ''' <summary>
    ''' Collects error sections from all three setters in call order and is never cleared, so
    ''' repeating a call for a column appends its detail again.
    ''' </summary>
    Dim m_TextoError As String = ""

    ''' <summary>
    ''' Fills subitem column 1. For example, Existentes = 3 and Errores = 0 gives a yellow "3" in
    ''' row 1, while row 0 stays uncolored and no text is added.
    ''' </summary>
    Public Sub SetDetalleDeMedicion(ByVal Total As Integer, ByVal Grabados As Integer, ByVal Existentes As Integer, ByVal NoMedidos As Integer, ByVal Errores As Integer, ByVal Detalle As String)

        LV_Detalle.Items(0).SubItems(1).Text = Errores.ToString
        LV_Detalle.Items(1).SubItems(1).Text = Existentes.ToString
        LV_Detalle.Items(2).SubItems(1).Text = NoMedidos.ToString
        LV_Detalle.Items(3).SubItems(1).Text = Grabados.ToString
        LV_Detalle.Items(4).SubItems(1).Text = Total.ToString
        If Existentes > 0 Then LV_Detalle.Items(1).SubItems(1).BackColor = Color.Yellow
        If NoMedidos > 0 Then LV_Detalle.Items(2).SubItems(1).BackColor = Color.Yellow
        If Errores > 0 Then

            LV_Detalle.Items(0).SubItems(1).BackColor = Color.Red
            LV_Detalle.Items(0).SubItems(1).ForeColor = Color.White
            B_Errores.Enabled = True

            ' The heading, colon and blank lines keep consecutive sections visibly apart in the
            ' popup.
            m_TextoError = m_TextoError & MsgService.GetMsg("MEDICIONESNOGRABADAS") & ":" & vbCrLf & vbCrLf & _
                        Detalle & vbCrLf & vbCrLf

        End If

    End Sub

    ''' <summary>
    ''' Works like the measurement setter but writes subitem column 2 and heads its section as
    ''' spectra.
    ''' </summary>
    Public Sub SetDetalleDeEspectro(ByVal Total As Integer, ByVal Grabados As Integer, ByVal Existentes As Integer, ByVal NoMedidos As Integer, ByVal Errores As Integer, ByVal Detalle As String)

        LV_Detalle.Items(0).SubItems(2).Text = Errores.ToString
        LV_Detalle.Items(1).SubItems(2).Text = Existentes.ToString
        LV_Detalle.Items(2).SubItems(2).Text = NoMedidos.ToString
        LV_Detalle.Items(3).SubItems(2).Text = Grabados.ToString
        LV_Detalle.Items(4).SubItems(2).Text = Total.ToString
        If Existentes > 0 Then LV_Detalle.Items(1).SubItems(2).BackColor = Color.Yellow
        If NoMedidos > 0 Then LV_Detalle.Items(2).SubItems(2).BackColor = Color.Yellow
        If Errores > 0 Then

            LV_Detalle.Items(0).SubItems(2).BackColor = Color.Red
            LV_Detalle.Items(0).SubItems(2).ForeColor = Color.White
            B_Errores.Enabled = True

            m_TextoError = m_TextoError & MsgService.GetMsg("ESPECTROSNOGRABADOS") & ":" & vbCrLf & vbCrLf & _
                        Detalle & vbCrLf & vbCrLf

        End If

    End Sub

    ''' <summary>
    ''' Writes subitem column 3 for waveforms.
    ''' </summary>
    Public Sub SetDetalleDeFormaDeOnda(ByVal Total As Integer, ByVal Grabados As Integer, ByVal Existentes As Integer, ByVal NoMedidos As Integer, ByVal Errores As Integer, ByVal Detalle As String)

        LV_Detalle.Items(0).SubItems(3).Text = Errores.ToString
        LV_Detalle.Items(1).SubItems(3).Text = Existentes.ToString
        LV_Detalle.Items(2).SubItems(3).Text = NoMedidos.ToString
        LV_Detalle.Items(3).SubItems(3).Text = Grabados.ToString
        LV_Detalle.Items(4).SubItems(3).Text = Total.ToString
        If Existentes > 0 Then LV_Detalle.Items(1).SubItems(3).BackColor = Color.Yellow
        If NoMedidos > 0 Then LV_Detalle.Items(2).SubItems(3).BackColor = Color.Yellow
        If Errores > 0 Then

            LV_Detalle.Items(0).SubItems(3).BackColor = Color.Red
            LV_Detalle.Items(0).SubItems(3).ForeColor = Color.White
            B_Errores.Enabled = True

            m_TextoError = m_TextoError & MsgService.GetMsg("FORMASDEONDANOGRABADAS") & ":" & vbCrLf & vbCrLf & _
                        Detalle & vbCrLf & vbCrLf

        End If

    End Sub

    Private Sub B_Errores_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Errores.Click

        ' Using disposes the dialog after it closes.
        Using PopUp As New FormUpLoadErrores(m_TextoError)
            PopUp.ShowDialog()
        End Using

    End Sub

End Class
