Imports Dalnolix.MAINTraq.Fallas.Service
Imports Dalnolix.MAINTraq.Rodamientos.Service

''' <summary>
''' The program's working folder (CarpetaDeTrabajo) with the machine database "Planta" open and the
''' fault and bearing databases copied from their templates.
''' </summary>
Public Class Planta
    Inherits CarpetaDeTrabajo

    Public Sub New()
        MyBase.New("MAINTraq-Fallas.mdb", "MAINTraq-Rodamientos.mdb")
        ' Where the machine dialog looks for pictures (MyPictures, which Mono takes from this variable).
        Environment.SetEnvironmentVariable("XDG_PICTURES_DIR", Carpeta)
        Abrir()
    End Sub

    Public Shared Function NuevaMaquina(Nombre As String) As Maquina
        Dim C = NuevaCarpeta("Área " & Nombre)
        Dim M As New Maquina With {.Carpeta = C.IdCarpeta, .Nombre = Nombre, .Rpm = 1500, .RpmMaxima = -1, .RpmMinima = -1,
            .Potencia = 100, .Fundacion = Enu.Fundacion.Rigida, .Criticidad = Enu.Criticidad.Media}
        MaquinaService.InsertMaquina(M)
        Return M
    End Function

    Public Overrides Sub Dispose()
        RodamientoDBService.CloseDataBase()
        FallasDBService.CloseDataBase()
        MyBase.Dispose()
    End Sub
End Class

<CollectionDefinition("Planta")>
Public Class ColeccionPlanta
    Implements ICollectionFixture(Of Planta)
End Class

''' <summary>What a test does on a dialog of this part, beside the common steps.</summary>
Partial Module Partes

    ''' <summary>Brings a tab page to the front, as a user does before using its controls.</summary>
    Public Sub Pestaña(Objeto As Object, Pestañas As String, Pagina As String)
        Parte(Of TabControl)(Objeto, Pestañas).SelectedTab = Parte(Of TabPage)(Objeto, Pagina)
    End Sub

    Public Sub MoverA(C As Control, X As Integer, Y As Integer)
        Invocar(C, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, X, Y, 0))
    End Sub

End Module
