Imports System.IO
Imports System.Text.RegularExpressions

' What the Designer code of one class says: the objects it creates, the resource keys it reads
' (with the type each is cast to), which control holds which, and the sizes and docks it sets itself.

Public Class ResKey
    ''' <summary>
    ''' Key is the full resource name and ObjName the part before its last dot, or "$this" when
    ''' there is no dot. Prop is the part after the dot without trailing digits, and Index holds
    ''' those digits. For example, "ComboBox1.Items3" gives ObjName "ComboBox1", Prop "Items" and
    ''' Index 3.
    ''' </summary>
    Public Key As String
    Public ObjName As String
    Public Prop As String
    Public Index As Integer
    ''' <summary>
    ''' The type the value is cast to where it is read: "String" for GetString and "Object" when the
    ''' read is uncast.
    ''' </summary>
    Public CastType As String
End Class

''' <summary>
''' One object of the class, created by DesignClass.Obj on its first mention anywhere, with "$this"
''' standing for the class itself. DesignerParser fills the first group of fields, and Layout.Engine
''' writes the layout group.
''' </summary>
Public Class DesignObj
    Public Name As String
    Public TypeName As String = ""
    ''' <summary>
    ''' Name of the container that last added this object, set by SetParent. It stays Nothing while
    ''' the object is never added.
    ''' </summary>
    Public Parent As String
    Public Children As New List(Of String)
    Public LiteralDock As String
    ''' <summary>
    ''' A size the code sets itself. Engine.Measure uses it only when the resources hold no Size
    ''' key.
    ''' </summary>
    Public LiteralSize As Size?
    ''' <summary>
    ''' Set when the code assigns a Location. Such objects stay out of the layout rows unless a
    ''' Location key exists.
    ''' </summary>
    Public LiteralLocation As Boolean
    ''' <summary>
    ''' Property names read from resources, with digits stripped. Layout checks this set for "Dock",
    ''' "Size" and "Location".
    ''' </summary>
    Public Props As New HashSet(Of String)
    ''' <summary>
    ''' Set when a Paint handler names the object. Painted pictures measure larger and are widened
    ''' to their column.
    ''' </summary>
    Public Painted As Boolean
    ' layout result
    Public X, Y, W, H As Integer
    Public Placed As Boolean
    Public TabIndex As Integer
    ''' <summary>
    ''' Recomputed by Engine.Run before every layout.
    ''' </summary>
    Public Dock As String = "None"

    Public ReadOnly Property ShortType As String
        Get
            ' "System.Windows.Forms.Button" gives "Button", and an unknown type stays "".
            Dim i = TypeName.LastIndexOf("."c)
            Return If(i < 0, TypeName, TypeName.Substring(i + 1))
        End Get
    End Property
End Class

