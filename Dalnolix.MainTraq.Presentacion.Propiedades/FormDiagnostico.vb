' Creates or edits one machine diagnosis in a dialog. One constructor takes an existing
' Diagnostico and works on its clone, locking the form for the Normal and Parada types; the other
' builds a new Observada diagnosis for a machine. Load fills the fault combo from the fallas
' database and applies the read-only state. Aceptar copies the controls back into D, inserts or
' updates it, then commits the attached files through Archivero. The fallas database is closed
' when the form closes.
Imports Dalnolix.MainTraq.Service
Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MAINTraq.Fallas
Imports Dalnolix.MAINTraq.Fallas.Service
Imports Dalnolix.MAINTraq.Fallas.Entity
Imports Dalnolix.MainTraq.Entity.Enu

Public Class FormDiagnostico

    Private D As Diagnostico
    Public ReadOnly Property Diagnostico() As Diagnostico
        Get
            Return Me.D
        End Get
    End Property

    Private Nuevo As Boolean
    Private SoloLectura As Boolean
    Public Sub New(ByVal Entity As Diagnostico, ByVal SoloLectura As Boolean)
        MyBase.New()
        InitializeComponent()

        Me.Nuevo = False
        Me.SoloLectura = SoloLectura

        ' Every edit goes to the object returned by Clone, which the Diagnostico property exposes
        ' to the caller.
        Me.D = Entity.Clone()

        ' Automatic types are forced read-only and show a fixed message instead of the stored
        ' observation. Only Observada loads the priority into the combo.
        Select Case Entity.Tipo

            Case DiagnosticoDeMaquina.Normal
                Me.SoloLectura = True
                Me.D.Observacion = MsgService.GetMsg("Sinobservaciones")

            Case DiagnosticoDeMaquina.Parada
                Me.SoloLectura = True
                Me.D.Observacion = MsgService.GetMsg("Maquinaparada")

            Case DiagnosticoDeMaquina.Observada
                Select Case Me.D.Prioridad
                    Case Prioridad.Alta
                        Me.CB_Prioridad.SelectedIndex = 0
                    Case Prioridad.Media
                        Me.CB_Prioridad.SelectedIndex = 1
                    Case Prioridad.Baja
                        Me.CB_Prioridad.SelectedIndex = 2
                    Case Prioridad.SinPrioridad
                        Me.CB_Prioridad.SelectedIndex = 3
                End Select
            ' For any other type the priority combo is left at its designer index, so Aceptar
            ' writes no priority unless that index is 0 to 3.
            Case Else
                ''NADA
        End Select

        With Me.Archivero
            .CarpetaRaiz = DataBaseService.GetDataBaseSeleccionada.Path
            .Cajon = MsgService.GetMsg("Diagnosticos")
            .Carpeta = Entity.IdDiagnostico.ToString
            ' Uses the constructor argument, not Me.SoloLectura, so a Normal or Parada type does
            ' not change this flag.
            .SoloLectura = SoloLectura
            .CrearPATH()
            .Cargar()
        End With

    End Sub
    Public Sub New(ByVal Maquina As Integer, Optional ByVal Responsable As String = " ")
        MyBase.New()
        InitializeComponent()

        Me.Nuevo = True

        Me.D = New Diagnostico

        With Me.D
            .Fecha = Now
            .Maquina = Maquina
            .Responsable = Responsable
            .Falla = ""
            .Tipo = DiagnosticoDeMaquina.Observada
        End With


        ' Index 3 is Prioridad.SinPrioridad, the default for a new diagnosis.
        Me.CB_Prioridad.SelectedIndex = 3

       
        ' Carpeta is not set here because the id is known only after InsertDiagnostico; Aceptar
        ' sets it then.
        With Me.Archivero
            .CarpetaRaiz = DataBaseService.GetDataBaseSeleccionada.Path
            .Cajon = MsgService.GetMsg("Diagnosticos")
            .SoloLectura = False
        End With
    End Sub
    Private Sub FormDiagnostico_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim Falla As Falla
        Dim FallaVacia As Falla
        FallaVacia = New Falla
        FallaVacia.Codigo = ""
        FallaVacia.Falla = ""
        ' The blank entry with code "" comes first, so a new diagnosis, whose Falla is "", matches
        ' it in the selection loop below.
        Me.CB_Fallas.Items.Add(FallaVacia)

        Dim Cadena As String

        ' If SelectDataBase returns False, only the blank entry is listed.
        If FallasDBService.SelectDataBase(Cadena) Then

            For Each Falla In FallasService.GetFallas
                Me.CB_Fallas.Items.Add(Falla)
            Next

        End If

        Me.TB_Observación.Text = Me.D.Observacion
        Me.CB_ObservaciónCumplida.Checked = Me.D.ObservacionCumplida

        ' The first item whose code equals D.Falla is selected. If none matches, nothing is
        ' selected, and Aceptar then leaves D.Falla unchanged.
        For Each Falla In Me.CB_Fallas.Items

            If Falla.Codigo = Me.D.Falla Then
                Me.CB_Fallas.SelectedItem = Falla
                Exit For
            End If

        Next

        If Me.Nuevo Then

            Me.TB_Observación.Select()
            Me.CB_Prioridad.SelectedIndex = 3

        Else

            ' The enable and read-only settings apply only when editing, so a new diagnosis is
            ' always editable.
            Me.CB_Prioridad.Enabled = Not Me.SoloLectura


            Me.TB_Observación.ReadOnly = Me.SoloLectura
            Me.CB_ObservaciónCumplida.Enabled = Not Me.SoloLectura
            Me.CB_Fallas.Enabled = Not Me.SoloLectura

            If Me.SoloLectura Then
                Me.B_Cancelar.Text = MsgService.GetMsg("Cerrar")
                Me.B_Aceptar.Visible = False
            End If


        End If


    End Sub

    Private Sub B_Aceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_Aceptar.Click

        ' An empty observation blocks saving; the form stays open because no DialogResult is set.
        If Me.TB_Observación.TextLength = 0 Then
            MsgService.ShowMsg("IngreseObservacionDiagnostico", MsgBoxStyle.Exclamation)
            Return
        End If

        If Not Me.CB_Fallas.SelectedItem Is Nothing Then Me.D.Falla = CType(Me.CB_Fallas.SelectedItem, Falla).Codigo
        Me.D.ObservacionCumplida = Me.CB_ObservaciónCumplida.Checked

        ' Inverse of the constructor mapping, for example index 1 gives Prioridad.Media. Index -1
        ' leaves the stored priority as it was.
        Select Case Me.CB_Prioridad.SelectedIndex
            Case 0
                Me.D.Prioridad = Prioridad.Alta
            Case 1
                Me.D.Prioridad = Prioridad.Media
            Case 2
                Me.D.Prioridad = Prioridad.Baja
            Case 3
                Me.D.Prioridad = Prioridad.SinPrioridad
        End Select

        ' Non-Observada types keep their stored observation, so the fixed message shown in the
        ' box is not saved.
        If Me.D.Tipo = DiagnosticoDeMaquina.Observada Then
            Me.D.Observacion = Me.TB_Observación.Text
        End If

        If Me.Nuevo Then

            Try

                ' A new diagnosis takes its date from the moment of saving, not from when the form
                ' was opened.
                Me.D.Fecha = Now
                Me.D.Observacion = Me.TB_Observación.Text
                Me.D.Tipo = DiagnosticoDeMaquina.Observada
                DiagnosticoService.InsertDiagnostico(Me.D)

                ' The folder is named after the id that the insert assigned. Commit runs only if
                ' InsertDiagnostico did not throw.
                With Me.Archivero
                    .Carpeta = Me.D.IdDiagnostico.ToString
                    .CrearPATH()
                    .Commit()
                End With

                Me.DialogResult = Windows.Forms.DialogResult.OK

            Catch ex As Exception
                ' No closes the dialog with Cancel. Yes jumps to Continuar, which keeps the dialog
                ' open so the user can retry.
                If MsgService.ShowMsg("ErrorInsertDiagnosticoPregContinuar", vbNewLine, MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation) = MsgBoxResult.No Then
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                    Exit Sub
                End If
                GoTo Continuar
            End Try


        Else

            Try

                DiagnosticoService.UpdateDiagnostico(Me.D)
                Me.Archivero.Commit()
                Me.DialogResult = Windows.Forms.DialogResult.OK

            Catch ex As Exception
                If MsgService.ShowMsg("ErrorUpdateDiagnosticoPregContinuar", vbNewLine, MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation) = MsgBoxResult.No Then
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                    Exit Sub
                End If
                GoTo Continuar
            End Try


        End If
        ' A successful save skips Continuar, so the OK result stands and the dialog closes.
        Exit Sub
Continuar:
        ' None overrides any result already set and keeps the modal form open.
        Me.DialogResult = Windows.Forms.DialogResult.None

    End Sub

    Private Sub Form_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Runs on every close, including when SelectDataBase returned False in Load.
        FallasDBService.CloseDataBase()
    End Sub


End Class
