Imports System.Threading
Imports Dalnolix.MAINTraq.Seguridad
Imports Seg = Dalnolix.MAINTraq.Seguridad.Entity
Imports Dalnolix.MAINTraq.Seguridad.Presentacion

' The services keep one shared connection and read the working folder once: one test at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The data folder the program starts in: a temporary folder made the current directory before
''' the services first read it. Each test starts with one database, "Planta", made from the
''' MAINTraq.mdb template, a security database with no users and no INI file. Under the test host
''' Application.StartupPath is the host's own folder, so the templates and the INI file are taken
''' from the tests' folder instead, and the registry Mono keeps for HKLM lives in the data folder.
''' </summary>
Friend Module Entorno
    Public ReadOnly Inicio As String = AppDomain.CurrentDomain.BaseDirectory
    Public Datos As String
    Private Const Oculto As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Static Or BindingFlags.Instance

    Public ReadOnly Property Ini As String
        Get
            Return Path.Combine(Inicio, "MAINTraq Predictive.INI")
        End Get
    End Property

    Public Sub Preparar()
        If Datos Is Nothing Then
            Datos = Path.Combine(Path.GetTempPath(), "Start.Tests." & Process.GetCurrentProcess().Id)
            Directory.CreateDirectory(Datos)
            Directory.SetCurrentDirectory(Datos)
            Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", Path.Combine(Datos, "registro"))
            For Each Catalogo In {"MAINTraq-Fallas.mdb", "MAINTraq-Rodamientos.mdb"}
                File.Copy(Path.Combine(Inicio, Catalogo), Path.Combine(Datos, Catalogo))
            Next
            GetType(DataBaseService).GetField("AppPath", Oculto).SetValue(Nothing, Inicio.TrimEnd(Path.DirectorySeparatorChar))
            Dim ArchivoIni As Object = GetType(ClsLogin).GetField("ArchivoIni", Oculto).GetValue(Nothing)
            ArchivoIni.GetType().GetField("File", Oculto).SetValue(ArchivoIni, Ini)
        End If
        DataBaseService.CloseActualDataBase()
        SeguridadPresentacion.CloseDataBase()
        For Each Carpeta In Directory.GetDirectories(Datos).Where(Function(C) Path.GetFileName(C) <> "registro")
            Directory.Delete(Carpeta, True)
        Next
        DataBaseService.CreateDataBase("Planta")
        File.Copy(Path.Combine(Inicio, "MAINTraqSeg.mdb"), Path.Combine(Datos, "MAINTraqSeg.mdb"), True)
        File.Delete(Ini)
        ' A denied module switches these off for the rest of the process, as a new start would not.
        EspectroService.Habilitado = True
        FormaDeOndaService.Habilitado = True
        AnalisisService.Habilitado = True
        MaquinaService.Habilitado = True
        CarpetaService.CarpetasHabilitadas = Nothing
    End Sub

    Public Sub Borrar()
        DataBaseService.CloseActualDataBase()
        SeguridadPresentacion.CloseDataBase()
        Dalnolix.MAINTraq.Fallas.Service.FallasDBService.CloseDataBase()
        Directory.SetCurrentDirectory(Path.GetTempPath())
        Directory.Delete(Datos, True)
    End Sub

    ''' <summary>Runs f on a database of the data folder, opened and closed again.</summary>
    Public Function EnBase(Of T)(Nombre As String, f As Func(Of T)) As T
        Dim Base = DataBaseService.GetDataBase().Cast(Of DataBaseService.DataBase)().Single(Function(B) B.Nombre = Nombre)
        Assert.True(DataBaseService.OpenDataBase(Base))
        Try
            Return f()
        Finally
            DataBaseService.CloseActualDataBase()
        End Try
    End Function

    ''' <summary>A root folder of Planta with a machine, a vibration point and its spectrum and waveform.</summary>
    Public Function Maquina(Carpeta As String, Nombre As String) As Analisis()
        Return EnBase("Planta",
            Function()
                Dim C As New Carpeta With {.Nombre = Carpeta, .Padre = 1}
                CarpetaService.InsertCarpeta(C)
                Dim M As New Maquina With {.Carpeta = C.IdCarpeta, .Nombre = Nombre, .Rpm = 1500, .RpmMaxima = -1, .RpmMinima = -1,
                    .Potencia = 75, .Fundacion = Enu.Fundacion.Rigida, .Criticidad = Enu.Criticidad.Alta, .GrupoIso = Enu.GrupoIso.Grupo2}
                MaquinaService.InsertMaquina(M)
                Dim P As New PuntoDeVibracion With {.Maquina = M.IdMaquina, .Numero = 1, .Nombre = "1H", .Rodamiento = "-1",
                    .Direccion = Enu.Direccion.Horizontal, .Apoyo = Enu.Apoyo.NoDefinido, .Velocidad = True, .Aceleracion = True,
                    .VelocidadHigh = 5, .VelocidadHighHigh = 10, .AceleracionHigh = 2, .AceleracionHighHigh = 4, .Rpm = 1500,
                    .DesplazamientoHigh = 50, .DesplazamientoHighHigh = 100, .EnvolventeHigh = 2, .EnvolventeHighHigh = 3,
                    .RpmMinima = -1, .RpmMaxima = -1, .Eje = -1, .Lubricacion = Enu.Lubricacion.NoDefinido, .Ubicacion = Enu.Ubicacion.NoDefinido,
                    .TiempoObservacion = 1, .FminPasabanda = 1000, .FmaxPasabanda = 5000, .DuracionImpacto = 2,
                    .Ruta = -1, .Secuencia = -1, .Coordenada = New PointF(30, 20)}
                PuntoService.InsertPunto(P)
                MedicionService.InsertMedicion(New Medicion With {.Punto = P.IdPunto, .Fecha = Now.AddDays(-1), .Velocidad = 3, .Aceleracion = 1})
                Dim Lineas(400) As Single
                For k As Integer = 0 To 400 : Lineas(k) = 0.5F + (k Mod 7) / 10.0F : Next
                EspectroService.InsertEspectro(New Espectro With {.Punto = P.IdPunto, .Fecha = Now.AddDays(-1), .Variable = Enu.Variable.Velocidad,
                    .CantidadLineas = 401, .FrecuenciaMaxima = 1200, .Rpm = 1500}, Lineas)
                Dim Esp As New Analisis With {.Punto = P.IdPunto, .Variable = Enu.Variable.Velocidad, .Tipo = Enu.TipoDeAnalisis.Espectro,
                    .Cantidad = 401, .FrecuenciaMaxima = 1200, .Promedios = 1, .Mascara = New Single() {0}}
                AnalisisService.InsertAnalisis(Esp)
                Dim Muestras(255) As Single
                For k As Integer = 0 To 255 : Muestras(k) = CSng(Math.Sin(k / 8.0)) : Next
                FormaDeOndaService.InsertFormaDeOnda(New FormaDeOnda With {.Punto = P.IdPunto, .Fecha = Now.AddDays(-1), .Variable = Enu.Variable.Aceleracion,
                    .CantidadMuestras = 256, .FrecuenciaMuestreo = 2560, .Rpm = 1500}, Muestras)
                Dim Fdo As New Analisis With {.Punto = P.IdPunto, .Variable = Enu.Variable.Aceleracion, .Tipo = Enu.TipoDeAnalisis.FormaDeOnda,
                    .Cantidad = 256, .FrecuenciaMuestreo = 2560, .Promedios = 1, .Mascara = New Single() {0}}
                AnalisisService.InsertAnalisis(Fdo)
                Return {Esp, Fdo}
            End Function)
    End Function

    ''' <summary>A user of the security database, with module permissions and root folders of Planta.</summary>
    Public Function Usuario(Nombre As String, Tipo As Seg.Usuario.TipoUsuario, Carpetas As String(),
                            ParamArray Permisos() As Tuple(Of Seg.ModuloDeUsuario.EnumModulos, Seg.ModuloDeUsuario.EnumPermisos)) As Seg.Usuario
        Dim U As New Seg.Usuario With {.Nombre = Nombre, .NombreCompleto = Nombre & " Pérez", .Password = "clave", .Tipo = Tipo}
        Assert.True(SeguridadPresentacion.SelectDataBase())
        Try
            SeguridadPresentacion.InsertUsuario(U)
            Dim Modulos As New ArrayList
            For Each P In Permisos
                Modulos.Add(New Seg.ModuloDeUsuario With {.Modulo = P.Item1, .Permiso = P.Item2})
            Next
            SeguridadPresentacion.SetearModulos(U.IdUsuario, Modulos, New ArrayList)
            Dim Bases = SeguridadPresentacion.ChequearIntegridad()
            For Each B As SeguridadPresentacion.DataBasePresentacion In Bases
                For Each C As SeguridadPresentacion.CarpetaPresentacion In B.Carpetas
                    If Carpetas.Contains(C.Nombre) Then SeguridadPresentacion.InsertPermisoCarpeta(U.IdUsuario, C.Id)
                Next
            Next
        Finally
            SeguridadPresentacion.CloseDataBase()
        End Try
        Return U
    End Function

    ''' <summary>The login step: the user's name and password, then accept.</summary>
    Public Function Entrar(Nombre As String) As Action(Of Form)
        Return Sub(F)
                   Parte(Of TextBox)(F, "TB_Usuario").Text = Nombre
                   Parte(Of TextBox)(F, "TB_Contraseña").Text = "clave"
                   Clic(F, "B_Aceptar")
               End Sub
    End Function

    ''' <summary>The text MsgService shows for an id, with its fixed texts.</summary>
    Public Function Texto(Id As String, ParamArray Fijos() As String) As String
        Dim S As String = Dalnolix.MainTraq.Presentacion.MsgService.GetMsg(Id)
        For i As Integer = 0 To Fijos.Length - 1
            S = S.Replace("#" & (i + 1) & "#", Fijos(i))
        Next
        Return S
    End Function
