Imports Dalnolix.MAINTraq.Seguridad.Presentacion.Usuarios
Imports Dalnolix.MAINTraq.Seguridad.Presentacion
Imports Dalnolix.MAINTraq.Seguridad.Entity


Partial Friend Class FormLogin

    ''' <summary>
    ''' Counts every press of Aceptar, whether it succeeds or fails; the third failed press closes
    ''' the form.
    ''' </summary>
    Private IntentosLogeo As Integer = 0

    ''' <summary>
    ''' Declared before the two ReadOnly fields below because field initializers run in declaration
    ''' order, and those fields read from this instance.
    ''' </summary>
    Private ArchivoIni1 As New SeguridadINI

    Private BaseAbierta As Boolean
    ''' <summary>
    ''' Stays Nothing until a login succeeds; the caller reads it through Entity.
    ''' </summary>
    Private UsuarioEntity As Usuario

    ' The emergency login comes from the INI file; with no user name set there is none.
    Private ReadOnly USUARIOEMERGENCIA As String = ArchivoIni1.UsuarioEmergencia
    Private ReadOnly PASSWORDEMERGENCIA As String = ArchivoIni1.PasswordEmergencia

    Sub New()

        ' Llamada necesaria para el Diseñador
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Lets the caller prefill the user name before the form is shown, and the Load handler then
    ''' moves focus past that box.
    ''' </summary>
    Friend WriteOnly Property Usuario() As String
        Set(ByVal value As String)
            TB_Usuario.Text = value
        End Set
    End Property

    Friend ReadOnly Property Entity() As Usuario
        Get
            Return UsuarioEntity
        End Get
    End Property

    Private Sub B_Salir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Salir.Click
        ' Closing with None rather than OK tells the caller that no one logged in, and Entity
        ' keeps whatever value it had.
        DialogResult = Windows.Forms.DialogResult.None
        Me.Close()

    End Sub

    Private Sub B_Aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Aceptar.Click

        IntentosLogeo = IntentosLogeo + 1

        Dim UsuarioEncontrado As Boolean = False
        Dim PasswordCorrecto As Boolean = False

        ' The user name is matched without regard to case and the password exactly; an empty
        ' emergency name turns this path off.
        If USUARIOEMERGENCIA <> "" And USUARIOEMERGENCIA.ToUpper = TB_Usuario.Text.ToUpper And _
        PASSWORDEMERGENCIA = TB_Contraseña.Text Then
            ' The emergency account is built in memory as an administrator with IdUsuario 0,
            ' without looking it up through SeguridadPresentacion.
            UsuarioEntity = New Usuario
            UsuarioEntity.Nombre = USUARIOEMERGENCIA
            UsuarioEntity.NombreCompleto = USUARIOEMERGENCIA
            UsuarioEntity.Password = PASSWORDEMERGENCIA
            UsuarioEntity.Tipo = Global.Dalnolix.MAINTraq.Seguridad.Entity.Usuario.TipoUsuario.Administrador
            UsuarioEntity.IdUsuario = 0
            DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
            Exit Sub
        End If

        Dim UserEntity As Usuario = SeguridadPresentacion.GetUsuario(TB_Usuario.Text)
        ' True when no user came back, so the password is compared only for a user that was found.
        UsuarioEncontrado = UserEntity Is Nothing
        If Not UsuarioEncontrado Then
            ' Exact comparison. Passwords stay stored in plaintext: existing security databases hold
            ' them so and the users dialog loads them back into its box.
            PasswordCorrecto = UserEntity.Password = TB_Contraseña.Text
        End If
        If Not UsuarioEncontrado And PasswordCorrecto Then

            DialogResult = Windows.Forms.DialogResult.OK
            UsuarioEntity = UserEntity
            Me.Close()

        Else

            ' The form closes on this third failure, so the counter never goes past 3.
            If IntentosLogeo = 3 Then 'Tres intentos fallidos, sacamos el msg. y cerramos el login.
                MsgService.ShowMsg("ErrorIniciarSesion3veces", vbCrLf, MessageBoxIcon.Error)
                DialogResult = Windows.Forms.DialogResult.None
                Me.Close()

            Else

                MsgService.ShowMsg("ErrorIniciarSesion", MessageBoxIcon.Exclamation)
            End If

        End If

    End Sub

    Private Sub FormLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If TB_Usuario.Text <> "" Then
            ' With a prefilled user name, focus moves to the next control in tab order so typing
            ' starts there.
            SelectNextControl(TB_Usuario, True, True, False, False)

        End If

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Try
            ' The page address comes from the message texts and is opened through the shell; any
            ' exception here shows an error message instead.
            System.Diagnostics.Process.Start(MsgService.GetMsg("PaginaWeb"))

            e.Link.Visited = True
        Catch ex As Exception
            MsgService.ShowMsg("ErrorAbrirExplorador", MessageBoxIcon.Error)

        End Try

    End Sub

End Class
