' Stand-in support: what the stand-in servers keep between calls, as plain files under the data folder
' given on the command line (stamped CFDIs, cancellations, manifests, mail, the stand-in's own key).
' Replaces the databases of the outside services.
Imports System.IO
Imports System.Security.Cryptography

Namespace Servidores

    ''' <summary>One CFDI stamped by the stand-in (a line of timbres.txt).</summary>
    Public Class Timbre
        Public UUID, RfcEmisor, RfcReceptor, Serie, Folio, Fecha, Total, FechaTimbrado As String

        Public Function Linea() As String
            Return String.Join("|", {UUID, RfcEmisor, RfcReceptor, Serie, Folio, Fecha, Total, FechaTimbrado})
        End Function

        Public Shared Function DeLinea(ByVal l As String) As Timbre
            Dim c As String() = l.Split("|"c)
            If c.Length < 8 Then Return Nothing
            Return New Timbre With {.UUID = c(0), .RfcEmisor = c(1), .RfcReceptor = c(2), .Serie = c(3), .Folio = c(4), .Fecha = c(5), .Total = c(6), .FechaTimbrado = c(7)}
        End Function
    End Class

    Public Class Almacen
        Private ReadOnly _dir As String
        Private ReadOnly _candado As New Object
        Private _rsa As RSACryptoServiceProvider
        Private _noCertificado As String

        ''' <summary>Stamps each RFC starts with (argument --timbres).</summary>
        Public Contratados As Integer = 100

        ''' <summary>Port of the SMTP receiver (argument --smtp), written where the shipped data says @SMTP@.</summary>
        Public PuertoSMTP As Integer = 2525

        Public Sub New(ByVal carpeta As String)
            _dir = Path.GetFullPath(carpeta)
            For Each d As String In {"", "cfdi", "cancelados", "manifiestos", "correo"}
                Directory.CreateDirectory(Path.Combine(_dir, d))
            Next
        End Sub

        Public ReadOnly Property Carpeta As String
            Get
                Return _dir
            End Get
        End Property

        Public Function Ruta(ByVal ParamArray partes() As String) As String
            Return Path.Combine({_dir}.Concat(partes).ToArray())
        End Function

        ''' <summary>The stand-in's own RSA key, made on first use and kept in llave.xml.</summary>
        Public ReadOnly Property Llave As RSACryptoServiceProvider
            Get
                SyncLock _candado
                    If _rsa Is Nothing Then
                        _rsa = New RSACryptoServiceProvider(2048)
                        Dim archivo As String = Ruta("llave.xml")
                        If File.Exists(archivo) Then
                            _rsa.FromXmlString(File.ReadAllText(archivo))
                        Else
                            File.WriteAllText(archivo, _rsa.ToXmlString(True))
                        End If
                    End If
                    Return _rsa
                End SyncLock
            End Get
        End Property

        ''' <summary>The stand-in's certificate number (20 digits, from its key), as the SAT's noCertificadoSAT.</summary>
        Public ReadOnly Property NoCertificado As String
            Get
                If _noCertificado Is Nothing Then
                    Dim h As Byte() = SHA1.Create().ComputeHash(Llave.ExportCspBlob(False))
                    Dim sb As New System.Text.StringBuilder("2000")
                    For i As Integer = 0 To 15
                        sb.Append((h(i) Mod 10).ToString)
                    Next
                    _noCertificado = sb.ToString
                End If
                Return _noCertificado
            End Get
        End Property

        Public Function Timbres() As List(Of Timbre)
            SyncLock _candado
                Dim archivo As String = Ruta("timbres.txt")
                If Not File.Exists(archivo) Then Return New List(Of Timbre)
                Return File.ReadAllLines(archivo).Select(Function(l) Timbre.DeLinea(l)).Where(Function(t) t IsNot Nothing).ToList()
            End SyncLock
        End Function

        Public Function BuscarTimbre(ByVal uuid As String) As Timbre
            Return Timbres().FirstOrDefault(Function(t) String.Equals(t.UUID, If(uuid, "").Trim, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Sub GuardarTimbre(ByVal t As Timbre, ByVal cfdi As String)
            SyncLock _candado
                File.WriteAllText(Ruta("cfdi", t.UUID & ".xml"), cfdi, New System.Text.UTF8Encoding(False))
                File.AppendAllText(Ruta("timbres.txt"), t.Linea() & vbLf)
            End SyncLock
        End Sub

        Public Function Cfdi(ByVal uuid As String) As String
            Dim archivo As String = Ruta("cfdi", uuid.ToUpper & ".xml")
            Return If(File.Exists(archivo), File.ReadAllText(archivo), Nothing)
        End Function

        Public Function Cancelado(ByVal uuid As String) As Boolean
            Return File.Exists(Ruta("cancelados", If(uuid, "").Trim.ToUpper & ".xml"))
        End Function

        Public Function AcuseCancelacion(ByVal uuid As String) As String
            Dim archivo As String = Ruta("cancelados", If(uuid, "").Trim.ToUpper & ".xml")
            Return If(File.Exists(archivo), File.ReadAllText(archivo), Nothing)
        End Function

        Public Sub GuardarCancelacion(ByVal uuid As String, ByVal acuse As String)
            SyncLock _candado
                File.WriteAllText(Ruta("cancelados", uuid.ToUpper & ".xml"), acuse, New System.Text.UTF8Encoding(False))
            End SyncLock
        End Sub

        Public Function Emitidos(ByVal rfc As String) As Integer
            Return Timbres().Where(Function(t) String.Equals(t.RfcEmisor, rfc, StringComparison.OrdinalIgnoreCase)).Count()
        End Function

        Public Function Cancelados(ByVal rfc As String) As Integer
            Return Timbres().Where(Function(t) String.Equals(t.RfcEmisor, rfc, StringComparison.OrdinalIgnoreCase) AndAlso Cancelado(t.UUID)).Count()
        End Function

        Public Function Disponibles(ByVal rfc As String) As Integer
            Return Math.Max(0, Contratados - Emitidos(rfc))
        End Function

        ''' <summary>A shipped data file (datos\nombre beside the exe), as lines split by '|', the first line the column names.</summary>
        Public Function DatosFijos(ByVal nombre As String) As DataTable
            Dim archivo As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "datos", nombre)
            Dim lineas As String() = File.ReadAllLines(archivo, System.Text.Encoding.UTF8).Where(Function(l) l.Trim <> "" AndAlso Not l.StartsWith("#")).Select(Function(l) l.Replace("@SMTP@", PuertoSMTP.ToString)).ToArray()
            Dim dt As New DataTable(Path.GetFileNameWithoutExtension(nombre))
            For Each c As String In lineas(0).Split("|"c)
                dt.Columns.Add(c.Trim)
            Next
            For Each l As String In lineas.Skip(1)
                dt.Rows.Add(l.Split("|"c).Select(Function(x) CObj(x.Trim)).ToArray())
            Next
            Return dt
        End Function
    End Class

End Namespace
