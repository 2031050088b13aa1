' Lets the user upload either from a collector reached through VCKService or from a chosen file,
' both shown in a FormUpLoadProgress dialog. On load the form subscribes to the service's connect
' and disconnect events and then connects. On close it unsubscribes and then disconnects. The
' event handlers switch to the UI thread to enable or disable the collector button.
Imports Dalnolix.MainTraq.Service.VCK
Imports Dalnolix.MainTraq.Service.Msg
Imports Dalnolix.VibraCHECK.Service

Public Class FormUpLoad

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#End Region

    Private Delegate Sub DOnConnected()
    Private Sub FormUpLoad_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Handlers are attached before Connect is called, so an OnConnected raised during Connect
        ' still reaches this form.
        VCKService.EventLock()
        AddHandler VCKService.OnConnected, AddressOf VCKService_OnConnected
        AddHandler VCKService.OnDisconnected, AddressOf VCKService_OnDisconnected
        VCKService.EventUnlock()
        VCKService.Connect()

    End Sub

    Private Sub FormUpLoad_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Handlers are removed before DisConnect, so the resulting disconnect event cannot Invoke
        ' onto a form that has already closed.
        VCKService.EventLock()
        RemoveHandler VCKService.OnConnected, AddressOf VCKService_OnConnected
        RemoveHandler VCKService.OnDisconnected, AddressOf VCKService_OnDisconnected
        VCKService.EventUnlock()
        VCKService.DisConnect()
    End Sub

    Private Sub B_Cerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Cerrar.Click
        Close()
    End Sub
    Private Sub VCKService_OnConnected()
        ' Service events may arrive off the UI thread. Invoke runs the button update on the form's
        ' thread and waits for it to finish.
        Me.Invoke(New DOnConnected(AddressOf VCKService_OnConnected_Event))
    End Sub
    Private Sub VCKService_OnConnected_Event()
        B_Colector.Enabled = True
        B_Colector.Refresh()
    End Sub
    Private Delegate Sub DOnDisconnected()
    Private Sub VCKService_OnDisconnected()
        Me.Invoke(New DOnDisconnected(AddressOf VCKService_OnDisconnected_Event))
    End Sub

    Private Sub VCKService_OnDisconnected_Event()
        B_Colector.Enabled = False
        B_Colector.Refresh()
    End Sub
    Private Sub B_Colector_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_Colector.Click
        ' The button state can lag the real connection, so the connection is checked again here.
        ' When it is down, a warning from the message service is shown instead.
        If Not VCKService.Conectado Then
            MsgService.ShowMsg("ConectarColectorAPCSeleccionarComunicacion", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Using dlg As New FormUpLoadProgress
            dlg.ShowDialog()
        End Using

    End Sub


    Private Sub B_Archivo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Archivo.Click

        'Set the Dialog Properties.
        OpenFileDialog.DefaultExt = "VCD"
        OpenFileDialog.Filter = MsgService.GetMsg("FiltroRutas")
        OpenFileDialog.RestoreDirectory = True

        If OpenFileDialog.ShowDialog() = DialogResult.OK Then
            ' The chosen path goes to the progress dialog. Cancelling the file dialog does
            ' nothing, and Using disposes the modal dialog once it closes.
            Using dlg As New FormUpLoadProgress(OpenFileDialog.FileName)
                dlg.ShowDialog()
            End Using
        End If
    End Sub

End Class
