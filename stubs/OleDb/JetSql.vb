' Stand-in for the Jet engine (part of the OleDb stand-in, System.Data.OleDb over SQLite through
' Mono.Data.Sqlite): rewrites the Jet SQL the program sends where SQLite differs, gives values back
' as Jet does, and adds Jet's FIRST(), Format() and case-insensitive LIKE to SQLite.
Imports System.Collections.Generic
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend NotInheritable Class JetSql
        ' Dates are stored as this text, so that they order and compare as text.
        Friend Const FormatoFecha As String = "yyyy-MM-dd HH:mm:ss"
        Private Const Marca As Char = ChrW(1)
        Private Shared ReadOnly FechaGuardada As New Regex("^\d{4}-\d\d-\d\d \d\d:\d\d:\d\d$")
        Private Shared Registradas As Boolean

        ''' <summary>
        ''' The SQLite statements that do what the Jet statement does: more than one only for an
        ''' UPDATE of a join that sets columns of several tables.
        ''' </summary>
        Public Shared Function Traducir(ByVal sql As String) As String()
            Dim literales As New List(Of String)
            Dim texto As String = Enmascarar(sql, literales)
            texto = Regex.Replace(texto, "\bDELETE\s+\*\s+FROM\b", "DELETE FROM", RegexOptions.IgnoreCase)
            texto = Regex.Replace(texto, "\bTrue\b", "1", RegexOptions.IgnoreCase)
            texto = Regex.Replace(texto, "\bFalse\b", "0", RegexOptions.IgnoreCase)
            texto = Regex.Replace(texto, "@@IDENTITY\b", "last_insert_rowid()", RegexOptions.IgnoreCase)
            ' Jet reads a number run into the next word (5AND) as two tokens; SQLite does not.
            texto = Regex.Replace(texto, "(?<![\w.])(\d+(?:\.\d+)?)(?=[A-Za-z])(?![eE][-+]?\d)", "$1 ")
            texto = MoverTop(texto)
            Dim sentencias As String() = TraducirUpdate(texto)
            For i As Integer = 0 To sentencias.Length - 1
                sentencias(i) = Regex.Replace(sentencias(i), Marca & "(\d+)" & Marca, _
                    Function(m As Match) literales(CInt(m.Groups(1).Value)))
            Next
            Return sentencias
        End Function

        ' Sets string and date literals aside (so that nothing inside them is rewritten), turns
        ' Jet's "text" and #MM/dd/yyyy HH:mm:ss# literals into SQLite's 'text', and the positional
        ' ? marks into @p0, @p1, ... in order.
        Private Shared Function Enmascarar(ByVal sql As String, ByVal literales As List(Of String)) As String
            Dim sb As New StringBuilder
            Dim nParametro As Integer = 0
            Dim i As Integer = 0
            While i < sql.Length
                Dim c As Char = sql(i)
                Dim fin As Integer = -1
                If c = "'"c OrElse c = """"c Then
                    Dim valor As New StringBuilder
                    fin = i + 1
                    While fin < sql.Length
                        If sql(fin) = c Then
                            If fin + 1 < sql.Length AndAlso sql(fin + 1) = c Then
                                fin += 1
                            Else
                                Exit While
                            End If
                        End If
                        valor.Append(sql(fin))
                        fin += 1
                    End While
                    literales.Add("'" & valor.ToString.Replace("'", "''") & "'")
                ElseIf c = "#"c Then
                    fin = sql.IndexOf("#"c, i + 1)
                    If fin > 0 Then
                        Dim fecha As Date = DateTime.Parse(sql.Substring(i + 1, fin - i - 1), CultureInfo.InvariantCulture)
                        literales.Add("'" & fecha.ToString(FormatoFecha, CultureInfo.InvariantCulture) & "'")
                    End If
                ElseIf c = "["c AndAlso sql.IndexOf("]"c, i) > 0 Then
                    Dim cierre As Integer = sql.IndexOf("]"c, i)
                    sb.Append(sql, i, cierre - i + 1)
                    i = cierre + 1
                    Continue While
                ElseIf c = "?"c Then
                    sb.Append("@p").Append(nParametro)
                    nParametro += 1
                    i += 1
                    Continue While
                End If
                If fin > 0 Then
                    sb.Append(Marca).Append(literales.Count - 1).Append(Marca)
                    i = fin + 1
                Else
                    sb.Append(c)
                    i += 1
                End If
            End While
            Return sb.ToString
        End Function

        ' SELECT TOP n ... becomes SELECT ... LIMIT n, the LIMIT closing that SELECT (at the end of
        ' the text or of the parenthesis it stands in).
        Private Shared Function MoverTop(ByVal texto As String) As String
            Dim tops As MatchCollection = Regex.Matches(texto, "\bSELECT(\s+DISTINCT)?\s+TOP\s*\(?\s*(\d+)\s*\)?\s", RegexOptions.IgnoreCase)
            For k As Integer = tops.Count - 1 To 0 Step -1
                Dim m As Match = tops(k)
                Dim fin As Integer = texto.Length
                Dim nivel As Integer = 0
                For j As Integer = m.Index + m.Length To texto.Length - 1
                    If texto(j) = "("c Then nivel += 1
                    If texto(j) = ")"c Then nivel -= 1
                    If nivel < 0 OrElse (nivel = 0 AndAlso texto(j) = ";"c) Then
                        fin = j
                        Exit For
                    End If
                Next
                texto = texto.Insert(fin, " LIMIT " & m.Groups(2).Value)
                texto = texto.Remove(m.Index, m.Length).Insert(m.Index, "SELECT" & m.Groups(1).Value & " ")
            Next
            Return texto
        End Function

        ' UPDATE t SET t.c=v: SQLite takes no table name before a SET column. UPDATE a INNER JOIN b
        ' ON ... SET b.c=v WHERE w: one UPDATE per table set, of the rows the join and w select.
        Private Shared Function TraducirUpdate(ByVal texto As String) As String()
            Dim m As Match = Regex.Match(texto, "^\s*UPDATE\s+(?<tablas>.+?)\s+SET\s+(?<set>.+?)(?<where>\s+WHERE\b.+?)?\s*;?\s*$", _
                                         RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If Not m.Success Then Return New String() {texto}
            Dim tablas As String = m.Groups("tablas").Value
            Dim primera As String = Regex.Match(tablas, "^[\s(]*(\[[^\]]+\]|\w+)").Groups(1).Value
            Dim porTabla As New Dictionary(Of String, List(Of String))(StringComparer.OrdinalIgnoreCase)
            Dim orden As New List(Of String)
            Dim todas As New List(Of String)
            For Each asignacion As String In PartirPorComas(m.Groups("set").Value)
                Dim a As Match = Regex.Match(asignacion, "^\s*(?:(\[[^\]]+\]|\w+)\.)?((?:\[[^\]]+\]|\w+)\s*=.*)$", RegexOptions.Singleline)
                Dim tabla As String = If(a.Groups(1).Success, a.Groups(1).Value, primera)
                Dim resto As String = If(a.Success, a.Groups(2).Value, asignacion)
                If Not porTabla.ContainsKey(tabla) Then
                    porTabla(tabla) = New List(Of String)
                    orden.Add(tabla)
                End If
                porTabla(tabla).Add(resto)
                todas.Add(resto)
            Next
            If Not Regex.IsMatch(tablas, "\bJOIN\b", RegexOptions.IgnoreCase) Then
                Return New String() {"UPDATE " & tablas & " SET " & String.Join(",", todas.ToArray) & m.Groups("where").Value}
            End If
            Dim sentencias As New List(Of String)
            For Each tabla As String In orden
                sentencias.Add("UPDATE " & tabla & " SET " & String.Join(",", porTabla(tabla).ToArray) & _
                               " WHERE rowid IN (SELECT " & tabla & ".rowid FROM " & tablas & m.Groups("where").Value & ")")
            Next
            Return sentencias.ToArray
        End Function

        Private Shared Function PartirPorComas(ByVal texto As String) As List(Of String)
            Dim partes As New List(Of String)
            Dim nivel As Integer = 0
            Dim inicio As Integer = 0
            For j As Integer = 0 To texto.Length - 1
                If texto(j) = "("c Then nivel += 1
                If texto(j) = ")"c Then nivel -= 1
                If texto(j) = ","c AndAlso nivel = 0 Then
                    partes.Add(texto.Substring(inicio, j - inicio))
                    inicio = j + 1
                End If
            Next
            partes.Add(texto.Substring(inicio))
            Return partes
        End Function

        ''' <summary>A value read back, as Jet gives it: whole numbers as Integer, dates as Date.</summary>
        Public Shared Function ValorJet(ByVal valor As Object) As Object
            If TypeOf valor Is Long Then
                Dim n As Long = CLng(valor)
                If n >= Integer.MinValue AndAlso n <= Integer.MaxValue Then Return CInt(n)
            ElseIf TypeOf valor Is String AndAlso FechaGuardada.IsMatch(CStr(valor)) Then
                Return DateTime.ParseExact(CStr(valor), FormatoFecha, CultureInfo.InvariantCulture)
            End If
            Return valor
        End Function

        ''' <summary>A parameter value as SQLite stores it: dates in the stored date text.</summary>
        Public Shared Function ValorSqlite(ByVal valor As Object) As Object
            If valor Is Nothing Then Return DBNull.Value
            If TypeOf valor Is Date Then Return CDate(valor).ToString(FormatoFecha, CultureInfo.InvariantCulture)
            Return valor
        End Function

        Public Shared Sub RegistrarFunciones()
            If Registradas Then Return
            SqliteFunction.RegisterFunction(GetType(FuncionFirst))
            SqliteFunction.RegisterFunction(GetType(FuncionFormat))
            SqliteFunction.RegisterFunction(GetType(FuncionLike))
            Registradas = True
        End Sub
    End Class

    ''' <summary>Jet's FIRST(x): the value of the first row (Null for no rows).</summary>
    <SqliteFunction(Name:="FIRST", Arguments:=1, FuncType:=FunctionType.Aggregate)> _
    Friend NotInheritable Class FuncionFirst
        Inherits SqliteFunction
        Public Overrides Sub [Step](ByVal args() As Object, ByVal stepNumber As Integer, ByRef contextData As Object)
            If stepNumber = 1 Then contextData = args(0)
        End Sub
        Public Overrides Function Final(ByVal contextData As Object) As Object
            If contextData Is Nothing Then Return DBNull.Value
            Return contextData
        End Function
    End Class

    ''' <summary>Jet's Format(x, "pattern") for dates (the stored date text) and numbers.</summary>
    <SqliteFunction(Name:="FORMAT", Arguments:=2, FuncType:=FunctionType.Scalar)> _
    Friend NotInheritable Class FuncionFormat
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim valor As Object = args(0)
            Dim patron As String = Convert.ToString(args(1), CultureInfo.InvariantCulture)
            Dim fecha As Date
            If valor Is Nothing OrElse valor Is DBNull.Value Then Return DBNull.Value
            If TypeOf valor Is String AndAlso DateTime.TryParse(CStr(valor), CultureInfo.InvariantCulture, DateTimeStyles.None, fecha) Then
                Return fecha.ToString(patron, CultureInfo.InvariantCulture)
            End If
            If TypeOf valor Is Long OrElse TypeOf valor Is Double Then
                Return Convert.ToDouble(valor).ToString(patron, CultureInfo.InvariantCulture)
            End If
            Return Convert.ToString(valor, CultureInfo.InvariantCulture)
        End Function
    End Class

    ''' <summary>x LIKE p as Jet does it: % and _ wildcards, case-insensitive for every letter.</summary>
    <SqliteFunction(Name:="LIKE", Arguments:=2, FuncType:=FunctionType.Scalar)> _
    Friend NotInheritable Class FuncionLike
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If args(0) Is DBNull.Value OrElse args(1) Is DBNull.Value Then Return DBNull.Value
            Dim patron As String = Regex.Escape(Convert.ToString(args(0), CultureInfo.InvariantCulture))
            patron = "^" & patron.Replace("%", ".*").Replace("_", ".") & "$"
            Dim texto As String = Convert.ToString(args(1), CultureInfo.InvariantCulture)
            Return If(Regex.IsMatch(texto, patron, RegexOptions.IgnoreCase Or RegexOptions.Singleline Or RegexOptions.CultureInvariant), 1, 0)
        End Function
    End Class

End Namespace
