' Lets the user pick a folder from a tree: the tree's selection event stores the folder number and
' full path, and Accept closes the dialog with OK only after one has been picked, so callers read
' Carpeta and PathCarpeta once it returns OK.
Option Explicit On
Option Strict On
Imports MainTraq.Visual

Partial Public Class FormSeleccionarCarpeta
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' -1 marks that no folder has been picked yet, and Accept refuses to close while it holds.
    ''' </summary>
    Private _Carpeta As Integer = -1
    Private _PathCarpeta As String

    Private Sub FormRuta_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ArbolDeCarpeta1.CargarArbol()
    End Sub

    Private Sub B_Aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Aceptar.Click
        If _Carpeta = -1 Then
            MsgService.ShowMsg("SeleccioneCarpetaRuta", MsgBoxStyle.Exclamation)
        Else
            ' Setting DialogResult on a form shown with ShowDialog closes it and hands OK back to
            ' the caller.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    Public ReadOnly Property Carpeta() As Integer
        Get
            Return _Carpeta
        End Get
    End Property

    Public ReadOnly Property PathCarpeta() As String
        Get
            Return _PathCarpeta
        End Get
    End Property

    Private Sub ArbolDeCarpeta1_OnCarpetaSelected(ByVal Carpeta As Dalnolix.MainTraq.Entity.CarpetaLiviana, ByVal PathCompleto As String) Handles ArbolDeCarpeta1.OnCarpetaSelected
        _Carpeta = Carpeta.Carpeta
        _PathCarpeta = PathCompleto
    End Sub
End Class
