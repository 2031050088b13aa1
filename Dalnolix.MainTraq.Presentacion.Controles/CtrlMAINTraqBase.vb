''' <summary>
''' 	Clase base que ofrece ciertas propiedades basicas a todos
'''     los controles ('UserControl') usados en la aplicacion.
''' </summary>
''' <remarks>
'''     La misma implementa, de todos modos, ciertas funcionalidades que podrian
'''     ser mas que comunes a todos los controles.
''' </remarks>
''' <history>#Revision 20/10/2005 15:00</history>
Public Class CtrlMAINTraqBase
    Inherits UserControl

#Region "Eventos"
    ''' <summary>
    ''' Raised when the close cross image is clicked; the sender passed is this control, not the
    ''' picture box.
    ''' </summary>
    Public Event OnCruzPushed(ByVal sender As Object, ByVal e As System.EventArgs)
#End Region

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

#Region "Propiedades Ocultas del Diseñador"
    ''' <summary>
    ''' Only the CruzVisible setter brings the two cross picture boxes in line with this flag; the
    ''' initial True is not applied to them here.
    ''' </summary>
    Private _CruzVisible As Boolean = True
#End Region

#Region "Eventos Handlers"
    Private Sub PB_Cruz_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PB_Cruz.Click
        RaiseEvent OnCruzPushed(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Hovering the pushed image shows PB_Cruz, and leaving PB_Cruz restores the pushed image, so
    ''' the two swap as a hover effect.
    ''' </summary>
    Private Sub PB_CruzPushed_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PB_CruzPushed.MouseMove
        PB_Cruz.Show()
        PB_CruzPushed.Hide()
    End Sub

    Private Sub PB_Cruz_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PB_Cruz.MouseLeave
        PB_Cruz.Hide()
        PB_CruzPushed.Show()
    End Sub
#End Region

#Region "Propiedades"
    ''' <summary>
    ''' HeaderText reads and writes L_Header.Text directly, so derived controls such as the database
    ''' control share one header label.
    ''' </summary>
    <ComponentModel.Localizable(True)> Public Property HeaderText() As String
        Get
            Return L_Header.Text
        End Get
        Set(ByVal Value As String)
            L_Header.Text = Value
        End Set
    End Property

    Public Property HeaderVisible() As Boolean
        Get
            Return P_Header.Visible
        End Get
        Set(ByVal Value As Boolean)
            P_Header.Visible = Value
        End Set
    End Property

    Public Property CruzVisible() As Boolean
        Get
            Return _CruzVisible
        End Get
        Set(ByVal Value As Boolean)
            _CruzVisible = Value
            ' True shows only the pushed image, leaving PB_Cruz for hover; False hides both.
            If (_CruzVisible) Then
                PB_Cruz.Visible = False
                PB_CruzPushed.Visible = True
            Else
                PB_Cruz.Visible = False
                PB_CruzPushed.Visible = False
            End If
        End Set
    End Property


#End Region

End Class
