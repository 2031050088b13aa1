' The plain layout: the children of each container in reading order (the order the designer
' created them), one row each, with the caption, the field (or value label) and the unit of one name
' (L_TextoRPM, NB_RPM, L_UnidadRPM) sharing a row; a new column when a column grows past MaxColumn;
' the buttons (and panels of buttons) in a row below; the tool bar, status bar and splitters docked
' as their types dock by default; containers grown to hold their children, lists, boxes and the
' pictures the code paints as wide as their column.

Public Module Layout

    ''' <summary>
    ''' Gap separates items and rows, and Margin pads each container. MaxColumn is the y past which
    ''' rows start a new column, and CharW is the estimated width of one character in pixels.
    ''' </summary>
    Const Gap = 6
    Const Margin = 8
    Const MaxColumn = 600
    Const CharW = 7

    ''' <summary>
    ''' Maps the last segment of a type name to a layout kind by checking exact names first, then
    ''' name patterns, else returning "custom". "ToolBarButton" is caught as a component before the
    ''' ToolBar rule, and "TreeViewMaquina" falls to the list rule.
    ''' </summary>
    Public Function Kind(typeName As String) As String
        Dim t = typeName
        Dim i = t.LastIndexOf("."c)
        If i >= 0 Then t = t.Substring(i + 1)
        Select Case t
            Case "Button" : Return "button"
            Case "Label", "LinkLabel" : Return "label"
            Case "TextBox", "MaskedTextBox" : Return "text"
            Case "ComboBox" : Return "combo"
            Case "DateTimePicker" : Return "date"
            Case "CheckBox", "RadioButton" : Return "check"
            Case "GroupBox" : Return "group"
            Case "Panel" : Return "panel"
            Case "TabControl" : Return "tabs"
            Case "TabPage" : Return "tabpage"
            Case "StatusBar" : Return "statusbar"
            Case "Splitter" : Return "splitter"
            Case "PictureBox" : Return "picture"
            Case "ProgressBar" : Return "progress"
            Case "TrackBar" : Return "track"
            Case "HScrollBar", "VScrollBar" : Return "scroll"
            Case "MonthCalendar" : Return "calendar"
            Case "ListView", "TreeView", "ListBox", "CheckedListBox", "DataGrid", "RichTextBox" : Return "list"
            Case "MenuItem", "ContextMenu", "MainMenu", "ImageList", "ToolTip", "ErrorProvider", "Timer", "ColumnHeader",
                 "ToolBarButton", "StatusBarPanel", "OpenFileDialog", "SaveFileDialog", "PrintDialog", "PrintPreviewDialog",
                 "PageSetupDialog", "FolderBrowserDialog", "ColorDialog", "FontDialog", "PrintDocument", "Container",
                 "HelpProvider", "NotifyIcon", "DataGridTableStyle", "DataGridTextBoxColumn", "DataGridBoolColumn"
                Return "component"
        End Select
        If t.EndsWith("UpDown") OrElse t.Contains("UpDownWith") Then Return "updown"
        If t.Contains("ToolBar") Then Return "toolbar"
        If t.Contains("TreeView") OrElse t.Contains("ListView") OrElse t.StartsWith("Lista") OrElse t.StartsWith("Arbol") OrElse t.StartsWith("TV") Then Return "list"
        Return "custom"
    End Function

    ''' <summary>The dock a type takes by default (the value of its Dock key).</summary>
    Public Function DefaultDock(k As String) As String
        Select Case k
            Case "toolbar" : Return "Top"
            Case "statusbar" : Return "Bottom"
            Case "splitter" : Return "Left"
        End Select
        Return "None"
    End Function

    Public Function TextWidth(s As String) As Integer
        ' A rough estimate: a 7-character caption counts as 49 pixels.
        Return If(s Is Nothing, 0, s.Length * CharW)
    End Function

    ''' <summary>
    ''' Lays out one DesignClass by writing X, Y, W, H, Placed, TabIndex and Dock into its objects,
    ''' and leaves the form's own size in ContentSize.
    ''' </summary>
    Public Class Engine
        Private ReadOnly Cls As DesignClass
        ''' <summary>
        ''' Returns the size of a custom type by its short name. Nothing leaves the default of 320
        ''' by 200.
        ''' </summary>
        Private ReadOnly SizeOf As Func(Of String, Size?)
        ''' <summary>
        ''' Extra room reserved above the form's first row.
        ''' </summary>
        Private ReadOnly TopReserve As Integer

        Public Sub New(cls As DesignClass, sizeOfType As Func(Of String, Size?), baseTop As Integer)
            Me.Cls = cls
            Me.SizeOf = sizeOfType
            Me.TopReserve = baseTop
        End Sub

        Public ContentSize As Size

        Public Sub Run()
            For Each o In Cls.Objs.Values
                o.Placed = False
                Dim k = KindOf(o)
                ' For example, a StatusBar with a Dock key docks Bottom, while a Panel the code
                ' docks Fill, with no key, keeps "Fill".
                o.Dock = If(o.Props.Contains("Dock"), DefaultDock(k), If(o.LiteralDock, "None"))
            Next
            Dim this = Cls.Obj("$this")
            ' The form's children start at the margin, lowered by the reserved top.
            ContentSize = LayoutContainer(this, Margin, Margin + TopReserve)
            ' A control that draws itself (no children of its own) gets room to draw.
            If Not this.Children.Exists(Function(n) Cls.Obj(n).Placed) Then ContentSize = New Size(320, 200)
            ' Objects no container holds (components, controls added later by code).
            For Each o In Cls.Objs.Values
                If Not o.Placed AndAlso o.Name <> "$this" Then
                    ' These get their measured size at 0, 0, so every object ends up with a size.
                    Dim s = Measure(o)
                    o.W = s.W : o.H = s.H : o.X = 0 : o.Y = 0
                End If
            Next
        End Sub

        Public Function KindOf(o As DesignObj) As String
            If o.Name = "$this" Then Return "this"
            Return Kind(o.TypeName)
        End Function

        Private Function Caption(o As DesignObj) As String
            Return Values.TextFor(o, KindOf(o))
        End Function

        ''' <summary>The size a control gets; containers are laid out first.</summary>
        Public Function Measure(o As DesignObj) As Size
            Dim k = KindOf(o)
            ' A size set in code wins unless the resources also hold one.
            If o.LiteralSize.HasValue AndAlso Not o.Props.Contains("Size") Then Return o.LiteralSize.Value
            Select Case k
                ' A 7-character caption measures 69 and is raised to the 75 minimum. A label with
                ' a 6-character caption measures 50 and is raised to 60.
                Case "button" : Return New Size(Math.Max(75, TextWidth(Caption(o)) + 20), 23)
                Case "label" : Return New Size(Math.Max(60, TextWidth(Caption(o)) + 8), 20)
                Case "text" : Return New Size(180, 20)
                Case "combo" : Return New Size(180, 21)
                Case "updown" : Return New Size(100, 20)
                Case "date" : Return New Size(200, 20)
                Case "check" : Return New Size(TextWidth(Caption(o)) + 30, 24)
                Case "list" : Return New Size(320, 180)
                Case "picture" : Return If(o.Painted, New Size(240, 180), New Size(32, 32))
                Case "progress" : Return New Size(240, 20)
                Case "track" : Return New Size(160, 45)
                Case "scroll" : Return New Size(17, 100)
                Case "calendar" : Return New Size(230, 160)
                Case "toolbar" : Return New Size(200, 42)
                Case "statusbar" : Return New Size(200, 22)
                Case "splitter" : Return New Size(3, 100)
                Case "tabs" : Return LayoutTabs(o)
                Case "group", "panel", "tabpage"
                    If o.Children.Count = 0 Then Return If(k = "group", New Size(240, 60), New Size(240, 120))
                    ' Measuring a container also places its children, so nested containers are
                    ' laid out from the inside out. Group contents start 20 down to clear the
                    ' caption.
                    Dim s = LayoutContainer(o, Margin, If(k = "group", 20, Margin))
                    If k = "group" Then s.W = Math.Max(s.W, TextWidth(Caption(o)) + 24)
                    Return s
                Case "custom"
                    If o.Children.Count > 0 Then Return LayoutContainer(o, Margin, Margin)
                    Dim known = SizeOf(o.ShortType)
                    Return If(known, New Size(320, 200))
            End Select
            Return New Size(100, 23)
        End Function

        ''' <summary>
        ''' Every page is measured, which lays out its children, and all pages take the size of the
        ''' largest, widened to the tab captions if those need more. For example, pages of 300 by
        ''' 150 and 250 by 200, with narrower captions, become 300 by 200 at (4, 22), and the
        ''' control becomes 308 by 226.
        ''' </summary>
        Private Function LayoutTabs(o As DesignObj) As Size
            Dim w = 200, h = 100
            For Each n In o.Children
                Dim p = Cls.Obj(n)
                Dim s = Measure(p)
                w = Math.Max(w, s.W) : h = Math.Max(h, s.H)
            Next
            Dim tabsW = 0
            For Each n In o.Children
                tabsW += TextWidth(Caption(Cls.Obj(n))) + 16
            Next
            w = Math.Max(w, tabsW)
            Dim i = 0
            For Each n In o.Children
                Dim p = Cls.Obj(n)
                p.X = 4 : p.Y = 22 : p.W = w : p.H = h : p.Placed = True : p.TabIndex = i : i += 1
            Next
            Return New Size(w + 8, h + 26)
        End Function

        ''' <summary>The name without its type prefix, nor "Texto" (a caption) or "Unidad" (a unit).</summary>
        Private Function Stem(name As String) As String
            ' "L_TextoRPM", "NB_RPM" and "L_UnidadRPM" all give "rpm". "L_Texto" stays "texto",
            ' since nothing would follow the prefix.
            Dim i = name.IndexOf("_"c)
            Dim s = If(i >= 0, name.Substring(i + 1), name)
            For Each p In {"Texto", "Unidad"}
                If s.StartsWith(p) AndAlso s.Length > p.Length Then s = s.Substring(p.Length)
            Next
            Return s.ToLowerInvariant()
        End Function

        ''' <summary>Order within a row: caption, value or field, unit.</summary>
        Private Function RowRank(o As DesignObj, hasCaption As Boolean) As Integer
            Dim i = o.Name.IndexOf("_"c)
            Dim s = If(i >= 0, o.Name.Substring(i + 1), o.Name)
            ' Non-labels rank after the caption. A label with no prefix is the value when the row
            ' has a caption, and otherwise it is the caption itself. For example, L_RPM beside
            ' L_TextoRPM ranks 1.
            If KindOf(o) <> "label" Then Return 1
            If s.StartsWith("Unidad") Then Return 2
            If s.StartsWith("Texto") Then Return 0
            Return If(hasCaption, 1, 0)
        End Function

        Private Shared Function IsField(k As String) As Boolean
            Return k = "text" OrElse k = "combo" OrElse k = "updown" OrElse k = "date"
        End Function

        ''' <summary>Places the children of a container from (x0, y0); returns the size it needs.</summary>
        Private Function LayoutContainer(c As DesignObj, x0 As Integer, y0 As Integer) As Size
            Dim kids As New List(Of DesignObj)
            ' Children are taken last-added first.
            For i = c.Children.Count - 1 To 0 Step -1
                kids.Add(Cls.Obj(c.Children(i)))
            Next
            ' All children are measured before any is placed, so nested containers are already
            ' laid out.
            For Each k In kids
                Dim s = Measure(k)
                k.W = s.W : k.H = s.H
            Next
            ' Docked children: the tool and status bars, splitters, and what the code docks itself.
            Dim top = 0, bottom = 0, left = 0
            Dim tab = 0
            ' Top bars stack down from 0 and Left bars across from 0, while Bottom bars are only
            ' summed here and placed at the end. Fill and Right docks are skipped here and kept
            ' out of the rows, so they keep only their measured size.
            For Each k In kids
                Select Case k.Dock
                    Case "Top" : k.X = 0 : k.Y = top : top += k.H
                    Case "Bottom" : bottom += k.H
                    Case "Left" : k.X = left : k.Y = 0 : left += k.W
                    Case Else : Continue For
                End Select
                k.Placed = True : k.TabIndex = tab : tab += 1
            Next
            ' Rows in reading order; a label and the field of the same name share a row.
            Dim rows As New List(Of List(Of DesignObj))
            Dim buttons As New List(Of DesignObj)
            Dim used As New HashSet(Of DesignObj)
            For Each k In kids
                ' Code-positioned objects without a Location key keep their own place and stay out
                ' of the rows.
                If used.Contains(k) OrElse k.Dock <> "None" OrElse (k.LiteralLocation AndAlso Not k.Props.Contains("Location")) Then Continue For
                Dim kk = KindOf(k)
                If kk = "component" Then Continue For
                used.Add(k)
                If kk = "button" OrElse (kk = "panel" AndAlso k.Children.Count > 0 AndAlso
                    k.Children.TrueForAll(Function(n) KindOf(Cls.Obj(n)) = "button")) Then buttons.Add(k) : Continue For
                Dim row As New List(Of DesignObj) From {k}
                If kk = "label" OrElse IsField(kk) Then
                    ' The caption, the field (or the label showing the value) and the unit of one name share a row.
                    Dim st = Stem(k.Name)
                    row.AddRange(kids.FindAll(Function(o) Not used.Contains(o) AndAlso o.Dock = "None" AndAlso
                        (KindOf(o) = "label" OrElse IsField(KindOf(o))) AndAlso Stem(o.Name) = st))
                    For Each o In row
                        used.Add(o)
                    Next
                    ' At most three objects share a row; the rest are marked unused again.
                    If row.Count > 3 Then
                        For Each o In row.GetRange(3, row.Count - 3)
                            used.Remove(o)
                        Next
                        row = row.GetRange(0, 3)
                    End If
                    Dim hasCaption = row.Exists(Function(o) KindOf(o) = "label" AndAlso o.Name.Contains("_Texto"))
                    ' OrderBy is stable, so equal ranks keep reading order.
                    row = row.OrderBy(Function(o) RowRank(o, hasCaption)).ToList()
                End If
                rows.Add(row)
            Next
            ' All multi-item rows, in every column, share the widest first item's width, so the
            ' captions line up.
            Dim labelW = 0
            For Each r In rows
                If r.Count > 1 Then labelW = Math.Max(labelW, r(0).W)
            Next
            Dim startY = y0 + top
            Dim colX = x0 + left, y = startY, colRight = colX, maxRight = colX, maxBottom = startY
            Dim colStart = 0
            Dim colOf As New List(Of Integer)
            Dim colRights As New List(Of Integer)
            For Each r In rows
                Dim h = 0
                For Each o In r
                    h = Math.Max(h, o.H)
                Next
                ' For example, labelW 80, a 180 field and a 60 unit give 80 + 6 + 180 + 6 + 60 =
                ' 332.
                Dim w = r(0).W
                If r.Count > 1 Then
                    w = labelW
                    For Each o In r.Skip(1)
                        w += Gap + o.W
                    Next
                End If
                ' A column's first row is never moved, so a row taller than the limit still stands
                ' alone. The next column starts 12 past the widest row of the previous one.
                If y + h > MaxColumn AndAlso y > startY Then
                    colRights.Add(colRight)
                    colX = colRight + 2 * Gap : y = startY : colRight = colX
                End If
                If r.Count > 1 Then
                    ' Items are centred in their row: a 20-high label in a 24-high row sits 2
                    ' lower.
                    Place(r(0), colX, y + (h - r(0).H) \ 2, tab)
                    r(0).W = labelW
                    Dim x = colX + labelW + Gap
                    For Each o In r.Skip(1)
                        Place(o, x, y + (h - o.H) \ 2, tab)
                        x += o.W + Gap
                    Next
                Else
                    Place(r(0), colX, y, tab)
                End If
                ' colOf keeps each row's column number, which is the count of columns already
                ' closed.
                colOf.Add(colRights.Count)
                colRight = Math.Max(colRight, colX + w)
                y += h + Gap
                maxBottom = Math.Max(maxBottom, y - Gap)
            Next
            colRights.Add(colRight)
            For Each cr In colRights
                maxRight = Math.Max(maxRight, cr)
            Next
            ' Lists and boxes as wide as their column.
            For i = 0 To rows.Count - 1
                Dim r = rows(i)
                If r.Count = 1 Then
                    Dim kk = KindOf(r(0))
                    If kk = "list" OrElse (kk = "picture" AndAlso r(0).Painted) OrElse kk = "progress" OrElse kk = "custom" OrElse kk = "group" OrElse kk = "panel" OrElse kk = "tabs" Then
                        ' For example, in a column ending at 400, a list at X 8 widens from 320 to
                        ' 392. Its contents are not laid out again.
                        r(0).W = Math.Max(r(0).W, colRights(colOf(i)) - r(0).X)
                    End If
                End If
            Next
            ' Buttons in a row below, wrapped at the width of what stands above.
            If buttons.Count > 0 Then
                ' The wrap limit is always wide enough for four 75-wide buttons: with x0 of 8 and
                ' no left bars, it is at least 332.
                Dim wrapAt = Math.Max(maxRight, x0 + left + 4 * (75 + Gap))
                Dim bx = x0 + left, by = If(rows.Count > 0, maxBottom + Margin, startY)
                For Each b In buttons
                    ' A button that would pass the limit starts a new line, unless it is already
                    ' first on its line.
                    If bx + b.W > wrapAt AndAlso bx > x0 + left Then bx = x0 + left : by += b.H + Gap
                    Place(b, bx, by, tab)
                    bx += b.W + Gap
                    maxRight = Math.Max(maxRight, bx - Gap)
                    maxBottom = Math.Max(maxBottom, by + b.H)
                Next
            End If
            ' Width is the right edge plus the margin, at least enough for the left bars. Height
            ' adds the bottom bars.
            Dim size As New Size(Math.Max(maxRight + Margin, left + 2 * Margin), maxBottom + Margin + bottom)
            ' Docked bars span the container.
            Dim yb = size.H
            For Each k In kids
                Select Case k.Dock
                    ' Top bars take the full width, and the height grows to hold them when nothing
                    ' else did.
                    Case "Top" : k.W = size.W : size.H = Math.Max(size.H, k.Y + k.H)
                    ' The first Bottom bar in kids sits lowest, and each later one sits above it.
                    Case "Bottom" : yb -= k.H : k.X = 0 : k.Y = yb : k.W = size.W
                    Case "Left" : k.H = size.H
                End Select
            Next
            Return size
        End Function

        ''' <summary>
        ''' tab is shared by reference, so tab order follows placement: docked bars first, then
        ''' rows, then buttons.
        ''' </summary>
        Private Sub Place(o As DesignObj, x As Integer, y As Integer, ByRef tab As Integer)
            o.X = x : o.Y = y : o.Placed = True : o.TabIndex = tab : tab += 1
        End Sub
    End Class

End Module
