' Event handlers for a form that searches a bearing catalogue, shows one bearing's characteristic
' frequencies and geometry, and creates, edits or deletes bearings and manufacturers. Load must
' open the database, and the Closed handler closes it. Typing in the search box refills the result
' list, and selecting a row loads that bearing into RodamientoVisible. Its setter enables the tabs
' and menus and fills the labels. Row striping depends on the shared LVItem.i counter, so every
' bulk refill or recolour resets it to 0 first.
Imports System
Imports System.Drawing
Imports System.Windows.Forms

Imports Dalnolix.MAINTraq.Rodamientos.Service

Partial Public Class FormConfigurarRodamientos
	Inherits System.Windows.Forms.Form

#Region " Variables "
#End Region

#Region " Control de Frecuencias Características "
#End Region

#Region " Control de pestaña de configuracion mecanica "
#End Region

#Region " Busqueda de rodamientos "
#End Region

	''' <summary>
	''' If the database cannot be selected, the returned message is shown and the form closes, so no
	''' handler runs against a closed database.
	''' </summary>
	Private Sub FormRod_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
		Dim sMensaje As String
		If RodamientoDBService.SelectDataBase(sMensaje) Then
			TB_Rodamiento.Focus()
		Else
			MsgService.ShowMsg(sMensaje, MsgBoxStyle.Exclamation)
			Close()
		End If
	End Sub

	Private Sub B_Cerrar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles B_Cerrar.Click
		Close()
	End Sub

	''' <summary>
	''' This also runs after Load closes the form because the database could not be opened.
	''' </summary>
	Private Sub FormConfigurarRodamientos_Closed(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Closed
		RodamientoDBService.CloseDataBase()
	End Sub

	''' <summary>
	''' Assigning Nothing disables both tabs and hides the modify and delete items; any other value
	''' enables them and refreshes every label.
	''' </summary>
	Private Property RodamientoVisible() As Rodamiento
		Get
			Return _RodamientoVisible
		End Get
		Set(ByVal Value As Rodamiento)
			_RodamientoVisible = Value
			If Value Is Nothing Then
				TP_Frecuencias.Enabled = False
				TP_Mecanica.Enabled = False
				MI_ModificarRodamiento.Visible = False
				MI_EliminarRodamiento.Visible = False
			Else
				TP_Frecuencias.Enabled = True
				TP_Mecanica.Enabled = True
				MI_ModificarRodamiento.Visible = True
				MI_EliminarRodamiento.Visible = True
				' The recalculation reads RodamientoVisible, so the field must be assigned before
				' this call.
				SetFrecuenciasCaracteristicas()
				L_Cantidad.Text = IntegerToString(Value.NumeroBolas)
				L_AnguloContacto.Text = SingleToString(Value.AnguloContacto, 3)
				L_DiametroExterior.Text = SingleToString(Value.DiametroExterior, 3)
				L_DiametroInterior.Text = SingleToString(Value.DiametroInterior, 3)
				L_DiametroBola.Text = SingleToString(Value.DiametroBola, 3)
			End If
		End Set
	End Property

	''' <summary>
	''' -1 marks an undefined value and shows the "NoDefinido" message text instead of a number.
	''' </summary>
	Private Function IntegerToString(ByVal Valor As Integer) As String
		If Valor = -1 Then
			Return MsgService.GetMsg("NoDefinido")
		End If
		Return Valor.ToString()
	End Function

	''' <summary>
	''' An exact comparison against -1.0F is the undefined marker; otherwise 12.34567 with 3
	''' decimals becomes 12.346.
	''' </summary>
	Private Function SingleToString(ByVal Valor As Single, Optional ByVal Decimales As Integer = 3) As String
		If Valor = -1.0F Then
			Return MsgService.GetMsg("NoDefinido")
		End If
		Return Math.Round(Valor, Decimales).ToString()
	End Function

	Private Sub SetFrecuenciasCaracteristicas()
		If Not RodamientoVisible Is Nothing Then
			' Factor times RPM gives cycles per minute; Hz divides by 60. For example, FactorBpfo
			' 3.5 at 1800 RPM gives 6300 CPM or 105 Hz.
			Dim iDivisor As Integer = 1
			If RB_Hz.Checked Then
				iDivisor = 60
			End If
			L_BPFO.Text = CStr(Math.Round(RodamientoVisible.FactorBpfo * CSng(NB_RPM.Value) / iDivisor, 3))
			L_BPFI.Text = CStr(Math.Round(RodamientoVisible.FactorBpfi * CSng(NB_RPM.Value) / iDivisor, 3))
			L_BSP.Text = CStr(Math.Round(RodamientoVisible.FactorBsf * CSng(NB_RPM.Value) / iDivisor, 3))
			L_FTF.Text = CStr(Math.Round(RodamientoVisible.FactorFtf * CSng(NB_RPM.Value) / iDivisor, 3))
		End If
	End Sub

	''' <summary>
	''' Both radio buttons share this handler, so it fires for the button being unchecked and the
	''' one being checked; the unit labels use the enum names "CPM" and "Hz".
	''' </summary>
	Private Sub RB_CPM_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RB_Hz.CheckedChanged, RB_CPM.CheckedChanged
		If RB_CPM.Checked Then
			L_UnidadBPFI.Text = Unidad.CPM.ToString()
			L_UnidadBPFO.Text = Unidad.CPM.ToString()
			L_UnidadBSP.Text = Unidad.CPM.ToString()
			L_UnidadFTF.Text = Unidad.CPM.ToString()
		End If
		If RB_Hz.Checked Then
			L_UnidadBPFI.Text = Unidad.Hz.ToString()
			L_UnidadBPFO.Text = Unidad.Hz.ToString()
			L_UnidadBSP.Text = Unidad.Hz.ToString()
			L_UnidadFTF.Text = Unidad.Hz.ToString()
		End If
		SetFrecuenciasCaracteristicas()
	End Sub

	Private Sub NB_RPM_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles NB_RPM.TextChanged, NB_RPM.ValueChanged
		SetFrecuenciasCaracteristicas()
	End Sub

	Private Sub NB_RPM_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles NB_RPM.LostFocus
		' Reading NumericUpDown.Value parses any text the user typed, so assigning it to itself
		' commits that text as the value when focus leaves.
		NB_RPM.Value = NB_RPM.Value
	End Sub

	Private Sub MI_RodamientoNuevo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MI_RodamientoNuevo.Click, MI_NuevoRodamiento.Click
		Dim frm As New FormPropiedades("")
		' The new bearing is listed only if its name or its manufacturer's name contains the
		' search text, ignoring case. A search of "skf" matches manufacturer "SKF". An empty
		' search text never yields -1, so it always matches.
		If frm.ShowDialog() = DialogResult.OK AndAlso (Not (frm.Rodamiento.Nombre.ToLower().LastIndexOf(TB_Rodamiento.Text.ToLower()) = -1) Or Not (frm.Fabricante.Nombre.ToLower().LastIndexOf(TB_Rodamiento.Text.ToLower()) = -1)) Then
			Dim item As LVItem
			Dim rodBuscado As New RodamientoBuscado
			rodBuscado.NombreFabricante = frm.Fabricante.Nombre
			rodBuscado.NombreRodamiento = frm.Rodamiento.Nombre
			rodBuscado.Rodamiento = frm.Rodamiento.Rodamiento
			' The constructor colours the row from the current shared counter, continuing the
			' existing stripes.
			item = New LVItem(rodBuscado)
			LV_Resultado.Items.Add(item)
		End If
	End Sub

	Private Sub MI_RodamientoModificar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MI_RodamientoModificar.Click, MI_ModificarRodamiento.Click
		Dim frm As FormPropiedades
		Dim item As LVItem = CType(LV_Resultado.SelectedItems(0), LVItem)
		If item Is Nothing Then
			Return
		End If
		' The dialog edits the bearing currently shown; on OK both the shown bearing and the row
		' text are replaced.
		frm = New FormPropiedades(RodamientoVisible, item.InfoRodamiento.NombreFabricante)
		If frm.ShowDialog() = DialogResult.OK Then
			RodamientoVisible = frm.Rodamiento
			item.NombreRodamiento = frm.Rodamiento.Nombre
		End If
	End Sub

	Private Sub MI_RodamientoEliminar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MI_RodamientoEliminar.Click, MI_EliminarRodamiento.Click
		If MsgService.ShowMsg("PregEliminarRodamiento", RodamientoVisible.Nombre, MsgBoxStyle.YesNo) = MsgBoxResult.No Then
			Return
		End If
		Dim item As LVItem
		Try
			RodamientoService.Delete(RodamientoVisible.Rodamiento)
			If LV_Resultado.SelectedItems.Count <> 0 Then
				LV_Resultado.Items.Remove(LV_Resultado.SelectedItems(0))
			End If
			RodamientoVisible = Nothing
			' After a row is removed, the counter restarts and every remaining row is recoloured.
			' With rows 0-3 and row 1 deleted, the three left become White, WhiteSmoke, White.
			LVItem.i = 0
			For Each item In LV_Resultado.Items
				item.SetearColor()
			Next
		Catch ex As Exception
			MsgService.ShowMsg("ErrorEliminarRodamiento", MsgBoxStyle.Critical)
		End Try
	End Sub

	''' <summary>
	''' This handler runs on MouseUp. In read-only mode no menu appears; modify, delete and their
	''' separator show only when the click lands on a row.
	''' </summary>
	Private Sub LV_Resultado_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles LV_Resultado.MouseUp
		If SoloLectura Then
			Return
		End If
		If e.Button = MouseButtons.Right Then
			Dim item As LVItem = CType(LV_Resultado.GetItemAt(e.X, e.Y), LVItem)
			MI_RodamientoEliminar.Visible = Not item Is Nothing
			MI_RodamientoModificar.Visible = Not item Is Nothing
			MI_Rod_Sep1.Visible = Not item Is Nothing
			CM_Rodamiento.Show(LV_Resultado, New Point(e.X, e.Y))
		End If
	End Sub

	Private Sub MI_NuevoFabricante_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MI_NuevoFabricante.Click
		Dim frm As New FormNuevoFabricante
		If frm.ShowDialog() = DialogResult.OK Then
			Try
				If FabricanteService.Insert(frm.Nombre) Is Nothing Then
					MsgService.ShowMsg("ErrorCrearFabricante", MsgBoxStyle.Critical)
				End If
			Catch ex As Exception
				MsgService.ShowMsg("ErrorNuevoFabricante", MsgBoxStyle.Critical)
			End Try
		End If
	End Sub

	Private Sub MI_ElimiarFabricante_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MI_ElimiarFabricante.Click
		Dim frm As New FormBorrarFabricante
		frm.ShowDialog()
		' The search is rerun so rows of a deleted manufacturer disappear; an empty search box
		' leaves the list as it is.
		BuscarRodamientos()
	End Sub

	Private Sub TB_Fabricante_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TB_Rodamiento.TextChanged
		BuscarRodamientos()
	End Sub

	Private Sub BuscarRodamientos()
		' The same text is passed as both search arguments; an empty box or a Nothing result keeps
		' the current list.
		If TB_Rodamiento.Text = "" Then
			Return
		End If
		Dim lista As ArrayList = CType(RodamientoService.BuscarRodamientos(TB_Rodamiento.Text, TB_Rodamiento.Text), ArrayList)
		If lista Is Nothing Then
			Return
		End If
		LV_Resultado.BeginUpdate()
		LV_Resultado.Items.Clear()
		' Clearing the rows drops the selection, so the shown bearing is reset as well; the
		' counter restarts so the first row is white.
		RodamientoVisible = Nothing
		LVItem.i = 0
		Dim rodBuscado As RodamientoBuscado
		For Each rodBuscado In lista
			LV_Resultado.Items.Add(New LVItem(rodBuscado))
		Next
		C_Rodamiento.Width = 180
		' A width of -2 makes the ListView size the column to its header, and for the last column
		' it fills the remaining width.
		C_Fabricante.Width = -2
		LV_Resultado.EndUpdate()
	End Sub

	Private Sub LV_Resultado_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles LV_Resultado.SelectedIndexChanged
		If LV_Resultado.SelectedItems.Count = 0 Then
			RodamientoVisible = Nothing
			Return
		End If
		Dim item As LVItem = CType(LV_Resultado.SelectedItems(0), LVItem)
		If item Is Nothing Then
			RodamientoVisible = Nothing
			Return
		End If
		' The list only holds search results, so the full bearing is fetched by the key stored in
		' the row.
		RodamientoVisible = RodamientoService.GetRodamiento(item.InfoRodamiento.Rodamiento)
	End Sub

	Private Sub LV_Resultado_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles LV_Resultado.DoubleClick
		If SoloLectura Then
			Return
		End If
		Dim frm As FormPropiedades
		Dim item As LVItem = CType(LV_Resultado.SelectedItems(0), LVItem)
		If item Is Nothing Then
			Return
		End If
		frm = New FormPropiedades(RodamientoVisible, item.InfoRodamiento.NombreFabricante)
		If frm.ShowDialog() = DialogResult.OK Then
			RodamientoVisible = frm.Rodamiento
			item.NombreRodamiento = frm.Rodamiento.Nombre
		End If
	End Sub

	''' <summary>
	''' A list row that keeps its search result: its text is the bearing name and its first added
	''' subitem is the manufacturer.
	''' </summary>
	Private Class LVItem
		Inherits ListViewItem

		Private Rod As RodamientoBuscado
		''' <summary>
		''' Shared by all rows; each SetearColor call uses one value, so the colour depends on call
		''' order, not on row position.
		''' </summary>
		Public Shared i As Integer = 0

		Public Sub New(ByVal Rod As RodamientoBuscado)
			Me.Rod = Rod
			Me.Text = Rod.NombreRodamiento
			SubItems.Add(Rod.NombreFabricante)
			SetearColor()
		End Sub

		Public ReadOnly Property InfoRodamiento() As RodamientoBuscado
			Get
				Return Rod
			End Get
		End Property

		Public Property NombreRodamiento() As Object
			Get
				Return Rod.NombreRodamiento
			End Get
			Set(ByVal Value As Object)
				Rod.NombreRodamiento = CStr(Value)
				' SubItems(0) is the row's own text, so the visible name changes together with the
				' stored one.
				SubItems(0).Text = CStr(Value)
			End Set
		End Property

		Public Sub SetearColor()
			' An even counter gives White and an odd one WhiteSmoke: i=0 is White, i=1 is
			' WhiteSmoke.
			If (i And 1) = 1 Then
				BackColor = Color.WhiteSmoke
			Else
				BackColor = Color.White
			End If
			i += 1
		End Sub
	End Class

	''' <summary>
	''' Only the member names matter here, as ToString supplies the unit label text.
	''' </summary>
	Private Enum Unidad As Integer
		CPM = 0
		Hz = 1
	End Enum
End Class
