Imports System.Reflection
Imports System.Text.RegularExpressions

''' <summary>
''' Test helpers: mouse, keyboard and toolbar input raised through the controls' own On* methods as
''' Windows Forms raises them, modal message boxes answered, drawings and copied tables read back.
''' </summary>
Friend Module Entrada

    Private Sub Invocar(ByVal Tipo As Type, ByVal Objeto As Object, ByVal Metodo As String, ByVal Args As EventArgs)
        Tipo.GetMethod(Metodo, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {Args.GetType()}, Nothing).Invoke(Objeto, {Args})
    End Sub

    Sub Presionar(ByVal C As Control, ByVal X As Integer, ByVal Y As Integer, Optional ByVal B As MouseButtons = MouseButtons.Left)
        Invocar(GetType(Control), C, "OnMouseDown", New MouseEventArgs(B, 1, X, Y, 0))
    End Sub

    Sub Mover(ByVal C As Control, ByVal X As Integer, ByVal Y As Integer, Optional ByVal B As MouseButtons = MouseButtons.Left)
        Invocar(GetType(Control), C, "OnMouseMove", New MouseEventArgs(B, 0, X, Y, 0))
    End Sub

    Sub Soltar(ByVal C As Control, ByVal X As Integer, ByVal Y As Integer, Optional ByVal B As MouseButtons = MouseButtons.Left)
        Invocar(GetType(Control), C, "OnMouseUp", New MouseEventArgs(B, 1, X, Y, 0))
    End Sub

    Sub Clic(ByVal C As Control, ByVal X As Integer, ByVal Y As Integer, Optional ByVal B As MouseButtons = MouseButtons.Left)
        Presionar(C, X, Y, B)
        Soltar(C, X, Y, B)
    End Sub

    Sub DobleClic(ByVal C As Control, ByVal X As Integer, ByVal Y As Integer)
        Clic(C, X, Y)
        Invocar(GetType(Control), C, "OnDoubleClick", EventArgs.Empty)
    End Sub

    Sub Tecla(ByVal C As Control, ByVal K As Keys)
        Invocar(GetType(Control), C, "OnKeyDown", New KeyEventArgs(K))
    End Sub

    Sub Pulsar(ByVal Boton As ToolBarButton)
        Invocar(GetType(ToolBar), Boton.Parent, "OnButtonClick", New ToolBarButtonClickEventArgs(Boton))
    End Sub

    ''' <summary>A shown form of the given client size that holds C docked to fill it.</summary>
    Function Mostrar(ByVal C As Control, Optional ByVal Ancho As Integer = 800, Optional ByVal Alto As Integer = 500) As Form
        Dim F As New Form With {.ClientSize = New Size(Ancho, Alto), .ShowInTaskbar = False}
        C.Dock = DockStyle.Fill
        F.Controls.Add(C)
        F.Show()
        Application.DoEvents()
        Return F
    End Function

    Function Dibujar(ByVal Ancho As Integer, ByVal Alto As Integer, ByVal Pintar As Action(Of Graphics)) As Bitmap
        Dim B As New Bitmap(Ancho, Alto)
        Using G = Graphics.FromImage(B)
            G.Clear(Color.White)
            Pintar(G)
        End Using
        Return B
    End Function

    ''' <summary>Blue clearly above red and green, as thin antialiased blue lines come out.</summary>
    Function Azulado(ByVal P As Color) As Boolean
        Return P.B > P.R + 60 And P.B > P.G + 60
    End Function

    ''' <summary>The cell texts of the RTF tables a graph copies, in order, titles included.</summary>
    Function Celdas(ByVal Rtf As String) As List(Of String)
        Dim L As New List(Of String)
        For Each M As Match In Regex.Matches(Rtf, "\\qc(?:\\b\\cbpat1)? (.*?)\s*(?:\\b0)?\\cell")
            L.Add(M.Groups(1).Value)
        Next
        Return L
    End Function

    Function RtfDelPortapapeles() As String
        Return CStr(Clipboard.GetDataObject().GetData(DataFormats.Rtf))
    End Function

    ''' <summary>
    ''' Answers the next message box with the button of the given result (Mono's boxes name their
    ''' buttons Yes, No, OK...), from a timer that runs inside its modal loop. The texts of the
    ''' boxes answered are added to Textos.
    ''' </summary>
    Sub Responder(ByVal Resultado As DialogResult, Optional ByVal Textos As List(Of String) = Nothing)
        Dim T As New Timer With {.Interval = 50}
        AddHandler T.Tick, Sub()
                               For Each F As Form In Application.OpenForms
                                   If F.GetType().Name = "MessageBoxForm" Then
                                       For Each B As Control In Todos(F)
                                           If TypeOf B Is Button AndAlso B.Text.Replace("&", "") = Resultado.ToString() Then
                                               T.Stop()
                                               If Textos IsNot Nothing Then Textos.Add(TextoDe(F))
                                               CType(B, Button).PerformClick()
                                               Exit Sub
                                           End If
                                       Next
                                   End If
                               Next
                           End Sub
        T.Start()
    End Sub

    ''' <summary>Runs Accion on the dialog of the given type once it is open.</summary>
    Sub AlAbrirse(ByVal Tipo As String, ByVal Accion As Action(Of Form))
        Dim T As New Timer With {.Interval = 50}
        AddHandler T.Tick, Sub()
                               For Each F As Form In Application.OpenForms
                                   If F.GetType().Name = Tipo And F.Visible Then
                                       T.Stop()
                                       Accion(F)
                                       Exit Sub
                                   End If
                               Next
                           End Sub
        T.Start()
    End Sub

    Private Function TextoDe(ByVal F As Form) As String
        Dim Campo = F.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
        If Campo Is Nothing Then Return F.Text
        Return CStr(Campo.GetValue(F))
    End Function

    Function Todos(ByVal C As Control) As List(Of Control)
        Dim L As New List(Of Control)
        For Each H As Control In C.Controls
            L.Add(H)
            L.AddRange(Todos(H))
        Next
        Return L
    End Function

    Function Buscar(Of T As Control)(ByVal C As Control, ByVal Nombre As String) As T
        Return CType(C.Controls.Find(Nombre, True)(0), T)
    End Function

End Module
