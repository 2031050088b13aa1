' Base class for data-access classes that run SQL text over one OleDb connection shared by every
' subclass, and convert between raw field values and entity values. The GetCampo_* readers turn
' field objects, mostly one-letter codes or DBNull, into .NET values and Enu enumerations, using
' sentinels such as -1, Nothing or NoDefinido for missing data. The SetCampo overloads turn values
' back into SQL literal text, writing null for the same sentinels, so a value read and then
' written keeps its stored form. Subclasses build statements from SetCampo results and run them
' through querying, which needs Conexion to be open first.
Imports Dalnolix.MainTraq.Entity
Imports System.Data.OleDb
Public MustInherit Class DataBase
    Protected Shared _StrConexion
    ''' <summary>
    ''' Shared, so every subclass instance issues its commands on this one connection.
    ''' </summary>
    Protected Shared Conexion As OleDbConnection
    Dim StrComando As String
    Dim Command As OleDbCommand
    ''' <summary>
    ''' These format objects fix the text of numbers and dates in SQL literals, so the output does
    ''' not follow the current thread culture.
    ''' </summary>
    Protected Shared NFI As New System.Globalization.NumberFormatInfo()
    Protected Shared DFI As New System.Globalization.DateTimeFormatInfo()

    Shared Sub New()
        NFI.NumberDecimalSeparator = "."
        NFI.PerMilleSymbol = ""
        NFI.NegativeSign = "-"
        ' With no format string, Date.ToString(DFI) uses the general pattern: short date followed
        ' by long time, giving month/day/year then 24-hour time.
        DFI.ShortDatePattern = "MM/dd/yyyy"
        DFI.LongTimePattern = "HH:mm:ss"
    End Sub

    ''' <summary>
    ''' Returns the number of rows affected. Any failure, including a closed connection, also
    ''' returns 0, so callers cannot tell an error from a statement that matched no rows.
    ''' </summary>
    Protected Function querying(ByVal StrComando As String) As Integer
        Command = New OleDbCommand(StrComando, Conexion)
        Try
            Return Command.ExecuteNonQuery()
        Catch ex As Exception
            Return 0 'se produce cuando ya existe al menos un registro con ese id
        End Try
    End Function
    'Get obtiene el valor de un campo y lo aplica a un elemento de entity
    'set toma un elemento de entity y lo aplica a un campo
#Region "getoperators"
    ''' <summary>
    ''' No DBNull check is done here, so the field must hold a value that converts to Boolean.
    ''' </summary>
    Protected Function GetCampo_Bol(ByVal value) As Boolean
        Return value
    End Function
    Protected Function GetCampo_Int(ByVal value) As Integer
        ' -1 marks a missing integer. SetCampo(Integer) turns -1 back into null.
        If value Is Nothing Then Return -1
        If value Is DBNull.Value Then Return -1
        Return CType(value, Integer)
    End Function
    Protected Function GetCampo_Date(ByVal value) As Date
        ' A missing date becomes Nothing (Date.MinValue), which SetCampo(Date) writes back as
        ' null.
        If value Is DBNull.Value Then Return Nothing
        Return CType(value, DateTime)
    End Function
    Protected Function GetCampo_String(ByVal value) As String
        If value Is DBNull.Value Then Return Nothing
        Return CType(value, String)
    End Function
    Protected Function GetCampo_Apo(ByVal value) As Enu.Apoyo
        If value Is DBNull.Value Then Return Enu.Apoyo.NoDefinido
        ' Late-bound call, so value must be a string. The match ignores case, and any code other
        ' than "C", such as "R", reads as Rodamiento.
        If value.toupper = "C" Then
            Return Enu.Apoyo.Cojinete
        Else
            Return Enu.Apoyo.Rodamiento
        End If
    End Function
    Protected Function GetCampo_Cri(ByVal value) As Enu.Criticidad
        If value Is DBNull.Value Then Return Enu.Criticidad.NoDefinido
        ' Any letter other than A, B or M matches no case, and the function returns the enum's
        ' default value.
        Select Case value.toupper
            Case "A"
                Return Enu.Criticidad.Alta
            Case "B"
                Return Enu.Criticidad.Baja
            Case "M"
                Return Enu.Criticidad.Media
        End Select
    End Function
    Protected Function GetCampo_Dir(ByVal value) As Enu.Direccion
        ' There is no DBNull check. "N" maps to NoDefinido, and SetCampo(Direccion) writes
        ' NoDefinido as 'N' rather than null.
        Select Case value.toupper
            Case "A"
                Return Enu.Direccion.Axial
            Case "H"
                Return Enu.Direccion.Horizontal
            Case "V"
                Return Enu.Direccion.Vertical
            Case "N"
                Return Enu.Direccion.NoDefinido
        End Select
    End Function
    Protected Function GetCampo_Est(ByVal value) As Enu.Estado
        If value Is DBNull.Value Then Return Enu.Estado.NoDefinido
        Select Case value.toupper
            Case "A"
                Return Enu.Estado.Alarma
            Case "P"
                Return Enu.Estado.Peligro
            Case "N"
                Return Enu.Estado.Normal
        End Select
    End Function
    Protected Function GetCampo_Fun(ByVal value) As Enu.Fundacion
        If value Is DBNull.Value Then Return Enu.Fundacion.NoDefinido

        ' Any code other than "R" reads as Flexible, matching the 'F' that SetCampo writes.
        If value.toupper = "R" Then
            Return Enu.Fundacion.Rigida
        Else
            Return Enu.Fundacion.Flexible
        End If
    End Function
    Protected Function GetCampo_Gru(ByVal value) As Enu.GrupoIso
        If value Is DBNull.Value Then Return Enu.GrupoIso.NoDefinido
        ' The stored group is one higher than the enum value. For example, a stored 2 becomes enum
        ' value 1, and SetCampo(GrupoIso) adds one to write 2 back.
        Return CType(value - 1, Enu.GrupoIso) 'se resta uno al valor del enumerador
    End Function
 
    Protected Function GetCampo_Lub(ByVal value) As Enu.Lubricacion
        If value Is DBNull.Value Then Return Enu.Lubricacion.NoDefinido
        If value.toupper = "A" Then
            Return Enu.Lubricacion.Aceite
        Else
            Return Enu.Lubricacion.Grasa
        End If
    End Function
    Protected Function GetCampo_TAna(ByVal value) As Enu.TipoDeAnalisis
        ' Any code other than "F" reads as Espectro, whose first letter 'E' is what SetCampo
        ' writes.
        If value.toupper = "F" Then
            Return Enu.TipoDeAnalisis.FormaDeOnda
        Else
            Return Enu.TipoDeAnalisis.Espectro
        End If
    End Function
 
    Protected Function GetCampo_TPun(ByVal value) As Enu.TipoDePunto
        Select Case value.toupper
            Case "V"
                Return Enu.TipoDePunto.Vibracion
            Case "F"
                Return Enu.TipoDePunto.Vibracion
            Case "T"
                Return Enu.TipoDePunto.Temperatura
            Case "I"
                Return Enu.TipoDePunto.Corriente
        End Select
    End Function
    Protected Function GetCampo_DiagDeMaq(ByVal value) As Enu.DiagnosticoDeMaquina
        If value Is DBNull.Value Then Return Enu.DiagnosticoDeMaquina.SinDiagnosticar
        ' 'S', written by SetCampo for SinDiagnosticar, falls to Case Else and so reads back as
        ' SinDiagnosticar.
        Select Case value.toupper
            Case "N" : Return Enu.DiagnosticoDeMaquina.Normal
            Case "O" : Return Enu.DiagnosticoDeMaquina.Observada
            Case "P" : Return Enu.DiagnosticoDeMaquina.Parada
            Case Else : Return Enu.DiagnosticoDeMaquina.SinDiagnosticar
        End Select
    End Function
    Protected Function GetCampo_Sensor(ByVal value) As Enu.Sensor
        ' The integer codes pair with the letters as V=0, F=1, I=2, T=3. SetCampo(Sensor) applies
        ' the reverse mapping.
        Select Case value.toupper
            Case "V" : Return 0
            Case "F" : Return 1
            Case "T" : Return 3
            Case "I" : Return 2
        End Select
    End Function
    Protected Function GetCampo_Ubi(ByVal value) As Enu.Ubicacion
        If value Is DBNull.Value Then Return Enu.Ubicacion.NoDefinido
        Select Case value.toupper
            Case "M" : Return Enu.Ubicacion.Motor
            Case "T" : Return Enu.Ubicacion.Transmision
            Case "C" : Return Enu.Ubicacion.EquipoConducido
        End Select
    End Function

    Protected Function GetCampo_Var(ByVal value) As Enu.Variable
        ' The field holds the enum's numeric value, and SetCampo(Variable) writes that number back
        ' through CStr.
        Return CType(value, Enu.Variable)
    End Function
 
    Protected Function GetCampo_Single(ByVal value) As Single
        ' -1 marks a missing value, and SetCampo(Single) maps it back to null.
        If value Is DBNull.Value Then Return -1
        Return CType(value, Single)
    End Function
    Protected Function GetCampo_Pri(ByVal value) As Enu.Prioridad
        If value Is DBNull.Value Then Return Enu.Prioridad.SinPrioridad
        Select Case value.toupper
            Case "S" : Return Enu.Prioridad.SinPrioridad
            Case "B" : Return Enu.Prioridad.Baja
            Case "M" : Return Enu.Prioridad.Media
            Case "A" : Return Enu.Prioridad.Alta
        End Select
    End Function
