' Business layer for measurements at a point. The base class forwards navigation queries (first,
' last, next, previous, by range, by date) to one shared data object and turns False results from
' delete, insert and update into exceptions. MedicionBusiness adds the date and sign checks that
' InsertMedicion and UpdateMedicion run first.
Imports System.Collections
Imports System.Collections.Generic
Public Class MedicionBusinessBase
    ''' <summary>
    ''' Shared across all instances and the derived class.
    ''' </summary>
    Protected Shared mMedicionesData As Data.MedicionesData

    Shared Sub New()
        mMedicionesData = New Data.MedicionesData
    End Sub

    Public Overridable Sub Validate(ByVal entity As Entity.Medicion)
    End Sub

    Public Overridable Sub ValidateNew(ByVal entity As Entity.Medicion)

    End Sub
    ''' <summary>
    ''' Deletion is keyed by the whole entity here, unlike the id-based deletes elsewhere; a False
    ''' result throws.
    ''' </summary>
    Public Sub DeleteMedicion(ByVal entity As Entity.Medicion)
        If Not mMedicionesData.DeleteMedicion(entity) Then
            Throw New Exception("No se encontró la Medición que desea borrar en la Base de Datos.")
        End If
    End Sub
    ''' <summary>
    ''' A False from the range delete throws a single exception for the whole range.
    ''' </summary>
    Public Sub DeleteMedicion(ByVal Punto As Integer, ByVal Desde As Date, ByVal Hasta As Date)
        If Not mMedicionesData.DeleteMedicion(Punto, Desde, Hasta) Then
            Throw New Exception("No se encontró alguna de las Mediciones que desea borrar en la Base de Datos.")
        End If
    End Sub
    ''' <summary>
    ''' Returns the data layer's integer result unchanged and does not convert it into an exception,
    ''' unlike the two DeleteMedicion overloads.
    ''' </summary>
    Public Function DeleteMediciones(ByVal Desde As Date, ByVal Hasta As Date) As Integer
        Return mMedicionesData.DeleteMediciones(Desde, Hasta)
    End Function
    Public Function GetLastMedicion(ByVal Punto As Integer) As Entity.Medicion
        Return mMedicionesData.GetLastMedicion(Punto)
    End Function
    Public Function GetFirstMedicion(ByVal Punto As Integer) As Entity.Medicion
        Return mMedicionesData.GetFirstMedicion(Punto)
    End Function
    Public Function GetNextMediciones(ByVal Punto As Integer, ByVal Fecha As Date, ByVal Cantidad As Integer) As IList
        Return mMedicionesData.GetNextMediciones(Punto, Fecha, Cantidad)
    End Function
    Public Function GetPreviusMediciones(ByVal Punto As Integer, ByVal Fecha As Date, ByVal Cantidad As Integer) As IList
        Return mMedicionesData.GetPreviusMediciones(Punto, Fecha, Cantidad)
    End Function
    Public Function GetMediciones(ByVal Punto As Integer, ByVal Desde As Date, ByVal Hasta As Date) As IList
        Return mMedicionesData.GetMediciones(Punto, Desde, Hasta)
    End Function
    Public Function ExisteMedicion(ByVal entity As Entity.Medicion) As Boolean
        Return mMedicionesData.ExisteMedicion(entity)
    End Function
    ''' <summary>
    ''' Takes the entity ByVal, unlike the other entity inserts in this layer. ValidateNew runs
    ''' before SetMedicion, so a rejected measurement is never written.
    ''' </summary>
    Public Sub InsertMedicion(ByVal entity As Entity.Medicion)
        ValidateNew(entity)
        If Not mMedicionesData.SetMedicion(entity) Then
            Throw New Exception("No se pudo agregar esta Medición.")
        End If
    End Sub
    Public Sub UpdateMedicion(ByVal entity As Entity.Medicion)
        Me.Validate(entity)
        If Not mMedicionesData.UpdateMedicion(entity) Then
            Throw New Exception("No se pudo actualizar esta Medición.")
        End If
    End Sub
    Public Function GetCantidadDeMediciones(ByVal Punto As Integer, ByVal Desde As Date, ByVal Hasta As Date) As Integer
        Return Me.mMedicionesData.GetCantidadDeMediciones(Punto, Desde, Hasta)
    End Function
    Public Function GetLastMedicionDeFecha(ByVal Punto As Integer, ByVal Fecha As Date) As Entity.Medicion
        Return Me.mMedicionesData.GetLastMedicionDeFecha(Punto, Fecha)
    End Function
End Class

Public Class MedicionBusiness
    Inherits MedicionBusinessBase

    Public Overrides Sub Validate(ByVal entity As Entity.Medicion)

        Dim HayError = False
        Dim msjError As String

        ' Rejects any measurement dated before 1 January 2005, including the default Date value.
        ' No Date.MinValue exemption is made here, unlike the point and route checks.
        If entity.Fecha < New Date(2005, 1, 1) Then
            HayError = True
            msjError += ("La fecha de ultima medicion del punto no es correcta." & Chr(13) & Chr(10))
        End If

        ' Each magnitude accepts -1 and any value of zero or more; any other negative is rejected.
        ' For example, -1 passes, -0.5 fails and adds this message, and 0 passes. The test uses
        ' non-short-circuit And, so both sides are evaluated.
        If entity.Aceleracion <> -1 And entity.Aceleracion < 0 Then
            HayError = True
            msjError += ("La medicion de aceleracion no puede ser negativa." & Chr(13) & Chr(10))
        End If
        If entity.Corriente <> -1 And entity.Corriente < 0 Then
            HayError = True
            msjError += ("La medicion de corriente no puede ser negativa." & Chr(13) & Chr(10))
        End If
        If entity.Desplazamiento <> -1 And entity.Desplazamiento < 0 Then
            HayError = True
            msjError += ("La medicion de desplazamiento no puede ser negativa." & Chr(13) & Chr(10))
        End If
        If entity.Envolvente <> -1 And entity.Envolvente < 0 Then
            HayError = True
            msjError += ("La medicion de envolvente no puede ser negativa." & Chr(13) & Chr(10))
        End If
        If entity.Velocidad <> -1 And entity.Velocidad < 0 Then
            HayError = True
            msjError += ("La medicion de velocidad no puede ser negativa." & Chr(13) & Chr(10))
        End If
        ' Each failed rule contributes its own CR LF-terminated line to the single thrown message.
        If HayError Then
            Throw New Exception(msjError)
        End If

    End Sub

    Public Overrides Sub ValidateNew(ByVal entity As Entity.Medicion)
        Me.Validate(entity)
    End Sub

End Class
