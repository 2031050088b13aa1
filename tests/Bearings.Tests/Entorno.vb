Imports System.IO
Imports System.Reflection
Imports Dalnolix.MAINTraq.Rodamientos.Service
Imports Dalnolix.MAINTraq.Fallas.Service

' The services keep one shared connection and read the working folder once: one test at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The working folder of the tests (a temporary folder) with the template databases that the build
''' makes from the shipped schema scripts, and access to the forms' private controls. The services
''' would copy the templates from Application.StartupPath, which under the test host is the host's
''' own folder, so the tests put them in place from their output folder.
''' </summary>
Public Module Entorno

    Public Const BDRodamientos As String = "MAINTraq-Rodamientos.mdb"
    Public Const BDFallas As String = "MAINTraq-Fallas.mdb"
    Private Carpeta As String

    ''' <summary>
    ''' Sets the working folder before any service reads it and puts both templates there, so every
    ''' test starts on empty catalogues.
    ''' </summary>
    Public Function Preparar() As String
        If Carpeta Is Nothing Then
            Carpeta = Path.Combine(Path.GetTempPath(), "Bearings.Tests-" & Guid.NewGuid().ToString("N"))
            Directory.CreateDirectory(Carpeta)
            Directory.SetCurrentDirectory(Carpeta)
            AddHandler AppDomain.CurrentDomain.DomainUnload, Sub() Directory.Delete(Carpeta, True)
        End If
        Restaurar(BDRodamientos)
        Restaurar(BDFallas)
        Return Carpeta
    End Function

    Public Sub Restaurar(Nombre As String)
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Nombre), Path.Combine(Carpeta, Nombre), True)
    End Sub

    Public Sub Cerrar(ParamArray Formularios() As Form)
        For Each F In Formularios
            F.Close()
            F.Dispose()
        Next
        RodamientoDBService.CloseDataBase()
        FallasDBService.CloseDataBase()
    End Sub

    ''' <summary>A form's private control or field, by its name in the code.</summary>
    Public Function Campo(Of T)(Objeto As Object, Nombre As String) As T
        Const Flags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance
        Dim P = Objeto.GetType().GetProperty(Nombre, Flags)
        If P IsNot Nothing Then Return CType(P.GetValue(Objeto), T)
        Return CType(Objeto.GetType().GetField(Nombre, Flags).GetValue(Objeto), T)
    End Function

    ''' <summary>Calls a form's handler for an event a test can't raise (double click, keys).</summary>
    Public Sub Llamar(Objeto As Object, Metodo As String, e As EventArgs)
        Objeto.GetType().GetMethod(Metodo, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Objeto, {Objeto, e})
    End Sub

End Module

''' <summary>
''' Answers in turn the modal windows (dialogs, message boxes) that the code opens while it lives,
''' so that ShowDialog and MsgBox never wait for a user; one left without an answer is cancelled.
''' Keeps the text of each message box.
''' </summary>
Public Class Modales
    Implements IDisposable

    Private ReadOnly Respuestas As New Queue(Of Action(Of Form))
    Private ReadOnly Vistas As New List(Of Form)
    Public ReadOnly Mensajes As New List(Of String)
    Private WithEvents Reloj As New Timer With {.Interval = 20}

    Public Sub New(ParamArray Respuestas() As Action(Of Form))
        For Each R In Respuestas
            Me.Respuestas.Enqueue(R)
        Next
        Reloj.Start()
    End Sub

    Public Shared Function Responder(Resultado As DialogResult) As Action(Of Form)
        Return Sub(F) F.DialogResult = Resultado
    End Function

    Public ReadOnly Property Abiertas As Integer
        Get
            Return Vistas.Count
        End Get
    End Property

    Private Sub Reloj_Tick(sender As Object, e As EventArgs) Handles Reloj.Tick
        ' Only the topmost one: a window below it waits for it anyway.
        Dim F = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(X) X.Modal AndAlso X.Visible)
        If F Is Nothing OrElse Vistas.Contains(F) Then Return
        Vistas.Add(F)
        ' Mono's message box keeps its text here.
        Dim Texto = F.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If Texto IsNot Nothing Then Mensajes.Add(CStr(Texto.GetValue(F)))
        F.BeginInvoke(If(Respuestas.Count > 0, Respuestas.Dequeue(), Responder(DialogResult.Cancel)), F)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Reloj.Stop()
        Reloj.Dispose()
    End Sub

End Class
