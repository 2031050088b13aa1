Imports System.Collections
Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Resources

' Every Form and UserControl of the parts this project references (partes.txt, written by the build)
' is created and shown: InitializeComponent reads each property from the resource set the build
' generates (build/resources.targets), so a missing or wrongly typed value shows here as an exception,
' or as a control that is hidden or of size 0.
Public Class VentanasTests

    Public Shared Function Ventanas() As IEnumerable(Of Object())
        Dim Dir = AppDomain.CurrentDomain.BaseDirectory
        Dim Lista As New List(Of Object())
        For Each Nombre In File.ReadAllLines(Path.Combine(Dir, "partes.txt"))
            Dim Archivo = {".dll", ".exe"}.Select(Function(e) Path.Combine(Dir, Nombre & e)).FirstOrDefault(AddressOf File.Exists)
            If Archivo Is Nothing Then Continue For
            Dim Tipos As Type()
            Try
                Tipos = Assembly.LoadFrom(Archivo).GetTypes()
            Catch ex As ReflectionTypeLoadException
                Tipos = ex.Types.Where(Function(t) t IsNot Nothing).ToArray()
            End Try
            For Each T In Tipos
                If T.IsAbstract OrElse T.ContainsGenericParameters Then Continue For
                If Not GetType(Form).IsAssignableFrom(T) AndAlso Not GetType(UserControl).IsAssignableFrom(T) Then Continue For
                ' Only the Localizable windows read a resource set; the plain ones the parts add have none.
                If Constructor(T) IsNot Nothing AndAlso T.Assembly.GetManifestResourceInfo(T.FullName & ".resources") IsNot Nothing Then Lista.Add({T.AssemblyQualifiedName})
            Next
        Next
        Return Lista
    End Function

    ''' <summary>The constructor without parameters, or else one that takes only flags (given False).</summary>
    Private Shared Function Constructor(T As Type) As ConstructorInfo
        Dim Todos = T.GetConstructors(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
        Return Todos.Where(Function(c) c.GetParameters().All(Function(p) p.ParameterType Is GetType(Boolean))).
                     OrderBy(Function(c) c.GetParameters().Length).FirstOrDefault()
    End Function

    <Theory, MemberData(NameOf(Ventanas))>
    Public Sub SeMuestraConSusControlesVisibles(Tipo As String)
        Dim T = Type.GetType(Tipo, True)
        ' A message box the window's own code opens would block the test: it is closed.
        Dim Vigia As New Timer With {.Interval = 300}
        AddHandler Vigia.Tick, Sub()
                                   For Each F In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal).ToList()
                                       F.Close()
                                   Next
                               End Sub
        Vigia.Start()
        Dim Ventana As Form = Nothing
        Try
            ' InitializeComponent runs here: a missing resource set or a value of the wrong type throws.
            Dim C = Constructor(T)
            Dim Raiz = CType(C.Invoke(C.GetParameters().Select(Function(p) CObj(False)).ToArray()), Control)
            Ventana = TryCast(Raiz, Form)
            If Ventana Is Nothing Then
                Ventana = New Form With {.ClientSize = New Size(Raiz.Right + 8, Raiz.Bottom + 8)}
                Ventana.Controls.Add(Raiz)
            End If
            ' What the resource set gives is checked before the window's own Load code hides anything.
            Dim Nombres As New HashSet(Of String)
            Dim Mal As New List(Of String)
            Revisar(Raiz, Nombres, Mal, 0)
            Assert.Empty(Mal)
            Try
                Ventana.Show()
                Application.DoEvents()
            Catch ex As Exception When DelLoad(ex, T)
                ' The window's Load code reads what its caller sets before showing it.
            End Try
        Finally
            ' Closing may ask too (and be cancelled); the watch stays on until the window is gone.
            If Ventana IsNot Nothing Then Ventana.Close() : Ventana.Dispose()
            Vigia.Stop()
        End Try
    End Sub

    ''' <summary>Whether an exception comes from the window's own Load handler.</summary>
    Private Shared Function DelLoad(ex As Exception, T As Type) As Boolean
        Return ex.TargetSite IsNot Nothing AndAlso ex.TargetSite.Module.Assembly Is T.Assembly AndAlso
               ex.StackTrace.Contains("OnLoad")
    End Function

    Private Shared ReadOnly VisibleFlag As FieldInfo = GetType(Control).GetField("is_visible", BindingFlags.Instance Or BindingFlags.NonPublic)

    ''' <summary>Each control that its class's resource set describes must be visible (its own flag,
    ''' so that controls on pages behind others count) and of some size.</summary>
    Private Sub Revisar(C As Control, Nombres As HashSet(Of String), Mal As List(Of String), Nivel As Integer)
        Nombres.UnionWith(NombresDelRecurso(C.GetType()))
        ' The tab control shows one page at a time: a page counts as visible.
        Dim Visible = TypeOf C Is TabPage OrElse If(VisibleFlag Is Nothing, C.Visible, CBool(VisibleFlag.GetValue(C)))
        If Nivel > 0 AndAlso C.Name <> "" AndAlso Nombres.Contains(C.Name) AndAlso
           (Not Visible OrElse C.Width <= 0 OrElse C.Height <= 0) Then
            Mal.Add(C.Name & If(Visible, " " & C.Size.ToString(), " oculto"))
        End If
        For Each H As Control In C.Controls
            Revisar(H, Nombres, Mal, Nivel + 1)
        Next
    End Sub

    ''' <summary>The control names the resource sets of a type and its base types hold keys for.</summary>
    Private Shared Function NombresDelRecurso(T As Type) As IEnumerable(Of String)
        Dim Lista As New List(Of String)
        While T IsNot Nothing AndAlso T IsNot GetType(Form) AndAlso T IsNot GetType(UserControl) AndAlso T IsNot GetType(Control)
            If T.Assembly.GetManifestResourceInfo(T.FullName & ".resources") IsNot Nothing Then
                Dim Juego = New ResourceManager(T).GetResourceSet(CultureInfo.InvariantCulture, True, False)
                For Each E As DictionaryEntry In Juego
                    Dim Clave = CStr(E.Key)
                    ' Only the controls the set says are visible: one the Designer code hides itself has no Visible key.
                    If Clave.EndsWith(".Visible") AndAlso CBool(E.Value) Then Lista.Add(Clave.Substring(0, Clave.LastIndexOf("."c)))
                Next
            End If
            T = T.BaseType
        End While
        Return Lista
    End Function

End Class
