' Gives the user interface its folder operations: creating, renaming, moving, deleting, copying
' and pasting folders, building folder paths and exporting the latest measurements to a text file.
' Every member is Shared and calls the service layer directly. After each successful change it
' raises one event on a single shared CarpetaEvents instance, so views that subscribe once through
' Events receive every change. A parent value of 1 marks a root folder throughout. Pasting
' rebuilds a copied tree by inserting the parent first and then using its new id for each child
' machine and subfolder.
Imports Dalnolix.MainTraq.Entity.Enu
Imports System.IO

' Summary:
'     Clase de presentación que expone los métodos para acceso a los datos de las carpetas
' 
Public Class CarpetaPresentacion

#Region "Eventos que generar"
    ''' <summary>
    ''' Holds the events and the Friend raise methods. Code outside this assembly can subscribe
    ''' through Events but cannot raise them.
    ''' </summary>
    Public Class CarpetaEvents
        Public Event OnDeleted(ByVal Carpeta As Integer)
        Public Event OnUpdated(ByVal Carpeta As Integer)
        ''' <summary>
        ''' PadreViejo is the parent the folder had before the move. Subscribers can use it to
        ''' remove the node from its old place.
        ''' </summary>
        Public Event OnMoved(ByVal Carpeta As Integer, ByVal PadreNuevo As Integer, ByVal PadreViejo As Integer)

        Public Event OnCarpetaAdded(ByVal CarpetaPadre As Integer, ByVal CarpetaHija As Entity.Carpeta)
        Public Event OnCarpetaRaizAdded(ByVal Carpeta As Entity.Carpeta)
        Public Event OnMaquinaAdded(ByVal Maquina As Entity.Maquina)

        Friend Sub RaiseOnDeleted(ByVal Carpeta As Integer)
            RaiseEvent OnDeleted(Carpeta)
        End Sub

        Friend Sub RaiseOnUpdated(ByVal Carpeta As Integer)
            RaiseEvent OnUpdated(Carpeta)
        End Sub

        Friend Sub RaiseOnMoved(ByVal Carpeta As Integer, ByVal PadreNuevo As Integer, ByVal PadreViejo As Integer)
            RaiseEvent OnMoved(Carpeta, PadreNuevo, PadreViejo)
        End Sub

        Friend Sub RaiseOnCarpetaAdded(ByVal CarpetaPadre As Integer, ByVal CarpetaHija As Entity.Carpeta)
            RaiseEvent OnCarpetaAdded(CarpetaPadre, CarpetaHija)
        End Sub

        Friend Sub RaiseOnMaquinaAdded(ByVal Maquina As Entity.Maquina)
            RaiseEvent OnMaquinaAdded(Maquina)
        End Sub

        Friend Sub RaiseOnCarpetaRaizAdded(ByVal Carpeta As Entity.Carpeta)
            RaiseEvent OnCarpetaRaizAdded(Carpeta)
        End Sub
    End Class
    ''' <summary>
    ''' One instance for the whole process, created when the class is first used. All handlers
    ''' attach to this object.
    ''' </summary>
    Private Shared _CarpetaEvents As New CarpetaEvents
    Public Shared ReadOnly Property Events() As CarpetaEvents
        Get
            Return _CarpetaEvents
        End Get
    End Property
#End Region

    Public Shared Function GetEntity(ByVal Carpeta As Integer) As Entity.Carpeta
        Return Service.CarpetaService.GetCarpeta(Carpeta)
    End Function

