#Region " Imports "

Imports System.Math
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.Windows.Forms.Cursors
Imports Dalnolix.ImpresiondeDocumentos
Imports Dalnolix.AdministraciondeArchivos

#End Region

#Region " Detalles de Implementación "

'********************************************************************************
' Detalles de implementación...
' Coordenadas de pantalla ('Screen'):
'       La coordenada (0,0) corresponde al vértice Upper-Left.
'       El eje X está abcisas de pantalla (espectro) crecientes hacia la derecha
'       El eje Y está en ordenadas de pantalla (espectro) crecientes hacia abajo
' Coordenadas del grafico ('Graf'):
'       La coordenada (0,0) corresponde al punto donde los ejes propios del 
'           espectro cruzan con el eje de 0 frecuencia
'       El eje X es hacia la derecha y creciente hacia la derecha
'       El eje Y es hacia arriba y creciente hacia arriba
' Píxeles de control ('Pix'):
'       Variable proporcion que indica cuantos píxeles equivalen a una unidad
'           del eje X (px/hz). El eje X pasa por el punto mediano de ordenadas
'           de pantalla
'		Variable escalaY, que indica cuántos píxeles equivalen a una unidad
'	    de ordenadas
' Conversiones de coordenadas ('Conv'):
'       Entre coordenadas de pantalla y de gráficos. El origen de coordenadas
'           de gráficos se establece en el punto mediano del eje X, y el eje X 
'           pasa por el punto mediano de ordenadas de pantalla. Los pixels de 
'           control determinan la escala de gráficos.
' NOTA:
'   Todo mensaje de definición de límites superiores, inferiores
'   derechos o izquierdos se refiere a las coordenadas de pantalla.
'   Si el mensaje corresponde a las coordenadas de gráficos, entonces se
'   antepone el prefijo GRAF.
#End Region

#Region " Gráfico "

Partial Public Class Espectral
    Inherits GraficadorBase

#Region " Blanqueo de Datos "

    Public Event OnMascarasEspSeleccionadoChanges As OnMascarasEspSeleccionadoChangesEventHandler
    Public Event OnFrecCarEspSeleccionadoChanges As OnFrecCarEspSeleccionadoChangesEventHandler
    Public Event OnEtiquetasEspSeleccionadoChanges As OnEtiquetasEspSeleccionadoChangesEventHandler
    Public Event OnRPMdeEspSeleccionadoChanges As OnRPMdeEspSeleccionadoChangesEventHandler

#End Region

#Region "----------Área gráfica"

    'Variable que representa el rectángulo de pantalla disponible en el cuál
    'se grafica el espectro.
    'El origen de coordenadas ('Graf') de gráficos se establece en el punto
    'mediano del eje X, y el eje X pasa por el punto mediano de ordenadas de
    'pantalla.
    'La variable "RecGrafico" determina el ancho y alto del área de gráficos, en
    'sus propias coordenadas Por ello, se llama rectángulo de gráficos.

#End Region

