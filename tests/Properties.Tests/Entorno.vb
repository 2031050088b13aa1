Imports System.Reflection
Imports System.Threading
Imports Dalnolix.MAINTraq.Fallas.Service
Imports Dalnolix.MAINTraq.Rodamientos.Service

' The services keep one shared connection each: one test at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program's working folder, a temporary one that is the current directory, with a machine
''' database that DataBaseService makes from the MAINTraq.mdb template and the fault and bearing
''' databases copied from the templates the build leaves beside the tests (the services would copy
''' them from Application.StartupPath, which under the test host is the host's own folder).
''' </summary>
Public Class Planta
    Implements IDisposable

    Public ReadOnly Carpeta As String

    Public Sub New()
        Dim Origen As String = AppDomain.CurrentDomain.BaseDirectory
        Carpeta = Path.Combine(Path.GetTempPath(), "Properties.Tests-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Carpeta)
        Directory.SetCurrentDirectory(Carpeta)
        ' Where the machine dialog looks for pictures (MyPictures, which Mono takes from this variable).
        Environment.SetEnvironmentVariable("XDG_PICTURES_DIR", Carpeta)
        For Each Nombre In {"MAINTraq-Fallas.mdb", "MAINTraq-Rodamientos.mdb"}
            File.Copy(Path.Combine(Origen, Nombre), Path.Combine(Carpeta, Nombre))
        Next
        GetType(DataBaseService).GetField("AppPath", BindingFlags.NonPublic Or BindingFlags.Static) _
            .SetValue(Nothing, Origen.TrimEnd(Path.DirectorySeparatorChar))
        Assert.True(DataBaseService.OpenDataBase(DataBaseService.CreateDataBase("Planta")))
        CarpetaService.CarpetasHabilitadas = Nothing
    End Sub

    Public Shared Function NuevaMaquina(Nombre As String) As Maquina
        Dim C As New Carpeta With {.Nombre = "Área " & Nombre, .Padre = 1}
        CarpetaService.InsertCarpeta(C)
        Dim M As New Maquina With {.Carpeta = C.IdCarpeta, .Nombre = Nombre, .Rpm = 1500, .RpmMaxima = -1, .RpmMinima = -1,
            .Potencia = 100, .Fundacion = Enu.Fundacion.Rigida, .Criticidad = Enu.Criticidad.Media}
        MaquinaService.InsertMaquina(M)
        Return M
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        DataBaseService.CloseActualDataBase()
        RodamientoDBService.CloseDataBase()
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
''' Runs a job (a dialog opened with ShowDialog, as 017 opens them) on its own UI thread, and runs
''' each step on the next window that comes on top: the dialog itself, then the dialogs and message
''' boxes it opens. Steps are posted, so that what a step opens runs in the message loop. Message
''' box texts are kept. Past the time limit every window is cancelled and the test fails.
''' </summary>
Public Class Pantalla
    Public ReadOnly Mensajes As New List(Of String)
    Private ReadOnly Pasos As Queue(Of Action(Of Form))
    Private Arriba, Visto As Form
    Private Fallo As Exception
    Private Agotado As Boolean

    Public Sub New(ParamArray Pasos() As Action(Of Form))
        Me.Pasos = New Queue(Of Action(Of Form))(Pasos)
    End Sub

    Public Function Correr(Trabajo As Func(Of DialogResult)) As DialogResult
        Dim Resultado As DialogResult
        Dim Hilo As New Thread(
            Sub()
                ' An exception in a handler (Load, Click) ends up here, as the program would show it.
                AddHandler Application.ThreadException, Sub(S, E) If Fallo Is Nothing Then Fallo = E.Exception
                Dim Limite As Date = Now.AddSeconds(20)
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
        Assert.True(Hilo.Join(40000), "El diálogo no se cerró.")
        If Fallo IsNot Nothing Then Throw New Exception(Fallo.Message, Fallo)
        Assert.False(Agotado, "Quedó abierto " & Arriba.Name & " " & String.Join(" | ", Mensajes))
        Assert.True(Pasos.Count = 0, Pasos.Count & " pasos sin usar.")
        Return Resultado
    End Function

    Private Sub Vigilar(Limite As Date)
        Dim Tope As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(F) F.Visible AndAlso Not F.IsDisposed AndAlso Not F.InvokeRequired)
        If Tope Is Nothing Then Return
        If Now > Limite Then
            Agotado = True
            Tope.DialogResult = DialogResult.Cancel
            Return
        End If
        ' A window is taken once it has stayed on top for a whole tick, shown and laid out.
        If Tope IsNot Visto Then
            Visto = Tope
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
                    If Fallo Is Nothing Then Fallo = New Exception(Tope.GetType().Name & " " & String.Join(" | ", Mensajes) & ": " & ex.Message, ex)
                    Tope.DialogResult = DialogResult.Cancel
                End Try
            End Sub))
    End Sub

End Class

''' <summary>What a test does on a window: its controls, fields and handlers by name.</summary>
Public Module Ventanas

    ''' <summary>A step that answers a message box.</summary>
    Public Function Responder(Resultado As DialogResult) As Action(Of Form)
        Return Sub(F) F.DialogResult = Resultado
    End Function

    ''' <summary>A control or field of a form by its name in the code (private ones too).</summary>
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

    ''' <summary>Brings a tab page to the front, as a user does before using its controls.</summary>
    Public Sub Pestaña(Objeto As Object, Pestañas As String, Pagina As String)
        Parte(Of TabControl)(Objeto, Pestañas).SelectedTab = Parte(Of TabPage)(Objeto, Pagina)
    End Sub

    Public Sub Clic(Objeto As Object, Nombre As String)
        Dim B = Parte(Of Button)(Objeto, Nombre)
        Assert.True(B.CanSelect, Nombre & " no se puede pulsar")
        B.PerformClick()
    End Sub

    ''' <summary>Picks a file in an open or save dialog (Mono's own dialog form), as a user types its name and accepts.</summary>
    Public Sub ElegirArchivo(Dialogo As FileDialog, Ruta As String)
        Parte(Of ComboBox)(Dialogo, "fileNameComboBox").Text = Ruta
        Invocar(Dialogo, "OnClickOpenSaveButton", Dialogo, EventArgs.Empty)
    End Sub

    ''' <summary>A click on a toolbar button, raised as the toolbar raises it.</summary>
    Public Sub Pulsar(Objeto As Object, Boton As String)
        Dim B = Parte(Of ToolBarButton)(Objeto, Boton)
        Assert.True(B.Enabled, Boton & " deshabilitado")
        Invocar(B.Parent, "OnButtonClick", New ToolBarButtonClickEventArgs(B))
    End Sub

    ''' <summary>A mouse button pressed and released at X, Y on a control.</summary>
    Public Sub ClicEn(C As Control, X As Integer, Y As Integer, Optional Boton As MouseButtons = MouseButtons.Left)
        Invocar(C, "OnMouseDown", New MouseEventArgs(Boton, 1, X, Y, 0))
        Invocar(C, "OnMouseUp", New MouseEventArgs(Boton, 1, X, Y, 0))
    End Sub

    Public Sub MoverA(C As Control, X As Integer, Y As Integer)
        Invocar(C, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, X, Y, 0))
    End Sub

    ''' <summary>Calls a form's own method, for what a test can't do through a control.</summary>
    Public Function Invocar(Objeto As Object, Metodo As String, ParamArray Argumentos() As Object) As Object
        Dim Tipo As Type = Objeto.GetType()
        Do Until Tipo.GetMethod(Metodo, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly) IsNot Nothing
            Tipo = Tipo.BaseType
        Loop
        Return Tipo.GetMethod(Metodo, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly).Invoke(Objeto, Argumentos)
    End Function
End Module
