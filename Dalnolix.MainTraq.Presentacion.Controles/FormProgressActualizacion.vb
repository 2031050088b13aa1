' Shows three progress bars for folders, machines and points; they reset to zero on load, callers
' advance them through the setters, and UpLoadFinish closes the form with OK.
Imports System.Windows.Forms
Public Class FormProgressActualizacion

    Sub New()
        InitializeComponent()
    End Sub

    Private Sub FormVibraCHECKUpLoad_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PB_Carpetas.Value = 0
        PB_Maquinas.Value = 0
        PB_Puntos.Value = 0
    End Sub

    Public Sub UpLoadFinish()
        ' Setting DialogResult on a form shown with ShowDialog closes it and makes ShowDialog
        ' return OK.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' A value outside the bar's Minimum to Maximum range raises ArgumentOutOfRangeException.
    ''' </summary>
    Public Sub SetearValorCarpetas(ByVal Porcentaje As Integer)
        PB_Carpetas.Value = Porcentaje
    End Sub
    Public Sub SetearValorMaquinas(ByVal Porcentaje As Integer)
        PB_Maquinas.Value = Porcentaje
    End Sub
    Public Sub SetearValorPuntos(ByVal Porcentaje As Integer)
        PB_Puntos.Value = Porcentaje
    End Sub
End Class
