Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs a job on its own UI thread and answers the modal dialogs it opens: each time another form
''' comes on top, the next step runs on it (posted, so that the dialogs a step opens run in the
''' message loop). Message boxes' texts are kept. Past the time limit the open dialogs are closed,
''' so that no test hangs; the test then fails.
''' </summary>
Friend Class Pantalla
    Public ReadOnly Mensajes As New List(Of String)
    Private ReadOnly Pasos As Queue(Of Action(Of Form))
    Private Arriba As Form
    Private Agotado As Boolean
    Private Fallo As Exception

    Public Sub New(ParamArray pasos() As Action(Of Form))
        Me.Pasos = New Queue(Of Action(Of Form))(pasos)
    End Sub

    Public Function Correr(Of T)(trabajo As Func(Of T)) As T
        Dim Resultado As T
        Dim Hilo As New Thread(
            Sub()
                AddHandler Application.ThreadException, Sub(s, e) Fallar(e.Exception)
                Dim Limite As Date = Now.AddSeconds(20)
                Dim Reloj As New Windows.Forms.Timer With {.Interval = 50}
                AddHandler Reloj.Tick, Sub() Vigilar(Limite)
                Reloj.Start()
                Try
                    Resultado = trabajo()
                Catch ex As Exception
                    Fallar(ex)
                Finally
                    Reloj.Dispose()
                End Try
            End Sub)
        Hilo.SetApartmentState(ApartmentState.STA)
        Hilo.IsBackground = True
        Hilo.Start()
        Assert.True(Hilo.Join(40000), "El trabajo no terminó.")
        If Fallo IsNot Nothing Then Throw New Exception("El trabajo falló: " & Fallo.Message, Fallo)
        Assert.False(Agotado, "Quedó un diálogo abierto.")
        Assert.True(Pasos.Count = 0, Pasos.Count & " pasos sin usar.")
        Return Resultado
    End Function

    Public Sub Correr(trabajo As Action)
        Correr(Function()
                   trabajo()
                   Return True
               End Function)
    End Sub

    Private Sub Fallar(ex As Exception)
        If Fallo Is Nothing Then Fallo = ex
        Agotado = True
    End Sub

    Private Sub Vigilar(limite As Date)
        Dim Abiertas As List(Of Form) = Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible).ToList()
        If Abiertas.Count = 0 Then Return
        Dim Tope As Form = Abiertas(Abiertas.Count - 1)
        If Agotado OrElse Now > limite Then
            Agotado = True
            Tope.DialogResult = DialogResult.Cancel
            Return
        End If
        If Tope Is Arriba Then Return
        Arriba = Tope
        If Tope.GetType().Name = "MessageBoxForm" Then
            ' Mono's message box keeps its text in this field.
            Dim Campo As FieldInfo = Tope.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
            Mensajes.Add(If(Campo Is Nothing, Tope.Text, CStr(Campo.GetValue(Tope))))
        End If
        If Pasos.Count = 0 Then Return
        Dim Paso As Action(Of Form) = Pasos.Dequeue()
        Tope.BeginInvoke(New MethodInvoker(
            Sub()
                Try
                    Paso(Tope)
                Catch ex As Exception
                    Fallar(ex)
                End Try
            End Sub))
    End Sub

    ''' <summary>A step that answers a message box.</summary>
    Public Shared Function Responder(resultado As DialogResult) As Action(Of Form)
        Return Sub(f) f.DialogResult = resultado
    End Function

    ''' <summary>A control or component of a form by its field name (private ones too).</summary>
    Public Shared Function Parte(Of T)(objeto As Object, nombre As String) As T
        Const Todos As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic
        Dim Propiedad As PropertyInfo = objeto.GetType().GetProperty(nombre, Todos)
        If Propiedad IsNot Nothing Then Return CType(Propiedad.GetValue(objeto), T)
        Return CType(objeto.GetType().GetField(nombre, Todos).GetValue(objeto), T)
    End Function

    ''' <summary>Calls a form's own event handler, as the control would.</summary>
    Public Shared Sub Invocar(objeto As Object, metodo As String, ParamArray argumentos() As Object)
        objeto.GetType().GetMethod(metodo, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(objeto, argumentos)
    End Sub

    Public Shared Sub Clic(objeto As Object, nombre As String)
        Dim Elemento As Object = Parte(Of Object)(objeto, nombre)
        If TypeOf Elemento Is MenuItem Then
            CType(Elemento, MenuItem).PerformClick()
        Else
            CType(Elemento, Button).PerformClick()
        End If
    End Sub
End Class