''' <summary>
''' A small size of its own with W and H, separate from System.Drawing.Size.
''' </summary>
Public Structure Size
    Public W, H As Integer
    Public Sub New(w As Integer, h As Integer)
        Me.W = w : Me.H = h
    End Sub
End Structure

''' <summary>
''' One class merged from every file that declares it, with Files listing each file once.
''' </summary>
Public Class DesignClass
    Public FullName As String
    Public Name As String
    Public BaseType As String = ""
    Public Files As New List(Of String)
    Public Objs As New Dictionary(Of String, DesignObj)(StringComparer.Ordinal)
    Public Keys As New List(Of ResKey)
    ''' <summary>
    ''' Maps a control name to its column names in AddRange order. A later AddRange on the same
    ''' control replaces the list.
    ''' </summary>
    Public Columns As New Dictionary(Of String, List(Of String))
    Public HasResources As Boolean

    ''' <summary>
    ''' Get-or-create, so it never returns Nothing and every name mentioned becomes an entry.
    ''' </summary>
    Public Function Obj(name As String) As DesignObj
        Dim o As DesignObj = Nothing
        If Not Objs.TryGetValue(name, o) Then
            o = New DesignObj With {.Name = name}
            Objs(name) = o
        End If
        Return o
    End Function
End Class

Public Module DesignerParser

    ''' <summary>
    ''' Every pattern is matched against the trimmed logical lines from LogicalLines, so the
    ''' anchored ones see the statement's first word.
    ''' </summary>
    Private ReadOnly ReNamespace As New Regex("^Namespace\s+(?:Global\.)?([\w.]+)", RegexOptions.IgnoreCase)
    Private ReadOnly ReClass As New Regex("^(?:<[^>]*>\s*)?(?:(?:Public|Private|Protected|Friend|Partial|MustInherit|NotInheritable|Shadows)\s+)*(Class|Module|Structure|Interface)\s+(\w+)", RegexOptions.IgnoreCase)
    Private ReadOnly ReEnd As New Regex("^End\s+(Namespace|Class|Module|Structure|Interface|Sub)\b", RegexOptions.IgnoreCase)
    Private ReadOnly ReInherits As New Regex("^Inherits\s+([\w.]+)", RegexOptions.IgnoreCase)
    Private ReadOnly ReField As New Regex("^(?:<[^>]*>\s*)?(?:(?:Public|Private|Protected|Friend|Shared|Shadows)\s+)+(?:WithEvents\s+)?(\w+)\s+As\s+(?:New\s+)?([\w.]+)", RegexOptions.IgnoreCase)
    Private ReadOnly ReNew As New Regex("\bMe\.(\w+)\s*=\s*New\s+([\w.]+)", RegexOptions.IgnoreCase)
    Private ReadOnly ReResVar As New Regex("\bDim\s+(\w+)\s+As\s+(?:New\s+)?[\w.]*ResourceManager\b.*GetType\(\s*([\w.]+)\s*\)", RegexOptions.IgnoreCase)
    ''' <summary>
    ''' Group 1 is empty when the form itself adds the control, and NameOr turns that into "$this".
    ''' </summary>
    Private ReadOnly ReAdd As New Regex("\bMe\.(?:(\w+)\.)?Controls\.Add\(\s*Me\.(\w+)\s*\)", RegexOptions.IgnoreCase)
    Private ReadOnly ReAddRange As New Regex("\bMe\.(?:(\w+)\.)?Controls\.AddRange\(New [\w.]+\(\)\s*\{(.*)\}\s*\)", RegexOptions.IgnoreCase)
    Private ReadOnly ReColumns As New Regex("\bMe\.(\w+)\.Columns\.AddRange\(New [\w.]+\(\)\s*\{(.*)\}\s*\)", RegexOptions.IgnoreCase)
    Private ReadOnly ReMeName As New Regex("\bMe\.(\w+)")
    Private ReadOnly ReCType As New Regex("\bCType\(\s*Me\.(\w+)\s*,\s*[\w.]+\s*\)\.", RegexOptions.IgnoreCase)
    Private ReadOnly RePaint As New Regex("\b(\w+)\.Paint\b")
    Private ReadOnly ReDock As New Regex("\bMe\.(?:(\w+)\.)?Dock\s*=\s*(?:System\.Windows\.Forms\.)?DockStyle\.(\w+)", RegexOptions.IgnoreCase)
    Private ReadOnly ReSize As New Regex("\bMe\.(?:(\w+)\.)?(?:Client)?Size\s*=\s*New\s+(?:System\.Drawing\.)?Size\(\s*(\d+)\s*,\s*(\d+)\s*\)", RegexOptions.IgnoreCase)
    Private ReadOnly ReLocation As New Regex("\bMe\.(\w+)\.Location\s*=\s*New\s+(?:System\.Drawing\.)?Point\(", RegexOptions.IgnoreCase)

    ''' <summary>Joins continued lines and drops comments.</summary>
    Public Function LogicalLines(path As String) As List(Of String)
        Dim result As New List(Of String)
        Dim pending As String = Nothing
        For Each raw In File.ReadAllLines(path)
            ' Comments are stripped before the continuation test, so "x _ ' note" still continues.
            ' For example, "Me.A = _" followed by "New Foo()" becomes "Me.A = New Foo()".
            Dim t = StripComment(raw).Trim()
            If pending IsNot Nothing Then t = pending & " " & t : pending = Nothing
            If t.EndsWith(" _") OrElse t = "_" Then
                pending = t.Substring(0, t.Length - 1).TrimEnd()
                Continue For
            End If
            ' CType(Me.X, T).Member is Me.X.Member (FormPuntoDeVibracion's pieces write it so).
            If t.Length > 0 Then result.Add(ReCType.Replace(t, "Me.$1."))
        Next
        ' A file that ends on a continuation still keeps its last text.
        If pending IsNot Nothing Then result.Add(pending)
        Return result
    End Function

    Private Function StripComment(line As String) As String
        Dim inStr = False
        For i = 0 To line.Length - 1
            Dim c = line(i)
            ' A doubled quote inside a string toggles the state twice and leaves it correct. The
            ' two typographic single quotes start a comment just like the apostrophe.
            If c = """"c Then
                inStr = Not inStr
            ElseIf Not inStr AndAlso (c = "'"c OrElse c = ChrW(&H2018) OrElse c = ChrW(&H2019)) Then
                Return line.Substring(0, i)
            End If
        Next
        Return line
    End Function

    ''' <summary>Reads the files into classes keyed by full name (root namespace + namespaces + class).</summary>
    Public Sub ParseFiles(files As IEnumerable(Of String), rootNs As String, classes As Dictionary(Of String, DesignClass))
        For Each f In files
            If Not File.Exists(f) Then Continue For
            Dim text = File.ReadAllText(f)
            ' Files that mention neither InitializeComponent nor ResourceManager (compared
            ' case-sensitively) are not parsed.
            If text.IndexOf("InitializeComponent", StringComparison.Ordinal) < 0 AndAlso text.IndexOf("ResourceManager", StringComparison.Ordinal) < 0 Then Continue For
            ParseFile(f, rootNs, classes)
        Next
    End Sub

    Private Sub ParseFile(path As String, rootNs As String, classes As Dictionary(Of String, DesignClass))
        ' nsStack holds the open namespaces, and typeDepth counts open type blocks so that only
        ' lines directly inside a top-level class are parsed. resVar is the resource manager
        ' variable of the current sub.
        Dim nsStack As New List(Of String)
        Dim blockStack As New List(Of String) ' "ns", "type:<name>"
        Dim typeDepth = 0
        Dim cls As DesignClass = Nothing
        Dim resVar As String = Nothing
        For Each line In LogicalLines(path)
            Dim m = If(line.StartsWith("End ", StringComparison.OrdinalIgnoreCase), ReEnd.Match(line), Match.Empty)
            If m.Success Then
                Dim kind = m.Groups(1).Value.ToLowerInvariant()
                If kind = "sub" Then
                    ' Keys are read only within the sub that declared the manager.
                    resVar = Nothing
                ElseIf kind = "namespace" Then
                    If nsStack.Count > 0 Then nsStack.RemoveAt(nsStack.Count - 1)
                Else
                    typeDepth -= 1
                    ' Clamped at zero so an extra End never leaves the depth negative. Leaving the
                    ' top type also ends its class.
                    If typeDepth <= 0 Then typeDepth = 0 : cls = Nothing : resVar = Nothing
                End If
                Continue For
            End If
            ' Lines starting with "Me." skip these tests. m is then still the empty match, so they
            ' go on to the class body.
            If Not line.StartsWith("Me.", StringComparison.Ordinal) Then
                m = ReNamespace.Match(line)
                If m.Success Then nsStack.Add(m.Groups(1).Value) : Continue For
                m = ReClass.Match(line)
            End If
            If m.Success AndAlso Not line.StartsWith("Declare", StringComparison.OrdinalIgnoreCase) Then
                ' Any type block deepens the nesting, but only a top-level Class opens a
                ' DesignClass. A nested type's lines are skipped until its End.
                typeDepth += 1
                If typeDepth = 1 AndAlso m.Groups(1).Value.Equals("Class", StringComparison.OrdinalIgnoreCase) Then
                    Dim parts As New List(Of String)
                    If Not String.IsNullOrEmpty(rootNs) Then parts.Add(rootNs)
                    parts.AddRange(nsStack)
                    parts.Add(m.Groups(2).Value)
                    ' For example, root "App", namespace "Forms" and class "Main" give
                    ' "App.Forms.Main". Partial files with the same full name share one entry.
                    Dim full = String.Join(".", parts)
                    If Not classes.TryGetValue(full, cls) Then
                        cls = New DesignClass With {.FullName = full, .Name = m.Groups(2).Value}
                        classes(full) = cls
                    End If
                    If Not cls.Files.Contains(path) Then cls.Files.Add(path)
                End If
                Continue For
            End If
            If cls Is Nothing OrElse typeDepth <> 1 Then Continue For
            ParseClassLine(cls, line, resVar)
        Next
    End Sub

    Private Sub ParseClassLine(cls As DesignClass, line As String, ByRef resVar As String)
        Dim m As Match
        If line.StartsWith("Inherits ", StringComparison.OrdinalIgnoreCase) Then
            m = ReInherits.Match(line)
            ' The first Inherits seen wins.
            If cls.BaseType = "" Then cls.BaseType = m.Groups(1).Value
            Return
        End If
        ' A Paint handler is either a Handles clause or an AddHandler line. Only the text from
        ' that point on is scanned, so "Sub P_Paint(...) Handles Panel1.Paint" marks Panel1 alone.
        Dim hi = line.IndexOf(" Handles ", StringComparison.OrdinalIgnoreCase)
        If hi < 0 AndAlso line.StartsWith("AddHandler ", StringComparison.OrdinalIgnoreCase) Then hi = 0
        If hi >= 0 AndAlso line.Contains(".Paint") Then
            For Each mp As Match In RePaint.Matches(line.Substring(hi))
                cls.Obj(mp.Groups(1).Value).Painted = True
            Next
        End If
        If line.Contains(" As ") AndAlso Not line.StartsWith("Me.", StringComparison.Ordinal) Then
            m = ReField.Match(line)
            ' Lines containing a parenthesis are left out, so method signatures and array fields
            ' set no type. A declared type only fills an empty one, while the New assignment below
            ' always overwrites it.
            If m.Success AndAlso Not line.Contains("(") Then
                Dim o = cls.Obj(m.Groups(1).Value)
                If o.TypeName = "" Then o.TypeName = m.Groups(2).Value
            End If
        End If
        m = If(line.Contains("ResourceManager"), ReResVar.Match(line), Match.Empty)
        If m.Success Then
            ' The declaration names the variable that later key reads must use; the line holds
            ' nothing else of interest.
            resVar = m.Groups(1).Value
            cls.HasResources = True
            Return
        End If
        If Not line.Contains("Me.") Then
            If resVar IsNot Nothing Then ReadKeys(cls, line, resVar)
            Return
        End If
        If line.Contains("= New ") Then
            For Each mn As Match In ReNew.Matches(line)
                cls.Obj(mn.Groups(1).Value).TypeName = mn.Groups(2).Value
            Next
        End If
        ' Sizes and docks the code sets itself (in any part of the class).
        If line.Contains("DockStyle.") Then
            m = ReDock.Match(line)
            ' "Me.Dock = DockStyle.Fill" has no object name, so it sets the dock of "$this".
            If m.Success Then cls.Obj(NameOr(m.Groups(1))).LiteralDock = m.Groups(2).Value
        End If
        If line.Contains("Size(") Then
            m = ReSize.Match(line)
            ' "Me.ClientSize = New Size(300, 200)" gives "$this" a size of 300 by 200.
            If m.Success Then cls.Obj(NameOr(m.Groups(1))).LiteralSize = New Size(CInt(m.Groups(2).Value), CInt(m.Groups(3).Value))
        End If
        If line.Contains("Point(") Then
            m = ReLocation.Match(line)
            If m.Success Then cls.Obj(m.Groups(1).Value).LiteralLocation = True
        End If
        ' Parent links and keys are taken only inside a sub that holds a resource manager.
        ' Controls.Add lines elsewhere set no parent.
        If resVar Is Nothing Then Return
        ' Inside a sub that reads the class's resource set.
        If Not line.Contains(".Controls.Add") AndAlso Not line.Contains(".Columns.AddRange") Then
            ReadKeys(cls, line, resVar)
            Return
        End If
        m = ReAdd.Match(line)
        If m.Success Then SetParent(cls, NameOr(m.Groups(1)), m.Groups(2).Value)
        m = ReAddRange.Match(line)
        If m.Success Then
            ' Every "Me.X" inside the braces becomes a child, in the order listed.
            For Each mc As Match In ReMeName.Matches(m.Groups(2).Value)
                SetParent(cls, NameOr(m.Groups(1)), mc.Groups(1).Value)
            Next
        End If
        m = ReColumns.Match(line)
        If m.Success Then
            Dim cols As New List(Of String)
            For Each mc As Match In ReMeName.Matches(m.Groups(2).Value)
                cols.Add(mc.Groups(1).Value)
            Next
            cls.Columns(m.Groups(1).Value) = cols
        End If
        ReadKeys(cls, line, resVar)
    End Sub

    Private Function NameOr(g As Group) As String
        Return If(g.Success AndAlso g.Value <> "", g.Value, "$this")
    End Function

    Private Sub SetParent(cls As DesignClass, parent As String, child As String)
        Dim c = cls.Obj(child)
        ' A control added again moves to its last container and to the end of that container's
        ' Children, which keep the order of the Add calls.
        If c.Parent IsNot Nothing Then cls.Obj(c.Parent).Children.Remove(child)
        c.Parent = parent
        cls.Obj(parent).Children.Add(child)
    End Sub

    ''' <summary>
    ''' Two patterns per variable name, built once and shared by every class that uses that name.
    ''' </summary>
    Private ReadOnly KeyRegexes As New Dictionary(Of String, Regex())

    Private Sub ReadKeys(cls As DesignClass, line As String, resVar As String)
        ' A cheap test that skips lines with no read through the manager variable.
        If line.IndexOf(resVar & ".Get", StringComparison.OrdinalIgnoreCase) < 0 Then Return
        Dim res As Regex() = Nothing
        If Not KeyRegexes.TryGetValue(resVar, res) Then
            Dim v = Regex.Escape(resVar)
            res = {New Regex("\b(?:CType|DirectCast|TryCast)\(\s*" & v & "\.GetObject\(""([^""]+)""\)\s*,\s*([\w.]+(?:\(\))?)\s*\)", RegexOptions.IgnoreCase),
                   New Regex("\b" & v & "\.(GetObject|GetString)\(""([^""]+)""\)", RegexOptions.IgnoreCase)}
            KeyRegexes(resVar) = res
        End If
        Dim reCast = res(0), reAny = res(1)
        ' Casts are keyed by the character index of the key text. The cast pattern and the plain
        ' pattern both capture that same text for one call, so the index links each read to its
        ' cast.
        Dim casts As New Dictionary(Of Integer, String)
        For Each m As Match In reCast.Matches(line)
            casts(m.Groups(1).Index) = m.Groups(2).Value
        Next
        For Each m As Match In reAny.Matches(line)
            Dim key = m.Groups(2).Value
            Dim cast As String = Nothing
            If m.Groups(1).Value.Equals("GetString", StringComparison.OrdinalIgnoreCase) Then
                cast = "String"
            ElseIf Not casts.TryGetValue(m.Groups(2).Index, cast) Then
                cast = "Object"
            End If
            ' A key read twice keeps its first entry and cast.
            If cls.Keys.Exists(Function(k) k.Key = key) Then Continue For
            Dim dot = key.LastIndexOf("."c)
            Dim objName = If(dot < 0, "$this", key.Substring(0, dot))
            Dim prop = key.Substring(dot + 1)
            ' Splits trailing digits from the property: "Items3" gives "Items" and 3, while "Text"
            ' gives "Text" and 0.
            Dim pm = Regex.Match(prop, "^(.*?)(\d*)$")
            Dim rk As New ResKey With {.Key = key, .ObjName = objName, .CastType = cast, .Prop = pm.Groups(1).Value,
                                       .Index = If(pm.Groups(2).Value = "", 0, CInt(pm.Groups(2).Value))}
            ' A property made only of digits keeps those digits as its name, with Index 0.
            If rk.Prop = "" Then rk.Prop = prop : rk.Index = 0
            cls.Keys.Add(rk)
            cls.Obj(objName).Props.Add(rk.Prop)
        Next
    End Sub

End Module
