''' <summary>
''' A progress window for an export or import run. Worker threads report through SetDetalle,
''' SetProgreso and UpLoadFinish, and each call is passed to the window's thread with BeginInvoke.
''' Ready and Cancelado decide how the window closes: before UpLoadFinish, closing counts as a
''' cancel and raises OnUpLoadCancel once; after it, the result is OK and the detail button can show
''' the stored error text.
''' </summary>
Public Class FormProgress

#Region " Miembros "
    'Enums
    Public Enum ProgressImage
        ''' <summary>
        ''' These values also serve as indexes into IL_EspFdo, which supplies the icon drawn over
        ''' PB_Estado; Ninguna means no icon is drawn.
        ''' </summary>
        Rutas = 0
        Maquinas = 1
        Puntos = 2
        ListaDeAnalisis = 3
        Espectro = 4
        FormaDeOnda = 5
        Ninguna = 6
    End Enum

    'Eventos
    Public Delegate Sub OnUpLoadCancelEventHandler()
    Public Event OnUpLoadCancel As OnUpLoadCancelEventHandler

    'Variables
    Private Img As ProgressImage = ProgressImage.Ninguna
    Private ImageCounter As Integer
    Private Ready As Boolean = False
    Private Cancelado As Boolean = False
    Private ErrorImportacion As String

#End Region

#Region " Constructor "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#End Region

#Region " Metodos Privados "
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        B_Detalle.Visible = False
        PB_Estado.Image = IL_Estado.Images.Item(0)
        ImageCounter = 8
    End Sub

    Public Sub IncrementarImagen()
        ImageCounter += 1
        ' Cycles through IL_Estado; with four images the counter goes 3 then 0.
        If ImageCounter = IL_Estado.Images.Count Then
            ImageCounter = 0
        End If
        PB_Estado.Image = IL_Estado.Images.Item(ImageCounter)
    End Sub

    Private Sub PB_Estado_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PB_Estado.Paint
        If Img = ProgressImage.Ninguna Then Exit Sub
        ' X moves from 25 to about 91.7 as progress runs from 0 to 100.
        Dim X As Single = (PB_Parcial.Value / 1.5) + 25
        ' Y follows an arc: 30 at 0 and 100 percent, 40 at 50 percent, so the icon dips in the
        ' middle; at 75 percent Y is 37.5.
        Dim Y As Single = 40 - (10 * (PB_Parcial.Value - 50) ^ 2) / 2500
        e.Graphics.DrawImage(IL_EspFdo.Images.Item(Img), X, Y)
    End Sub

    Private Sub B_Cancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_Cancelar.Click
        RaiseEvent OnUpLoadCancel()
        ' Setting this stops the Closing handler from raising OnUpLoadCancel a second time.
        Cancelado = True
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Closing before UpLoadFinish counts as a cancel and raises OnUpLoadCancel, unless the cancel button already raised it.
    ''' </summary>
    Private Sub FormUpLoadProgress_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If Not Ready Then
            If Not Cancelado Then RaiseEvent OnUpLoadCancel()
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Else
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

#End Region

#Region " Metodos Publicos "
    Public Sub SetDetalle(ByVal Texto As String)
        ' The export and import threads report here: the window's own thread draws the change.
        If InvokeRequired Then BeginInvoke(New Action(Of String)(AddressOf SetDetalle), Texto) : Return
        L_Descripcion.Text = Texto
        L_Descripcion.Refresh()
    End Sub

    Public Sub SetProgreso(ByVal Img As ProgressImage, ByVal Progreso As Short)
        If InvokeRequired Then BeginInvoke(New Action(Of ProgressImage, Short)(AddressOf SetProgreso), Img, Progreso) : Return
        L_Porcentaje.Show()
        L_Porcentaje.Text = Progreso.ToString & "%"
        L_Porcentaje.Refresh()
        ' Progreso has to be within PB_Parcial's range, because the paint handler reads this value
        ' to place the icon.
        PB_Parcial.Value = Progreso
        Me.Img = Img
        ' With no image the animation resets to its first frame rather than advancing.
        If Img = ProgressImage.Ninguna Then 'Acaba de transferir el resultado de su procesamiento
            PB_Estado.Image = IL_Estado.Images.Item(0)
        Else
            IncrementarImagen()
        End If
    End Sub

    Public Sub UpLoadFinish(ByVal MostrarDetalle As Boolean, ByVal ErrorImportacion As String)
        If InvokeRequired Then BeginInvoke(New Action(Of Boolean, String)(AddressOf UpLoadFinish), MostrarDetalle, ErrorImportacion) : Return
        ' From here on, closing returns OK and raises no cancel.
        Ready = True
        B_Cancelar.Hide()
        B_Aceptar.Show()
        B_Detalle.Visible = MostrarDetalle
        ' Clearing Img makes the paint handler skip the icon, and the refresh below redraws
        ' PB_Estado without it.
        Img = ProgressImage.Ninguna
        PB_Estado.Image = IL_Estado.Images.Item(0)
        Me.ErrorImportacion = ErrorImportacion
        PB_Estado.Refresh()
    End Sub

    Private Sub B_Detalle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_Detalle.Click
        ' Using disposes the error dialog once it closes.
        Using _FormDetalleErrores As New FormDetalleErrores(ErrorImportacion)
            _FormDetalleErrores.ShowDialog()
        End Using
    End Sub

#End Region

End Class
