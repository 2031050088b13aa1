Imports System.IO
Imports System.Text
Imports System.Xml.Linq
Imports System.Runtime.Serialization.Formatters.Binary

' ResxGen: for each class of a project whose Designer code reads New ResourceManager(GetType(X)),
' writes X.resx (the keys the code reads, typed as it casts them) into an output folder, with the
' keys of a .resx committed beside the class merged over them; build/resources.targets embeds each
' as X.resources in place of the committed file (listed in <outDir>.merged).
'   ResxGen <outDir> <rootNamespace> <file listing the project's .vb sources> [<repo root>]
' The repo root lets a form size the user controls of other parts as their own layout does.

Module Program

    Function Main(args As String()) As Integer
        If args.Length < 3 Then
            Console.Error.WriteLine("usage: ResxGen <outDir> <rootNamespace> <sourceListFile> [<repoRoot>]")
            Return 2
        End If
        ' The first three arguments are the output folder, the root namespace and the path of the
        ' source list; a fourth is optional.
        Dim outDir = args(0), rootNs = args(1)
        Dim sources As New List(Of String)
        For Each l In File.ReadAllLines(args(2))
            ' Only non-blank lines ending in .vb, in any case, are kept. Each is trimmed and made
            ' absolute so it can be compared with the full paths found under the repo root.
            If l.Trim() <> "" AndAlso l.Trim().EndsWith(".vb", StringComparison.OrdinalIgnoreCase) Then sources.Add(Path.GetFullPath(l.Trim()))
        Next

        ' Every part's classes, for the sizes of user controls and base classes.
        Dim index As New Dictionary(Of String, DesignClass)
        ' Scans the src tree of each immediate subfolder of the repo root. Files already in the
        ' project's own list are skipped, so those classes are parsed once, under the root
        ' namespace; the other parts are parsed with an empty namespace.
        If args.Length > 3 AndAlso Directory.Exists(args(3)) Then
            Dim own = New HashSet(Of String)(sources)
            Dim others As New List(Of String)
            For Each d In Directory.GetDirectories(args(3))
                Dim src = Path.Combine(d, "src")
                If Not Directory.Exists(src) Then Continue For
                For Each f In Directory.GetFiles(src, "*.vb", SearchOption.AllDirectories)
                    If f.Contains("/obj/") OrElse f.Contains("/bin/") OrElse own.Contains(f) Then Continue For
                    others.Add(f)
                Next
            Next
            ParseFiles(others, "", index)
        End If
        Dim classes As New Dictionary(Of String, DesignClass)
        ParseFiles(sources, rootNs, classes)
        ' Classes are grouped by short name rather than full name, so same-named classes from
        ' every part reach the Sizer together; classes from the other parts come before the
        ' project's own.
        Dim byName As New Dictionary(Of String, List(Of DesignClass))
        For Each c In index.Values.Concat(classes.Values)
            If Not byName.ContainsKey(c.Name) Then byName(c.Name) = New List(Of DesignClass)
            byName(c.Name).Add(c)
        Next

        Dim sizer As New Sizer(byName)
        Directory.CreateDirectory(outDir)
        Dim written As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        Dim merged As New List(Of String)
        For Each c In classes.Values
            ' A file is written only for a class that builds a ResourceManager and reads at least
            ' one key. This guarantees the generated XML has at least one data element for Merge
            ' to anchor on.
            If Not c.HasResources OrElse c.Keys.Count = 0 Then Continue For
            Dim target = Path.Combine(outDir, c.FullName & ".resx")
            Dim content = BuildResx(c, sizer)
            Dim committed = CommittedResx(c)
            ' The committed file's keys override the generated ones, and its path is recorded for
            ' the .merged list.
            If committed IsNot Nothing Then content = Merge(content, committed) : merged.Add(committed)
            WriteIfChanged(target, content)
            written.Add(Path.GetFullPath(target))
        Next
        ' The list file sits beside the output folder, named after it, with one committed path per
        ' line joined by LF. It is empty when nothing was merged.
        WriteIfChanged(outDir & ".merged", String.Join(vbLf, merged))
        ' Any .resx left in the folder by a class that no longer produces one is deleted; the
        ' comparison ignores case.
        For Each f In Directory.GetFiles(outDir, "*.resx")
            If Not written.Contains(Path.GetFullPath(f)) Then File.Delete(f)
        Next
        Return 0
    End Function

    ''' <summary>The generated set with each key of the committed one (and the assemblies it names) put in its place.</summary>
    Function Merge(generated As String, committed As String) As String
        ' The generated content arrives as XML text, while the committed one is loaded from its
        ' path on disk.
        Dim g = XDocument.Parse(generated), c = XDocument.Load(committed)
        Dim firstData = g.Root.Element("data")
        ' Committed assembly elements are inserted before the first generated data element, so
        ' they precede every entry that might refer to them.
        For Each a In c.Root.Elements("assembly")
            firstData.AddBeforeSelf(a)
        Next
        For Each d In c.Root.Elements("data")
            ' Matching is by exact name attribute. A committed key replaces its generated twin in
            ' place, keeping the order, and a key the generator did not produce is appended at the
            ' end.
            Dim same = g.Root.Elements("data").FirstOrDefault(Function(x) CStr(x.Attribute("name")) = CStr(d.Attribute("name")))
            If same IsNot Nothing Then same.ReplaceWith(d) Else g.Root.Add(d)
        Next
        ' XDocument.ToString leaves out the declaration, so it is prepended by hand.
        Return g.Declaration.ToString() & vbLf & g.ToString() & vbLf
    End Function

    ''' <summary>A .resx committed beside the class's files, named after the class or a Designer file.</summary>
    Function CommittedResx(c As DesignClass) As String
        ' Files are tried in the order of c.Files. For each file, the name of the class is tried
        ' before the name of the source file: class Foo in Dir/Bar.Designer.vb tries Dir/Foo.resx,
        ' then Dir/Bar.resx.
        For Each f In c.Files
            Dim dir = Path.GetDirectoryName(f)
            Dim baseName = Path.GetFileName(f)
            ' Because cut must be above zero, a file name that begins with ".Designer." falls back
            ' to its name without the extension.
            Dim cut = baseName.IndexOf(".Designer.", StringComparison.OrdinalIgnoreCase)
            Dim candidates = {Path.Combine(dir, c.Name & ".resx"),
                              Path.Combine(dir, If(cut > 0, baseName.Substring(0, cut), Path.GetFileNameWithoutExtension(f)) & ".resx")}
            For Each r In candidates
                If File.Exists(r) Then Return r
            Next
        Next
        Return Nothing
    End Function

    ''' <summary>Sizes of the project's own controls, from their own layout (or the size their code sets).</summary>
    Class Sizer
        Private ReadOnly ByName As Dictionary(Of String, List(Of DesignClass))
        ''' <summary>
        ''' Results are cached even when they are Nothing, so a name with no known size is never
        ''' worked out twice.
        ''' </summary>
        Private ReadOnly Cache As New Dictionary(Of String, Size?)
        ''' <summary>
        ''' Holds the names being sized right now. A name met again while its own size is being
        ''' worked out yields Nothing instead of recursing, and that Nothing is not cached.
        ''' </summary>
        Private ReadOnly Busy As New HashSet(Of String)

        Sub New(byName As Dictionary(Of String, List(Of DesignClass)))
            Me.ByName = byName
        End Sub

        Function SizeOf(typeName As String) As Size?
            Dim r As Size? = Nothing
            If Cache.TryGetValue(typeName, r) Then Return r
            If Busy.Contains(typeName) OrElse Not ByName.ContainsKey(typeName) Then Return Nothing
            Busy.Add(typeName)
            For Each c In ByName(typeName)
                Dim s As Size? = Nothing
                Dim committed = CommittedResx(c)
                ' Takes the first $this.Size or $this.ClientSize value, written "W, H", from the
                ' committed resx text.
                Dim m = If(committed Is Nothing, Nothing, Text.RegularExpressions.Regex.Match(File.ReadAllText(committed),
                    "name=""\$this\.(?:Client)?Size""[^>]*>\s*<value>\s*(\d+),\s*(\d+)"))
                ' Sources are tried in priority order: a size in the committed resx, then the
                ' layout of a class that reads resources, then a literal size its code sets.
                If m IsNot Nothing AndAlso m.Success Then
                    s = New Size(CInt(m.Groups(1).Value), CInt(m.Groups(2).Value))
                ElseIf c.HasResources Then
                    s = Run(c).ContentSize
                ElseIf c.Objs.ContainsKey("$this") AndAlso c.Obj("$this").LiteralSize.HasValue Then
                    s = c.Obj("$this").LiteralSize
                End If
                ' Among classes sharing the name, the largest area wins: 150×150 (22500) beats
                ' 200×100 (20000).
                If s.HasValue AndAlso (Not r.HasValue OrElse s.Value.W * s.Value.H > r.Value.W * r.Value.H) Then r = s
            Next
            Busy.Remove(typeName)
            Cache(typeName) = r
            Return r
        End Function

        ''' <summary>The height a base class's own docked children and layout take at the top.</summary>
        Function TopOf(baseType As String) As Integer
            ' The namespace is dropped, so "A.B.PanelBase" is looked up as "PanelBase"; an unknown
            ' base gives 0.
            Dim n = baseType.Substring(baseType.LastIndexOf("."c) + 1)
            If Not ByName.ContainsKey(n) Then Return 0
            Dim top = 0
            For Each c In ByName(n)
                Dim t = 0
                For Each o In c.Objs.Values
                    ' Heights of direct children of $this that are docked Top and have a literal
                    ' size are added together.
                    If o.Parent = "$this" AndAlso o.LiteralDock = "Top" AndAlso o.LiteralSize.HasValue Then t += o.LiteralSize.Value.H
                Next
                ' For a class with resources and children, the laid-out content height is used
                ' when it exceeds that sum.
                If c.HasResources AndAlso c.Obj("$this").Children.Count > 0 Then t = Math.Max(t, Run(c).ContentSize.H)
                ' The base's own base adds its top height too, and the largest total across
                ' same-named classes is kept.
                top = Math.Max(top, t + TopOf(c.BaseType))
            Next
            Return top
        End Function

        Function Run(c As DesignClass) As Layout.Engine
            ' ValueFor reads Values.CurrentClass for the form's caption. It is saved and restored
            ' because SizeOf can run nested layouts for inner controls while this one is in
            ' progress.
            Dim saved = Values.CurrentClass
            Values.CurrentClass = c.Name
            ' The engine receives SizeOf as a callback for sizing nested controls, and the height
            ' taken by the base class as a top offset.
            Dim e As New Layout.Engine(c, AddressOf SizeOf, If(c.BaseType = "", 0, TopOf(c.BaseType)))
            e.Run()
            Values.CurrentClass = saved
            Return e
        End Function
    End Class

    Function BuildResx(c As DesignClass, sizer As Sizer) As String
        Dim engine = sizer.Run(c)
        ' This is set again after Run, because Run restores the previous value and ValueFor needs
        ' this class.
        Values.CurrentClass = c.Name
        Dim this = c.Obj("$this")
        ' $this is placed at the origin with the laid-out content size; ValueFor raises that to at
        ' least 280×120 for ClientSize.
        this.W = engine.ContentSize.W : this.H = engine.ContentSize.H : this.X = 0 : this.Y = 0
        Dim sb As New StringBuilder
        sb.AppendLine("<?xml version=""1.0"" encoding=""utf-8""?>")
        sb.AppendLine("<!-- Generated by tools/ResxGen from the Designer code of " & c.FullName & "; not committed. -->")
        sb.AppendLine("<root>")
        sb.AppendLine("  <resheader name=""resmimetype""><value>text/microsoft-resx</value></resheader>")
        sb.AppendLine("  <resheader name=""version""><value>2.0</value></resheader>")
        sb.AppendLine("  <resheader name=""reader""><value>System.Resources.ResXResourceReader, System.Windows.Forms, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089</value></resheader>")
        sb.AppendLine("  <resheader name=""writer""><value>System.Resources.ResXResourceWriter, System.Windows.Forms, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089</value></resheader>")
        For Each k In c.Keys
            Dim o = c.Obj(k.ObjName)
            Dim v = Values.ValueFor(c, k, o, engine.KindOf(o), this)
            Dim name = Esc(k.Key)
            ' The checks run in a fixed order: a null reference, then a serialized object, then an
            ' untyped string, then a typed value read by its converter.
            If v.IsNull Then
                sb.AppendLine("  <data name=""" & name & """ type=""System.Resources.ResXNullRef, System.Windows.Forms, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089""><value /></data>")
            ElseIf v.Binary IsNot Nothing Then
                ' Binary values are serialized with BinaryFormatter and base64-encoded under the
                ' resx binary mimetype.
                Dim ms As New MemoryStream
                Dim bf As New BinaryFormatter
                bf.Serialize(ms, v.Binary)
                sb.AppendLine("  <data name=""" & name & """ mimetype=""application/x-microsoft.net.object.binary.base64""><value>" & Convert.ToBase64String(ms.ToArray()) & "</value></data>")
            ElseIf v.TypeName Is Nothing Then
                sb.AppendLine("  <data name=""" & name & """ xml:space=""preserve""><value>" & Esc(v.Text) & "</value></data>")
            Else
                sb.AppendLine("  <data name=""" & name & """ type=""" & Esc(v.TypeName) & """><value>" & Esc(v.Text) & "</value></data>")
            End If
        Next
        sb.AppendLine("</root>")
        Return sb.ToString()
    End Function

    Function Esc(s As String) As String
        ' Escapes the XML special characters &, <, >, " and ' as entities; it is used on names,
        ' type names and texts alike.
        Return Security.SecurityElement.Escape(s)
    End Function

    Sub WriteIfChanged(path As String, content As String)
        ' The whole text is compared, so an identical file keeps its timestamp; the write uses
        ' UTF-8 without a byte order mark.
        If File.Exists(path) AndAlso File.ReadAllText(path) = content Then Return
        File.WriteAllText(path, content, New UTF8Encoding(False))
    End Sub

End Module
