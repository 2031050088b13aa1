''' <summary>
''' Implements a dialog that loads, edits and saves a print header (a logo, a company name and six
''' text lines) for the program name passed to the constructor. On load, the fields are filled from
''' EncabezadoService.GetEncabezado, and the default button overwrites them with GetDefault. Accept
''' trims and validates the fields, copies them into an InfEncabezado and saves it with
''' SetEncabezado. Every change to the logo goes through the Logo property, which sizes and centres
''' the picture box inside its panel.
''' </summary>
Friend Class FormConfigurar
Inherits System.Windows.Forms.Form
    '---------------------------------------------------------------------------------------------------------
    'Atributos
    Private _NombrePrograma As String
    '---------------------------------------------------------------------------------------------------------
    'Constructor:
    Sub New(ByVal NombrePrograma As String)
        MyBase.new()
        InitializeComponent()
        ' The load handler and the accept handler both pass this name to EncabezadoService, so the
        ' header is read and written under the same key.
        Me._NombrePrograma = NombrePrograma
    End Sub
    '---------------------------------------------------------------------------------------------------------
    'Métodos:
    '---------------------------------------------------------------------------------------------------------
    'Verifica si los datos de los campos cumplen con las reglas de negocio
    Private Function CheckReglas(ByRef msg As String) As Boolean
        ' Trailing spaces are trimmed in the text boxes themselves, so the user sees the values
        ' that will be saved. A company name made only of spaces becomes empty here and then fails
        ' the check below.
        Me.TB_Empresa.Text = Me.TB_Empresa.Text.TrimEnd(" ")
        Me.TB_Linea1.Text = Me.TB_Linea1.Text.TrimEnd(" ")
        Me.TB_Linea2.Text = Me.TB_Linea2.Text.TrimEnd(" ")
        Me.TB_Linea3.Text = Me.TB_Linea3.Text.TrimEnd(" ")
        Me.TB_Linea4.Text = Me.TB_Linea4.Text.TrimEnd(" ")
        Me.TB_Linea5.Text = Me.TB_Linea5.Text.TrimEnd(" ")
        Me.TB_Linea6.Text = Me.TB_Linea6.Text.TrimEnd(" ")
        ' Only the company name is required; any of the six lines may be left empty.
        If Me.TB_Empresa.Text = "" OrElse Me.TB_Empresa.Text.Length <= 0 Then
            ' The warning names the missing field by its label caption with the colons removed.
            ' Focus moves to that box so the user can fix it.
            msg = Me.L_Empresa.Text.Replace(":", "")
            Me.TB_Empresa.Focus()
            Return False
        End If
        Return True
    End Function
    '---------------------------------------------------------------------------------------------------------
    'Event Handlers:
    '---------------------------------------------------------------------------------------------------------
    Private Sub FormInforme_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The image is assigned through the Logo property rather than straight to the picture box,
        ' so a loaded logo is scaled and centred like one picked from a file.
        With EncabezadoService.GetEncabezado(Me._NombrePrograma)
            Me.Logo = .Logo
            Me.TB_Empresa.Text = .Empresa
            Me.TB_Linea1.Text = .Linea1
            Me.TB_Linea2.Text = .Linea2
            Me.TB_Linea3.Text = .Linea3
            Me.TB_Linea4.Text = .Linea4
            Me.TB_Linea5.Text = .Linea5
            Me.TB_Linea6.Text = .Linea6
        End With
    End Sub
    '---------------------------------------------------------------------------------------------------------
    Private Sub B_Default_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Default.Click
        With EncabezadoService.GetDefault()
            Me.Logo = .Logo
            Me.TB_Empresa.Text = .Empresa
            Me.TB_Linea1.Text = .Linea1
            Me.TB_Linea2.Text = .Linea2
            Me.TB_Linea3.Text = .Linea3
            Me.TB_Linea4.Text = .Linea4
            Me.TB_Linea5.Text = .Linea5
            Me.TB_Linea6.Text = .Linea6
        End With
    End Sub
    '---------------------------------------------------------------------------------------------------------
    Private Sub B_Aceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_Aceptar.Click
        Dim msg As String = Nothing
        If Me.CheckReglas(msg) Then
            'Si los datos pasan las validaciones, actualizo provisoriamente los datos
            Dim o As New Dalnolix.ImpresiondeDocumentos.InfEncabezado
            With o
                ' The getter returns the image that was assigned, not a resized copy, so the logo
                ' is saved at its own resolution; only the box around it is resized.
                .Logo = Me.Logo
                .Empresa = Me.TB_Empresa.Text
                .Linea1 = Me.TB_Linea1.Text
                .Linea2 = Me.TB_Linea2.Text
                .Linea3 = Me.TB_Linea3.Text
                .Linea4 = Me.TB_Linea4.Text
                .Linea5 = Me.TB_Linea5.Text
                .Linea6 = Me.TB_Linea6.Text
            End With
            ' Only a saved header closes the dialog as OK; after a failed save it stays open.
            If EncabezadoService.SetEncabezado(o, Me._NombrePrograma) Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                ' DialogResult is left unchanged here, so the dialog stays open and the user can
                ' retry or cancel.
                MsgService.ShowMsg("ErrorConfigurarEncabezado", MsgBoxStyle.Critical)
            End If
        Else
            ' The prompt offers to keep editing. Yes sets None, which keeps the dialog open; No
            ' sets Cancel, which closes it without saving anything.
            If MsgService.ShowMsg("PregSeguirEditando", vbNewLine & vbNewLine & vbTab & "• " & msg & vbNewLine & vbNewLine, MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation) = MsgBoxResult.Yes Then
                Me.DialogResult = Windows.Forms.DialogResult.None
            Else
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
            Exit Sub
        End If
    End Sub
    '--------------------------------------------------------------------------------------------
    'Menu de logo:
    Private Sub CM_Logo_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles CM_Logo.Popup
        ' The remove option is enabled only while an image is shown.
        Me.MI_LogoQuitar.Enabled = Me.PB_Logo.Image IsNot Nothing
    End Sub
    '--------------------------------------------------------------------------------------------
    Private Sub MI_LogoCambiar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_LogoCambiar.Click
        Dim ofile As New System.Windows.Forms.OpenFileDialog
        With ofile
            .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyPictures)
            .Filter = MsgService.GetMsg("FiltroImagenes")
            .FilterIndex = 1
            .RestoreDirectory = True
        End With
        If ofile.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                ' Image.FromFile keeps the file locked until the image is disposed. Copying it
                ' into a new Bitmap lets Using release the file while the copy stays on screen. An
                ' unreadable file or a non-image file lands in the Catch block and leaves the
                ' current logo unchanged.
                Using img As Image = Image.FromFile(ofile.FileName)
                    Me.Logo = New Bitmap(img)
                End Using
            Catch ex As Exception
                MsgService.ShowMsg("ErrorAbrirImagen", MsgBoxStyle.Critical)
            End Try
        End If
    End Sub
    '--------------------------------------------------------------------------------------------
    Private Sub MI_LogoQuitar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MI_LogoQuitar.Click
        Me.Logo = Nothing
    End Sub
    '---------------------------------------------------------------------------------------------------------
    Private Sub Logo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles P_Logo.DoubleClick, PB_Logo.DoubleClick
        ' Does the same as the change-logo menu item, triggered by a double-click on either the
        ' panel or the picture box.
        Dim ofile As New System.Windows.Forms.OpenFileDialog
        With ofile
            .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyPictures)
            .Filter = MsgService.GetMsg("FiltroImagenes")
            .FilterIndex = 1
            .RestoreDirectory = True
        End With
        If ofile.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                Using img As Image = Image.FromFile(ofile.FileName)
                    Me.Logo = New Bitmap(img)
                End Using
            Catch ex As Exception
                MsgService.ShowMsg("ErrorAbrirImagen", MsgBoxStyle.Critical)
            End Try
        End If
    End Sub
    '--------------------------------------------------------------------------------------------
    Private Property Logo() As Image
        Get
            Return Me.PB_Logo.Image
        End Get
        Set(ByVal value As Image)
            ' Clearing the logo removes the image but leaves the box's size and position as they
            ' were.
            If value Is Nothing Then
                Me.PB_Logo.Image = Nothing
            Else
                ' The usable area is the panel size minus 8 pixels in each direction.
                Const cdifBorde As Integer = 8
                Dim cPanelWidth As Single = Me.P_Logo.Width - cdifBorde
                Dim cPanelHeight As Single = Me.P_Logo.Height - cdifBorde
                Dim ratio_w = CType(value.Width / cPanelWidth, Single)
                Dim ratio_h = CType(value.Height / cPanelHeight, Single)
                ' An image that fits keeps its own size. For example, with a 208x108 panel the
                ' area is 200x100, and a 150x80 image gives ratios 0.75 and 0.8, so the box
                ' becomes 150x80.
                If ratio_w <= 1 And ratio_h <= 1 Then
                    Me.PB_Logo.Width = value.Width
                    Me.PB_Logo.Height = value.Height
                Else
                    ' The larger ratio decides which side is clamped, which keeps the aspect
                    ' ratio. For example, a 400x100 image gives ratio_w 2 and ratio_h 1, so the
                    ' box becomes 200 wide and 100/2 = 50 high.
                    If ratio_w >= ratio_h Then
                        Me.PB_Logo.Width = CType(cPanelWidth, Integer)
                        Me.PB_Logo.Height = CType(value.Height / ratio_w, Integer)
                    Else
                        Me.PB_Logo.Height = CType(cPanelHeight, Integer)
                        Me.PB_Logo.Width = CType(value.Width / ratio_h, Integer)
                    End If
                End If
                Me.PB_Logo.Image = value

                ' Centres the box in the panel, shifted 2 pixels up and left. For example, a
                ' 208-wide panel with a 200-wide box gives X = (208 - 200) / 2 - 2 = 2.
                Me.PB_Logo.Location = New Point(CType(((Me.P_Logo.Width - Me.PB_Logo.Width) / 2 - 2), Integer), CType(((Me.P_Logo.Height - Me.PB_Logo.Height) / 2 - 2), Integer))
            End If
        End Set
    End Property
End Class
