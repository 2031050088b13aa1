' Business layer for routes. RutaBusinessBase passes counts, dates and lists through from one
' shared data object and turns False results from deletes, inserts and updates into exceptions.
' RutaBusiness supplies the name and inspection-date checks that InsertRuta and UpdateRuta run
' before calling the data layer.
Imports System.Collections
Imports System.Collections.Generic
Public Class RutaBusinessBase
    ''' <summary>
    ''' Shared by all instances, created once in the shared constructor.
    ''' </summary>
    Protected Shared mRutaData As Data.RutasData

    Shared Sub New()
        mRutaData = New Data.RutasData
    End Sub

    Public Overridable Sub Validate(ByVal entity As Entity.Ruta)

    End Sub

    Public Overridable Sub ValidateNew(ByVal entity As Entity.Ruta)

    End Sub
    Public Sub DeleteRuta(ByVal Ruta As Integer)
        If Not mRutaData.DeleteRuta(Ruta) Then
            Throw New Exception("No se encontró la Ruta que desea borrar en la Base de Datos.")
        End If
    End Sub
    ''' <summary>
    ''' Removes the folder's routes in one data call; a False result throws a single exception for
    ''' the whole folder.
    ''' </summary>
    Public Sub DeleteRutas(ByVal Carpeta As Integer)
        If Not mRutaData.DeleteRutas(Carpeta) Then
            Throw New Exception("No se pudo borrar todas las Rutas de esta Carpeta.")
        End If
    End Sub
    ''' <summary>
    ''' This and the following aggregate reads return the data layer's value unchanged; this layer
    ''' adds no defaulting or checks.
    ''' </summary>
    Public Function GetMaxFechaDeRuta(ByVal Ruta As Integer) As Date
        Return mRutaData.GetMaxFechaDeRuta(Ruta)
    End Function
    Public Function GetCantidadDeAnalisis(ByVal Ruta As Integer) As Integer
        Return mRutaData.GetCantidadDeAnalisis(Ruta)
    End Function
    Public Function GetCantidadDeMaquinas(ByVal Ruta As Integer) As Integer
        Return mRutaData.GetCantidadDeMaquinas(Ruta)
    End Function
    Public Function GetCantidadDePuntos(ByVal Ruta As Integer) As Integer
        Return mRutaData.GetCantidadDePuntos(Ruta)
    End Function
    Public Function GetEspacioDeAnalisis(ByVal Ruta As Integer) As Integer
        Return mRutaData.GetEspacioDeAnalisis(Ruta)
    End Function
    Public Function GetRuta(ByVal Ruta As Integer) As Entity.Ruta
        Return mRutaData.GetRuta(Ruta)
    End Function
    Public Function GetRutasDeCarpeta(ByVal Carpeta As Integer) As IList
        Return mRutaData.GetRutasDeCarpeta(Carpeta)
    End Function
    Public Function GetRutasDeMaquina(ByVal Maquina As Integer) As IList
        Return mRutaData.GetRutasDeMaquina(Maquina)
    End Function
    Public Function GetRutasVencidas(ByVal Fecha As Date) As IList
        Return mRutaData.GetRutasVencidas(Fecha)
    End Function
    Public Function GetRutasEntreFechas(ByVal Desde As Date, ByVal Hasta As Date) As IList
        Return mRutaData.GetRutasEntreFechas(Desde, Hasta)
    End Function
    ''' <summary>
    ''' ValidateNew is overridable, so on a RutaBusiness instance it runs the derived name and date
    ''' rules; on a plain RutaBusinessBase it does nothing.
    ''' </summary>
    Public Sub InsertRuta(ByRef entity As Entity.Ruta)
        ValidateNew(entity)
        If Not mRutaData.SetRuta(entity) Then
            Throw New Exception("No se pudo crear esta Ruta, puede ser" & Chr(13) & Chr(10) & "que ya exista una con la misma configuración.")
        End If
    End Sub
    Public Sub UpdateRuta(ByVal entity As Entity.Ruta)
        Me.Validate(entity)
        If Not mRutaData.UpdateRuta(entity) Then
            Throw New Exception("No se pudo actualizar esta Ruta, puede ser" & Chr(13) & Chr(10) & "que ya exista una con la misma configuración.")
        End If
    End Sub
End Class

Public Class RutaBusiness
    Inherits RutaBusinessBase

    Public Overrides Sub Validate(ByVal entity As Entity.Ruta)

        Dim HayError = False
        Dim msjError As String

        ' This check and the empty-name check cannot both fail, since a name over 50 characters is
        ' not empty; either adds its own line to the message.
        If entity.Nombre.Length > 50 Then
            HayError = True
            msjError += ("El tamaño del Nombre de la Ruta no debe ser mayor a 50 caracteres." & Chr(13) & Chr(10))
        End If

        If entity.Nombre.Length = 0 Then
            HayError = True
            msjError += ("No se puede tener una Ruta sin Nombre." & Chr(13) & Chr(10))
        End If

        ' An unset date equal to Date.MinValue passes; other dates before 1 January 2005 fail. So
        ' 1 January 2005 passes and 31 December 2004 fails.
        If (entity.UltimaInspeccion <> Date.MinValue) And (entity.UltimaInspeccion < New Date(2005, 1, 1)) Then
            HayError = True
            msjError += ("La fecha de ultima inspección no es correcta." & Chr(13) & Chr(10))
        End If

        ' Throws once with all collected messages; nothing is thrown when every rule passed.
        If HayError Then
            Throw New Exception(msjError)
        End If

    End Sub

    Public Overrides Sub ValidateNew(ByVal entity As Entity.Ruta)
        Me.Validate(entity)
    End Sub

End Class
