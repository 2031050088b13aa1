Option Explicit On 
Option Strict On

Imports System.ComponentModel                                                    'Incorporado para referenciar la propiedad Localizable

''' <summary>
''' Control para manejar números y que implemente valores numéricos inválidos
''' </summary>
Public Class NumericUpDownWithNull
    Inherits System.Windows.Forms.UpDownBase

    ''' <summary>
    ''' Manejador para cuando cambie el valor del control
    ''' </summary>
    ''' <param name="sender">Objeto que lanza la llamada</param>
    ''' <param name="e">Parametros opcionales</param>
    Public Delegate Sub ValueChangeEventHandler(ByVal sender As Object, ByVal e As EventArgs)
    ''' <summary>
    ''' Controlador de eventos para ValueChange
    ''' </summary>
    Public Event ValueChange As ValueChangeEventHandler

    ''' <summary>
    ''' Separador decimal del idioma en que esta el sistema
    ''' </summary>
    Private _DecimalSeparator As Char
    ''' <summary>
    ''' Formato para permitir visualizar más de 3 digitos numéricos en intervalos de 3 digitos
    ''' </summary>
    Private _ParseDP As String = "#0"
    ''' <summary>
    ''' Texto que se muestra cuando el control no tiene un valor válido
    ''' </summary>
    Private _NullText As String = ""
    ''' <summary>
    ''' Variable donde se almacena el valor mínimo
    ''' </summary>
    Private _Minimum As Decimal = CDec(0)
    ''' <summary>
    ''' Variable donde se almacena el valor máximo
    ''' </summary>
    Private _Maximum As Decimal = 100
    ''' <summary>
    ''' Variable donde se almacena el numero de caracteres de parte decimal
    ''' </summary>
    Private _DecimalPlaces As Integer = 0
    ''' <summary>
    ''' Variable donde se almacena el paso cuando se presiona subir o bajar en el control
    ''' </summary>
    Private _Increment As Decimal = 1
    ''' <summary>
    ''' Variable donde se almacena el valor cuando no tiene un numero valido
    ''' </summary>
    Private _NullValue As Decimal = -1

    ''' <summary>
    ''' Variable que almacena el texto anterior en el control
    ''' </summary>
    Private _TextoAnterior As String = ""

    ''' <summary>
    ''' Constructor de la clase NumericUpDownWithNull
    ''' </summary>
    Public Sub New()
        MyBase.Text = ""
        ' Only the first character of the culture's currency decimal separator is kept, and
        ' key filtering accepts just that one character as a separator.
        Me._DecimalSeparator = Application.CurrentCulture.NumberFormat.CurrencyDecimalSeparator.Chars(0)
    End Sub

    ''' <summary>
    ''' Detecta si esta vacía la caja
    ''' </summary>
    Public ReadOnly Property IsNull() As Boolean
        Get
            ' True whenever Value yields the null value: empty text, the placeholder,
            ' unparsable text or a number outside the limits. If NullValue lies within
            ' Minimum..Maximum, typing that number also reads as null.
            Return CDec(Me.Value) = _NullValue
        End Get
    End Property
    ''' <summary>
    ''' Mensaje que despliega el control como si fuera nulo
    ''' </summary>
    <Localizable(True)> _
    Public Property [NullText]() As String
        Get
            Return _NullText
        End Get
        Set(ByVal Value As String)
            _NullText = Value
        End Set
    End Property

    ''' <summary>
    ''' Podemos utilizar la función ToString para interpretar el valor en formato string
    ''' </summary>
    Public Property Value() As Decimal
        Get
            ' Empty text and text that exactly matches NullText both read as "no value" before
            ' any parsing is tried.
            If Me.Text.Length = 0 Or String.Compare(Me.Text, _NullText) = 0 Then
                Return _NullValue
            End If
            Dim resul As Decimal
            Try
                ' Parsing follows the current culture, so grouped text such as "1,234.50" is
                ' read back. Text that does not parse, or that overflows Decimal, falls to the
                ' null value.
                resul = Convert.ToDecimal(Me.Text)   'Establecemos un punto de control para no tener error en tiempo de desarrollo de que se sobre-exede el máximo valor decimal
            Catch ex As Exception
                Return _NullValue
            End Try

            ' Both limits are inclusive. With the defaults 0..100, 100 is a value and 100.01
            ' reads as null.
            If (resul < _Minimum) Or (resul > _Maximum) Then
                Return _NullValue
            Else
                Return resul
            End If
        End Get
        Set(ByVal Value As Decimal)
            ' Any number outside the limits, including NullValue itself, shows the placeholder
            ' text instead of the number.
            If (Value < _Minimum) Or (Value > _Maximum) Then
                Me.Text = Me.NullText
            Else
                ' Fractional digits beyond DecimalPlaces are rounded off in the displayed
                ' text.
                Me.Text = Value.ToString(_ParseDP)
            End If
            ' Raised on every assignment, even when the value does not change.
            RaiseEvent ValueChange(Me, New EventArgs())
        End Set
    End Property

    ''' <summary>
    ''' Establece el valor mínimo que se puede establecer
    ''' </summary>
    Public Property [Minimum]() As Decimal
        Get
            Return _Minimum
        End Get
        Set(ByVal Value As Decimal)
            _Minimum = Value
        End Set
    End Property

    ''' <summary>
    ''' Establece el valor máximo que se puede establecer
    ''' </summary>
    Public Property [Maximum]() As Decimal
        Get
            Return _Maximum
        End Get
        Set(ByVal Value As Decimal)
            _Maximum = Value
        End Set
    End Property

    ''' <summary>
    ''' Número maximo de caracteres a desplegar en lapoción decimal de un numero (se toma el valor máximo decimales del constructor de decimales de un número)
    ''' </summary>
    ''' <remarks>Cambiar _ParseDP</remarks>
    Public Property [DecimalPlaces]() As Integer
        Get
            Return _DecimalPlaces
        End Get
        Set(ByVal Value As Integer)
            If Value < 0 Then
                ' A negative count is ignored, and both the format and the stored count keep
                ' their previous values.
                Exit Property       'Se debe de terminar la función
            ElseIf Value = 0 Then
                _ParseDP = "#0"
            Else
                ' With 2 places the format is "#,##0.00", so 1234.5 shows as "1,234.50" using
                ' the culture's separators.
                _ParseDP = "#," & New String("#"c, Value) & "0." & New String("0"c, Value)
            End If
            _DecimalPlaces = Value
        End Set
    End Property

    ''' <summary>
    ''' Cuanto debe de incrementar o decrementar el número al presionar las puntas subir o bajar
    ''' </summary>
    Public Property [Increment]() As Decimal
        Get
            Return _Increment
        End Get
        Set(ByVal Value As Decimal)
            _Increment = Value
        End Set
    End Property

    ''' <summary>
    ''' Valor que tiene el numero cuando no esta lleno
    ''' </summary>
    Public Property [NullValue]() As Decimal
        Get
            Return _NullValue
        End Get
        Set(ByVal Value As Decimal)
            _NullValue = Value
        End Set
    End Property

    ''' <summary>
    ''' Bandera que indica si se esta modificando el control por que se presiono un botón del UpDownBase
    ''' </summary>
    Private flag As Boolean = False

    ''' <summary>
    ''' Cuando el control UpDownBase ha sido presionado por el botón de 'Down'
    ''' </summary>
    Public Overrides Sub DownButton()
        flag = True            'Bandera utilizada para hacer caso omiso a la llamada del método UpdateEditText provocada al establecer el valor del control
        ' From "no value", Down jumps to Maximum and Up jumps to Minimum.
        If Me.IsNull Then
            Me.Value = _Maximum
        Else
            ' Stepping past a limit leaves the value out of range, so the placeholder is shown
            ' and the next press restarts from the other end. With limits 0..100 and step 1,
            ' Down at 0 shows the placeholder and the next Down gives 100.
            Me.Value = Me.Value - _Increment
        End If
        flag = False
    End Sub
    ''' <summary>
    ''' Cuando el control UpDownBase ha sido presionado por el botón de 'Up'
    ''' </summary>
    Public Overrides Sub UpButton()
        flag = True            'Bandera utilizada para hacer caso omiso a la llamada del método UpdateEditText provocada al establecer el valor del control
        If Me.IsNull Then
            Me.Value = _Minimum
        Else
            Me.Value = Me.Value + _Increment
        End If
        flag = False
    End Sub
    ''' <summary>
    ''' Se activa cuando se ha de actualizar el texto del control, en esta solucíón no se utiliza
    ''' </summary>
    Protected Overrides Sub UpdateEditText()
    End Sub

    ''' <summary>
    ''' Se activa cuando el control pierde foco
    ''' </summary>
    ''' <param name="sender">Control que lo ejecuta</param>
    ''' <param name="e">parametros opcionales</param>
    Private Sub NumericUpDownWithNull_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LostFocus
        'Se trunca el valor al posible
        Me.Value = Me.Value
    End Sub

    ''' <summary>
    ''' Cuando se presiona una tecla
    ''' </summary>
    ''' <param name="source">Control que ejecuta el mensaje</param>
    ''' <param name="e">Mensaje</param>
    Protected Overrides Sub OnTextBoxKeyPress(ByVal source As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Char.IsNumber accepts any Unicode numeric character, and control keys such as
        ' Backspace pass. No minus sign can be typed.
        If Char.IsNumber(e.KeyChar) Or Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf _DecimalSeparator.CompareTo(e.KeyChar) = 0 And Me.Text.IndexOf(_DecimalSeparator) = -1 Then  'Se valida que el caracter que se presiona sea punto decimal y no este repetido el caracter
            ' A separator is accepted only while the text does not already contain one.
            e.Handled = False
        Else
            e.Handled = True
        End If
        If Not e.Handled Then
            ' The text still holds its value from before this key. Clearing the placeholder
            ' first keeps the accepted character from being added to it.
            If String.Compare(Me.Text, _NullText) = 0 Then
                Me.Text = ""
            End If
        End If
        MyBase.OnTextBoxKeyPress(source, e)
    End Sub

    ''' <summary>
    ''' Se presiono caracteres especiales (best effort)
    ''' </summary>
    ''' <param name="source">Control que ejecuta el mensaje</param>
    ''' <param name="e">Mensaje</param>
    Protected Overrides Sub OnTextBoxKeyDown(ByVal source As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Delete on the placeholder clears the whole text instead of one character.
        If e.KeyCode = Keys.Delete And String.Compare(Me.Text, _NullText) = 0 Then
            Me.Text = ""
        End If
        MyBase.OnTextBoxKeyDown(source, e)
    End Sub
End Class
