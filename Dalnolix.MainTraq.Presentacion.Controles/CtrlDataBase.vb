Imports System.IO
Imports Dalnolix.MainTraq.Service
''' <summary>
''' 	Clase que define la lógica del comportamiento del control de Base de Datos
''' </summary>
''' <remarks>
''' </remarks>
Partial Public Class CtrlDataBase
    Inherits CtrlMAINTraqBase

#Region "Eventos"
    Public Event OnDataBaseClosed()
    Public Event OnDataBaseSelected(ByVal DB As DataBaseService.DataBase)
#End Region

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

#Region "Eventos Handlers"
    ''' <summary>
    ''' This event fires only for user choices, not for SelectedIndex or SelectedItem set in code,
    ''' so selections made in code must raise OnDataBaseSelected themselves.
    ''' </summary>
    Private Sub ComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox.SelectionChangeCommitted
        If (Not ComboBox.SelectedItem Is Nothing) Then
            RaiseEvent OnDataBaseSelected(CType(ComboBox.SelectedItem, DataBaseService.DataBase))
        End If
    End Sub
#End Region

#Region "Propiedades Ocultas del Disenhador"
#End Region

#Region "Propiedades Publicas"
    <ComponentModel.Localizable(True)> _
    Public Property TextoHeader() As String
        Get
            Return MyBase.HeaderText
        End Get
        Set(ByVal Value As String)
            MyBase.HeaderText = Value
        End Set
    End Property

    <ComponentModel.Localizable(True)> _
    Public Property TextoTabPage() As String
        Get
            Return TP_DB.Text
        End Get
        Set(ByVal Value As String)
            TP_DB.Text = Value
        End Set
    End Property

    <ComponentModel.Localizable(True)> _
    Public Property TextoTabPageToolTip() As String
        Get
            Return TP_DB.ToolTipText
        End Get
        Set(ByVal Value As String)
            TP_DB.ToolTipText = Value
        End Set
    End Property

#End Region

#Region "Metodos"
    ''' <summary>
    ''' Nothing lists every database GetDataBase returns. Otherwise the names are taken as given,
    ''' each path being the current working directory plus the name, e.g. "C:\Data" and "A.txm" give
    ''' "C:\Data\A.txm". An empty list leaves the combo empty and raises nothing.
    ''' </summary>
    Public Sub LoadDataBases(ByVal DBsHabilitadas As ArrayList)

        'Limpia previamente la lista
        ComboBox.Items.Clear()

        'Obtiene las bases de datos en el PATH por defecto
        Dim DBList As IList = DataBaseService.GetDataBase

        'Si 'DBsHabilitadas' es nothing, se cargan todas las bases de datos que podrian existir
        'en el directorio que contiene el ejecutable (las que matchean con la mascara (*.txm): 
        If (DBsHabilitadas Is Nothing) Then

            'agrega todas las bases de datos encontradas
            For Each BD As DataBaseService.DataBase In DBList
                ComboBox.Items.Add(BD)
            Next

            'si hay solo una base en el directorio, la carga y selecciona (por defecto):
            If (ComboBox.Items.Count = 1) Then
                ' Setting the index in code does not raise SelectionChangeCommitted, hence the
                ' explicit event.
                ComboBox.SelectedIndex = 0
                If Not ComboBox.SelectedItem Is Nothing Then
                    RaiseEvent OnDataBaseSelected(CType(ComboBox.SelectedItem, DataBaseService.DataBase))
                End If
            End If

            'Si no son nothing deben obtenerse solo las DBs que existan en el
            'directorio actual y cuyos nombres coincidan con las permitidas:

        Else

            'Si solo hay una base de datos permitida la selecciona por defecto y deshabilita
            'ademas que pueda ser seleccionada por el usuario
            If (DBsHabilitadas.Count = 1) Then

                '22 de Marzo de 2006 (Novedad 059)
                Dim BD As New DataBaseService.DataBase
                ' A single allowed name is reported at once and never added to the combo, so
                ' EditDataBase later finds no selection.
                BD.Nombre = DBsHabilitadas(0)
                BD.Path = Directory.GetCurrentDirectory() + "\" + DBsHabilitadas(0)

                RaiseEvent OnDataBaseSelected(BD)

                'oculta el combo
                TabControl.Visible = False
                ' Shrinks the control to the header strip; nothing here shows the TabControl
                ' again.
                Me.Height = L_Header.Height
            Else ' Si, de todos modos, la cantidad de bases permitifas es mayor que 1 se deben cargar solo aquellas que se han definido
                For Each DBNombre As String In DBsHabilitadas

                    'Carga la DB en la lista para su posterior selección
                    Dim DB As New DataBaseService.DataBase

                    DB.Nombre = DBNombre
                    DB.Path = Directory.GetCurrentDirectory() & "\" & DBNombre

                    ComboBox.Items.Add(DB)
                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' Closes the selected database, shows the setup dialog modally, then lists every database,
    ''' ignoring any allowed list. The previous one is reselected by Path and reopened; if it is
    ''' gone or fails to open, OnDataBaseClosed is raised. With no prior selection nothing is closed
    ''' or raised.
    ''' </summary>
    Public Sub EditDataBase()

        Dim predeterminada As Boolean = False

        Dim dbactual As DataBaseService.DataBase = CType(ComboBox.SelectedItem, DataBaseService.DataBase)

        'cierra la base actual
        If Not dbactual Is Nothing Then DataBaseService.CloseActualDataBase()

        'muestra la pantalla de propiedades de la Base de Datos
        Dim frm_DataBaseConfig As New FormDataBaseConfig

        'muestra el formulario de edicion de base
        frm_DataBaseConfig.ShowDialog()
        frm_DataBaseConfig.Dispose()

        'limpia la lista
        ComboBox.Items.Clear()

        For Each DB As DataBaseService.DataBase In DataBaseService.GetDataBase
            ComboBox.Items.Add(DB)
            'si la BD responde a la predeterminada
            If Not dbactual Is Nothing AndAlso DB.Path = dbactual.Path Then
                'la marca como predeterminadora y la selecciona
                predeterminada = True
                ' Selecting in code raises no OnDataBaseSelected.
                ComboBox.SelectedItem = DB
            End If
        Next

        'se se habia seleccionado una base
        If dbactual IsNot Nothing Then

            'si es la predeterminada y se logra abrir la base seleccionada sale
            If predeterminada AndAlso DataBaseService.OpenDataBase(dbactual) Then Exit Sub

            'lanza el evento Base de Datos cerrada
            RaiseEvent OnDataBaseClosed()

        End If
    End Sub
#End Region

End Class
