' Wraps one shared folder data-access object in a thin business layer. Lookups and child checks
' pass straight through. Deletes, inserts and updates turn a False result from the data layer into
' an exception with a Spanish user message. Inserts run ValidateNew first and full updates run
' Validate first; both are empty here and act as overridable hooks for a derived class.
Imports System.Collections
Imports System.Collections.Generic
Public Class CarpetaBusinessBase
    ''' <summary>
    ''' Shared, so every instance and every derived class uses the same data object, created once by
    ''' the shared constructor before first use.
    ''' </summary>
    Protected Shared mCarpetaData As Data.CarpetaData

    Shared Sub New()
        mCarpetaData = New Data.CarpetaData
    End Sub

    ''' <summary>
    ''' Empty hook; a derived class can override it to throw before UpdateCarpeta reaches the data
    ''' layer.
    ''' </summary>
    Public Overridable Sub Validate(ByVal entity As Entity.Carpeta)

    End Sub

    Public Overridable Sub ValidateNew(ByVal entity As Entity.Carpeta)

    End Sub
    Public Sub DeleteCarpeta(ByVal Carpeta As Integer)
        If Not mCarpetaData.DeleteCarpeta(Carpeta) Then
            Throw New Exception("No se encontró la Carpeta que desea borrar en la Base de Datos.")
        End If
    End Sub

    Public Function TieneMaquinasOCarpetasHijas(ByVal Carpeta As Integer) As Boolean
        Return mCarpetaData.MCHijos(Carpeta)
    End Function
    Public Function TieneMaquinasEnAlarmaOCarpetasHijas(ByVal Carpeta As Integer) As Boolean
        Return mCarpetaData.MEnAlarmaCHijos(Carpeta)
    End Function
    Public Function TieneRutasOCarpetasHijas(ByVal Carpeta As Integer) As Boolean
        Return mCarpetaData.RCHijos(Carpeta)
    End Function
    Public Function TieneRutasVencidasOCarpetasHijas(ByVal Carpeta As Integer) As Boolean
        Return mCarpetaData.RVencidasCHijos(Carpeta)
    End Function
    Public Function TieneRutasProxSemOCarpetasHijas(ByVal Carpeta As Integer) As Boolean
        Return mCarpetaData.RProxSemCHijos(Carpeta)
    End Function
    Public Function GetCarpeta(ByVal Carpeta As Integer) As Entity.Carpeta
        Return mCarpetaData.GetCarpeta(Carpeta)
    End Function
    Public Function GetCarpetas(ByVal Padre As Integer) As IList
        Return mCarpetaData.GetCarpetas(Padre)
    End Function
    Public Function GetRaiz() As IList
        Return mCarpetaData.GetRaiz()
    End Function
    ''' <summary>
    ''' ValidateNew runs first, so a throwing override stops the insert before anything is written.
    ''' A False from SetCarpeta becomes an exception whose message is split over two lines with CR
    ''' LF.
    ''' </summary>
    Public Sub InsertCarpeta(ByRef entity As Entity.Carpeta)
        ValidateNew(entity)
        If Not mCarpetaData.SetCarpeta(entity) Then
            Throw New Exception("No se pudo crear esta Carpeta, puede ser" & Chr(13) & Chr(10) & "que ya exista una con la misma configuración.")
        End If
    End Sub
    Public Sub UpdateCarpeta(ByVal entity As Entity.Carpeta)
        Me.Validate(entity)
        If Not mCarpetaData.UpdateCarpeta(entity) Then
            Throw New Exception("No se pudo actualizar esta Carpeta, puede ser" & Chr(13) & Chr(10) & "que ya exista una con la misma configuración.")
        End If
    End Sub
    ''' <summary>
    ''' Only the length is checked here, not Validate: a 50-character name passes and a 51-character
    ''' name throws. A Nothing name fails on Length with a NullReferenceException before the data
    ''' layer is called.
    ''' </summary>
    Public Sub UpdateCarpeta(ByVal Carpeta As Integer, ByVal Nombre As String)
        If Nombre.Length > 50 Then
            Throw New Exception("El tamaño del Nombre de la Carpeta no debe ser mayor a 50 caracteres.")
        End If
        If Not mCarpetaData.UpdateNombreDeCarpeta(Carpeta, Nombre) Then
            Throw New Exception("No se pudo actualizar el nombre de esta Carpeta, puede ser" & Chr(13) & Chr(10) & "que ya exista una con el mismo nombre.")
        End If
    End Sub
    Public Function GetCarpetasLivianas(ByVal CarpetaPadre As Integer) As IList
        Return mCarpetaData.GetCarpetasLivianas(CarpetaPadre)
    End Function
    Public Function GetCarpetasLivianasRaices() As IList
        Return mCarpetaData.GetCarpetasLivianasRaices()
    End Function

End Class
