Imports System.IO

Namespace Ticket_Termico

    ''' <summary>
    ''' Sale ticket for a thermal printer: an optional header image, the lines added with
    ''' AgregarLinea (monospaced, each with its own size and style, wrapped to the paper width) and
    ''' the QR code at the foot. ImprimeTicketTermico lays the ticket out and sends it to the
    ''' printer. The printer is a device: here sending is a plain stand-in that leaves the laid-out
    ''' ticket (PNG) and its text in the "tickets" folder beside the program, one pair per print,
    ''' named after the printer.
    ''' </summary>
    Public Class clsTicket
        Implements IDisposable

        Private Const AnchoPapel As Integer = 280 ' 80 mm roll at 96 dpi, less the margins
        Private Const Margen As Integer = 6

        Private Class Linea
            Public Texto As String
            Public Tamano As Single
            Public Estilo As FontStyle
        End Class

        Private _lineas As New List(Of Linea)
        Private _imgEncabezado As Image
        Private _imgQr As Image

        Public Property HeaderImage As Image
            Get
                Return _imgEncabezado
            End Get
            Set(value As Image)
                _imgEncabezado = value
            End Set
        End Property

        Public Property QrCode As Image
            Get
                Return _imgQr
            End Get
            Set(value As Image)
                _imgQr = value
            End Set
        End Property

        ''' <summary>
        ''' Adds one line of text; vbCr or vbNewLine inside it start new lines.
        ''' </summary>
        Public Sub AgregarLinea(ByVal texto As String, ByVal tamano As Single, ByVal estilo As FontStyle)
            _lineas.Add(New Linea With {.Texto = If(texto, "").Replace(vbCrLf, vbLf).Replace(vbCr, vbLf), .Tamano = tamano, .Estilo = estilo})
        End Sub

        ''' <summary>
        ''' Draws the whole ticket from the top of g and returns the height used.
        ''' </summary>
        Private Function Dibujar(ByVal g As Graphics) As Integer
            Dim y As Single = Margen
            If _imgEncabezado IsNot Nothing Then
                g.DrawImage(_imgEncabezado, Margen + (AnchoPapel - _imgEncabezado.Width) \ 2, CInt(y), _imgEncabezado.Width, _imgEncabezado.Height)
                y += _imgEncabezado.Height + 4
            End If
            For Each l As Linea In _lineas
                Using fuente As New Font(FontFamily.GenericMonospace, l.Tamano, l.Estilo)
                    Dim texto As String = If(l.Texto = "", " ", l.Texto)
                    Dim alto As Single = g.MeasureString(texto, fuente, AnchoPapel).Height
                    g.DrawString(texto, fuente, Brushes.Black, New RectangleF(Margen, y, AnchoPapel, alto))
                    y += alto
                End Using
            Next
            If _imgQr IsNot Nothing Then
                Dim lado As Integer = Math.Min(_imgQr.Width, 160)
                y += 4
                g.DrawImage(_imgQr, Margen + (AnchoPapel - lado) \ 2, CInt(y), lado, lado)
                y += lado
            End If
            Return CInt(y) + Margen
        End Function

        ''' <summary>
        ''' Lays out the ticket and sends it to the printer nombreImpresora.
        ''' </summary>
        Public Sub ImprimeTicketTermico(ByVal nombreImpresora As String)
            Dim alto As Integer
            Using medida As New Bitmap(1, 1), g As Graphics = Graphics.FromImage(medida)
                alto = Dibujar(g)
            End Using
            Using hoja As New Bitmap(AnchoPapel + 2 * Margen, Math.Max(alto, 1))
                Using g As Graphics = Graphics.FromImage(hoja)
                    g.Clear(Color.White)
                    g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SingleBitPerPixelGridFit
                    Dibujar(g)
                End Using
                EnviarAImpresora(nombreImpresora, hoja)
            End Using
        End Sub

        ' Device stand-in: the printed ticket is kept as a file instead of going to the printer.
        Private Sub EnviarAImpresora(ByVal nombreImpresora As String, ByVal hoja As Bitmap)
            Dim carpeta As String = Path.Combine(Application.StartupPath, "tickets")
            Directory.CreateDirectory(carpeta)
            Dim nombre As String = nombreImpresora
            For Each c As Char In Path.GetInvalidFileNameChars()
                nombre = nombre.Replace(c, "_"c)
            Next
            Dim archivo As String = Path.Combine(carpeta, nombre & "_" & Now.ToString("yyyyMMdd_HHmmss_fff"))
            hoja.Save(archivo & ".png", System.Drawing.Imaging.ImageFormat.Png)
            File.WriteAllLines(archivo & ".txt", _lineas.Select(Function(l) l.Texto))
        End Sub

#Region "IDisposable"
        Private _blnLiberado As Boolean = False

        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            If Not _blnLiberado AndAlso disposing Then
                If _imgEncabezado IsNot Nothing Then _imgEncabezado.Dispose()
                If _imgQr IsNot Nothing Then _imgQr.Dispose()
                _lineas.Clear()
            End If
            _blnLiberado = True
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub
#End Region

    End Class

End Namespace
