Imports System.Reflection

''' <summary>
''' What a test does on a window or control, as a user does it: its parts and handlers by their
''' names in the code (private ones too). Each project adds its own in a Partial Module Partes.
''' </summary>
Partial Public Module Partes

    ''' <summary>A step that answers a message box or closes a dialog.</summary>
    Public Function Responder(Resultado As DialogResult) As Action(Of Form)
        Return Sub(F) F.DialogResult = Resultado
    End Function

    ''' <summary>A field or property by its name (private ones too, of the class or its bases).</summary>
    Public Function Parte(Of T)(Objeto As Object, Nombre As String) As T
        Const Todos As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly
        Dim Tipo As Type = Objeto.GetType()
        Do
            Dim Campo As FieldInfo = Tipo.GetField(Nombre, Todos)
            If Campo IsNot Nothing Then Return CType(Campo.GetValue(Objeto), T)
            Dim Prop As PropertyInfo = Tipo.GetProperty(Nombre, Todos)
            If Prop IsNot Nothing Then Return CType(Prop.GetValue(Objeto), T)
            Tipo = Tipo.BaseType
        Loop While Tipo IsNot Nothing
        Throw New MissingMemberException(Objeto.GetType().Name, Nombre)
    End Function

    Public Sub Fijar(Objeto As Object, Nombre As String, Valor As Object)
        Objeto.GetType().GetField(Nombre, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).SetValue(Objeto, Valor)
    End Sub

    ''' <summary>Calls a method by its name and number of arguments (a handler the program calls on an event a test can't raise).</summary>
    Public Function Invocar(Objeto As Object, Nombre As String, ParamArray Argumentos() As Object) As Object
        Dim Tipo As Type = Objeto.GetType()
        Dim Metodo As MethodInfo = Nothing
        Do While Metodo Is Nothing
            Metodo = Tipo.GetMethods(BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly) _
                .FirstOrDefault(Function(M) M.Name = Nombre AndAlso M.GetParameters().Length = Argumentos.Length)
            Tipo = Tipo.BaseType
        Loop
        Try
            Return Metodo.Invoke(Objeto, Argumentos)
        Catch ex As TargetInvocationException
            Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
            Throw
        End Try
    End Function

    ''' <summary>A click on a button (shown and enabled) or on a menu item.</summary>
    Public Sub Clic(Objeto As Object, Nombre As String)
        Dim Elemento As Object = Parte(Of Object)(Objeto, Nombre)
        If TypeOf Elemento Is MenuItem Then
            CType(Elemento, MenuItem).PerformClick()
        Else
            Dim B As Button = CType(Elemento, Button)
            Assert.True(B.Visible AndAlso B.Enabled, Nombre & " no se puede pulsar.")
            B.PerformClick()
        End If
    End Sub

    ''' <summary>A menu item chosen as a user chooses it: the menus above it open (their Popup runs), then the item (shown and enabled) is clicked.</summary>
    Public Sub Menu(Objeto As Object, Item As String)
        Dim MI As MenuItem = Parte(Of MenuItem)(Objeto, Item)
        Dim Cadena As New List(Of Menu)
        Dim M As Menu = MI.Parent
        Do While TypeOf M Is MenuItem OrElse TypeOf M Is ContextMenu
            Cadena.Insert(0, M)
            M = If(TypeOf M Is MenuItem, CType(M, MenuItem).Parent, Nothing)
        Loop
        For Each M In Cadena
            Invocar(M, "OnPopup", EventArgs.Empty)
        Next
        Assert.True(MI.Visible AndAlso MI.Enabled, Item & " no se puede elegir.")
        MI.PerformClick()
        Esperar()
    End Sub

    ''' <summary>A click on a toolbar button (shown and enabled): pressed and released over it.</summary>
    Public Sub Pulsar(Objeto As Object, Boton As String)
        Dim B As ToolBarButton = Parte(Of ToolBarButton)(Objeto, Boton)
        Assert.True(B.Visible AndAlso B.Enabled, Boton & " no se puede pulsar.")
        ClicEn(B.Parent, B.Rectangle.X + B.Rectangle.Width \ 2, B.Rectangle.Y + B.Rectangle.Height \ 2)
        Esperar()
    End Sub

    ''' <summary>A mouse button pressed and released at X, Y on a control.</summary>
    Public Sub ClicEn(C As Control, X As Integer, Y As Integer, Optional Boton As MouseButtons = MouseButtons.Left)
        Invocar(C, "OnMouseDown", New MouseEventArgs(Boton, 1, X, Y, 0))
        Invocar(C, "OnMouseUp", New MouseEventArgs(Boton, 1, X, Y, 0))
    End Sub

    ''' <summary>Picks a file in an open or save dialog (Mono's own dialog form), as a user types its name and accepts.</summary>
    Public Sub ElegirArchivo(Dialogo As FileDialog, Ruta As String)
        Parte(Of ComboBox)(Dialogo, "fileNameComboBox").Text = Ruta
        Invocar(Dialogo, "OnClickOpenSaveButton", Dialogo, EventArgs.Empty)
    End Sub

    ''' <summary>The step for the file dialog on top: Mono's dialog form keeps its FileDialog as "owner".</summary>
    Public Function ElegirArchivo(Ruta As String) As Action(Of Form)
        Return Sub(F) ElegirArchivo(Parte(Of FileDialog)(F, "owner"), Ruta)
    End Function

    ''' <summary>
    ''' A step for a progress window whose job runs on its own thread and shows the accept button
    ''' when it ends, which the step then clicks.
    ''' </summary>
    Public Function AceptarAlTerminar() As Action(Of Form)
        Return Sub(F)
                   Dim Aceptar = Parte(Of Button)(F, "B_Aceptar")
                   Dim Hasta = Now.AddSeconds(20)
                   Do Until Aceptar.Visible OrElse Now > Hasta
                       Application.DoEvents()
                       Threading.Thread.Sleep(20)
                   Loop
                   Aceptar.PerformClick()
               End Sub
    End Function

    ''' <summary>The node of a tree at a path of names ("Norte/Bomba/1H"), each level expanded on the way.</summary>
    Public Function Nodo(Arbol As TreeView, Ruta As String) As TreeNode
        Dim Nodos As TreeNodeCollection = Arbol.Nodes
        Dim Hallado As TreeNode = Nothing
        For Each Nombre In Ruta.Split("/"c)
            Hallado = Nodos.Cast(Of TreeNode)().FirstOrDefault(Function(N) N.Text = Nombre)
            Assert.True(Hallado IsNot Nothing, "No está " & Nombre & " en " & String.Join(", ", Nodos.Cast(Of TreeNode)().Select(Function(N) N.Text)))
            Hallado.Expand()
            Nodos = Hallado.Nodes
        Next
        Return Hallado
    End Function

    ''' <summary>Chooses a list's item by the text a user reads in it.</summary>
    Public Sub ElegirEnLista(Objeto As Object, Lista As String, Texto As String)
        Dim CB = Parte(Of ComboBox)(Objeto, Lista)
        CB.SelectedIndex = CB.FindStringExact(Texto)
        Assert.Equal(Texto, CB.Text)
    End Sub

    ''' <summary>Lets the message loop run what is pending (layout, posted calls, painting).</summary>
    Public Sub Esperar()
        For k As Integer = 1 To 5
            Application.DoEvents()
        Next
    End Sub

End Module
