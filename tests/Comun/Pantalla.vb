Imports System.Reflection
Imports System.Threading

''' <summary>A step that waits until its condition (Cuando) holds for the window on top, then runs on it.</summary>
Public Class Paso
    Public Cuando As Func(Of Form, Boolean)
    Public Hacer As Action(Of Form)

    ''' <summary>A step without a condition.</summary>
    Public Shared Widening Operator CType(Hacer As Action(Of Form)) As Paso
        Return New Paso With {.Hacer = Hacer}
    End Operator
End Class

''' <summary>
''' Runs a job on its own UI thread, as the program runs a window, and runs each step on the next
''' modal window that comes on top (a dialog, a message box, or the dialog below again once one
''' above it closes; one of another thread too) once it has stayed there for a whole tick, shown
''' and laid out. Steps are posted to the window's thread, so that what a step opens runs in a
''' message loop. The windows that come on top are noted by class, message box texts are kept.
''' After a failure, or past the time limit, every modal window is cancelled and the test fails,
''' so that none hangs. The windows the job leaves open are closed when it ends.
''' </summary>
Partial Public Class Pantalla
    Public ReadOnly Mensajes As New List(Of String)
    Public ReadOnly Ventanas As New List(Of String)
    ''' <summary>How long, in seconds, the job may keep windows on top before they are cancelled.</summary>
    Public Segundos As Integer = 20
    Private ReadOnly Pasos As Queue(Of Paso)
    Protected Arriba, Visto As Form
    Protected Fallo As Exception
    Protected Agotado As Boolean

    Public Sub New()
        Me.New(New Paso() {})
    End Sub

    Public Sub New(ParamArray Pasos() As Action(Of Form))
        Me.New(Pasos.Select(Function(A) CType(A, Paso)).ToArray())
    End Sub

    Public Sub New(ParamArray Pasos() As Paso)
        Me.Pasos = New Queue(Of Paso)(Pasos)
    End Sub

    Public Sub Correr(Trabajo As Action)
        Correr(Function()
                   Trabajo()
                   Return True
               End Function)
    End Sub

    Public Function Correr(Of T)(Trabajo As Func(Of T)) As T
        Dim Resultado As T
        Dim Hilo As New Thread(
            Sub()
                ' An exception in a handler (Load, Click) ends up here, as the program would show it.
                ' Mono's double buffer now and then fails to clip a repaint of its own (GDI+ InvalidParameter
                ' in Region.Exclude); the program's code is not in that stack, so it is not the job's failure.
                AddHandler Application.ThreadException,
                    Sub(s, e)
                        If Not (TypeOf e.Exception Is ArgumentException AndAlso e.Exception.StackTrace.Contains("DoubleBuffer.End")) Then Fallar(e.Exception)
                    End Sub
                Dim Limite As Date = Now.AddSeconds(Segundos)
                Dim Reloj As New Windows.Forms.Timer With {.Interval = 50}
                AddHandler Reloj.Tick, Sub() Vigilar(Limite)
                Reloj.Start()
                Try
                    Resultado = Trabajo()
                Catch ex As Exception
                    Fallar(ex)
                Finally
                    Reloj.Dispose()
                    For Each F In Application.OpenForms.Cast(Of Form)().Where(Function(X) X.Visible AndAlso Not X.InvokeRequired).ToList()
                        F.Dispose()
                    Next
                End Try
            End Sub)
        Hilo.SetApartmentState(ApartmentState.STA)
        Hilo.IsBackground = True
        Hilo.Start()
        ' Past the limit the windows are cancelled: the job then has as long again, 30 s at most, to end.
        Assert.True(Hilo.Join(1000 * (Segundos + Math.Min(Segundos, 30))), "El trabajo no terminó.")
        Dim Resumen As String = String.Join(" | ", Ventanas.Concat(Mensajes))
        If Fallo IsNot Nothing Then Throw New Exception(Resumen & " " & Fallo.ToString(), Fallo)
        Assert.False(Agotado, "Quedó abierto " & If(Arriba Is Nothing, "", Arriba.Name) & ": " & Resumen)
        Assert.True(Pasos.Count = 0, Pasos.Count & " pasos sin usar. " & Resumen)
        Return Resultado
    End Function

    Protected Sub Fallar(ex As Exception)
        If Fallo Is Nothing Then Fallo = ex
    End Sub

    Protected Overridable Sub Vigilar(Limite As Date)
        Dim Tope As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(F) F.Modal AndAlso F.Visible AndAlso Not F.IsDisposed)
        If Tope Is Nothing Then Return
        If Now > Limite Then Agotado = True
        If Agotado OrElse Fallo IsNot Nothing Then
            Tope.BeginInvoke(New MethodInvoker(Sub() Tope.DialogResult = DialogResult.Cancel))
            Return
        End If
        If Tope IsNot Visto Then
            Visto = Tope
            Return
        End If
        If Tope Is Arriba Then Return
        Dim Siguiente As Paso = If(Pasos.Count = 0, Nothing, Pasos.Peek())
        If Siguiente IsNot Nothing AndAlso Siguiente.Cuando IsNot Nothing AndAlso Not Siguiente.Cuando(Tope) Then Return
        Arriba = Tope
        Ventanas.Add(Tope.GetType().Name)
        ' Mono's message box keeps its text in this field.
        Dim Texto As FieldInfo = Tope.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
        If Texto IsNot Nothing Then Mensajes.Add(CStr(Texto.GetValue(Tope)))
        If Siguiente Is Nothing Then Return
        Pasos.Dequeue()
        Tope.BeginInvoke(New MethodInvoker(
            Sub()
                Try
                    Siguiente.Hacer(Tope)
                Catch ex As Exception
                    Fallar(ex)
                End Try
            End Sub))
    End Sub

End Class