#Region " Tablas "

    '*****************************************************************************
    '
    Private Sub PosicionarTablas()

        'Si no hay espectro seleccionado que visualizar, y salgo
        If EspectroSeleccionado Is Nothing Then
            ' With no spectrum selected, every table gets an empty rectangle. RegEsp.GetSize
            ' then counts them as zero height.
            TablaRef.Rec = New Rectangle(0, 0, 0, 0)
            TablaArm.Rec = New Rectangle(0, 0, 0, 0)
            TablaPicos.Rec = New Rectangle(0, 0, 0, 0)
            TablaBandas.Rec = New Rectangle(0, 0, 0, 0)
            TablaEt.Rec = New Rectangle(0, 0, 0, 0)
            TablaFc.Rec = New Rectangle(0, 0, 0, 0)
            TablaSel.Rec = New Rectangle(0, 0, 0, 0)
            Exit Sub
        End If

        'Almaceno las leyendas de las tablas, las cuales son propiedades de visualización
        'que no deben variar con los cambios
        Dim LeyendaRef As String = TablaRef.Titulo
        Dim LeyendaArm As String = TablaArm.Titulo
        Dim LeyendaBandas As String = TablaBandas.Titulo
        Dim LeyendaPicos As String = TablaPicos.Titulo
        Dim LeyendaSel As String = TablaSel.Titulo

        'Fuerzo a la recarga del texto de TablaPicos, y modifico el encabezado,
        'que incluye el valor del pico buscado
        Dim TextosSel As ArrayList = TablaSel.Textos.Clone
        TablaPicos.Titulo = " " + _LeyendaPICOS + " - " + _
                _LeyendaNIVEL + " = " + (Round(MaxVariable, EspectroSeleccionado.DigitosSignificativos) + 0.001).ToString + _
                EspectroSeleccionado.Unidad
        ' Round with no digits rounds to a whole number before the 0.01 is added. An RMS of
        ' 3.456 prints as 3.01.
        TablaSel.Titulo = " " + _LeyendaRMSSELECTOR + " = " + (Round(EspectroSeleccionado.GetRmsTotal) + 0.01).ToString

        'Actualizo el texto de las tablas
        'Si las unidades son CPM, fuerzo a I recarga de los textos con los valores
        'positivos de la frecuencia x 60
        If Me.Unidad = EnumUnidad.CPM Then
            'Si se visualiza un cursor
            If Me.CursorPrincipalVisible Then
                ' CPM is Hz times 60. A MaxFrec of 25 Hz gives the title "F= 1500.001 CPM".
                TablaRef.Titulo = " " + _LeyendaCURSOR + " - F= " + (Round(Me.MaxFrec * 60) + 0.001).ToString + " CPM"
            End If
            'Tablas estáticas---------
            TablaArm.Titulo = " " + _LeyendaARMONICAS + " - F= " + (Round(Me.MaxFrec * 60) + 0.001).ToString + " CPM"
            TablaBandas.Titulo = " " + _LeyendaBANDASLATERALES + " - F= " + (Round(Me.MaxFrec * 60) + 0.001).ToString + " CPM"
            'Fin tablas estáticas-----
        Else
            'Si se visualiza un cursor
            If Me.CursorPrincipalVisible Then
                TablaRef.Titulo = " " + _LeyendaCURSOR + " - F= " + (Round(Me.MaxFrec) + 0.001).ToString + " Hz"
            End If
            'Tablas estáticas-----
            TablaArm.Titulo = " " + _LeyendaARMONICAS + " - F= " + (Round(Me.MaxFrec) + 0.001).ToString + " Hz"
            TablaBandas.Titulo = " " + _LeyendaBANDASLATERALES + " - F= " + (Round(Me.MaxFrec) + 0.001).ToString + " Hz"
            'Fin tablas estáticas
        End If

        'Recargo el TextoSel solo si el espectro selector tiene None o 1 sólo espectro
        'vale decir está seleccionado el espectro sólo o el promedio
        If (Not TextosSel Is Nothing) AndAlso (TextosSel.Count > 1) Then
            TablaSel.Textos.Clear()
            If Me.Unidad = EnumUnidad.CPM Then
                TablaSel.Textos.Add(New String() {_LeyendaFmin + " ", (Round(Me.MinFrec * 60) + 0.01).ToString + " CPM"})
                TablaSel.Textos.Add(New String() {_LeyendaFmax + " ", (Round(Me.MaxFrec * 60) + 0.01).ToString + " CPM"})
            Else
                TablaSel.Textos.Add(New String() {_LeyendaFmin + " ", (Round(Me.MinFrec) + 0.01).ToString + " Hz"})
                TablaSel.Textos.Add(New String() {_LeyendaFmax + " ", (Round(Me.MaxFrec) + 0.01).ToString + " Hz"})
            End If
        End If


        'Antes de asignar la posición relativa de las tablas, necesito el tamaño de las mismas
        'de modo de que no se superpongan, en particular la TablaRef y la TablaSel
        Using G As Graphics = Me.CreateGraphics
            TablaRef.AutoEscalar(G)
            TablaSel.AutoEscalar(G)
            TablaArm.AutoEscalar(G)
            TablaBandas.AutoEscalar(G)
            TablaEt.AutoEscalar(G)
            TablaFc.AutoEscalar(G)
            TablaPicos.AutoEscalar(G)
        End Using
        TablaRef.Titulo = LeyendaRef
        TablaArm.Titulo = LeyendaArm
        TablaBandas.Titulo = LeyendaBandas
        TablaPicos.Titulo = LeyendaPicos
        TablaSel.Titulo = LeyendaSel

        'Restauro los textos del selector
        TablaSel.Textos = TextosSel

        'Ahora puedo posicionar las tablas en la ventana
        Dim TamañoRef As Size = TablaRef.GetTamaño
        Dim TamañoSel As Size = TablaSel.GetTamaño
        Dim TamañoArm As Size = TablaArm.GetTamaño
        Dim TamañoBandas As Size = TablaBandas.GetTamaño
        Dim TamañoEt As Size = TablaEt.GetTamaño
        Dim TamañoFc As Size = TablaFc.GetTamaño
        Dim TamañoPicos As Size = TablaPicos.GetTamaño

        'Posiciono la TablaRef en el vértice superior derecho
        TablaRef.Rec = New Rectangle(Me.RecGrafico.Right - TamañoRef.Width, _
                                        Me.RecGrafico.Top, TamañoRef.Width, TamañoRef.Height)

        'Posiciono TablaSel debajo de los extremos inf. der. de TablaRef
        TablaSel.Rec = New Rectangle(Me.RecGrafico.Right - TamañoSel.Width, _
                                        TablaRef.Rec.Bottom, TamañoSel.Width, TamañoSel.Height)

        'Posiciono la TablaArm debajo de los extremos inf. der. de TablaSel
        TablaArm.Rec = New Rectangle(Me.RecGrafico.Right - TamañoArm.Width, _
                                     TablaSel.Rec.Bottom, TamañoArm.Width, TamañoArm.Height)

        'Posiciono la TablaPicos debajo de la TablaArm, y alineada a derecha
        TablaPicos.Rec = New Rectangle(Me.RecGrafico.Right - TamañoPicos.Width, _
                                    TablaArm.Rec.Bottom, TamañoPicos.Width, TamañoPicos.Height)

        'Posiciono la TablaBandas debajo de la TablaPicos y alineada a derecha
        TablaBandas.Rec = New Rectangle(Me.RecGrafico.Right - TamañoBandas.Width, _
                                    TablaPicos.Rec.Bottom, TamañoBandas.Width, TamañoBandas.Height)

        'Posiciono la tabla de Et debajo de TablaBandas
        TablaEt.Rec = New Rectangle(Me.RecGrafico.Right - TamañoEt.Width, _
                                    TablaBandas.Rec.Bottom, TamañoEt.Width, TamañoEt.Height)

        'Posiciono la tabla de Fc debajo de la tabla de Et, ambas alineadas a derecha
        TablaFc.Rec = New Rectangle(Me.RecGrafico.Right - TamañoFc.Width, _
                                    TablaEt.Rec.Bottom, TamañoFc.Width, TamañoFc.Height)

    End Sub

#End Region

