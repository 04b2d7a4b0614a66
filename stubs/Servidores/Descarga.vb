' Stand-in for the SAT bulk download service that src/DescargaMasivaXML/DescargaMasivaXML.vb reaches
' (plain HTTP, form-encoded POST to {URLServicio}/autenticar, /consultar, /descargar). It answers with
' the CFDIs the stamping stand-in stamped: "recibidos" by receiver RFC, "emitidos" by issuer RFC, whose
' date falls in the days asked. Sign-in (RFC and CIEC key) is a plain stand-in: any non-empty pair
' gets a token.
Imports System.Collections.Specialized
Imports System.Globalization

Namespace Servidores

    Public Class ServicioDescarga
        Private ReadOnly _alm As Almacen
        ''' <summary>
        ''' Tokens are never removed or timed out here, so one stays valid for the whole run,
        ''' whereas tokens of the SAT's bulk download service expire.
        ''' </summary>
        Private ReadOnly _sesiones As New Dictionary(Of String, String)

        Public Sub New(ByVal alm As Almacen)
            _alm = alm
        End Sub

        ''' <summary>Answers one operation; Nothing for an unknown one. estado is the HTTP status.</summary>
        Public Function Atender(ByVal operacion As String, ByVal datos As NameValueCollection, ByRef estado As Integer) As String
            estado = 200
            Select Case operacion.ToLower
                Case "autenticar"
                    Dim rfc As String = If(datos("rfc"), "").Trim.ToUpper
                    If rfc = "" OrElse If(datos("clave"), "") = "" Then estado = 401 : Return "RFC o clave vacíos."
                    Dim token As String = Guid.NewGuid().ToString("N")
                    SyncLock _sesiones
                        _sesiones(token) = rfc
                    End SyncLock
                    Return token
                Case "consultar"
                    Dim rfc As String = Sesion(datos("token"))
                    If rfc Is Nothing Then estado = 401 : Return "Sesión no válida."
                    Dim recibidos As Boolean = If(datos("tipo"), "") = "recibidos"
                    Dim desde As Date = Date.ParseExact(datos("fechaInicial"), "yyyy-MM-dd", CultureInfo.InvariantCulture)
                    Dim hasta As Date = Date.ParseExact(datos("fechaFinal"), "yyyy-MM-dd", CultureInfo.InvariantCulture).AddDays(1)
                    Dim uuid As String = If(datos("uuid"), "").Trim
                    Dim resultados As New XElement("Resultados")
                    For Each t As Timbre In _alm.Timbres()
                        If Not String.Equals(If(recibidos, t.RfcReceptor, t.RfcEmisor), rfc, StringComparison.OrdinalIgnoreCase) Then Continue For
                        If uuid <> "" AndAlso Not String.Equals(uuid, t.UUID, StringComparison.OrdinalIgnoreCase) Then Continue For
                        Dim fecha As Date
                        If Not Date.TryParse(t.Fecha, CultureInfo.InvariantCulture, DateTimeStyles.None, fecha) OrElse fecha < desde OrElse fecha >= hasta Then Continue For
                        resultados.Add(New XElement("CFDI", New XAttribute("UUID", t.UUID), New XAttribute("Estado", If(_alm.Cancelado(t.UUID), "Cancelado", "Vigente"))))
                    Next
                    Return resultados.ToString(SaveOptions.DisableFormatting)
                Case "descargar"
                    Dim rfc As String = Sesion(datos("token"))
                    If rfc Is Nothing Then estado = 401 : Return "Sesión no válida."
                    Dim t As Timbre = _alm.BuscarTimbre(datos("uuid"))
                    If t Is Nothing OrElse Not (String.Equals(t.RfcEmisor, rfc, StringComparison.OrdinalIgnoreCase) OrElse String.Equals(t.RfcReceptor, rfc, StringComparison.OrdinalIgnoreCase)) Then
                        estado = 404 : Return "CFDI no encontrado."
                    End If
                    Return _alm.Cfdi(t.UUID)
            End Select
            Return Nothing
        End Function

        Private Function Sesion(ByVal token As String) As String
            SyncLock _sesiones
                If token IsNot Nothing AndAlso _sesiones.ContainsKey(token) Then Return _sesiones(token)
            End SyncLock
            Return Nothing
        End Function
    End Class

End Namespace
