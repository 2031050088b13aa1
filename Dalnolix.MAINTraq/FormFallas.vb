' Dialog that lists Falla objects in a combo box, preselects the first one and returns the user's
' choice through the Falla property.
Option Strict On

Imports Dalnolix.MAINTraq.Fallas.Entity

Friend Class FormFallas
    Inherits Form

    Private Fallas As ArrayList

    ''' <summary>
    ''' Only the list reference is stored; the combo is filled later on Load.
    ''' </summary>
    Public Sub New(ByVal Fallas As ArrayList)
        MyBase.New()

        InitializeComponent()

        '---------------------------------------------
        ' Guardar la lista de fallas
        '---------------------------------------------
        Me.Fallas = Fallas

    End Sub

    Public ReadOnly Property Falla() As Falla
        Get
            ' This is Nothing while no item is selected, such as when the list was empty or
            ' Nothing.
            Return CType(CB_Fallas.SelectedItem, Falla)
        End Get
    End Property

    Private Sub FormFallas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With no list, the combo stays empty.
        If Me.Fallas Is Nothing Then
            Exit Sub
        End If

        Dim f As Falla

        '------------------------------------------
        ' Llenar el combo
        '------------------------------------------
        For Each f In Me.Fallas
            ' A list element that is not a Falla makes the For Each conversion throw.
            CB_Fallas.Items.Add(f)
        Next

        '------------------------------------------
        ' Seleccionar el primer item, si lo hay
        '------------------------------------------
        If CB_Fallas.Items.Count > 0 Then
            ' Preselecting the first item means Falla is not Nothing whenever the list has items.
            CB_Fallas.SelectedItem = CB_Fallas.Items(0)
        End If
    End Sub

End Class