#Region "Crear Carpeta"
    ''' <summary>
    ''' Creates a folder at root level by fixing Padre to 1. If the dialog returns an empty name,
    ''' the method exits without inserting anything or raising an event. Any failure is shown as a
    ''' message and not rethrown.
    ''' </summary>
    Public Shared Sub NuevaCarpetaRaiz()
        Try
            Dim f As New FormNuevaCarpeta
            If f.ShowDialog = DialogResult.OK Then
                Dim C As New Entity.Carpeta
                C.Padre = 1
                C.Nombre = f.Nombre
                If C.Nombre.Length < 1 Then Exit Sub
                Service.CarpetaService.InsertCarpeta(C)
                _CarpetaEvents.RaiseOnCarpetaRaizAdded(C)
            End If
        Catch ex As Exception
            MsgService.ShowMsg("ErrorCrearNuevaCarpeta", MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' Works like NuevaCarpetaRaiz but uses the given parent. It raises OnCarpetaAdded, which
    ''' carries the parent id, instead of OnCarpetaRaizAdded.
    ''' </summary>
    Public Shared Sub NuevaCarpeta(ByVal CarpetaPadre As Integer)
        Try
            Dim f As New FormNuevaCarpeta
            If f.ShowDialog = DialogResult.OK Then
                Dim C As New Entity.Carpeta
                C.Padre = CarpetaPadre
                C.Nombre = f.Nombre
                If C.Nombre.Length < 1 Then Exit Sub
                Service.CarpetaService.InsertCarpeta(C)
                _CarpetaEvents.RaiseOnCarpetaAdded(CarpetaPadre, C)
            End If
        Catch ex As Exception
            MsgService.ShowMsg("ErrorCrearNuevaCarpeta", MsgBoxStyle.Critical)
        End Try

    End Sub

#End Region

#Region "Crear Maquina"
    ''' <summary>
    ''' Inserts nothing itself. The form receives the parent folder, and on OK this method only
    ''' raises OnMaquinaAdded with the form's Maquina. There is no Try, so exceptions from the form
    ''' reach the caller.
    ''' </summary>
    Public Shared Sub NuevaMaquina(ByVal CarpetaPadre As Integer)
        Dim F As New Propiedades.FormMaquina(CarpetaPadre)
        Dim R As DialogResult = F.ShowDialog
        If R = DialogResult.OK Then
            _CarpetaEvents.RaiseOnMaquinaAdded(F.Maquina)
        End If
    End Sub
#End Region

#Region "GetPath"
    ''' <summary>
    ''' Builds the path recursively, fetching one folder per level until it reaches a folder whose
    ''' parent is 1. For example, folder B under folder A, where A has Padre 1, gives "A\B", or
    ''' "A/B" when '/' is passed as the separator.
    ''' </summary>
    Public Shared Function GetPath(ByVal Carpeta As Integer, Optional ByVal Separador As Char = "\"c) As String
        Dim Entity As Entity.Carpeta = Service.CarpetaService.GetCarpeta(Carpeta)
        If Entity.Padre = 1 Then Return Entity.Nombre Else Return GetPath(Entity.Padre, Separador) + Separador + Entity.Nombre
    End Function

#End Region

#Region "Arch Cola"
    ''' <summary>
    ''' Writes a header of eleven labels separated by Separador and ending in CRLF, then the rows
    ''' for the whole subtree. If any step fails, the partly written file is deleted and an error
    ''' message is shown. The success message appears only after both streams have closed.
    ''' </summary>
    Public Shared Sub GuardarEnArchivoUltimasMediciones(ByVal Carpeta As Integer, ByVal FileName As String, ByVal SoloConAlarmas As Boolean, Optional ByVal Separador As Char = CChar(vbTab))

        Dim FS As FileStream
        Dim SW As StreamWriter
        Try
            FS = New FileStream(FileName, FileMode.Create, FileAccess.Write)
            SW = New StreamWriter(FS)

            'Atencion al orden en que estan escritos
            SW.Write(MsgService.GetMsg("CARPETA"))
            SW.Write(Separador)
            SW.Write(MsgService.GetMsg("MAQUINA"))
            SW.Write(Separador)
            SW.Write(MsgService.GetMsg("PUNTO"))
            SW.Write(Separador)
            SW.Write(MsgService.GetMsg("NUMERO"))
            SW.Write(Separador)
            SW.Write(MsgService.GetMsg("DIRECCION"))
            SW.Write(Separador)
            SW.Write(MsgService.GetMsg("VARIABLE"))
            SW.Write(Separador)
            SW.Write(MsgService.GetMsg("VALOR"))
            SW.Write(Separador)
            SW.Write(MsgService.GetMsg("ALARMA"))
            SW.Write(Separador)
            SW.Write(MsgService.GetMsg("PELIGRO"))
            SW.Write(Separador)
            SW.Write(MsgService.GetMsg("M_FECHA"))
            SW.Write(Separador)
            SW.Write(MsgService.GetMsg("HORA"))
            SW.Write(vbCrLf)
            ' Flushes the header before the recursive writers add rows through the same
            ' StreamWriter.
            SW.Flush()

            'Atencion al orden en que estan escritos
            GuardarEnArchivoUltimasMediciones(Carpeta, SW, Separador, SoloConAlarmas)
            SW.Close()
            FS.Close()

            MsgService.ShowMsg("ArchivoGeneradoSatisfactoriamente", MsgBoxStyle.Information)
        Catch ex As Exception
            ' If the stream was never opened, SW or FS is Nothing and nothing is deleted. The
            ' resulting error is swallowed here so that the error message is still shown.
            Try
                SW.Close()
                FS.Close()
                File.Delete(FileName)
            Catch ex2 As Exception
            End Try
            MsgService.ShowMsg("ErrorGenerarArchivo", MsgBoxStyle.Critical)

        End Try

    End Sub

    ''' <summary>
    ''' Traverses the tree depth first. The current folder's machines are written first, then each
    ''' subfolder is handled recursively, so a folder's rows always come before its subfolders'
    ''' rows. The per-machine row format and the SoloConAlarmas filter belong to
    ''' MaquinaPresentacion.
    ''' </summary>
    Private Shared Sub GuardarEnArchivoUltimasMediciones(ByVal Carpeta As Integer, ByVal SW As StreamWriter, _
        ByVal Separador As Char, ByVal SoloConAlarmas As Boolean)
        For Each ML As Entity.MaquinaLiviana In Service.MaquinaService.GetMaquinasLivianas(Carpeta)
            MaquinaPresentacion.GuardarEnArchivoUltimasMediciones(ML.Maquina, SW, Separador, SoloConAlarmas)
        Next
        For Each CL As Entity.CarpetaLiviana In Service.CarpetaService.GetCarpetasLivianas(Carpeta)
            GuardarEnArchivoUltimasMediciones(CL.Carpeta, SW, Separador, SoloConAlarmas)
        Next
    End Sub
