Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Service

''' <summary>
''' Each test's working folder (CarpetaDeTrabajo), where the program keeps its databases and the
''' collector stand-in its memory, with a machine database: a folder with a pump on a route (two
''' vibration points, the first with a spectrum and a waveform) and a motor outside it.
''' </summary>
Public MustInherit Class Planta
    Inherits CarpetaDeTrabajo

    Protected Area As Carpeta
    Protected Bomba, Motor As Maquina
    Protected P1H, P2H, PMotor As PuntoDeVibracion
    Protected RutaNorte As Ruta

    Public Sub New()
        ' The service takes the data folder once.
        GetType(DataBaseService).GetField("DataPath", BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, Carpeta)
        Abrir()

        Area = NuevaCarpeta("Área Norte")
        Bomba = NuevaMaquina("Bomba 1", Area)
        P1H = NuevoPunto(Bomba, 1, "1H")
        P2H = NuevoPunto(Bomba, 2, "2H")
        NuevoAnalisis(P1H, Enu.TipoDeAnalisis.Espectro, Enu.Variable.Velocidad, 8)
        NuevoAnalisis(P1H, Enu.TipoDeAnalisis.FormaDeOnda, Enu.Variable.Aceleracion, 8)
        Motor = NuevaMaquina("Motor 2", Area)
        PMotor = NuevoPunto(Motor, 1, "1A")
        ' The route walks 2H before 1H.
        RutaNorte = NuevaRuta("Ruta Norte", Area, Today.AddDays(-3))
        PuntoService.UpdateRutaDelPunto(P2H.IdPunto, RutaNorte.IdRuta, 1)
        PuntoService.UpdateRutaDelPunto(P1H.IdPunto, RutaNorte.IdRuta, 2)
    End Sub

    Public Shared Function NuevaMaquina(Nombre As String, C As Carpeta) As Maquina
        Dim M As New Maquina With {.Carpeta = C.IdCarpeta, .Nombre = Nombre, .Rpm = 1500, .RpmMaxima = -1, .RpmMinima = -1,
            .Potencia = 100, .Fundacion = Enu.Fundacion.Rigida, .Criticidad = Enu.Criticidad.Media, .Estado = Enu.Estado.Alarma}
        MaquinaService.InsertMaquina(M)
        Return M
    End Function

    Public Shared Function NuevoPunto(M As Maquina, Numero As Integer, Nombre As String) As PuntoDeVibracion
        ' Outside any route (-1), as the point dialog makes it.
        Dim P As New PuntoDeVibracion With {.Maquina = M.IdMaquina, .Numero = Numero, .Nombre = Nombre, .Ruta = -1, .Direccion = Enu.Direccion.Horizontal,
            .Velocidad = True, .VelocidadHigh = 4.5F, .VelocidadHighHigh = 9, .AceleracionHigh = 1, .AceleracionHighHigh = 2,
            .DesplazamientoHigh = 50, .DesplazamientoHighHigh = 100, .EnvolventeHigh = 2, .EnvolventeHighHigh = 3,
            .TiempoObservacion = 2, .FminPasabanda = 1000, .FmaxPasabanda = 5000, .DuracionImpacto = 3}
        PuntoService.InsertPunto(P)
        Return P
    End Function

    Public Shared Sub NuevoAnalisis(P As Punto, Tipo As Enu.TipoDeAnalisis, Variable As Enu.Variable, Cantidad As Integer)
        AnalisisService.InsertAnalisis(New Analisis With {.Punto = P.IdPunto, .Tipo = Tipo, .Variable = Variable, .Cantidad = Cantidad,
            .FrecuenciaMaxima = 1000, .Promedios = 2, .FrecuenciaMuestreo = 2560, .Mascara = {0.0F}})
    End Sub

    Public Shared Function NuevaRuta(Nombre As String, C As Carpeta, Proxima As Date) As Ruta
        Dim R As New Ruta With {.Carpeta = C.IdCarpeta, .Nombre = Nombre, .Periodo = 30, .ProximaInspeccion = Proxima}
        RutaService.InsertRuta(R)
        Return R
    End Function

    ''' <summary>
    ''' A data file made from a route file as the README says: the first line changed, and the lines
    ''' measured given a date and values: point 1H (acceleration, velocity, displacement, envelope) and
    ''' its spectrum; its waveform too when Onda is given.
    ''' </summary>
    Public Shared Sub Medir(RutaVCR As String, DatosVCD As String, Optional Onda As String = Nothing,
                            Optional Valores As String = "0.8 12 20 0.3", Optional Espectro As String = "0.1 0.25 1.5 0.05 0 0 0.2 0")
        Dim Lineas() As String = File.ReadAllLines(RutaVCR)
        Lineas(0) = "VCKDATOS 1"
        For i As Integer = 1 To Lineas.Length - 1
            Dim C() As String = Lineas(i).Split(ControlChars.Tab)
            If C(0) = "P" AndAlso C(11) = "1H" Then
                C(12) = "2024-03-05 10:20:30"
                Array.Copy(Valores.Split(" "c), 0, C, 13, 4)
            ElseIf C(0) = "A" AndAlso C(2) = "0" Then
                C(7) = "1480" : C(8) = "2024-03-05 10:21:00" : C(9) = Espectro
            ElseIf C(0) = "A" AndAlso Onda IsNot Nothing Then
                C(8) = "2024-03-05 10:21:30" : C(9) = Onda
            End If
            Lineas(i) = String.Join(ControlChars.Tab, C)
        Next
        File.WriteAllLines(DatosVCD, Lineas)
    End Sub

    ''' <summary>The record kinds of a route or data file, one letter a line, and the names in it.</summary>
    Public Shared Function Registros(Archivo As String) As String
        Return String.Join(" ", File.ReadAllLines(Archivo).Skip(1).Select(
            Function(L)
                Dim C() As String = L.Split(ControlChars.Tab)
                Select Case C(0)
                    Case "R" : Return "R:" & C(4)
                    Case "M" : Return "M:" & C(5)
                    Case "P" : Return "P:" & C(11)
                    Case Else : Return "A:" & C(2) & "/" & C(6)
                End Select
            End Function))
    End Function

    ''' <summary>
    ''' Waits until the collector of the last window is closed, as a user does before opening the next
    ''' one: the service refuses a connection while the previous one is still ending.
    ''' </summary>
    Public Shared Sub ColectorLibre()
        Esperar(Function() Not Dalnolix.VibraCHECK.Service.VCKService.Conectado, "el colector sigue conectado")
        Thread.Sleep(100)
    End Sub
End Class

''' <summary>
''' A Pantalla for a job that opens a modal window (as 013's toolbar opens the 024 windows): Accion
''' runs once on each window that comes on top and stays there for a tick, the window itself and
''' the windows and message boxes it opens, which Accion meets inside what it does on the window
''' that opened them. Accion gets the window and the message box text (Nothing for other
''' windows), in the message loop. Past the time limit every window is cancelled and closed.
''' </summary>
Public Class Guion
    Inherits Pantalla

    Private ReadOnly Accion As Action(Of Form, String)
    Private ReadOnly Vistas As New List(Of Form)

    Public Sub New(Accion As Action(Of Form, String))
        MyBase.New()
        Me.Accion = Accion
        Segundos = 30
    End Sub

    Private Shared Function Superior() As Form
        Return Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(F) F.Visible AndAlso Not F.IsDisposed AndAlso Not F.InvokeRequired)
    End Function

    Protected Overrides Sub Vigilar(Limite As Date)
        Dim Tope As Form = Superior()
        If Tope Is Nothing Then Return
        If Now > Limite Then
            Agotado = True
            Arriba = Tope
            Tope.DialogResult = DialogResult.Cancel
            Tope.Close()
            Return
        End If
        ' A window is taken once it has stayed on top for a whole tick, shown and laid out.
        If Tope IsNot Visto Then
            Visto = Tope
            Return
        End If
        If Vistas.Contains(Tope) Then Return
        Vistas.Add(Tope)
        Arriba = Tope
        ' Mono's message box keeps its text in this field.
        Dim Campo As FieldInfo = Tope.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
        Dim Texto As String = If(Campo Is Nothing, Nothing, CStr(Campo.GetValue(Tope)))
        Tope.BeginInvoke(New MethodInvoker(
            Sub()
                ' A window opened meanwhile (a message box from a timer) comes first: this one waits its turn.
                If Superior() IsNot Tope Then
                    Vistas.Remove(Tope)
                    Return
                End If
                If Texto IsNot Nothing Then Mensajes.Add(Texto)
                Try
                    Accion(Tope, Texto)
                Catch ex As Exception
                    Fallar(New Exception(Tope.GetType().Name & " " & String.Join(" | ", Mensajes) & ": " & ex.Message, ex))
                    Tope.DialogResult = DialogResult.Cancel
                    Tope.Close()
                End Try
            End Sub))
    End Sub
