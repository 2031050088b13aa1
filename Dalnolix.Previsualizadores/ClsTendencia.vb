''' <summary>
''' Holds one trend series: an array of value/time points plus display settings (name, unit, color
''' index, alarm and danger thresholds) that the plotting code reads when it draws the curve.
''' Assigning a new point array rescans it to set YMin and YMax. The YMax getter then widens that
''' range so that any positive alarm or danger threshold stays inside it. The setters for YMin,
''' YMax, IdColor and Puntos raise the private OnChanges event only when the value actually differs.
''' </summary>
Public Class ClsTendencia
    Public TAG As Object

    Private Delegate Sub OnChangesEventHandler()
    Private Event OnChanges As OnChangesEventHandler
    Private _Nombre As String
    Private _YMin As Single
    Private _YMax As Single
    Private _IdColor As Integer
    Private _Puntos() As ClsPoint_YT

    Private _NombreVariable As String
    Private _UnidadVariable As String
    Public Property UnidadVariable() As String
        Get
            Return Me._UnidadVariable
        End Get
        Set(ByVal Value As String)
            Me._UnidadVariable = Value
        End Set
    End Property

    ''' <summary>
    ''' A value of -1, or any value not above zero, means there is no danger threshold: YMax and the
    ''' plotting code use it only when it is positive.
    ''' </summary>
    Private _Peligro As Single = -1
    Public Property Peligro() As Single
        Get
            Return Me._Peligro
        End Get
        Set(ByVal Value As Single)
            Me._Peligro = Value
        End Set
    End Property

    Private _Alarma As Single = -1
    Public Property Alarma() As Single
        Get
            Return Me._Alarma
        End Get
        Set(ByVal Value As Single)
            Me._Alarma = Value
        End Set
    End Property

    Public Property YMin() As Single
        Get
            Return Me._YMin
        End Get
        Set(ByVal Value As Single)
            If Me._YMin <> Value Then
                Me._YMin = Value
                RaiseEvent OnChanges()
            End If
        End Set
    End Property
    Public Property YMax() As Single
        Get
            ' Returns the largest of the stored maximum and any positive threshold. Example:
            ' stored 80, Alarma 90 and Peligro -1 give 90; with both thresholds at -1 it gives 80.
            Return Math.Max(If(Me.Alarma > 0, Me.Alarma, Me._YMax), Math.Max(If(Me.Peligro > 0, Me.Peligro, Me._YMax), Me._YMax))
        End Get
        Set(ByVal Value As Single)
            If Me._YMax <> Value Then
                Me._YMax = Value
                RaiseEvent OnChanges()
            End If
        End Set
    End Property

    Friend Property IdColor() As Integer
        Get
            Return Me._IdColor
        End Get
        Set(ByVal Value As Integer)
            If Me._IdColor <> Value Then
                Me._IdColor = Value
                RaiseEvent OnChanges()
            End If
        End Set
    End Property

    Public Property Puntos() As ClsPoint_YT()
        Get
            Return Me._Puntos
        End Get
        Set(ByVal Value As ClsPoint_YT())
            ' The check compares references, so changing elements inside the same array triggers
            ' no rescan; a new array must be assigned.
            If Me._Puntos IsNot Value Then
                Me._Puntos = Value
                BuscarMinMax()
                RaiseEvent OnChanges()
            End If
        End Set
    End Property

    Public Property NombreVariable() As String
        Get
            Return Me._NombreVariable
        End Get
        Set(ByVal Value As String)
            Me._NombreVariable = Value
        End Set
    End Property
    ''' <summary>
    ''' Resets the range to 0..0 first, so a null or empty array leaves YMin and YMax at zero.
    ''' Otherwise it seeds both from the first point and widens them over every point.
    ''' </summary>
    Private Sub BuscarMinMax()
        Me.YMin = 0
        Me.YMax = 0

        If Me.Puntos Is Nothing Then Exit Sub

        If Me.Puntos.Length = 0 Then Exit Sub

        Me.YMin = Me.Puntos(0).Y
        Me.YMax = Me.Puntos(0).Y

        For i As Integer = 0 To Me.Puntos.Length - 1
            Me.YMin = Math.Min(Me.YMin, Me.Puntos(i).Y)
            ' Compares against the raw stored maximum rather than the YMax getter, so the
            ' thresholds do not enter the computed data maximum.
            Me.YMax = Math.Max(Me._YMax, Me.Puntos(i).Y)
        Next

    End Sub

End Class

#Region " ClsPoint_YT Class "

Public Class ClsPoint_YT

#Region " Properties Y "
    Private _Y As Single
    Public Property Y() As Single
        Get
            Return Me._Y
        End Get
        Set(ByVal Value As Single)
            Me._Y = Value
        End Set
    End Property
    Private _T As DateTime
    Public Property T() As DateTime
        Get
            Return Me._T
        End Get
        Set(ByVal Value As DateTime)
            Me._T = Value
        End Set
    End Property
#End Region

End Class

#End Region
