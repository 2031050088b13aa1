' Implements a spin box whose value can be empty. The box text is the only storage: Value reads it
' by parsing and writes it by formatting with the pattern that DecimalPlaces builds. Text that is
' empty, equal to NullText, unparsable or outside Minimum..Maximum reads as NullValue (-1 by
' default), which IsNull, the up/down buttons and the host form all test. Keystrokes are limited
' to digits and one decimal separator, and leaving the control reformats whatever was typed.
Namespace Controles
Public Class NumericUpDownWithNull
    Inherits UpDownBase

    Public Event ValueChange(ByVal sender As Object, ByVal e As EventArgs)

    Private _DecimalSeparator As Char, _ParseDP As String = "#0", _NullText As String = "",
        _Minimum As Decimal = 0, _Maximum As Decimal = 100,
        _DecimalPlaces As Integer = 0, _Increment As Decimal = 1,
        _NullValue As Decimal = -1, _TextoAnterior As String = ""


    Sub New()
        MyBase.Text = ""
        ' Only the first character of the culture's currency decimal separator is kept, and the
        ' key filter accepts exactly that character as the separator.
        Me._DecimalSeparator = Application.CurrentCulture.NumberFormat.CurrencyDecimalSeparator.Chars(0)
    End Sub


    Property text As String

    ''' <summary>
    ''' True for empty or invalid text, and also when valid text parses to exactly NullValue, if
    ''' NullValue has been set inside the range.
    ''' </summary>
    ReadOnly Property IsNull() As Boolean
        Get
            Return Me.Value = Me._NullValue
        End Get
    End Property
    Property NullText() As String
        Get
            Return Me._NullText
        End Get
        Set(ByVal value As String)
            Me._NullText = value
        End Set
    End Property

    Property Value() As Decimal
        Get
            If MyBase.Text.Length = 0 Or MyBase.Text = Me._NullText Then
                Return Me._NullValue
            End If
            ' A parse failure and an out-of-range number both collapse to NullValue, so callers
            ' cannot tell them apart from an empty box.
            Try
                Dim valor As Decimal = Convert.ToDecimal(MyBase.Text)
                If valor < Me._Minimum Or valor > Me._Maximum Then
                    Return Me._NullValue
                Else
                    Return (valor)
                End If
            Catch ex As Exception
                Return (Me._NullValue)
            End Try
        End Get
        Set(ByVal value As Decimal)
            ' Out-of-range values blank the box to NullText, and so does NullValue itself when it
            ' lies outside the range. ValueChange is raised in both branches, even if the text did
            ' not change.
            If value < Me._Minimum Or value > Me._Maximum Then
                MyBase.Text = Me.NullText
            Else
                MyBase.Text = value.ToString(Me._ParseDP)
            End If
            RaiseEvent ValueChange(Me, New System.EventArgs)
        End Set
    End Property

    Property Minimum As Decimal
        Get
            Return Me._Minimum
        End Get
        Set(ByVal value As Decimal)
            Me._Minimum = value
        End Set
    End Property

    Property Maximum As Decimal
        Get
            Return Me._Maximum
        End Get
        Set(ByVal value As Decimal)
            Me._Maximum = value
        End Set
    End Property

    Property DecimalPlaces As Integer
        Get
            Return Me._DecimalPlaces
        End Get
        Set(ByVal value As Integer)
            If value < 0 Then
                Exit Property
            ElseIf value = 0 Then
                Me._ParseDP = "#0"
            Else
                ' For 2 places this builds "#,##0.00", so 1234.5 shows a group separator and two
                ' decimals. Negative counts are ignored and leave the pattern unchanged.
                Me._ParseDP = "#," & StrDup(value, "#") & "0." & StrDup(value, "0")
            End If
            Me._DecimalPlaces = value
        End Set
    End Property

    Property Increment As Decimal
        Get
            Return Me._Increment
        End Get
        Set(ByVal value As Decimal)
            Me._Increment = value
        End Set
    End Property

    Property NullValue As Decimal
        Get
            Return Me._NullValue
        End Get
        Set(ByVal value As Decimal)
            Me._NullValue = value
        End Set
    End Property

    Private flag As Boolean = False

    Public Overrides Sub DownButton()
        flag = True
        ' Down on an empty box jumps to Maximum. Stepping below Minimum goes through the Value
        ' setter and empties the box instead of clamping.
        If Me.IsNull Then
            Me.Value = Me._Maximum
        Else
            Me.Value -= Me._Increment
        End If
        flag = False
    End Sub

    Public Overrides Sub UpButton()
        flag = True
        ' Up on an empty box starts at Minimum. Stepping above Maximum empties the box through the
        ' Value setter.
        If Me.IsNull Then
            Me.Value = Me._Minimum
        Else
            Me.Value += Me._Increment
        End If
        flag = False
    End Sub

    Protected Overrides Sub UpdateEditText()
    End Sub

    Private Sub NumericUpDownWithNull_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.LostFocus
        ' Round-tripping through Value reformats typed text with the current pattern and turns
        ' invalid or out-of-range input into NullText.
        Me.Value = Me.Value
    End Sub

    Protected Overrides Sub OnTextBoxKeyPress(ByVal source As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Char.IsNumber(e.KeyChar) Or Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Me._DecimalSeparator.CompareTo(e.KeyChar) = 0 And MyBase.Text.IndexOf(Me._DecimalSeparator) = -1 Then

            e.Handled = False
        Else
            e.Handled = True
        End If
        If Not e.Handled Then
            ' An accepted key on a box showing the placeholder clears it first, so the keystroke
            ' replaces NullText instead of being appended to it.
            If MyBase.Text = Me._NullText Then
                MyBase.Text = ""
            End If
        End If
        MyBase.OnTextBoxKeyPress(source, e)
    End Sub

    Protected Overrides Sub OnTextBoxKeyDown(ByVal source As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Delete on the placeholder leaves empty text, which still reads as null.
        If e.KeyCode = Keys.Delete And MyBase.Text = Me._NullText Then
            MyBase.Text = ""
        End If
        MyBase.OnTextBoxKeyDown(source, e)
    End Sub


End Class
End Namespace
