Imports System.Reflection
Imports System.Threading

' The services keep one shared connection: one test at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program's working folder, a temporary one that is the current directory, with a machine
''' database that DataBaseService makes from the MAINTraq.mdb template the build leaves beside the
''' tests (the service would take it from Application.StartupPath, the test host's own folder).
''' Each test makes its own machine: a compressor with two vibration points, velocity spectra on
''' both and acceleration waveforms on the first.
''' </summary>
Public Class Planta
    Implements IDisposable

    Public ReadOnly Carpeta As String
    Public ReadOnly Base As DataBaseService.DataBase

    Public Sub New()
        Dim Origen As String = AppDomain.CurrentDomain.BaseDirectory
        Carpeta = Path.Combine(Path.GetTempPath(), "Analyzers.Tests-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Carpeta)
        Directory.SetCurrentDirectory(Carpeta)
        GetType(DataBaseService).GetField("AppPath", BindingFlags.NonPublic Or BindingFlags.Static) _
            .SetValue(Nothing, Origen.TrimEnd(Path.DirectorySeparatorChar))
        ' Mono's file dialogs start in the desktop folder and take no file name while it is missing.
        Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Desktop))
        Base = DataBaseService.CreateDataBase("Planta")
        Assert.True(DataBaseService.OpenDataBase(Base))
        CarpetaService.CarpetasHabilitadas = Nothing
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        DataBaseService.CloseActualDataBase()
        Try
            Directory.Delete(Carpeta, True)
        Catch
        End Try
    End Sub
End Class

<CollectionDefinition("Planta")>
Public Class ColeccionPlanta
    Implements ICollectionFixture(Of Planta)
End Class

''' <summary>The measurements a test works on.</summary>
Public Class Maquinaria
    Public Maquina As Maquina
    Public Punto1, Punto2 As PuntoDeVibracion
    Public Espectro1, Espectro2, FormaDeOnda1, FormaDeOnda2 As Analisis
    ''' <summary>The dates of the three spectra and of the two waveforms of Punto1, oldest first.</summary>
    Public Fechas As Date() = {#1/10/2024 10:00:00 AM#, #2/10/2024 10:00:00 AM#, #3/10/2024 10:00:00 AM#}

    ''' <summary>
    ''' Spectra of 401 lines up to 1250 Hz (FrecuenciaMaxima 1200 stands for it): a line of Amplitud(k)
    ''' mm/s at 100 Hz (line 32), nothing else. Waveforms of 2048 samples at 2560 Hz: a 160 Hz sine
    ''' of 3 and 6 g peak on the first point, of 12 g on the second. Velocity and acceleration
    ''' readings of the first point on the three dates.
    ''' </summary>
    Public Shared ReadOnly Amplitud As Single() = {2, 3, 4}

    Public Sub New(Nombre As String)
        Dim C As New Carpeta With {.Nombre = "Sala de " & Nombre, .Padre = 1}
        CarpetaService.InsertCarpeta(C)
        Maquina = New Maquina With {.Carpeta = C.IdCarpeta, .Nombre = Nombre, .Rpm = 1500, .RpmMaxima = -1, .RpmMinima = -1,
            .Potencia = 75, .Fundacion = Enu.Fundacion.Rigida, .Criticidad = Enu.Criticidad.Alta, .GrupoIso = Enu.GrupoIso.Grupo2}
        MaquinaService.InsertMaquina(Maquina)
        Punto1 = NuevoPunto("Lado libre", 1)
        Punto2 = NuevoPunto("Lado acople", 2)
        Espectro1 = NuevoAnalisis(Punto1, Enu.TipoDeAnalisis.Espectro, Enu.Variable.Velocidad)
        Espectro2 = NuevoAnalisis(Punto2, Enu.TipoDeAnalisis.Espectro, Enu.Variable.Velocidad)
        FormaDeOnda1 = NuevoAnalisis(Punto1, Enu.TipoDeAnalisis.FormaDeOnda, Enu.Variable.Aceleracion)
        FormaDeOnda2 = NuevoAnalisis(Punto2, Enu.TipoDeAnalisis.FormaDeOnda, Enu.Variable.Aceleracion)
        For k As Integer = 0 To 2
            Dim Lineas(400) As Single
            Lineas(32) = Amplitud(k)
            EspectroService.InsertEspectro(New Espectro With {.Punto = Punto1.IdPunto, .Fecha = Fechas(k), .Variable = Enu.Variable.Velocidad,
                .CantidadLineas = 401, .FrecuenciaMaxima = 1200}, Lineas)
        Next
        Dim Otra(400) As Single
        Otra(64) = 1
        EspectroService.InsertEspectro(New Espectro With {.Punto = Punto2.IdPunto, .Fecha = Fechas(1), .Variable = Enu.Variable.Velocidad,
            .CantidadLineas = 401, .FrecuenciaMaxima = 1200}, Otra)
        For k As Integer = 0 To 2
            Dim Punto As Punto = If(k < 2, Punto1, Punto2)
            Dim Muestras(2047) As Single
            For i As Integer = 0 To 2047 : Muestras(i) = CSng(3 * (2 ^ k) * Math.Sin(2 * Math.PI * 160 * i / 2560)) : Next
            FormaDeOndaService.InsertFormaDeOnda(New FormaDeOnda With {.Punto = Punto.IdPunto, .Fecha = Fechas(Math.Min(k, 1)), .Variable = Enu.Variable.Aceleracion,
                .CantidadMuestras = 2048, .FrecuenciaMuestreo = 2560}, Muestras)
            MedicionService.InsertMedicion(New Medicion With {.Punto = Punto1.IdPunto, .Fecha = Fechas(k), .Velocidad = Amplitud(k), .Aceleracion = k + 0.5F})
        Next
    End Sub

    Private Function NuevoPunto(Nombre As String, Numero As Integer) As PuntoDeVibracion
        Dim P As New PuntoDeVibracion With {.Maquina = Maquina.IdMaquina, .Numero = Numero, .Nombre = Nombre, .Rodamiento = "-1",
            .Direccion = Enu.Direccion.Horizontal, .Apoyo = Enu.Apoyo.NoDefinido, .Velocidad = True, .Aceleracion = True,
            .VelocidadHigh = 5, .VelocidadHighHigh = 10, .AceleracionHigh = 2, .AceleracionHighHigh = 4, .Rpm = -1,
            .DesplazamientoHigh = 50, .DesplazamientoHighHigh = 100, .EnvolventeHigh = 2, .EnvolventeHighHigh = 3,
            .RpmMinima = -1, .RpmMaxima = -1, .Eje = -1, .Lubricacion = Enu.Lubricacion.NoDefinido, .Ubicacion = Enu.Ubicacion.NoDefinido,
            .TiempoObservacion = 1, .FminPasabanda = 1000, .FmaxPasabanda = 5000, .DuracionImpacto = 2, .Ruta = -1, .Secuencia = -1}
        PuntoService.InsertPunto(P)
        Return P
    End Function

    Private Shared Function NuevoAnalisis(P As Punto, Tipo As Enu.TipoDeAnalisis, Variable As Enu.Variable) As Analisis
        Dim A As New Analisis With {.Punto = P.IdPunto, .Variable = Variable, .Tipo = Tipo, .Cantidad = 401, .FrecuenciaMaxima = 1200,
            .FrecuenciaMuestreo = 2560, .Promedios = 1, .Mascara = New Single() {0}}
        AnalisisService.InsertAnalisis(A)
        Return A
    End Function
End Class

''' <summary>
''' Runs a job on its own UI thread, as the main window runs an analyzer, and runs each step on the
''' next modal window that comes on top (a dialog or a message box). Steps are posted, so that what
''' a step opens runs in the message loop. Message box texts are kept. Past the time limit every
''' modal window is cancelled and the test fails, so that none hangs.
''' </summary>
Public Class Pantalla
    Public ReadOnly Mensajes As New List(Of String)
    Private ReadOnly Pasos As Queue(Of Action(Of Form))
    Private Arriba As Form
    Private Fallo As Exception
    Private Agotado As Boolean

    Public Sub New(ParamArray Pasos() As Action(Of Form))
        Me.Pasos = New Queue(Of Action(Of Form))(Pasos)
    End Sub

    Public Sub Correr(Trabajo As Action)
        Dim Hilo As New Thread(
            Sub()
                AddHandler Application.ThreadException, Sub(s, e) If Fallo Is Nothing Then Fallo = e.Exception
                Dim Limite As Date = Now.AddSeconds(30)
                Dim Reloj As New Windows.Forms.Timer With {.Interval = 50}
                AddHandler Reloj.Tick, Sub() Vigilar(Limite)
                Reloj.Start()
                Try
                    Trabajo()
                Catch ex As Exception
                    If Fallo Is Nothing Then Fallo = ex
                Finally
                    Reloj.Dispose()
                    For Each F In Application.OpenForms.Cast(Of Form)().ToList()
                        F.Dispose()
                    Next
                End Try
            End Sub)
        Hilo.SetApartmentState(ApartmentState.STA)
        Hilo.IsBackground = True
        Hilo.Start()
        Assert.True(Hilo.Join(90000), "El trabajo no terminó.")
        If Fallo IsNot Nothing Then Throw New Exception(String.Join(" | ", Mensajes) & " " & Fallo.ToString(), Fallo)
        Assert.False(Agotado, "Quedó abierto " & If(Arriba Is Nothing, "", Arriba.Name) & ": " & String.Join(" | ", Mensajes))
        Assert.True(Pasos.Count = 0, Pasos.Count & " pasos sin usar. " & String.Join(" | ", Mensajes))
    End Sub

    Private Sub Vigilar(Limite As Date)
        Dim Tope As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(F) F.Modal AndAlso F.Visible AndAlso Not F.IsDisposed)
        If Tope Is Nothing Then Return
        If Now > Limite Then
            Agotado = True
            Tope.DialogResult = DialogResult.Cancel
            Return
        End If
        If Tope Is Arriba Then Return
        Arriba = Tope
        ' Mono's message box keeps its text in this field.
        Dim Texto As FieldInfo = Tope.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
        If Texto IsNot Nothing Then Mensajes.Add(CStr(Texto.GetValue(Tope)))
        If Pasos.Count = 0 Then Return
        Dim Paso As Action(Of Form) = Pasos.Dequeue()
        Tope.BeginInvoke(New MethodInvoker(
            Sub()
                Try
                    Paso(Tope)
                Catch ex As Exception
                    If Fallo Is Nothing Then Fallo = ex
                    Tope.DialogResult = DialogResult.Cancel
                End Try
            End Sub))
    End Sub

End Class

''' <summary>What a test does on a window: its parts and handlers by their names in the code.</summary>
Public Module Partes

    ''' <summary>A step that answers a message box or closes a dialog.</summary>
    Public Function Responder(Resultado As DialogResult) As Action(Of Form)
        Return Sub(F) F.DialogResult = Resultado
    End Function

    ''' <summary>A field or property by its name (private ones too, of the class or its bases).</summary>
    Public Function Parte(Of T)(Objeto As Object, Nombre As String) As T
        Const Todos As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly
        Dim Tipo As Type = Objeto.GetType()
        Do
            Dim Campo As FieldInfo = Tipo.GetField(Nombre, Todos)
            If Campo IsNot Nothing Then Return CType(Campo.GetValue(Objeto), T)
            Dim Prop As PropertyInfo = Tipo.GetProperty(Nombre, Todos)
            If Prop IsNot Nothing Then Return CType(Prop.GetValue(Objeto), T)
            Tipo = Tipo.BaseType
        Loop While Tipo IsNot Nothing
        Throw New MissingMemberException(Objeto.GetType().Name, Nombre)
    End Function

    ''' <summary>A menu item chosen, as the user opens its menu (Popup enables it) and clicks it.</summary>
    Public Sub Menu(F As Form, Nombre As String)
        Dim Item As MenuItem = Parte(Of MenuItem)(F, Nombre)
        If TypeOf Item.Parent Is MenuItem Then Invocar(Item.Parent, "OnPopup", EventArgs.Empty)
        Assert.True(Item.Enabled, Nombre & " deshabilitado")
        Item.PerformClick()
        Esperar()
    End Sub

    ''' <summary>Calls a method by its name (a handler the program calls on a click it can't get here).</summary>
    Public Function Invocar(Objeto As Object, Nombre As String, ParamArray Argumentos() As Object) As Object
        Dim Tipo As Type = Objeto.GetType()
        Dim Metodo As MethodInfo = Nothing
        Do While Metodo Is Nothing
            Metodo = Tipo.GetMethods(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly) _
                .FirstOrDefault(Function(M) M.Name = Nombre AndAlso M.GetParameters().Length = Argumentos.Length)
            Tipo = Tipo.BaseType
        Loop
        Try
            Return Metodo.Invoke(Objeto, Argumentos)
        Catch ex As TargetInvocationException
            Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
            Throw
        End Try
    End Function

    ''' <summary>Picks a file in a save dialog (Mono's own dialog form), as a user types its name and accepts.</summary>
    Public Sub ElegirArchivo(Dialogo As FileDialog, Ruta As String)
        Parte(Of ComboBox)(Dialogo, "fileNameComboBox").Text = Ruta
        Invocar(Dialogo, "OnClickOpenSaveButton", Dialogo, EventArgs.Empty)
    End Sub

    ''' <summary>Lets the message loop run what is pending (layout, posted calls, painting).</summary>
    Public Sub Esperar()
        For k As Integer = 1 To 5
            Application.DoEvents()
        Next
    End Sub

End Module
