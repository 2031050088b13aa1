Imports System.Text.RegularExpressions

' The value each key gets: the control type's own default, Text from the control's name,
' Location/Size/TabIndex from the layout, items from their keys, images, icons and fonts blank.

Public Class ResValue
    ''' <summary>
    ''' BuildResx reads IsNull first, then Binary, then Text. TypeName matters only for the Text
    ''' form.
    ''' </summary>
    Public TypeName As String   ' Nothing: a string
    Public Text As String       ' the value as its TypeConverter reads it
    Public IsNull As Boolean
    Public Binary As Object     ' written with the BinaryFormatter (arrays, list items)
End Class

Public Module Values

    ''' <summary>
    ''' These assembly names are appended to type names by Typed to form assembly-qualified types.
    ''' </summary>
    Const Mscorlib = "mscorlib, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089"
    Const Drawing = "System.Drawing, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"
    Const Forms = "System.Windows.Forms, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089"

    ''' <summary>A name as words: "MI_NuevaCarpeta" gives "Nueva carpeta", "FormPropUsuario" "Prop usuario".</summary>
    Public Function Words(name As String) As String
        Dim s = name
        Dim i = s.IndexOf("_"c)
        ' An underscore that is not the last character cuts the name to what follows it.
        ' Otherwise, a known control prefix is stripped when a capital follows it.
        If i >= 0 AndAlso i < s.Length - 1 Then
            s = s.Substring(i + 1)
        Else
            ' The lookahead requires a capital, accented capitals and Ñ included, right after the
            ' prefix, so "Formato" is left whole.
            Dim m = Regex.Match(s, "^(Form|Label|Button|TextBox|ComboBox|Combo|CheckBox|GroupBox|Panel|MenuItem|TabPage|RadioButton|lbl|txt|cmd|btn|cbo|chk)(?=[A-ZÁÉÍÓÚÑ])")
            If m.Success Then s = s.Substring(m.Length)
        End If
        ' A leading "Texto" is dropped only when a non-lowercase character follows it:
        ' "TextoNombre" gives "Nombre", while "Textos" stays as it is.
        If s.StartsWith("Texto") AndAlso s.Length > 5 AndAlso Not Char.IsLower(s(5)) Then s = s.Substring(5)
        s = s.Replace("_", " ")
        ' Spaces are inserted between a lowercase and an uppercase letter, before the last capital
        ' of a run that is followed by a lowercase letter ("ABCDef" gives "ABC Def"), and between
        ' a letter and a digit ("Total2" gives "Total 2").
        s = Regex.Replace(s, "(?<=\p{Ll})(?=\p{Lu})|(?<=\p{Lu})(?=\p{Lu}\p{Ll})|(?<=\p{L})(?=\d)", " ")
        Dim parts = s.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
        For j = 1 To parts.Length - 1
            ' From the second word on, capitalized words are lowercased, while all-caps words and
            ' single letters are kept: "lvClientes" becomes "lv Clientes", then "Lv clientes".
            If parts(j).Length > 1 AndAlso Regex.IsMatch(parts(j), "^\p{Lu}\p{Ll}+$") Then parts(j) = parts(j).ToLowerInvariant()
        Next
        If parts.Length > 0 AndAlso parts(0).Length > 0 Then parts(0) = Char.ToUpperInvariant(parts(0)(0)) & parts(0).Substring(1)
        Return String.Join(" ", parts)
    End Function

    Public Function IsSeparator(name As String) As Boolean
        ' True when "Sep", "Separador" or "Seperador" appears followed by a digit, an underscore,
        ' the end or a capital: "MI_Sep1" matches, while "Septiembre" does not.
        Return Regex.IsMatch(name, "Sep(arador|erador)?(\d|_|$|\p{Lu})")
    End Function

    ''' <summary>The Text a control shows: captions from its name, fields and lists empty.</summary>
    Public Function TextFor(o As DesignObj, kind As String) As String
        ' The kind "this" is the class itself, so its caption comes from CurrentClass, which must
        ' already be set.
        If kind = "this" Then Return Words(CurrentClass)
        Select Case o.ShortType
            Case "MenuItem"
                Return If(IsSeparator(o.Name), "-", Words(o.Name))
            Case "Label", "LinkLabel", "Button", "CheckBox", "RadioButton", "GroupBox", "TabPage", "ToolBarButton",
                 "ColumnHeader", "StatusBarPanel", "DataGridTextBoxColumn", "DataGridBoolColumn", "PrintPreviewDialog"
                Return Words(o.Name)
        End Select
        ' Every other type, such as TextBox or ComboBox, gets an empty text.
        Return ""
    End Function

    Public CurrentClass As String

    Private Function Typed(type As String, asm As String, text As String) As ResValue
        Return New ResValue With {.TypeName = type & ", " & asm, .Text = text}
    End Function

    Private Function Str(text As String) As ResValue
        Return New ResValue With {.Text = text}
    End Function

    Private Function Null() As ResValue
        Return New ResValue With {.IsNull = True}
    End Function

    Public Function ValueFor(cls As DesignClass, k As ResKey, o As DesignObj, kind As String, this As DesignObj) As ResValue
        Dim cast = k.CastType
        Dim t = cast
        ' Only casts starting with "System." are cut to their last segment: "System.Drawing.Size"
        ' becomes "Size", while "Integer" or "Date()" pass through unchanged.
        If t.StartsWith("System.") Then t = t.Substring(t.LastIndexOf("."c) + 1)
        ' Layout properties are decided by property name before the cast type is looked at.
        Select Case k.Prop
            Case "Location"
                Return Typed("System.Drawing.Point", Drawing, o.X & ", " & o.Y)
            Case "Size"
                Return Typed("System.Drawing.Size", Drawing, o.W & ", " & o.H)
            Case "ClientSize"
                ' The form's own client size is at least 280×120: a layout of 200×90 gives "280,
                ' 120". Any other object gets a fixed 400×300.
                If o.Name = "$this" Then Return Typed("System.Drawing.Size", Drawing, Math.Max(o.W, 280) & ", " & Math.Max(o.H, 120))
                Return Typed("System.Drawing.Size", Drawing, "400, 300")
            Case "TabIndex"
                Return Typed("System.Int32", Mscorlib, o.TabIndex.ToString())
            Case "Width"
                If o.ShortType = "StatusBarPanel" Then Return Typed("System.Int32", Mscorlib, "100")
                ' Width is the caption's text width plus 20, never below 80: a text width of 100
                ' gives "120".
                Return Typed("System.Int32", Mscorlib, Math.Max(80, TextWidth(TextFor(o, kind)) + 20).ToString())
        End Select
        ' String and Object casts take their value from StringFor.
        If cast = "String" OrElse cast = "Object" Then Return StringFor(cls, k, o, kind)
        Select Case t
            Case "Boolean"
                Return Typed("System.Boolean", Mscorlib, BoolFor(k.Prop, o, kind))
            Case "Integer", "Int32"
                Return Typed("System.Int32", Mscorlib, IntFor(k.Prop, o, kind))
            Case "Single"
                Return Typed("System.Single", Mscorlib, "1")
            Case "Char"
                ' PasswordChar gets "*" only when the name contains Contrase, Password or Clave in
                ' any case; otherwise it gets an empty text.
                Dim pw = k.Prop = "PasswordChar" AndAlso Regex.IsMatch(o.Name, "Contrase|Password|Clave", RegexOptions.IgnoreCase)
                Return Typed("System.Char", Mscorlib, If(pw, "*", ""))
            Case "Point"
                ' A Point-typed Padding gets "6, 3", and every other Point gets the origin.
                Return Typed("System.Drawing.Point", Drawing, If(k.Prop = "Padding", "6, 3", "0, 0"))
            Case "Size"
                Return Typed("System.Drawing.Size", Drawing, SizeFor(k.Prop))
            Case "Icon"
                ' Mono's ErrorProvider lays its icon out as soon as a control moves: it needs one.
                If o.ShortType = "ErrorProvider" Then Return New ResValue With {.Binary = New System.Drawing.Icon(System.Drawing.SystemIcons.Error, 16, 16)}
                Return Null()
            Case "Font", "Image", "Bitmap", "Cursor", "ImageListStreamer", "State", "Object"
                Return Null()
            Case "Date()", "DateTime()"
                ' An empty Date array is serialized as a binary value.
                Return New ResValue With {.Binary = New Date() {}}
            Case "ListViewItem"
                Dim cols = 1
                ' The item gets one text per column recorded for the list view, at least one. Only
                ' the first text is filled, with a 1-based number: the third item of lvClientes
                ' reads "Lv clientes 3".
                If cls.Columns.ContainsKey(o.Name) Then cols = Math.Max(1, cls.Columns(o.Name).Count)
                Dim texts(cols - 1) As String
                texts(0) = Words(o.Name) & " " & (k.Index + 1)
                For i = 1 To cols - 1
                    texts(i) = ""
                Next
                Dim item As New System.Windows.Forms.ListViewItem(texts)
                item.UseItemStyleForSubItems = False
                Return New ResValue With {.Binary = item}
            Case "LinkArea"
                ' The link area spans the whole caption, from 0 to its length.
                Return Typed("System.Windows.Forms.LinkArea", Forms, "0, " & TextFor(o, kind).Length)
        End Select
        ' An enum: its default member by name.
        Dim asm = If(cast.StartsWith("System.Drawing."), Drawing, Forms)
        Return Typed(cast, asm, EnumFor(t, k.Prop, o, kind))
    End Function

    Private Function StringFor(cls As DesignClass, k As ResKey, o As DesignObj, kind As String) As ResValue
        Select Case k.Prop
            Case "AccessibleName", "AccessibleDescription"
                Return Null()
            Case "Text"
                Return Str(TextFor(o, kind))
            Case "ToolTip", "ToolTipText", "Error", "Filter", "Title"
                Return Str("")
            Case "NullText"
                ' DataGrid types show "(null)", and other types get an empty text.
                Return Str(If(o.ShortType.StartsWith("DataGrid"), "(null)", ""))
            Case "Items"
                ' List items are numbered from 1 after the words of the control's name.
                Return Str(Words(o.Name) & " " & (k.Index + 1))
            Case "HeaderText", "Titulo", "SubTitulo"
                ' A header or title key read on $this uses the class name instead.
                If o.Name = "$this" Then Return Str(Words(cls.Name))
                Return Str(Words(o.Name))
        End Select
        ' A property of the project's own controls: the words of its name ("LeyendaARMONICAS" gives "ARMONICAS").
        Dim p = Regex.Replace(k.Prop, "(_?Text)$", "")
        p = Regex.Replace(p, "^(Leyenda|Texto|MI_)", "")
        If p = "" Then p = k.Prop
        Return Str(Words(p))
    End Function

    Private Function BoolFor(prop As String, o As DesignObj, kind As String) As String
        Select Case prop
            Case "Visible"
                ' Dialogs and forms default to hidden, and everything else to visible.
                Return If(o.ShortType.EndsWith("Dialog") OrElse o.ShortType = "Form", "False", "True")
            Case "Enabled", "ShowShortcut", "IntegralHeight", "Wrappable", "LabelWrap", "WordWrap", "ShowToolTips"
                Return "True"
            Case "AutoSize"
                ' AutoSize is True only for the "text" kind.
                Return If(kind = "text", "True", "False")
        End Select
        Return "False"
    End Function

    Private Function IntFor(prop As String, o As DesignObj, kind As String) As String
        Select Case prop
            Case "ImageIndex", "SelectedImageIndex" : Return "-1"
            Case "MaxLength" : Return "32767"
            Case "ItemHeight" : Return "16"
            Case "MaxDropDownItems" : Return "8"
            Case "Indent" : Return "19"
            Case "MinExtra", "MinSize" : Return "25"
        End Select
        Return "0"
    End Function

    Private Function SizeFor(prop As String) As String
        Select Case prop
            Case "AutoScaleBaseSize" : Return "5, 13"
            Case "ImageSize" : Return "16, 16"
            Case "CalendarDimensions" : Return "1, 1"
            Case "ItemSize" : Return "0, 20" ' Mono draws tabs of height 0 with the default (0, 0)
        End Select
        Return "0, 0"
    End Function

    Private Function EnumFor(enumType As String, prop As String, o As DesignObj, kind As String) As String
        Select Case enumType
            Case "AnchorStyles" : Return "Top, Left"
            ' DockStyle takes the object's own Dock value rather than a fixed default.
            Case "DockStyle" : Return o.Dock
            Case "ImeMode" : Return "NoControl"
            Case "RightToLeft" : Return "Inherit"
            Case "ContentAlignment"
                If prop = "TextAlign" Then
                    ' TextAlign depends on the kind: labels get TopLeft, check controls get
                    ' MiddleLeft, and everything else gets MiddleCenter.
                    If kind = "label" Then Return "TopLeft"
                    If kind = "check" Then Return "MiddleLeft"
                    Return "MiddleCenter"
                End If
                If prop = "CheckAlign" Then Return "MiddleLeft"
                Return "MiddleCenter"
            Case "HorizontalAlignment" : Return "Left"
            Case "ToolBarTextAlign" : Return "Underneath"
            Case "FlatStyle" : Return "Standard"
            Case "Appearance", "TabAppearance", "ToolBarAppearance" : Return "Normal"
            Case "ListViewAlignment", "TabAlignment" : Return "Top"
            ' LeftRightAlignment is Right only for UpDownAlign, and Left otherwise.
            Case "LeftRightAlignment" : Return If(prop = "UpDownAlign", "Right", "Left")
            Case "ScrollBars" : Return "None"
            Case "RichTextBoxScrollBars" : Return "Both"
            Case "Shortcut" : Return "None"
            Case "FormStartPosition" : Return "WindowsDefaultLocation"
            Case "PictureBoxSizeMode" : Return "Normal"
            Case "ErrorIconAlignment" : Return "MiddleRight"
            Case "Day" : Return "Default"
        End Select
        ' For an unlisted enum, a warning naming the type and property goes to standard error, and
        ' "0" is written as its value.
        Console.Error.WriteLine("ResxGen: no default known for " & enumType & " (" & prop & "); 0 written")
        Return "0"
    End Function

End Module
