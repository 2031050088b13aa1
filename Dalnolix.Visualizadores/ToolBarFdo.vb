' Hosts a fixed set of toolbar buttons and keeps the control's width equal to the total width of
' the buttons currently visible. Each button is an instance of the nested ToolBarButton type,
' which raises OnChanges when its Visible value actually changes. The constructor wires each
' button's OnChanges to AcomodarBotones, which adds up the widths again. Callers reach the buttons
' through the read-only Boton_ properties. Clicks on the inner toolbar are raised again as
' OnClickEnBoton, carrying the clicked button.
Option Strict On

Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.Drawing

Public Class ToolBarFdo

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        ' Handlers are attached after InitializeComponent, so the button fields already exist;
        ' showing or hiding any of these buttons resizes the control.
        AddHandler TBB_AutoEscalar.OnChanges, AddressOf AcomodarBotones
        AddHandler TBB_CursorPrincipal.OnChanges, AddressOf AcomodarBotones
        AddHandler TBB_CursorSecundario.OnChanges, AddressOf AcomodarBotones
        AddHandler TBB_CursorPeriodico.OnChanges, AddressOf AcomodarBotones
        AddHandler TBB_Selector.OnChanges, AddressOf AcomodarBotones
        AddHandler TBB_Sep1.OnChanges, AddressOf AcomodarBotones
        AddHandler TBB_Sep2.OnChanges, AddressOf AcomodarBotones
        AddHandler TBB_CursorSecundario.OnChanges, AddressOf AcomodarBotones
        AddHandler TBB_ZoomMas.OnChanges, AddressOf AcomodarBotones
        AddHandler TBB_ZoomMenos.OnChanges, AddressOf AcomodarBotones
        AddHandler TBB_ZoomSelector.OnChanges, AddressOf AcomodarBotones
        AddHandler TBB_Escuchar.OnChanges, AddressOf AcomodarBotones

    End Sub

    Public Class ToolBarButton
        Inherits System.Windows.Forms.ToolBarButton

        Friend Event OnChanges()
        ''' <summary>
        ''' Shadows hides the base property rather than overriding it, so OnChanges fires only when
        ''' Visible is set through a reference typed as this nested class; setting it through the
        ''' base type changes visibility without resizing the control.
        ''' </summary>
        Shadows Property Visible() As Boolean
            Get
                Return MyBase.Visible
            End Get
            Set(ByVal Value As Boolean)
                ' Comparing first means that assigning the current value raises no event and
                ' causes no needless resize.
                If MyBase.Visible <> Value Then
                    MyBase.Visible = Value
                    RaiseEvent OnChanges()
                End If
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Returns the instance held by the field, so a caller who toggles Visible through this
    ''' property makes the toolbar resize.
    ''' </summary>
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

    Public ReadOnly Property Boton_Sep1() As ToolBarButton
        Get
            Return TBB_Sep1
        End Get
    End Property

    Public ReadOnly Property Boton_CursorPrincipal() As ToolBarButton
        Get
            Return TBB_CursorPrincipal
        End Get
    End Property

    Public ReadOnly Property Boton_CursorSecundario() As ToolBarButton
        Get
            Return TBB_CursorSecundario
        End Get
    End Property

    Public ReadOnly Property Boton_CursorPeriodico() As ToolBarButton
        Get
            Return TBB_CursorPeriodico
        End Get
    End Property

    Public ReadOnly Property Boton_Sep2() As ToolBarButton
        Get
            Return TBB_Sep2
        End Get
    End Property

    Public ReadOnly Property Boton_Escuchar() As ToolBarButton
        Get
            Return TBB_Escuchar
        End Get
    End Property


    ''' <summary>
    ''' Adds the Rectangle width of each visible button, so the order of the checks does not matter;
    ''' for example, visible buttons of widths 24, 24 and 8 give a control width of 56. Hidden
    ''' buttons add nothing, and with no button visible the width becomes zero.
    ''' </summary>
    Private Sub AcomodarBotones()
        Dim ancho As Integer = 0

        If TBB_AutoEscalar.Visible Then
            ancho += TBB_AutoEscalar.Rectangle.Width
        End If

        If TBB_CursorPeriodico.Visible Then
            ancho += TBB_CursorPeriodico.Rectangle.Width
        End If
        If TBB_CursorSecundario.Visible Then
            ancho += TBB_CursorSecundario.Rectangle.Width
        End If
        If TBB_CursorPrincipal.Visible Then
            ancho += TBB_CursorPrincipal.Rectangle.Width
        End If
        If TBB_Escuchar.Visible Then
            ancho += TBB_Escuchar.Rectangle.Width
        End If
        If TBB_Selector.Visible Then
            ancho += TBB_Selector.Rectangle.Width
        End If
        If TBB_Sep1.Visible Then
            ancho += TBB_Sep1.Rectangle.Width
        End If
        If TBB_Sep2.Visible Then
            ancho += TBB_Sep2.Rectangle.Width
        End If
        If TBB_ZoomMas.Visible Then
            ancho += TBB_ZoomMas.Rectangle.Width
        End If
        If TBB_ZoomMenos.Visible Then
            ancho += TBB_ZoomMenos.Rectangle.Width
        End If
        If TBB_ZoomSelector.Visible Then
            ancho += TBB_ZoomSelector.Rectangle.Width
        End If

        Me.Width = ancho
    End Sub

    ''' <summary>
    ''' Raised once for each click on the inner toolbar, carrying the button that was clicked.
    ''' </summary>
    Public Event OnClickEnBoton(ByVal B As ToolBarButton)
    Private Sub ToolBarAmigo_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBarAmigo.ButtonClick
        ' CType needs the clicked button to be of the nested ToolBarButton type; a plain
        ' base-class button would throw InvalidCastException here.
        RaiseEvent OnClickEnBoton(CType(e.Button, ToolBarButton))
    End Sub

End Class