End Module

''' <summary>The data folder is removed once every test has run.</summary>
Public Class CarpetaDeDatos
    Implements IDisposable
    Public Sub Dispose() Implements IDisposable.Dispose
        If Entorno.Datos IsNot Nothing Then Entorno.Borrar()
    End Sub
End Class

<CollectionDefinition("Datos")>
Public Class ColeccionDatos
    Implements ICollectionFixture(Of CarpetaDeDatos)
End Class

''' <summary>
''' Starts the program on its own UI thread as Main does (the language, the main window, the login,
''' Application.Run) and, once the main window is shown, runs the test's job on it, then closes it.
''' Each modal window that comes on top (a dialog, a message box, or the dialog below again once one
''' above it closes) is noted by its class name and gets the next step, posted so that what a step
''' opens runs in the message loop; message box texts are kept. Past the time limit every modal
''' window is cancelled and the test fails, so that none hangs.
''' </summary>
Public Class Pantalla
    Public ReadOnly Mensajes As New List(Of String)
    Public ReadOnly Ventanas As New List(Of String)
    Private ReadOnly Pasos As Queue(Of Action(Of Form))
    Private Arriba As Form
    Private Fallo As Exception
    Private Agotado As Boolean

    Public Sub New(ParamArray Pasos() As Action(Of Form))
        Me.Pasos = New Queue(Of Action(Of Form))(Pasos)
    End Sub

    Public Sub Iniciar(Trabajo As Action(Of FormExploradorDeMaquinas))
        Dim Hecho As Boolean = False
        Dim Listo As EventHandler =
            Sub(s, e)
                Dim F = Application.OpenForms.OfType(Of FormExploradorDeMaquinas)().FirstOrDefault()
                If Hecho OrElse F Is Nothing OrElse Not F.Visible OrElse Application.OpenForms.Cast(Of Form)().Any(Function(X) X.Modal) Then Return
                Hecho = True
                Try
                    Esperar()
                    Trabajo(F)
                Catch ex As Exception
                    If Fallo Is Nothing Then Fallo = ex
                End Try
                F.Close()
            End Sub
        Dim Hilo As New Thread(
            Sub()
                AddHandler Application.ThreadException, Sub(s, e) If Fallo Is Nothing Then Fallo = e.Exception
                Dim Limite As Date = Now.AddSeconds(60)
                Dim Reloj As New Windows.Forms.Timer With {.Interval = 50}
                AddHandler Reloj.Tick, Sub() Vigilar(Limite)
                Reloj.Start()
                AddHandler Application.Idle, Listo
                Try
                    FormExploradorDeMaquinas.Main()
                Catch ex As Exception
                    If Fallo Is Nothing Then Fallo = ex
                Finally
                    RemoveHandler Application.Idle, Listo
                    Reloj.Dispose()
                    For Each F In Application.OpenForms.Cast(Of Form)().ToList()
                        F.Dispose()
                    Next
                End Try
            End Sub)
        Hilo.SetApartmentState(ApartmentState.STA)
        Hilo.IsBackground = True
        Hilo.Start()
        Assert.True(Hilo.Join(90000), "El programa no terminó.")
        If Fallo IsNot Nothing Then Throw New Exception(Fallo.Message, Fallo)
        Assert.True(Hecho, "La ventana principal no se mostró.")
        Assert.False(Agotado, "Quedó abierto " & If(Arriba Is Nothing, "", Arriba.Name) & ": " & String.Join(" | ", Mensajes))
        Assert.True(Pasos.Count = 0, Pasos.Count & " pasos sin usar. " & String.Join(" | ", Ventanas.Concat(Mensajes)))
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
        Ventanas.Add(Tope.GetType().Name)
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

''' <summary>What a test does on a window: its parts, menus, toolbar buttons and handlers by their names in the code.</summary>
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

    Public Sub Fijar(Objeto As Object, Nombre As String, Valor As Object)
        Objeto.GetType().GetField(Nombre, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).SetValue(Objeto, Valor)
    End Sub

    ''' <summary>Calls a method by its name (a handler the program calls on an event it can't get here).</summary>
    Public Function Invocar(Objeto As Object, Nombre As String, ParamArray Argumentos() As Object) As Object
        Dim Tipo As Type = Objeto.GetType()
        Dim Metodo As MethodInfo = Nothing
        Do While Metodo Is Nothing
            Metodo = Tipo.GetMethods(BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly) _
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

    ''' <summary>Opens a menu of the main window as a user does: its Popup runs, then that of the menu below.</summary>
    Public Sub Desplegar(F As Form, Menu As String)
        Invocar(Parte(Of MenuItem)(F, Menu), "OnPopup", EventArgs.Empty)
    End Sub

    ''' <summary>A menu item of the main window: its menu opens, then the item (shown and enabled) is clicked.</summary>
    Public Sub Elegir(F As Form, Item As String)
        Dim MI As MenuItem = Parte(Of MenuItem)(F, Item)
        Invocar(MI.Parent, "OnPopup", EventArgs.Empty)
        Assert.True(MI.Visible AndAlso MI.Enabled, Item & " no se puede elegir.")
        MI.PerformClick()
        Esperar()
    End Sub

    ''' <summary>A click on a toolbar button (shown and enabled): pressed and released over it.</summary>
    Public Sub Pulsar(F As Form, Boton As String)
        Dim B As ToolBarButton = Parte(Of ToolBarButton)(F, Boton)
        Assert.True(B.Visible AndAlso B.Enabled, Boton & " no se puede pulsar.")
        Dim Centro As New Point(B.Rectangle.X + B.Rectangle.Width \ 2, B.Rectangle.Y + B.Rectangle.Height \ 2)
        Invocar(B.Parent, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, Centro.X, Centro.Y, 0))
        Invocar(B.Parent, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, Centro.X, Centro.Y, 0))
        Esperar()
    End Sub

    ''' <summary>Lets the message loop run what is pending (layout, posted calls).</summary>
    Public Sub Esperar()
        For k As Integer = 1 To 5
            Application.DoEvents()
        Next
    End Sub

End Module
