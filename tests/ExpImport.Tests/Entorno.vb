Imports System.Reflection
Imports System.Threading

' The services keep one shared connection: one test at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program's working folder, a temporary one that is the current directory, where
''' DataBaseService makes the databases of a test from the MAINTraq.mdb template the build leaves
''' beside the tests (under the test host Application.StartupPath is the host's own folder).
''' </summary>
Public Class Planta
    Implements IDisposable

    Public ReadOnly Carpeta As String
    Private ReadOnly Bases As New Dictionary(Of String, DataBaseService.DataBase)

    Public Sub New()
        Dim Origen As String = AppDomain.CurrentDomain.BaseDirectory
        Carpeta = Path.Combine(Path.GetTempPath(), "ExpImport.Tests-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Carpeta)
        Directory.SetCurrentDirectory(Carpeta)
        GetType(DataBaseService).GetField("AppPath", BindingFlags.NonPublic Or BindingFlags.Static) _
            .SetValue(Nothing, Origen.TrimEnd(Path.DirectorySeparatorChar))
        ' Mono's file dialogs start in the desktop folder and take no file name while it is missing.
        Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Desktop))
    End Sub

    ''' <summary>Makes (the first time) and opens a database, as choosing it in the list does.</summary>
    Public Sub Abrir(Nombre As String)
        DataBaseService.CloseActualDataBase()
        If Not Bases.ContainsKey(Nombre) Then Bases(Nombre) = DataBaseService.CreateDataBase(Nombre)
        Assert.True(DataBaseService.OpenDataBase(Bases(Nombre)))
        CarpetaService.CarpetasHabilitadas = Nothing
    End Sub

    Public Function Archivo(Nombre As String) As String
        Return Path.Combine(Carpeta, Nombre)
    End Function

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

''' <summary>What a test does to the window on top: when it may (Cuando), and what (Hacer).</summary>
Public Class Paso
    Public Cuando As Func(Of Form, Boolean)
    Public Hacer As Action(Of Form)
End Class

''' <summary>
''' Runs a job (a dialog opened as 019's tree menu opens it) on its own UI thread, and runs each
''' step on the window on top once it has stayed there for a tick and the step's condition holds:
''' the dialog, then the file dialogs, progress windows and message boxes it opens (the import
''' asks its question from its worker thread). Steps are posted to the window's own thread, so that
''' what a step opens runs in a message loop. Message box texts are kept. Past the time limit every
''' window is cancelled and the test fails.
''' </summary>
Public Class Pantalla
    Public ReadOnly Mensajes As New List(Of String)
    Private ReadOnly Pasos As Queue(Of Paso)
    Private Visto, Hecho As Form
    Private Fallo As Exception
    Private Agotado As Boolean

    Public Sub New(ParamArray Pasos() As Paso)
        Me.Pasos = New Queue(Of Paso)(Pasos)
    End Sub

    Public Function Correr(Of T)(Trabajo As Func(Of T)) As T
        Dim Resultado As T
        Dim Hilo As New Thread(
            Sub()
                AddHandler Application.ThreadException, Sub(S, E) If Fallo Is Nothing Then Fallo = E.Exception
                Dim Limite As Date = Now.AddSeconds(60)
                Dim Reloj As New Windows.Forms.Timer With {.Interval = 50}
                AddHandler Reloj.Tick, Sub() Vigilar(Limite)
                Reloj.Start()
                Try
                    Resultado = Trabajo()
                Catch ex As Exception
                    If Fallo Is Nothing Then Fallo = ex
                Finally
                    Reloj.Dispose()
                End Try
            End Sub)
        Hilo.SetApartmentState(ApartmentState.STA)
        Hilo.IsBackground = True
        Hilo.Start()
        Assert.True(Hilo.Join(90000), "El diálogo no se cerró.")
        If Fallo IsNot Nothing Then Throw New Exception(Fallo.Message, Fallo)
        Assert.False(Agotado, "Quedó abierto " & If(Visto Is Nothing, "", Visto.Name) & " " & String.Join(" | ", Mensajes))
        Assert.True(Pasos.Count = 0, Pasos.Count & " pasos sin usar. " & String.Join(" | ", Mensajes))
        Return Resultado
    End Function

    Private Sub Vigilar(Limite As Date)
        Dim Tope As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(F) F.Visible AndAlso Not F.IsDisposed)
        If Tope Is Nothing Then Return
        If Now > Limite Then
            Agotado = True
            Tope.BeginInvoke(New MethodInvoker(Sub() Tope.DialogResult = DialogResult.Cancel))
            Return
        End If
        If Tope IsNot Visto Then
            Visto = Tope
            Return
        End If
        If Tope Is Hecho OrElse Pasos.Count = 0 Then Return
        Dim P As Paso = Pasos.Peek()
        If P.Cuando IsNot Nothing AndAlso Not P.Cuando(Tope) Then Return
        Pasos.Dequeue()
        Hecho = Tope
        ' Mono's message box keeps its text in this field.
        Dim Texto As FieldInfo = Tope.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
        If Texto IsNot Nothing Then Mensajes.Add(CStr(Texto.GetValue(Tope)))
        Tope.BeginInvoke(New MethodInvoker(
            Sub()
                Try
                    P.Hacer(Tope)
                Catch ex As Exception
                    If Fallo Is Nothing Then Fallo = New Exception(Tope.GetType().Name & ": " & ex.Message, ex)
                    Tope.DialogResult = DialogResult.Cancel
                End Try
            End Sub))
    End Sub

End Class

''' <summary>What a test does on a window: its controls and fields by name, and the usual steps.</summary>
Public Module Ventanas

    Public Function Parte(Of T)(Objeto As Object, Nombre As String) As T
        Const Todos As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic
        Dim Tipo As Type = Objeto.GetType()
        Do
            Dim Campo As FieldInfo = Tipo.GetField(Nombre, Todos Or BindingFlags.DeclaredOnly)
            If Campo IsNot Nothing Then Return CType(Campo.GetValue(Objeto), T)
            Tipo = Tipo.BaseType
        Loop While Tipo IsNot Nothing
        Return CType(Objeto.GetType().GetProperty(Nombre, Todos).GetValue(Objeto), T)
    End Function

    Public Function Hacer(Accion As Action(Of Form)) As Paso
        Return New Paso With {.Hacer = Accion}
    End Function

    Public Function Pulsar(Boton As String) As Paso
        Return Hacer(Sub(F) Parte(Of Button)(F, Boton).PerformClick())
    End Function

    Public Function Responder(Resultado As DialogResult) As Paso
        Return Hacer(Sub(F) F.DialogResult = Resultado)
    End Function

    ''' <summary>Picks a file in an open or save dialog (Mono's own dialog form), as a user types its name and accepts.</summary>
    Public Function ElegirArchivo(Ruta As String) As Paso
        Return Hacer(
            Sub(F)
                Dim Dialogo As FileDialog = Parte(Of FileDialog)(F, "owner")
                Parte(Of ComboBox)(Dialogo, "fileNameComboBox").Text = Ruta
                Dim Tipo As Type = GetType(FileDialog)
                Tipo.GetMethod("OnClickOpenSaveButton", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Dialogo, {Dialogo, EventArgs.Empty})
            End Sub)
    End Function

    ''' <summary>
    ''' On the progress window once the job's worker thread has ended: hands the text it ends with
    ''' to the test and presses a button (accept, or the error detail).
    ''' </summary>
    Public Function AlTerminar(Hilo As Func(Of Thread), Boton As String, Texto As Action(Of String)) As Paso
        Return New Paso With {
            .Cuando = Function(F) F.GetType().Name = "FormProgress" AndAlso Not Hilo().IsAlive,
            .Hacer = Sub(F)
                         Texto(Parte(Of Control)(F, "L_Descripcion").Text)
                         Parte(Of Button)(F, Boton).PerformClick()
                     End Sub}
    End Function

End Module
