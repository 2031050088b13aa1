Imports Dalnolix.MAINTraq.Seguridad
Imports Seg = Dalnolix.MAINTraq.Seguridad.Entity
Imports Dalnolix.MAINTraq.Seguridad.Presentacion

''' <summary>
''' The data folder the program starts in: the working folder (CarpetaDeDatos), made before the
''' services first read it. Each test starts with one database, "Planta", made from the MAINTraq.mdb
''' template, a security database with no users and no INI file. Under the test host
''' Application.StartupPath is the host's own folder, so the templates and the INI file are taken
''' from the tests' folder instead, and the registry Mono keeps for HKLM lives in the data folder.
''' </summary>
Partial Friend Module Entorno
    Public ReadOnly Inicio As String = CarpetaDeTrabajo.Plantillas
    Public Datos As String

    Public ReadOnly Property Ini As String
        Get
            Return Path.Combine(Inicio, "MAINTraq Predictive.INI")
        End Get
    End Property

    Public Sub Preparar()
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
                Dim P = NuevoPunto(NuevaMaquina(NuevaCarpeta(Carpeta).IdCarpeta, Nombre).IdMaquina, "1H")
                Medir(P.IdPunto, Now.AddDays(-1), 3)
                Return {NuevoEspectro(P.IdPunto, Now.AddDays(-1)), NuevaFormaDeOnda(P.IdPunto, Now.AddDays(-1))}
            End Function)
    End Function

    ''' <summary>A user of the security database, with module permissions and root folders of Planta.</summary>
    Public Function Usuario(Nombre As String, Tipo As Seg.Usuario.TipoUsuario, Carpetas As String(),
                            ParamArray Permisos() As Tuple(Of Seg.ModuloDeUsuario.EnumModulos, Seg.ModuloDeUsuario.EnumPermisos)) As Seg.Usuario
        Dim U = AgregarUsuario(Nombre, Tipo)
        DarModulos(U, Permisos)
        DarCarpetas(U, Carpetas)
        Return U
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

''' <summary>The data folder, made before the first test and removed once every test has run.</summary>
Public Class CarpetaDeDatos
    Inherits CarpetaDeTrabajo

    Public Sub New()
        MyBase.New("MAINTraq-Fallas.mdb", "MAINTraq-Rodamientos.mdb")
        Datos = Carpeta
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", Path.Combine(Datos, "registro"))
        Const Oculto As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Static Or BindingFlags.Instance
        Dim ArchivoIni As Object = GetType(ClsLogin).GetField("ArchivoIni", Oculto).GetValue(Nothing)
        ArchivoIni.GetType().GetField("File", Oculto).SetValue(ArchivoIni, Ini)
    End Sub

    Public Overrides Sub Dispose()
        SeguridadPresentacion.CloseDataBase()
        Dalnolix.MAINTraq.Fallas.Service.FallasDBService.CloseDataBase()
        MyBase.Dispose()
    End Sub
End Class

<CollectionDefinition("Datos")>
Public Class ColeccionDatos
    Implements ICollectionFixture(Of CarpetaDeDatos)
End Class

''' <summary>
''' Starts the program as Main does (the language, the main window, the login, Application.Run) and,
''' once the main window is shown with no dialog over it, runs the test's job on it, then closes it.
''' </summary>
Partial Public Class Pantalla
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
                    Fallar(ex)
                End Try
                F.Close()
            End Sub
        Segundos = 60
        Correr(Sub()
                   AddHandler Application.Idle, Listo
                   Try
                       FormExploradorDeMaquinas.Main()
                   Finally
                       RemoveHandler Application.Idle, Listo
                   End Try
               End Sub)
        Assert.True(Hecho, "La ventana principal no se mostró.")
    End Sub
End Class

''' <summary>What a test does on the main window, beside the common steps.</summary>
Partial Module Partes

    ''' <summary>Opens a menu of the main window as a user does: its Popup runs, then that of the menu below.</summary>
    Public Sub Desplegar(F As Form, Menu As String)
        Invocar(Parte(Of MenuItem)(F, Menu), "OnPopup", EventArgs.Empty)
    End Sub

End Module
