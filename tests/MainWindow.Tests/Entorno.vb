Imports System.Reflection
Imports System.Threading
Imports Dalnolix.MAINTraq.Fallas.Service

' The services keep one shared connection and read the working folder once: one test at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program's working folder, a temporary one that is the current directory, with the machine
''' database "Planta" that DataBaseService makes from the MAINTraq.mdb template, and the faults
''' database the previews read. The templates are those the build leaves beside the tests (the
''' services would take them from Application.StartupPath, the test host's own folder).
''' </summary>
Public Class Planta
    Implements IDisposable

    Public ReadOnly Carpeta As String
    Public ReadOnly Base As DataBaseService.DataBase

    Public Sub New()
        Dim Origen As String = AppDomain.CurrentDomain.BaseDirectory
        Carpeta = Path.Combine(Path.GetTempPath(), "MainWindow.Tests-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Carpeta)
        Directory.SetCurrentDirectory(Carpeta)
        File.Copy(Path.Combine(Origen, "MAINTraq-Fallas.mdb"), Path.Combine(Carpeta, "MAINTraq-Fallas.mdb"))
        GetType(DataBaseService).GetField("AppPath", BindingFlags.NonPublic Or BindingFlags.Static) _
            .SetValue(Nothing, Origen.TrimEnd(Path.DirectorySeparatorChar))
        ' Mono's file dialogs start in the desktop folder and take no file name while it is missing.
        Dim Escritorio = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        If Escritorio <> "" Then Directory.CreateDirectory(Escritorio)
        Base = DataBaseService.CreateDataBase("Planta")
        Abrir()
    End Sub

    ''' <summary>Opens "Planta" again, as choosing it in the database list does.</summary>
    Public Sub Abrir()
        DataBaseService.CloseActualDataBase()
        Assert.True(DataBaseService.OpenDataBase(Base))
        CarpetaService.CarpetasHabilitadas = Nothing
    End Sub

    Public Shared Function NuevaCarpeta(Nombre As String, Optional Padre As Integer = 1) As Carpeta
        Dim C As New Carpeta With {.Nombre = Nombre, .Padre = Padre}
        CarpetaService.InsertCarpeta(C)
        Return C
    End Function

    Public Shared Function NuevaMaquina(Carpeta As Integer, Nombre As String) As Maquina
        Dim M As New Maquina With {.Carpeta = Carpeta, .Nombre = Nombre, .Rpm = 1500, .RpmMaxima = -1, .RpmMinima = -1,
            .Potencia = 75, .Fundacion = Enu.Fundacion.Rigida, .Criticidad = Enu.Criticidad.Alta, .GrupoIso = Enu.GrupoIso.Grupo2}
        MaquinaService.InsertMaquina(M)
        Return M
    End Function

    Public Shared Function NuevoPunto(Maquina As Integer, Nombre As String, Optional Numero As Integer = 1) As PuntoDeVibracion
        Dim P As New PuntoDeVibracion With {.Maquina = Maquina, .Numero = Numero, .Nombre = Nombre, .Rodamiento = "-1",
            .Direccion = Enu.Direccion.Horizontal, .Apoyo = Enu.Apoyo.NoDefinido, .Velocidad = True, .Aceleracion = True,
            .VelocidadHigh = 5, .VelocidadHighHigh = 10, .AceleracionHigh = 2, .AceleracionHighHigh = 4, .Rpm = 1500,
            .DesplazamientoHigh = 50, .DesplazamientoHighHigh = 100, .EnvolventeHigh = 2, .EnvolventeHighHigh = 3,
            .RpmMinima = -1, .RpmMaxima = -1, .Eje = -1, .Lubricacion = Enu.Lubricacion.NoDefinido, .Ubicacion = Enu.Ubicacion.NoDefinido,
            .TiempoObservacion = 1, .FminPasabanda = 1000, .FmaxPasabanda = 5000, .DuracionImpacto = 2,
            .Ruta = -1, .Secuencia = -1, .Coordenada = New PointF(30, 20)}
        PuntoService.InsertPunto(P)
        Return P
    End Function

    Public Shared Sub Medir(Punto As Integer, Cuando As Date, Velocidad As Single)
        MedicionService.InsertMedicion(New Medicion With {.Punto = Punto, .Fecha = Cuando, .Velocidad = Velocidad, .Aceleracion = 1})
    End Sub

    ''' <summary>A velocity spectrum analysis with one measured spectrum of 401 lines.</summary>
    Public Shared Function NuevoEspectro(Punto As Integer, Cuando As Date) As Analisis
        Dim Lineas(400) As Single
        For k As Integer = 0 To 400 : Lineas(k) = 0.5F + (k Mod 7) / 10.0F : Next
        EspectroService.InsertEspectro(New Espectro With {.Punto = Punto, .Fecha = Cuando, .Variable = Enu.Variable.Velocidad,
            .CantidadLineas = 401, .FrecuenciaMaxima = 1200, .Rpm = 1500}, Lineas)
        Dim A As New Analisis With {.Punto = Punto, .Variable = Enu.Variable.Velocidad, .Tipo = Enu.TipoDeAnalisis.Espectro,
            .Cantidad = 401, .FrecuenciaMaxima = 1200, .Promedios = 1, .Mascara = New Single() {0}}
        AnalisisService.InsertAnalisis(A)
        Return A
    End Function

    ''' <summary>An acceleration waveform analysis with one measured waveform.</summary>
    Public Shared Function NuevaFormaDeOnda(Punto As Integer, Cuando As Date) As Analisis
        Dim Muestras(255) As Single
        For k As Integer = 0 To 255 : Muestras(k) = CSng(Math.Sin(k / 8.0)) : Next
        FormaDeOndaService.InsertFormaDeOnda(New FormaDeOnda With {.Punto = Punto, .Fecha = Cuando, .Variable = Enu.Variable.Aceleracion,
            .CantidadMuestras = 256, .FrecuenciaMuestreo = 2560, .Rpm = 1500}, Muestras)
        Dim A As New Analisis With {.Punto = Punto, .Variable = Enu.Variable.Aceleracion, .Tipo = Enu.TipoDeAnalisis.FormaDeOnda,
            .Cantidad = 256, .FrecuenciaMuestreo = 2560, .Promedios = 1, .Mascara = New Single() {0}}
        AnalisisService.InsertAnalisis(A)
        Return A
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        DataBaseService.CloseActualDataBase()
        FallasDBService.CloseDataBase()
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

''' <summary>
''' Runs a job on its own UI thread and runs each step on the next modal window that comes on top
''' (a dialog, a message box, or the dialog below again once one above it closes). Steps are
''' posted, so that what a step opens runs in the message loop. Message box texts are kept. Past
''' the time limit every modal window is cancelled and the test fails, so that none hangs.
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
        Assert.True(Hilo.Join(60000), "El trabajo no terminó.")
        If Fallo IsNot Nothing Then Throw New Exception(Fallo.Message, Fallo)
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

''' <summary>What a test does on a window or control: its parts and handlers by their names in the code.</summary>
Public Module Partes

    ''' <summary>A step that answers a message box or closes a dialog.</summary>
    Public Function Responder(Resultado As DialogResult) As Action(Of Form)
        Return Sub(F) F.DialogResult = Resultado
    End Function

    ''' <summary>
    ''' A step for FormProgreso: the job runs on its own thread and shows the accept button when it
    ''' ends, which the step then clicks.
    ''' </summary>
    Public Function AceptarAlTerminar() As Action(Of Form)
        Return Sub(F)
                   Dim Aceptar = Parte(Of Button)(F, "B_Aceptar")
                   Dim Hasta = Now.AddSeconds(20)
                   Do Until Aceptar.Visible OrElse Now > Hasta
                       Application.DoEvents()
                       Threading.Thread.Sleep(20)
                   Loop
                   Aceptar.PerformClick()
               End Sub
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

    Public Sub Fijar(Objeto As Object, Nombre As String, Valor As Object)
        Objeto.GetType().GetField(Nombre, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).SetValue(Objeto, Valor)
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

    Public Sub Clic(Objeto As Object, Boton As String)
        Parte(Of Button)(Objeto, Boton).PerformClick()
    End Sub

    ''' <summary>Picks a file in an open or save dialog (Mono's own dialog form), as a user types its name and accepts.</summary>
    Public Sub ElegirArchivo(Dialogo As FileDialog, Ruta As String)
        Parte(Of ComboBox)(Dialogo, "fileNameComboBox").Text = Ruta
        Invocar(Dialogo, "OnClickOpenSaveButton", Dialogo, EventArgs.Empty)
    End Sub

    ''' <summary>Lets the message loop run what is pending (layout, posted calls).</summary>
    Public Sub Esperar()
        For k As Integer = 1 To 5
            Application.DoEvents()
        Next
    End Sub

End Module
