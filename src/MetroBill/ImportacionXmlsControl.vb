' Imports every invoice XML in a chosen folder into a Jet (.mdb) database through OLE DB.
' btnBuscarBD_Click builds the connection string and calls cargaDatos, which caches the catalogue
' tables that the lookup functions filter. ImportarXmls loads each .xml into the shared DataSet
' m_Xml and calls Importar. Importar inserts the header and its lines unless an invoice with the
' same series, folio and UUID already exists, and the DataSet is then reset for the next file.
' Missing payment methods, clients and products are created on the way and their cached table is
' reloaded. After the loop, the series and tax regimes that were found are added to their
' catalogues and the regimes are linked to company _idEmpresa.
Imports Gma.QrCodeNet.Encoding
Imports Ticket_Termico1
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.Xml
Imports RVCFDI.clsCFD
Imports System.IO

Namespace MetroBill
''' <summary>
''' A user control holding the buttons, the progress bar and the dgvXML grid. Every database call
''' opens its connection from CadenaConexion, so a database must be chosen before anything else
''' works.
''' </summary>
Public Class ImportacionXmlsControl

#Region "Propiedades"

    ''' <summary>
    ''' Backing field for Commands. It is written only through the property setter, so the button
    ''' bindings always match it.
    ''' </summary>
    Private _Commands As MetroBillCommands
    ''' <summary>
    ''' In-memory copies of the catalogue tables, filled by cargaDatos. The lookup functions filter
    ''' these with DataTable.Select instead of querying the database. The insert helpers replace the
    ''' client, payment method and product tables after adding a row, so a later file in the same
    ''' run finds the new row.
    ''' </summary>
    Private _dtclientes As DataTable
    Private _dtcondicionPago As DataTable
    Private _dtmetoPago As DataTable
    Private _dtTipoComprobante As DataTable
    Private _dtClasificacion As DataTable
    Private _dtbanco As DataTable
    Private _dtMoneda As DataTable
    Private _dtProducto As DataTable
    ''' <summary>
    ''' One DataSet is reused for every file. CargarArchivosXML reads into it and ImportarXmls
    ''' resets it after Importar, so tables from one invoice do not merge into the next.
    ''' </summary>
    Private m_Xml As New DataSet
    ''' <summary>
    ''' Path of the file being imported. ImportarXmls sets it before calling Importar, which reads
    ''' it for the classification and for the stored XML text.
    ''' </summary>
    Private RutaDeXML As String
    Private RutaDeCarpeta As String
    Private _dtUnidadMedida As DataTable
    ''' <summary>
    ''' Last error text. Importar clears it at the start of each file, and any lookup or insert
    ''' failure sets it. A non-empty value when the lines are done turns that file's grid row into
    ''' an error row.
    ''' </summary>
    Private _MensajeDeError As String
    Private _Contador_Correcto As Integer = 0
    ''' <summary>
    ''' Failure count for the run. Duplicate invoices, a failed header insert and each failed line
    ''' insert add one each, so a single file can add more than one.
    ''' </summary>
    Private _contador_Malo As Integer = 0
    ''' <summary>
    ''' Number of new invoices Importar processed in this run, whether or not their inserts
    ''' succeeded. Contador exposes it and it drives the progress bar value.
    ''' </summary>
    Private _contado_Total As Integer = 0
    ''' <summary>
    ''' Company ID written into every header, every new series and every regime link. Nothing in
    ''' this control changes it from 1.
    ''' </summary>
    Private _idEmpresa As Integer = 1
    ''' <summary>
    ''' Set only by btnBuscarBD_Click. It stays Nothing until a database file has been chosen.
    ''' </summary>
    Private _cadenaConexion As String
    ''' <summary>
    ''' Guard read by ImportarXmls. It becomes True only after cargaDatos finishes with no connector
    ''' error.
    ''' </summary>
    Private _catalogosCargados As Boolean = False
    ''' <summary>
    ''' Distinct regime texts collected by Importar across files. It is never cleared, so a later
    ''' run checks earlier regimes again, and the existence checks in ImportarXmls keep those from
    ''' being inserted twice.
    ''' </summary>
    Private regimenes As New List(Of String)

    Public Property Commands() As MetroBillCommands
        Get
            Return Me._Commands
        End Get
        Set(ByVal value As MetroBillCommands)
            ' Reference comparison. Assigning the same instance again does not rebind the buttons.
            If value IsNot Me._Commands Then
                Dim oldValue As MetroBillCommands = Me._Commands
                Me._Commands = value

                Me.OnCommandsChanged(oldValue, value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Binds the Save and Cancel commands of the new set to the import and exit buttons. Nothing
    ''' unbinds both. Overridable so that a derived control can bind more buttons.
    ''' </summary>
    Protected Overridable Sub OnCommandsChanged(ByVal oldValue As MetroBillCommands, ByVal newValue As MetroBillCommands)
        If newValue IsNot Nothing Then
            Me.btnImportar.Command = newValue.ImportacionXmlsCommands.Save
            Me.btnSalir.Command = newValue.ImportacionXmlsCommands.Cancel
        Else
            Me.btnImportar.Command = Nothing
            Me.btnSalir.Command = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Importar reads every invoice field through this property. Inside ObtenerClasificacion, the
    ''' parameter named xml hides it.
    ''' </summary>
    Public ReadOnly Property xml() As DataSet
        Get
            Return m_Xml
        End Get
    End Property

    Public ReadOnly Property MensajeError() As String
        Get
            Return _MensajeDeError
        End Get
    End Property

    ''' <summary>
    ''' Returns _contado_Total, the count of new invoices processed, not _Contador_Correcto.
    ''' </summary>
    Public ReadOnly Property Contador() As Integer
        Get
            Return _contado_Total
        End Get
    End Property

    Public ReadOnly Property Empresa() As Integer
        Get
            Return _idEmpresa
        End Get
    End Property

    Public ReadOnly Property CadenaConexion() As String
        Get
            Return _cadenaConexion
        End Get
    End Property

    ''' <summary>
    ''' No catalogues are loaded here. In this file cargaDatos runs only from btnBuscarBD_Click, so
    ''' ImportarXmls refuses to start until a database has been chosen.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Me.RutaDeXML = ""
        Me.RutaDeCarpeta = ""
        _MensajeDeError = ""
    End Sub

#End Region

#Region "Metodos"

    Private Sub btnImportar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImportar.Click
        ImportarXmls()
    End Sub

    ''' <summary>
    ''' Processes every XML file in RutaDeCarpeta, then creates the series and tax regimes that the
    ''' imported invoices refer to. RutaDeCarpeta is taken from the textbox, which the folder
    ''' dialog also fills.
    ''' </summary>
    Public Sub ImportarXmls()
        ' Stops before any file is touched when the caches are missing. Otherwise the lookups
        ' would filter tables that are Nothing.
        If Not _catalogosCargados Then
            MessageBox.Show("No se pudieron cargar los catálogos de la base de datos. " & _MensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        '---------------------------------------
        'Validamos que se haya especificado la carpeta
        '---------------------------------------

        If Not String.IsNullOrEmpty(Me.txtCarpetaXML.Text) Then
            ' The textbox value wins over anything the folder dialog stored earlier.
            Me.RutaDeCarpeta = Me.txtCarpetaXML.Text
            ' Only these two counters are reset at the start of a run. The progress bar compares
            ' its value with _contado_Total.
            _contado_Total = 0
            _contador_Malo = 0
            '---------------------------------------
            'Indicamos cuantos archivos se van a procesar
            '---------------------------------------
            Me.pgbProgreso.Maximum = Directory.GetFiles(Me.RutaDeCarpeta).Length

            '--------------------------------
            'Realizamos la carga de Archivos
            '--------------------------------
            For Each archivo In Directory.GetFiles(Me.RutaDeCarpeta)
                '--------------------------------
                'Validamos que solo se procesen los archivos XML
                '--------------------------------
                If String.Equals(Path.GetExtension(archivo), ".xml", StringComparison.OrdinalIgnoreCase) Then
                    '--------------------------------
                    'Cargamos el archivo XML para ser procesado
                    '--------------------------------
                    CargarArchivosXML(archivo)
                    ' Set after loading but before Importar, which reads it for
                    ' ObtenerClasificacion and ConvertirXMLtoString.
                    Me.RutaDeXML = archivo
                    '--------------------------------
                    'Validamos si el XML es cargado en el dataset
                    '--------------------------------
                    If xml.Tables.Count > 0 Then
                        '--------------------------------
                        'Se realiza la importación del XML
                        '--------------------------------
                        Importar()
                        '--------------------------------
                        'Limpiar el dataset
                        '--------------------------------
                        xml.Reset()
                        '--------------------------------
                        'Incrementamos el progress bar
                        '--------------------------------
                        Me.pgbProgreso.Value = Me.Contador
                    End If
                Else
                    ' Only files with the .xml extension, in any letter case, are imported. Every
                    ' other file in the folder raises one warning box. The progress
                    ' maximum counts every file in the folder, not just the XML ones.
                    MessageBox.Show("Por Favor introdusca un archivo XML valido", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            Next
            '--------------------------------
            'Guardamos los conceptos que se necesitan
            '--------------------------------
            Dim res As String = ""
            ' Reused below to hold the text of COUNT(*) results, not series names.
            Dim serie As String = ""
            ' The Using block disposes the connector after both catalogue passes, even if a query
            ' throws.
            Using conector As New clsConectorBD.clsConectorBD(Me.CadenaConexion, clsConectorBD.clsConectorBD.tipo_de_conexion.oleDB)
                ' Series are taken from every stored header, not just this run's, so any series
                ' already used by an invoice ends up in cat_series.
                res = "SELECT distinct cfdi_serie FROM top_cfd"
                Dim dt As DataTable = conector.consultar_tabla(res)
                For Each row As DataRow In dt.Rows
                    '---------------------------
                    'Consultamos la serie para validar si existe y si no la creamos
                    '---------------------------
                    serie = conector.ejecutar_escalar("SELECT COUNT(*) FROM cat_series WHERE ser_serie ='" + row(0).ToString.Replace("'", "''") + "'")
                    ' ejecutar_escalar returns the scalar as text. A count of "0" means the series
                    ' is missing.
                    If Integer.Parse(serie) = 0 Then
                        '---------------------------
                        'Creamos la nueva serie
                        '---------------------------
                        res = "INSERT INTO cat_series (ser_empresaID, ser_serie, ser_iniciofolio, ser_finfolio, ser_ultimofolio, ser_estatus) VALUES (" & _idEmpresa & ", '" & row(0).ToString.Replace("'", "''") & "', 1,10000,0,TRUE)"
                        ' A new series gets folios 1 to 10000, last folio 0 and active status,
                        ' under company _idEmpresa.
                        conector.ejecutar_escalar(res)
                    End If
                Next

                '---------------------------
                'INSERTAMOS EL REGIMEN FISCAL
                '---------------------------
                Dim indice_regimen As String
                ' Each regime is ensured in cat_RegimenFiscal, and then in rel_empresa_regimen for
                ' this company.
                For Each regimen In regimenes
                    indice_regimen = ""
                    ' Jet's UCASE on both sides makes the match case-insensitive, so "General de
                    ' Ley" finds a row stored as "GENERAL DE LEY". An empty result means no row
                    ' exists.
                    indice_regimen = conector.ejecutar_escalar("SELECT reg_ID FROM cat_RegimenFiscal WHERE ucase(reg_descripcion) = ucase('" & regimen.Replace("'", "''") & "')")
                    If indice_regimen = "" Then
                        res = "INSERT INTO cat_RegimenFiscal (reg_descripcion) VALUES('" & regimen.Replace("'", "''") & "')"
                        conector.ejecutar_escalar(res)
                        ' Reads the ID generated by the insert just above, so it must run before
                        ' any other insert on this connector.
                        indice_regimen = conector.ejecutar_escalar("SELECT @@IDENTITY")
                    End If
                    ' Same count-as-text pattern as for the series. The regime ID is numeric, so
                    ' it is placed in the SQL without quotes.
                    serie = conector.ejecutar_escalar("SELECT COUNT(*) FROM rel_empresa_regimen WHERE rel_empresaID= " & _idEmpresa & " AND rel_regimenID = " & indice_regimen)
                    If Integer.Parse(serie) = 0 Then
                        '---------------------------
                        'Relacionamos el regimen con la empresa
                        '---------------------------
                        res = "INSERT INTO rel_empresa_regimen VALUES(" & _idEmpresa & ", " & indice_regimen & ")"
                        ' The VALUES list has no column names, so it depends on the table's column
                        ' order: company, then regime.
                        conector.ejecutar_escalar(res)
                    End If
                Next
            End Using

            ' Contador holds the new invoices processed and _contador_Malo holds the duplicates
            ' and failed inserts, so the two do not add up to the number of files.
            MessageBox.Show("Se importaron: " & Me.Contador.ToString & " archivo(s) XML(s) a la base de datos y Hubó: " & _contador_Malo & vbLf & " Error(es) al insertar los XML(s)", "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Else
            ' Reached when the textbox is empty. The reset below still runs.
            MessageBox.Show("Por favor seleccione una carpeta válidad", "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
        '--------------------------------
        'Se reinician los valores al terminar
        '--------------------------------
        Me.pgbProgreso.Maximum = 0
        ' Only the progress bar and _Contador_Correcto are reset here. _contado_Total and
        ' _contador_Malo keep this run's totals until the next import starts.
        Me.pgbProgreso.Value = 0
        ' _Contador_Correcto is only reset here.
        _Contador_Correcto = 0

    End Sub


    ''' <summary>
    ''' Rutina que busca si el XML fue precargado....
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Importar()
        ' Adds a grid row up front. A duplicate writes its message into this row. A new invoice
        ' overwrites it with "Importando" and then adds a second row for the outcome.
        Me.dgvXML.Rows.Add()

        'Se crean las conexiones de bases de datos.
        Dim conector As New clsConectorBD.clsConectorBD(Me.CadenaConexion, clsConectorBD.clsConectorBD.tipo_de_conexion.oleDB)
        ' Cleared per file, so the outcome row below reflects only this invoice's errors.
        _MensajeDeError = ""

        'Variables que corresponden a un registro de la factura
        Dim renglonFactura As DataRow
        Dim sql As String = ""
        Dim serie As String = Nothing
        Dim folio As String = Nothing
        Dim idcfd As Decimal = 0
        'Descripción del producto
        Dim descripcion, uuid As String
        Dim estatus As Integer = 0
        Dim archivoxml As String = Nothing
        ' Filled from the version attribute by implicit conversion, so the text is parsed with the
        ' current culture's decimal separator.
        Dim version As Double = 0
        Dim empresa, fechaEmision As String
        ' Default value only. It is overwritten from the formaDePago attribute before it is used.
        Dim formaDePago As String = "Pago en una sola exhibición"
        Dim subTotal As Double = 0
        Dim descuento As Decimal, total As Double
        Dim tipoCambio As Double = 0
        Dim moneda As String = Nothing
        Dim tipoDeComprobante As String
        Dim metodoDePago As String = Nothing
        Dim LugarExpedicion As String = Nothing
        Dim rfc As String = Nothing

        'Variable que almacena el identificador de la tabla relacionada
        Dim idMetodoPago As Integer = 0
        Dim idTipoComprobante As Integer = 0
        Dim idClasificacion As Integer = 0
        Dim idMoneda As Integer = 0

        Dim idcliente As Integer = 0

        ' Declared outside the line loop, so these values persist from one line to the next. The
        ' retention amounts are the document totals and end up the same on every line.
        Dim IVART As Decimal = 0
        Dim ISRRT As Decimal = 0
        Dim IvaD As Decimal = 0
        Dim IepsD As Decimal = 0

        ' DataSet inference creates a column only for attributes present in the file, so optional
        ' attributes are checked first and default to "".
        If xml.Tables("Comprobante").Columns.Contains("serie") Then
            serie = xml.Tables("Comprobante").Rows(0)("serie").ToString
        Else
            serie = ""
        End If

        If xml.Tables("Comprobante").Columns.Contains("folio") Then
            folio = xml.Tables("Comprobante").Rows(0)("folio").ToString
        Else
            folio = ""
        End If

        uuid = ""
        ' An unstamped file has no TimbreFiscalDigital table, and its UUID stays "", which is also
        ' used in the duplicate check.
        If xml.Tables.Contains("TimbreFiscalDigital") Then
            uuid = xml.Tables("TimbreFiscalDigital").Rows(0)("UUID").ToString
        End If

        ' Regimes are gathered before the duplicate check, so files already in the database still
        ' contribute to regimenes. Column 0 of each row is the value collected.
        If xml.Tables.Contains("RegimenFiscal") Then
            For x As Integer = 0 To xml.Tables("RegimenFiscal").Rows.Count - 1
                If Not regimenes.Contains(xml.Tables("RegimenFiscal").Rows(x)(0).ToString) Then
                    regimenes.Add(xml.Tables("RegimenFiscal").Rows(x)(0).ToString)
                End If
            Next
        End If

        ' The duplicate key is serie, folio and UUID together. The same UUID with a different
        ' folio counts as a new invoice.
        Dim consultaFactura As String = "SELECT * FROM top_cfd where cfdi_serie='" & serie.Replace("'", "''") & "' AND cfdi_folio='" & folio.Replace("'", "''") & "' AND cfdi_uuid='" & uuid.Replace("'", "''") & "'"
        ' The check below treats an empty owning table as "not found", so obtener_renglon is
        ' expected to return a row from an empty table rather than Nothing.
        renglonFactura = conector.obtener_renglon(consultaFactura)
        '---------------------------------------
        'Si no se encuentra el renglón se inserta de lo contrario no
        '---------------------------------------
        If renglonFactura.Table.Rows.Count = 0 Then
            ' Lets the form repaint between files, since the whole import runs on the UI thread.
            Application.DoEvents()
            ' Column 0 holds the status icon, column 1 a flag, column 2 the running count and
            ' column 3 the message.
            Me.dgvXML.Rows(Me.dgvXML.Rows.Count - 1).Cells(0).Value = My.Resources.Aceptar
            Me.dgvXML.Rows(Me.dgvXML.Rows.Count - 1).Cells(1).Value = 1
            Me.dgvXML.Rows(Me.dgvXML.Rows.Count - 1).Cells(2).Value = Me.Contador
            Me.dgvXML.Rows(Me.dgvXML.Rows.Count - 1).Cells(3).Value = "Importando Folio: " & folio & " y Serie: " & serie
            Me.dgvXML.Update()
            ' These attributes are read without a column check, unlike serie, folio and descuento,
            ' so the file must carry them.
            version = xml.Tables("Comprobante").Rows(0)("version")
            empresa = xml.Tables("Emisor").Rows(0)("nombre").ToString
            fechaEmision = xml.Tables("Comprobante").Rows(0)("fecha").ToString
            formaDePago = xml.Tables("Comprobante").Rows(0)("formaDePago").ToString
            subTotal = xml.Tables("Comprobante").Rows(0)("subTotal")
            ' The column can exist because another element carries the same attribute name while
            ' this row's value is null, so DBNull is treated as no discount.
            If xml.Tables("Comprobante").Columns.Contains("descuento") Then
                If Convert.IsDBNull(xml.Tables("Comprobante").Rows(0)("descuento")) Then
                    descuento = 0

                Else

                    descuento = xml.Tables("Comprobante").Rows(0)("descuento")
                End If

            Else
                descuento = 0
            End If

            ' With no TipoCambio attribute the exchange rate defaults to 1.
            If xml.Tables("Comprobante").Columns.Contains("TipoCambio") Then
                tipoCambio = xml.Tables("Comprobante").Rows(0)("TipoCambio")
            Else
                tipoCambio = 1
            End If

            ' A separate raw connection is used because the header and line inserts need
            ' parameters. It is opened only around each execution.
            Dim CnxBD As New OleDb.OleDbConnection(Me.CadenaConexion)
            Dim cmd As New OleDb.OleDbCommand("", CnxBD)

            total = xml.Tables("Comprobante").Rows(0)("total")
            moneda = xml.Tables("Comprobante").Rows(0)("Moneda").ToString
            tipoDeComprobante = xml.Tables("Comprobante").Rows(0)("tipoDeComprobante").ToString
            metodoDePago = xml.Tables("Comprobante").Rows(0)("metodoDePago").ToString
            LugarExpedicion = xml.Tables("Comprobante").Rows(0)("LugarExpedicion").ToString
            ' The receiver RFC selects or creates the client. The issuer RFC is used only for the
            ' status query.
            rfc = xml.Tables("Receptor").Rows(0)("rfc").ToString

            '--------------------------------
            'Insertamos la cabecera del documento
            '--------------------------------

            'metodo de pago
            idMetodoPago = ObtenerMetodoDePago(metodoDePago)

            'tipo de comprobante
            idTipoComprobante = ObtenerTipoComprobante(tipoDeComprobante)

            'clasificacionid
            idClasificacion = ObtenerClasificacion(RutaDeXML)

            'moneda
            idMoneda = ObteneridMoneda(moneda)

            'Contenido del XML
            archivoxml = ConvertirXMLtoString(Me.RutaDeXML)

            'cliente
            idcliente = ObteneridCliente(rfc)
            ' The total is formatted with 10 integer and 6 decimal digits for the status query.
            ' For example, 1160.5 becomes "0000001160.500000".
            Dim _cadenastring = AgregarCeros(total, 10, 6)
            ' 1 for Vigente, 0 for Cancelado, and -1 for any other answer or a failed call. The
            ' result is stored as cfdi_estatus.
            estatus = Consulta(xml.Tables("Emisor").Rows(0)("rfc").ToString, xml.Tables("Receptor").Rows(0)("rfc").ToString, _cadenastring, uuid)

            Try
                'SQL para insertar en la tabla del documento
                sql = "INSERT INTO top_cfd(" & _
                "cfdi_serie,cfdi_folio,cfdi_fecha,cfdi_condicionID,cfdi_subtotal," & _
                "cfdi_descuento,cfdi_motivodescuento,cfdi_total,cfdi_metodopagoID," & _
                "cfdi_tipocomprobanteID,cfdi_estatus,cfdi_clasificacionID," & _
                "cfdi_observacion,cfdi_version,cfdi_tipocambio,cfdi_formadepago," & _
                "cfdi_monedaID,cfdi_archivoxml,cfdi_uuid," & _
                "cfdi_clienteID,cfdi_empresaID,cfdi_usuarioID,cfdi_bancoID)" & _
                "VALUES(@cfdi_serie,@cfdi_folio,@cfdi_fecha,@condicionID,@cfdi_subtotal," & _
                "@cfdi_descuento,@cfdi_motivodescuento,@cfdi_total,@cfdi_metodopagoID," & _
                "@cfdi_tipocomprobanteID,@cfdi_estatus,@cfdi_clasificacionID," & _
                "@cfdi_observacion,@cfdi_version,@cfdi_tipocambio,@cfdi_formadepago," & _
                "@cfdi_monedaID,@cfdi_archivoxml,@cfdi_uuid," & _
                "@cfdi_clienteID,@cfdi_empresaID,@cfdi_usuarioID,@cfdi_bancoID)"

                ' OLE DB binds parameters by position, not by name, so the order of the
                ' Parameters.Add calls must match the order of the placeholders in the VALUES
                ' list.
                cmd.CommandText = sql
                cmd.Parameters.Add("@cfdi_serie", OleDbType.VarChar).Value = serie
                cmd.Parameters.Add("@cfdi_folio", OleDbType.VarChar).Value = folio
                ' The date is stored as the attribute's text, with no parsing.
                cmd.Parameters.Add("@cfdi_fecha", OleDbType.VarChar).Value = fechaEmision
                ' Condition, user and bank IDs are fixed at 1 for every imported header.
                cmd.Parameters.Add("@condicionID", OleDbType.Integer).Value = 1
                cmd.Parameters.Add("@cfdi_subtotal", OleDbType.Double).Value = subTotal
                cmd.Parameters.Add("@cfdi_descuento", OleDbType.Double).Value = descuento
                cmd.Parameters.Add("@cfdi_motivodescuento", OleDbType.VarChar).Value = ""
                cmd.Parameters.Add("@cfdi_total", OleDbType.Double).Value = total
                cmd.Parameters.Add("@cfdi_metodopagoID", OleDbType.Integer).Value = idMetodoPago
                cmd.Parameters.Add("@cfdi_tipocomprobanteID", OleDbType.Integer).Value = idTipoComprobante
                cmd.Parameters.Add("@cfdi_estatus", OleDbType.Integer).Value = estatus
                cmd.Parameters.Add("@cfdi_clasificacionID", OleDbType.Integer).Value = idClasificacion
                cmd.Parameters.Add("@cfdi_observacion", OleDbType.VarChar).Value = ""
                cmd.Parameters.Add("@cfdi_version", OleDbType.Double).Value = version
                cmd.Parameters.Add("@cfdi_tipocambio", OleDbType.Double).Value = tipoCambio
                cmd.Parameters.Add("@cfdi_formadepago", OleDbType.VarChar).Value = formaDePago
                cmd.Parameters.Add("@cfdi_monedaID", OleDbType.Integer).Value = idMoneda
                ' LongVarWChar carries the whole XML text, which can be far longer than a VarChar
                ' parameter holds.
                cmd.Parameters.Add("@cfdi_archivoxml", OleDbType.LongVarWChar).Value = archivoxml
                cmd.Parameters.Add("@cfdi_uuid", OleDbType.VarChar).Value = uuid
                cmd.Parameters.Add("@cfdi_clienteID", OleDbType.Integer).Value = idcliente
                cmd.Parameters.Add("@cfdi_empresaID", OleDbType.Integer).Value = _idEmpresa
                cmd.Parameters.Add("@cfdi_usuarioID", OleDbType.Integer).Value = 1
                cmd.Parameters.Add("@cfdi_bancoID", OleDbType.Integer).Value = 1

                ' The identity has to be read on the same open connection right after the insert,
                ' before Close, or @@IDENTITY would not return this header's ID.
                CnxBD.Open()
                cmd.ExecuteNonQuery()
                cmd.CommandText = "SELECT @@IDENTITY"
                idcfd = cmd.ExecuteScalar
                ' Dropped here because each line builds its own command on the same connection.
                cmd = Nothing
                CnxBD.Close()
            Catch ex As Exception
                ' If the header insert fails, idcfd stays 0 and the line loop below stores no
                ' lines.
                _contador_Malo += 1
                ' Keeps the header error so that the outcome row shows it along with the series
                ' and folio.
                _MensajeDeError = ex.Message
                CnxBD.Close()
            End Try

            '--------------------------------
            'Insertamos el detalle del documento
            '--------------------------------
            For i As Integer = 0 To xml.Tables("Concepto").Rows.Count - 1
                ' With no header ID, the loop exits on its first pass and no line is stored.
                If idcfd = 0 Then Exit For

                ' Object-to-Decimal conversion of the attribute text, using the current culture.
                Dim CantidadXML As Decimal = xml.Tables("Concepto").Rows(i)("cantidad")
                Dim PartidaXML As String = xml.Tables("Concepto").Rows(i)("unidad").ToString
                descripcion = xml.Tables("Concepto").Rows(i)("descripcion").ToString
                Dim preciounitario As Decimal = xml.Tables("Concepto").Rows(i)("valorUnitario")
                Dim importe As Decimal = xml.Tables("Concepto").Rows(i)("importe")

                ' The product is matched by description and created from this XML when missing.
                ' Otherwise the generic product is used.
                Dim productoID As Decimal = ObteneridProducto(descripcion)


                ' Retencion and Traslado are the document-wide tables, not per-line ones. Every
                ' line gets the same retention values, while transferred tax amounts are split by
                ' each line's share of the subtotal. When several rows share a tax, the last row wins.
                If Not xml.Tables("Retencion") Is Nothing Then
                    Dim tabla As DataTable = xml.Tables("Retencion")
                    For j As Integer = 0 To tabla.Rows.Count - 1
                        If tabla.Rows(j)("impuesto").ToString = "IVA" Then
                            ' A later IVA row overwrites an earlier one, so only the last retained
                            ' IVA amount is used.
                            IVART = tabla.Rows(j)("importe")
                        ElseIf tabla.Rows(j)("impuesto").ToString = "ISR" Then
                            ISRRT = tabla.Rows(j)("importe")
                        End If
                    Next
                End If

                ' The rates are reset for each line, but IvaD and IepsD are declared outside the
                ' loop and keep their values whenever no matching Traslado row recomputes them.
                Dim IVAX As Decimal = 0
                Dim IepsX As Decimal = 0
                If Not xml.Tables("Traslado") Is Nothing Then
                    Dim tabla As DataTable = xml.Tables("Traslado")
                    For j As Integer = 0 To tabla.Rows.Count - 1
                        If tabla.Rows(j)("impuesto").ToString = "IVA" Then
                            IVAX = tabla.Rows(j)("tasa")
                            ' The document's IVA amount is prorated by the line amount. With IVA
                            ' 160, subtotal 1000 and line amount 250, the line gets 160 * 250 /
                            ' 1000 = 40. A zero subtotal gives 0.
                            IvaD = If(subTotal <> 0, Convert.ToDecimal(tabla.Rows(j)("importe")) * importe / Convert.ToDecimal(subTotal), 0D)
                        ElseIf tabla.Rows(j)("impuesto").ToString = "IEPS" Then
                            IepsX = tabla.Rows(j)("tasa")
                            ' Same proration for IEPS. For example, IEPS 80 with subtotal 1000 and
                            ' a line of 500 gives 40.
                            IepsD = If(subTotal <> 0, Convert.ToDecimal(tabla.Rows(j)("importe")) * importe / Convert.ToDecimal(subTotal), 0D)
                        End If
                    Next
                End If

                Try
                    ''--------------------------------
                    ''SQL para insertar en la tabla del documento
                    ''--------------------------------
                    sql = "INSERT INTO top_conceptos(" & _
                    "det_cfdiID,det_productoID,det_cantidad," & _
                    "det_valorunitario,det_importe,det_descuento," & _
                    "det_tasaiva,det_importeiva," & _
                    "det_tasaieps,det_importeieps," & _
                    "det_tasaivaret,det_importeivaret," & _
                    "det_costo)" & _
                    "VALUES(" & _
                    "@det_cfdiID,@det_productoID,@det_cantidad," & _
                    "@det_valorunitario,@det_importe,@det_descuento," & _
                    "@det_tasaiva,@det_importeiva," & _
                    "@det_tasaieps,@det_importeieps," & _
                    "@det_tasaivaret,@det_importeivaret," & _
                    "@det_costo)"

                    ' A fresh command for each line, so earlier parameters do not pile up. It
                    ' shares CnxBD with the header insert.
                    cmd = New OleDb.OleDbCommand("", CnxBD)
                    cmd.CommandText = sql
                    cmd.Parameters.Add("@det_cfdiID", OleDbType.Numeric).Value = idcfd
                    cmd.Parameters.Add("@det_productoID", OleDbType.Numeric).Value = productoID
                    cmd.Parameters.Add("@det_cantidad", OleDbType.Numeric).Value = CantidadXML
                    cmd.Parameters.Add("@det_valorunitario", OleDbType.Currency).Value = preciounitario
                    cmd.Parameters.Add("@det_importe", OleDbType.Currency).Value = importe
                    ' The whole document's discount is written on every line, not split among
                    ' them.
                    cmd.Parameters.Add("@det_descuento", OleDbType.Currency).Value = descuento
                    cmd.Parameters.Add("@det_tasaiva", OleDbType.Numeric).Value = IVAX
                    cmd.Parameters.Add("@det_importeiva", OleDbType.Currency).Value = IvaD
                    cmd.Parameters.Add("@det_tasaieps", OleDbType.Numeric).Value = IepsX
                    cmd.Parameters.Add("@det_importeieps", OleDbType.Currency).Value = IepsD
                    ' The retention rate is always stored as 0, while its amount is the document's
                    ' retained IVA.
                    cmd.Parameters.Add("@det_tasaivaret", OleDbType.Numeric).Value = 0
                    cmd.Parameters.Add("@det_importeivaret", OleDbType.Currency).Value = IVART
                    cmd.Parameters.Add("@det_costo", OleDbType.Currency).Value = 0
                    ' The connection is opened and closed around each line, so one failed line
                    ' does not block the next.
                    CnxBD.Open()
                    cmd.ExecuteNonQuery()
                    CnxBD.Close()
                Catch ex As Exception
                    ' Each failed line adds its own failure, so an invoice with three bad lines
                    ' adds three.
                    _contador_Malo += 1
                    _MensajeDeError = ex.Message
                    CnxBD.Close()
                End Try
            Next
            ' Any message set during lookups or inserts marks the file as an error, even when the
            ' header and lines were stored using fallback IDs.
            If _MensajeDeError <> "" Then
                '------------------------------------
                'Se agrega el renglon correspondiente a la inserccion del XML
                '------------------------------------
                Me.dgvXML.Rows.Add()
                Application.DoEvents()
                Me.dgvXML.Rows(Me.dgvXML.Rows.Count - 1).Cells(0).Value = My.Resources.Cancelar
                Me.dgvXML.Rows(Me.dgvXML.Rows.Count - 1).Cells(1).Value = 1
                ' Shows the count before this invoice is added, so the first file reads 0.
                Me.dgvXML.Rows(Me.dgvXML.Rows.Count - 1).Cells(2).Value = _contado_Total
                Me.dgvXML.Rows(Me.dgvXML.Rows.Count - 1).Cells(3).Value = _MensajeDeError + "Serie: " + serie + " Folio: " + folio
            Else
                Me.dgvXML.Rows.Add()
                Application.DoEvents()
                Me.dgvXML.Rows(Me.dgvXML.Rows.Count - 1).Cells(0).Value = My.Resources.Aceptar
                Me.dgvXML.Rows(Me.dgvXML.Rows.Count - 1).Cells(1).Value = 0
                Me.dgvXML.Rows(Me.dgvXML.Rows.Count - 1).Cells(2).Value = _contado_Total
                Me.dgvXML.Rows(Me.dgvXML.Rows.Count - 1).Cells(3).Value = "Inserccion Correcta de Serie: " + serie + " Folio: " + folio
            End If
            ' Counted even when inserts failed, so the progress bar advances for every new
            ' invoice.
            _contado_Total += 1
        Else
            ' Duplicates count as failures and leave _contado_Total unchanged, so the progress bar
            ' does not advance for them.
            _contador_Malo += 1
            Me.dgvXML.Rows(Me.dgvXML.Rows.Count - 1).Cells(0).Value = My.Resources.Cancelar
            Me.dgvXML.Rows(Me.dgvXML.Rows.Count - 1).Cells(1).Value = 0
            Me.dgvXML.Rows(Me.dgvXML.Rows.Count - 1).Cells(2).Value = _contado_Total
            Me.dgvXML.Rows(Me.dgvXML.Rows.Count - 1).Cells(3).Value = "Esta factura ya existe en la base de datos."
        End If
    End Sub

    ''' <summary>
    ''' Called only when the cache lacks the description. It inserts the method with numoblig 1 and
    ''' status 1, reloads the cache and returns the new row's ID. If the database already has the
    ''' description, it returns 0.
    ''' </summary>
    Private Function InsertaMetodoDePago(ByVal Tipo As String) As Integer
        Try
            Dim idMetodo As Integer = 0
            Dim dt As DataTable
            Dim conector As New clsConectorBD.clsConectorBD(Me.CadenaConexion, clsConectorBD.clsConectorBD.tipo_de_conexion.oleDB)
            Dim sql As String = Nothing
            Dim sentencia As String = Nothing
            Dim filasEncontradas() As DataRow = Nothing

            '-----------------------------
            'Verificamos que exista el metodo de pago
            '-----------------------------
            sql = "SELECT * FROM cat_metodopago WHERE met_descripcion='" & Tipo.Replace("'", "''") & "'"
            dt = Nothing
            dt = conector.consultar_tabla(sql)

            '-----------------------------
            'Validamos que el metodo de pago se encuentre 
            '-----------------------------
            If dt.Rows.Count = 0 Then
                sentencia = "INSERT INTO cat_metodopago(met_descripcion,met_numoblig,met_estatus) VALUES('" & Tipo.Replace("'", "''") & "',1,1)"
                conector.ejecuta_sentencia(sentencia)

                '-----------------------------
                'Volvemos a cargar la tabla ya que hay un elemento nuevo
                '-----------------------------
                If String.IsNullOrEmpty(conector.mensaje_de_error) Then
                    _dtmetoPago.Clear()
                    _dtmetoPago = conector.consultar_tabla("SELECT * FROM cat_metodopago")
                    ' Reads the ID back from the reloaded cache. The first matching row wins.
                    filasEncontradas = _dtmetoPago.Select("met_descripcion='" & Tipo & "'")
                    '-----------------------------
                    'Recuperamos el id de la tabla
                    '-----------------------------
                    idMetodo = Convert.ToInt32(filasEncontradas(0).ItemArray(0))

                End If
            End If
            conector.Dispose()
            Return idMetodo

        Catch ex As Exception
            _MensajeDeError = ex.Message
            ' Nothing converts to 0 for an Integer result, so callers see 0 on failure.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Resolves a payment method ID from the cache, creating the method in the database when the
    ''' cache has no match.
    ''' </summary>
    Private Function ObtenerMetodoDePago(ByVal Metodo As String) As Integer

        Dim idmetodo As Integer = 0
        Dim filasEncontradas() As DataRow = Nothing
        Try
            ' DataTable.Select compares strings case-insensitively by default, so "efectivo"
            ' matches a row stored as "EFECTIVO".
            filasEncontradas = _dtmetoPago.Select("met_descripcion='" & Metodo & "'")
            If filasEncontradas.Length > 0 Then
                idmetodo = Convert.ToInt32(filasEncontradas(0).ItemArray(0))
            Else
                idmetodo = InsertaMetodoDePago(Metodo)
            End If
        Catch ex As Exception
            ' Setting the message marks this file's grid row as an error, and the header gets
            ' payment method ID 0.
            _MensajeDeError = "El método de pago: " + Metodo + " no exite en la base de datos, por favor de verificar este tipo de pago."
        End Try
        Return idmetodo
    End Function

    ''' <summary>
    ''' Funcion que obtiene el id del tipo de comprobante
    ''' </summary>
    ''' <param name="tipo"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ObtenerTipoComprobante(ByVal tipo As String) As Integer
        Dim idtipocomprobante As Integer = 0
        Dim filasEncontradas() As DataRow = Nothing
        Try

            ' No row is inserted for an unknown type. Indexing the empty result throws, the error
            ' is recorded and the ID stays 0.
            filasEncontradas = _dtTipoComprobante.Select("tpc_descripcion='" & tipo & "'")
            idtipocomprobante = Convert.ToInt32(filasEncontradas(0).ItemArray(0))
        Catch ex As Exception
            _MensajeDeError = "El tipo de comprobante: " + tipo + " no existe en la base de datos"
        End Try

        Return idtipocomprobante
    End Function

    ''' <summary>
    ''' Funcio que obtiene el id de la clasificacion
    ''' </summary>
    ''' <param name="xml"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ObtenerClasificacion(ByVal xml As String) As Integer

        ' Classification 1 is the default when none of the text checks below match.
        Dim idclasificacion As Integer = 0

        Const CLAS_FACTURA_RETENCIONES As Integer = 4
        Const CLAS_FACTURA_TERCEROS As Integer = 2
        Const CLAS_PAGO_DE_DERECHOS As Integer = 6

        'todo esto es requerido para convertir el XML a string
        idclasificacion = 1

        Dim ArchivoXML As String
        ' Re-reads the file as raw text, so the checks depend on the exact quoting, letter case
        ' and "cfdi:" prefix used in the file.
        ArchivoXML = ConvertirXMLtoString(xml)
        ' Because And binds tighter than Or, this matches whenever the text contains
        ' impuesto="ISR", whether that attribute is on a retention or a transfer.
        If ArchivoXML.IndexOf("impuesto=""ISR""") <> -1 Or ArchivoXML.IndexOf("impuesto=""ISR""") <> -1 And ArchivoXML.IndexOf("cfdi:Retencion impuesto=""IVA""") <> -1 Then
            'Factura con retencion
            idclasificacion = CLAS_FACTURA_RETENCIONES
            Return idclasificacion
        End If

        ' The first matching check returns. An ISR invoice with a property account therefore still
        ' gets 4, not 6.
        If ArchivoXML.IndexOf("cfdi:CuentaPredial") <> -1 Then
            'Pago de derechos
            idclasificacion = CLAS_PAGO_DE_DERECHOS
            Return idclasificacion
        End If

        ' Checked before the plain egreso test, so an egreso carrying a nomina element gets 7
        ' instead of 2.
        If ArchivoXML.IndexOf("tipoDeComprobante=""egreso""") <> -1 And ArchivoXML.IndexOf("<nomina:Nomina") <> -1 Then
            idclasificacion = 7
            Return idclasificacion
        End If

        ' IndexOf here compares case-sensitively, so tipoDeComprobante="Egreso" would fall through
        ' to the later checks.
        If ArchivoXML.IndexOf("tipoDeComprobante=""egreso""") <> -1 Then
            'devoluciones y bonificaciones
            idclasificacion = CLAS_FACTURA_TERCEROS
            Return idclasificacion
        End If

        ' Traslado documents get 5. Ingreso documents without the earlier markers keep 1.
        If ArchivoXML.IndexOf("tipoDeComprobante=""traslado""") <> -1 Then
            idclasificacion = 5
            Return idclasificacion
        End If

        Return idclasificacion
    End Function

    ''' <summary>
    ''' "MXN" maps to 1 without consulting the cache. Any other currency uses its cached ID, falls
    ''' back to 1 when it is unknown, and gets 0 only if the filter throws.
    ''' </summary>
    Private Function ObteneridMoneda(ByVal moneda As String) As Integer
        Dim idmoneda As Integer = 0
        ''en el catalago de la empresa la tabla cat_monedas esta vacia
        idmoneda = 0
        Dim filasEncontradas() As DataRow = Nothing

        If moneda = "MXN" Then
            idmoneda = 1
        Else

            Try
                filasEncontradas = _dtMoneda.Select("mon_descripcion='" & moneda & "'")
                If filasEncontradas.Length > 0 Then
                    idmoneda = Convert.ToInt32(filasEncontradas(0).ItemArray(0))
                Else
                    idmoneda = 1
                End If
            Catch ex As Exception
                _MensajeDeError = "El tipo de Moneda especificada: " + moneda + " no existe "
            End Try
        End If
        Return idmoneda
    End Function

    ''' <summary>
    ''' Finds the client by RFC in the cache. An unknown RFC creates the client from this XML's
    ''' Receptor and Domicilio tables.
    ''' </summary>
    Private Function ObteneridCliente(ByVal rfc As String) As Integer
        '---------------------------------------
        'Intentamos recuperar el id del Cliente
        '---------------------------------------
        Dim idcliente As Integer = 0
        Dim filasEncontradas() As DataRow = Nothing
        Try
            filasEncontradas = _dtclientes.Select("cli_rfc='" & rfc & "'")
            If filasEncontradas.Length > 0 Then
                idcliente = Convert.ToInt32(filasEncontradas(0).ItemArray(0))
            Else
                '---------------------------------------
                'Intentamos crear el cliente si no lo encontramos
                '---------------------------------------
                idcliente = InsertaCliente(m_Xml.Tables("Receptor"), m_Xml.Tables("Domicilio"))
            End If
        Catch ex As Exception
            ' Also reached when the filter itself throws. InsertaCliente handles its own errors
            ' and returns 0.
            _MensajeDeError = "El RFC: " + rfc + "No se encuentra en la base de datos"

        End Try

        Return idcliente

    End Function

    ''' <summary>
    ''' Unknown units map to 1. Only an exception in the filter leaves 0.
    ''' </summary>
    Private Function ObteneridUnidaMedida(ByVal unidad As String) As Integer
        Dim idUnidad As Integer = 0
        ''en el catalago de la empresa la tabla cat_unidadmedida esta vacia
        idUnidad = 0
        Dim filasEncontradas() As DataRow = Nothing
        Try
            filasEncontradas = _dtUnidadMedida.Select("um_descripcion='" & unidad & "'")
            If filasEncontradas.Length > 0 Then
                idUnidad = Convert.ToInt32(filasEncontradas(0).ItemArray(0))
            Else
                idUnidad = 1
            End If
        Catch ex As Exception
            _MensajeDeError = "Esta Unidad no existe en el catálogo de datos"

        End Try
        Return idUnidad
    End Function

    ''' <summary>
    ''' Funcion que inserta un producto en el catalogo de productos
    ''' </summary>
    ''' <param name="Concepto"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function InsertarProducto(ByVal Concepto As DataTable) As Integer
        ' Creates a product from the first row of the Concepto table it is given. It returns 0
        ' on failure, and ObteneridProducto then uses PRODUCTO GENÉRICO.
        Try
            Dim idProducto As Integer = 0
            Dim dt As DataTable
            Dim conector As New clsConectorBD.clsConectorBD(Me.CadenaConexion, clsConectorBD.clsConectorBD.tipo_de_conexion.oleDB)
            Dim sql As String = Nothing
            Dim sentencia As String = Nothing
            Dim filasEncontradas() As DataRow = Nothing
            Dim descripcion As String = Nothing
            Dim codigo As String = Nothing
            Dim costo As Double = 0
            Dim precio As Double = 0
            Dim unidadId As Integer = 0
            Dim tipoid As Integer = 0
            ' Only row 0 is read. ObteneridProducto passes a one-row clone holding the matching
            ' line.
            descripcion = Concepto.Rows(0)("descripcion").ToString
            codigo = Concepto.Rows(0)("noIdentificacion").ToString
            dt = Nothing
            ' An existing product is detected by code, not by description. A known code returns
            ' its ID without inserting.
            dt = conector.consultar_tabla("Select * From cat_productos where prod_codigo='" + codigo.Replace("'", "''") + "'")
            If dt.Rows.Count = 0 Then
                ' The unit text is resolved through the unit cache. An unknown unit becomes ID 1.
                unidadId = ObteneridUnidaMedida(Concepto.Rows(0)("unidad").ToString)
                tipoid = 1
                costo = Convert.ToDouble(Concepto.Rows(0)("valorUnitario"))
                precio = Convert.ToDouble(Concepto.Rows(0)("importe"))
                ' The cost is the given line's unit value and the price is the given line's
                ' amount. The numbers are concatenated into the SQL, so their text form depends on
                ' the current culture.
                sentencia = "INSERT INTO cat_productos(prod_codigo,prod_descripcion,prod_costo,prod_utilidad,prod_precio,prod_tipoID,prod_proveedorID,prod_unidadID)VALUES('" + codigo.Replace("'", "''") + "','" + descripcion.Replace("'", "''") + "'," & costo & ",1," & precio & "," & tipoid & ",1," & unidadId & ")"
                conector.ejecuta_sentencia(sentencia)
                If String.IsNullOrEmpty(conector.mensaje_de_error) Then
                    _dtProducto.Clear()
                    _dtProducto = conector.consultar_tabla("SELECT * FROM cat_productos")
                    ' The new ID is taken from the first cached row with this description, so an
                    ' older product sharing the description would be returned instead.
                    filasEncontradas = _dtProducto.Select("prod_descripcion='" & descripcion.Replace("'", "''") & "'")
                    idProducto = Convert.ToInt32(filasEncontradas(0).ItemArray(0))
                Else
                    ' Shows a modal box in the middle of the import and returns 0, which sends the
                    ' caller to the generic product.
                    MessageBox.Show("No se puede insertar el producto a la tabla, el error: " + conector.mensaje_de_error, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Else
                ' Filters the query result already fetched by code. Its first row is the existing
                ' product.
                filasEncontradas = dt.Select("prod_codigo='" + codigo + "'")
                idProducto = Convert.ToInt32(filasEncontradas(0).ItemArray(0))
            End If
            ' Released before returning. The exception path below skips this call.
            conector.Dispose()

            Return idProducto

        Catch ex As Exception
            _MensajeDeError = ex.Message
            ' Nothing becomes 0 for an Integer result, which the caller treats as "use the generic
            ' product".
            Return Nothing
        End Try
    End Function

    Private Function ObteneridProducto(ByVal descripcion As String) As Integer
        Dim idproducto As Integer = 0
        idproducto = 0
        ' Apostrophes are stripped so the Select filter stays valid. "O'Brien" is looked up as
        ' "OBrien" and will not match a product stored with the apostrophe.
        descripcion = descripcion.Replace("'", "")

        Dim filasEncontradas() As DataRow = Nothing

        Try
            ' The match is on the full description, compared case-insensitively by
            ' DataTable.Select.
            filasEncontradas = _dtProducto.Select("prod_descripcion='" & descripcion & "'")
            If filasEncontradas.Length > 0 Then
                idproducto = Convert.ToInt32(filasEncontradas(0).ItemArray(0))
            Else

                ' Without a noIdentificacion column there is no product code, so no product is
                ' created and the generic one is used.
                If m_Xml.Tables("Concepto").Columns.Contains("noIdentificacion") Then
                    ' Clone copies only the schema. The loop then imports the first line whose
                    ' quote-stripped description matches.
                    Dim conceptoLinea As DataTable = m_Xml.Tables("Concepto").Clone()
                    For Each fila As DataRow In m_Xml.Tables("Concepto").Rows
                        If fila("descripcion").ToString.Replace("'", "") = descripcion Then
                            conceptoLinea.ImportRow(fila)
                            Exit For
                        End If
                    Next
                    ' Receives an empty table if no line matched. That makes InsertarProducto
                    ' throw and return 0.
                    idproducto = InsertarProducto(conceptoLinea)
                    If idproducto = 0 Then
                        ' cargaDatos ensures this generic row exists, so the fallback normally
                        ' finds it.
                        filasEncontradas = _dtProducto.Select("prod_descripcion='PRODUCTO GENÉRICO'")
                        idproducto = Convert.ToInt32(filasEncontradas(0).ItemArray(0))
                    End If
                Else
                    filasEncontradas = _dtProducto.Select("prod_descripcion='PRODUCTO GENÉRICO'")
                    idproducto = Convert.ToInt32(filasEncontradas(0).ItemArray(0))
                End If
            End If
        Catch ex As Exception
            _MensajeDeError = "El Producto " + descripcion + "no existe en la tabla temporal"
        End Try

        Return idproducto

    End Function

    ''' <summary>
    ''' Creates a client from the first rows of the Receptor and Domicilio tables, with a new
    ''' sequential code, and returns its ID. It returns 0 on any failure.
    ''' </summary>
    Private Function InsertaCliente(ByVal Receptor As DataTable, ByVal Domicilio As DataTable) As Integer

        Try
            '-----------------------------
            'Se crea la conexión
            '-----------------------------
            Dim newId As Integer = 0
            ' Address fields missing from Domicilio become "". A file with no Domicilio table
            ' makes Domicilio Nothing, and the first check throws.
            Dim Codigo_SQL As String
            Dim UltimoId As Integer
            Dim conector As New clsConectorBD.clsConectorBD(Me.CadenaConexion, clsConectorBD.clsConectorBD.tipo_de_conexion.oleDB)
            '-----------------------------
            'Datos del receptor
            '-----------------------------
            Dim rfc As String = Receptor.Rows(0)("rfc").ToString
            Dim razonsocial As String = Receptor.Rows(0)("nombre").ToString
            Dim calle As String = Nothing
            Dim colonia As String = Nothing
            Dim municipio As String = Nothing
            Dim estado As String = Nothing
            Dim pais As String = Nothing
            Dim codigoPostal As String = Nothing
            '-----------------------------
            'Datos del domicilio
            '-----------------------------
            If Domicilio.Columns.Contains("calle") Then
                calle = Domicilio.Rows(0)("calle").ToString
            Else
                calle = ""
            End If

            If Domicilio.Columns.Contains("colonia") Then
                colonia = Domicilio.Rows(0)("colonia").ToString
            Else
                colonia = ""
            End If

            If Domicilio.Columns.Contains("municipio") Then
                municipio = Domicilio.Rows(0)("municipio").ToString
            Else
                municipio = ""
            End If

            If Domicilio.Columns.Contains("estado") Then
                estado = Domicilio.Rows(0)("estado").ToString
            Else
                estado = ""
            End If

            If Domicilio.Columns.Contains("pais") Then
                pais = Domicilio.Rows(0)("pais").ToString
            Else
                pais = ""
            End If

            If Domicilio.Columns.Contains("codigoPostal") Then
                codigoPostal = Domicilio.Rows(0)("codigoPostal").ToString
            Else
                codigoPostal = ""
            End If

            '-----------------------------
            'Recuperamos el último codigo en la tabla
            '-----------------------------
            Codigo_SQL = "SELECT MAX(VAL(cli_codigo)) AS Codigo From cat_clientes;"
            ' VAL turns the text codes into numbers, so the highest numeric code wins. Non-numeric
            ' codes count as 0.
            Dim dr As DataRow = conector.obtener_renglon(Codigo_SQL)
            'El ID a asignar no puede ser nulo
            If Convert.IsDBNull(dr.ItemArray(0)) Then
                UltimoId = 0
            Else
                UltimoId = Convert.ToInt32(dr.ItemArray(0))
            End If
            ' The code is the maximum plus one, padded to five digits. After "00042" comes
            ' "00043", and past 99999 the code simply gets longer.
            Dim sql As String = "INSERT INTO cat_clientes(cli_codigo,cli_tipopersonaID,cli_razonsocial,cli_rfc,cli_calle,cli_colonia,cli_municipio,cli_estado,cli_pais,cli_CP,cli_metodopagoID,cli_correo)" & _
                "VALUES('" + (UltimoId + 1).ToString("00000") & "',1,'" + razonsocial.Replace("'", "''") + "','" + rfc.Replace("'", "''") + "','" + calle.Replace("'", "''") + "','" + colonia.Replace("'", "''") + "','" + municipio.Replace("'", "''") + "','" + estado.Replace("'", "''") + "','" + pais.Replace("'", "''") + "','" + codigoPostal.Replace("'", "''") + "',1,'.'); "

            '-----------------------------
            'Inserta el Cliente
            '-----------------------------
            conector.ejecuta_sentencia(sql)

            '-----------------------------
            'Verificamos que se haya insertado el cliente para enviar el mensaje correspondiente
            '-----------------------------
            If String.IsNullOrEmpty(conector.mensaje_de_error) Then
                '-----------------------------
                'Recuperamos el valor del cliente
                '-----------------------------
                dr = conector.obtener_renglon("Select cli_ID as ID from cat_clientes where cli_codigo='" + (UltimoId + 1).ToString("00000") + "'")
                ' Reads back by the code just assigned, since that code is unique at this point.
                newId = Convert.ToInt32(dr("ID"))

                '-----------------------------
                'Recargamos el catalogo de clientes
                '-----------------------------
                _dtclientes.Clear()
                ' Reloaded so that the next invoice with this RFC finds the client in the cache.
                _dtclientes = conector.consultar_tabla("SELECT * FROM cat_clientes")

            End If
            conector.Dispose()
            Return newId
        Catch ex As Exception
            _MensajeDeError = ex.Message
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Funcion que convierte el XML a string
    ''' </summary>
    ''' <param name="Ruta_xml"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ConvertirXMLtoString(ByVal Ruta_xml As String) As String
        ' A missing file gives "", which is what gets stored as the XML text.
        If System.IO.File.Exists(Ruta_xml) Then
            Dim xmlSerializado As String = Nothing
            Dim xDoc As XmlDocument = New XmlDocument
            ' No external DTDs or entities are resolved while loading.
            xDoc.XmlResolver = Nothing
            xDoc.Load(Ruta_xml)
            Dim xmlString As String
            ' Returns the document's markup as a single string for storage and for the text checks
            ' in ObtenerClasificacion.
            xmlString = xDoc.InnerXml.ToString
            Dim encodedString() As Byte = System.Text.Encoding.UTF8.GetBytes(xmlString)
            xmlSerializado = System.Text.Encoding.UTF8.GetString(encodedString)
            GC.Collect()
            Return xmlSerializado
        Else
            Return ""
        End If
    End Function

    'descripcion: Funcion para Agregar los ceros en la cadena del total.
    Private Function AgregarCeros(ByVal total As Double, ByVal cantidad As Integer, ByVal cantidad_derecha As Integer) As String
        Dim cadena As String = Nothing
        Dim _cantidad_izquierda As String = ""
        Dim _cantidad_derecha As String = ""
        Dim i As Integer = 0
        For i = 1 To cantidad Step 1
            _cantidad_izquierda = _cantidad_izquierda + "0"
        Next

        For i = 1 To cantidad_derecha Step 1
            _cantidad_derecha = _cantidad_derecha + "0"
        Next
        ' Builds a custom format string from zeros. With 10 and 6 it is "0000000000.000000", so
        ' 25.3 becomes "0000000025.300000". The decimal separator follows the current culture.
        cadena = String.Format("{0:" & _cantidad_izquierda & "." & _cantidad_derecha & "}", total)
        Return cadena

    End Function

    ''' <summary>
    ''' Funcion que consulta al SAT
    ''' </summary>
    ''' <param name="rfc_emisor"></param>
    ''' <param name="rfc_receptor"></param>
    ''' <param name="total"></param>
    ''' <param name="uuid"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Consulta(ByVal rfc_emisor As String, ByVal rfc_receptor As String, ByVal total As String, ByVal uuid As String) As Integer

        Try

            Dim estatus As Integer = 0

            ' Proxy for the invoice status web service. It is disposed by the Using block below.
            Dim servicio As New VerificaSAT.ConsultaCFDIService()
            ' The query string carries the issuer RFC, the receiver RFC, the formatted total and
            ' the UUID, in that order.
            Dim parametros As String = "?re=" & rfc_emisor & "&rr=" & rfc_receptor & "&tt=" & total & "&id=" & uuid
            Dim respuesta As VerificaSAT.Acuse
            Dim resultado As String
            Using servicio
                respuesta = servicio.Consulta(parametros)
                resultado = respuesta.Estado

                'recuperamos el estatus que viene
                If resultado = "Vigente" Then
                    estatus = 1
                ElseIf resultado = "Cancelado" Then
                    estatus = 0
                Else
                    estatus = -1
                End If

            End Using

            Return estatus
        Catch ex As Exception
            _MensajeDeError = ex.Message
            ' A failed call also sets the error message, so the file's grid row shows as an error.
            Return -1
        End Try

    End Function

    ''' <summary>
    ''' Loads the catalogue caches used by the lookup functions. If it fails, the error lands in
    ''' _MensajeDeError and ImportarXmls will not run until a load succeeds.
    ''' </summary>
    Public Sub cargaDatos()
        Try
            Dim conector As New clsConectorBD.clsConectorBD(Me.CadenaConexion, clsConectorBD.clsConectorBD.tipo_de_conexion.oleDB)

            ' A query that fails returns an empty table and records the error on the connector.
            ' The check after these loads reads that error.
            _dtclientes = conector.consultar_tabla("Select * from cat_clientes")
            _dtUnidadMedida = conector.consultar_tabla("Select * from cat_unidadmedida")
            _dtcondicionPago = conector.consultar_tabla("Select * from cat_condicionespago")
            _dtmetoPago = conector.consultar_tabla("Select * from cat_metodopago")
            _dtTipoComprobante = conector.consultar_tabla("Select * from cat_tipocomprobante")
            _dtClasificacion = conector.consultar_tabla("Select * from cat_clasificacion")
            _dtbanco = conector.consultar_tabla("Select * from cat_bancos")
            _dtMoneda = conector.consultar_tabla("Select * from cat_monedas")
            _dtProducto = conector.consultar_tabla("Select * From cat_productos")
            ' Guarantees the generic product that ObteneridProducto falls back to, with code 00001
            ' and every numeric field set to 1.
            If _dtProducto.Select("prod_descripcion='PRODUCTO GENÉRICO'").Length = 0 Then
                conector.ejecuta_sentencia("INSERT INTO cat_productos(prod_codigo,prod_descripcion,prod_costo,prod_utilidad,prod_precio,prod_tipoID,prod_proveedorID,prod_unidadID)VALUES('00001','PRODUCTO GENÉRICO',1,1,1,1,1,1)")
                _dtProducto = conector.consultar_tabla("Select * From cat_productos")
            End If
            ' A query that fails gives an empty table and no exception, so the connector's error
            ' decides whether the catalogues count as loaded.
            _MensajeDeError = conector.mensaje_de_error
            conector.Dispose()
            ' Catalogues count as loaded only if no query on this connector reported an error.
            _catalogosCargados = (_MensajeDeError = "")

        Catch ex As Exception
            ' An exception leaves the guard False, so ImportarXmls shows this message and refuses
            ' to run.
            _catalogosCargados = False
            _MensajeDeError = ex.Message
        End Try

    End Sub

    Public Sub InsertarDatosEmpresa(ByVal Empresa As DataTable)

    End Sub

    ''' <summary>
    ''' Funcion que carga el xml en el dataset
    ''' </summary>
    ''' <param name="xml"></param>
    ''' <remarks></remarks>
    Private Sub CargarArchivosXML(ByVal xml As String)
        ' External resolution is switched off, as in ConvertirXMLtoString.
        Dim configuracion As New XmlReaderSettings()
        configuracion.XmlResolver = Nothing
        Using lector As XmlReader = XmlReader.Create(xml, configuracion)
            ' ReadXml infers the tables: each element becomes a table named by its local name
            ' (Comprobante, Emisor, Concepto, Traslado and so on) and its attributes become
            ' columns.
            m_Xml.ReadXml(lector)
        End Using
    End Sub

    Private Sub btnBuscarBD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscarBD.Click
        Dim BaseDatos As New OpenFileDialog
        ' Only .mdb files are offered, matching the Jet 4.0 provider in the connection strings
        ' below.
        BaseDatos.Filter = "Base de datos *.mdb|*.mdb"
        If BaseDatos.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            txtBD.Text = BaseDatos.FileName
            ' The checkbox picks a connection string without a password. Otherwise the database
            ' password is added.
            If chbSinContrasena.Checked = True Then
                _cadenaConexion = "Provider=Microsoft.JET.OLEDB.4.0;Data Source=" & BaseDatos.FileName & ";Persist Security Info=False;"
            Else
                _cadenaConexion = "Provider=Microsoft.JET.OLEDB.4.0;Data Source=" & BaseDatos.FileName & "; Jet OLEDB:Database Password=<DB_PASSWORD>;"
            End If
        End If
        ' Runs even when the dialog is cancelled, so the catalogues are reloaded from the previous
        ' connection string, or fail to load when none has been set.
        cargaDatos()
    End Sub

    ''' <summary>
    ''' Fills RutaDeCarpeta and txtCarpetaXML. ImportarXmls takes RutaDeCarpeta from the textbox,
    ''' so a typed path is used as well.
    ''' </summary>
    Private Sub btnBuscarCarpeta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscarCarpeta.Click
        ' The chosen path is shown in the textbox, where ImportarXmls reads it.
        Me.folderBrowserDialog1.Description = "Selecione la carpeta de sus XML"
        If Me.folderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Me.RutaDeCarpeta = Me.folderBrowserDialog1.SelectedPath
            Me.txtCarpetaXML.Text = RutaDeCarpeta
        End If
    End Sub

    ''' <summary>
    ''' Writes the row count into column 1 of the last row, scrolls so that row is the first
    ''' displayed, selects it and repaints. DoEvents lets the grid refresh while the import loop
    ''' keeps running.
    ''' </summary>
    Private Sub dgvXML_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs)
        Me.dgvXML.Rows(Me.dgvXML.Rows.Count - 1).Cells(1).Value = Me.dgvXML.Rows.Count
        Me.dgvXML.FirstDisplayedScrollingRowIndex = Me.dgvXML.Rows.Count - 1
        Me.dgvXML.Rows(Me.dgvXML.Rows.Count - 1).Selected = True
        Me.dgvXML.Update()
        Application.DoEvents()
    End Sub

#End Region

    Private Sub ImportControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
End Namespace
