' Passes every measurement operation unchanged to one shared MedicionBusiness instance, with no
' switch, checks or logic of its own. Each result, and each exception, therefore comes straight
' from the business layer.
Imports Dalnolix.MainTraq.Business
Imports Dalnolix.MainTraq.Entity

Public Class MedicionService

    ''' <summary>
    ''' Protected Shared, unlike the Private fields of the other services, so a derived class
    ''' reaches this same single instance.
    ''' </summary>
    Protected Shared mMedicionBusiness As New MedicionBusiness()

    Public Shared Sub DeleteMedicion(ByVal entity As Medicion)

        mMedicionBusiness.DeleteMedicion(entity)

    End Sub
    ''' <summary>
    ''' Takes one point and a date range. The overload below takes only a range and returns the
    ''' business layer's Integer result unchanged.
    ''' </summary>
    Public Shared Sub DeleteMedicion(ByVal Punto As Integer, ByVal Desde As Date, ByVal Hasta As Date)

        mMedicionBusiness.DeleteMedicion(Punto, Desde, Hasta)

    End Sub
    Public Shared Function DeleteMediciones(ByVal Desde As Date, ByVal Hasta As Date) As Integer

        Return mMedicionBusiness.DeleteMediciones(Desde, Hasta)

    End Function
    Public Shared Sub InsertMedicion(ByVal entity As Medicion)

        mMedicionBusiness.InsertMedicion(entity)

    End Sub
    Public Shared Sub UpdateMedicion(ByVal entity As Medicion)

        mMedicionBusiness.UpdateMedicion(entity)

    End Sub
    Public Shared Function GetMediciones(ByVal Punto As Integer, ByVal Desde As Date, ByVal Hasta As Date) As IList

        Return mMedicionBusiness.GetMediciones(Punto, Desde, Hasta)

    End Function

    ''' <summary>
    ''' PuntoService.EvaluarPunto grades each point against the measurement returned here and treats
    ''' Nothing as no reading.
    ''' </summary>
    Public Shared Function GetLastMedicion(ByVal Punto As Integer) As Medicion

        Return mMedicionBusiness.GetLastMedicion(Punto)

    End Function
    Public Shared Function GetFirstMedicion(ByVal Punto As Integer) As Medicion

        Return mMedicionBusiness.GetFirstMedicion(Punto)

    End Function
    Public Shared Function GetNextMediciones(ByVal Punto As Integer, ByVal Fecha As Date, ByVal Cantidad As Integer) As IList

        Return mMedicionBusiness.GetNextMediciones(Punto, Fecha, Cantidad)

    End Function
    Public Shared Function GetPreviusMediciones(ByVal Punto As Integer, ByVal Fecha As Date, ByVal Cantidad As Integer) As IList

        Return mMedicionBusiness.GetPreviusMediciones(Punto, Fecha, Cantidad)

    End Function
    Public Shared Function ExisteMedicion(ByVal entity As Medicion) As Boolean

        Return mMedicionBusiness.ExisteMedicion(entity)

    End Function

    Public Shared Function GetCantidadDeMediciones(ByVal Punto As Integer, ByVal Desde As System.DateTime, ByVal Hasta As System.DateTime) As Integer

        Return mMedicionBusiness.GetCantidadDeMediciones(Punto, Desde, Hasta)

    End Function

    Public Shared Function GetLastMedicionDeFecha(ByVal Punto As Integer, ByVal Fecha As System.DateTime) As Medicion

        Return mMedicionBusiness.GetLastMedicionDeFecha(Punto, Fecha)

    End Function

End Class
