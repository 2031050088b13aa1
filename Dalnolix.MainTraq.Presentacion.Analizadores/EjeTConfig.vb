''' <summary>
''' A dialog for choosing a start and an end date on two side-by-side month calendars. The caller
''' sets FechaInicial and FechaFinal before showing it. Load lays out the controls, fits each date
''' into its calendar's range and selects it. The DateChanged handlers write each picked day back
''' into the fields, which the caller reads after an OK result.
''' </summary>
Public Class EjeTConfig
    Public FechaInicial As Date
    Public FechaFinal As Date

    Public Sub New()
        MyBase.New()

        ' The form stays hidden while Load places the controls and sets the dates, and the end of
        ' Load shows it.
        Me.Visible = False

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

    Private Sub EjeTConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The width fits two calendars plus margins and a 16 px gap, so a 227 px calendar gives
        ' 227*2+16+48 = 518.
        Width = Me.MC_Inicial.Size.Width * 2 + 16 + 48


        Me.B_Cancelar.Location = New System.Drawing.Point(Me.Panel1.Width + Me.Panel1.Location.X - Me.B_Cancelar.Width, 216)
        Me.B_Aceptar.Location = New System.Drawing.Point(Me.B_Cancelar.Location.X - 8 - Me.B_Aceptar.Width, 216)

        Me.MC_Inicial.Location = New System.Drawing.Point(8, 32)
        Me.MC_Final.Location = New System.Drawing.Point(8 + Me.MC_Inicial.Width + 16, 32)
        L_Final.Location = New Drawing.Point(8 + MC_Inicial.Width + 16, 8)
        L_Inicial.Location = New Drawing.Point(8, 8)
        L_Final.Width = MC_Final.Width
        L_Inicial.Width = MC_Final.Width

        ' Only the first matching case runs, so an out-of-range date is replaced by the calendar's
        ' limit before it is selected.
        Select Case FechaFinal
            Case Is > MC_Final.MaxDate
                MC_Final.SelectionEnd = MC_Final.MaxDate
            Case Is < MC_Inicial.MinDate
                MC_Final.SelectionEnd = MC_Final.MinDate
            Case Else
                MC_Final.SelectionEnd = FechaFinal
        End Select


        Select Case FechaInicial
            Case Is > MC_Inicial.MaxDate
                MC_Inicial.SelectionEnd = MC_Inicial.MaxDate
            Case Is < MC_Inicial.MinDate
                MC_Inicial.SelectionEnd = MC_Inicial.MinDate
            Case Else
                MC_Inicial.SelectionEnd = FechaInicial
        End Select
        Me.Visible = True
    End Sub

    Private Sub B_Aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Aceptar.Click

        ' Equal dates are also rejected, and setting DialogResult to None keeps the dialog open.
        If FechaFinal <= FechaInicial Then
            MsgService.ShowMsg("FechaFinalPosteriorFechaInicial", MessageBoxIcon.Warning)
            DialogResult = System.Windows.Forms.DialogResult.None
        Else
            DialogResult = System.Windows.Forms.DialogResult.OK
        End If

    End Sub

    Private Sub MC_Inicial_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MC_Inicial.DateChanged
        ' Only the date part of the first selected day is kept, with the time at midnight.
        FechaInicial = New System.DateTime(e.Start.Year, e.Start.Month, e.Start.Day)
    End Sub

    Private Sub MC_Final_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MC_Final.DateChanged
        FechaFinal = New System.DateTime(e.Start.Year, e.Start.Month, e.Start.Day)
    End Sub
End Class