#Region " Información de Determinadas Posiciones "

    'Esta función devuelve la cadena que representa la lectura de un cursor ubicado
    'en las coordenadas espectro F. Esta función se usa para leer la frecuencia del
    'cursor y devolver la misma en los cuadrantes y la correspondiente frecuencia
    'modulante, si fuese grafica cepstrum
    Private Function GetStringDeCursor(ByVal F As Single) As String

        'Si las unidades son CPM, devuelvo un resultado en CPM
        If Me.Unidad = EnumUnidad.CPM Then
            ' The CPM text has no space before the unit, while the Hz text has one. 25.1234 Hz
            ' gives "1507.404CPM".
            Return Round(F * 60, 3).ToString + "CPM"
        Else
            Return Round(F, 3).ToString + " Hz"
        End If

    End Function

    'Esta función devuelve 3 cadenas, una con el valor redondeado de la Frecuencia
    'ubicada en la coordenadas espectro F, otra con el Orden si la frecuencia es
    'armónica o "-" si no lo es, y el valor espectral en decibelios si la variable
    'CfgEspectro.Escala_Visualizacion_Logaritmica = True, o sin decibelios si 
    'CfgEspectro.Escala_Visualizacion_Logaritmica = False.
    'Si F está por fuera de las Fmax y Fmin, o fuera del rango, o si en el límite
    'su valor pasa a ser avaluado por encima de Fmax o por debajo de Fmin, la
    'función devuelve StrFrec, StrOrdan y StrValor = "-".
    'No redondea el valor espectral, sólo redondea el orden. El mismo se muestra
    'con un decimal redondeado y la leyenda " Xxx".
    '
    'Variantes introducidas .....: Revisión 4.0.0.XXX
    '   -Para obtener los datos fidedignos es necesario el pasaje del espectro E
    '   
    Private Sub GetStringsDeFrecuencia(ByVal F As Single, _
                                        ByVal E As ClsEspectro, _
                                        ByRef StrFrec As String, _
                                        ByRef StrOrden As String, _
                                        ByRef StrValor As String)

        'Devuelvo el valor redondeado de la frecuencia
        'Si las unidades son CPM, devuelvo un resultado en CPM
        StrFrec = Round(F, E.DigitosSignificativos).ToString
        ' Both units use the spectrum's DigitosSignificativos, so CPM values get the same
        ' number of decimals as Hz values.
        If Me.Unidad = EnumUnidad.CPM Then StrFrec = Round(F * 60, E.DigitosSignificativos).ToString

        'Tanteo los valores por default de StrOrden, y StrValor
        StrOrden = "-" : StrValor = "-"

        'Calculo los valores Orden y valor
        Dim I As Integer = E.BuscarFrecuenciaCercana(F)
        'Si no encuentro ningún índice de frecuencia cercana, termino
        If I = -1 Then Exit Sub

        'Si hay un Rpm > 0, devuelvo el orden
        If E.Rpm > 0 Then
            ' The order is the frequency divided by the running speed in Hz. At 1800 RPM the
            ' running speed is 30 Hz, so 90 Hz reads "3 X". An Rpm of zero or less leaves "-".
            StrOrden = Round(F / (E.Rpm / 60), 2).ToString + " X"
        End If

        'Si la visualización del eje Y es logarítmico, devuelvo en valor en decibelios,
        'caso contrario el valor sin más
        If Me.EscalaVertical = EnumEscala.Logaritmica Then
            ' A zero line would make Log10 return negative infinity, so "-inf" is written
            ' instead.
            If E.Lineas(I) = 0 Then
                StrValor = "-inf"
            Else
                ' Decibels are measured relative to the spectrum maximum, so the highest line
                ' reads 0 and the others read negative. A line at half the maximum reads
                ' -6.02.
                StrValor = Round(20 * Math.Log10(E.Lineas(I) / E.Max), 2).ToString
            End If
        Else
            StrValor = Round(E.Lineas(I), E.DigitosSignificativos).ToString
        End If

    End Sub

    ''Esta función devuelve 3 cadenas, una con el valor redondeado de la Frecuencia
    ''modulante más próxima al tiempo Tm, otra con el Orden si la frecuencia es
    ''armónica o "-" si no lo es, y el valor espectral en decibelios si la variable
    ''CfgEspectro.Escala_Visualizacion_Logaritmica = True, o sin decibelios si 
    ''CfgEspectro.Escala_Visualizacion_Logaritmica = False.
    ''Si F está por fuera de las Fmax y Fmin, o fuera del rango, o si en el límite
    ''su valor pasa a ser avaluado por encima de Fmax o por debajo de Fmin, la
    ''función devuelve StrFrec, StrOrden, StrValor = "-".
    ''No redondea el valor espectral, sólo redondea el orden. El mismo se muestra
    ''con un decimal redondeado y la leyenda " Xxx".
    Private Sub GetStringsDeFrecuenciaModulante(ByRef StrFrec As String, _
                                                ByRef StrOrden As String, _
                                                ByRef StrValor As String)

        ' StrValor always stays "-" here, since a modulating frequency has no line value. This
        ' needs EspectroSeleccionado to be set.
        StrFrec = "-" : StrOrden = "-" : StrValor = "-"

        'Devuelvo el valor redondeado de la frecuencia
        'Si las unidades son CPM, devuelvo un resultado en CPM
        StrFrec = Round(FrecuenciaModulanteCursorBandas, EspectroSeleccionado.DigitosSignificativos).ToString
        If Me.Unidad = EnumUnidad.CPM Then
            StrFrec = Round(FrecuenciaModulanteCursorBandas * 60, EspectroSeleccionado.DigitosSignificativos).ToString
        End If

        'Si hay un Rpm > 0, devuelvo el orden
        If EspectroSeleccionado.Rpm > 0 Then
            StrOrden = Round(FrecuenciaModulanteCursorBandas / (EspectroSeleccionado.Rpm / 60), 2).ToString + " X"
        End If

    End Sub

    'Esta función calcula a partir del índice Index de una línea espectral, su 
    'frecuencia, el orden de ser armónica el valor espectral. La misma devuelve un 
    'string que representa a la frecuencia, un string que si corresponde a la distancia
    'relativa o un string que representa al amplitud
    Private Sub GetStringsDeIndice(ByVal Index As Integer, _
                                    ByVal E As ClsEspectro, _
                                    ByRef StrFrec As String, _
                                    ByRef StrOrden As String, _
                                    ByRef StrValor As String)

        'Devuelvo por defecto Orden y Valor = "-"
        StrOrden = "-" : StrValor = "-" : StrFrec = "-"
        ' An index of -1 means no line was found, so all three strings stay "-".
        If Index = -1 Then Exit Sub

        'Calculo la frecuencia del índice buscado
        Dim F As Single = E.Fmin + Index * (E.Fmax - E.Fmin) / (E.Lineas.Length - 1)

        'Devuelvo el valor redondeado de la frecuencia
        'Si las unidades son CPM, devuelvo un resultado en CPM
        StrFrec = Round(F, E.DigitosSignificativos).ToString
        If Me.Unidad = EnumUnidad.CPM Then
            StrFrec = Round(F * 60, E.DigitosSignificativos).ToString
        End If

        'Si hay un Rpm > 0, devuelvo el orden
        If E.Rpm > 0 Then
            StrOrden = Round(F / (E.Rpm / 60), 2).ToString + " X"
        End If

        'Devuelvo siempre el valor de la línea espectral, el redondeo lo hago
        'a partir de los dígitos significativos
        StrValor = Round(E.Lineas(Index), E.DigitosSignificativos).ToString

        'Si la escala representa los decibelios, entonces devuelvo sólo la distancia
        If Me.EscalaVertical = EnumEscala.Logaritmica Then
            ' A zero line is not special-cased here, and Log10(0) gives negative infinity.
            StrValor = Round(20 * Math.Log10(E.Lineas(Index) / E.Max), 2).ToString
        End If

    End Sub

    'Esta función devuelve 3 cadenas, con el nombre de la etiqueta eti que pasa por
    'parámetro, la lectura de su frecuencia redondeada a Cifras Significativas, el
    'valor espectral redondeado a cifras Significativas, y el orden (si la frecuencia
    'es armónica).
    'Variantes introducidas ......: Revisión 4.0.0.XXX
    '   -Para obtener los datos fidedignos, debo pasar el espectro al que corresponde
    '       la frecuencia de la etiqueta
    Private Sub GetStringsDeEtiqueta(ByVal eti As ClsEtiqueta, _
                                            ByRef StrNombre As String, _
                                            ByRef StrFrec As String, _
                                            ByRef StrOrden As String)

        'Devuelvo el nombre de la etiqueta
        StrNombre = eti.Texto

        'Devuelvo el valor redondeado de la frecuencia
        'Si las unidades son CPM, devuelvo un resultado en CPM
        StrFrec = Round(eti.Frecuencia, EspectroSeleccionado.DigitosSignificativos).ToString
        If Me.Unidad = EnumUnidad.CPM Then
            StrFrec = Round(eti.Frecuencia * 60, EspectroSeleccionado.DigitosSignificativos).ToString
        End If

        'Si hay un Rpm > 0, devuelvo el orden
        If EspectroSeleccionado.Rpm > 0 Then
            ' When Rpm is not positive, StrOrden keeps whatever the caller passed in.
            StrOrden = Round(eti.Frecuencia / (EspectroSeleccionado.Rpm / 60), 2).ToString + " X"
        End If

    End Sub

