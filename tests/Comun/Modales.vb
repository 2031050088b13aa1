Imports System.Reflection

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
