Imports System.Runtime.InteropServices
Imports Dalnolix.MainTraq.Entity

' Registros del archivo de exportación (.mtq). Exportacion escribe cada uno como la copia de su
' estructura (Marshal.StructureToPtr) e Importacion lee Marshal.SizeOf bytes y los vuelve a
' estructura: el orden y el tipo de cada campo son el formato del archivo. Los textos tienen el
' largo de su columna en la base (más el terminador), las fechas van en Ticks, y lo que el
' archivo guarda aparte (Datos, imagen, máscara, comentarios, layout, líneas, muestras,
' descripción) y los ids de la base de origen no van en ellos.

<StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Unicode, Pack:=1)> _
Public Structure ST_Maquina
    ''' <summary>
    ''' With CharSet.Unicode, a ByValTStr field of SizeConst 21 takes 42 bytes in the record and
    ''' keeps at most 20 characters plus the terminator, so longer text is cut when the structure is
    ''' marshaled.
    ''' </summary>
    <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=21)> Public Nombre As String
    <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=256)> Public Descripcion As String
    ''' <summary>
    ''' A Boolean field in a marshaled structure takes 4 bytes by default, so changing its type or
    ''' marshaling would change the record size and the layout of every field after it.
    ''' </summary>
    Public RpmVariable As Boolean
    Public Rpm As Single
    ''' <summary>
    ''' The record stores the speed limits as Int16, which only holds values from -32768 to 32767.
    ''' </summary>
    Public RpmMinima As Int16
    Public RpmMaxima As Int16
    Public Potencia As Single
    ''' <summary>
    ''' Enum fields are marshaled as their underlying integer type, so changing the underlying type
    ''' of any Enu enum changes the size of this record.
    ''' </summary>
    Public Fundacion As Enu.Fundacion
    Public Criticidad As Enu.Criticidad
    Public Estado As Enu.Estado
    Public GrupoIso As Enu.GrupoIso
    Public Diagnostico As Enu.DiagnosticoDeMaquina
End Structure

''' <summary>
''' Un punto de cualquier tipo: Tipo dice cuál, y los campos de los otros tipos quedan en cero.
''' </summary>
<StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Unicode, Pack:=1)> _
Public Structure ST_Punto
    ''' <summary>
    ''' A_ClaseMT reads Tipo to choose which subclass of point to build, so it must match the fields
    ''' that were filled.
    ''' </summary>
    Public Tipo As Enu.TipoDePunto
    Public Sensor As Enu.Sensor
    <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=51)> Public Nombre As String
    Public Numero As Int32
    Public Eje As Int32
    <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=51)> Public Rodamiento As String
    Public Lubricacion As Enu.Lubricacion
    Public Ubicacion As Enu.Ubicacion
    Public Apoyo As Enu.Apoyo
    Public Estado As Enu.Estado
    Public X As Single
    Public Y As Single
    ''' <summary>
    ''' Fecha holds Date.Ticks, the count of 100-nanosecond intervals since 0001-01-01. New
    ''' Date(Fecha) restores the value without its DateTimeKind.
    ''' </summary>
    Public Fecha As Int64
    ' Vibración
    Public Direccion As Enu.Direccion
    Public Aceleracion As Boolean
    Public Velocidad As Boolean
    Public Desplazamiento As Boolean
    Public Envolvente As Boolean
    Public Rpm As Single
    Public RpmMinima As Int16
    Public RpmMaxima As Int16
    Public FminPasabanda As Int16
    Public FmaxPasabanda As Int16
    Public DuracionImpacto As Int32
    Public TiempoObservacion As Int32
    Public AceleracionHigh As Single
    Public AceleracionHighHigh As Single
    Public VelocidadHigh As Single
    Public VelocidadHighHigh As Single
    Public DesplazamientoHigh As Single
    Public DesplazamientoHighHigh As Single
    Public EnvolventeHigh As Single
    Public EnvolventeHighHigh As Single
    ' Corriente y temperatura
    Public High As Single
    Public HighHigh As Single
End Structure

''' <summary>
''' This record has no CharSet because it has no string fields. Every field is a fixed-size number
''' or an enum.
''' </summary>
<StructLayout(LayoutKind.Sequential, Pack:=1)> _
Public Structure ST_Analisis
    Public Variable As Enu.Variable
    Public Tipo As Enu.TipoDeAnalisis
    Public Estado As Enu.Estado
    Public FrecuenciaMinima As Int16
    Public FrecuenciaMaxima As Int16
    Public Promedios As Int32
    Public FrecuenciaMuestreo As Int32
    Public Cantidad As Int32
    Public Bandas As Int32
    ''' <summary>
    ''' Referencia holds the reference date as Ticks. A zeroed record reads back as 0001-01-01.
    ''' </summary>
    Public Referencia As Int64
    Public CambioAlarma As Int16
    Public CambioPeligro As Int16