#End Region

#Region " Eventos de la Colección de Espectros "

    Private Sub _Espectros_OnCleared() Handles _Espectros.OnCleared
        EspectroSeleccionado = Nothing
    End Sub

    Private Sub _Espectros_OnEspectroAdded(ByVal E As ClsEspectro) Handles _Espectros.OnEspectroAdded
        ' The first spectrum added becomes the selected one. Later spectra only refresh the
        ' references and the layout.
        If Me.EspectroSeleccionado Is Nothing Then
            Me.EspectroSeleccionado = E
        Else
            'Actualizo el valor EsMinimoLocal de todos los espectros
            Me.CargarDatosReferencias()
            'La inclusión de un nuevo espectro en la colección obliga a un reposicionamiento
            'completo de las tablas, en tanto que puede cambiar la longitud del nombre
            'del espectro referencia
            Me.PosicionarTablas()
            Me.Actualizar()
        End If
    End Sub

    Private Sub _Espectros_OnEspectroRemoved(ByVal E As ClsEspectro) Handles _Espectros.OnEspectroRemoved
        'Si el espectro removido es el seleccionado, mato la selección
        If EspectroSeleccionado Is E Then
            Me.EspectroSeleccionado = Nothing
        Else
            'Actualizo el valor EsMinimoLocal de todos los espectros
            Me.CargarDatosReferencias()
            'La eliminación de un espectro obliga a un reposicionamiento
            'completo de las tablas, en tanto que puede cambiar la longitud del nombre
            'del espectro referencia
            Me.PosicionarTablas()
            Me.Actualizar()
        End If
    End Sub

    Private Sub _Espectros_OnNombresChanged() Handles _Espectros.OnNombresChanged
        'En el control gráfico del espectro selector, fuerzo la recarga de los datos
        'del espectro referencia (existe una única tabla de referencia) y de todos los
        'espectros (existe una tabla para cada espectro), obligándolos a chequear si el
        'texto corresponde a su nombre. Si existiese un cambio, deben recargar el mismo.
        'Esta modificación del tamaño de la o las tablas, implica el reposicionamiento
        'de todas las tablas. Finalmente se produce el refresco de la gráfica.
        Me.CargarDatosReferencias()
        Me.PosicionarTablas()
        Me.Actualizar()
    End Sub

    ''' <summary>
    ''' The order matters. Peaks, bands and harmonics are searched before their tables are
    ''' loaded. All tables are loaded before PosicionarTablas, since their sizes depend on the
    ''' text. The redraw comes last.
    ''' </summary>
    Private Sub _Espectros_OnLineasChanged() Handles _Espectros.OnLineasChanged
        'Si el analizador está cambiando alguna línea espectral, es posible que se haya
        'actualizado uno de los espectros de referencias, por tanto tengo que recargar
        'los datos de las mismas
        Me.CargarDatosReferencias()
        'El cambio de los valores espectrales obliga a re-encontrar los picos, las armónicas
        'y las bandas laterales si correspondieran
        Me.BuscarPicos()
        Me.BuscarBandas()
        Me.BuscarArmonicas()
        'Fuerzo la recarga de los datos en todas las tablas, a partir del momento en que
        'el grafico esta seleccionado y el cursor principal en funcionamiento. Las tablas
        'mediante el acceso a los controles apropiados, establecen si corresponde o no
        'su recarga
        Me.CargarDatosSelector()
        Me.CargarDatosArmonicas()
        Me.CargarDatosBandas()
        Me.CargarDatosPicos()
        Me.CargarDatosFrecuencias()
        Me.CargarDatosEtiquetas()
        'El cambio de los valores espectrales obliga a un reposicionamiento del las 
        'tablas.
        Me.PosicionarTablas()
        Me.Actualizar()
    End Sub

#End Region

#Region " Eventos del EspectroSeleccionado "

    Private Sub _EspectroSeleccionado_OnRpmChanges(ByVal ValorAnterior As Single, ByVal Valor As Single) Handles _EspectroSeleccionado.OnRpmChanges
        'Si cambio el valor de RPM, solo deberí alterar su nombre, si es que éste
        'está determinado por el valor de rpm
        Me.CargarDatosReferencias()
        'También se ve alterado el espetro selector, y eventualmente, los valores
        'de armónicas, bandas laterales y picos
        Me.CargarDatosArmonicas()
        Me.CargarDatosBandas()
        Me.CargarDatosPicos()
        Me.CargarDatosFrecuencias()
        Me.CargarDatosEtiquetas()
        'El cambio del valor forza un reposicionamiento de las tablas
        Me.PosicionarTablas()
        Me.Actualizar()
        ' The event is raised after the tables are reloaded and redrawn, so handlers see the
        ' new values.
        RaiseEvent OnRPMdeEspSeleccionadoChanges()
    End Sub

    Private Sub _EspectroSeleccionado_OnEtiquetasChanges() Handles _EspectroSeleccionado.OnEtiquetasChanges
        Me.CargarDatosEtiquetas()
        'El cambio del valor forza un reposicionamiento de las tablas
        Me.PosicionarTablas()
        Me.Actualizar()
        RaiseEvent OnEtiquetasEspSeleccionadoChanges()
    End Sub

    Private Sub _EspectroSeleccionado_OnFrecuenciasCaracteristicasChanges() Handles _EspectroSeleccionado.OnFrecuenciasCaracteristicasChanges
        Me.CargarDatosFrecuencias()
        'Si la tabla frecuencia pasa a tener 0 o 1 elemento, como cambia el tamaño
        'de la misma, debo recargar el tamaño de todas las tablas y posicionar, como
        'asimismo se produce el refresco de la gráfica
        Me.PosicionarTablas()
        Me.Actualizar()
        RaiseEvent OnFrecCarEspSeleccionadoChanges()
    End Sub

    Private Sub _EspectroSeleccionado_OnMascarasChanges() Handles _EspectroSeleccionado.OnMascarasChanges
        ' Masks do not appear in any table, so only a redraw is needed.
        Me.Actualizar()
        RaiseEvent OnMascarasEspSeleccionadoChanges()
    End Sub

#End Region

#Region " Cálculo de Valores Interpolados, Armónicas y Bandas Laterales "

    Private Function AproximarPorParabola(ByVal Index As Integer) As Single
        Dim K As Single = -1
        Try
            Dim F1, F2, F3, P1, P2, P3 As Single

            'Si el valor solicitado es el mínimo o el máximo de la curva, no
            'puedo calcular (no posee dos lados)
            If Index < 1 Then Exit Function

            'Obtengo tres puntos (frecuencia y potencia) de manera que pueda
            'extrapolar los coeficientes de la parábola que interpola entre
            'los mismos
            F1 = EspectroSeleccionado.GetFrecuenciaDeIndice(Index - 1)
            F2 = EspectroSeleccionado.GetFrecuenciaDeIndice(Index)
            F3 = EspectroSeleccionado.GetFrecuenciaDeIndice(Index + 1)
            P1 = EspectroSeleccionado.Lineas(Index - 1)
            P2 = EspectroSeleccionado.Lineas(Index)
            P3 = EspectroSeleccionado.Lineas(Index + 1)

            'Si el punto buscado está en un extremo de la curva, omito el cálculo
            'e retorno lo que pido
            If Not (P2 > P1 And P2 > P3) Then
                K = F2
                Exit Function
            Else
                'Busco el valor de corrimiento F, contabilizado desde la frecuencia
                'F2, que indica la frecuencia por la que pasa la tangente al 
                'máximo de la parábola. No le pongo valor absoluto, de modo de
                'tener en cuenta el signo y la línea de visualización de la tecla
                If P1 > P3 Then
                    ' With P1 above P3 the peak is pulled from F2 toward F1. With F1 = 9, F2 =
                    ' 10, P1 = 3 and P2 = 4, P2/P1 = 1.333 and the shift is (2 - 1.333) /
                    ' 2.333 = 0.286, so K = 9.714. Both branches use F2 - F1 as the line
                    ' spacing, so the lines must be evenly spaced.
                    K = F2 - (F2 - F1) * (2 - P2 / P1) / (1 + P2 / P1)
                Else
                    ' This is the mirror case, with P3 at or above P1, so the peak is pushed
                    ' from F2 toward F3 by the same expression using P3.
                    K = F2 + (F2 - F1) * (2 - P2 / P3) / (1 + P2 / P3)
                End If
            End If

        Catch
        Finally
            ' Every exit passes through Finally, including Exit Function and any exception
            ' swallowed by the empty Catch. K is still -1 when Index is below 1 or Index + 1
            ' is past the last line, so -1 means that no estimate was possible.
            AproximarPorParabola = K
        End Try
    End Function

    '******************************************************************************
    '******************************************************************************
    '******************* Utilización de Métodos Matriciales ***********************
    '******************************************************************************
    '******************************************************************************

    Private Function AproximarPorCuadradosMinimos(ByVal IndexInicio As Integer, _
                                                    ByVal IndexFin As Integer)
        Dim K As Object = -1
        Try
            Dim BetaCero, BetaUno, FreUno, FreTres, Fx, M As Single
            Dim N As Integer
            ' VB bounds are inclusive, so the fit has IndexFin - IndexInicio + 1 rows. Fewer
            ' than three distinct frequencies make the 3x3 normal matrix singular.
            ' InvertirMatriz then throws, and the result stays -1.
            Dim Vandermonde(IndexFin - IndexInicio, 2) As Double
            Dim Punto(IndexFin - IndexInicio) As Double
            Dim VandermondeTraspuestaPorVandermonde(,) As Double
            Dim InversaVandermonde(,) As Double
            Dim VandermondeTraspuestaPorPunto() As Double
            Dim FreDos As Single = EspectroSeleccionado.GetFrecuenciaDeIndice(IndexInicio)
            Dim I, J, X, Y, Z As Integer

            'Recorro los puntos de la curva a interpolar, construyendo la matriz
            'de Vandermonde y el vector de puntos
            For I = 0 To IndexFin - IndexInicio
                ' Frequencies are measured from the first point of the range, so the fit and
                ' its vertex are relative to FreDos and the squared terms stay small.
                Fx = EspectroSeleccionado.GetFrecuenciaDeIndice(I + IndexInicio) - FreDos
                ' The column order fixes the meaning of the coefficients. Column 0 is the
                ' quadratic term, column 1 the linear term and column 2 the constant.
                Vandermonde(I, 0) = Math.Pow(Fx, 2)
                Vandermonde(I, 1) = Fx
                Vandermonde(I, 2) = 1
                Punto(I) = EspectroSeleccionado.Lineas(I + IndexInicio)
            Next

            'Defino las matrices auxiliares de cálculo
            VandermondeTraspuestaPorVandermonde = New Double(2, 2) {}
            InversaVandermonde = New Double(2, 2) {}
            VandermondeTraspuestaPorPunto = New Double(2) {}

            'Inicializo las matrices auxiliares
            For I = 0 To 2
                For J = 0 To 2
                    VandermondeTraspuestaPorVandermonde(I, J) = 0
                Next
                VandermondeTraspuestaPorPunto(I) = 0
            Next

            'Calculo los productos de matrices: Vandermonde * T(Vandermonde),
            'y Vandermonde * T(punto)
            For X = 0 To 2
                For Y = 0 To 2
                    For Z = 0 To IndexFin - IndexInicio
                        ' This accumulates Vt*V, the 3x3 normal matrix of the least-squares
                        ' fit.
                        VandermondeTraspuestaPorVandermonde(X, Y) = VandermondeTraspuestaPorVandermonde(X, Y) + Vandermonde(Z, X) * Vandermonde(Z, Y)
                    Next
                Next
            Next

            'Obtengo la inversa de del primer producto anterior
            InversaVandermonde = InvertirMatriz(VandermondeTraspuestaPorVandermonde)

            'Calculo el producto P = (M * t(M))^(-1) * M * t(punto)
            For X = 0 To 2
                For Y = 0 To 2
                    For Z = 0 To IndexFin - IndexInicio
                        ' This sums (Vt*V)^-1 * Vt * y term by term, which gives the three
                        ' coefficients directly without storing Vt*y.
                        VandermondeTraspuestaPorPunto(X) = VandermondeTraspuestaPorPunto(X) + _
                                            InversaVandermonde(X, Y) * Vandermonde(Z, Y) * Punto(Z)
                    Next
                Next
            Next

            'Obtengo los coeficientes de la parábola (B0 + B1 * Fre + B2 * Fre^2)
            'y calculo el pico de la parábola
            BetaCero = VandermondeTraspuestaPorPunto(0)
            BetaUno = VandermondeTraspuestaPorPunto(1)
            ' The vertex of a*x^2 + b*x + c is at -b/(2a). BetaCero holds a and BetaUno holds
            ' b, following the column order of Vandermonde, and FreDos is added back to undo
            ' the shift. With a = -1 and b = 4 the peak is 2 Hz above FreDos.
            M = FreDos - BetaUno / (2 * BetaCero)

            'Determino los puntos extremos de la parábola, en Fx y para la 
            'frecuencia media (de pico)
            N = (IndexInicio + IndexFin) / 2
            FreUno = EspectroSeleccionado.GetFrecuenciaDeIndice(N - 1)
            FreTres = EspectroSeleccionado.GetFrecuenciaDeIndice(N + 1)

            'Devuelvo solo los valores aceptables
            If BetaCero < 0 And M < FreTres And FreUno < M Then
                K = M
                Exit Function
            End If

        Catch
        Finally
            AproximarPorCuadradosMinimos = K
        End Try
    End Function

    ''' <summary>
    ''' M must be square. A 1x1 matrix is inverted directly, and any exactly zero determinant
    ''' throws with the _LeyendaDeterminante text.
    ''' </summary>
    Private Function InvertirMatriz(ByVal M(,) As Double) As Double(,)
        Dim D As Double
        Dim I As Integer = M.GetLength(0)
        Dim InvM(I - 1, I - 1) As Double

        If I = 1 Then
            If M(0, 0) = 0 Then
                Throw New Exception(_LeyendaDeterminante)
            Else
                InvM(0, 0) = 1 / M(0, 0)
            End If
        Else
            D = DetMatriz(M)
            If D = 0 Then
                Throw New Exception(_LeyendaDeterminante)
            Else
                For X As Integer = 0 To I - 1
                    For Y As Integer = 0 To I - 1
                        ' The minor is taken with row Y and column X swapped, so the result is
                        ' the transposed cofactor matrix (the adjugate) divided by the
                        ' determinant. The zero check on D is exact, so a nearly singular
                        ' matrix still returns very large values.
                        InvM(X, Y) = Math.Pow(-1, X + Y) * DetMatriz(GetMatrizSinI_J(M, Y, X)) / D
                    Next
                Next
            End If
        End If

        InvertirMatriz = InvM
    End Function

    ''' <summary>
    ''' This is a recursive cofactor expansion along the first row. Its cost grows factorially
    ''' with order, which is acceptable for the 3x3 matrices used here.
    ''' </summary>
    Private Function DetMatriz(ByVal M(,) As Double) As Double
        Dim I As Integer
        Dim D As Double = 0
        I = M.GetLength(0)

        If I = 1 Then
            DetMatriz = M(0, 0)
        Else
            For X As Integer = 0 To I - 1
                D += Math.Pow(-1, X) * M(0, X) * DetMatriz(GetMatrizSinI_J(M, 0, X))
            Next
            DetMatriz = D
        End If
    End Function

    ''' <summary>
    ''' This returns M without row i and column j. For a 1x1 input nothing is assigned and the
    ''' result is Nothing. DetMatriz and InvertirMatriz only call it with order 2 or more.
    ''' </summary>
    Private Function GetMatrizSinI_J(ByVal M(,) As Double, ByVal i As Integer, ByVal j As Integer) As Double(,)
        Dim N(,) As Double
        Dim K As Integer
        Dim C As Integer
        Dim Orden As Integer = M.GetLength(0)

        If Orden <> 1 Then
            N = New Double(Orden - 2, Orden - 2) {}
            K = 0 : C = 0
            For X As Integer = 0 To Orden - 1
                If X <> i Then
                    C = 0
                    For Y As Integer = 0 To Orden - 1
                        If Y <> j Then
                            N(K, C) = M(X, Y)
                            C += 1
                        End If
                    Next
                    K += 1
                End If
            Next
            GetMatrizSinI_J = N
        End If
    End Function

#End Region

#Region " Cambio de Preferencias "

    ''' <summary>
    ''' Zone rectangles come first because PosicionarTablas places the tables against
    ''' RecGrafico. Searches come before the loads that read their results.
    ''' </summary>
    Private Sub _Preferencia_OnChanges()
        CalcularRectangulosDeZonas()

        BuscarArmonicas()
        BuscarBandas()
        BuscarPicos()

        CargarDatosPicos()
        CargarDatosBandas()
        CargarDatosArmonicas()

        PosicionarTablas()

        Actualizar()
    End Sub

#End Region

#Region " Inicialize Component para Visualizador Espectral "

    'Note: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Espectral))
        '
        'Espectral
        '
        Me.AccessibleDescription = resources.GetString("$this.AccessibleDescription")
        Me.AccessibleName = resources.GetString("$this.AccessibleName")
        Me.AutoScroll = CType(resources.GetObject("$this.AutoScroll"), Boolean)
        Me.AutoScrollMargin = CType(resources.GetObject("$this.AutoScrollMargin"), System.Drawing.Size)
        Me.AutoScrollMinSize = CType(resources.GetObject("$this.AutoScrollMinSize"), System.Drawing.Size)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.Enabled = CType(resources.GetObject("$this.Enabled"), Boolean)
        Me.Font = CType(resources.GetObject("$this.Font"), System.Drawing.Font)
        Me.ImeMode = CType(resources.GetObject("$this.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Location = CType(resources.GetObject("$this.Location"), System.Drawing.Point)
        Me.Name = "Espectral"
        Me.RightToLeft = CType(resources.GetObject("$this.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Size = CType(resources.GetObject("$this.Size"), System.Drawing.Size)

    End Sub

#End Region

#Region " Clase ClipboardMetafileHelper "

    '***********************************************************************************
    Private Class ClipboardMetafileHelper

        Public Declare Function OpenClipboard Lib "user32.dll" _
        (ByVal hWnd As IntPtr) As Boolean

        Public Declare Function EmptyClipboard Lib "user32.dll" () As Boolean

        Public Declare Function SetClipboardData Lib "user32.dll" _
        (ByVal uFormat As Integer, ByVal hWnd As IntPtr) As IntPtr

        Public Declare Function CloseClipboard Lib "user32.dll" () As Boolean

        ''' <summary>
        ''' A null second argument makes CopyEnhMetaFile create the copy in memory rather than
        ''' in a file.
        ''' </summary>
        Public Declare Function CopyEnhMetaFile Lib "gdi32.dll" _
            Alias "CopyEnhMetaFileA" (ByVal hemfSrc As IntPtr, ByVal hNULL As IntPtr) As IntPtr

        Public Declare Function DeleteEnhMetaFile Lib "gdi32.dll" _
        (ByVal hemfSrc As IntPtr) As Boolean

        ''' <summary>
        ''' The clipboard is given a copy of the metafile. hEMF2 is handed to SetClipboardData,
        ''' and the handle obtained from mf is deleted at the end either way. The function
        ''' returns True only if the clipboard accepted the copy.
        ''' </summary>
        Public Shared Function PutEnhMetafileOnClipboard( _
        ByVal hWnd As IntPtr, ByVal mf As Metafile) As Boolean
            PutEnhMetafileOnClipboard = False

            Dim hEMF, hEMF2 As IntPtr
            ' After GetHenhmetafile the Metafile object can no longer be used for drawing, and
            ' the returned handle is the caller's to delete.
            hEMF = mf.GetHenhmetafile
            ' A Henh metafile is not the same as an WMF, but copying
            ' and then deleting it seems to make a Enh metafile out of it. 
            If hEMF.Equals(New IntPtr(0)) Then Exit Function

            hEMF2 = CopyEnhMetaFile(hEMF, New IntPtr(0))
            If Not hEMF2.Equals(New IntPtr(0)) Then
                ' OpenClipboard fails while another window holds the clipboard. The function
                ' then returns False without touching the clipboard.
                If OpenClipboard(hWnd) Then
                    If EmptyClipboard() Then
                        Dim hRes As IntPtr = SetClipboardData(14, hEMF2)
                        ' 14 = CF_ENHMETAFILE, 2 = CF_METAFILEPICT
                        PutEnhMetafileOnClipboard = hRes.Equals(hEMF2)
                    End If
                    CloseClipboard()
                End If
                If Not PutEnhMetafileOnClipboard Then DeleteEnhMetaFile(hEMF2)
            End If
            DeleteEnhMetaFile(hEMF)

        End Function

    End Class

