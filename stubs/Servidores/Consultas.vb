' Stand-in for the query web service behind src/Consultas/Reference.vb (binding Service1Soap,
' http://tempuri.org/, setting DORRILIA_Escritorio_Consultas_Service1): ConsultarCfdi and
' ConsultarAcuseCancelacion (called by clsEvlaFen), ConsultarCfdiUuid and ConsultarSaldoTimbres; and for
' the SAT's CFDI status service behind src/VerificaSAT/Reference.vb (ConsultaCFDIService, SOAPAction
' http://tempuri.org/IConsultaCFDIService/Consulta, setting RV_Factura_Electronica_ConsultaSAT_ConsultaCFDIService).
' Both answer from what the stamping stand-in stamped and cancelled, and "not found" for the rest.
Imports System.Globalization

Namespace Servidores

    Public Class ServicioConsultas
        Public Const SinResultados As String = "La consulta no genera resultados: Respuesta vacía"
        Private ReadOnly _alm As Almacen

        Public Sub New(ByVal alm As Almacen)
            _alm = alm
        End Sub

        ''' <summary>resp_Consulta_CFDI / resp_Acuse: Xml is base64 (empty, not missing, when nothing is found).</summary>
        Private Shared Function Resp(ByVal estado As Integer, ByVal xml As String, ByVal mensaje As String, Optional ByVal rfc As String = Nothing) As XElement
            Return Estructura(NsTempuri, "r", "RFCEmisor", rfc, "Xml", If(xml Is Nothing, "", B64(xml)), "MensajeDeError", mensaje, "Estado", estado)
        End Function

        Public Function Atender(ByVal p As Peticion) As String
            Dim rfc As String = p.Texto("RFCEmisor")
            Select Case p.Operacion
                Case "ConsultarCfdi"
                    Dim t As Timbre = _alm.Timbres().LastOrDefault(Function(x) String.Equals(x.RfcEmisor, rfc, StringComparison.OrdinalIgnoreCase) AndAlso x.Serie = If(p.Texto("Serie"), "") AndAlso x.Folio = If(p.Texto("Folio"), ""))
                    Return Respuesta(p.Operacion, PorTimbre(t))
                Case "ConsultarCfdiUuid"
                    Dim t As Timbre = _alm.BuscarTimbre(p.Texto("UUID"))
                    If t IsNot Nothing AndAlso Not String.Equals(t.RfcEmisor, rfc, StringComparison.OrdinalIgnoreCase) Then t = Nothing
                    Return Respuesta(p.Operacion, PorTimbre(t))
                Case "ConsultarAcuseCancelacion"
                    Dim t As Timbre = _alm.BuscarTimbre(p.Texto("UUID"))
                    Dim acuse As String = If(t IsNot Nothing AndAlso String.Equals(t.RfcEmisor, rfc, StringComparison.OrdinalIgnoreCase), _alm.AcuseCancelacion(t.UUID), Nothing)
                    If acuse Is Nothing Then Return Respuesta(p.Operacion, Resp(1, Nothing, SinResultados, rfc))
                    Return Respuesta(p.Operacion, Resp(0, acuse, "", rfc))
                Case "ConsultarSaldoTimbres"
                    Return Respuesta(p.Operacion, Estructura(NsTempuri, "r", "Contratados", _alm.Contratados, "Emitidos", _alm.Emitidos(rfc), "Cancelados", _alm.Cancelados(rfc),
                                                             "Disponibles", _alm.Disponibles(rfc), "RFC", rfc, "MensajeDeError", "", "Estado", 0))
            End Select
            Return Nothing
        End Function

        Private Function PorTimbre(ByVal t As Timbre) As XElement
            If t Is Nothing Then Return Resp(1, Nothing, SinResultados)
            Return Resp(0, _alm.Cfdi(t.UUID), "")
        End Function

        ''' <summary>
        ''' Consulta(expresionImpresa "?re=..&amp;rr=..&amp;tt=..&amp;id=..") -> Acuse {CodigoEstatus, Estado}
        ''' in the SAT data-contract namespace: Vigente or Cancelado for a CFDI stamped here whose
        ''' issuer, receiver and total match, No Encontrado otherwise.
        ''' </summary>
        Public Function AtenderSAT(ByVal p As Peticion) As String
            If p.Operacion <> "Consulta" Then Return Nothing
            Dim expresion As String = If(p.Texto("expresionImpresa"), "")
            Dim valores As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each par As String In expresion.TrimStart("?"c).Split("&"c)
                Dim i As Integer = par.IndexOf("="c)
                If i > 0 Then valores(par.Substring(0, i).Trim) = Uri.UnescapeDataString(par.Substring(i + 1)).Trim
            Next
            Dim v As Func(Of String, String) = Function(k) If(valores.ContainsKey(k), valores(k), "")
            Dim t As Timbre = _alm.BuscarTimbre(v("id"))
            Dim codigo As String = "N - 602: Comprobante no encontrado."
            Dim estado As String = "No Encontrado"
            If t IsNot Nothing AndAlso String.Equals(t.RfcEmisor, v("re"), StringComparison.OrdinalIgnoreCase) AndAlso String.Equals(t.RfcReceptor, v("rr"), StringComparison.OrdinalIgnoreCase) AndAlso MismoTotal(t.Total, v("tt")) Then
                codigo = "S - Comprobante obtenido satisfactoriamente."
                estado = If(_alm.Cancelado(t.UUID), "Cancelado", "Vigente")
            End If
            Dim nsA As XNamespace = "http://schemas.datacontract.org/2004/07/Sat.Cfdi.Negocio.ConsultaCfdi.Servicio"
            ' The Acuse built here holds only CodigoEstatus and Estado; the SAT's Consulta service
            ' also answers EsCancelable and EstatusCancelacion, so a client reading those gets
            ' nothing from this stub.
            Return Respuesta("Consulta", New XElement("r", New XAttribute(XNamespace.Xmlns + "a", nsA.NamespaceName),
                                                          New XElement(nsA + "CodigoEstatus", codigo), New XElement(nsA + "Estado", estado)))
        End Function

        Private Shared Function MismoTotal(ByVal a As String, ByVal b As String) As Boolean
            Dim x, y As Decimal
            Return Decimal.TryParse(a, NumberStyles.Float, CultureInfo.InvariantCulture, x) AndAlso Decimal.TryParse(b, NumberStyles.Float, CultureInfo.InvariantCulture, y) AndAlso x = y
        End Function
    End Class

End Namespace
