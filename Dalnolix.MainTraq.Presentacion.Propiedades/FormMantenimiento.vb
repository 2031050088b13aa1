' Edits one maintenance record in a dialog: either an existing record, worked on through
' Entity.Clone, or a new one for a given machine. Both constructors point the Archivero attachment
' control at a drawer under the selected database's path. An existing record also gets its folder
' set and its attachments loaded. The Load handler copies the record into the controls, and in
' read-only mode it locks them. Accepting copies the controls back, saves through
' MantenimientoService and then commits the attachments. If that fails, the user chooses between
' cancelling and staying in the form.
Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Service

Public Class FormMantenimiento

    Private M As Mantenimiento
    Private Nueva As Boolean
    Private SoloLectura As Boolean

    Sub New(ByVal Entity As Mantenimiento, ByVal SoloLectura As Boolean)
        InitializeComponent()

        Nueva = False
        Me.SoloLectura = SoloLectura
        ' Edits go to this copy, and the caller reads the result through the Mantenimiento
        ' property.
        M = Entity.Clone
        Archivero.CarpetaRaiz = DataBaseService.GetDataBaseSeleccionada.Path
        Archivero.Cajon = MsgService.GetMsg("Mantenimientos")
        ' Each record's attachments live in a folder named after its id.
        Archivero.Carpeta = Entity.IdMantenimiento.ToString
        Archivero.SoloLectura = SoloLectura
        Archivero.CrearPATH()
        Archivero.Cargar()
    End Sub

    Sub New(ByVal Maquina As Integer, Optional ByVal Titulo As String = "")
        InitializeComponent()

        Nueva = True
        M = New Mantenimiento
        With M
            .Descripcion = ""
            .Fecha = Today
            .Maquina = Maquina
            .Titulo = Titulo
        End With
        Archivero.CarpetaRaiz = DataBaseService.GetDataBaseSeleccionada.Path
        Archivero.Cajon = MsgService.GetMsg("Mantenimientos")
        ' Carpeta stays unset because the id only exists after the insert, so the folder is
        ' created in B_Aceptar_Click.
        Archivero.SoloLectura = False
    End Sub

    Public ReadOnly Property Mantenimiento() As Mantenimiento
        Get
            Return M
        End Get
    End Property

    Private Sub FormDiagnostico_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        With M
            TB_Descripcion.Text = .Descripcion
            DTP_Fecha.Value = .Fecha
            TB_Titulo.Text = .Titulo
        End With

        '::"Solo Consultar"::
        If SoloLectura Then
            TB_Descripcion.ReadOnly = True
            DTP_Fecha.Enabled = False
            TB_Titulo.ReadOnly = True
            ' In read-only mode the cancel button takes the accept button's caption and becomes
            ' the only way to close.
            B_Cancelar.Text = B_Aceptar.Text
            B_Aceptar.Visible = False
        End If

        If Nueva Then
            TB_Titulo.Focus()
        End If
    End Sub

    Private Sub B_Aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Aceptar.Click

        If TB_Titulo.TextLength = 0 Then
            MsgService.ShowMsg("IngreseTituloMantenimiento", 48)
            Exit Sub
        End If

        With M
            .Descripcion = TB_Descripcion.Text
            .Fecha = DTP_Fecha.Value
            .Titulo = TB_Titulo.Text
        End With

        If Nueva Then
            Try
                MantenimientoService.InsertMantenimiento(M)
                ' The flag is cleared right after the insert. If the folder or commit step then
                ' fails and the user continues, the next Accept updates the record instead of
                ' inserting it again.
                Nueva = False
                Archivero.Carpeta = M.IdMantenimiento.ToString
                Archivero.CrearPATH()
                Archivero.Commit()
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Exit Sub
            Catch ex As Exception
                If MsgService.ShowMsg("ErrorInsertMantenimientoPregContinuar", vbNewLine, MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation) = MsgBoxResult.No Then
                    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                    Exit Sub
                End If
            End Try
        Else
            Try
                MantenimientoService.UpdateMantenimiento(M)
                Archivero.Commit()
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Exit Sub
            Catch ex As Exception
                If MsgService.ShowMsg("ErrorUpdateMantenimientoPregContinuar", vbNewLine, MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation) = MsgBoxResult.No Then
                    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                    Exit Sub
                End If
            End Try
        End If

        ' This line is reached only after an error the user chose to continue past. None keeps the
        ' dialog open for another attempt.
        Me.DialogResult = System.Windows.Forms.DialogResult.None
    End Sub
End Class
