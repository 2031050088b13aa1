' Opens a FormConsultas window modally after handing it the given licence text.
Imports System.Data.SqlClient
Imports Dalnolix.MAINTraq.Fallas
Imports MAINTraq.Service
Imports MAINTraq.Entity

Public Class Consultas

    Public Shared Sub Mostrar(ByVal TextoLicencia As String)
        Dim F As New FormConsultas
        F.TextoLicencia = TextoLicencia
        ' ShowDialog blocks, so Mostrar returns only once the form is closed.
        F.ShowDialog()
    End Sub


End Class
