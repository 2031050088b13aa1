' Wraps a Windows Forms toolbar of spectral-view buttons, exposing each button through a read-only
' property and forwarding every click as a single OnClickEnBoton event that carries the clicked
' button. The buttons use a nested ToolBarButton subclass that raises OnChanges when its Visible
' value actually changes. The constructor subscribes AcomodarBotones to that event on every
' button, separators included, so showing or hiding any of them resizes the control to the summed
' width of the visible buttons. Callers therefore drive the layout only by toggling Visible
' through the exposed properties, with no separate resize call.
Partial Public Class ToolBarEspectral
    ''' <summary>
    ''' Handlers receive the nested ToolBarButton type, so they can compare it by reference against
    ''' the Boton_ properties to tell which button was pressed.
    ''' </summary>
    Public Delegate Sub OnClickEnBotonEventHandler(ByVal B As ToolBarButton)
    Public Event OnClickEnBoton As OnClickEnBotonEventHandler

    ''' <summary>
    ''' The subscriptions come after InitializeComponent because they dereference the TBB_ fields,
    ''' which must already hold button instances at that point.
    ''' </summary>
    Public Sub New()

        'Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()
        AddHandler TBB_AgregarEtiquetas.OnChanges, AddressOf AcomodarBotones
        ' Each button must be subscribed here; a button without its AddHandler line could change
        ' visibility without the control resizing.
        AddHandler TBB_AjustarRPM.OnChanges, AddressOf AcomodarBotones
        AddHandler TBB_AutoEscalar.OnChanges, AddressOf AcomodarBotones
        AddHandler TBB_BuscarMaximo.OnChanges, AddressOf AcomodarBotones
        AddHandler TBB_CursorArmónicas.OnChanges, AddressOf AcomodarBotones
        AddHandler TBB_CursorBandas.OnChanges, AddressOf AcomodarBotones
        AddHandler TBB_CursorPicos.OnChanges, AddressOf AcomodarBotones
        AddHandler TBB_CursorPrincipal.OnChanges, AddressOf AcomodarBotones
        AddHandler TBB_EscalaVertical.OnChanges, AddressOf AcomodarBotones
        AddHandler TBB_Etiquetas.OnChanges, AddressOf AcomodarBotones
        AddHandler TBB_FrecCar.OnChanges, AddressOf AcomodarBotones
        AddHandler TBB_Mascaras.OnChanges, AddressOf AcomodarBotones
        AddHandler TBB_Ordenes.OnChanges, AddressOf AcomodarBotones
        AddHandler TBB_Selector.OnChanges, AddressOf AcomodarBotones
        AddHandler TBB_Sep1.OnChanges, AddressOf AcomodarBotones
        AddHandler TBB_Sep2.OnChanges, AddressOf AcomodarBotones
        AddHandler TBB_Sep3.OnChanges, AddressOf AcomodarBotones
        AddHandler TBB_Sep4.OnChanges, AddressOf AcomodarBotones
        AddHandler TBB_UnidadF.OnChanges, AddressOf AcomodarBotones
        AddHandler TBB_ZoomMas.OnChanges, AddressOf AcomodarBotones
        AddHandler TBB_ZoomMenos.OnChanges, AddressOf AcomodarBotones
        AddHandler TBB_ZoomSelector.OnChanges, AddressOf AcomodarBotones
        AddHandler TBB_FuncionCascada.OnChanges, AddressOf AcomodarBotones
        AddHandler TBB_Sep5.OnChanges, AddressOf AcomodarBotones

    End Sub

    ''' <summary>
    ''' Recomputes the width from scratch as the sum of Rectangle.Width over the visible buttons,
    ''' and hidden buttons add nothing. For example, with only two 23-pixel buttons and one 8-pixel
    ''' separator visible the width becomes 54, and hiding the separator drops it to 46. No padding
    ''' or border is added, and if every button is hidden the width becomes 0.
    ''' </summary>
    Private Sub AcomodarBotones()
        ' Starts at 0 on each call, so the total never carries over from an earlier layout.
        Dim Dimensiones As Integer

        If Me.TBB_AgregarEtiquetas.Visible Then Dimensiones = Dimensiones + Me.TBB_AgregarEtiquetas.Rectangle.Width
        If Me.TBB_AjustarRPM.Visible Then Dimensiones = Dimensiones + Me.TBB_AjustarRPM.Rectangle.Width
        If Me.TBB_AutoEscalar.Visible Then Dimensiones = Dimensiones + Me.TBB_AutoEscalar.Rectangle.Width
        If Me.TBB_BuscarMaximo.Visible Then Dimensiones = Dimensiones + Me.TBB_BuscarMaximo.Rectangle.Width
        If Me.TBB_CursorArmónicas.Visible Then Dimensiones = Dimensiones + Me.TBB_CursorArmónicas.Rectangle.Width
        If Me.TBB_CursorBandas.Visible Then Dimensiones = Dimensiones + Me.TBB_CursorBandas.Rectangle.Width
        If Me.TBB_CursorPicos.Visible Then Dimensiones = Dimensiones + Me.TBB_CursorPicos.Rectangle.Width
        If Me.TBB_CursorPrincipal.Visible Then Dimensiones = Dimensiones + Me.TBB_CursorPrincipal.Rectangle.Width
        If Me.TBB_EscalaVertical.Visible Then Dimensiones = Dimensiones + Me.TBB_EscalaVertical.Rectangle.Width
        If Me.TBB_Etiquetas.Visible Then Dimensiones = Dimensiones + Me.TBB_Etiquetas.Rectangle.Width
        If Me.TBB_FrecCar.Visible Then Dimensiones = Dimensiones + Me.TBB_FrecCar.Rectangle.Width
        If Me.TBB_FuncionCascada.Visible Then Dimensiones = Dimensiones + Me.TBB_FuncionCascada.Rectangle.Width
        If Me.TBB_Mascaras.Visible Then Dimensiones = Dimensiones + Me.TBB_Mascaras.Rectangle.Width
        If Me.TBB_Ordenes.Visible Then Dimensiones = Dimensiones + Me.TBB_Ordenes.Rectangle.Width
        If Me.TBB_Selector.Visible Then Dimensiones = Dimensiones + Me.TBB_Selector.Rectangle.Width
        If Me.TBB_Sep1.Visible Then Dimensiones = Dimensiones + Me.TBB_Sep1.Rectangle.Width
        If Me.TBB_Sep2.Visible Then Dimensiones = Dimensiones + Me.TBB_Sep2.Rectangle.Width
        If Me.TBB_Sep3.Visible Then Dimensiones = Dimensiones + Me.TBB_Sep3.Rectangle.Width
        If Me.TBB_Sep4.Visible Then Dimensiones = Dimensiones + Me.TBB_Sep4.Rectangle.Width
        If Me.TBB_Sep5.Visible Then Dimensiones = Dimensiones + Me.TBB_Sep5.Rectangle.Width
        If Me.TBB_UnidadF.Visible Then Dimensiones = Dimensiones + Me.TBB_UnidadF.Rectangle.Width
        If Me.TBB_ZoomMas.Visible Then Dimensiones = Dimensiones + Me.TBB_ZoomMas.Rectangle.Width
        If Me.TBB_ZoomMenos.Visible Then Dimensiones = Dimensiones + Me.TBB_ZoomMenos.Rectangle.Width
        If Me.TBB_ZoomSelector.Visible Then Dimensiones = Dimensiones + Me.TBB_ZoomSelector.Rectangle.Width
        ' Assigning Width resizes the whole control, and this happens on every notified change,
        ' even when the total equals the current width.
        Me.Width = Dimensiones
    End Sub

    ''' <summary>
    ''' All buttons share the inner toolbar's ButtonClick event, so the button passed on, not the
    ''' handler, identifies the action.
    ''' </summary>
    Private Sub ToolBarAmigo_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBarAmigo.ButtonClick
        ' The cast succeeds only for buttons of the nested ToolBarButton type; a plain base-class
        ' button on ToolBarAmigo would make CType throw InvalidCastException.
        RaiseEvent OnClickEnBoton(CType(e.Button, ToolBarButton))
    End Sub

    ''' <summary>
    ''' The properties are read-only, so hosts can change a button's state, such as Visible or
    ''' Pushed, but cannot replace the instance that the resize wiring is attached to.
    ''' </summary>
    Public ReadOnly Property Boton_CambiarFuncionCascada() As ToolBarButton
        Get
            Return TBB_FuncionCascada
        End Get
    End Property

    ''' <summary>
    ''' Separators are exposed too, so a host can hide a separator along with its button group and
    ''' the width shrinks by the separator as well.
    ''' </summary>
    Public ReadOnly Property Boton_Sep1() As ToolBarButton
        Get
            Return TBB_Sep1
        End Get
    End Property

    Public ReadOnly Property Boton_Selector() As ToolBarButton
        Get
            Return TBB_Selector
        End Get
    End Property

    Public ReadOnly Property Boton_ZoomSelector() As ToolBarButton
        Get
            Return TBB_ZoomSelector
        End Get
    End Property

    Public ReadOnly Property Boton_ZoomMenos() As ToolBarButton
        Get
            Return TBB_ZoomMenos
        End Get
    End Property

    Public ReadOnly Property Boton_ZoomMas() As ToolBarButton
        Get
            Return TBB_ZoomMas
        End Get
    End Property

    Public ReadOnly Property Boton_AutoEscalar() As ToolBarButton
        Get
            Return TBB_AutoEscalar
        End Get
    End Property

    Public ReadOnly Property Boton_Sep2() As ToolBarButton
        Get
            Return TBB_Sep2
        End Get
    End Property

    Public ReadOnly Property Boton_CursorPrincipal() As ToolBarButton
        Get
            Return TBB_CursorPrincipal
        End Get
    End Property

    Public ReadOnly Property Boton_CursorArmónicas() As ToolBarButton
        Get
            Return TBB_CursorArmónicas
        End Get
    End Property

    Public ReadOnly Property Boton_CursorBandas() As ToolBarButton
        Get
            Return TBB_CursorBandas
        End Get
    End Property

    Public ReadOnly Property Boton_CursorPicos() As ToolBarButton
        Get
            Return TBB_CursorPicos
        End Get
    End Property

    Public ReadOnly Property Boton_Sep3() As ToolBarButton
        Get
            Return TBB_Sep3
        End Get
    End Property

    Public ReadOnly Property Boton_BuscarMaximo() As ToolBarButton
        Get
            Return TBB_BuscarMaximo
        End Get
    End Property

    Public ReadOnly Property Boton_AgregarEtiquetas() As ToolBarButton
        Get
            Return TBB_AgregarEtiquetas
        End Get
    End Property

    Public ReadOnly Property Boton_AjustarRPM() As ToolBarButton
        Get
            Return TBB_AjustarRPM
        End Get
    End Property

    Public ReadOnly Property Boton_Sep4() As ToolBarButton
        Get
            Return TBB_Sep4
        End Get
    End Property

    Public ReadOnly Property Boton_Etiquetas() As ToolBarButton
        Get
            Return TBB_Etiquetas
        End Get
    End Property

    Public ReadOnly Property Boton_FrecCar() As ToolBarButton
        Get
            Return TBB_FrecCar
        End Get
    End Property

    Public ReadOnly Property Boton_Mascaras() As ToolBarButton
        Get
            Return TBB_Mascaras
        End Get
    End Property

    Public ReadOnly Property Boton_Ordenes() As ToolBarButton
        Get
            Return TBB_Ordenes
        End Get
    End Property

    ''' <summary>
    ''' The qualified type name here is the same nested type that the other properties return.
    ''' </summary>
    Public ReadOnly Property Boton_Sep5() As ToolBarEspectral.ToolBarButton
        Get
            Return TBB_Sep5
        End Get
    End Property


    Public ReadOnly Property Boton_UnidadF() As ToolBarButton
        Get
            Return TBB_UnidadF
        End Get
    End Property

    Public ReadOnly Property Boton_EscalaVertical() As ToolBarButton
        Get
            Return TBB_EscalaVertical
        End Get
    End Property


#Region "ToolbarButton con Notificacion de cambio"
    ''' <summary>
    ''' The subclass adds only visibility notification; every other member is inherited unchanged.
    ''' </summary>
    Public Class ToolBarButton
        Inherits System.Windows.Forms.ToolBarButton
        Friend Delegate Sub OnChangesEventHandler()
        ''' <summary>
        ''' Friend limits subscription to code in this assembly, so outside callers see only
        ''' OnClickEnBoton.
        ''' </summary>
        Friend Event OnChanges As OnChangesEventHandler

        ''' <summary>
        ''' Shadows rather than Overrides means the notification happens only when Visible is set
        ''' through a reference typed as this nested class; setting it through a
        ''' System.Windows.Forms.ToolBarButton reference calls the base property and skips OnChanges
        ''' and the resize.
        ''' </summary>
        Public Shadows Property Visible() As Boolean
            Get
                Return MyBase.Visible
            End Get
            Set(ByVal Value As Boolean)
                ' The guard avoids raising OnChanges when the value is unchanged, so repeated
                ' Visible = True assignments cause no resize.
                If MyBase.Visible <> Value Then
                    ' The base value is updated before the event is raised, so AcomodarBotones
                    ' reads the new visibility when it sums the widths.
                    MyBase.Visible = Value
                    RaiseEvent OnChanges()
                End If
            End Set
        End Property

    End Class
#End Region

End Class
