Imports System.Reflection

''' <summary>
''' The query window as Consultas.Mostrar makes it, shown without blocking, and access to the
''' private controls of the program's forms by their names in the code.
''' </summary>
Public Module Pantalla

    Public Function NuevaConsulta(Optional Licencia As String = "AAA") As Form
        Dim Tipo As Type = GetType(Dalnolix.MAINTraq.Consultas).Assembly.GetType("Dalnolix.MAINTraq.FormConsultas")
        Dim F As Form = CType(Activator.CreateInstance(Tipo, True), Form)
        Tipo.GetField("TextoLicencia").SetValue(F, Licencia)
        F.Show()
        Application.DoEvents()
        Return F
    End Function

    Public Function Campo(Of T)(Objeto As Object, Nombre As String) As T
        Const Flags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance
        Dim P = Objeto.GetType().GetProperty(Nombre, Flags)
        If P IsNot Nothing Then Return CType(P.GetValue(Objeto), T)
        Return CType(Objeto.GetType().GetField(Nombre, Flags).GetValue(Objeto), T)
    End Function

    Public Sub Menu(F As Form, Nombre As String)
        Campo(Of MenuItem)(F, Nombre).PerformClick()
        Application.DoEvents()
    End Sub

    Public Sub Pulsar(F As Form, Boton As String)
        Campo(Of Button)(F, Boton).PerformClick()
    End Sub

    ''' <summary>The one of the three lists on show.</summary>
    Public Function Lista(F As Form) As ListView
        Return {"LV_Maquinas", "LV_Diagnosticos", "LV_Mantenimientos"}.Select(Function(N) Campo(Of ListView)(F, N)).Single(Function(X) X.Visible)
    End Function

    ''' <summary>The rows of the list on show, each as its machine name and its third cell.</summary>
    Public Function Filas(F As Form) As String()
        Return Lista(F).Items.Cast(Of ListViewItem).Select(Function(I) I.SubItems(1).Text & "|" & I.SubItems(2).Text).ToArray()
    End Function

    Public Function Maquinas(F As Form) As String()
        Return Lista(F).Items.Cast(Of ListViewItem).Select(Function(I) I.SubItems(1).Text).ToArray()
    End Function

    Public Function Estado(F As Form) As String
        Return Campo(Of StatusBar)(F, "SB").Text
    End Function

End Module

''' <summary>
''' Answers in turn the modal windows (dialogs, message boxes) the code opens while it lives, from a
''' timer that runs inside their modal loops, so ShowDialog and MsgBox never wait for a user; one left
''' without an answer is cancelled. Keeps the text of each message box.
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

    Public ReadOnly Property Abiertas As Integer
        Get
            Return Vistas.Count
        End Get
    End Property

    Private Sub Reloj_Tick(sender As Object, e As EventArgs) Handles Reloj.Tick
        Dim F = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(X) X.Modal AndAlso X.Visible)
        If F Is Nothing OrElse Vistas.Contains(F) Then Return
        Vistas.Add(F)
        ' Mono's message box keeps its text here.
        Dim Texto = F.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If Texto IsNot Nothing Then Mensajes.Add(CStr(Texto.GetValue(F)))
        F.BeginInvoke(If(Respuestas.Count > 0, Respuestas.Dequeue(), Sub(X As Form) X.DialogResult = DialogResult.Cancel), F)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Reloj.Stop()
        Reloj.Dispose()
    End Sub

End Class
