' Shows a spectrum's third-octave bands as a column chart in an OWC chart space, and lets the user
' copy its data, export it as an image, print it or preview the print. Mostrar computes the bands
' from a spectrum and fills the chart titles, the four header label and value pairs and the single
' series, then shows the window. The properties write straight into the chart objects that the
' constructor creates. Printing, preview and image export all go through GetFormImage, which
' renders the chart to a temporary GIF file and reads it back. PrintPagina lays out the date, the
' header grid, an optional note and the chart on one page.
Imports System.Text
Imports OWC
Public Class FormTerciosdeOctavas

    Dim m_Grafico As OWC.WCChart
    Dim m_EjeX As OWC.WCAxis
    Dim m_EjeY As OWC.WCAxis
    ''' <summary>
    ''' Series-name array, passed whole to the chart; only element 0 is set, by TituloLejenda.
    ''' </summary>
    Dim m_SeriesNames(1) As Object
    Dim m_Constantes As Object
    ''' <summary>
    ''' Header table with two rows and four columns: row 0 holds the labels and row 1 the values.
    ''' HeaderName, HeaderText and PrintPagina all bound the column index by GetLength(1), which is
    ''' 4.
    ''' </summary>
    Dim m_Header(1, 3) As String
    Dim m_NotaName As String
    Dim m_NotaText As String

    Public Sub New()
        MyBase.New()

        'Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()

        ' The chart, its axes and the constants object are cached once here, and every property
        ' and method below works through these fields. Axes(1) is taken as the X axis and Axes(0)
        ' as Y.
        m_Grafico = AxChartSpace.Charts.Add(0)
        m_EjeX = m_Grafico.Axes(1)
        m_EjeY = m_Grafico.Axes(0)
        m_Constantes = AxChartSpace.Constants
        m_Grafico.Type = OWC.ChartChartTypeEnum.chChartTypeColumnStacked

    End Sub

    ''' <summary>
    ''' Opens the window on the third-octave bands of a spectrum, as both analyzers call it: the
    ''' bands' centre frequencies and RMS values (Dsp.GetTerciosDeOctavas), with machine, point,
    ''' variable and date as headers.
    ''' </summary>
    Friend Shared Function Mostrar(ByVal Owner As Form, ByVal Esp As Dalnolix.Visualizadores.ClsEspectro, ByVal Maquina As String, ByVal Punto As String, _
                                   ByVal Variable As Dalnolix.MainTraq.Entity.Enu.Variable, ByVal Fecha As Date) As FormTerciosdeOctavas
        ' Each band becomes one chart category. The X labels are the centre frequencies rounded to
        ' one decimal, so 31.62 becomes 31.6, and the Y values are the band RMS values unchanged.
        ' An empty band list gives arrays with upper bound -1, that is, zero length.
        Dim Bandas As IList = Dsp.GetTerciosDeOctavas(Esp.Lineas, Esp.Fmax, Esp.Constante)
        Dim X(Bandas.Count - 1) As Object, Y(Bandas.Count - 1) As Object
        For i As Integer = 0 To Bandas.Count - 1
            Dim Banda As Dsp.TdO_Banda = CType(Bandas(i), Dsp.TdO_Banda)
            X(i) = Math.Round(Banda.FrecuenciaBanda, 1)
            Y(i) = Banda.Rms
        Next
        Dim VariableTexto As String = AnalisisPresentacion.VariableToString(Variable)
        Dim Frm As New FormTerciosdeOctavas
        Frm.Titulo = MsgService.GetMsg("TerciosDeOctava")
        Frm.TituloEjeX = MsgService.GetMsg("Frecuencia") & " [Hz]"
        Frm.TituloEjeY = VariableTexto & " " & AnalisisPresentacion.GetVariableUnit(Variable)
        Frm.HeaderName(0) = MsgService.GetMsg("MAQUINA") : Frm.HeaderText(0) = Maquina
        Frm.HeaderName(1) = MsgService.GetMsg("PUNTO") : Frm.HeaderText(1) = Punto
        Frm.HeaderName(2) = MsgService.GetMsg("VARIABLE") : Frm.HeaderText(2) = VariableTexto
        Frm.HeaderName(3) = MsgService.GetMsg("Fecha") : Frm.HeaderText(3) = Fecha.ToString
        ' The date also becomes the series name, so the legend shows it. It is set before
        ' SetYData, which writes to SeriesCollection(0).
        Frm.TituloLejenda = Fecha.ToString
        Frm.SetXData(X)
        Frm.SetYData(Y)
        ' The window is shown modeless with the caller's form as owner, and the instance is
        ' returned so the caller can keep adjusting it.
        Frm.Show(Owner)
        Return Frm
    End Function

    ' Título principal que se presenta por la Parte superior central del Gráfico
    Public Property Titulo() As Object
        Get
            ' When the chart has no title, the getter falls through and returns Nothing; the axis
            ' title getters below behave the same way.
            If m_Grafico.HasTitle Then
                Return m_Grafico.Title.Caption
            End If
        End Get
        Set(ByVal Value As Object)
            m_Grafico.HasTitle = True
            m_Grafico.Title.Caption = Value
            m_Grafico.Title.Font.Size = 14
            m_Grafico.Title.Font.Name = "Arial"
        End Set
    End Property

    ' Título de la X
    Public Property TituloEjeX() As String
        Get
            If m_EjeX.HasTitle Then
                Return m_EjeX.Title.Caption
            End If
        End Get
        Set(ByVal Value As String)
            m_EjeX.HasTitle = True
            m_EjeX.Title.Caption = Value
            m_EjeX.Title.Font.Size = 12
            m_EjeX.Title.Font.Name = "Arial"
        End Set
    End Property

    ' Título de la Y
    Public Property TituloEjeY() As String
        Get
            If m_EjeY.HasTitle Then
                Return m_EjeY.Title.Caption
            End If
        End Get
        Set(ByVal Value As String)
            m_EjeY.HasTitle = True
            m_EjeY.Title.Caption = Value
            m_EjeY.Title.Font.Size = 12
            m_EjeY.Title.Font.Name = "Arial"
        End Set
    End Property

    ''' <summary>
    ''' Default indexed property over row 0 of m_Header. An index outside 0 to 3 reads as Nothing,
    ''' and a write to it is dropped. HeaderText does the same over row 1.
    ''' </summary>
    Default Public Property HeaderName(ByVal Index As Integer) As String
        Get
            If Index >= 0 And Index < m_Header.GetLength(1) Then
                Return m_Header(0, Index)
            End If
        End Get
        Set(ByVal Value As String)
            If Index >= 0 And Index < m_Header.GetLength(1) Then
                m_Header(0, Index) = Value
            End If
        End Set
    End Property

    Public Property HeaderText(ByVal Index As Integer) As String
        Get
            If Index >= 0 And Index < m_Header.GetLength(1) Then
                Return m_Header(1, Index)
            End If
        End Get
        Set(ByVal Value As String)
            If Index >= 0 And Index < m_Header.GetLength(1) Then
                m_Header(1, Index) = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Only PrintPagina reads the note pair. Mostrar never sets it, so a window opened that way
    ''' prints without a note box.
    ''' </summary>
    Public Property NotaText() As String
        Get
            Return m_NotaText
        End Get
        Set(ByVal Value As String)
            m_NotaText = Value
        End Set
    End Property

    Public Property NotaName() As String
        Get
            Return m_NotaName
        End Get
        Set(ByVal Value As String)
            m_NotaName = Value
        End Set
    End Property

    Public Property TituloLejenda() As String
        Get
            Return CStr(m_SeriesNames(0))
        End Get
        Set(ByVal Value As String)
            m_SeriesNames(0) = Value
            ' The whole names array is sent to the chart on each set, and the legend is switched
            ' on.
            m_Grafico.SetData(m_Constantes.chDimSeriesNames, m_Constantes.chDataLiteral, m_SeriesNames)
            m_Grafico.HasLegend = True
        End Set
    End Property

    Public Sub SetXData(ByVal Datos() As Object)
        ' Categories are set on the chart itself, while SetYData sets values on the first series;
        ' Mostrar passes both arrays with one entry per band.
        m_Grafico.SetData(m_Constantes.chDimCategories, m_Constantes.chDataLiteral, Datos)
    End Sub

    Public Sub SetYData(ByVal Datos() As Object)

        m_Grafico.SeriesCollection(0).SetData(m_Constantes.chDimValues, m_Constantes.chDataLiteral, Datos)
    End Sub

    Private Sub MI_Cerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Cerrar.Click
        Me.Close()
    End Sub

    Private Sub MI_Copiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Copiar.Click
        Dim sb As New StringBuilder
        Dim lP As Integer

        ' Builds tab-separated text ready for pasting into a spreadsheet. A header line holds the
        ' two axis titles, then each chart point gets one line with its category and its value.
        ' Every line ends in CR LF.
        sb.Append(m_EjeX.Title.Caption & Chr(9))
        sb.Append(m_EjeY.Title.Caption & Chr(13) & Chr(10))

        For lP = 0 To m_Grafico.SeriesCollection(0).Points.Count - 1
            sb.Append(m_Grafico.SeriesCollection(0).Points(lP).GetValue(1) & Chr(9))
            sb.Append(m_Grafico.SeriesCollection(0).Points(lP).GetValue(2) & Chr(13) & Chr(10))
        Next

        Clipboard.SetDataObject(sb.ToString)

    End Sub

    Private Sub MI_Exportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Exportar.Click
        ' The image is rendered at the window's current client size.
        Clipboard.SetDataObject(Me.GetFormImage(Me.ClientSize.Width, Me.ClientSize.Height))
    End Sub

    Private Sub MI_Imprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_Imprimir.Click

        ' A new PrintDocument is created for each job. Because the field is wired through a
        ' Handles clause, the PrintPage handler follows the newly assigned object.
        PrintDocument = New System.Drawing.Printing.PrintDocument
        Me.PrintDialog.Document = Me.PrintDocument

        ' Printing starts only if the user confirms the dialog. Errors from the print run are
        ' shown in a message box titled with the form's caption.
        If Me.PrintDialog.ShowDialog = DialogResult.OK Then
            Try
                Me.PrintDocument.Print()
            Catch ex As Exception
                MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If


    End Sub

    Private Sub MI_VistaPrevia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MI_VistaPrevia.Click

        PrintDocument = New System.Drawing.Printing.PrintDocument
        Me.PrintPreviewDialog.Document = Me.PrintDocument
        ' The preview opens maximized and uses the same PrintPage drawing as a real print.
        Me.PrintPreviewDialog.WindowState = System.Windows.Forms.FormWindowState.Maximized

        Try
            Me.PrintPreviewDialog.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub PrintDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument.PrintPage

        ' Each page is drawn inside the margin rectangle. Since HasMorePages is never set, the job
        ' has a single page.
        Me.PrintPagina(e.Graphics, e.MarginBounds)
    End Sub

    Private Function GetFormImage(ByVal Width As Integer, ByVal Height As Integer) As Bitmap
        ' Devuelve una imagen del ChartSpace
        Dim img As Bitmap
        Try
            ' The chart space writes TdO.gif in the current directory at the requested size, and
            ' the file is then reopened for reading. Any export failure is rethrown to the caller.
            Me.AxChartSpace.ExportPicture("TdO.gif", "gif", Width, Height)
        Catch ex As Exception
            Throw
        End Try
        Using fs As New System.IO.FileStream("TdO.gif", System.IO.FileMode.Open, System.IO.FileAccess.Read)
            Using tmp As Image = Image.FromStream(fs)
                ' Copying into a new Bitmap lets the stream and the decoded image both be
                ' released, because an image read from a stream needs that stream open for its
                ' whole life. The next export can then overwrite the file.
                img = New Bitmap(tmp)
            End Using
        End Using
        Return img
    End Function

    Private Function PrintPagina(ByVal g As System.Drawing.Graphics, ByVal Espacio As Rectangle) As Integer

        Dim drawFont As Font = New System.Drawing.Font("Arial", 12)
        Dim pen As System.Drawing.Pen = New System.Drawing.Pen(System.Drawing.Color.Black)
        Dim drawBrush As SolidBrush = New SolidBrush(System.Drawing.Color.Black)
        Dim drawFormat As StringFormat
        Dim I, Y As Integer

        drawFormat = New StringFormat
        drawFormat.Alignment = StringAlignment.Far

        ' The layout works in offsets from the top margin: first the print date, right-aligned in
        ' a band 20 units high, then a rule under it.
        g.DrawString(Now.ToShortDateString, drawFont, drawBrush, New RectangleF(Espacio.Left, Espacio.Top, Espacio.Width, 20), drawFormat)

        g.DrawLine(pen, Espacio.Left, Espacio.Top + 20, Espacio.Right, Espacio.Top + 20)

        ' Four header rows start at Top+50 and step by 20, so their top rules fall at 50, 70, 90
        ' and 110. The rule at 130 closes the last row. Verticals at Left+10, Left+170 and
        ' Right-10 frame the grid and split labels from values. These fixed offsets assume exactly
        ' four rows.
        For I = 0 To m_Header.GetLength(1) - 1
            g.DrawLine(pen, Espacio.Left + 10, Espacio.Top + 50 + I * 20, Espacio.Right - 10, Espacio.Top + 50 + I * 20)

            g.DrawString(m_Header(0, I), drawFont, drawBrush, New RectangleF(Espacio.Left + 20, Espacio.Top + 50 + I * 20, 150, 20))
            g.DrawString(m_Header(1, I), drawFont, drawBrush, New RectangleF(Espacio.Left + 180, Espacio.Top + 50 + I * 20, Espacio.Width - 180, 20))
        Next

        g.DrawLine(pen, Espacio.Left + 10, Espacio.Top + 130, Espacio.Right - 10, Espacio.Top + 130)

        g.DrawLine(pen, Espacio.Left + 10, Espacio.Top + 50, Espacio.Left + 10, Espacio.Top + 130)
        g.DrawLine(pen, Espacio.Left + 170, Espacio.Top + 50, Espacio.Left + 170, Espacio.Top + 130)
        g.DrawLine(pen, Espacio.Right - 10, Espacio.Top + 50, Espacio.Right - 10, Espacio.Top + 130)

        ' Without a note, the chart fills the space from Top+180 down: its width is Width-100, its
        ' height Height-250, and it is drawn 30 units in from the left.
        If (Me.m_NotaText Is Nothing) OrElse (Me.m_NotaText.Length = 0) Then
            Dim img As Bitmap
            img = Me.GetFormImage(Espacio.Width - 100, Espacio.Height - 250)
            ' The source rectangle trims 2 pixels from every edge of the exported image.
            g.DrawImage(img, Espacio.Left + 30, Espacio.Top + 180, New Rectangle(2, 2, img.Width - 4, img.Height - 4), GraphicsUnit.Pixel)
            img.Dispose()
        Else
            Dim img As Bitmap
            ' With a note, Y tracks the layout. It starts at 150, moves to 170 if a note title is
            ' drawn, then adds 100 for the note box, giving 270 in that case. The chart then gets
            ' height Height-Y-120 and is drawn at Top+Y+30.
            Y = 150
            If (Not Me.m_NotaName Is Nothing) AndAlso (Me.m_NotaName.Length > 0) Then
                g.DrawRectangle(pen, Espacio.Left + 10, Espacio.Top + Y, Espacio.Width - 20, 20)
                g.DrawString(Me.m_NotaName, drawFont, drawBrush, New RectangleF(Espacio.Left + 10, Espacio.Top + Y, Espacio.Width - 20, 20))
                Y = Y + 20
            End If
            g.DrawRectangle(pen, Espacio.Left + 10, Espacio.Top + Y, Espacio.Width - 20, 100)

            g.DrawString(Me.m_NotaText, drawFont, drawBrush, New RectangleF(Espacio.Left + 10, Espacio.Top + Y, Espacio.Width - 20, 100))

            Y = Y + 100
            img = Me.GetFormImage(Espacio.Width - 100, Espacio.Height - Y - 120)
            g.DrawImage(img, Espacio.Left + 30, Espacio.Top + Y + 30, New Rectangle(2, 2, img.Width - 4, img.Height - 4), GraphicsUnit.Pixel)
            img.Dispose()
        End If
        ' A closing rule 20 units above the bottom margin ends the page, and the drawing objects
        ' created above are disposed.
        g.DrawLine(pen, Espacio.Left, Espacio.Bottom - 20, Espacio.Right, Espacio.Bottom - 20)
        drawFont.Dispose()
        pen.Dispose()
        drawBrush.Dispose()
        drawFormat.Dispose()

    End Function

End Class
