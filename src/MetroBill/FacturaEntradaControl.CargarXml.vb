' Implements the supplier-invoice entry control's line and invoice total calculations, XML invoice
' import and pre-save validation. The import path runs cargar_XML, which reads the file into a
' DataSet and checks the Comprobante and Emisor tables. It then raises _estaImportandoXML and
' hands the Comprobante, Concepto, Receptor and Domicilio tables to the xml_cargar_* loaders. The
' flag is shared state: CalculoTotales and CalculoLinea do nothing while it is True, so the
' imported values are not recomputed, and xml_bloquear_formulario derives the editability of the
' form from it. esInformacionCompleta reads the grid and supplier-form fields that both manual
' entry and import fill.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Xml
Imports System.Data.OleDb
Imports System.IO
Imports CapaModelo
Imports DevComponents.DotNetBar
Imports MetroBill.Servicio_Token
Imports ClassDocumentoLiquidacionSueldos
Imports System.Xml.XPath

Namespace MetroBill
Partial Public Class FacturaEntradaControl
    Inherits UserControl

#Region "Funciones"

#Region "Funciones para el calculo de totales"

    ''' <summary>
    ''' Adds up the item rows into the invoice totals. It is skipped during XML import and when no
    ''' company is selected. Example: SUBTOTAL 100, DESCUENTO 10, IMPUESTOS 14.4 and IMPORTEIEPS 0
    ''' give a net of 90 and a total of 104.4.
    ''' </summary>
    Private Sub CalculoTotales()
        If Not _estaImportandoXML Then
            If cbxEmpresa.SelectedValue IsNot Nothing Then
                Dim fraSubtotal, traslado, retencion, Descuento_total, base_total As Double

                fraSubtotal = 0
                base_total = 0
                traslado = 0
                Descuento_total = 0

                ' Stops at RowCount - 2 so the trailing new-row placeholder is left out; the
                ' IsNewRow test below guards the same case. retencion needs no reset because a
                ' Dim'd Double starts at 0.
                For xX As Integer = 0 To dgvProductos.RowCount - 2
                    Dim rowActual = dgvProductos.Rows(xX)

                    If Not rowActual.IsNewRow Then
                        fraSubtotal += CDbl(rowActual.Cells("SUBTOTAL").FormattedValue)
                        traslado += CDbl(rowActual.Cells("IMPUESTOS").FormattedValue)
                        retencion += CDbl(rowActual.Cells("IMPORTEIEPS").FormattedValue)
                        Descuento_total += CDbl(rowActual.Cells("DESCUENTO").FormattedValue)
                        base_total += CDbl(rowActual.Cells("BASE").FormattedValue)
                    End If
                Next
                Me.txtSubtotal.Text = FormatCurrency(fraSubtotal)
                Me.txtDescuento.Text = FormatCurrency(Descuento_total)
                Me.txtSubtotalNeto.Text = FormatCurrency((fraSubtotal - Descuento_total))
                Me.txtImpuestos.Text = FormatCurrency(traslado)
                Me.txtIEPS.Text = FormatCurrency(retencion)
                ' The total is rebuilt by parsing back the currency-formatted text just written,
                ' so it depends on CDbl accepting the current culture's currency format.
                Me.txtTotal.Text = FormatCurrency((CDbl(txtSubtotalNeto.Text) + CDbl(txtImpuestos.Text) + CDbl(txtIEPS.Text)))

                'Total de traslados 
                Me.txtTotalImpuestos.Text = FormatCurrency(CDbl(txtIEPS.Text) + CDbl(txtImpuestos.Text) - (CDbl(txtISRRetenido.Text) + CDbl(txtIVARetenido.Text)))

                fraSubtotal = 0
                base_total = 0
                traslado = 0
                Descuento_total = 0
                retencion = 0
                GC.Collect()
            End If
        End If
    End Sub

#End Region

#Region "Funciones para el manejo de los IVA/ISR de retencion"

    ''' <summary>
    ''' Shows or hides the whole ISR-withheld group (label, text box and numeric control). A hidden
    ''' box is also disabled, and esInformacionCompleta then forces its value to "0".
    ''' </summary>
    Private Sub VerISRRetenido(ByVal esVisible As Boolean)
        lblISRRetenido.Visible = esVisible
        txtISRRetenido.Visible = esVisible
        txtISRRetenido.Enabled = esVisible
        nuISRRetenido.Visible = esVisible
    End Sub

    ''' <summary>
    ''' Same as VerISRRetenido for the IVA-withheld group. Hiding it makes esInformacionCompleta
    ''' zero txtIVARetenido.
    ''' </summary>
    Private Sub VerIVAretenido(ByVal esVisible As Boolean)
        lblIVARetenido.Visible = esVisible
        txtIVARetenido.Visible = esVisible
        txtIVARetenido.Enabled = esVisible
        nuIVAretenido.Visible = esVisible
    End Sub

#End Region

#Region "Funciones para el calculo del IEPS"

    ''' <summary>
    ''' Writes IEPS = 0 into every item row except the last (placeholder) row. _estaModificando is
    ''' True only while these writes happen.
    ''' </summary>
    Private Sub IEPSACERO()
        _estaModificando = True

        For con As Integer = 0 To dgvProductos.RowCount - 2
            dgvProductos.Rows(con).Cells("IEPS").Value = 0
        Next
        _estaModificando = False
    End Sub

#End Region

#Region "Funciones para el calculo de articulos"

    ''' <summary>
    ''' Recomputes one grid row's amounts from CANTIDAD, VALOR, TASA, IEPS and the discount
    ''' percentage. The argument is used as a row index. Example: CANTIDAD 2, VALOR 50 and 10%
    ''' discount give IMPORTE 100, DESCUENTO 10 and BASE 90; then TASA 16 gives IMPUESTOS 14.4 and
    ''' IEPS 8 gives IMPORTEIEPS 7.2.
    ''' </summary>
    Private Sub CalculoLinea(ByVal intColumna As Integer)
        If _estaImportandoXML = False Then
            Dim rowIesimo As DataGridViewRow
            Dim _importe, _porcentaje As Double

            rowIesimo = dgvProductos.Rows(intColumna)

            ' Nothing is recalculated unless both quantity and unit price are numeric, so a
            ' half-typed row keeps its previous amounts.
            If IsNumeric(rowIesimo.Cells("VALOR").FormattedValue) And IsNumeric(rowIesimo.Cells("CANTIDAD").FormattedValue) Then

                ' An empty Costo is set to 0 first so the CDbl on the next lines does not fail.
                If rowIesimo.Cells("Costo").Value Is Nothing Or "".Equals(rowIesimo.Cells("Costo").Value) Then
                    rowIesimo.Cells("Costo").Value = 0
                End If
                rowIesimo.Cells("IMPORTE").Value = CDbl(rowIesimo.Cells("CANTIDAD").FormattedValue) * CDbl(rowIesimo.Cells("VALOR").FormattedValue)
                rowIesimo.Cells("Costo").Value = CDbl(rowIesimo.Cells("CANTIDAD").FormattedValue) * CDbl(rowIesimo.Cells("Costo").FormattedValue)
                _importe = CDbl(rowIesimo.Cells("IMPORTE").FormattedValue)

                ' The percentage comes from the discount form. When that text is blank or
                ' non-numeric, DESCUENTO keeps whatever value the row already holds.
                If (frmDescuento.txtPorcentaje.Text.Trim <> "" And IsNumeric(frmDescuento.txtPorcentaje.Text)) Then
                    _porcentaje = CDbl(frmDescuento.txtPorcentaje.Text)
                    rowIesimo.Cells("DESCUENTO").Value = _importe * (_porcentaje / 100)
                End If
                rowIesimo.Cells("SUBTOTAL").Value = CDbl(rowIesimo.Cells("CANTIDAD").FormattedValue) * CDbl(rowIesimo.Cells("VALOR").FormattedValue)
                ' BASE (subtotal minus discount) is the amount both tax rates are applied to, so
                ' DESCUENTO must be set before this line.
                rowIesimo.Cells("BASE").Value = CDbl(rowIesimo.Cells("SUBTOTAL").FormattedValue) - CDbl(rowIesimo.Cells("DESCUENTO").FormattedValue)
                rowIesimo.Cells("IMPUESTOS").Value = CDbl(rowIesimo.Cells("BASE").FormattedValue) * (CDbl(rowIesimo.Cells("TASA").FormattedValue) / 100)
                rowIesimo.Cells("IMPORTEIEPS").Value = CDbl(rowIesimo.Cells("BASE").FormattedValue) * (CDbl(rowIesimo.Cells("IEPS").FormattedValue) / 100)
            End If
        End If
    End Sub

#End Region

#End Region

    Private Sub VistaPreeliminar()
    End Sub

    ''' <summary>
    ''' Creates a clsEmpresas only to check its mensajeDeError. Any non-empty error is shown to the
    ''' user before the object is disposed.
    ''' </summary>
    Private Sub LeeEmpresa()
        Dim _empre As New clsEmpresas

        If _empre.mensajeDeError <> "" Then
            MessageBoxes.Show("Ocurrio un error al cargar los datos" & ControlChars.NewLine &
                        _empre.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        _empre.Dispose()
        GC.Collect()
    End Sub

#Region "Metodos para XML cargar factura"

    ''' <summary>
    ''' Imports an invoice XML from a file path and returns True only when the loaders were reached
    ''' and no exception escaped them. Product-row errors are reported inside xml_cargar_productos
    ''' and do not change the result.
    ''' </summary>
    Public Function cargar_XML(ByVal xml_cadena_o_ruta As String) As Boolean
        Dim bool As Boolean = False
        Dim ds As New DataSet
        Dim cadena As String
        Dim sr As StreamReader

        'El formato del xml es válido
        If xml_validar(xml_cadena_o_ruta) Then
            cadena = xml_cadena_o_ruta

            'Intenta cargar el xml
            Try
                ' Opening a StreamReader on the path makes a missing or locked file throw into the
                ' Catch below; ReadXml then reads the path itself.
                sr = New StreamReader(cadena)

                Using (sr)
                    ' ReadXml turns each element name into a table and its attributes into
                    ' columns. Lookups such as "rfc" and "serie" below therefore match the XML
                    ' attribute names exactly.
                    ds.ReadXml(cadena)
                End Using

                'Verifica si el RFC del emisor es comprobante es el mismo de la empresa
                _estaImportandoXML = False
                If ds.Tables.Contains("Comprobante") Then

                    'Revisa si el comprobante tiene el RFC del proveedor
                    If ds.Tables.Contains("Emisor") Then
                        If ds.Tables("Emisor").Columns.Contains("rfc") Then

                            'Revisa si el RFC es el de la empresa
                            If Not ds.Tables("Emisor").Rows(0)("rfc").ToString() = My.Settings.RFCEmisor Then
                                If MessageBoxes.Show("Este XML no fue generado por la empresa " & My.Settings.nombreEmisor & ControlChars.Cr _
                                                 & " de RFC: " & My.Settings.RFCEmisor & ". ¿Deséa continuar de todos modos?", "RFC diferente al de la empresa", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                                    _estaImportandoXML = True
                                End If
                            Else
                                _estaImportandoXML = True
                            End If
                        Else
                            _estaImportandoXML = True
                        End If
                    Else
                        MessageBoxes.Show("El XML no contiene el nodo Emisor", "Error al cargar el XML", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                Else
                    MessageBoxes.Show("El XML no tiene formato de un CFD", "Error al cargar el XML", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

                'Empieza a cargar
                If _estaImportandoXML Then
                    xml_cargar_cfdi(ds.Tables("Comprobante"))
                    xml_cargar_productos(ds.Tables("Concepto"))
                    xml_cargar_proveedor(ds.Tables("Receptor"), ds.Tables("Domicilio"))
                    bool = True
                End If
            Catch ex As Exception
                MessageBoxes.Show(ex.Message, "Error al cargar el XML", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            ds.Dispose()
            ' Cleared on every path through the validated branch, including after an exception, so
            ' later manual edits recalculate again.
            _estaImportandoXML = False

        Else
            MessageBoxes.Show("El formato del XML no es válido", "Error al cargar el XML", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        Return bool
    End Function


    'Carga la información del XML en los campos (folio, serie, fecha, subtotal, total, tipo, etc)
    Private Sub xml_cargar_cfdi(ByVal tabla_cfdi As DataTable)
        With tabla_cfdi
            'Serie
            If .Columns.Contains("serie") Then
                txtSerie.Text = .Rows(0)("serie").ToString()
            End If

            'Folio
            If .Columns.Contains("folio") Then
                txtFolio.Text = .Rows(0)("folio").ToString()
            End If

            'Fecha
            If .Columns.Contains("fecha") Then
                Dim fecha As String = .Rows(0)("fecha").ToString()
                ' The fecha value is split on "T": part 0 sets the date picker, and parts 0 and 1
                ' together set the time picker. A value without "T" throws at _fecha(1), and
                ' cargar_XML's Catch handles it.
                Dim _fecha() As String = fecha.Split("T"c)

                dtpFecha.Value = CDate(_fecha(0).ToString())
                dtpHora.Value = CDate(_fecha(0) & " " & _fecha(1))
            End If

            'Subtotal
            If .Columns.Contains("subtotal") Then
                ' The raw XML strings are written as they are, not currency-formatted;
                ' CalculoTotales is idle during import.
                txtSubtotal.Text = .Rows(0)("subtotal").ToString()
            End If

            'Descuento
            If .Columns.Contains("descuento") Then
                txtDescuento.Text = .Rows(0)("descuento").ToString()
            End If

            'Total
            If .Columns.Contains("total") Then
                txtTotal.Text = .Rows(0)("total").ToString()
            End If

            'Tipo de comprobante
            If .Columns.Contains("tipoDeComprobante") Then
                cbxTipoComprobante.Text = .Rows(0)("tipoDeComprobante").ToString()
            End If
        End With
    End Sub

    Private Function xml_validar(ByVal rutaXML As String) As Boolean
        Dim valido As Boolean
        Return valido
    End Function

    'Retorna archivo binario
    Private Shared Function fileToBuffer(ByVal fileName As String) As Byte()
        Dim res As Byte() = Nothing
        Try

            Dim sSource As New FileStream(fileName, FileMode.Open, FileAccess.Read)
            ReDim res(CInt(sSource.Length - 1))
            sSource.Read(res, 0, res.Length)
            sSource.Dispose()
            sSource.Close()

        Catch ex As Exception
        End Try
        Return res
    End Function

    'Carga los articulos que trae el XML en el DatagridView
    Private Sub xml_cargar_productos(ByVal tabla_concepto As DataTable)
        'Carga los productos
        Try
            ' Clearing first keeps grid row x aligned with Concepto row x. Rows.Add inserts ahead
            ' of the new-row placeholder, so the indexes still line up.
            dgvProductos.Rows.Clear()

            For x = 0 To tabla_concepto.Rows.Count - 1
                dgvProductos.Rows.Add()

                'cant,desc, precio(/u), imp.
                With dgvProductos.Rows(x)
                    'Codigo
                    If tabla_concepto.Columns.Contains("noIdentificacion") Then
                        .Cells("CODIGO").Value = tabla_concepto.Rows(x)("noIdentificacion").ToString()
                    End If
                    'Descripcion
                    .Cells("DESCRIPCION").Value = tabla_concepto.Rows(x)("descripcion").ToString()

                    'Unidad
                    .Cells("UNIDAD").Value = tabla_concepto.Rows(x)("unidad").ToString()

                    'Cantidad
                    .Cells("CANTIDAD").Value = tabla_concepto.Rows(x)("cantidad").ToString()

                    'Precio
                    .Cells("VALOR").Value = tabla_concepto.Rows(x)("valorUnitario").ToString()
                End With
            Next

            tabla_concepto.Dispose()
            tabla_concepto = Nothing
        Catch ex As Exception
            MessageBoxes.Show("Ocurrio un error al cargar el XML: " & ex.Message, "Error al cargar el XML", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    'Carga los datos del cliente en el formulario de nueva factura
    Private Sub xml_cargar_proveedor(ByVal tabla_receptor As DataTable, ByVal tabla_domicilio As DataTable)
        'Carga el RFC
        If tabla_receptor.Columns.Contains("rfc") Then
            _frmProveedor.txtRFC.Text = tabla_receptor.Rows(0)("rfc").ToString()
            txtRFCProveedor.Text = tabla_receptor.Rows(0)("rfc").ToString()
        End If

        'Carga el proveedor
        If tabla_receptor.Columns.Contains("nombre") Then
            _frmProveedor.txtNombre.Text = tabla_receptor.Rows(0)("nombre").ToString()
            txtNombreProveedor.Text = tabla_receptor.Rows(0)("nombre").ToString()
        End If

        'Carga calle
        With tabla_domicilio
            If tabla_domicilio.Columns.Contains("calle") Then
                _frmProveedor.txtCalle.Text = .Rows(0)("calle").ToString()
            End If

            'Carga No. Exterior
            If tabla_domicilio.Columns.Contains("noExterior") Then
                _frmProveedor.txtNoExt.Text = .Rows(0)("noExterior").ToString()
            End If

            'Carga No. Interior
            If tabla_domicilio.Columns.Contains("noInterior") Then
                _frmProveedor.txtNoInt.Text = .Rows(0)("noInterior").ToString()
            End If

            'Carga colonia
            If tabla_domicilio.Columns.Contains("colonia") Then
                _frmProveedor.cbxColonia.Text = .Rows(0)("colonia").ToString()
            End If


            If tabla_domicilio.Columns.Contains("localidad") Then
                _frmProveedor.cbxLocalidad.Text = .Rows(0)("localidad").ToString()
            End If

            'Carga Municipio
            If tabla_domicilio.Columns.Contains("municipio") Then
                _frmProveedor.cbxMunicipio.Text = .Rows(0)("municipio").ToString()
            End If

            'Carga Estado
            If tabla_domicilio.Columns.Contains("estado") Then
                _frmProveedor.cbxEstado.Text = .Rows(0)("estado").ToString()
            End If

            'Carga pais
            If tabla_domicilio.Columns.Contains("pais") Then
                _frmProveedor.txtPais.Text = .Rows(0)("pais").ToString()
            End If

            'Carga codigo postal
            If tabla_domicilio.Columns.Contains("codigoPostal") Then
                _frmProveedor.txtCP.Text = .Rows(0)("codigoPostal").ToString()
            End If
        End With
    End Sub

    'Bloquea el formulario para que no sea editado cuando se carga un XML
    Private Sub xml_bloquear_formulario()
        Dim _habilitar As Boolean = Not (_estaImportandoXML)
        'Esto es para datos generales
        txtSerie.Enabled = _habilitar
        txtFolio.Enabled = _habilitar
        dtpHora.Enabled = _habilitar
        dtpFecha.Enabled = _habilitar
        cbxTipoComprobante.Enabled = _habilitar

        'Esto es para datos proveedor
        txtRFCProveedor.Enabled = _habilitar
        txtNombreProveedor.Enabled = _habilitar
        txtCorreoProveedor.Enabled = _habilitar

        'Esto es para productos
        dgvProductos.ReadOnly = _estaImportandoXML
        dgvProductos.AllowUserToAddRows = _habilitar
        dgvProductos.Columns("ColumnBuscar").Visible = _habilitar
        dgvProductos.Columns("ColumnEliminar").Visible = _habilitar

        'Controles en el otro formulario
        For Each ctl As Control In _frmProveedor.Controls
            If TypeOf (ctl) Is DevComponents.DotNetBar.Controls.TextBoxX _
               Or TypeOf (ctl) Is DevComponents.DotNetBar.ButtonX _
               Or TypeOf (ctl) Is DevComponents.DotNetBar.Controls.ComboBoxEx Then

                ctl.Enabled = _habilitar
            End If
        Next

    End Sub

#End Region

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Select Case keyData
            Case Keys.Enter
                ' Enter in the grid, in any item row except the last (placeholder) row, adds a line
                ' break to DESCRIPCION and reopens editing. The key is consumed by returning True,
                ' and failures writing DESCRIPCION are ignored.
                If dgvProductos.ContainsFocus AndAlso dgvProductos.CurrentRow IsNot Nothing AndAlso dgvProductos.CurrentRow.Index + 1 <> dgvProductos.RowCount Then
                    ' Commits the pending cell edit first so that FormattedValue already includes
                    ' what was typed before the newline is appended. BeginEdit(False) then reopens
                    ' the cell without selecting its text.
                    dgvProductos.EndEdit()

                    Try
                        dgvProductos.CurrentRow.Cells("DESCRIPCION").Value = (dgvProductos.CurrentRow.Cells("DESCRIPCION").FormattedValue.ToString + ControlChars.NewLine)
                    Catch
                    End Try
                    dgvProductos.BeginEdit(False)
                    Return True
                End If
            Case Else
                Return MyBase.ProcessCmdKey(msg, keyData)
        End Select

        ' Enter anywhere else, or on the last row, returns False without base processing.
        Return False
    End Function

    ''' <summary>
    ''' Validates the invoice before saving. It stops at the first failure, shows a warning and
    ''' returns False. Supplier-field failures also set the supplier form's focus target and open it
    ''' through MostrarProveedor.
    ''' </summary>
    Private Function esInformacionCompleta() As Boolean
        Dim conectorBD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim clsEmpresa As New clsEmpresas

        'El folio debe ser mayor a 0
        If Not txtFolio.Text = "" Then
            If Not IsNumeric(txtFolio.Text) OrElse CDbl(txtFolio.Text) <= 0 Then
                MessageBoxes.Show("El folio debe ser numérico", "Folio incorrecto", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtFolio.Focus()
                Return False
            End If
        End If


        'El total debe ser mayor a 0
        If (CDbl(txtTotal.Text) <= 0) Then
            MessageBoxes.Show("La factura debe ser mayor a $0.00", "Total incorrecto", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If

        'Al menos debe existir un articulo en el grid
        If dgvProductos.RowCount <= 1 Then
            MessageBoxes.Show("No ha introducido ningún articulo", "Sin articulos", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If

        ' Checks each item row, excluding the placeholder, for description, quantity, price, VAT
        ' rate and unit, in that order. Messages number the rows from 1.
        For x As Integer = 0 To dgvProductos.RowCount - 2

            Dim drArticuloActual As DataGridViewRow = dgvProductos.Rows(x)

            If ("".Equals(drArticuloActual.Cells("DESCRIPCION").Value) Or drArticuloActual.Cells("DESCRIPCION").Value Is Nothing) Then
                MessageBoxes.Show("La descripción es obligatoria" & ControlChars.NewLine &
                                "El artículo #" & (x + 1) & " no tiene descripción", "Información faltante",
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If

            If ("".Equals(drArticuloActual.Cells("CANTIDAD").FormattedValue) Or drArticuloActual.Cells("CANTIDAD").FormattedValue Is Nothing) Then
                MessageBoxes.Show("La cantidad es obligatoria" & ControlChars.NewLine &
                                "El artículo #" & (x + 1) & " no tiene cantidad", "Información faltante",
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If

            If ("".Equals(drArticuloActual.Cells("VALOR").FormattedValue) Or drArticuloActual.Cells("VALOR").FormattedValue Is Nothing) Then
                MessageBoxes.Show("El precio es obligatorio" & ControlChars.NewLine &
                                "El artículo #" & (x + 1) & " no tiene precio", "Información faltante",
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If

            If ("".Equals(drArticuloActual.Cells("TASA").FormattedValue) Or drArticuloActual.Cells("TASA").FormattedValue Is Nothing) Then
                MessageBoxes.Show("La tasa de IVA es obligatorio" & ControlChars.NewLine &
                                "El artículo #" & (x + 1) & " no tiene tasa de IVA", "Información faltante",
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If

            If ("".Equals(drArticuloActual.Cells("UNIDAD").FormattedValue.ToString.Trim)) Then
                MessageBoxes.Show("La unidad de medida es obligatoria" & ControlChars.NewLine &
                                "El artículo #" & (x + 1) & " no tiene unidad de medida", "Información faltante",
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If

        Next

        'El rfc del cliente debe estar relleno
        If (Me._frmProveedor.txtRFC.Text.Trim.Length <= 11) Then
            MessageBoxes.Show("El RFC debe constar de al menos 12 caracteres", "RFC incorrecto",
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Me._frmProveedor.Foco = frmProveedorEntradas.ElementoEnfocado.RFC
            MostrarProveedor()
            Return False
        End If
        'El nombre debe estar relleno
        If (_frmProveedor.txtNombre.Text.Trim = "") Then
            MessageBoxes.Show("El nombre del cliente no puede estar vacío", "Información faltante",
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Me._frmProveedor.Foco = frmProveedorEntradas.ElementoEnfocado.Nombre
            MostrarProveedor()
            Return False
        End If

        'La calle debe estar rellena
        If _frmProveedor.txtCalle.Text.Trim = "" Then
            MessageBoxes.Show("El campo de calle está vacío", "Dirección sin calle", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me._frmProveedor.Foco = frmProveedorEntradas.ElementoEnfocado.Calle
            MostrarProveedor()
            Return False
        End If

        'El pais debe estar relleno
        If (Me._frmProveedor.txtPais.Text.Trim = "") Then
            MessageBoxes.Show("El campo de país está vacío", "Dato faltante", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me._frmProveedor.Foco = frmProveedorEntradas.ElementoEnfocado.Pais
            MostrarProveedor()
            Return False
        End If

        'IVA RETENIDO
        If Not Me.txtIVARetenido.Visible Then
            txtIVARetenido.Text = "0"
        End If

        'ISR RETENIDO
        If Not Me.txtISRRetenido.Visible Then
            txtISRRetenido.Text = "0"
        End If

        If cbxEmpresa.SelectedValue Is Nothing Then
            MessageBoxes.Show("No ha seleccionado ninguna empresa", "Sin empresa", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        ' Company rules are checked by clsEmpresas; a non-empty mensajeDeError afterwards means
        ' the check failed, and that message is shown to the user.
        clsEmpresa.cumple_condiciones(cbxEmpresa.SelectedValue.ToString, True)

        If Not clsEmpresa.mensajeDeError = "" Then
            MessageBoxes.Show(clsEmpresa.mensajeDeError, "Campos faltantes", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If


        Return True
    End Function
End Class
End Namespace
