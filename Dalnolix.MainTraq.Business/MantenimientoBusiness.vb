' Business layer for maintenance records. The base class forwards queries to one shared data
' object and converts False results from deletes, inserts and updates into exceptions with user
' messages. MantenimientoBusiness overrides the validation hooks so that inserts and both update
' paths reject bad titles and dates. ValidateNew is routed to Validate, so new and edited records
' obey the same rules, and rejected entities never reach the data layer because validation runs
' before each of those calls.
Imports System.Collections
Imports System.Collections.Generic
Public Class MantenimientoBusinessBase
    ''' <summary>
    ''' Shared across all instances and the derived class; created once in the shared constructor.
    ''' </summary>
    Protected Shared mMantenimientosData As Data.MantenimientosData

    Shared Sub New()
        mMantenimientosData = New Data.MantenimientosData
    End Sub

    Public Overridable Sub Validate(ByVal entity As Entity.Mantenimiento)

    End Sub

    Public Overridable Sub ValidateNew(ByVal entity As Entity.Mantenimiento)

    End Sub
    Public Sub DeleteMantenimiento(ByVal Mantenimiento As Integer)
        If Not mMantenimientosData.DeleteMantenimiento(Mantenimiento) Then
            Throw New Exception("No se encontró el Mantenimiento que desea borrar en la Base de Datos.")
        End If
    End Sub
    ''' <summary>
    ''' Unlike the single delete, this returns the data layer's integer directly and does not turn
    ''' any result into an exception.
    ''' </summary>
    Public Function DeleteMantenimientos(ByVal Desde As Date, ByVal Hasta As Date) As Integer
        Return mMantenimientosData.DeleteMantenimientos(Desde, Hasta)
    End Function
    Public Sub InsertMantenimiento(ByRef entity As Entity.Mantenimiento)
        ValidateNew(entity)
        If Not mMantenimientosData.SetMantenimiento(entity) Then
            Throw New Exception("No se pudo crear este Mantenimiento, puede ser" & Chr(13) & Chr(10) & "que ya exista uno con la misma configuración.")
        End If
    End Sub
    Public Sub UpdateMantenimiento(ByVal entity As Entity.Mantenimiento)
        Me.Validate(entity)
        If Not mMantenimientosData.UpdateMantenimiento(entity) Then
            Throw New Exception("No se pudo actualizar este Mantenimiento, puede ser" & Chr(13) & Chr(10) & "que ya exista uno con la misma configuración.")
        End If
    End Sub
    ''' <summary>
    ''' Same validation and error message as UpdateMantenimiento; only the data call differs, going
    ''' through the data layer's secondary-key update.
    ''' </summary>
    Public Sub UpdateMantenimientoPorClaveSecundaria(ByVal entity As Entity.Mantenimiento)
        Me.Validate(entity)
        If Not mMantenimientosData.UpdateMantenimientoPorClaveSecundaria(entity) Then
            Throw New Exception("No se pudo actualizar este Mantenimiento, puede ser" & Chr(13) & Chr(10) & "que ya exista uno con la misma configuración.")
        End If
    End Sub
    Public Function GetMantenimiento(ByVal Mantenimiento As Integer) As Entity.Mantenimiento
        Return mMantenimientosData.GetMantenimiento(Mantenimiento)
    End Function
    Public Function GetMantenimientos(ByVal Desde As Date, ByVal Hasta As Date) As IList
        Return mMantenimientosData.GetMantenimientos(Desde, Hasta)
    End Function
    Public Function GetMantenimientosDeMaquina(ByVal Maquina As Integer) As IList
        Return mMantenimientosData.GetMantenimientos(Maquina)
    End Function
    Public Function GetMantenimientosDeMaquina(ByVal Maquina As Integer, ByVal Desde As Date, ByVal Hasta As Date) As IList
        Return mMantenimientosData.GetMantenimientos(Maquina, Desde, Hasta)
    End Function
    ''' <summary>
    ''' Me.mMantenimientosData still resolves to the shared field; the Me qualifier does not make it
    ''' per instance.
    ''' </summary>
    Public Function GetIdMantenimientosDeMaquina(ByVal Maquina As Integer) As IList
        Return Me.mMantenimientosData.GetIdMantenimientosDeMaquina(Maquina)
    End Function
    Public Function HayMantenimientos(ByVal Maquina As Integer) As Boolean
        Return Me.mMantenimientosData.HayMantenimientos(Maquina)
    End Function
    Public Function ExisteMantenimiento(ByVal Maquina As Integer, ByVal Fecha As Date, ByVal Titulo As String) As Boolean
        Return Me.mMantenimientosData.ExisteMantenimiento(Maquina, Fecha, Titulo)
    End Function
    Public Function GetConsultaDeMantenimiento(ByVal Desde As Date, ByVal Hasta As Date) As IList
        Return Me.mMantenimientosData.GetConsultaDeMantenimiento(Desde, Hasta)
    End Function
    Public Function GetConsultaDeMantenimiento(ByVal NombreMaquina As String) As IList
        Return Me.mMantenimientosData.GetConsultaDeMantenimiento(NombreMaquina)
    End Function
    Public Function GetConsultaDeMantenimientoPorTexto(ByVal Texto As String) As IList
        Return Me.mMantenimientosData.GetConsultaDeMantenimientoPorTexto(Texto)
    End Function
End Class
Public Class MantenimientoBusiness
    Inherits MantenimientoBusinessBase

    ''' <summary>
    ''' A title over 50 characters throws at once with just that message. The later length branch
    ''' can therefore only add the empty-title message, which the date message can join.
    ''' </summary>
    Public Overrides Sub Validate(ByVal entity As Entity.Mantenimiento)
        If entity.Titulo.Length > 50 Then
            Throw New Exception("El tamaño del Título del Mantenimiento no debe ser mayor a 50 caracteres.")
        End If
        Dim HayError = False
        ' Starts as Nothing; appending to it yields just the appended text, so messages accumulate
        ' with a CR LF after each.
        Dim msjError As String
        If entity.Titulo.Length > 50 Then
            HayError = True
            msjError += ("El tamaño del Título del Mantenimiento no debe ser mayor a 50 caracteres." & Chr(13) & Chr(10))
        ElseIf entity.Titulo.Length = 0 Then
            HayError = True
            msjError += ("No se puede tener un Mantenimiento sin Titulo." & Chr(13) & Chr(10))
        End If
        ' Any date before 1 January 2005 is rejected; for example 31 December 2004 fails and 1
        ' January 2005 passes.
        If entity.Fecha < New Date(2005, 1, 1) Then
            HayError = True
            msjError += ("La fecha del Mantenimiento no es correcta." & Chr(13) & Chr(10))
        End If
        ' The collected messages are thrown together in one exception, so an empty title and a bad
        ' date are reported at once rather than one at a time.
        If HayError Then
            Throw New Exception(msjError)
        End If
    End Sub

    ''' <summary>
    ''' Routes inserts through the same rules as updates.
    ''' </summary>
    Public Overrides Sub ValidateNew(ByVal entity As Entity.Mantenimiento)
        Me.Validate(entity)
    End Sub

End Class
