' Deletes spectra, waveforms and files dated between two dates, and re-raises the file layer's
' progress event as OnBorrando so callers subscribe here only.
Imports Dalnolix.MainTraq.Data

Public Class EspFdo

    Public Class DatosBorrados
        Public EspectrosBorrados, FormasDeOndaBorradas As Integer
    End Class

    Public Shared Event OnBorrando(ByVal Porcentaje As Integer)
    Shared ser As SerializacionArchivos

    Public Shared Function Delete(ByVal Desde As Date, ByVal Hasta As Date) As DatosBorrados

        ' Removing before adding keeps a single subscription however often Delete runs, so each
        ' progress report is raised once.
        RemoveHandler SerializacionArchivos.BorrandoDatosDeFecha, AddressOf BorrandoDatosDeFecha
        AddHandler SerializacionArchivos.BorrandoDatosDeFecha, AddressOf BorrandoDatosDeFecha
        Dim res As New DatosBorrados
        ' The returned counts come only from the two services; DelFiles contributes none.
        res.EspectrosBorrados = EspectroService.DeleteEspectros(Desde, Hasta)
        res.FormasDeOndaBorradas = FormaDeOndaService.DeleteFormasDeOnda(Desde, Hasta)
        SerializacionArchivos.DelFiles(Desde, Hasta)
        Return res

    End Function

    Private Shared Sub BorrandoDatosDeFecha(ByVal Porcentaje As Integer)

        RaiseEvent OnBorrando(Porcentaje)

    End Sub

End Class
