' Runs a bearing search dialog: each change to the text box runs
' RodamientoService.BuscarRodamientos with that text and fills the list view with the results.
' Selecting a row stores its RodamientoBuscado and enables the accept button. Double-clicking a
' selected row closes the dialog with OK. The caller then reads InfoRodamientoSeleccionado.
Imports System.Collections

Imports Dalnolix.MAINTraq.Rodamientos.Service

Public Class FormBuscarRodamiento

	Public Sub New()
		MyBase.New()

		'El Diseñador de Windows Forms requiere esta llamada.
		InitializeComponent()

	End Sub

#Region "Declaraciones"

	Private Class LVItem
		Inherits System.Windows.Forms.ListViewItem

		Private Rod As RodamientoBuscado

		''' <summary>
		''' Shared row counter whose parity picks the row colour. For example, i = 0 gives White and
		''' i = 1 gives WhiteSmoke. BuscarRodamientos resets it before each fill so the first row is
		''' always white.
		''' </summary>
		Public Shared i As Integer = 0

		Public Sub New(ByVal Rod As RodamientoBuscado)
			Me.Rod = Rod

			Me.Text = Rod.NombreRodamiento
			Me.SubItems.Add(Rod.NombreFabricante)
			If (i And &H1) = 1 Then
				Me.BackColor = Color.WhiteSmoke
			Else
				Me.BackColor = Color.White
			End If
			i += 1
		End Sub

		Public ReadOnly Property InfoRodamiento() As RodamientoBuscado
			Get
				Return Me.Rod
			End Get
		End Property
	End Class

	Private RodBuscado As RodamientoBuscado

#End Region

#Region "Eventos"

	Private Sub TB_Fabricante_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TB_Rodamiento.TextChanged
		BuscarRodamientos()
	End Sub

#End Region

#Region "Metodos privados"
	''' <summary>
	''' Empty text or a Nothing result returns early, so the list, selection and button keep their
	''' previous state.
	''' </summary>
	Private Sub BuscarRodamientos()
		If TB_Rodamiento.Text = "" Then
			Exit Sub
		End If

		' The same text is passed as both arguments.
		Dim list As ArrayList = RodamientoService.BuscarRodamientos(TB_Rodamiento.Text, TB_Rodamiento.Text)

		If list Is Nothing Then
			Exit Sub
		End If

		LV_Resultado.BeginUpdate()
		LV_Resultado.Items.Clear()

		B_Aceptar.Enabled = False
		RodBuscado = Nothing
		LVItem.i = 0

		' insertar items
		Dim b As RodamientoBuscado
		For Each b In list
			LV_Resultado.Items.Add(New LVItem(b))
		Next

		' formatear columnas
		C_Rodamiento.Width = 150
		' A width of -2 makes WinForms size the column automatically instead of using a fixed
		' width.
		C_Fabricante.Width = -2

		LV_Resultado.EndUpdate()
	End Sub

	Private Sub LV_Resultado_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LV_Resultado.SelectedIndexChanged
		If LV_Resultado.SelectedItems.Count = 0 Then
			B_Aceptar.Enabled = False
			RodBuscado = Nothing
			Exit Sub
		End If


		' Every row is added as an LVItem, so this cast matches the items BuscarRodamientos
		' creates.
		Dim Select_Rodamiento As LVItem = CType(LV_Resultado.SelectedItems.Item(0), LVItem)

		If Select_Rodamiento Is Nothing Then
			B_Aceptar.Enabled = False
			RodBuscado = Nothing
			Exit Sub
		End If

		B_Aceptar.Enabled = True
		RodBuscado = Select_Rodamiento.InfoRodamiento
	End Sub

	Private Sub LV_Resultado_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LV_Resultado.DoubleClick
		If RodBuscado Is Nothing Then
			Exit Sub
		End If

		' Setting DialogResult closes a form shown modally. This only happens after a selection
		' has set RodBuscado.
		Me.DialogResult = DialogResult.OK
	End Sub

#End Region

#Region "Propiedades"
	Public ReadOnly Property InfoRodamientoSeleccionado() As RodamientoBuscado
		Get
			Return RodBuscado
		End Get
	End Property
#End Region

	Private Sub FormBuscarRodamiento_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		TB_Rodamiento.Focus()
	End Sub
End Class
