' Defines a WinForms dialog for editing a vibration measurement point of a machine. The
' constructor chosen decides whether the point is new or existing, which is recorded in Nuevo
' alongside the read-only flag, and the form works on the object held in P. An existing point is
' taken from Punto.Clone, and its sensor combo box is locked. A new point gets a full set of
' defaults, including speeds taken from the machine loaded through MaquinaService.
Imports System.Web
Imports System.ComponentModel
Imports Dalnolix.MainTraq.Service
Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Entity.Enu

Partial Public Class FormPuntoDeVibracion
    Inherits System.Windows.Forms.Form

    Private WithEvents TB_Nombre As System.Windows.Forms.TextBox
    Private WithEvents L_Nombre As System.Windows.Forms.Label
    Private WithEvents L_RpmMaxima As System.Windows.Forms.Label
    Private WithEvents L_RpmMinima As System.Windows.Forms.Label
    Private WithEvents L_RpmNominal As System.Windows.Forms.Label
    Private WithEvents B_Aceptar As System.Windows.Forms.Button
    Private WithEvents B_Cancelar As System.Windows.Forms.Button
    Private WithEvents NB_RpmMaxima As Dalnolix.MainTraq.Presentacion.Propiedades.NumericUpDownWithNull
    ''' <summary>
    ''' Unlike the other controls, this field is Friend, so other code in the same assembly can
    ''' reach the minimum-RPM box.
    ''' </summary>
    Friend WithEvents NB_RpmMinima As Dalnolix.MainTraq.Presentacion.Propiedades.NumericUpDownWithNull
    Private WithEvents L_Sensor As System.Windows.Forms.Label
    Private WithEvents CB_Sensor As System.Windows.Forms.ComboBox
    Private WithEvents GB_Apoyo As System.Windows.Forms.GroupBox
    Private WithEvents TP_General As System.Windows.Forms.TabPage
    Private WithEvents CB_Lubricante As System.Windows.Forms.ComboBox
    Private WithEvents CB_TipoApoyo As System.Windows.Forms.ComboBox
    Private WithEvents L_Lubricante As System.Windows.Forms.Label
    Private WithEvents L_Eje As System.Windows.Forms.Label
    Private WithEvents L_Dirección As System.Windows.Forms.Label
    Private WithEvents CB_Direccion As System.Windows.Forms.ComboBox
    Private WithEvents TP_Variables As System.Windows.Forms.TabPage
    Private WithEvents GB_Tobs As System.Windows.Forms.GroupBox
    Private WithEvents CB_Ubicacion As System.Windows.Forms.ComboBox
    Private WithEvents L_UnidadTobs As System.Windows.Forms.Label
    Private WithEvents L_Ubicacion As System.Windows.Forms.Label
    Private WithEvents CB_TiempoObs As System.Windows.Forms.ComboBox
    Private WithEvents L_TdeObs As System.Windows.Forms.Label
    Private WithEvents GB_Velocidad As System.Windows.Forms.GroupBox
    Private WithEvents NB_VelocidadH As System.Windows.Forms.NumericUpDown
    Private WithEvents NB_RpmNominal As Dalnolix.MainTraq.Presentacion.Propiedades.NumericUpDownWithNull
    Private WithEvents L_Numero As System.Windows.Forms.Label
    Private WithEvents NB_Numero As System.Windows.Forms.NumericUpDown
    Private WithEvents GB_Rpm As System.Windows.Forms.GroupBox
    Private WithEvents NB_Eje As Dalnolix.MainTraq.Presentacion.Propiedades.NumericUpDownWithNull

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Holds the machine entity loaded by ID. The first constructor never assigns it, so code
    ''' reading it must allow for Nothing.
    ''' </summary>
    Private Maquina As Maquina
    Private P As PuntoDeVibracion
    Private Nuevo, SoloLectura As Boolean
    ''' <summary>
    ''' Int16 tops out at 32767, so the 10000 default fits, but larger band limits would not.
    ''' </summary>
    Private FmaxPasabanda As Int16 = 10000
    Private FminPasabanda As Int16 = 10
    Private DuracionImpacto As Byte = 1
    Private m_RdmCod As String
    Private m_RdmFab As String
    Private m_RdmDBConnected As Boolean

#Region "Constructores"

    ''' <summary>
    ''' This overload never loads a machine, so Me.Maquina stays Nothing and Iso does nothing;
    ''' an existing point of a known machine is opened through the overload below.
    ''' </summary>
    Public Sub New(ByVal Punto As PuntoDeVibracion, ByVal SoloLectura As Boolean)
        InitializeComponent()
        Me.Nuevo = False
        Me.SoloLectura = SoloLectura
        ' The form keeps the result of Clone rather than the caller's Punto, so edits land on P.
        P = CType(Punto.Clone, PuntoDeVibracion)
        CB_Sensor.Enabled = False
    End Sub

    Public Sub New(ByVal Maquina As Integer, ByVal Punto As PuntoDeVibracion, ByVal SoloLectura As Boolean)
        InitializeComponent()
        Me.Nuevo = False
        Me.SoloLectura = SoloLectura
        P = CType(Punto.Clone, PuntoDeVibracion)
        Me.Maquina = MaquinaService.GetMaquina(Maquina)
        CB_Sensor.Enabled = False
    End Sub

    ''' <summary>
    ''' Chains to New(Maquina) first so that P already exists when its Coordenada is overwritten
    ''' with the clicked position.
    ''' </summary>
    Public Sub New(ByVal Maquina As Integer, ByVal Posicion As System.Drawing.PointF)
        Me.New(Maquina)
        P.Coordenada = Posicion
    End Sub

    Public Sub New(ByVal Maquina As Integer)
        InitializeComponent()

        Me.Nuevo = True
        ' Must run before the With block, because the speed defaults read Me.Maquina; if
        ' GetMaquina returned Nothing, those reads would throw NullReferenceException.
        Me.Maquina = MaquinaService.GetMaquina(Maquina)

        P = New PuntoDeVibracion()
        With CType(P, PuntoDeVibracion)
            .SetSensor(CType(0, Enu.Sensor))
            .Aceleracion = True
            .AceleracionHigh = 1
            .AceleracionHighHigh = 2
            .Apoyo = CType(2, Enu.Apoyo)
            .Desplazamiento = True
            .DesplazamientoHigh = 50
            .DesplazamientoHighHigh = 100
            .Direccion = CType(0, Enu.Direccion)
            .DuracionImpacto = 2

            ' Eje, Rodamiento, Secuencia, Ruta and Coordenada are seeded with -1 values rather
            ' than real ones.
            .Eje = -1
            .Envolvente = True
            .EnvolventeHigh = 2
            .EnvolventeHighHigh = 3
            .Estado = CType(3, Enu.Estado)

            .FmaxPasabanda = 5000
            .FminPasabanda = 1000
            .TiempoObservacion = 1
            .Lubricacion = CType(2, Enu.Lubricacion)
            ' Inside the With block the unqualified Maquina is the Integer parameter, which
            ' shadows the field, so this stores the machine ID, not the entity.
            .Maquina = Maquina
            .Numero = 1
            .IdPunto = 0
            .Rodamiento = CStr(-1)
            ' The nominal, maximum and minimum RPM start out equal to the machine's own values.
            .Rpm = Me.Maquina.Rpm
            .RpmMaxima = Me.Maquina.RpmMaxima
            .RpmMinima = Me.Maquina.RpmMinima
            .Ubicacion = CType(3, Enu.Ubicacion)
            .Velocidad = True
            ' The second alarm level is double the first here, 4.5 then 9, as it is for
            ' acceleration (1, 2) and displacement (50, 100); envelope uses 2 and 3.
            .VelocidadHigh = 4.5
            .VelocidadHighHigh = 9

            .Secuencia = -1
            .Ruta = -1
            .Coordenada = New System.Drawing.PointF(-1, -1)
        End With

    End Sub

#End Region

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Owned components are released only on an explicit dispose, and the base class is then
        ' called in every case.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
