' Stand-in for System.Windows.Forms.Clipboard, compiled into part 017 (the VB compiler takes a type
' of its own compilation before a referenced one). Mono's X11 clipboard gives no data back for the
' program's own serializable packs (folders, machines, points, analyses), and no data object at all
' while the clipboard is empty. This keeps the last data object the program set and gives it back;
' what is set is also handed on to the real clipboard, so that copied text and images still reach
' other programs.
Namespace Global.System.Windows.Forms

    Friend NotInheritable Class Clipboard

        Private Shared Ultimo As IDataObject = New DataObject
        Private Shared ReadOnly Real As Type = GetType(Form).Assembly.GetType("System.Windows.Forms.Clipboard")

        Public Shared Sub SetDataObject(ByVal Dato As Object)
            SetDataObject(Dato, False)
        End Sub

        Public Shared Sub SetDataObject(ByVal Dato As Object, ByVal Copiar As Boolean)
            Ultimo = If(TypeOf Dato Is IDataObject, CType(Dato, IDataObject), New DataObject(Dato))
            Real.GetMethod("SetDataObject", {GetType(Object), GetType(Boolean)}).Invoke(Nothing, {Dato, Copiar})
        End Sub

        Public Shared Function GetDataObject() As IDataObject
            Return Ultimo
        End Function

    End Class

End Namespace
