Imports System.Threading

''' <summary>The program's working folder (CarpetaDeTrabajo), where the databases of a test are made.</summary>
Public Class Planta
    Inherits CarpetaDeTrabajo

    Public Function Archivo(Nombre As String) As String
        Return Path.Combine(Carpeta, Nombre)
    End Function
End Class

<CollectionDefinition("Planta")>
Public Class ColeccionPlanta
    Implements ICollectionFixture(Of Planta)
End Class

''' <summary>The steps on the dialogs of the export and the import, beside the common ones.</summary>
Partial Module Partes

    Public Function Hacer(Accion As Action(Of Form)) As Paso
        Return Accion
    End Function

    ''' <summary>The step that clicks a button of the window on top.</summary>
    Public Function Clic(Boton As String) As Action(Of Form)
        Return Sub(F) Clic(F, Boton)
    End Function

    ''' <summary>
    ''' On the progress window once the job's worker thread has ended: hands the text it ends with
    ''' to the test and presses a button (accept, or the error detail).
    ''' </summary>
    Public Function AlTerminar(Hilo As Func(Of Thread), Boton As String, Texto As Action(Of String)) As Paso
        Return New Paso With {
            .Cuando = Function(F) F.GetType().Name = "FormProgress" AndAlso Not Hilo().IsAlive,
            .Hacer = Sub(F)
                         Texto(Parte(Of Control)(F, "L_Descripcion").Text)
                         Parte(Of Button)(F, Boton).PerformClick()
                     End Sub}
    End Function

End Module