#End Region

#Region " Interface de lla Región "

    Partial Private Class RegEsp
        Implements I_Region

        Private VisEsp As Espectral
        Private _p As Integer
        Private _R As RectangleF

        Sub New(ByVal VisEsp As Espectral)
            Me.VisEsp = VisEsp
        End Sub

        ''' <summary>
        ''' The setter ignores the value, and this region always reports False.
        ''' </summary>
        Public Property DejarEspacio() As Boolean Implements I_Region.DejarEspacio
            Get
                Return False
            End Get
            Set(ByVal Value As Boolean)
            End Set
        End Property

        ''' <summary>
        ''' This is the printed layout. The graph takes the upper half. The Arm, Picos and
        ''' Bandas tables sit side by side 20 px below it. Fc and Et both start at the left 20
        ''' px below the tallest of those three. The width is always the full maximum width, and
        ''' only the table heights affect the result.
        ''' </summary>
        Public Function GetSize(ByVal TamañoMaximo As Size, _
                                ByVal G As Graphics) As Size _
                                     Implements I_Region.GetSize

            Dim W As Single = TamañoMaximo.Width
            Dim H As Single = TamañoMaximo.Height
            Dim R1 As New RectangleF(0, 0, TamañoMaximo.Width, TamañoMaximo.Height / 2)
            Dim RNum1 As RectangleF = New RectangleF(R1.X, R1.Bottom + 20, _
                                                        VisEsp.TablaArm.Rec.Width, VisEsp.TablaArm.Rec.Height)
            Dim RNum2 As RectangleF = New RectangleF(RNum1.Right, R1.Bottom + 20, _
                                                        VisEsp.TablaPicos.Rec.Width, VisEsp.TablaPicos.Rec.Height)
            Dim RNum3 As RectangleF = New RectangleF(RNum2.Right, R1.Bottom + 20, _
                                                        VisEsp.TablaBandas.Rec.Width, VisEsp.TablaBandas.Rec.Height)

            Dim Y As Single = Math.Max(RNum3.Bottom, Math.Max(RNum1.Bottom, RNum2.Bottom)) + 20
            Dim XTc As RectangleF = New RectangleF(R1.X, Y, _
                                                        VisEsp.TablaFc.Rec.Width, VisEsp.TablaFc.Rec.Height)
            Dim XTe As RectangleF = New RectangleF(R1.X, Y, _
                                                        VisEsp.TablaEt.Rec.Width, VisEsp.TablaEt.Rec.Height)

            ' With an 800x1000 maximum, the upper half ends at 500 and the tables start at
            ' 520. If the tallest is 120, Fc and Et start at 660, and an 80 px Fc ends at 740.
            ' Min(740, 900) = 740. With every table empty the height is 540. The table
            ' rectangles come from PosicionarTablas, so it must have run first.
            GetSize = New Size(W, Math.Min(Math.Max(XTc.Bottom, XTe.Bottom), _
                                                        TamañoMaximo.Height - 100))
        End Function

    End Class

#End Region

End Class

#End Region
