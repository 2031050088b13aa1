' Shows a measured spectrum for an analysis point in the AnalisisPreview control and lets the user
' view, draw, edit, generate, load and save an alarm and danger mask over it. On load the axes and
' grid are configured, then MostrarEspectro picks the reference spectrum or else the latest one
' and draws it with the mask stored in the analysis. Masks travel as flat Single arrays holding
' frequency, alarm and danger for each band followed by one closing frequency. GetMascara turns
' such an array into a ClsMascara for display, and GetMascaras flattens the control's current mask
' back. Toolbar clicks and the mouse wheel change the preview's mode or Y scale, and
' AcomodarBotones then recomputes the editing buttons from the mode, the read-only flag, and
' whether a mask and a spectrum exist.
Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Presentacion.Rodamientos
Imports Dalnolix.MainTraq.Service
Imports Dalnolix.MainTraq.Preview

''' <summary>
''' Form state is shared by MostrarEspectro, the toolbar handlers and the scale switch, so every
''' redraw uses the same spectrum lines and frequency range.
''' </summary>
Public Class FormMascarasConfig

    ''' <summary>
    ''' Analysis whose point, variable, reference time, frequency limits and stored mask drive
    ''' everything the form shows.
    ''' </summary>
    Private Anl As Analisis
    Private SoloLectura As Boolean
    ''' <summary>
    ''' Spectrum currently drawn. It stays Nothing when none was found, which makes the generate
    ''' button exit early and lets AcomodarBotones keep that button disabled.
    ''' </summary>
    Private Esp As Espectro
    ''' <summary>
    ''' Amplitude lines of the shown spectrum. They are Nothing when the spectrum memo could not be
    ''' read, and are reused on every later redraw.
    ''' </summary>
    Private Lineas() As Single
    ''' <summary>
    ''' Upper frequency passed to the preview, always converted through EspectroService.GetRealFmax
    ''' from either the spectrum's or the analysis's maximum.
    ''' </summary>
    Private FrecuenciaMaxima As Single
    Private FrecuenciaMinima As Single
    ''' <summary>
    ''' Fixed in the constructor. It enables the scale toggle button and the logarithmic Y axis.
    ''' </summary>
    Private EspectroDeCorriente As Boolean


    ''' <summary>
    ''' InitializeComponent must run first so the designer controls exist. The form keeps the
    ''' analysis it was given, under the parameter named Espectro.
    ''' </summary>
    Public Sub New(ByVal Espectro As Analisis, ByVal SoloLectura As Boolean)

        ' Llamada  necesaria para el mantenimiento del diseñador
        InitializeComponent()
        Me.SoloLectura = SoloLectura

        ' Agregar cualquier inicialización después de la llamada a InitializeComponent()
        Me.Anl = Espectro
        Me.EspectroDeCorriente = (Espectro.Variable = Enu.Variable.corriente)
    End Sub
    ''' <summary>
    ''' Flattens the preview's current mask into the 3n+1 layout that GetMascara reads. For example,
    ''' frequencies {0,100,500}, alarms {2,-1} and dangers {1,3} give {0,2,2, 100,0,3, 500}.
    ''' </summary>
    Public Function GetMascaras() As Single()
        Dim x As ClsMascara = AnalisisPreview.GetMascaras
        ' With no mask on the preview, the result is the one-element array {0} rather than
        ' Nothing.
        If x Is Nothing Then
            Dim y(0) As Single
            y(0) = 0
            Return y
        End If
        ' With n bands and n+1 frequencies the size is 3n+1: three slots per band plus the closing
        ' frequency written after the loop.
        Dim Mct(x.Alarma.Length + x.Frecuencias.Length + x.Peligro.Length - 1) As Single
        Dim i, j As Integer

        j = 0
        For i = 0 To x.Alarma.Length - 1
            Mct(j) = x.Frecuencias(i)
            j += 1
            ' Zero or negative alarm levels are written as 0.
            If x.Alarma(i) > 0 Then
                Mct(j) = x.Alarma(i)
            Else
                Mct(j) = 0
            End If
            j += 1
            If x.Peligro(i) > 0 Then
                Mct(j) = x.Peligro(i)
            Else
                Mct(j) = 0
            End If
            ' The danger level is raised to at least the alarm level of the same band, so a danger
            ' of 1 under an alarm of 2 is saved as 2.
            If Mct(j) < Mct(j - 1) Then
                Mct(j) = Mct(j - 1)
            End If
            j += 1

        Next
        ' The final frequency is the upper edge of the last band and occupies the single slot left
        ' after the loop.
        Mct(Mct.Length - 1) = x.Frecuencias(x.Frecuencias.Length - 1)
        Return Mct
    End Function

#Region "Funciones sobre AnalisysPreview"


#End Region

#Region "Funciones sobre el form"

    ''' <summary>
    ''' The axis, grid and title objects are built first. They are then assigned between BeginEdit
    ''' and EndEdit together with the first MostrarEspectro, so the preview takes them as one batch.
    ''' </summary>
    Private Sub FormMascarasConfig_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TBB_Escala.Visible = EspectroDeCorriente
        TBB_Escala.Pushed = EspectroDeCorriente

        Dim EjeX As New AnalisisPreview.ClsEje
        EjeX.Texto = MsgService.GetMsg("Frecuencia")
        EjeX.Unidad = "[Hz]"
        EjeX.Min = 0
        EjeX.Max = Anl.FrecuenciaMaxima
        EjeX.MaxDivisiones = 4
        EjeX.Fuente = New Font("Arial", 10)
        EjeX.ColorFuente = Color.Black
        EjeX.Exactitud = 0
        Dim EjeY As New AnalisisPreview.ClsEje
        EjeY.Texto = VariableToString(Anl.Variable)
        EjeY.Unidad = GetVariableUnit(Anl.Variable)
        EjeY.Min = 0
        EjeY.Max = 10
        EjeY.MaxDivisiones = 4
        EjeY.Fuente = New Font("Arial", 10)
        EjeY.ColorFuente = Color.Black
        EjeY.Exactitud = VariableToExactitud(Anl.Variable)
        ' Current spectra start on a logarithmic Y axis from 0.1 to 100 instead of the linear 0 to
        ' 10 used for the other variables.
        If EspectroDeCorriente Then
            ' Si es un espectro de Corriente
            ' Cambiar el eje a Logaritmico
            EjeY.Logaritmico = True
            EjeY.Min = 0.1
            EjeY.Max = 100
            EjeY.MaxDivisiones = 4
        End If

        Dim Grilla As New AnalisisPreview.ClsGrilla
        Grilla.ColorBorde = Color.Black
        Grilla.ColorFondo = Color.White
        Grilla.ColorLineas = Color.Black
        Grilla.DivX = 4
        Grilla.DivY = 4
        Grilla.EstiloLineas = Drawing2D.DashStyle.Solid
        Dim Titulo As New AnalisisPreview.ClsTitulo
        Titulo.ColorFuente = Color.Black
        Titulo.Fuente = New Font("Arial", 10)
        AnalisisPreview.BeginEdit()
        AnalisisPreview.EjeX = EjeX
        AnalisisPreview.EjeY = EjeY
        AnalisisPreview.Grilla = Grilla
        AnalisisPreview.Titulo = Titulo
        MostrarEspectro()
        AnalisisPreview.EndEdit()
        ' In read-only mode every editing, load and save button is disabled.
        If Me.SoloLectura Then
            TBB_Cargar.Enabled = False
            TBB_Guardar.Enabled = False

            TBB_ModificarMascara.Enabled = False
            TBB_NuevaMascara.Enabled = False
            TBB_BorrarMascara.Enabled = False
            TBB_GenerarMascara.Enabled = False

            ' The Cancel button takes the accept caption and becomes the only way to close, and it
            ' still returns Cancel.
            B_Cancelar.Text = B_Aceptar.Text
            B_Aceptar.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Picks the spectrum to show in this order: the one at the analysis reference time, else the
    ''' latest for the point and variable, else none. It sets Esp, Lineas and the frequency range,
    ''' and draws them with the mask stored in Anl. Each failure path still draws the stored mask
    ''' over the analysis's own frequency range, disables mask generation and shows an error
    ''' message.
    ''' </summary>
    Private Sub MostrarEspectro()
        ' GetMascara returns Nothing for a missing or malformed stored array, so the save and
        ' modify buttons start disabled.
        Dim Msc As ClsMascara = GetMascara(Anl.Mascara)
        If Msc Is Nothing Then
            TBB_Guardar.Enabled = False
            TBB_ModificarMascara.Enabled = False
        End If
        If EspectroService.ExistsEspectro(Anl.Punto, Anl.Variable, Anl.Referencia) Then
            ' Asks for a single spectrum earlier than one second past the reference time and takes
            ' the first element of the result.
            Esp = EspectroService.GetPreviusEspectros(Anl.Punto, Anl.Variable, Anl.Referencia.AddSeconds(1), 1)(0)
            Dim spm As EspectroMemo = EspectroService.GetEspectroMemo(Esp, Nothing)
            ' Without a readable memo there are no lines to draw, so only the mask is shown over
            ' the analysis's frequency range.
            If spm Is Nothing Then
                Lineas = Nothing
                FrecuenciaMinima = Anl.FrecuenciaMinima
                FrecuenciaMaxima = EspectroService.GetRealFmax(Anl.FrecuenciaMaxima)
                AnalisisPreview.MostrarAnalisis(Nothing, Msc, FrecuenciaMinima, FrecuenciaMaxima, False)
                TBB_GenerarMascara.Enabled = False
                MsgService.ShowMsg("NoEncontroEspectroReferencia", MsgBoxStyle.Critical)
                Exit Sub
            End If

            ' Ajustar la escala para que sea igual a la lectura anterior
            AnalisisPreview.EjeY.Max = GetNextEscala(spm.Lineas)

            ' The Y maximum was already set just above from these lines. For example, a highest
            ' line of 3.7 gives a scale of 5.
            Lineas = spm.Lineas
            FrecuenciaMinima = Esp.FrecuenciaMinima
            FrecuenciaMaxima = EspectroService.GetRealFmax(Esp.FrecuenciaMaxima)
            ' Only current spectra pass the axis's logarithmic flag to the preview. On a log axis
            ' the reference spectrum uses 3 Y divisions, while the latest-spectrum branch below
            ' uses 4.
            If Me.EspectroDeCorriente Then
                AnalisisPreview.MostrarAnalisis(Lineas, Msc, FrecuenciaMinima, FrecuenciaMaxima, AnalisisPreview.EjeY.Logaritmico)
                If AnalisisPreview.EjeY.Logaritmico Then
                    AnalisisPreview.EjeY.MaxDivisiones = 3
                End If
                If AnalisisPreview.EjeY.Logaritmico Then
                    AnalisisPreview.Grilla.DivY = 3
                End If
            Else
                AnalisisPreview.MostrarAnalisis(Lineas, Msc, FrecuenciaMinima, FrecuenciaMaxima, False)
            End If

            AnalisisPreview.Titulo.Texto = MsgService.GetMsg("EspectrodeReferencia")
            If Lineas Is Nothing Then
                TBB_GenerarMascara.Enabled = False
            End If
        Else
            ' With no reference spectrum, the newest measurement for the point and variable is
            ' used, and its time and date become the title.
            Esp = EspectroService.GetLastEspectro(Anl.Punto, Anl.Variable)
            If Not Esp Is Nothing Then
                Dim spm As EspectroMemo = EspectroService.GetEspectroMemo(Esp, Nothing)
                If spm Is Nothing Then
                    Lineas = Nothing
                    FrecuenciaMinima = Anl.FrecuenciaMinima
                    FrecuenciaMaxima = EspectroService.GetRealFmax(Anl.FrecuenciaMaxima)
                    AnalisisPreview.MostrarAnalisis(Nothing, Msc, FrecuenciaMinima, FrecuenciaMaxima, False)
                    TBB_GenerarMascara.Enabled = False
                    MsgService.ShowMsg("NoEncontroEspectroUltimo", MsgBoxStyle.Critical)
                    Exit Sub
                End If
                ' Ajustar la escala para que sea igual a la lectura anterior
                AnalisisPreview.EjeY.Max = GetNextEscala(spm.Lineas)

                Lineas = spm.Lineas
                FrecuenciaMinima = Esp.FrecuenciaMinima
                FrecuenciaMaxima = EspectroService.GetRealFmax(Esp.FrecuenciaMaxima)
                If Me.EspectroDeCorriente Then
                    AnalisisPreview.MostrarAnalisis(Lineas, Msc, FrecuenciaMinima, FrecuenciaMaxima, AnalisisPreview.EjeY.Logaritmico)
                    If AnalisisPreview.EjeY.Logaritmico Then
                        AnalisisPreview.EjeY.MaxDivisiones = 4
                    End If
                    If AnalisisPreview.EjeY.Logaritmico Then
                        AnalisisPreview.Grilla.DivY = 4
                    End If
                Else
                    AnalisisPreview.MostrarAnalisis(Lineas, Msc, FrecuenciaMinima, FrecuenciaMaxima, False)
                End If
                AnalisisPreview.Titulo.Texto = Esp.Fecha.ToShortTimeString & "  " & Esp.Fecha.ToShortDateString
                If Lineas Is Nothing Then
                    TBB_GenerarMascara.Enabled = False
                End If
            Else
                ' When no spectrum exists at all, the range comes from the analysis and the user
                ' is told to measure at least one spectrum.
                Lineas = Nothing
                FrecuenciaMinima = Anl.FrecuenciaMinima
                FrecuenciaMaxima = EspectroService.GetRealFmax(Anl.FrecuenciaMaxima)
                AnalisisPreview.MostrarAnalisis(Nothing, Msc, FrecuenciaMinima, FrecuenciaMaxima, False)
                TBB_GenerarMascara.Enabled = False
                MsgService.ShowMsg("DebeMedirAlMenosUnEspectro", MsgBoxStyle.Critical)
                Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' Parses a flat mask array of length 3n+1 into per-band alarm, danger and boundary-frequency
    ''' arrays. For example, length 7 gives NumeroCortes = 1, two alarm and danger entries, and
    ''' three frequencies {Value(0), Value(3), Value(6)}.
    ''' </summary>
    Private Function GetMascara(ByVal Value As Single()) As ClsMascara

        If Value Is Nothing Then
            Return Nothing
        End If
        ' Arrays shorter than one band, or whose length is not 3n+1, yield Nothing, and callers
        ' then show no mask.
        If Value.Length < 4 Then Return Nothing
        If Value.Length Mod 3 <> 1 Then Return Nothing
        Dim NumeroCortes As Integer = CInt((Value.Length - 4) / 3)
        Dim Am(NumeroCortes) As Single
        Dim An(NumeroCortes) As Single
        Dim A As Single()
        Dim i, j As Integer
        ReDim A(NumeroCortes + 1)
        j = 0
        For i = 0 To Value.Length - 4 Step 3
            A(j) = Value(i)
            Am(j) = Value(i + 1)
            An(j) = Value(i + 2)
            j += 1
        Next
        ' The closing frequency is the last array element and fills the extra slot that A has over
        ' the band arrays.
        A(A.Length - 1) = Value(Value.Length - 1)
        Return New ClsMascara(Am, An, A)
    End Function
#End Region

#Region "Serialización de Géneros"
    ''' <summary>
    ''' File extension used for mask files of each variable. An unlisted variable reaches the empty
    ''' Case Else and the function returns Nothing.
    ''' </summary>
    Private Function GetExtension(ByVal Variable As Enu.Variable) As String
        Select Case Variable
            Case Enu.Variable.aceleracion
                Return "mca"
            Case Enu.Variable.corriente
                Return "mcc"
            Case Enu.Variable.desplazamiento
                Return "mcd"
            Case Enu.Variable.envolvente
                Return "mce"
            Case Enu.Variable.fuerza
                Return "mcf"
            Case Enu.Variable.presion
                Return "mcp"
            Case Enu.Variable.tension
                Return "mct"
            Case Enu.Variable.velocidad
                Return "mcv"
            Case Else
        End Select
    End Function

#End Region

#Region "ToolBAr"
    ''' <summary>
    ''' Every click ends in AcomodarBotones, so the enabled and pushed states always follow the
    ''' preview's mode after the action.
    ''' </summary>
    Private Sub ToolBar_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar.ButtonClick
        ' The modify button toggles only between Normal and ConfigDeMascaras. In any other mode
        ' the click changes nothing.
        If e.Button Is TBB_ModificarMascara Then
            Select Case AnalisisPreview.Funcionalidad
                Case AnalisisPreview.EnumFuncionalidad.Normal
                    AnalisisPreview.Funcionalidad = AnalisisPreview.EnumFuncionalidad.ConfigDeMascaras
                Case AnalisisPreview.EnumFuncionalidad.ConfigDeMascaras
                    AnalisisPreview.Funcionalidad = AnalisisPreview.EnumFuncionalidad.Normal
            End Select

        ElseIf e.Button Is TBB_NuevaMascara Then
            Select Case AnalisisPreview.Funcionalidad
                Case AnalisisPreview.EnumFuncionalidad.Normal
                    AnalisisPreview.Funcionalidad = AnalisisPreview.EnumFuncionalidad.CrearMascaras
                Case AnalisisPreview.EnumFuncionalidad.CrearMascaras
                    AnalisisPreview.Funcionalidad = AnalisisPreview.EnumFuncionalidad.Normal
                ' In ConfigDeMascaras mode the new-mask button leaves the mode unchanged.
                Case AnalisisPreview.EnumFuncionalidad.ConfigDeMascaras
            End Select
        ElseIf e.Button Is TBB_GenerarMascara Then
            ' Generation needs a shown spectrum, because the new mask is computed from its lines.
            If Esp Is Nothing Then Exit Sub
            Dim FC As New FormMascaraCreate(Esp.Variable)
            If FC.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                Try
                    ' The dialog's band count, lower frequency, alarm and danger percentages and
                    ' minimum level produce a flat array. That array is parsed by GetMascara and
                    ' drawn over the current lines. Any failure shows an error and leaves the
                    ' previous mask drawn.
                    Dim Msc() As Single = EspectroService.CreateMascara(Esp, Lineas, FC.MC_CantidadDeBandas, _
                                FC.MC_FrecuenciaInferior, FC.MC_PorcentajeAlarma, FC.MC_PorcentajePeligro, FC.MC_NivelMinimo)
                    AnalisisPreview.MostrarAnalisis(Lineas, GetMascara(Msc), FrecuenciaMinima, FrecuenciaMaxima, False)
                Catch ex As Exception
                    MsgService.ShowMsg("ErrorGenerarMascara", MsgBoxStyle.Critical)
                End Try
            End If
        ElseIf e.Button Is TBB_BorrarMascara Then
            ' Delete is expressed only as a switch into create mode and straight back to Normal.
            ' Whatever removal takes place happens in AnalisisPreview's reaction to these mode
            ' changes.
            AnalisisPreview.Funcionalidad = AnalisisPreview.EnumFuncionalidad.CrearMascaras
            AnalisisPreview.Funcionalidad = AnalisisPreview.EnumFuncionalidad.Normal
        ElseIf e.Button Is TBB_ZoomMas Then
            ' Zoom in lowers the Y maximum to the next smaller step of the 1-2-5 ladder.
            Dim Escala As Single = GetPreviusEscala(AnalisisPreview.EjeY.Max)
            If AnalisisPreview.EjeY.Logaritmico Then
                ' On a log axis the maximum never drops below one decade above the minimum. With
                ' Min 0.1 and Max 1, the next step of 0.5 is clamped to 1, which equals Max and
                ' disables the button.
                Escala = Math.Max(Escala, AnalisisPreview.EjeY.Min * 10)
            End If

            TBB_ZoomMenos.Enabled = True
            ' When the step cannot move the maximum, the button is disabled rather than redrawing.
            ' The opposite zoom button is re-enabled in every case.
            If AnalisisPreview.EjeY.Max = Escala Then
                TBB_ZoomMas.Enabled = False
            Else
                AnalisisPreview.EjeY.Max = Escala
            End If

        ElseIf e.Button Is TBB_ZoomMenos Then
            ' Zoom out raises the Y maximum to the next larger step. At the ladder's top value of
            ' 500000 the step equals Max and the button is disabled.
            Dim Escala As Single = GetNextEscala(AnalisisPreview.EjeY.Max)
            TBB_ZoomMas.Enabled = True
            If AnalisisPreview.EjeY.Max = Escala Then
                TBB_ZoomMenos.Enabled = False
            Else
                AnalisisPreview.EjeY.Max = Escala
            End If
        ElseIf e.Button Is TBB_Guardar Then
            SaveMascaraToFile()
        ElseIf e.Button Is TBB_Cargar Then
            LoadMascaraFromFile()
        ElseIf e.Button Is TBB_Escala Then
            CambiarEscalaVertical()
        ElseIf e.Button Is TBB_Referencia Then
        ElseIf e.Button Is TBB_Proximo Then
        ElseIf e.Button Is TBB_Anterior Then
        End If
        AcomodarBotones()
    End Sub
    ''' <summary>
    ''' Editing buttons are enabled only outside read-only mode. Save, modify and delete also need a
    ''' mask on the preview, and generate needs a shown spectrum. Zoom buttons are not touched here.
    ''' </summary>
    Private Sub AcomodarBotones()
        Dim Funcionalidad As AnalisisPreview.EnumFuncionalidad = AnalisisPreview.Funcionalidad
        ' Each flag is False whenever SoloLectura is set, so read-only forms keep every editing
        ' button disabled.
        Dim CREAR As Boolean = (Not SoloLectura) And (Funcionalidad = AnalisisPreview.EnumFuncionalidad.CrearMascaras)
        Dim MODIFICAR As Boolean = (Not SoloLectura) And (Funcionalidad = AnalisisPreview.EnumFuncionalidad.ConfigDeMascaras)
        Dim NORMAL As Boolean = (Not SoloLectura) And (Funcionalidad = AnalisisPreview.EnumFuncionalidad.Normal)
        Dim HAYMASCARA As Boolean = (Not AnalisisPreview.GetMascaras Is Nothing)
        Dim HAYESPECTRO As Boolean = (Not Me.Esp Is Nothing)

        TBB_NuevaMascara.Enabled = NORMAL Or CREAR
        TBB_NuevaMascara.Pushed = CREAR
        ' While a mode is active, only its own button stays enabled and pushed so the user can
        ' switch the mode back off.
        TBB_ModificarMascara.Enabled = (NORMAL And HAYMASCARA) Or MODIFICAR
        TBB_ModificarMascara.Pushed = MODIFICAR
        TBB_Guardar.Enabled = NORMAL And HAYMASCARA
        TBB_Cargar.Enabled = NORMAL
        TBB_GenerarMascara.Enabled = (NORMAL And HAYESPECTRO)
        TBB_BorrarMascara.Enabled = (NORMAL And HAYMASCARA)
        TBB_Escala.Pushed = (NORMAL) And AnalisisPreview.EjeY.Logaritmico
    End Sub

#End Region

#Region "Toolbar CambiarEscala"
    ''' <summary>
    ''' Switches the Y axis between linear (0 to 10) and logarithmic (0.1 to 100), then reloads the
    ''' spectrum, all inside one BeginEdit and EndEdit batch.
    ''' </summary>
    Private Sub CambiarEscalaVertical()
        AnalisisPreview.BeginEdit()
        ' The mask is captured before MostrarEspectro, because that method redraws the mask stored
        ' in Anl and would otherwise replace any unsaved edits made in the preview.
        Dim MascaraActual As ClsMascara = AnalisisPreview.GetMascaras
        If AnalisisPreview.EjeY.Logaritmico Then
            With AnalisisPreview.EjeY
                .Min = 0
                .Max = 10
                .MaxDivisiones = 4
                .Exactitud = VariableToExactitud(Anl.Variable)
                .Logaritmico = False
            End With
            AnalisisPreview.Grilla.DivY = 4
            ' MostrarEspectro also resets the Y maximum from the spectrum lines, overriding the
            ' fixed maximum set just above.
            MostrarEspectro()
        Else
            AnalisisPreview.EjeY.Logaritmico = True
            With AnalisisPreview.EjeY
                .Min = 0.1
                .Max = 100
                .MaxDivisiones = 4
                .Exactitud = VariableToExactitud(Anl.Variable)
            End With
            AnalisisPreview.Grilla.DivY = 4
            MostrarEspectro()
        End If
        ' Redraws the captured mask over the reloaded lines and range.
        AnalisisPreview.MostrarAnalisis(Lineas, MascaraActual, FrecuenciaMinima, FrecuenciaMaxima, False)
        AnalisisPreview.EndEdit()
        ' After a scale change both zoom directions are allowed again.
        TBB_ZoomMas.Enabled = True
        TBB_ZoomMenos.Enabled = True
    End Sub

#End Region

#Region "Escalas"
    ''' <summary>
    ''' Finds the highest line and returns the next scale above it. An empty array leaves the
    ''' maximum at Single.MinValue, which yields the lowest scale, 0.001.
    ''' </summary>
    Private Function GetNextEscala(ByVal Valores() As Single) As Single
        Dim mx As Single = Single.MinValue
        For Each Ls As Single In Valores
            mx = Math.Max(Ls, mx)
        Next
        Return GetNextEscala(mx)
    End Function
    ''' <summary>
    ''' Walks the 1-2-5 ladder from 0.001 up to 500000 and returns the first step strictly greater
    ''' than Valor. For example, 3.7 gives 5 and 5 gives 10. Values of 500000 or more return 500000.
    ''' </summary>
    Private Function GetNextEscala(ByVal Valor As Single) As Single
        Dim Escala As Single
        Dim Exp As Integer
        For Exp = -3 To 5

            Escala = 10 ^ Exp
            If Escala > Valor Then Return Escala
            ' Doubling gives 2×10^Exp, and multiplying that by 2.5 gives 5×10^Exp.
            Escala = 2 * Escala
            If Escala > Valor Then Return Escala
            Escala = 2.5 * Escala
            If Escala > Valor Then Return Escala
        Next
        Return Escala
    End Function
    ''' <summary>
    ''' Walks the ladder downward from 500000 and returns the first step strictly smaller than
    ''' Valor. For example, 10 gives 5 and 3 gives 2. Values at or below 0.001 return 0.001.
    ''' </summary>
    Private Function GetPreviusEscala(ByVal Valor As Single) As Single
        Dim Escala As Single
        Dim Exp As Integer
        For Exp = 5 To -3 Step -1

            Escala = 5 * 10 ^ Exp
            If Escala < Valor Then Return Escala
            Escala = Escala / 2.5
            If Escala < Valor Then Return Escala
            Escala = Escala / 2
            If Escala < Valor Then Return Escala
        Next
        Return Escala
    End Function
#End Region

#Region "Evento AnalisisPreview"
    ''' <summary>
    ''' Once the preview reports that a mask was drawn, create mode ends and the buttons are
    ''' recomputed, so save, modify and delete become available.
    ''' </summary>
    Private Sub AnalisisPreview_MascaraCreada() Handles AnalisisPreview.MascaraCreada
        AnalisisPreview.Funcionalidad = AnalisisPreview.EnumFuncionalidad.Normal
        AcomodarBotones()
    End Sub

    ''' <summary>
    ''' Mirrors the zoom buttons: wheel up zooms in with the same log-axis clamp, and wheel down
    ''' zooms out. A zero delta does nothing.
    ''' </summary>
    Private Sub FormMascarasConfig_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseWheel
        If e.Delta > 0 Then
            ' Girar hacia arriba
            Dim Escala As Single = GetPreviusEscala(AnalisisPreview.EjeY.Max)
            If AnalisisPreview.EjeY.Logaritmico Then
                Escala = Math.Max(Escala, AnalisisPreview.EjeY.Min * 10)
            End If

            TBB_ZoomMenos.Enabled = True
            If AnalisisPreview.EjeY.Max = Escala Then
                TBB_ZoomMas.Enabled = False
            Else
                AnalisisPreview.EjeY.Max = Escala
            End If

        ElseIf e.Delta < 0 Then
            ' Girar hacia abajo
            Dim Escala As Single = GetNextEscala(AnalisisPreview.EjeY.Max)
            TBB_ZoomMas.Enabled = True
            If AnalisisPreview.EjeY.Max = Escala Then
                TBB_ZoomMenos.Enabled = False
            Else
                AnalisisPreview.EjeY.Max = Escala
            End If
        End If
    End Sub

#End Region

#Region "Cargar Grabar Mascara"
    ''' <summary>
    ''' The dialog filter offers only files with the variable's extension. The file's flat array
    ''' goes through GetMascara, so a malformed file shows no mask instead of failing.
    ''' </summary>
    Private Sub LoadMascaraFromFile()
        OpenFileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)

        Dim Extension As String = GetExtension(Anl.Variable)
        Dim AC As String = MsgService.GetMsg("ArchivoMascara")
        ' The localized caption contains a #1# placeholder that is replaced with the variable's
        ' name.
        AC = AC.Replace("#1#", VariableToString(Anl.Variable))
        OpenFileDialog.Filter = AC & " (*." & Extension & ")|*." & Extension
        OpenFileDialog.FilterIndex = 2
        OpenFileDialog.RestoreDirectory = True
        If OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                ' The loaded mask is drawn over the current spectrum lines and frequency range,
                ' and save is enabled. Any exception only shows an error message.
                AnalisisPreview.MostrarAnalisis(Lineas, GetMascara(MascaraService.GetMascaraFromFile(OpenFileDialog.FileName, Anl.Variable)), FrecuenciaMinima, FrecuenciaMaxima, False)
                TBB_Guardar.Enabled = True
            Catch ex As Exception
                MsgService.ShowMsg("ErrorCargarMascara", MsgBoxStyle.Critical)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Saves the preview's current mask in the flat layout produced by GetMascaras. With no mask
    ''' this is the one-element array {0}.
    ''' </summary>
    Private Sub SaveMascaraToFile()
        SaveFileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        Dim Extension As String = GetExtension(Anl.Variable)
        Dim AC As String = MsgService.GetMsg("ArchivoMascara")
        AC = AC.Replace("#1#", VariableToString(Anl.Variable))
        SaveFileDialog.Filter = AC & " (*." & Extension & ")|*." & Extension
        SaveFileDialog.FilterIndex = 2
        SaveFileDialog.RestoreDirectory = True
        If SaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                MascaraService.SetMascaraToFile(SaveFileDialog.FileName, GetMascaras, Anl.Variable)
            Catch ex As Exception
                MsgService.ShowMsg("ErrorGrabarMascara", MsgBoxStyle.Critical)
            End Try
        End If
    End Sub

#End Region

#Region "Enumeraciones y Unidades"
    ''' <summary>
    ''' Exactitud value for the Y axis of each variable. The X axis uses 0.
    ''' </summary>
    Private Function VariableToExactitud(ByVal V As Enu.Variable) As Integer
        Select Case V
            Case Enu.Variable.aceleracion
                Return 3
            Case Enu.Variable.velocidad
                Return 2
            Case Enu.Variable.presion
                Return 2
            Case Enu.Variable.tension
                Return 2
            Case Enu.Variable.corriente
                Return 2
            Case Enu.Variable.fuerza
                Return 2
            Case Enu.Variable.envolvente
                Return 3
            Case Enu.Variable.desplazamiento
                Return 1
            Case Else
                Return "Error"
        End Select
    End Function

    Private Function VariableToString(ByVal V As Enu.Variable) As String
        Select Case V
            Case Enu.Variable.aceleracion
                Return MsgService.GetMsg("Aceleracion")
            Case Enu.Variable.corriente
                Return MsgService.GetMsg("Corriente")
            Case Enu.Variable.desplazamiento
                Return MsgService.GetMsg("Desplazamiento")
            Case Enu.Variable.envolvente
                Return MsgService.GetMsg("Envolvente")
            Case Enu.Variable.fuerza
                Return MsgService.GetMsg("Fuerza")
            Case Enu.Variable.presion
                Return MsgService.GetMsg("Presion")
            Case Enu.Variable.tension
                Return MsgService.GetMsg("Tension")
            Case Enu.Variable.velocidad
                Return MsgService.GetMsg("Velocidad")
            Case Else
                Return MsgService.GetMsg("Error")
        End Select
    End Function

    Private Function DireccionToString(ByVal D As Enu.Direccion) As String
        Select Case D
            Case Enu.Direccion.axial
                Return MsgService.GetMsg("Axial")
            Case Enu.Direccion.Horizontal
                Return MsgService.GetMsg("Horizontal")
            Case Enu.Direccion.Vertical
                Return MsgService.GetMsg("Vertical")
            Case Enu.Direccion.NoDefinido
                Return MsgService.GetMsg("NoDefinida")
            Case Else
                Return MsgService.GetMsg("ErrorenlaDirección")
        End Select
    End Function

    ''' <summary>
    ''' Bracketed unit shown on the Y axis. An unknown variable shows the localized error text
    ''' inside the brackets.
    ''' </summary>
    Private Function GetVariableUnit(ByVal V As Enu.Variable) As String
        Select Case V
            Case Enu.Variable.aceleracion
                Return "[g]"
            Case Enu.Variable.corriente
                Return "[A]"
            Case Enu.Variable.desplazamiento
                Return "[µm]"
            Case Enu.Variable.envolvente
                Return "[gE]"
            Case Enu.Variable.fuerza
                Return "[N]"
            Case Enu.Variable.presion
                Return "[Psi]"
            Case Enu.Variable.tension
                Return "[V]"
            Case Enu.Variable.velocidad
                Return "[mm/s]"
            Case Else
                Return "[" & MsgService.GetMsg("Error") & "]"
        End Select
    End Function

#End Region

#Region "Aceptar y Cancelar"

#Region "Definir mascara"

    ''' <summary>
    ''' Setting DialogResult closes the modal form and reports the outcome to the caller.
    ''' </summary>
    Private Sub B_Aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Aceptar.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub B_Cancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Cancelar.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

#End Region

#End Region

End Class
