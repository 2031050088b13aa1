' Declares the Prv user control's event delegate signatures and two nested helpers. One helper
' holds a fixed display name for the table-view combo. The other reads a vibration measurement and
' turns it into a value and an alarm colour for the point's selected variable.
Imports Dalnolix.Presentacion
Imports Dalnolix.MainTraq
Imports Dalnolix.MainTraq.Entity

Partial Public Class Prv
    Inherits UserControl

    Public Delegate Sub OnShowAnalizadorEventHandler(ByVal Anl As Entity.Analisis)
    Public Delegate Sub OnShowTendenciasEventHandler(ByVal Punto As Entity.Punto)
    Public Delegate Sub OnVisibilidadPreviewsChangesEventHandler()

#Region "Items del combo en vista Tabla"

    ''' <summary>
    ''' Holds one name, set once in the constructor, as an entry for the table-view combo.
    ''' </summary>
    Private Class ItemDelCombo
        Private _Nombre As String

        Public Sub New(ByVal Nombre As String)
            _Nombre = Nombre
        End Sub

        Public ReadOnly Property Nombre() As String
            Get
                Return _Nombre
            End Get
        End Property
    End Class

#End Region

    Partial Private Class PuntoParaEstadoVib
        Inherits EstadoVibratorio.ClsPunto

        ''' <summary>
        ''' Copies the reading for the point's selected variable into Valor and picks a colour
        ''' against the point's High and HighHigh limits. Returns False, with both ByRef outputs
        ''' untouched, when there is no measurement or the reading is -1.
        ''' </summary>
        Private Function GetMediciones(ByVal P As Entity.PuntoDeVibracion, _
                                       ByVal Medicion As Entity.Medicion, _
                                       ByRef Valor As Single, _
                                       ByRef C As Color) As Boolean
            If Medicion Is Nothing Then Return False

            Select Case Me.Variable

                Case Entity.Enu.Variable.Aceleracion
                    ' A reading of -1 means this variable has no value in the measurement, so no
                    ' value or colour is produced.
                    If Medicion.Aceleracion = -1 Then Return False
                    Valor = Medicion.Aceleracion

                    ' Green is the default. The two checks run in order, so HighHigh overrides
                    ' High. Comparisons are strict: with High 3 and HighHigh 4, a value of 3 stays
                    ' green, 3.5 turns yellow and 4.5 turns red.
                    C = Color.FromArgb(255, 0, 192, 0)
                    If Valor > P.AceleracionHigh Then
                        C = Color.FromArgb(255, 255, 255, 0)
                    End If
                    If Valor > P.AceleracionHighHigh Then
                        C = Color.FromArgb(255, 255, 0, 0)
                    End If

                Case Entity.Enu.Variable.Desplazamiento
                    If Medicion.Desplazamiento = -1 Then Return False
                    Valor = Medicion.Desplazamiento

                    ' Same green, yellow and red scheme, using the displacement limits.
                    C = Color.FromArgb(255, 0, 192, 0)
                    If Valor > P.DesplazamientoHigh Then
                        C = Color.FromArgb(255, 255, 255, 0)
                    End If
                    If Valor > P.DesplazamientoHighHigh Then
                        C = Color.FromArgb(255, 255, 0, 0)
                    End If

                Case Entity.Enu.Variable.Envolvente
                    If Medicion.Envolvente = -1 Then Return False
                    Valor = Medicion.Envolvente

                    ' Same scheme, using the envelope limits.
                    C = Color.FromArgb(255, 0, 192, 0)
                    If Valor > P.EnvolventeHigh Then
                        C = Color.FromArgb(255, 255, 255, 0)
                    End If
                    If Valor > P.EnvolventeHighHigh Then
                        C = Color.FromArgb(255, 255, 0, 0)
                    End If

                Case Entity.Enu.Variable.Velocidad
                    If Medicion.Velocidad = -1 Then Return False
                    Valor = Medicion.Velocidad

                    ' Same scheme, using the velocity limits.
                    C = Color.FromArgb(255, 0, 192, 0)
                    If Valor > P.VelocidadHigh Then
                        C = Color.FromArgb(255, 255, 255, 0)
                    End If
                    If Valor > P.VelocidadHighHigh Then
                        C = Color.FromArgb(255, 255, 0, 0)
                    End If

            End Select

            Return True
        End Function

    End Class

End Class
