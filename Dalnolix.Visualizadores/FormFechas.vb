' Lets the user pick a date range. The constructor stores the incoming bounds and seeds both
' pickers. The accept handler widens the range to whole days, rejects an inverted range with a
' message, saves the new bounds and sets the dialog result by whether either bound moved.
Imports Dalnolix.Let10

Friend Class FormFechas
    Inherits System.Windows.Forms.Form

    Public Sub New(ByVal Minimo As Date, ByVal Maximo As Date)
        MyBase.New()

        _Minimo = Minimo
        _Maximo = Maximo

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        DTP_Desde.Value = Minimo
        DTP_Hasta.Value = Maximo

    End Sub

    Private _Minimo As Date
    Private _Maximo As Date
    Public ReadOnly Property Minimo() As Date
        Get
            Return _Minimo
        End Get
    End Property
    Public ReadOnly Property Maximo() As Date
        Get
            Return _Maximo
        End Get
    End Property
    Private Sub B_Aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Aceptar.Click

        ' End becomes 23:59:59 and start becomes midnight, so picking a single day gives an
        ' 86399-second span that passes the check below.
        DTP_Hasta.Value = New Date(DTP_Hasta.Value.Year, DTP_Hasta.Value.Month, DTP_Hasta.Value.Day, 23, 59, 59)
        DTP_Desde.Value = New Date(DTP_Desde.Value.Year, DTP_Desde.Value.Month, DTP_Desde.Value.Day)
        If DTP_Hasta.Value <= DTP_Desde.Value Then
            MsgService.ShowMsg("ReglaDesdeHasta", 48)
        Else
            Dim _Cambio As Boolean = False
            If DTP_Desde.Value <> Minimo Then _Cambio = True
            If DTP_Hasta.Value <> Maximo Then _Cambio = True

            _Minimo = DTP_Desde.Value
            _Maximo = DTP_Hasta.Value
            If _Maximo.Subtract(_Minimo).TotalSeconds < 100 Then
                Me.DialogResult = DialogResult.Cancel
            End If
            Dim Corte As String = Date.Today.ToShortTimeString

            ' OK only when a normalized bound differs from the original; the properties already
            ' hold the new values either way.
            If _Cambio Then
                Me.DialogResult = DialogResult.OK
            Else
                Me.DialogResult = DialogResult.Cancel
            End If
        End If
    End Sub

End Class
