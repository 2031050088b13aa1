' Exposes an alarm and a danger percentage as Single properties backed by two numeric up-down
' controls. Setters clamp incoming values into each control's range, and getters convert the
' control's Decimal back to Single.
Option Strict On
Friend Class FormConfigAlarmas

    Public Property PorcentajeAlarma() As Single
        Get
            Return Convert.ToSingle(NUD_Alarma.Value)
        End Get
        Set(ByVal Value As Single)
            ' Clamping first keeps the assignment inside Minimum..Maximum, which NumericUpDown
            ' rejects with an exception otherwise; with a maximum of 100, a value of 150 is stored
            ' as 100.
            If CDec(Value) < NUD_Alarma.Minimum Then
                NUD_Alarma.Value = NUD_Alarma.Minimum
            ElseIf CDec(Value) > NUD_Alarma.Maximum Then
                NUD_Alarma.Value = NUD_Alarma.Maximum
            Else
                NUD_Alarma.Value = CDec(Value)
            End If
        End Set
    End Property

    Public Property PorcentajePeligro() As Single
        Get
            Return CSng(NUD_Peligro.Value)
        End Get
        Set(ByVal Value As Single)
            If CDec(Value) < NUD_Peligro.Minimum Then
                NUD_Peligro.Value = NUD_Peligro.Minimum
            ElseIf CDec(Value) > NUD_Alarma.Maximum Then
                NUD_Peligro.Value = NUD_Peligro.Maximum
            Else
                NUD_Peligro.Value = CDec(Value)
            End If
        End Set
    End Property

#Region "EventosPropiedades"
    ''' <summary>
    ''' Reassigning the control's own Value on losing focus makes it take up whatever was typed
    ''' before focus left.
    ''' </summary>
    Private Sub NUD_Alarma_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NUD_Alarma.LostFocus
        NUD_Alarma.Value = Me.NUD_Alarma.Value
    End Sub
    Private Sub NUD_Peligro_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles NUD_Peligro.LostFocus
        NUD_Peligro.Value = Me.NUD_Peligro.Value
    End Sub
#End Region

End Class
