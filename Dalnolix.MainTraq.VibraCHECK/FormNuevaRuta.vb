' Runs a dialog that creates a route. The constructor seeds a blank Ruta, and Load copies it into
' the controls and fills the folder tree. Picking a folder sets the route's folder and its full
' path. Accept validates the entry, copies the controls back and inserts the route.
Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Presentacion.Propiedades
Imports Dalnolix.MainTraq.Service

Partial Public Class FormNuevaRuta

  Private R As Ruta
  Private Nueva As Boolean

  Sub New()
    MyBase.New()

    InitializeComponent()
    Me.Nueva = True

    Me.R = New Ruta
    With Me.R
      ' -1 means no folder has been chosen yet, and B_Aceptar_Click will not save while it stays
      ' -1.
      .Carpeta = -1
      .Nombre = ""
      .Periodo = -1
      .ProximaInspeccion = Now
      .IdRuta = 0
      .UltimaInspeccion = Nothing
    End With

  End Sub

#Region " Propiedades "

  Public ReadOnly Property Ruta() As Ruta
    Get
      Return Me.R
    End Get
  End Property

  Private _PathCompleto As String
  Public ReadOnly Property PathCompleto() As String
    Get
      Return Me._PathCompleto
    End Get
  End Property

#End Region

#Region " Eventos "

  Private Sub FormRuta_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    With Me.R
      Me.TB_Nombre.Text = .Nombre
      Me.NB_Periodo.Value = .Periodo
      Me.DTP_ProximaInspeccion.Value = .ProximaInspeccion
    End With

    Me.ArbolDeCarpeta1.CargarArbol()

    Me.P_Ruta.Focus()

  End Sub

  Private Sub B_Aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Aceptar.Click
    If Me.TB_Nombre.TextLength = 0 Then
      MsgService.ShowMsg("IngreseNombreRuta", MsgBoxStyle.Exclamation)
      Exit Sub
    End If

    If Me.R.Carpeta = -1 Then
      MsgService.ShowMsg("SeleccioneCarpetaRuta", MsgBoxStyle.Exclamation)
      Exit Sub
    End If

    With Me.R
      .Nombre = Me.TB_Nombre.Text
      .Periodo = Me.NB_Periodo.Value
      .UltimaInspeccion = Nothing
      .ProximaInspeccion = Me.DTP_ProximaInspeccion.Value
    End With

    Try
      RutaService.InsertRuta(Me.R)
      ' Setting DialogResult closes the modal dialog with OK, after which callers can read Ruta
      ' and PathCompleto.
      Me.DialogResult = Windows.Forms.DialogResult.OK
    Catch ex As Exception
      ' Answering Yes leaves DialogResult unset, so the dialog stays open for another attempt.
      If MsgService.ShowMsg("ErrorNuevaRutaPregContinuar", vbNewLine, MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
      End If
    End Try

  End Sub


  Private Sub ArbolDeCarpeta1_OnCarpetaSelected(ByVal Carpeta As Entity.CarpetaLiviana, ByVal PathCompleto As String) Handles ArbolDeCarpeta1.OnCarpetaSelected
    ' This is the only place where Carpeta leaves its -1 starting value.
    Me.R.Carpeta = Carpeta.Carpeta
    Me._PathCompleto = PathCompleto
  End Sub
#End Region
End Class
