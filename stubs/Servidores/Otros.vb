' Stand-ins for the vendor's smaller web services (all document/literal, http://tempuri.org/):
' - src/ServiceDORRILIA/Service1.vb (setting RV_Factura_Electronica_ServiceDORRILIA_Service1):
'   Consultar_timbres, the stamp balance, counted from what the stamping stand-in stamped.
' - src/BelraBex/Reference.vb (setting TF_Facturas_BelraBex_Service): subirmanifiestoapp /
'   subirmanifiesto keep the signed manifest sent for the RFC of the AuthSoapHd header;
'   consultarmanifiesto answers from it.
' - src/wsInternos/Reference.vb (setting RV_Factura_Electronica_wsInternos_Servicios): consultarSmtp and
'   consultarCodigoPostal answer from the plain files datos\smtp.txt and datos\codigos_postales.txt;
'   obtenerCuentaDORRILIA (and the stamping service's Obtenerdatos) from cuentas.txt in the data
'   folder; generarRegistrarLicenciaGratuita always refuses.
' - src/GeneraLic/Reference.vb (setting DORRILIA_Escritorio_GeneraLic_Service1): BuscaLicencia,
'   GenLicGratuita, RegLicFactura, RegLicGratuita always refuse (StructLic.state other than enOK = 0).
Imports System.IO