#End Region

#Region "Carp Op"
    ''' <summary>
    ''' Returns True only if both the update and the event succeed. On failure it shows a message
    ''' and returns False instead of throwing.
    ''' </summary>
    Public Shared Function CambiarNombre(ByVal Carpeta As Integer, ByVal NuevoNombre As String) As Boolean
        Try
            Service.CarpetaService.UpdateCarpeta(Carpeta, NuevoNombre)
            _CarpetaEvents.RaiseOnUpdated(Carpeta)

            Return True
        Catch ex As Exception
            MsgService.ShowMsg("ErrorCambiarNombreCarpeta", MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds a new entity instead of changing the one passed in, so Carpeta.Padre still holds the
    ''' old parent when OnMoved reports it as PadreViejo. The default Destino of 1 moves the folder
    ''' to root level.
    ''' </summary>
    Public Shared Function MoverCarpeta(ByVal Carpeta As Entity.Carpeta, Optional ByVal Destino As Integer = 1) As Boolean
        Try
            Dim EN As New Entity.Carpeta
            EN.IdCarpeta = Carpeta.IdCarpeta
            EN.Padre = Destino
            EN.Nombre = Carpeta.Nombre

            Service.CarpetaService.UpdateCarpeta(EN)
            _CarpetaEvents.RaiseOnMoved(Carpeta.IdCarpeta, Destino, Carpeta.Padre)

            Return True
        Catch ex As Exception
            MsgService.ShowMsg("ErrorMoverCarpeta", MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Does the same as the overload above for the lightweight folder type. Here the id comes from
    ''' its Carpeta property.
    ''' </summary>
    Public Shared Function MoverCarpeta(ByVal Carpeta As Entity.CarpetaLiviana, Optional ByVal Destino As Integer = 1) As Boolean
        Try
            Dim EN As New Entity.Carpeta
            EN.IdCarpeta = Carpeta.Carpeta
            EN.Padre = Destino
            EN.Nombre = Carpeta.Nombre

            Service.CarpetaService.UpdateCarpeta(EN)
            _CarpetaEvents.RaiseOnMoved(Carpeta.Carpeta, Destino, Carpeta.Padre)

            Return True
        Catch ex As Exception
            MsgService.ShowMsg("ErrorMoverCarpeta", MsgBoxStyle.Critical)
            Return False
        End Try
    End Function
#End Region

#Region "Paste"
    Public Shared Function GetCarpetasRaiz() As System.Collections.IList
        Return Service.CarpetaService.GetCarpetasLivianasRaices
    End Function
    Public Shared Function CanPasteCarpetaRaizFromClipBoard() As Boolean
        Return Clipboard.GetDataObject.GetDataPresent(GetType(CarpetaPack))
    End Function
    ''' <summary>
    ''' Pastes a copied tree as a new root folder. The name is made unique among the existing roots,
    ''' and the folder is inserted with Padre 1. Its new IdCarpeta then becomes the parent of each
    ''' pasted machine and subfolder. A failure in a child is handled inside PegarMaquina or
    ''' PegarCarpeta, so the root stays and the method still returns True.
    ''' </summary>
    Public Shared Function PasteCarpetaRaizFromClipBoard() As Boolean
        If Not Clipboard.GetDataObject.GetDataPresent(GetType(CarpetaPack)) Then Return False

        Dim MPack As CarpetaPack = CType(Clipboard.GetDataObject.GetData(GetType(CarpetaPack)), CarpetaPack)
        Try
            Dim C As Entity.Carpeta = MPack.CarpetaEntity
            Dim CP As CarpetaPack
            Dim MP As MaquinaPack
            C.Padre = 1
            C.Nombre = GetNombreCopiaCarpeta(C.Nombre, Service.CarpetaService.GetCarpetasLivianasRaices)
            Service.CarpetaService.InsertCarpeta(C)
            _CarpetaEvents.RaiseOnCarpetaRaizAdded(C)

            For Each MP In MPack.MaquinaPack
                PegarMaquina(MP, C.IdCarpeta)
            Next
            For Each CP In MPack.CarpetaPack
                PegarCarpeta(CP, C.IdCarpeta)
            Next
            Return True
        Catch ex As Exception
            MsgService.ShowMsg("ErrorCopiarCarpeta", MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    'Idem sobrecarga, pero cambia el formato.
    Private Shared Function GetNombreCopiaMaquina(ByVal Original As String, ByVal MaquinasLivianas As System.Collections.IList) As String
        Dim Nombre As String
        'Inicializo en True para que al principio asuma que el primer intento es valido.
        Dim NombreValido As Boolean = True
        Dim N As Integer
        'Primer Intento sin poner el contador.
        'Solo funciona en el caso de estar pegando en carpetaDestinoDistinta.
        For Each ML As Entity.MaquinaLiviana In MaquinasLivianas
            If ML.Nombre = Original Then
                NombreValido = False
                Exit For
            End If
        Next
        If NombreValido Then Return Original
        'No era valido el original, entonces vamos a la posterior lógica Pruebo con todos los nombres partiendo del 1:
        For N = 1 To 65535
            'En principio asumo que es valido.
            NombreValido = True
            Nombre = GetNombreCopiaMaquina(Original, N)
            For Each ML As Entity.MaquinaLiviana In MaquinasLivianas
                If ML.Nombre = Nombre Then
                    NombreValido = False '(Concluyo no era valido)
                    Exit For '(Salgo del For y no llego a Lograr onda(NombreValido)=True)
                End If
            Next
            If NombreValido Then
                Exit For
            End If
        Next
        Return Nombre
    End Function

    'Este sirve para generar el nombre para cuando se hace "Copiar y Pegar" en Carpeta destino distinta.
    Private Shared Function GetNombreCopiaMaquina(ByVal Original As String, ByVal Index As Integer) As String

        Dim Aux As String
        If Index > 1 Then Aux = MsgService.GetMsg("CopiaXDe", Index.ToString, Original) Else Aux = MsgService.GetMsg("CopiaDe", Original)
        If Aux.Length > 20 Then Aux = Aux.Substring(0, 20)
        Return Aux

    End Function

    'Idem sobrecarga, pero cambia el formato.
    Private Shared Function GetNombreCopiaCarpeta(ByVal Original As String, ByVal CarpetasP As System.Collections.IList) As String
        Dim Nombre As String
        'Inicializo en True para que al principio asuma que el primer intento es valido.
        Dim NombreValido As Boolean = True
        Dim N As Integer
        'Primer Intento sin poner el contador.
        'Solo funciona en el caso de estar pegando en carpetaDestinoDistinta.
        For Each CL As Entity.CarpetaLiviana In CarpetasP
            If CL.Nombre = Original Then
                NombreValido = False
                Exit For
            End If
        Next
        If NombreValido Then Return Original
        'No era valido el original, entonces vamos a la posterior lógica Pruebo con todos los nombres partiendo del 1:
        For N = 1 To 65535
            'En principio asumo que es valido.
            NombreValido = True
            Nombre = GetNombreCopiaCarpeta(Original, N)
            For Each CL As Entity.CarpetaLiviana In CarpetasP
                If CL.Nombre = Nombre Then
                    NombreValido = False '(Concluyo no era valido)
                    Exit For '(Salgo del For y no llego a Lograr onda(NombreValido)=True)
                End If
            Next
            If NombreValido Then
                Exit For
            End If
        Next
        Return Nombre
    End Function
    Private Shared Function GetNombreCopiaCarpeta(ByVal Original As String, ByVal Index As Integer) As String

        Dim Aux As String
        If Index > 1 Then Aux = MsgService.GetMsg("CopiaXDe", Index.ToString, Original) Else Aux = MsgService.GetMsg("CopiaDe", Original)
        ' The folder limit is 50 characters, compared with 20 for machines. The same "CopiaDe" and
        ' "CopiaXDe" formats apply.
        If Aux.Length > 50 Then Aux = Aux.Substring(0, 50)
        Return Aux

    End Function
    ''' <summary>
    ''' Inserts the machine under CarpetaPadre with a unique name and state NoDefinido. It stores
    ''' the image only when the pack has one, then raises OnMaquinaAdded. The id read after the
    ''' insert becomes the owner of the frequencies and points.
    ''' </summary>
    Private Shared Sub PegarMaquina(ByVal MPack As MaquinaPack, ByVal CarpetaPadre As Integer)

        Try
            Dim M As Entity.Maquina = MPack.MaquinaEntity
            M.Nombre = GetNombreCopiaMaquina(M.Nombre, Service.MaquinaService.GetMaquinasLivianas(CarpetaPadre))
            M.Carpeta = CarpetaPadre
            M.Estado = Entity.Enu.Estado.NoDefinido
            Service.MaquinaService.InsertMaquina(M)
            If Not MPack.MaquinaImage Is Nothing Then Service.MaquinaService.SetImagenDeMaquina(M.IdMaquina, MPack.MaquinaImage)
            _CarpetaEvents.RaiseOnMaquinaAdded(M)
            For Each Fre As Entity.Frecuencia In MPack.FrecuenciasPack
                Fre.Maquina = M.IdMaquina
                ' Each frequency insert has its own empty Catch, so one failed frequency does not
                ' stop the rest or the points that follow.
                Try
                    Service.FrecuenciaService.InsertFrecuencia(Fre)
                Catch ex As Exception
                End Try

            Next
            For Each MP As PuntoPack In MPack.PuntosPack
                ' The third argument is passed as False for every point pasted as part of a
                ' machine.
                MaquinaPresentacion.PegarPunto(MP, M.IdMaquina, False)
            Next
        Catch ex As Exception
            MsgService.ShowMsg("ErrorCopiarMaquinaACarpeta", MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' Inserts the folder under CarpetaPadre with a name unique among its siblings. It then pastes
    ''' its machines and subfolders recursively under the new id. Each level has its own Try, so a
    ''' failing child shows a message while its siblings still get pasted.
    ''' </summary>
    Private Shared Sub PegarCarpeta(ByVal CPack As CarpetaPack, ByVal CarpetaPadre As Integer)

        Try
            Dim C As Entity.Carpeta = CPack.CarpetaEntity
            C.Padre = CarpetaPadre
            C.Nombre = GetNombreCopiaCarpeta(C.Nombre, Service.CarpetaService.GetCarpetasLivianas(CarpetaPadre))
            Service.CarpetaService.InsertCarpeta(C)
            _CarpetaEvents.RaiseOnCarpetaAdded(CarpetaPadre, C)
            For Each MP As MaquinaPack In CPack.MaquinaPack
                PegarMaquina(MP, C.IdCarpeta)
            Next
            For Each CP As CarpetaPack In CPack.CarpetaPack
                PegarCarpeta(CP, C.IdCarpeta)
            Next
        Catch ex As Exception
            MsgService.ShowMsg("ErrorCopiarCarpeta", MsgBoxStyle.Critical)
        End Try

    End Sub
#End Region

    Private Shared _Database As String
    Public Shared Property DataBase() As String
        Get
            Return _Database
        End Get
        Set(ByVal Value As String)
            _Database = Value
        End Set
    End Property

#Region "Delete"
    ''' <summary>
    ''' Despite its name, this method deletes the folder. Confirmation is asked only when the folder
    ''' has child machines or folders; an empty folder is deleted without a prompt. The folder name
    ''' and a line break are passed as arguments of the confirmation message.
    ''' </summary>
    Public Shared Sub Cortar(ByVal Carpeta As Integer, ByVal NombreDeCarpeta As String)
        Try
            If Service.CarpetaService.TieneMaquinasOCarpetasHijas(Carpeta) Then
                Dim s() As String = New String() {NombreDeCarpeta, vbCrLf}
                If MsgService.ShowMsg("CarpetaNoVaciaPregEliminar", s, MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            End If
            Service.CarpetaService.DeleteCarpeta(Carpeta)
            _CarpetaEvents.RaiseOnDeleted(Carpeta)
        Catch ex As Exception
            MsgService.ShowMsg("ErrorBorrarCarpeta", MsgBoxStyle.Critical)
        End Try

    End Sub
#End Region

#Region "Copy"
    ''' <summary>
    ''' True when the clipboard holds either a machine or a folder pack.
    ''' </summary>
    Public Shared Function CanPasteFromClipboard() As Boolean
        Return (Clipboard.GetDataObject.GetDataPresent(GetType(MaquinaPack)) Or Clipboard.GetDataObject.GetDataPresent(GetType(CarpetaPack)))
    End Function
    ''' <summary>
    ''' Packs the folder's subtree from its id and places the pack on the clipboard. Pasting later
    ''' rebuilds it from this pack, not from the database.
    ''' </summary>
    Public Shared Sub CopyToClipBoard(ByVal Carpeta As Integer)
        Dim CarpP As New CarpetaPack(Carpeta)
        'Acá materializa el objeto en el clipBoard para poder pegarse en donde corresponda
        Clipboard.SetDataObject(CarpP)
    End Sub
#End Region

#Region "Paste"
    ''' <summary>
    ''' When the clipboard holds both kinds of pack, the machine is pasted. The folder is pasted
    ''' only when no machine pack is present. If neither is present, a message naming the target
    ''' folder is shown.
    ''' </summary>
    Public Shared Sub PasteFromClipBoard(ByVal Carpeta As Integer)
        Dim MP As MaquinaPack = CType(Clipboard.GetDataObject.GetData(GetType(MaquinaPack)), MaquinaPack)
        Dim CP As CarpetaPack = CType(Clipboard.GetDataObject.GetData(GetType(CarpetaPack)), CarpetaPack)
        If Clipboard.GetDataObject.GetDataPresent(GetType(MaquinaPack)) Then
            PegarMaquina(MP, Carpeta)
        ElseIf Clipboard.GetDataObject.GetDataPresent(GetType(CarpetaPack)) Then
            PegarCarpeta(CP, Carpeta)
        Else
            MsgService.ShowMsg("ErrorPegarClipboardEnCarpeta", Service.CarpetaService.GetCarpeta(Carpeta).Nombre, MsgBoxStyle.Exclamation)
        End If

    End Sub
#End Region

End Class
