' Business layer for measurement points. PuntoBusinessBase forwards lookups to one shared data
' object and turns False results from each delete and update into exceptions. PuntoBusiness
' validates name, date and alarm thresholds, with extra rules chosen by the runtime type of the
' entity. Full-entity inserts and updates, including the imported-point update, run validation
' first; the single-field updates for state, coordinate, route, name and RPM go straight to the
' data layer without it.
Imports System.Collections
Imports System.Collections.Generic
Public Class PuntoBusinessBase
    ''' <summary>
    ''' Shared, so every instance of both classes here uses the same data object from the shared
    ''' constructor.
    ''' </summary>
    Protected Shared mPuntoData As Data.PuntosData

    Shared Sub New()
        mPuntoData = New Data.PuntosData
    End Sub

    Public Overridable Sub Validate(ByVal entity As Entity.Punto)

    End Sub

    Public Overridable Sub ValidateNew(ByVal entity As Entity.Punto)

    End Sub
    Public Sub DeletePunto(ByVal Punto As Integer)
        If Not mPuntoData.DeletePunto(Punto) Then
            Throw New Exception("No se encontró el Punto que desea borrar en la Base de Datos.")
        End If
    End Sub
    Public Function GetPunto(ByVal Punto As Integer) As Entity.Punto
        Return mPuntoData.GetPunto(Punto)
    End Function
    Public Function GetPuntos(ByVal Estado As Entity.Enu.Estado) As IList
        Return mPuntoData.GetPuntos(Estado)
    End Function
    Public Function GetPuntosDeMaquina(ByVal Maquina As Integer) As IList
        Return mPuntoData.GetPuntosDeMaquina(Maquina)
    End Function
    Public Function GetPuntosDeRuta(ByVal Ruta As Integer) As IList
        Return mPuntoData.GetPuntosDeRuta(Ruta)
    End Function
    Public Function GetPuntosSinRuta(ByVal Maquina As Integer) As IList
        Return mPuntoData.GetPuntosSinRuta(Maquina)
    End Function
    Public Sub InsertPunto(ByRef entity As Entity.Punto)
        ValidateNew(entity)
        If Not mPuntoData.SetPunto(entity) Then
            Throw New Exception("No se pudo crear este Punto, puede ser" & Chr(13) & Chr(10) & "que ya exista uno con la misma configuración.")
        End If

    End Sub
    Public Sub UpdatePunto(ByVal entity As Entity.Punto)
        Me.Validate(entity)
        If Not mPuntoData.UpdatePunto(entity) Then
            Throw New Exception("No se pudo actualizar este Punto, puede ser" & Chr(13) & Chr(10) & "que ya exista uno con la misma configuración.")
        End If

    End Sub
    ''' <summary>
    ''' Overwrites the caller's Ruta and Secuencia with 1 before validating and saving. The passed
    ''' object itself is changed and keeps those values after the call, even if validation or the
    ''' update fails.
    ''' </summary>
    Public Sub UpdatePuntoImportado(ByVal entity As Entity.Punto)
        entity.Ruta = 1
        entity.Secuencia = 1
        Me.Validate(entity)
        If Not mPuntoData.UpdatePuntoImportados(entity) Then
            Throw New Exception("No se pudo actualizar este Punto, puede ser" & Chr(13) & Chr(10) & "que ya exista uno con la misma configuración.")
        End If

    End Sub

    Public Sub UpdatePunto(ByVal Punto As Integer, ByVal Estado As Entity.Enu.Estado)
        If Not mPuntoData.UpdatePunto(Punto, Estado) Then
            Throw New Exception("No se pudo actualizar el estado de este Punto.")
        End If

    End Sub
    Public Sub UpdateCoordenada(ByVal Punto As Integer, ByVal Coordenada As System.Drawing.PointF)
        If Not mPuntoData.UpdateCoordenadaDePunto(Punto, Coordenada) Then
            Throw New Exception("No se pudo actualizar la coordenada de este Punto.")
        End If
    End Sub

    ''' <summary>
    ''' Route and sequence travel together to the data layer; neither value is validated here.
    ''' </summary>
    Public Sub UpdateRutaDelPunto(ByVal Punto As Integer, ByVal Ruta As Integer, ByVal Secuencia As Integer)
        If Not mPuntoData.UpdateRutaDePunto(Punto, Ruta, Secuencia) Then
            Throw New Exception("No se pudo actualizar la ruta de este punto.")
        End If

    End Sub
    ''' <summary>
    ''' No length check here, unlike the 50-character rule that PuntoBusiness.Validate applies to
    ''' full updates.
    ''' </summary>
    Public Sub UpdateNombreDePunto(ByVal Punto As Integer, ByVal Nombre As String)
        If Not mPuntoData.UpdateNombreDePunto(Punto, Nombre) Then
            Throw New Exception("No se pudo actualizar el nombre de este punto.")
        End If
    End Sub
    Public Sub UpdateRpmDePunto(ByVal Punto As Integer, ByVal Rpm As Single)
        If Not mPuntoData.UpdateRpmDePunto(Punto, Rpm) Then
            Throw New Exception("No se pudo actualizar la RPM este punto.")
        End If
    End Sub
    ''' <summary>
    ''' ExistePunto is ByRef and comes back set by the data layer along with the returned id.
    ''' </summary>
    Public Function GetIDPunto(ByVal P As Entity.Punto, ByRef ExistePunto As Boolean) As Integer
        Return Me.mPuntoData.GetIdPunto(P, ExistePunto)
    End Function
    Public Function GetIdPuntosDeMaquina(ByVal Maquina As Integer) As IList
        Return mPuntoData.GetIDPuntosDeMaquina(Maquina)
    End Function
    Public Function GetPuntosLivianos(ByVal Maquina As Integer) As IList
        Return Me.mPuntoData.GetPuntosLivianos(Maquina)
    End Function
    Public Function GetPuntosLivianosDeRuta(ByVal Ruta As Integer) As IList
        Return Me.mPuntoData.GetPuntosLivianosDeRuta(Ruta)
    End Function
End Class

Public Class PuntoBusiness
    Inherits PuntoBusinessBase

    Public Overrides Sub Validate(ByVal entity As Entity.Punto)

        Dim HayError = False
        Dim msjError As String

        ' The name and date checks run in sequence, and each failure appends its own line instead
        ' of stopping the method.
        If entity.Nombre.Length > 50 Then
            HayError = True
            msjError += ("El tamaño del Nombre del Punto no debe ser mayor a 50 caracteres." & Chr(13) & Chr(10))
        End If

        If entity.Nombre.Length = 0 Then
            HayError = True
            msjError += ("No se puede tener un Punto sin Nombre." & Chr(13) & Chr(10))
        End If

        ' Date.MinValue, the default Date, is let through; any other date before 1 January 2005 is
        ' rejected. For example, an unset date passes and 15 March 2004 fails.
        If (entity.Fecha <> Date.MinValue) And (entity.Fecha < New Date(2005, 1, 1)) Then
            HayError = True
            msjError += ("La fecha de ultima medicion del punto no es correcta." & Chr(13) & Chr(10))
        End If

        ' Threshold rules depend on the runtime type; an entity that is neither PuntoDeVibracion
        ' nor PuntoDeCorriente gets only the name and date checks.
        If TypeOf entity Is Entity.PuntoDeVibracion Then

            Dim PuntoV As Entity.PuntoDeVibracion
            PuntoV = CType(entity, Entity.PuntoDeVibracion)

            ' Comparison binds tighter than And, so each test reads flag And (threshold < 0),
            ' pairing the alarm and danger levels with the same flag. A threshold of exactly 0
            ' makes the right side False and passes.
            If PuntoV.Aceleracion And PuntoV.AceleracionHigh < 0 Then
                HayError = True
                msjError += ("El nivel de alarma de aceleracion debe ser mayor a cero." & Chr(13) & Chr(10))
            End If
            If PuntoV.Aceleracion And PuntoV.AceleracionHighHigh < 0 Then
                HayError = True
                msjError += ("El nivel de peligro de aceleracion debe ser mayor a cero." & Chr(13) & Chr(10))
            End If
            If PuntoV.Velocidad And PuntoV.VelocidadHigh < 0 Then
                HayError = True
                msjError += ("El nivel de alarma de velocidad debe ser mayor a cero." & Chr(13) & Chr(10))
            End If
            If PuntoV.Velocidad And PuntoV.VelocidadHighHigh < 0 Then
                HayError = True
                msjError += ("El nivel de peligro de velocidad debe ser mayor a cero." & Chr(13) & Chr(10))
            End If
            If PuntoV.Desplazamiento And PuntoV.DesplazamientoHigh < 0 Then
                HayError = True
                msjError += ("El nivel de alarma de desplazamiento debe ser mayor a cero." & Chr(13) & Chr(10))
            End If
            If PuntoV.Desplazamiento And PuntoV.DesplazamientoHighHigh < 0 Then
                HayError = True
                msjError += ("El nivel de peligro de desplazamiento debe ser mayor a cero." & Chr(13) & Chr(10))
            End If
            If PuntoV.Envolvente And PuntoV.EnvolventeHigh < 0 Then
                HayError = True
                msjError += ("El nivel de alarma de envolvente debe ser mayor a cero." & Chr(13) & Chr(10))
            End If
            If PuntoV.Envolvente And PuntoV.EnvolventeHighHigh < 0 Then
                HayError = True
                msjError += ("El nivel de peligro de envolvente debe ser mayor a cero." & Chr(13) & Chr(10))
            End If
        End If

        ' Current thresholds have no enabling flag, so both levels are checked whenever the entity
        ' is a PuntoDeCorriente; a value of 0 passes and any negative fails.
        If TypeOf entity Is Entity.PuntoDeCorriente Then
            Dim PuntoC As Entity.PuntoDeCorriente
            PuntoC = CType(entity, Entity.PuntoDeCorriente)
            If PuntoC.CorrienteHigh < 0 Then
                HayError = True
                msjError += ("El nivel de alarma de corriente debe ser mayor a cero." & Chr(13) & Chr(10))
            End If
            If PuntoC.CorrienteHighHigh < 0 Then
                HayError = True
                msjError += ("El nivel de peligro de corriente debe ser mayor a cero." & Chr(13) & Chr(10))
            End If
        End If
        ' One exception carries every message collected above, one per line.
        If HayError Then
            Throw New Exception(msjError)
        End If

    End Sub

    ''' <summary>
    ''' New points get the same checks as edited ones.
    ''' </summary>
    Public Overrides Sub ValidateNew(ByVal entity As Entity.Punto)
        Me.Validate(entity)
    End Sub

End Class
