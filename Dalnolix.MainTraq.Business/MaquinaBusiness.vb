' Business layer for machines. MaquinaBusinessBase forwards reads, image handling and filtered
' queries to one shared data object and converts False results from deletes, moves and updates
' into exceptions. MaquinaBusiness supplies the validation that InsertMaquina and the full-entity
' UpdateMaquina run first. The narrower UpdateMaquina overloads for name, RPM and folder skip
' Validate; only the name overload repeats a rule, the 20-character limit. Image set and delete
' return the data layer's Boolean to the caller instead of throwing.
Imports System.Collections
Imports System.Collections.Generic
Public Class MaquinaBusinessBase
    ''' <summary>
    ''' Shared by all instances, so both classes here work on one data object created by the shared
    ''' constructor.
    ''' </summary>
    Protected Shared mMaquinaData As Data.MaquinasData

    Shared Sub New()
        mMaquinaData = New Data.MaquinasData
    End Sub

    Public Overridable Sub Validate(ByVal entity As Entity.Maquina)

    End Sub

    Public Overridable Sub ValidateNew(ByVal entity As Entity.Maquina)

    End Sub
    Public Sub DeleteMaquina(ByVal Maquina As Integer)
        If Not mMaquinaData.DeleteMaquina(Maquina) Then
            Throw New Exception("No se encontró la Máquina que desea borrar en la Base de Datos.")
        End If
    End Sub
    ''' <summary>
    ''' A False result for the whole folder becomes one exception; no per-machine result is
    ''' reported.
    ''' </summary>
    Public Sub DeleteMaquinas(ByVal Carpeta As Integer)
        If Not mMaquinaData.DeleteMaquinas(Carpeta) Then
            Throw New Exception("No se pudo borrar todas las Maquinas de esta Carpeta.")
        End If
    End Sub
    Public Function GetMaquina(ByVal Maquina As Integer) As Entity.Maquina
        Return mMaquinaData.GetMaquina(Maquina)
    End Function
    Public Function GetMaquinasDeCarpeta(ByVal Carpeta As Integer) As IList
        Return mMaquinaData.GetMaquinasDeCarpeta(Carpeta)
    End Function
    Public Function GetMaquinasDeRuta(ByVal Ruta As Integer) As IList
        Return mMaquinaData.GetMaquinasDeRuta(Ruta)
    End Function
    Public Function GetMaquinasEnAlarma(ByVal Carpeta As Integer) As IList
        Return mMaquinaData.GetMaquinasEnAlarma(Carpeta)
    End Function
    Public Sub InsertMaquina(ByRef entity As Entity.Maquina)
        ValidateNew(entity)
        If Not mMaquinaData.SetMaquina(entity) Then
            Throw New Exception("No se pudo crear esta Máquina, puede ser" & Chr(13) & Chr(10) & "que ya exista una con la misma configuración.")
        End If
    End Sub
    Public Sub UpdateMaquina(ByVal entity As Entity.Maquina)
        Me.Validate(entity)
        If Not mMaquinaData.UpdateMaquina(entity) Then
            Throw New Exception("No se pudo actualizar esta Máquina, puede ser" & Chr(13) & Chr(10) & "que ya exista una con la misma configuración.")
        End If
    End Sub
    ''' <summary>
    ''' Checks only the name length, matching the limit in MaquinaBusiness.Validate: 20 characters
    ''' pass and 21 throw before the data call.
    ''' </summary>
    Public Sub UpdateMaquina(ByVal Maquina As Integer, ByVal Nombre As String)
        If Nombre.Length > 20 Then
            Throw New Exception("El tamaño del Nombre de la Máquina no debe ser mayor a 20 caracteres.")
        End If
        If Not mMaquinaData.UpdateNombreDeMaquina(Maquina, Nombre) Then
            Throw New Exception("No se pudo actualizar el nombre de esta Máquina.")
        End If
    End Sub
    ''' <summary>
    ''' IncluirPuntos is passed straight to the data layer together with the new RPM; this layer
    ''' applies no range check to Rpm.
    ''' </summary>
    Public Sub UpdateMaquina(ByVal Maquina As Integer, ByVal Rpm As Single, ByVal IncluirPuntos As Boolean)
        If Not mMaquinaData.UpdateRPMDeMaquina(Maquina, Rpm, IncluirPuntos) Then
            Throw New Exception("No se pudo actualizar las RPM de esta Máquina.")
        End If
    End Sub
    Public Sub UpdateMaquina(ByVal Maquina As Integer, ByVal Carpeta As Integer)
        If Not mMaquinaData.UpdateCarpetaDeMaquina(Maquina, Carpeta) Then
            Throw New Exception("No se pudo mover esta Máquina.")
        End If
    End Sub
    Public Function GetImagenDeMaquina(ByVal Maquina As Integer) As System.Drawing.Image
        Return mMaquinaData.GetImagenDeMaquina(Maquina)
    End Function
    ''' <summary>
    ''' Returns the data layer's Boolean instead of throwing, so the caller must check it.
    ''' </summary>
    Public Function SetImagenDeMaquina(ByVal Maquina As Integer, ByVal Imagen As System.Drawing.Image) As Boolean
        Return Me.mMaquinaData.SetImagenMaquina(Maquina, Imagen)
    End Function
    Public Function DeleteImagenDeMaquina(ByVal Maquina As Integer) As Boolean
        Return Me.mMaquinaData.DeleteImagenDeMaquina(Maquina)
    End Function
    ''' <summary>
    ''' ExisteMaquina is ByRef and comes back filled by the data layer alongside the returned id.
    ''' </summary>
    Public Function GetIdMaquina(ByVal Nombre As String, ByVal Carpeta As Integer, ByRef ExisteMaquina As Boolean) As Integer
        Return Me.mMaquinaData.GetIdMaquina(Nombre, Carpeta, ExisteMaquina)
    End Function
    Public Function GetIdMaquinasDeCarpeta(ByVal Carpeta As Integer) As IList
        Return mMaquinaData.GetIdMaquinasDeCarpeta(Carpeta)
    End Function
    Public Function GetFechasUltimasMediciones(ByVal Cantidad As Integer, ByVal Maquina As Integer) As IList
        Return (Me.mMaquinaData.GetFechasUltimasMediciones(Cantidad, Maquina))
    End Function
    ''' <summary>
    ''' Each Por flag is forwarded with its value; this layer does not check Desde against Hasta or
    ''' combine the filters itself.
    ''' </summary>
    Public Function GetConsultaDeMaquinas(ByVal PorFechaMedicion As Boolean, ByVal Desde As Date, ByVal Hasta As Date, ByVal PorEstado As Boolean, ByVal Estado As Entity.Enu.Estado, ByVal PorDiagnostico As Boolean, ByVal Diagnostico As Entity.Enu.DiagnosticoDeMaquina) As IList
        Return mMaquinaData.GetConsultaDeMaquinas(PorFechaMedicion, Desde, Hasta, PorEstado, Estado, PorDiagnostico, Diagnostico)
    End Function
    Public Function GetConsultaDeMaquinasEnAlarma() As IList
        Return mMaquinaData.GetConsultaDeMaquinasEnAlarma()
    End Function
    Public Function GetConsultaDeMaquinasNuncaMedidas() As IList
        Return mMaquinaData.GetConsultaDeMaquinasNuncaMedidas()
    End Function
    Public Function GetMaquinasLivianas(ByVal Carpeta As Integer) As IList
        Return Me.mMaquinaData.GetMaquinasLivianas(Carpeta)
    End Function
    Public Function GetMaquinasLivianasEnAlarma() As IList
        Return Me.mMaquinaData.GetMaquinasLivianasEnAlarma()
    End Function
    Public Function GetMaquinasLivianasSinDiagnosticar() As IList
        Return Me.mMaquinaData.GetMaquinasLivianasSinDiagnosticar()
    End Function
    Public Function GetMaquinasLivianasObservadas() As IList
        Return Me.mMaquinaData.GetMaquinasLivianasObservadas()
    End Function
    Public Function GetMaquinasLivianasMedidasRecientemente(ByVal Desde As Date) As IList
        Return Me.mMaquinaData.GetMaquinasLivianasMedidasRecientemente(Desde)
    End Function