End Structure

''' <summary>
''' One measurement carries every reading, whatever the point type. Fields that do not apply to the
''' point are written as stored in the entity.
''' </summary>
<StructLayout(LayoutKind.Sequential, Pack:=1)> _
Public Structure ST_Medicion
    Public Fecha As Int64
    Public Rpm As Single
    Public Aceleracion As Single
    Public Velocidad As Single
    Public Desplazamiento As Single
    Public Envolvente As Single
    Public Amplitud As Single
    Public Fase As Single
    Public Temperatura As Single
    Public Corriente As Single
    Public Estado As Enu.Estado
End Structure

<StructLayout(LayoutKind.Sequential, Pack:=1)> _
Public Structure ST_Espectro
    Public Fecha As Int64
    Public Variable As Enu.Variable
    ''' <summary>
    ''' CantidadLineas is an Int16 count of lines. The lines themselves are not part of this record,
    ''' and nothing here checks the count against them.
    ''' </summary>
    Public CantidadLineas As Int16
    Public FrecuenciaMinima As Int16
    Public FrecuenciaMaxima As Int16
    Public Rpm As Single
    Public Estado As Enu.Estado
End Structure

<StructLayout(LayoutKind.Sequential, Pack:=1)> _
Public Structure ST_FdO
    Public Fecha As Int64
    Public Variable As Enu.Variable
    Public CantidadMuestras As Int32
    Public Rpm As Single
    Public FrecuenciaMuestreo As Int32
End Structure

<StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Unicode, Pack:=1)> _
Public Structure ST_Diagnostico
    Public Fecha As Int64
    <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=51)> Public Responsable As String
    <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=256)> Public Observacion As String
    Public ObservacionCumplida As Boolean
    Public Tipo As Enu.DiagnosticoDeMaquina
    <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=51)> Public Falla As String
    Public Prioridad As Enu.Prioridad
End Structure

''' <summary>
''' With Pack 1 this record is 8 bytes for Fecha plus 51 Unicode characters times 2 bytes, so
''' Marshal.SizeOf is 110.
''' </summary>
<StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Unicode, Pack:=1)> _
Public Structure ST_Mantenimiento
    Public Fecha As Int64
    <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=51)> Public Titulo As String
End Structure

<StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Unicode, Pack:=1)> _
Public Structure ST_Frecuencia
    <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=21)> Public Nombre As String
    Public RpmDependiente As Boolean
    Public Orden As Single
    Public Constante As Single
End Structure

