' Loads, saves and builds the page header. The header data (company, up to six text lines and a
' logo) is read with BinaryFormatter from a per-program .hdr file beside the executable, and
' resource-based defaults are used when that file is missing or unreadable. SetEncabezado writes
' the same file, and MostrarFormConfigurar shows FormConfigurar modally. The public GetEncabezado
' overloads wrap the data in REncabezado, an I_Region that Documento measures with GetSize and
' places by setting RegionDeImpresion and Pagina. Documento then draws it with Imprimir on every
' page.
Imports System.Resources
Imports System.Reflection
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Runtime.Serialization

Public Class EncabezadoService
    ''' <summary>
    ''' Shared manager over the assembly's logo resources; GetDefault takes its Logo object as the
    ''' default header image.
    ''' </summary>
    Private Shared RM As New ResourceManager("Dalnolix.ImpresiondeDocumentos.Logo", [Assembly].GetAssembly(GetType(EncabezadoService)))
    ''' <summary>
    ''' Example: NombrePrograma "Ventas" gives Ventas.hdr in the startup folder, so each program
    ''' keeps its own header file.
    ''' </summary>
    Private Shared Function GetPath(ByVal NombrePrograma As String) As String
        Return System.IO.Path.Combine(Application.StartupPath, NombrePrograma & ".hdr")
    End Function

    Friend Shared Function GetEncabezado(ByVal NombrePrograma As String) As InfEncabezado
        ' Exceptions while opening or deserializing are caught and fall through to GetDefault
        ' rather than reaching the caller.
        If System.IO.File.Exists(GetPath(NombrePrograma)) Then
            Try

                Dim F As New System.IO.FileStream(GetPath(NombrePrograma), IO.FileMode.Open, IO.FileAccess.Read)
                Dim B As New BinaryFormatter
                ' The binder resolves only two type names; any other type named in the stream
                ' raises SerializationException, which is caught below and leads to the defaults.
                B.Binder = New TiposPermitidos
                Try
                    ' Implicit conversion from Object: a stream whose root object is not an
                    ' InfEncabezado throws here and also falls back.
                    Dim I As InfEncabezado = B.Deserialize(F)
                    F.Close()
                    Return I
                Catch ex As Exception

                End Try
                ' Reached only when deserializing throws; the stream is closed before the default
                ' is returned.
                F.Close()

            Catch ex As Exception

            End Try

        End If
        Return GetDefault()
    End Function
    ''' <summary>
    ''' GetMsg returns the key itself when a string is missing, so an absent "Empresa" resource
    ''' prints the word Empresa. Linea4 to Linea6 stay Nothing and are skipped when measuring and
    ''' drawing.
    ''' </summary>
    Friend Shared Function GetDefault() As InfEncabezado
        Dim I As New InfEncabezado
        With I
            .Empresa = MsgService.GetMsg("Empresa")
            .Linea1 = MsgService.GetMsg("Direccion")
            .Linea2 = MsgService.GetMsg("Web")
            .Linea3 = MsgService.GetMsg("Telefono")
            .Logo = RM.GetObject("Logo")
        End With
        Return I
    End Function
    ''' <summary>
    ''' FileMode.Create replaces any existing file. Returns True only when serialization completes;
    ''' any exception yields False.
    ''' </summary>
    Friend Shared Function SetEncabezado(ByVal Value As InfEncabezado, ByVal NombrePrograma As String) As Boolean
        Try

            Dim F As New System.IO.FileStream(GetPath(NombrePrograma), IO.FileMode.Create)
            Dim B As New BinaryFormatter
            Try
                B.Serialize(F, Value)
                F.Close()
                Return True
            Catch ex As Exception

            End Try
            F.Close()

        Catch ex As Exception

        End Try

        Return False
    End Function
    ''' <summary>
    ''' Using disposes the form once the modal dialog closes, and the dialog result is returned.
    ''' </summary>
    Public Shared Function MostrarFormConfigurar(ByVal NombrePrograma As String) As DialogResult
        Using f As New FormConfigurar(NombrePrograma)
            Return f.ShowDialog
        End Using
    End Function

    ''' <summary>
    ''' Reads the saved file (or defaults) on every call, so a header saved later is picked up by
    ''' the next call.
    ''' </summary>
    Public Shared Function GetEncabezado(ByVal NombrePrograma As String, ByVal TextoCentral As String) As I_Region
        Return New REncabezado(EncabezadoService.GetEncabezado(NombrePrograma), TextoCentral)
    End Function
    ''' <summary>
    ''' Ignores any saved file and always uses the resource defaults, with empty central text.
    ''' </summary>
    Public Shared Function GetEncabezadoDalnolix() As I_Region
        Return New REncabezado(GetDefault, "")
    End Function

    'Solo se admiten los tipos que forman un encabezado guardado
    Private Class TiposPermitidos
        Inherits SerializationBinder
        ''' <summary>
        ''' Matches on the full type name alone; assemblyName is not checked.
        ''' </summary>
        Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
            If typeName = GetType(InfEncabezado).FullName Then Return GetType(InfEncabezado)
            If typeName = GetType(Bitmap).FullName Then Return GetType(Bitmap)
            Throw New SerializationException(typeName)
        End Function
    End Class