End Class

Public Class MaquinaBusiness
    Inherits MaquinaBusinessBase

    ''' <summary>
    ''' Collects every failed rule into one message instead of stopping at the first, then throws
    ''' once at the end.
    ''' </summary>
    Public Overrides Sub Validate(ByVal entity As Entity.Maquina)

        Dim HayError = False
        ' Starts as Nothing; each appended message ends with CR LF, so the thrown text lists one
        ' problem per line.
        Dim msjError As String

        If entity.Nombre.Length > 20 Then
            HayError = True
            msjError += ("El tamaño del Nombre de la Máquina no debe ser mayor a 20 caracteres." & Chr(13) & Chr(10))
        End If

        ' This check and the one above are separate Ifs but cannot both fire, since a name longer
        ' than 20 characters is not empty. A Nothing name already throws a NullReferenceException
        ' at Length above.
        If entity.Nombre.Length = 0 Then
            HayError = True
            msjError += ("No se puede tener una Máquina sin Nombre." & Chr(13) & Chr(10))
        End If

        ' RPM bounds are checked only when RpmVariable is set, requiring RpmMinima <= Rpm <=
        ' RpmMaxima. For example, minimum 900, nominal 1500 and maximum 1800 passes, while a
        ' nominal 2000 with maximum 1800 adds the second message. Equal values pass because both
        ' tests use a strict greater-than.
        If entity.RpmVariable Then

            If entity.RpmMinima > entity.Rpm Then
                HayError = True
                msjError += ("La Rpm Mínima de la Máquina debe ser menor o igual a la Rpm Nominal." & Chr(13) & Chr(10))
            End If

            If entity.Rpm > entity.RpmMaxima Then
                HayError = True
                msjError += ("La Rpm Nominal de la Máquina debe ser menor o igual a la Rpm Máxima." & Chr(13) & Chr(10))
            End If
        End If
        If HayError Then
            Throw New Exception(msjError)
        End If

    End Sub

    ''' <summary>
    ''' New machines get exactly the same checks as edited ones.
    ''' </summary>
    Public Overrides Sub ValidateNew(ByVal entity As Entity.Maquina)
        Me.Validate(entity)
    End Sub

End Class