''' <summary>
''' Pasa las entidades a los registros del archivo (A_Estructura) y de vuelta (A_ClaseMT). Los ids
''' de la base de destino los pone Importacion; un punto importado queda sin ruta.
''' </summary>
Public Module Convertir

    ''' <summary>
    ''' Each field is copied one to one. Cutting text to the column length happens later, when the
    ''' structure is marshaled, not here.
    ''' </summary>
    Public Function A_Estructura(ByVal M As Maquina) As ST_Maquina
        Dim S As New ST_Maquina
        S.Nombre = M.Nombre : S.Descripcion = M.Descripcion
        S.RpmVariable = M.RpmVariable : S.Rpm = M.Rpm : S.RpmMinima = M.RpmMinima : S.RpmMaxima = M.RpmMaxima
        S.Potencia = M.Potencia : S.Fundacion = M.Fundacion : S.Criticidad = M.Criticidad
        S.Estado = M.Estado : S.GrupoIso = M.GrupoIso : S.Diagnostico = M.Diagnostico
        Return S
    End Function

    ''' <summary>
    ''' Strings come back from the marshaled record only up to the first terminator. Fields this
    ''' record does not carry keep the defaults of New Maquina.
    ''' </summary>
    Public Function A_ClaseMT(ByVal S As ST_Maquina) As Maquina
        Dim M As New Maquina
        M.Nombre = S.Nombre : M.Descripcion = S.Descripcion
        M.RpmVariable = S.RpmVariable : M.Rpm = S.Rpm : M.RpmMinima = S.RpmMinima : M.RpmMaxima = S.RpmMaxima
        M.Potencia = S.Potencia : M.Fundacion = S.Fundacion : M.Criticidad = S.Criticidad
        M.Estado = S.Estado : M.GrupoIso = S.GrupoIso : M.Diagnostico = S.Diagnostico
        Return M
    End Function

    ''' <summary>
    ''' The common fields are always written. Only one subtype block is then filled, chosen by the
    ''' runtime type of P, and every other field keeps the zero of New ST_Punto.
    ''' </summary>
    Public Function A_Estructura(ByVal P As Punto) As ST_Punto
        Dim S As New ST_Punto
        S.Tipo = P.Tipo : S.Sensor = P.Sensor : S.Nombre = P.Nombre : S.Numero = P.Numero : S.Eje = P.Eje
        S.Rodamiento = P.Rodamiento : S.Lubricacion = P.Lubricacion : S.Ubicacion = P.Ubicacion
        ' Coordenada is split into two Singles here and rebuilt as a PointF by A_ClaseMT.
        S.Apoyo = P.Apoyo : S.Estado = P.Estado : S.X = P.Coordenada.X : S.Y = P.Coordenada.Y
        S.Fecha = P.Fecha.Ticks
        ' A Punto that is none of the three handled subclasses gets only the common fields. Tipo
        ' is copied from P.Tipo, not derived from the runtime type, so the two can disagree.
        If TypeOf P Is PuntoDeVibracion Then
            Dim V As PuntoDeVibracion = CType(P, PuntoDeVibracion)
            S.Direccion = V.Direccion
            S.Aceleracion = V.Aceleracion : S.Velocidad = V.Velocidad
            S.Desplazamiento = V.Desplazamiento : S.Envolvente = V.Envolvente
            S.Rpm = V.Rpm : S.RpmMinima = V.RpmMinima : S.RpmMaxima = V.RpmMaxima
            S.FminPasabanda = V.FminPasabanda : S.FmaxPasabanda = V.FmaxPasabanda
            S.DuracionImpacto = V.DuracionImpacto : S.TiempoObservacion = V.TiempoObservacion
            S.AceleracionHigh = V.AceleracionHigh : S.AceleracionHighHigh = V.AceleracionHighHigh
            S.VelocidadHigh = V.VelocidadHigh : S.VelocidadHighHigh = V.VelocidadHighHigh
            S.DesplazamientoHigh = V.DesplazamientoHigh : S.DesplazamientoHighHigh = V.DesplazamientoHighHigh
            S.EnvolventeHigh = V.EnvolventeHigh : S.EnvolventeHighHigh = V.EnvolventeHighHigh
        ElseIf TypeOf P Is PuntoDeCorriente Then
            ' Current and temperature points share the High and HighHigh fields. Tipo is what
            ' tells A_ClaseMT which pair of thresholds to rebuild from them.
            S.High = CType(P, PuntoDeCorriente).CorrienteHigh : S.HighHigh = CType(P, PuntoDeCorriente).CorrienteHighHigh
        ElseIf TypeOf P Is PuntoDeTemperatura Then
            S.High = CType(P, PuntoDeTemperatura).TemperaturaHigh : S.HighHigh = CType(P, PuntoDeTemperatura).TemperaturaHighHigh
        End If
        Return S
    End Function

    ''' <summary>
    ''' The object is created first according to S.Tipo, and then the common fields are set on it
    ''' through the base type.
    ''' </summary>
    Public Function A_ClaseMT(ByVal S As ST_Punto) As Punto
        Dim P As Punto
        Select Case S.Tipo
            ' For current and temperature points only the two thresholds are read from the record.
            ' Sensor and the vibration fields are ignored.
            Case Enu.TipoDePunto.Corriente
                P = New PuntoDeCorriente With {.CorrienteHigh = S.High, .CorrienteHighHigh = S.HighHigh}
            Case Enu.TipoDePunto.Temperatura
                P = New PuntoDeTemperatura With {.TemperaturaHigh = S.High, .TemperaturaHighHigh = S.HighHigh}
            ' Any Tipo other than Corriente or Temperatura becomes a vibration point, including
            ' values that are not defined in the enum.
            Case Else
                Dim V As New PuntoDeVibracion
                ' The sensor is set through SetSensor, not through a property. Only vibration
                ' points get a sensor restored from the record.
                V.SetSensor(S.Sensor)
                V.Direccion = S.Direccion
                V.Aceleracion = S.Aceleracion : V.Velocidad = S.Velocidad
                V.Desplazamiento = S.Desplazamiento : V.Envolvente = S.Envolvente
                V.Rpm = S.Rpm : V.RpmMinima = S.RpmMinima : V.RpmMaxima = S.RpmMaxima
                V.FminPasabanda = S.FminPasabanda : V.FmaxPasabanda = S.FmaxPasabanda
                V.DuracionImpacto = S.DuracionImpacto : V.TiempoObservacion = S.TiempoObservacion
                V.AceleracionHigh = S.AceleracionHigh : V.AceleracionHighHigh = S.AceleracionHighHigh
                V.VelocidadHigh = S.VelocidadHigh : V.VelocidadHighHigh = S.VelocidadHighHigh
                V.DesplazamientoHigh = S.DesplazamientoHigh : V.DesplazamientoHighHigh = S.DesplazamientoHighHigh
                V.EnvolventeHigh = S.EnvolventeHigh : V.EnvolventeHighHigh = S.EnvolventeHighHigh
                P = V
        End Select
        P.Nombre = S.Nombre : P.Numero = S.Numero : P.Eje = S.Eje : P.Rodamiento = S.Rodamiento
        P.Lubricacion = S.Lubricacion : P.Ubicacion = S.Ubicacion : P.Apoyo = S.Apoyo : P.Estado = S.Estado
        ' New Date throws if the stored ticks fall outside the Date range. A record left at zero
        ' gives 0001-01-01.
        P.Coordenada = New PointF(S.X, S.Y) : P.Fecha = New Date(S.Fecha)
        ' Sin ruta (-1 se graba null), como un punto nuevo.
        P.Ruta = -1 : P.Secuencia = -1
        Return P
    End Function

    ''' <summary>
    ''' Referencia is the only date in this record. Every other field is copied unchanged.
    ''' </summary>
    Public Function A_Estructura(ByVal A As Analisis) As ST_Analisis
        Dim S As New ST_Analisis
        S.Variable = A.Variable : S.Tipo = A.Tipo : S.Estado = A.Estado
        S.FrecuenciaMinima = A.FrecuenciaMinima : S.FrecuenciaMaxima = A.FrecuenciaMaxima
        S.Promedios = A.Promedios : S.FrecuenciaMuestreo = A.FrecuenciaMuestreo : S.Cantidad = A.Cantidad
        S.Bandas = A.Bandas : S.Referencia = A.Referencia.Ticks
        S.CambioAlarma = A.CambioAlarma : S.CambioPeligro = A.CambioPeligro
        Return S
    End Function

    Public Function A_ClaseMT(ByVal S As ST_Analisis) As Analisis
        Dim A As New Analisis
        A.Variable = S.Variable : A.Tipo = S.Tipo : A.Estado = S.Estado
        A.FrecuenciaMinima = S.FrecuenciaMinima : A.FrecuenciaMaxima = S.FrecuenciaMaxima
        A.Promedios = S.Promedios : A.FrecuenciaMuestreo = S.FrecuenciaMuestreo : A.Cantidad = S.Cantidad
        ' New Date throws if Referencia holds ticks outside the Date range.
        A.Bandas = S.Bandas : A.Referencia = New Date(S.Referencia)
        A.CambioAlarma = S.CambioAlarma : A.CambioPeligro = S.CambioPeligro
        Return A
    End Function

    ''' <summary>
    ''' All readings, including Fase, Temperatura and Corriente, are copied whatever kind of point
    ''' the measurement belongs to.
    ''' </summary>
    Public Function A_Estructura(ByVal M As Medicion) As ST_Medicion
        Dim S As New ST_Medicion
        S.Fecha = M.Fecha.Ticks : S.Rpm = M.Rpm : S.Aceleracion = M.Aceleracion : S.Velocidad = M.Velocidad
        S.Desplazamiento = M.Desplazamiento : S.Envolvente = M.Envolvente : S.Amplitud = M.Amplitud
        S.Fase = M.Fase : S.Temperatura = M.Temperatura : S.Corriente = M.Corriente : S.Estado = M.Estado
        Return S
    End Function

    ''' <summary>
    ''' This is the exact reverse of A_Estructura for Medicion: Fecha is rebuilt from its ticks and
    ''' every other field is copied back.
    ''' </summary>
    Public Function A_ClaseMT(ByVal S As ST_Medicion) As Medicion
        Dim M As New Medicion
        M.Fecha = New Date(S.Fecha) : M.Rpm = S.Rpm : M.Aceleracion = S.Aceleracion : M.Velocidad = S.Velocidad
        M.Desplazamiento = S.Desplazamiento : M.Envolvente = S.Envolvente : M.Amplitud = S.Amplitud
        M.Fase = S.Fase : M.Temperatura = S.Temperatura : M.Corriente = S.Corriente : M.Estado = S.Estado
        Return M
    End Function

    Public Function A_Estructura(ByVal E As Espectro) As ST_Espectro
        Dim S As New ST_Espectro
        ' Only the spectrum header is written here. CantidadLineas travels as a number, apart from
        ' the line data.
        S.Fecha = E.Fecha.Ticks : S.Variable = E.Variable : S.CantidadLineas = E.CantidadLineas
        S.FrecuenciaMinima = E.FrecuenciaMinima : S.FrecuenciaMaxima = E.FrecuenciaMaxima
        S.Rpm = E.Rpm : S.Estado = E.Estado
        Return S
    End Function

    Public Function A_ClaseMT(ByVal S As ST_Espectro) As Espectro
        Dim E As New Espectro
        E.Fecha = New Date(S.Fecha) : E.Variable = S.Variable : E.CantidadLineas = S.CantidadLineas
        E.FrecuenciaMinima = S.FrecuenciaMinima : E.FrecuenciaMaxima = S.FrecuenciaMaxima
        E.Rpm = S.Rpm : E.Estado = S.Estado
        Return E
    End Function

    Public Function A_Estructura(ByVal F As FormaDeOnda) As ST_FdO
        Dim S As New ST_FdO
        ' CantidadMuestras and FrecuenciaMuestreo describe the samples, but the samples themselves
        ' are not in this record.
        S.Fecha = F.Fecha.Ticks : S.Variable = F.Variable : S.CantidadMuestras = F.CantidadMuestras
        S.Rpm = F.Rpm : S.FrecuenciaMuestreo = F.FrecuenciaMuestreo
        Return S
    End Function

    Public Function A_ClaseMT(ByVal S As ST_FdO) As FormaDeOnda
        Dim F As New FormaDeOnda
        ' The waveform comes back with only its header fields set.
        F.Fecha = New Date(S.Fecha) : F.Variable = S.Variable : F.CantidadMuestras = S.CantidadMuestras
        F.Rpm = S.Rpm : F.FrecuenciaMuestreo = S.FrecuenciaMuestreo
        Return F
    End Function

    Public Function A_Estructura(ByVal D As Diagnostico) As ST_Diagnostico
        Dim S As New ST_Diagnostico
        ' Responsable and Falla are cut to 50 characters and Observacion to 255 when the record is
        ' marshaled.
        S.Fecha = D.Fecha.Ticks : S.Responsable = D.Responsable : S.Observacion = D.Observacion
        S.ObservacionCumplida = D.ObservacionCumplida : S.Tipo = D.Tipo : S.Falla = D.Falla : S.Prioridad = D.Prioridad
        Return S
    End Function

    Public Function A_ClaseMT(ByVal S As ST_Diagnostico) As Diagnostico
        Dim D As New Diagnostico
        ' Strings read back stop at the first terminator, so text that was cut on export stays cut
        ' after import.
        D.Fecha = New Date(S.Fecha) : D.Responsable = S.Responsable : D.Observacion = S.Observacion
        D.ObservacionCumplida = S.ObservacionCumplida : D.Tipo = S.Tipo : D.Falla = S.Falla : D.Prioridad = S.Prioridad
        Return D
    End Function

    Public Function A_Estructura(ByVal M As Mantenimiento) As ST_Mantenimiento
        Dim S As New ST_Mantenimiento
        ' Titulo is limited to 50 characters by the 51-character field.
        S.Fecha = M.Fecha.Ticks : S.Titulo = M.Titulo
        Return S
    End Function

    Public Function A_ClaseMT(ByVal S As ST_Mantenimiento) As Mantenimiento
        Dim M As New Mantenimiento
        ' The maintenance entry is rebuilt from only its date and title.
        M.Fecha = New Date(S.Fecha) : M.Titulo = S.Titulo
        Return M
    End Function

    Public Function A_Estructura(ByVal F As Frecuencia) As ST_Frecuencia
        Dim S As New ST_Frecuencia
        ' Nombre keeps at most 20 characters once the record is marshaled. The Boolean and the two
        ' Singles are copied unchanged.
        S.Nombre = F.Nombre : S.RpmDependiente = F.RpmDependiente : S.Orden = F.Orden : S.Constante = F.Constante
        Return S
    End Function

    Public Function A_ClaseMT(ByVal S As ST_Frecuencia) As Frecuencia
        Dim F As New Frecuencia
        ' Any other member of Frecuencia keeps the default of New Frecuencia.
        F.Nombre = S.Nombre : F.RpmDependiente = S.RpmDependiente : F.Orden = S.Orden : F.Constante = S.Constante
        Return F
    End Function

End Module
