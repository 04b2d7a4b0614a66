' Stand-in for the QrCode.Net library (namespaces Gma.QrCodeNet.Encoding and
' Gma.QrCodeNet.Encoding.Windows.Render), which is not to be had here. It holds only the members
' the program calls (clsEvlaFen.ConvertirQrCode) and hands the encoding to the served package
' QRCoder, so the image written is a real QR code of the text given.
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO

Namespace Gma.QrCodeNet.Encoding

    Public Enum ErrorCorrectionLevel
        M
        H
    End Enum

    ''' <summary>Square matrix of modules, True for a dark module, without quiet zone.</summary>
    Public Class BitMatrix
        Private ReadOnly _bits As Boolean(,)

        Public Sub New(ByVal width As Integer)
            _bits = New Boolean(width - 1, width - 1) {}
        End Sub

        Public ReadOnly Property Width As Integer
            Get
                Return _bits.GetLength(0)
            End Get
        End Property

        Default Public Property Item(ByVal i As Integer, ByVal j As Integer) As Boolean
            Get
                Return _bits(i, j)
            End Get
            Set(ByVal value As Boolean)
                _bits(i, j) = value
            End Set
        End Property
    End Class

    Public Class QrCode
        Public Sub New()
        End Sub

        Public Sub New(ByVal matrix As BitMatrix)
            Me.Matrix = matrix
        End Sub

        Public Property Matrix As BitMatrix
    End Class

    Public Class QrEncoder
        Private ReadOnly _nivel As ErrorCorrectionLevel

        Public Sub New(ByVal errorCorrectionLevel As ErrorCorrectionLevel)
            _nivel = errorCorrectionLevel
        End Sub

        Public Function Encode(ByVal content As String) As QrCode
            ' The levels have the same names in QRCoder.
            Dim ecc As QRCoder.QRCodeGenerator.ECCLevel = CType([Enum].Parse(GetType(QRCoder.QRCodeGenerator.ECCLevel), _nivel.ToString()), QRCoder.QRCodeGenerator.ECCLevel)
            Using generador As New QRCoder.QRCodeGenerator()
                Using datos As QRCoder.QRCodeData = generador.CreateQrCode(content, ecc)
                    ' QRCoder's matrix carries a quiet zone of 4 modules on each side; it is dropped
                    ' here, the renderer adds the one it is asked for.
                    Const margen As Integer = 4
                    Dim ancho As Integer = datos.ModuleMatrix.Count - 2 * margen
                    Dim matriz As New BitMatrix(ancho)
                    For y As Integer = 0 To ancho - 1
                        For x As Integer = 0 To ancho - 1
                            matriz(x, y) = datos.ModuleMatrix(y + margen)(x + margen)
                        Next
                    Next
                    Return New QrCode(matriz)
                End Using
            End Using
        End Function
    End Class

End Namespace

Namespace Gma.QrCodeNet.Encoding.Windows.Render

    ''' <summary>Width of the quiet zone around the code, in modules.</summary>
    Public Enum QuietZoneModules
        Zero = 0
    End Enum

    ''' <summary>Module size and whole image width, in pixels.</summary>
    Public Class DrawingSize
        Public Sub New(ByVal moduleSize As Integer, ByVal codeWidth As Integer)
            Me.ModuleSize = moduleSize
            Me.CodeWidth = codeWidth
        End Sub

        Public ReadOnly Property ModuleSize As Integer
        Public ReadOnly Property CodeWidth As Integer
    End Class

    Public Interface ISizeCalculation
        Function GetSize(ByVal matrixWidth As Integer) As DrawingSize
        ReadOnly Property QuietZoneModules As QuietZoneModules
    End Interface

    ''' <summary>The whole image is qrCodeWidth pixels wide; modules take the whole pixels that fit.</summary>
    Public Class FixedCodeSize
        Implements ISizeCalculation

        Private ReadOnly _ancho As Integer
        Private ReadOnly _zona As QuietZoneModules

        Public Sub New(ByVal qrCodeWidth As Integer, ByVal quietZone As QuietZoneModules)
            _ancho = qrCodeWidth
            _zona = quietZone
        End Sub

        Public ReadOnly Property QuietZoneModules As QuietZoneModules Implements ISizeCalculation.QuietZoneModules
            Get
                Return _zona
            End Get
        End Property

        Public Function GetSize(ByVal matrixWidth As Integer) As DrawingSize Implements ISizeCalculation.GetSize
            Dim modulo As Integer = Math.Max(1, _ancho \ (matrixWidth + 2 * CInt(_zona)))
            Return New DrawingSize(modulo, Math.Max(_ancho, modulo * (matrixWidth + 2 * CInt(_zona))))
        End Function
    End Class

    Public Class GraphicsRenderer
        Private ReadOnly _tamano As ISizeCalculation
        Private ReadOnly _oscuro As Brush
        Private ReadOnly _claro As Brush

        Public Sub New(ByVal sizeCalculator As ISizeCalculation, ByVal darkBrush As Brush, ByVal lightBrush As Brush)
            _tamano = sizeCalculator
            _oscuro = darkBrush
            _claro = lightBrush
        End Sub

        Public Sub WriteToStream(ByVal matrix As BitMatrix, ByVal imageFormat As ImageFormat, ByVal stream As Stream)
            Dim medida As DrawingSize = _tamano.GetSize(matrix.Width)
            Dim modulo As Integer = medida.ModuleSize
            ' The code is centred in the image, its quiet zone included.
            Dim inicio As Integer = (medida.CodeWidth - modulo * matrix.Width) \ 2
            Using imagen As New Bitmap(medida.CodeWidth, medida.CodeWidth)
                Using g As Graphics = Graphics.FromImage(imagen)
                    g.FillRectangle(_claro, 0, 0, medida.CodeWidth, medida.CodeWidth)
                    For y As Integer = 0 To matrix.Width - 1
                        For x As Integer = 0 To matrix.Width - 1
                            If matrix(x, y) Then g.FillRectangle(_oscuro, inicio + x * modulo, inicio + y * modulo, modulo, modulo)
                        Next
                    Next
                End Using
                imagen.Save(stream, imageFormat)
            End Using
        End Sub
    End Class

End Namespace