Namespace Servidores

    Public Class ServiciosVarios
        Private ReadOnly _alm As Almacen

        Public Sub New(ByVal alm As Almacen)
            _alm = alm
        End Sub

        Public Function Atender(ByVal servicio As String, ByVal p As Peticion) As String
            Select Case servicio & "/" & p.Operacion
                Case "ticket/Consultar_timbres"
                    Dim rfc As String = If(p.Texto("rfc"), "")
                    Return Respuesta(p.Operacion, Estructura(NsTempuri, "r", "contratados", _alm.Contratados, "emitidos", _alm.Emitidos(rfc), "cancelados", _alm.Cancelados(rfc),
                                                             "disponibles", _alm.Disponibles(rfc), "rfc", rfc, "_ERROR", ""))

                Case "belrabex/subirmanifiestoapp", "belrabex/subirmanifiesto"
                    Dim rfc As String = If(p.DatoEncabezado("AuthSoapHd", "strRfc"), "").Trim.ToUpper
                    Dim manifiesto As String = p.Texto("base64Manifiesto")
                    If rfc = "" Then Return Respuesta(p.Operacion, Estructura(NsTempuri, "r", "Status", 1, "Descripcion", "Falta el RFC en el encabezado AuthSoapHd.", "rfccliente", rfc))
                    Try
                        XDocument.Parse(DeB64(manifiesto))
                    Catch ex As Exception
                        Return Respuesta(p.Operacion, Estructura(NsTempuri, "r", "Status", 2, "Descripcion", "El manifiesto no es un XML válido: " & ex.Message, "rfccliente", rfc))
                    End Try
                    Dim archivo As String = _alm.Ruta("manifiestos", rfc & ".txt")
                    If File.Exists(archivo) Then Return Respuesta(p.Operacion, Estructura(NsTempuri, "r", "Status", 601, "Descripcion", "El RFC " & rfc & " ya había firmado el manifiesto.", "rfccliente", rfc))
                    File.WriteAllText(archivo, manifiesto)
                    Return Respuesta(p.Operacion, Estructura(NsTempuri, "r", "Status", 0, "Descripcion", "Manifiesto recibido.", "rfccliente", rfc))

                Case "belrabex/consultarmanifiesto"
                    Dim rfc As String = If(p.DatoEncabezado("AuthSoapHd", "strRfc"), "").Trim.ToUpper
                    Dim archivo As String = _alm.Ruta("manifiestos", rfc & ".txt")
                    If rfc = "" OrElse Not File.Exists(archivo) Then Return Respuesta(p.Operacion, Estructura(NsTempuri, "r", "status", 1, "descripcion", "No hay manifiesto firmado para el RFC " & rfc & "."))
                    Return Respuesta(p.Operacion, Estructura(NsTempuri, "r", "status", 0, "descripcion", "Manifiesto firmado.", "manifiesto", File.ReadAllText(archivo)))

                Case "wsinternos/consultarSmtp"
                    Dim dt As DataTable = _alm.DatosFijos("smtp.txt")
                    dt.TableName = "SMTP"
                    If p.Entero("opcion") = 1 Then Return Respuesta(p.Operacion, Estructura(NsTempuri, "r", "dtSMTPs", dt, "mensajeError", "", "codigoError", 0))
                    Dim fila As DataRow = dt.Select("smtp_ID = '" & p.Entero("smtpID").ToString & "'").FirstOrDefault()
                    If fila Is Nothing Then Return Respuesta(p.Operacion, Estructura(NsTempuri, "r", "mensajeError", "Servidor SMTP no encontrado.", "codigoError", 1))
                    Return Respuesta(p.Operacion, Estructura(NsTempuri, "r", "mensajeError", "", "codigoError", 0, "strHost", fila("smtp_host").ToString,
                                                             "usaSeguridadSSL", CBool(fila("smtp_ssl")), "intPuerto", CInt(fila("smtp_puerto"))))

                Case "wsinternos/consultarCodigoPostal"
                    Return Respuesta(p.Operacion, CodigosPostales(p.Entero("opcion"), If(p.Texto("codigoPostal"), ""), If(p.Texto("estado"), ""), If(p.Texto("municipio"), "")))

                Case "wsinternos/obtenerCuentaDORRILIA"
                    Dim lista = Cuentas.Leer(_alm, p.Texto("rfcCiente"))
                    Return Respuesta(p.Operacion, Estructura(NsTempuri, "r", "mensajeError", If(lista.Count = 0, "RFC no encontrado.", ""), "codigoError", If(lista.Count = 0, 1, 0),
                                                             "lista_datos", lista.Select(Function(c) Estructura(NsTempuri, "structCuenta", "rfc", c(0), "usuario", c(1), "clave", c(2)))))

                Case "wsinternos/generarRegistrarLicenciaGratuita"
                    Return Respuesta(p.Operacion, Estructura(NsTempuri, "r", "mensajeError", "No se generan licencias en este servidor.", "codigoError", 1, "licencia", ""))

                Case "generalic/BuscaLicencia", "generalic/GenLicGratuita", "generalic/RegLicFactura", "generalic/RegLicGratuita"
                    Return Respuesta(p.Operacion, Estructura(NsTempuri, "r", "state", 1, "descripcion", "Licencia no encontrada para " & If(p.Texto("Rfc"), "este equipo") & ".", "licencia", ""))
            End Select
            Return Nothing
        End Function

        ''' <summary>
        ''' structCP from datos\codigos_postales.txt (SEPOMEX columns d_codigo, d_asenta, D_mnpio, d_estado,
        ''' d_ciudad). opcion: 1 by postal code, 2 states, 3 municipalities of a state, 4 colonias of a
        ''' municipality, 5 localities of a municipality, 6 colonias of a postal code.
        ''' </summary>
        Private Function CodigosPostales(ByVal opcion As Integer, ByVal cp As String, ByVal estado As String, ByVal municipio As String) As XElement
            Dim todo As DataTable = _alm.DatosFijos("codigos_postales.txt")
            Dim filas As IEnumerable(Of DataRow) = todo.Rows.Cast(Of DataRow)()
            Dim igual As Func(Of Object, String, Boolean) = Function(a, b) String.Equals(a.ToString, b.Trim, StringComparison.OrdinalIgnoreCase)
            Dim columnas As String() = Nothing
            Select Case opcion
                Case 1 : filas = filas.Where(Function(f) igual(f("d_codigo"), cp))
                Case 2 : columnas = {"d_estado"}
                Case 3 : filas = filas.Where(Function(f) igual(f("d_estado"), estado)) : columnas = {"D_mnpio"}
                Case 4 : filas = filas.Where(Function(f) igual(f("d_estado"), estado) And igual(f("D_mnpio"), municipio)) : columnas = {"d_asenta"}
                Case 5 : filas = filas.Where(Function(f) igual(f("d_estado"), estado) And igual(f("D_mnpio"), municipio)) : columnas = {"d_ciudad"}
                Case 6 : filas = filas.Where(Function(f) igual(f("d_codigo"), cp)) : columnas = {"d_asenta"}
                Case Else
                    Return Estructura(NsTempuri, "r", "mensajeError", "Opción no válida.", "codigoError", 1)
            End Select
            Dim dt As DataTable = If(filas.Any(), filas.CopyToDataTable(), todo.Clone())
            If columnas IsNot Nothing Then dt = dt.DefaultView.ToTable(True, columnas)
            dt.TableName = "CodigosPostales"
            Dim vacio As Boolean = dt.Rows.Count = 0
            Return Estructura(NsTempuri, "r", "dtCodigosPostales", dt, "mensajeError", If(vacio, "No se encontraron resultados.", ""), "codigoError", If(vacio, 1, 0))
        End Function
    End Class

    ''' <summary>
    ''' The stamping accounts per RFC, as the vendor keeps them: cuentas.txt in the data folder, lines
    ''' rfc|cuenta|clave (the values as the program stores and reads them). Empty when not written.
    ''' </summary>
    Public Module Cuentas
        Public Function Leer(ByVal alm As Almacen, ByVal rfc As String) As List(Of String())
            Dim archivo As String = alm.Ruta("cuentas.txt")
            If Not File.Exists(archivo) Then Return New List(Of String())
            Return File.ReadAllLines(archivo).Select(Function(l) l.Split("|"c)).Where(Function(c) c.Length >= 3 AndAlso String.Equals(c(0).Trim, If(rfc, "").Trim, StringComparison.OrdinalIgnoreCase)).ToList()
        End Function

        ''' <summary>Obtenerdatos(rfc, claveacceso) -> StructCliente {lista_datos of StructDatosCliente {cuenta, clave}, mensaje, state}.</summary>
        Public Function Obtenerdatos(ByVal alm As Almacen, ByVal rfc As String) As XElement
            Dim lista = Leer(alm, rfc)
            If lista.Count = 0 Then Return Estructura(NsTempuri, "r", "mensaje", "No hay cuenta registrada para el RFC " & rfc & ".", "state", 1)
            Return Estructura(NsTempuri, "r", "lista_datos", lista.Select(Function(c) Estructura(NsTempuri, "StructDatosCliente", "cuenta", c(1), "clave", c(2))), "mensaje", "", "state", 0)
        End Function
    End Module

End Namespace