#End Region

#Region "SetOperators"
    Protected Function SetCampo(ByVal value As Integer) As String
        If value = -1 Then Return "null"
        Return value.ToString
    End Function
    Protected Function SetCampo(ByVal value As Single) As String
        If value = -1 Then Return "null"
        ' NFI forces "." as the decimal separator, so 2.5 is written as 2.5 whatever the machine
        ' culture is.
        Return value.ToString(NFI)
    End Function

    Protected Function SetCampo(ByVal value As Date) As String
        If value = Nothing Then Return "null"
        Return "#" & value.ToString(DFI) & "#"
    End Function

    Protected Function SetCampo(ByVal value As String) As String
        ' Nothing also compares equal to "" in VB, so a missing string and an empty string are
        ' both stored as null.
        If value = "" Then Return "null"
        ' Doubling each quote keeps the value inside the literal. For example, it's is written as
        ' 'it''s'.
        Return "'" & value.Replace("'", "''") & "'"
    End Function

    Protected Function SetCampo(ByVal value As Enu.Apoyo) As String
        If value = Enu.Apoyo.NoDefinido Then Return "null"
        ' The code is the first letter of the member name, so Cojinete becomes 'C' and Rodamiento
        ' becomes 'R'. This matches what GetCampo_Apo reads back.
        Return "'" & CChar(value.ToString) & "'"
    End Function

    ''' <summary>
    ''' Writes the first letter of the member name: Alta gives 'A', Baja gives 'B' and Media gives
    ''' 'M', the codes GetCampo_Cri reads.
    ''' </summary>
    Protected Function SetCampo(ByVal value As Enu.Criticidad) As String
        If value = Enu.Criticidad.NoDefinido Then Return "null"
        Return "'" & CChar(value.ToString) & "'"
    End Function

    Protected Function SetCampo(ByVal value As Enu.Direccion) As String
        Return "'" & CChar(value.ToString) & "'"
    End Function
    ''' <summary>
    ''' First letters Alarma 'A', Peligro 'P' and Normal 'N' match the codes GetCampo_Est reads.
    ''' </summary>
    Protected Function SetCampo(ByVal value As Enu.Estado) As String
        If value = Enu.Estado.NoDefinido Then Return "null"
        Return "'" & CChar(value.ToString) & "'"
    End Function

    Protected Function SetCampo(ByVal value As Enu.Fundacion) As String
        If value = Enu.Fundacion.NoDefinido Then Return "null"
        Return "'" & CChar(value.ToString) & "'"
    End Function

    Protected Function SetCampo(ByVal value As Enu.GrupoIso) As String
        If value = Enu.GrupoIso.NoDefinido Then Return "null"
        Return CInt(value + 1).ToString
    End Function

    ''' <summary>
    ''' Aceite gives 'A' and Grasa gives 'G'. GetCampo_Lub reads 'A' as Aceite and anything else as
    ''' Grasa.
    ''' </summary>
    Protected Function SetCampo(ByVal value As Enu.Lubricacion) As String
        If value = Enu.Lubricacion.NoDefinido Then Return "null"
        Return "'" & CChar(value.ToString) & "'"
    End Function

    Protected Function SetCampo(ByVal value As Enu.TipoDeAnalisis) As String
        Return "'" & CChar(value.ToString) & "'"
    End Function
    Protected Function SetCampo(ByVal value As Enu.DiagnosticoDeMaquina) As String
        Return "'" & CChar(value.ToString) & "'"
    End Function
    Protected Function SetCampo(ByVal value As Enu.Sensor) As String
        Select Case value
            Case 0 : Return "'V'"
            Case 1 : Return "'F'"
            Case 3 : Return "'T'"
            Case 2 : Return "'I'"
        End Select
    End Function
 
    Protected Function SetCampo(ByVal value As Enu.Ubicacion) As String
        If value = Enu.Ubicacion.NoDefinido Then Return "null"
        ' The first letter of EquipoConducido would be 'E', but GetCampo_Ubi expects 'C', so this
        ' member gets its code directly.
        If value = Enu.Ubicacion.EquipoConducido Then Return "'C'"
        Return "'" & CChar(value.ToString) & "'"
    End Function
    Protected Function SetCampo(ByVal value As Enu.Variable) As String
        ' CStr on an enum yields its numeric value as text, which is unquoted in the SQL.
        Return CStr(value)
    End Function

    Protected Function SetCampo(ByVal value As Boolean) As String
        ' Writes the unquoted text True or False.
        Return value.ToString
    End Function

    Protected Function SetCampo(ByVal value As Enu.Prioridad) As String
        ' The numeric values 0 to 3 map to the letters A, M, B and S. GetCampo_Pri reads the same
        ' letters by member name.
        Select Case value
            Case 0 : Return "'A'"
            Case 1 : Return "'M'"
            Case 2 : Return "'B'"
            Case 3 : Return "'S'"
        End Select 'no debe pasar el nulo
 
    End Function
#End Region

 
End Class
