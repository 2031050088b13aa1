' Builds the collector download from the routes and machines listed in the form: the lists are
' rebuilt, checked against fixed limits and then handed to the progress form that writes the file.
' Routes, machines, points and analyses go into four flat lists on VckService that refer to each
' other only by position. Each Get function therefore reads the current list counts, and must run
' right after its parent entry is added and before its own children. An exception anywhere in the
' load fails the load as a whole and is shown as a data consistency error. XPButton, a button that
' picks its native or standard look at the end of initialization, shares the file.
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Service
Imports Dalnolix.VibraCHECK.Service
Imports Dalnolix.VibraCHECK.Entity

Partial Public Class FormDownLoad
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Orders points by their Secuencia value so a route's points are sent in that order; both
    ''' arguments must be Punto or the cast throws.
    ''' </summary>
    Private Class OrdenarPorSecuencia
        Implements IComparer
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Return CType(x, Punto).Secuencia.CompareTo(CType(y, Punto).Secuencia)
        End Function
    End Class

#Region "Declaraciones"

    ''' <summary>
    ''' Checks the loaded lists against the limits VckService exposes. An empty route, machine or
    ''' point list fails first, then each count above its maximum, and finally the accumulated
    ''' sample total; the first failing rule shows its message and returns False.
    ''' </summary>
    Private Function VckDownLoadCheck() As Boolean

        If VCKService.Rutas.Count = 0 Then
            MsgService.ShowMsg("ErrorColectorNoRutas", vbCrLf, MsgBoxStyle.Critical)
            Return False
        End If
        If VCKService.Maquinas.Count = 0 Then
            MsgService.ShowMsg("ErrorColectorRutasVacias", vbCrLf, MsgBoxStyle.Critical)
            Return False
        End If
        If VCKService.Puntos.Count = 0 Then
            MsgService.ShowMsg("ErrorColectorMaquinasVacias", vbCrLf, MsgBoxStyle.Critical)
            Return False
        End If

        If VCKService.Rutas.Count > VCKService.RutasMaxCant Then
            MsgService.ShowMsg("ErrorColectorDemasiadasRutas", vbCrLf, MsgBoxStyle.Critical)
            Return False
        End If
        If VCKService.Maquinas.Count > VCKService.MaquinasMaxCant Then
            MsgService.ShowMsg("ErrorColectorDemasiadasMaquinas", vbCrLf, MsgBoxStyle.Critical)
            Return False
        End If
        If VCKService.Puntos.Count > VCKService.PuntosMaxCant Then
            MsgService.ShowMsg("ErrorColectorDemasiadosPuntos", vbCrLf, MsgBoxStyle.Critical)
            Return False
        End If
        If VCKService.Analisis.Count > VCKService.AnalisisMaxCant Then
            MsgService.ShowMsg("ErrorColectorDemasiadosAnalisis", vbCrLf, MsgBoxStyle.Critical)
            Return False
        End If
        If CantidadDeDatos > VCKService.DatosMaxCant Then
            MsgService.ShowMsg("ErrorColectorDemasiadosAnalisis", vbCrLf, MsgBoxStyle.Critical)
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Resets the sensor switches to enabled and reloads all lists from the two list views. Only if
    ''' loading and the file limits pass does it ask for a target path and open the progress form
    ''' with it; nothing is written when the dialog is cancelled.
    ''' </summary>
    Private Sub B_CargarAArchivo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CargarAArchivo.Click

        ' With both views empty there is nothing to load, so the lists are left as they were.
        If LV_Ruta.Items.Count = 0 And LV_Maquina.Items.Count = 0 Then
            MsgService.ShowMsg("ErrorGenerarArchivoNadaParaCargar", vbCrLf, MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' With both switches on, GetPuntosAMedir keeps proximity and current-sensor points, so the
        ' not-loaded warnings in CargarVibraCHECK stay silent on this path.
        Me.SensorPrxEnable = True
        Me.SensorCorrEnable = True

        ' The checks read the lists and CantidadDeDatos that CargarVibraCHECK has just rebuilt, so
        ' these two calls cannot be swapped.
        If Not CargarVibraCHECK() Then Exit Sub
        If AchDownLoadCheck() = False Then Exit Sub

        SaveFileDialog.DefaultExt = "VCR"
        SaveFileDialog.Filter = MsgService.GetMsg("FiltroRutasVCR")
        SaveFileDialog.RestoreDirectory = True
        If SaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim FormDownLoadProgress As New FormDownLoadProgress(SaveFileDialog.FileName)
            FormDownLoadProgress.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Same rules as VckDownLoadCheck but with fixed file limits: at most 1000 routes, 10000
    ''' machines, 32000 points and 32000 analyses, and a sample total of at most 134217728. Equal
    ''' counts pass and one more fails, so 32001 points stop the download.
    ''' </summary>
    Private Function AchDownLoadCheck() As Boolean

        If VCKService.Rutas.Count = 0 Then
            MsgService.ShowMsg("ErrorGenerarArchivoNoRutas", vbCrLf, MsgBoxStyle.Critical)
            Return False
        End If
        If VCKService.Maquinas.Count = 0 Then
            MsgService.ShowMsg("ErrorGenerarArchivoRutasVacias", vbCrLf, MsgBoxStyle.Critical)
            Return False
        End If
        If VCKService.Puntos.Count = 0 Then
            MsgService.ShowMsg("ErrorGenerarArchivoMaquinasVacias", vbCrLf, MsgBoxStyle.Critical)
            Return False
        End If

        If VCKService.Rutas.Count > 1000 Then
            MsgService.ShowMsg("ErrorGenerarArchivoDemasiadasRutas", vbCrLf, MsgBoxStyle.Critical)
            Return False
        End If
        If VCKService.Maquinas.Count > 10000 Then
            MsgService.ShowMsg("ErrorGenerarArchivoDemasiadasMaquinas", vbCrLf, MsgBoxStyle.Critical)
            Return False
        End If
        If VCKService.Puntos.Count > 32000 Then
            MsgService.ShowMsg("ErrorGenerarArchivoDemasiadosPuntos", vbCrLf, MsgBoxStyle.Critical)
            Return False
        End If
        If VCKService.Analisis.Count > 32000 Then
            MsgService.ShowMsg("ErrorGenerarArchivoDemasiadosAnalisis", vbCrLf, MsgBoxStyle.Critical)
            Return False
        End If
        If CantidadDeDatos > 134217728 Then
            MsgService.ShowMsg("ErrorGenerarArchivoDemasiadosAnalisis", vbCrLf, MsgBoxStyle.Critical)
            Return False
        End If

        Return True

    End Function

#End Region

#Region "Cargar INI"

    ''' <summary>
    ''' Rebuilds every collection from scratch, so repeated clicks do not append to earlier
    ''' results. The data counter and the sensor flags are reset for the same reason. Returns
    ''' False, after showing the consistency error, if loading fails halfway.
    ''' </summary>
    Private Function CargarVibraCHECK() As Boolean

        ' VckService and VCKService name the same object, as Visual Basic ignores case.
        VckService.Rutas.Clear()
        VckService.Maquinas.Clear()
        VckService.Puntos.Clear()
        VckService.Analisis.Clear()
        CantidadDeDatos = 0
        PuntosCorrNoCargados = False
        PuntosProxNoCargados = False
        Try
            ' Routes load before loose machines, so the shared out-of-route entry that
            ' CargarMaquinas adds sits after every real route.
            CargarRutas()
            CargarMaquinas()

            ' These are warnings: the function still returns True and the download continues
            ' without the removed points. Both flags set give one combined message instead of two.
            If PuntosCorrNoCargados And PuntosProxNoCargados Then
                MsgService.ShowMsg("VCKNoPermiteSensoresCorrProx", vbCrLf, MsgBoxStyle.Critical)
                Return True
            End If
            If PuntosCorrNoCargados Then
                MsgService.ShowMsg("VCKNoPermiteSensoresCorr", vbCrLf, MsgBoxStyle.Critical)
                Return True
            End If
            If PuntosProxNoCargados Then
                MsgService.ShowMsg("VCKNoPermiteSensoresProx", vbCrLf, MsgBoxStyle.Critical)
                Return True
            End If
        Catch ex As Exception
            ' Any exception, such as a point whose machine is missing from its route or a repeated
            ' machine id, leaves the lists partly filled; False stops the click handler before the
            ' checks run.
            MsgService.ShowMsg("ErrorConsistenciaDatos", MsgBoxStyle.Exclamation)
            Return False
        End Try

        Return True

    End Function

    Private Sub CargarRutas()

        Dim Item As ListViewItem
        Dim Maquina As MainTraq.Entity.Maquina
        Dim Ruta As MainTraq.Entity.Ruta
        For Each Item In LV_Ruta.Items

            ' The Tag of each route item holds the route entity; a route whose points are all
            ' filtered out adds no route entry at all.
            Ruta = CType(Item.Tag, MainTraq.Entity.Ruta)
            Dim PuntosAMedir As ArrayList = GetPuntosAMedir(PuntoService.GetPuntosDeRuta(Ruta.IdRuta))
            If PuntosAMedir.Count > 0 Then
                ' The route goes in before its machines so GetVckRuta records Maquinas.Count as
                ' the index of its first machine and GetVckMaquina finds it as the last route.
                VckService.Rutas.Add(GetVckRuta(Ruta))

                Dim Maquinas As New Hashtable
                For Each Maquina In MaquinaService.GetMaquinasDeRuta(Ruta.IdRuta)
                    ' Keyed by machine id so each point can find its machine; Hashtable.Add throws
                    ' on a repeated id.
                    Maquinas.Add(Maquina.IdMaquina, Maquina)
                Next

                PuntosAMedir.Sort(New OrdenarPorSecuencia())
                ' -1 makes the first point add its machine.
                Dim IndexMaquina As Integer = -1
                ' A machine entry is added each time the id differs from the previous point's, so
                ' a machine gets one entry only when its points are consecutive in sequence order;
                ' the order M1, M2, M1 produces three machine entries.
                For Each Punto As Punto In PuntosAMedir

                    ' The lookup returns Nothing for a machine not in the route, and reading its
                    ' id then throws, ending the load.
                    Maquina = CType(Maquinas(Punto.Maquina), MainTraq.Entity.Maquina)
                    If IndexMaquina <> Maquina.IdMaquina Then
                        VckService.Maquinas.Add(GetVckMaquina(Maquina))
                        IndexMaquina = Maquina.IdMaquina
                    End If

                    Dim AnalisisAEnviar As ArrayList = AnalisisService.GetAnalisisDePunto(Punto.IdPunto)

                    If AnalisisAEnviar.Count = 0 Then
                        ' -1 tells the collector the point has no analyses.
                        VckService.Puntos.Add(GetVckPunto(Punto, -1))
                    Else
                        ' Analisis.Count, read before the new analyses are added, is the index of
                        ' this point's first one: with 5 analyses already loaded and 3 new, the
                        ' point stores 5 and they land at 5 to 7.
                        VckService.Puntos.Add(GetVckPunto(Punto, VCKService.Analisis.Count))
                        For Each Analisis As Analisis In AnalisisAEnviar
                            VckService.Analisis.Add(GetVckAnalisis(Analisis))
                        Next
                    End If

                Next

            End If

        Next

    End Sub

    ''' <summary>
    ''' Puts every listed machine that has points under one out-of-route entry, created only when
    ''' the first such machine appears; with no qualifying machine no entry is added.
    ''' </summary>
    Private Sub CargarMaquinas()

        Dim Item As ListViewItem
        Dim Maquina As MainTraq.Entity.Maquina
        Dim IndexRuta As Integer = -1
        For Each Item In LV_Maquina.Items

            Maquina = CType(Item.Tag, MainTraq.Entity.Maquina)
            Dim PuntosAMedir As ArrayList = GetPuntosAMedir(PuntoService.GetPuntosDeMaquina(Maquina.IdMaquina))
            If PuntosAMedir.Count > 0 Then

                ' ArrayList.Add returns the new index, which here only marks that the entry
                ' exists; the machines find it because it is the last route.
                If IndexRuta < 0 Then IndexRuta = VckService.Rutas.Add(GetVckRuta())
                VckService.Maquinas.Add(GetVckMaquina(Maquina))

                ' Unlike routes, points keep the order the service returned, and each listed
                ' machine adds exactly one machine entry.
                For Each Punto As Punto In PuntosAMedir

                    Dim AnalisisAEnviar As ArrayList = AnalisisService.GetAnalisisDePunto(Punto.IdPunto)

                    If AnalisisAEnviar.Count = 0 Then
                        VckService.Puntos.Add(GetVckPunto(Punto, -1))
                    Else
                        VckService.Puntos.Add(GetVckPunto(Punto, VCKService.Analisis.Count))
                        For Each Analisis As Analisis In AnalisisAEnviar
                            VckService.Analisis.Add(GetVckAnalisis(Analisis))
                        Next
                    End If

                Next

            End If

        Next

    End Sub

    ''' <summary>
    ''' Filters the given list in place and returns that same list, setting PuntosProxNoCargados or
    ''' PuntosCorrNoCargados when a disabled sensor removed any point.
    ''' </summary>
    Private Function GetPuntosAMedir(ByVal Puntos As ArrayList) As ArrayList

        ' Removals are collected first because removing from an ArrayList during its own For Each
        ' throws.
        Dim PuntosSinMedicion As New ArrayList
        For Each Punto As MainTraq.Entity.Punto In Puntos
            ' Only vibration and current points stay, the ones the space counts and routes hold;
            ' every other type is removed.
            If Punto.Tipo <> MainTraq.Entity.Enu.TipoDePunto.Vibracion AndAlso _
               Punto.Tipo <> MainTraq.Entity.Enu.TipoDePunto.Corriente Then PuntosSinMedicion.Add(Punto)
        Next

        If PuntosSinMedicion.Count > 0 Then
            For Each Punto As MainTraq.Entity.Punto In PuntosSinMedicion
                Puntos.Remove(Punto)
            Next
        End If

        ' Proximity points are dropped only when that sensor is disabled, and the flag is set only
        ' if at least one was dropped.
        If Me.SensorPrxEnable = False Then

            Dim PuntosProx As New ArrayList
            For Each Punto As MainTraq.Entity.Punto In Puntos
                If Punto.Sensor = MainTraq.Entity.Enu.Sensor.Proximidad Then
                    PuntosProx.Add(Punto)
                End If
            Next

            If PuntosProx.Count > 0 Then
                PuntosProxNoCargados = True
                For Each Punto As MainTraq.Entity.Punto In PuntosProx
                    Puntos.Remove(Punto)
                Next
            End If

        End If

        ' Same filter for current-sensor points, applied after the type and proximity filters.
        If Me.SensorCorrEnable = False Then

            Dim PuntosCorr As New ArrayList
            For Each Punto As MainTraq.Entity.Punto In Puntos
                If Punto.Sensor = MainTraq.Entity.Enu.Sensor.Corriente Then
                    PuntosCorr.Add(Punto)
                End If
            Next

            If PuntosCorr.Count > 0 Then
                PuntosCorrNoCargados = True
                For Each Punto As MainTraq.Entity.Punto In PuntosCorr
                    Puntos.Remove(Punto)
                Next
            End If

        End If


        Return Puntos

    End Function

    ''' <summary>
    ''' Maquinas.Count is read before the route's machines are added, so it is the index of the
    ''' first one; CShort throws above 32767, which ends the load.
    ''' </summary>
    Private Function GetVckRuta(ByVal R As Ruta) As VckRuta
        Dim VckRuta As New VckRuta
        VckRuta.Nombre = R.Nombre.ToUpper
        VckRuta.Clave = R.IdRuta
        VckRuta.DataBase = DataBaseService.GetDataBaseNumero
        VckRuta.Maquina = CShort(VckService.Maquinas.Count)
        Return VckRuta
    End Function

    ''' <summary>
    ''' Clave -1 marks the out-of-route entry; its name is the resource text, or the key itself when
    ''' the resource is missing.
    ''' </summary>
    Private Function GetVckRuta() As VckRuta
        Dim VckRuta As New VckRuta
        VckRuta.Nombre = MsgService.GetMsg("FUERADERUTA")
        VckRuta.Clave = -1
        VckRuta.DataBase = DataBaseService.GetDataBaseNumero
        VckRuta.Maquina = CShort(VckService.Maquinas.Count)
        Return VckRuta
    End Function

    ''' <summary>
    ''' Ruta is the last route added, and Punto is the count before this machine's points, which is
    ''' the index of its first point.
    ''' </summary>
    Private Function GetVckMaquina(ByVal M As Maquina) As VckMaquina
        Dim VckMaquina As New VckMaquina
        VckMaquina.Nombre = M.Nombre.ToUpper
        VckMaquina.Clave = M.IdMaquina
        VckMaquina.Ruta = CShort(VckService.Rutas.Count - 1)
        VckMaquina.Punto = CShort(VckService.Puntos.Count)
        Return VckMaquina
    End Function

    ''' <summary>
    ''' Maquina is the last machine added and Analisis the index of the point's first analysis
    ''' (-1 without analyses). The previous values are those of the point's last measurement.
    ''' </summary>
    Private Function GetVckPunto(ByVal P As Punto, ByVal Analisis As Integer) As VckPunto
        Dim VckPunto As New VckPunto
        VckPunto.Nombre = P.Nombre.ToUpper
        VckPunto.Maquina = CShort(VckService.Maquinas.Count - 1)
        ' CShort throws past the Short range, which stops the load as a consistency error.
        VckPunto.Numero = CShort(P.Numero)
        VckPunto.Clave = P.IdPunto
        VckPunto.Analisis = CShort(Analisis)
        ' Both sensor lists keep the same order, so the value converts by number.
        VckPunto.Sensor = CType(P.Sensor, VckPunto.ESensor)
        ' Only vibration points carry direction, observation time and demodulator band; other
        ' points keep the defaults.
        If TypeOf P Is PuntoDeVibracion Then
            Dim PV As PuntoDeVibracion = CType(P, PuntoDeVibracion)
            ' The collector has no undefined direction: such a point goes as Vertical.
            If PV.Direccion <> MainTraq.Entity.Enu.Direccion.NoDefinido Then VckPunto.Direccion = CType(PV.Direccion, VckPunto.EDireccion)
            VckPunto.TiempoObservacion = PV.TiempoObservacion
            VckPunto.DemoduladorFmin = PV.FminPasabanda
            VckPunto.DemoduladorFmax = PV.FmaxPasabanda
            VckPunto.DemoduladorTAmort = PV.DuracionImpacto
        End If
        ' -1 marks a value the last measurement does not hold, as in FormUpLoadProgress.GetMedicion.
        Dim M As Medicion = MedicionService.GetLastMedicion(P.IdPunto)
        If Not M Is Nothing Then
            ' Current points carry only the previous current; every other type carries the four
            ' vibration values.
            Select Case P.Tipo
                Case MainTraq.Entity.Enu.TipoDePunto.Corriente
                    VckPunto.AnteriorMedicionCorriente = M.Corriente
                Case Else
                    VckPunto.AnteriorMedicionAceleracion = M.Aceleracion
                    VckPunto.AnteriorMedicionVelocidad = M.Velocidad
                    VckPunto.AnteriorMedicionDesplazamiento = M.Desplazamiento
                    VckPunto.AnteriorMedicionEnvolvente = M.Envolvente
            End Select
        End If
        Return VckPunto
    End Function

    Private Function GetVckAnalisis(ByVal A As Analisis) As VckAnalisis

        Dim VckAnalisis As New VckAnalisis
        VckAnalisis.Punto = CShort(VckService.Puntos.Count - 1) 'Solo puedo enviar análisis para el último punto
        VckAnalisis.Variable = A.Variable
        VckAnalisis.Cantidad = A.Cantidad
        ' Running sample total, checked against DatosMaxCant or 134217728 once loading ends; it is
        ' reset only in CargarVibraCHECK.
        Me.CantidadDeDatos = Me.CantidadDeDatos + VckAnalisis.Cantidad
        VckAnalisis.Promedios = A.Promedios
        ' Other analysis types keep the default Tipo and Frecuencia.
        Select Case A.Tipo
            Case MainTraq.Entity.Enu.TipoDeAnalisis.Espectro
                VckAnalisis.Tipo = VckAnalisis.ETipoDeAnalisis.FFT
                ' CInt rounds to the nearest integer with halves going to even, so 1000.5 becomes
                ' 1000.
                VckAnalisis.Frecuencia = CInt(A.FrecuenciaMaxima)
            Case MainTraq.Entity.Enu.TipoDeAnalisis.FormaDeOnda
                VckAnalisis.Tipo = VckAnalisis.ETipoDeAnalisis.WAV
                VckAnalisis.Frecuencia = A.FrecuenciaMuestreo
        End Select
        Return VckAnalisis

    End Function

    Private Delegate Sub DOnConnected()
    Private Delegate Sub DOnDisconnected()

    Private Enum StateImage As Integer
        Ninguna = 0
        Rojo = 1
        Amarillo = 2
        Verde = 3
        Transparente = 4
        NoDefinido = 5
        LineaPunteada = 6
    End Enum

#End Region

End Class


''' <summary>
''' Button whose requested FlatStyle is only stored until EndInit. EndInit applies System when
''' comctl32 is major version 6 or later and visual styles are on, and otherwise Standard; in the
''' System case it also passes the ImageList to the native control.
''' </summary>
Public Class XPButton
    Inherits Button
    Implements ISupportInitialize

#Region " New Members "

#Region " MsgBox "

    Private Structure DLLVERSIONINFO
        Public cbSize As Integer
        Public dwMajorVersion As Integer
        Public dwMinorVersion As Integer
        Public dwBuildNumber As Integer
        Public dwPlatformID As Integer
    End Structure

    Structure RECT
        Public left, top, right, bottom As Integer
    End Structure

    Private Structure BUTTON_IMAGELIST
        Public himl As IntPtr
        Public margin As RECT
        Public uAlign As Int32
    End Structure

    Public Enum Alignment
        Left
        Right
        Top
        Bottom
        Center
    End Enum

    Private Declare Auto Function SendMessage Lib "user32.dll" ( _
    ByVal hWnd As IntPtr, _
    ByVal msg As Int32, _
    ByVal wParam As Int32, _
    ByRef lParam As BUTTON_IMAGELIST) _
    As Int32

    Private Declare Function GetCommonControlDLLVersion Lib "comctl32.dll" Alias "DllGetVersion" (ByRef dvi As DLLVERSIONINFO) As Int32

    ''' <summary>
    ''' Button message that hands an image list to the native control.
    ''' </summary>
    Private Const BCM_SETIMAGELIST As Int32 = 5634
    ''' <summary>
    ''' Shared by all buttons: -1 until the first EndInit with System style queries comctl32, after
    ''' which the version is reused.
    ''' </summary>
    Private Shared ComCtlMajorVersion As Int32 = -1
    Private m_FlatStyle As FlatStyle

    ''' <summary>
    ''' Does nothing without an image list; the margins and the numeric value of the Alignment
    ''' argument are copied into the structure sent with SendMessage.
    ''' </summary>
    Private Sub SetImage(ByVal imagenes As ImageList, ByVal align As Alignment, ByVal leftMargin As Integer, ByVal topMargin As Integer, ByVal rightMargin As Integer, ByVal bottomMargin As Integer)
        If imagenes Is Nothing Then Exit Sub

        Dim r As RECT = Nothing
        Dim b As BUTTON_IMAGELIST = Nothing

        r.left = leftMargin
        r.top = topMargin
        r.right = rightMargin
        r.bottom = bottomMargin

        b.margin = r
        b.uAlign = align
        b.himl = imagenes.Handle

        SendMessage(Me.Handle, BCM_SETIMAGELIST, Nothing, b)
    End Sub

    ''' <summary>
    ''' Declared without Shadows, this hides the base property: setting it has no visible effect
    ''' until EndInit copies it to MyBase.FlatStyle.
    ''' </summary>
    Public Property FlatStyle() As FlatStyle
        Get
            Return Me.m_FlatStyle
        End Get
        Set(ByVal value As FlatStyle)
            Me.m_FlatStyle = value
        End Set
    End Property

#Region " Visual Styles "

    ''' <summary>
    ''' Retorna un valor que indica si los estilos visuales estan activados.
    ''' </summary>
    Private ReadOnly Property IsVisualStylesEnabled() As Boolean
        Get
            ' All three must hold, and the checks stop at the first that fails.
            Dim osSupportsThemes As Boolean = OSFeature.Feature.IsPresent(OSFeature.Themes)
            If osSupportsThemes = False Then Return False

            Dim appThemed As Boolean = XPButton.IsAppThemed
            If appThemed = False Then Return False

            Dim themeActive As Boolean = XPButton.IsThemeActive
            If themeActive = False Then Return False

            Return True
        End Get
    End Property

    Private Declare Function IsThemeActive Lib "UxTheme" Alias "IsThemeActive" () As Boolean
    Private Declare Function IsAppThemed Lib "UxTheme" Alias "IsAppThemed" () As Boolean

#End Region

#End Region

#End Region

#Region " ISupportInitialize "

    Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        'VOID
    End Sub

    ''' <summary>
    ''' A System request on comctl32 version 5, or with themes off, falls back to Standard; any
    ''' other requested style is passed through unchanged.
    ''' </summary>
    Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit

        Try

            If Me.m_FlatStyle = FlatStyle.System Then
                If XPButton.ComCtlMajorVersion < 0 Then
                    Dim dvi As New DLLVERSIONINFO
                    ' DllGetVersion needs cbSize set to the structure size before it fills the
                    ' version fields.
                    dvi.cbSize = Marshal.SizeOf(GetType(DLLVERSIONINFO))
                    GetCommonControlDLLVersion(dvi)
                    XPButton.ComCtlMajorVersion = dvi.dwMajorVersion
                End If

                If XPButton.ComCtlMajorVersion >= 6 AndAlso Me.IsVisualStylesEnabled Then
                    MyBase.FlatStyle = FlatStyle.System
                    Me.SetImage(Me.ImageList, Alignment.Center, 0, 0, 0, 0)
                Else
                    MyBase.FlatStyle = FlatStyle.Standard
                End If
            Else
                MyBase.FlatStyle = Me.m_FlatStyle
            End If

        Catch ex As Exception
            ' Any failure, such as comctl32 lacking the entry point, gives the same result as a
            ' failed version check.
            If Me.m_FlatStyle = FlatStyle.System Then
                MyBase.FlatStyle = FlatStyle.Standard
            Else
                MyBase.FlatStyle = Me.m_FlatStyle
            End If

        End Try

    End Sub

#End Region

End Class
