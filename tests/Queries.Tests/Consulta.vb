''' <summary>The query window as Consultas.Mostrar makes it, shown without blocking, and what it lists.</summary>
Partial Module Partes

    Public Function NuevaConsulta(Optional Licencia As String = "AAA") As Form
        Dim Tipo As Type = GetType(Dalnolix.MAINTraq.Consultas).Assembly.GetType("Dalnolix.MAINTraq.FormConsultas")
        Dim F As Form = CType(Activator.CreateInstance(Tipo, True), Form)
        Tipo.GetField("TextoLicencia").SetValue(F, Licencia)
        F.Show()
        Application.DoEvents()
        Return F
    End Function

    ''' <summary>The one of the three lists on show.</summary>
    Public Function Lista(F As Form) As ListView
        Return {"LV_Maquinas", "LV_Diagnosticos", "LV_Mantenimientos"}.Select(Function(N) Parte(Of ListView)(F, N)).Single(Function(X) X.Visible)
    End Function

    ''' <summary>The rows of the list on show, each as its machine name and its third cell.</summary>
    Public Function Filas(F As Form) As String()
        Return Lista(F).Items.Cast(Of ListViewItem).Select(Function(I) I.SubItems(1).Text & "|" & I.SubItems(2).Text).ToArray()
    End Function

    Public Function Maquinas(F As Form) As String()
        Return Lista(F).Items.Cast(Of ListViewItem).Select(Function(I) I.SubItems(1).Text).ToArray()
    End Function

    Public Function Estado(F As Form) As String
        Return Parte(Of StatusBar)(F, "SB").Text
    End Function

End Module
