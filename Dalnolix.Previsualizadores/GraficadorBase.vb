''' <summary>
''' A user control that paints through the base OnPaint only when a redraw flag is set. While the
''' control is being resized it only clears to BackColor, and a 50 ms timer does the full paint once
''' resizing stops. BeginUpdate and EndUpdate suppress painting and then refresh, and Actualizar
''' repaints either one region or the whole control. A nested application-wide message filter tracks
''' held keys and reports key down and key up with modifier flags. The control re-raises these as
''' its own events only while the mouse is over it.
''' </summary>
Public Class GraficadorBase
    Inherits System.Windows.Forms.UserControl
    Event On_KeyDown(ByVal letra As Keys)
    Event On_KeyUp(ByVal letra As Keys)
    Private WithEvents T As Timer
    Private redibujar As Boolean = False
    Private FormCreado As Boolean = False
    ''' <summary>
    ''' Registered in the constructor with Application.AddMessageFilter, so it sees key messages
    ''' posted to any window of the application, not just this control.
    ''' </summary>
    Private WithEvents FiltroDeMensajes As New MyAppFilter

    ''' <summary>
    ''' Stopping first makes the timer one-shot: it fires once, 50 ms after the last resize, and
    ''' then allows a full paint.
    ''' </summary>
    Private Sub T_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles T.Tick
        T.Stop()
        redibujar = True
        Me.Refresh()
    End Sub
    ''' <summary>
    ''' While redibujar is False only the background is cleared, and MyBase.OnPaint (which raises
    ''' Paint) is skipped, so derived drawing does not run during a resize burst.
    ''' </summary>
    Protected Overloads Overrides Sub onpaint(ByVal pe As System.Windows.Forms.PaintEventArgs)
        If Actualizando Then Exit Sub
        If redibujar = False Then pe.Graphics.Clear(Me.BackColor)
        If redibujar Then
            MyBase.OnPaint(pe)
        End If
    End Sub
    ''' <summary>
    ''' The first resize happens at creation and paints at once. Later resizes restart the timer, so
    ''' resizes at 0, 30 and 60 ms give one tick near 110 ms.
    ''' </summary>
    Private Sub PBb_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        If FormCreado = False Then
            FormCreado = True
            redibujar = True
            Refresh()
            Exit Sub
        End If
        redibujar = False
        T.Stop()
        T.Start()
    End Sub
    Public Sub New()
        MyBase.New()
        Application.AddMessageFilter(FiltroDeMensajes)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.EnableNotifyMessage, True)
        T = New System.Windows.Forms.Timer
        ' The debounce delay between the last resize and the full repaint.
        T.Interval = 50
    End Sub
    Private Shadows Property visible As Boolean
        Get

        End Get
        Set(ByVal Value As Boolean)

        End Set
    End Property
    Public Enum EMousePlace
        None = 0
        EjeX = 1
        EjeY = 2
        Grafico = 3
        Tablas = 4
    End Enum
    Private _Actualizando As Boolean = False
    ''' <summary>
    ''' Protected so derived classes can also skip work while an update is in progress.
    ''' </summary>
    Protected Property Actualizando() As Boolean
        Get
            Return _Actualizando
        End Get
        Set(ByVal Value As Boolean)
            _Actualizando = Value
        End Set
    End Property
    ''' <summary>
    ''' Not counted: one EndUpdate ends any number of BeginUpdate calls.
    ''' </summary>
    Public Sub BeginUpdate()
        Actualizando = True
    End Sub
    Public Sub EndUpdate()
        Actualizando = False
        Refresh()
    End Sub
    Public Sub Actualizar()
        If Actualizando Then Exit Sub
        Refresh()
    End Sub

    ''' <summary>
    ''' Invalidate plus Update paints only the given region and does it synchronously. This does not
    ''' set redibujar, so during a pending resize it only clears.
    ''' </summary>
    Public Sub Actualizar(ByVal Region As System.Drawing.Region)
        If Actualizando Then Exit Sub
        If Me.ActualizarPorRegiones Then
            Me.Invalidate(Region)
            Me.Update()
        Else
            Refresh()
        End If
    End Sub
    Private _ActualizarPorRegiones As Boolean = True
    Public Property ActualizarPorRegiones() As Boolean
        Get
            Return _ActualizarPorRegiones
        End Get
        Set(ByVal Value As Boolean)
            _ActualizarPorRegiones = Value
        End Set
    End Property

    ''' <summary>
    ''' Tracks whether the mouse is over the control, set on MouseEnter and cleared on MouseLeave,
    ''' not true keyboard focus.
    ''' </summary>
    Protected FocoOnMe As Boolean
    ''' <summary>
    ''' The filter reports keys for the whole application, so only those pressed while the mouse is
    ''' over this control are forwarded.
    ''' </summary>
    Private Sub FiltroDeMensajes_OnKeyDown(ByVal letra As System.Windows.Forms.Keys) Handles FiltroDeMensajes.OnKeyDown
        If FocoOnMe Then
            RaiseEvent On_KeyDown(letra)
        End If
    End Sub
    Private Sub FiltroDeMensajes_OnKeyUp(ByVal letra As System.Windows.Forms.Keys) Handles FiltroDeMensajes.OnKeyUp
        If FocoOnMe Then
            RaiseEvent On_KeyUp(letra)
        End If
    End Sub
    ''' <summary>
    ''' The control takes focus as soon as the mouse enters it.
    ''' </summary>
    Private Sub GraficadorBase_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseEnter
        Me.Focus()
        FocoOnMe = True
    End Sub
    Private Sub GraficadorBase_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.GotFocus
    End Sub
    Private Sub GraficadorBase_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.LostFocus
    End Sub
    Private Sub GraficadorBase_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseLeave
        FocoOnMe = False
    End Sub

    Public Class MyAppFilter
        Implements IMessageFilter
        Public Event OnKeyUp(ByVal letra As System.Windows.Forms.Keys)
        Private Const WM_KEYDOWN As Integer = &H100
        Private Const WM_KEYUP As Integer = &H101
        ''' <summary>
        ''' Holds virtual key codes as boxed Integers. Contains and Remove compare by value, so
        ''' codes can be found again.
        ''' </summary>
        Private ArregloTeclas As New ArrayList
        Private Declare Function GetAsyncKeyState Lib "user32" (ByVal vKey As Integer) As Short
        Public Event OnKeyDown(ByVal letra As System.Windows.Forms.Keys)

        ''' <summary>
        ''' The function has no Return, so it yields False and every message still reaches its
        ''' window.
        ''' </summary>
        Public Function PreFilterMessage(ByRef m As System.Windows.Forms.Message) As Boolean Implements System.Windows.Forms.IMessageFilter.PreFilterMessage
            Dim suma_teclas As Integer
            Select Case m.Msg
                Case WM_KEYDOWN
                    ' Auto-repeat key downs are not added twice, but each one still raises
                    ' OnKeyDown.
                    ' A key released while another window was active sends no key up here, so
                    ' keys that are no longer held are dropped from the list.
                    For i As Integer = ArregloTeclas.Count - 1 To 0 Step -1
                        ' The high bit of GetAsyncKeyState is set while the key is physically
                        ' down. The key of the current message is kept even if this test fails.
                        If CInt(ArregloTeclas(i)) <> m.WParam.ToInt32 AndAlso (GetAsyncKeyState(CInt(ArregloTeclas(i))) And &H8000) = 0 Then
                            ArregloTeclas.RemoveAt(i)
                        End If
                    Next
                    If ArregloTeclas.Contains(m.WParam.ToInt32) = False Then
                        ArregloTeclas.Add(m.WParam.ToInt32)
                    End If
                    ' The reported value is the key of the message with the held modifier keys
                    ' as flags, e.g. Shift plus A gives Keys.A Or Keys.Shift.
                    suma_teclas = ConModificadores(m.WParam.ToInt32)
                    RaiseEvent OnKeyDown(suma_teclas)
                Case WM_KEYUP
                    ' The value is raised before the released key is removed, so a released
                    ' modifier key still has its flag.
                    suma_teclas = ConModificadores(m.WParam.ToInt32)
                    RaiseEvent OnKeyUp(suma_teclas)
                    ' Removing the key after raising OnKeyUp keeps its modifier flag in the
                    ' reported value.
                    If ArregloTeclas.Contains(m.WParam.ToInt32) Then
                        ArregloTeclas.Remove(m.WParam.ToInt32)
                    End If
            End Select
        End Function
        ' The key with each held modifier key (Shift, Control, Alt) added as its flag.
        Private Function ConModificadores(ByVal Tecla As Integer) As Integer
            ' With ControlKey held and the message key S, the result is Keys.S Or Keys.Control.
            For Each new_key As Integer In ArregloTeclas
                If new_key = Keys.ShiftKey Then Tecla = Tecla Or Keys.Shift
                If new_key = Keys.ControlKey Then Tecla = Tecla Or Keys.Control
                If new_key = Keys.Menu Then Tecla = Tecla Or Keys.Alt
            Next
            Return Tecla
        End Function
    End Class

End Class