#Region "Region de impresion para el Encabezado"
    ''' <summary>
    ''' Header region: logo at the left, central text centred, company data right-aligned and a rule
    ''' along the bottom edge. Pagina and RegionDeImpresion must be set from outside before Imprimir
    ''' draws anything.
    ''' </summary>
    Private Class REncabezado
        Implements I_Region
        Private m_Pagina As Integer
        Private m_R As RectangleF
        Private m_DejarEspacio As Boolean
        Sub New(ByVal Enc As InfEncabezado, ByVal TextoCentral As String)
            m_Enc = Enc
            m_Texto = TextoCentral
        End Sub
        ''' <summary>
        ''' These limits cap the logo height used in GetSize and scale the drawn logo in Imprimir.
        ''' </summary>
        Const MAX_LOGO_HEIGHT As Integer = 60
        Const MAX_LOGO_WIDTH As Integer = 256
        Private m_Enc As InfEncabezado
        Private m_Texto As String
        ''' <summary>
        ''' 6pt for the data lines, 8pt for the company and central text; GetDatosSize and Imprimir
        ''' must use the same font per field so the measured block matches the drawn one.
        ''' </summary>
        Private m_Fs As New Font("Arial", 6)
        Private m_Fp As New Font("Arial", 8)

        ''' <summary>
        ''' Nothing and the empty string both count as absent.
        ''' </summary>
        Private Function CampoPresente(ByVal Value As String) As Boolean
            If Value Is Nothing Then Return False
            If Value.Length = 0 Then Return False
            Return True
        End Function
        ''' <summary>
        ''' Example: Empresa measuring 100x13 and Linea1 measuring 80x10 give a block of 100x23.
        ''' </summary>
        Private Function GetDatosSize(ByVal G As Graphics) As SizeF
            Dim Ret As New SizeF(0, 0)
            If CampoPresente(m_Enc.Empresa) Then
                Ret = GetDatosSize(Ret, G.MeasureString(m_Enc.Empresa, m_Fp))
            End If
            If CampoPresente(m_Enc.Linea1) Then
                Ret = GetDatosSize(Ret, G.MeasureString(m_Enc.Linea1, m_Fs))
            End If
            If CampoPresente(m_Enc.Linea2) Then
                Ret = GetDatosSize(Ret, G.MeasureString(m_Enc.Linea2, m_Fs))
            End If
            If CampoPresente(m_Enc.Linea3) Then
                Ret = GetDatosSize(Ret, G.MeasureString(m_Enc.Linea3, m_Fs))
            End If
            If CampoPresente(m_Enc.Linea4) Then
                Ret = GetDatosSize(Ret, G.MeasureString(m_Enc.Linea4, m_Fs))
            End If
            If CampoPresente(m_Enc.Linea5) Then
                Ret = GetDatosSize(Ret, G.MeasureString(m_Enc.Linea5, m_Fs))
            End If
            If CampoPresente(m_Enc.Linea6) Then
                Ret = GetDatosSize(Ret, G.MeasureString(m_Enc.Linea6, m_Fs))
            End If
            Return Ret
        End Function
        ''' <summary>
        ''' Width is the wider of the two sizes; heights add, stacking the lines.
        ''' </summary>
        Private Function GetDatosSize(ByVal S1 As SizeF, ByVal S2 As SizeF) As SizeF
            Dim Ret As New SizeF
            Ret.Width = Math.Max(S1.Width, S2.Width)
            Ret.Height = S1.Height + S2.Height
            Return Ret
        End Function

        Public Property DejarEspacio() As Boolean Implements I_Region.DejarEspacio
            Get
                Return m_DejarEspacio
            End Get
            Set(ByVal Value As Boolean)
                m_DejarEspacio = Value
            End Set
        End Property
        Public Function GetSize(ByVal TamañoMaximo As Size, ByVal G As Graphics) As Size Implements I_Region.GetSize
            Dim Pos1 As Integer = 0
            If Not m_Enc.Logo Is Nothing Then Pos1 = m_Enc.Logo.Height
            If Pos1 > MAX_LOGO_HEIGHT Then Pos1 = MAX_LOGO_HEIGHT
            Dim Ancho As Integer = TamañoMaximo.Width
            ' Example: a 90-high logo is capped to 60; with a 40-high data block and a 13-high
            ' text, the height is 5 + 60 = 65. Imprimir subtracts the same 5 to get its text
            ' height.
            Dim S1 As Single = 5 + Math.Max(Pos1, Math.Max(GetDatosSize(G).Height, G.MeasureString(m_Texto, m_Fp).Height))

            Return New Size(Ancho, CInt(S1))
        End Function

        Public Sub Imprimir(ByVal G As Graphics, ByVal Pagina As Integer) Implements I_Region.Imprimir
            ' Documento sets Pagina to 1 and passes 1 on every page, so the header passes this
            ' check each time.
            If Me.Pagina <> Pagina Then Return
            ' Identity transform, so drawing uses page coordinates whatever transform earlier
            ' regions left on G.
            G.Transform = New Drawing2D.Matrix(1, 0, 0, 1, 0, 0)
            Dim Reg As New Region(m_R)
            ' Clipping to m_R keeps all header drawing inside its assigned area.
            G.Clip = Reg
            Reg.Dispose()
            Dim SF As New StringFormat
            SF.Alignment = StringAlignment.Center
            SF.LineAlignment = StringAlignment.Center
            Dim AltoTexto As Integer = CInt(m_R.Height - 5)
            Dim AnchoTexto As Integer = CInt(m_R.Width)
            If Not m_Enc.Logo Is Nothing Then
                ' Scale ratios against the limits. Example: a 512x60 logo gives Zoom 2 and Zoom2
                ' 1, so it is drawn 256 wide and 30 high. A logo within both limits keeps its own
                ' size.
                Dim Zoom As Single = m_Enc.Logo.Width / MAX_LOGO_WIDTH
                Dim Zoom2 As Single = m_Enc.Logo.Height / MAX_LOGO_HEIGHT
                Dim Tam As New RectangleF
                If Zoom <= 1 And Zoom2 <= 1 Then
                    Tam.Width = m_Enc.Logo.Width
                    Tam.Height = m_Enc.Logo.Height
                ElseIf Zoom >= Zoom2 Then
                    Tam.Width = MAX_LOGO_WIDTH
                    Tam.Height = m_Enc.Logo.Height / Zoom
                Else
                    Tam.Height = MAX_LOGO_HEIGHT
                    Tam.Width = m_Enc.Logo.Width / Zoom2
                End If
                Tam.X = m_R.X
                ' Logo sits at the left edge, centred vertically within the text height.
                Tam.Y = m_R.Y + (AltoTexto - Tam.Height) / 2
                G.DrawImage(m_Enc.Logo, Tam)
            End If

            ' Central text is centred both ways across the full header width.
            Dim Rect As New RectangleF(m_R.X, m_R.Y, AnchoTexto, AltoTexto)
            G.DrawString(m_Texto, m_Fp, Brushes.Black, Rect, SF)

            Dim SI As SizeF = GetDatosSize(G)
            ' Data block is right-aligned and vertically centred; each present field gets a box of
            ' block width and its own measured height, in the same order as GetDatosSize, with
            ' DatosY moving down by that height.
            Dim DatosX As Single = m_R.Right - SI.Width
            Dim DatosY As Integer = CInt(m_R.Y + (AltoTexto - SI.Height) / 2)
            If CampoPresente(m_Enc.Empresa) Then
                Dim Cuadro As New RectangleF(DatosX, DatosY, SI.Width, G.MeasureString(m_Enc.Empresa, m_Fp).Height)
                G.DrawString(m_Enc.Empresa, m_Fp, Brushes.Black, Cuadro, SF)
                DatosY = CInt(DatosY + Cuadro.Height)
            End If
            If CampoPresente(m_Enc.Linea1) Then
                Dim Cuadro As New RectangleF(DatosX, DatosY, SI.Width, G.MeasureString(m_Enc.Linea1, m_Fs).Height)
                G.DrawString(m_Enc.Linea1, m_Fs, Brushes.Black, Cuadro, SF)
                DatosY = CInt(DatosY + Cuadro.Height)
            End If
            If CampoPresente(m_Enc.Linea2) Then
                Dim Cuadro As New RectangleF(DatosX, DatosY, SI.Width, G.MeasureString(m_Enc.Linea2, m_Fs).Height)
                G.DrawString(m_Enc.Linea2, m_Fs, Brushes.Black, Cuadro, SF)
                DatosY = CInt(DatosY + Cuadro.Height)
            End If
            If CampoPresente(m_Enc.Linea3) Then
                Dim Cuadro As New RectangleF(DatosX, DatosY, SI.Width, G.MeasureString(m_Enc.Linea3, m_Fs).Height)
                G.DrawString(m_Enc.Linea3, m_Fs, Brushes.Black, Cuadro, SF)
                DatosY = CInt(DatosY + Cuadro.Height)
            End If
            If CampoPresente(m_Enc.Linea4) Then
                Dim Cuadro As New RectangleF(DatosX, DatosY, SI.Width, G.MeasureString(m_Enc.Linea4, m_Fs).Height)
                G.DrawString(m_Enc.Linea4, m_Fs, Brushes.Black, Cuadro, SF)
                DatosY = CInt(DatosY + Cuadro.Height)
            End If
            If CampoPresente(m_Enc.Linea5) Then
                Dim Cuadro As New RectangleF(DatosX, DatosY, SI.Width, G.MeasureString(m_Enc.Linea5, m_Fs).Height)
                G.DrawString(m_Enc.Linea5, m_Fs, Brushes.Black, Cuadro, SF)
                DatosY = CInt(DatosY + Cuadro.Height)
            End If
            If CampoPresente(m_Enc.Linea6) Then
                Dim Cuadro As New RectangleF(DatosX, DatosY, SI.Width, G.MeasureString(m_Enc.Linea6, m_Fs).Height)
                G.DrawString(m_Enc.Linea6, m_Fs, Brushes.Black, Cuadro, SF)
                DatosY = CInt(DatosY + Cuadro.Height)
            End If

            ' Three-unit black rule along the bottom edge of the header area.
            Using P As New Pen(Color.Black, 3)
                G.DrawLine(P, m_R.Left, m_R.Bottom, m_R.Right, m_R.Bottom)
            End Using
            SF.Dispose()

        End Sub

        ''' <summary>
        ''' Page this region prints on; Imprimir draws only when the requested page equals it.
        ''' </summary>
        Public Property Pagina() As Integer Implements I_Region.Pagina
            Get
                Return m_Pagina
            End Get
            Set(ByVal Value As Integer)
                m_Pagina = Value
            End Set
        End Property

        ''' <summary>
        ''' Set by Documento to the margin origin, full margin width and the height from GetSize.
        ''' </summary>
        Public Property RegionDeImpresion() As System.Drawing.RectangleF Implements I_Region.RegionDeImpresion
            Get
                Return m_R
            End Get
            Set(ByVal Value As System.Drawing.RectangleF)
                m_R = Value
            End Set
        End Property
    End Class
#End Region

End Class
