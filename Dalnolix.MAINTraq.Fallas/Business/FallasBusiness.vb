' Enforces the rules for a Falla record before handing it to FallasData, and passes reads,
' deletes, clears and updates straight through. Validate collects every broken length rule into
' one message and throws a single exception. ValidateNew is the hook that Insert calls, and Insert
' turns a refused write into an exception. All instances share one FallasData, which runs on the
' connection opened through FallasDBBusiness.SelectDataBase, so that call must succeed before any
' method here touches the table.
Imports Dalnolix.MAINTraq.Fallas.Entity
Imports Dalnolix.MAINTraq.Fallas.Data


Namespace Business

    Public Class FallasBusiness

        '///////////////////////////////////////////////////////////////////
        ' Members
        '///////////////////////////////////////////////////////////////////
        ' private 
        Protected Shared mFallaData As New FallasData

        '///////////////////////////////////////////////////////////////////
        ' Methods
        '///////////////////////////////////////////////////////////////////
        ' public 
        Public Overridable Sub Validate(ByVal entity As Falla)
            Dim Invalido As Boolean = False
            ' Starts as Nothing, and VB string concatenation treats Nothing as empty, so the first
            ' appended message gets no prefix.
            Dim Msj As String

            ' Both Falla and Codigo must be non-Nothing, since their Length is read directly; an
            ' empty Codigo with a 101-character Falla reports two messages in one exception.
            If entity.Falla.Length > 100 Then
                Invalido = True
                Msj += "El tamaño de la Falla no debe ser mayor a 100 caracteres." + vbCrLf
            End If

            If entity.Falla.Length = 0 Then
                Invalido = True
                Msj += "No se puede tener una Falla sin texto." + vbCrLf
            End If

            If entity.Codigo.Length > 5 Then
                Invalido = True
                Msj += "El tamaño del Código no debe ser mayor a 5 caracteres." + vbCrLf
            End If

            If entity.Codigo.Length = 0 Then
                Invalido = True
                Msj += "No se puede tener una Falla sin código." + vbCrLf
            End If


            If Invalido Then
                Throw New Exception(Msj)
            End If
            ' Sobreescribe este método para validar por cada regla especifica
        End Sub

        Public Overridable Sub ValidateNew(ByVal entity As Falla)
            Validate(entity)
            ' Indica la validación para una nueva Falla
        End Sub

        Public Function GetFallas() As IList

            Return mFallaData.GetFallas()

        End Function
        Public Function GetFalla(ByVal Codigo As String) As Falla

            Return mFallaData.GetFalla(Codigo)

        End Function
        Public Function Delete(ByVal Codigo As String) As Boolean

            Return mFallaData.Delete(Codigo)

        End Function
        Public Function Clear() As Integer

            Return mFallaData.Clear()

        End Function

        Public Function Insert(ByVal F As Falla) As Boolean

            ValidateNew(F)

            ' A False from the data layer becomes an exception, so callers get a message; a Falla
            ' created returns True.
            If Not mFallaData.Insert(F) Then
                Throw New Exception("No se pudo crear esta Falla, puede ser" + ControlChars.CrLf + "que ya exista una con el mismo código.")
            End If
            Return True

        End Function

        Public Function Update(ByVal F As Falla) As Boolean

            Return mFallaData.Update(F)

        End Function


    End Class
End Namespace