End Class

''' <summary>What a test does on the collector windows, beside the common steps.</summary>
Partial Module Partes

    ''' <summary>Waits, keeping the window's messages going, until the condition holds.</summary>
    Public Sub Esperar(Condicion As Func(Of Boolean), Que As String)
        Dim Limite As Date = Now.AddSeconds(10)
        While Not Condicion()
            Assert.True(Now < Limite, Que)
            Application.DoEvents()
            Thread.Sleep(10)
        End While
    End Sub

    ''' <summary>Selects the node of that text in a tree of a window, as a click on it does.</summary>
    Public Function Elegir(Objeto As Object, Arbol As String, Texto As String) As TreeNode
        Dim T = Parte(Of TreeView)(Objeto, Arbol)
        Dim N As TreeNode = Nodos(T.Nodes).First(Function(X) X.Text = Texto)
        T.SelectedNode = N
        Return N
    End Function

    Public Function Nodos(Lista As TreeNodeCollection) As IEnumerable(Of TreeNode)
        Return Lista.Cast(Of TreeNode)().SelectMany(Function(N) {N}.Concat(Nodos(N.Nodes)))
    End Function

    ''' <summary>The texts of a list's rows, the cells joined by "|".</summary>
    Public Function Filas(Objeto As Object, Lista As String) As String()
        Return Parte(Of ListView)(Objeto, Lista).Items.Cast(Of ListViewItem)().Select(
            Function(I) String.Join("|", I.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(S) S.Text.Trim()))).ToArray()
    End Function

End Module
