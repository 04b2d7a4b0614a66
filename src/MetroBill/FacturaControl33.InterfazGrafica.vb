' Drives the interactive side of the invoice control. On load it fills the company, branch,
' series, document type, unit and printer lists, then applies settings and edition limits. While
' the grid is edited it checks each cell, and before saving it checks the whole invoice. The load
' handler sets _estaLlenando so the series handler stays quiet while the lists fill, then calls it
' once itself. esInformacionCompleta runs its checks in a fixed order and stops at the first
' failure, working through the client and payment forms held in class fields. MensajeError lets
' every check run either silently or with message boxes.
Imports MetroBill.ContabilidadElectronica
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports MetroBill.GeneraPDF
Imports MelraNex
Imports DevComponents.DotNetBar


Namespace MetroBill
Partial Public Class FacturaControl33
    Inherits System.Windows.Forms.UserControl


    ''' <summary>
    ''' Checks whether the invoice can be issued and returns False at the first failed check, in
    ''' this order: folio, item rows, client data, payment method. When mostrarMensajes is False no
    ''' box or form is shown, but the method still changes state. Client boxes can be overwritten,
    ''' agregar_cliente_nuevo is still called, and hidden retained taxes are zeroed.
    ''' </summary>
    Public Function esInformacionCompleta(ByVal mostrarMensajes As Boolean) As Boolean
        Dim eventoLleno As Boolean
        Dim cFunciones As New clsEmpresas
        Dim i As Integer
        Dim IVAError As Boolean = False
        Dim actualizarClie As Boolean = False

        'Validar que existe el formulario, si no, crearlo.
        If _frmCliente Is Nothing Then
            ' The client form is created on demand so the checks below can read its fields; from
            ' here on _frmCliente is never Nothing.
            _frmCliente = New frmClienteNuevo
        End If

        'Primero que todo se necesita que el Folio sea un valor numerico o entero.
        If txtFolio.Text <> "" Then
            ' An empty folio skips both checks. Otherwise "0" or "-3" is rejected, while "12"
            ' passes.
            If Not IsNumeric(txtFolio.Text) Then
                MensajeError(mostrarMensajes, "El folio debe ser numérico", "Folio incorrecto", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtFolio.Focus()
                Return False
            End If

            ' IsNumeric has already passed, so CDbl cannot fail here; this rejects zero and
            ' negative folios.
            If CDbl(txtFolio.Text) <= 0 Then
                MensajeError(mostrarMensajes, "El folio debe ser numérico", "Folio incorrecto", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtFolio.Focus()
                Return False
            End If
        End If

        'Validar que se tenga al menos UNA fila en el grid (2 por la fila vacia)
        If dgvProductos.RowCount <= If(dgvProductos.AllowUserToAddRows, 1, 0) Then
            ' RowCount includes the new-row placeholder, so a count of 1 means no item has been
            ' entered (0 once the free edition's two-row rule has turned adding rows off).
            MensajeError(mostrarMensajes, "No ha introducido ningún articulo", "Sin articulos", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        'Validar que no exista ninguna fila vacia o incompleta. 
        For i = 0 To dgvProductos.RowCount - If(dgvProductos.AllowUserToAddRows, 2, 1)
            ' The loop stops before the placeholder row. The first missing field
            ' is reported, with the article numbered from 1.
            Dim IVA As Integer = 0
            ' Description is tested on the raw Value and the other columns on FormattedValue. An
            ' empty cell whose NullValue shows a default (ColTasaIVA gets the configured rate in
            ' cargarConfiguracion) therefore counts as filled.
            With dgvProductos.Rows(i)
                'Entrar si alguna de las columnas principales para la fila está sin completar informacion
                If "".Equals(.Cells("ColDescripcion").Value) Or .Cells("ColDescripcion").Value Is Nothing Then
                    MensajeError(mostrarMensajes, "La descripción es obligatoria" & vbNewLine & "El artículo #" & i + 1 & " no tiene descripción", "Información faltante", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                ElseIf ("".Equals(.Cells("ColCantidad").FormattedValue)) Or .Cells("ColCantidad").FormattedValue Is Nothing Then
                    MensajeError(mostrarMensajes, "La cantidad es obligatoria" & vbNewLine & "El artículo #" & i + 1 & " no tiene cantidad", "Información faltante", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                ElseIf ("".Equals(.Cells("ColPrecio").FormattedValue)) Or .Cells("ColPrecio").FormattedValue Is Nothing Then
                    MensajeError(mostrarMensajes, "El precio es obligatorio" & vbNewLine & "El artículo #" & i + 1 & " no tiene precio", "Información faltante", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                ElseIf ("".Equals(.Cells("ColTasaIVA").FormattedValue)) Or .Cells("ColTasaIVA").FormattedValue Is Nothing Then
                    MensajeError(mostrarMensajes, "La tasa de IVA es obligatorio" & vbNewLine & "El artículo #" & i + 1 & " no tiene tasa de IVA", "Información faltante", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                ElseIf "".Equals(.Cells("ColUnidad").FormattedValue.ToString.Trim) Then
                    MensajeError(mostrarMensajes, "La unidad de medida es obligatoria" & vbNewLine & "El artículo #" & i + 1 & " no tiene unidad de medida", "Información faltante", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                End If
            End With
        Next

        'Si el formulario está vacío pero existe información , 
        'o si el nombre es '[CODIGO]' y se ha seleccionado 'COMUN' entonces agregar el nuevo cliente.
        If _frmCliente Is Nothing Or _frmCliente.lblCodigoCliente.Text = "[CODIGO]" And (txtRFCCliente.Text <> "" Or txtNombreCliente.Text <> "" Or txtCorreoCliente.Text <> "") Then
            If Not agregar_cliente_nuevo() Then
                Return False
            End If
        End If

        'Si '$Cliente[RFC]' ha sido perdida, comparar contra la información que se envió.
        If _frmCliente.txtRFC.Text <> txtRFCCliente.Text Then
            ' When messages are off, MensajeError returns No. The silent path therefore keeps the
            ' stored RFC and copies it back onto the invoice instead of saving the typed one.
            Dim resp As Boolean = MensajeError(mostrarMensajes, "Se ha cambiado el RFC de su cliente." & vbNewLine _
                                               & "¿Desea actualizarlo en base de datos?", _
                                               "Datos de cliente modificados.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes
            If resp Then
                _frmCliente.txtRFC.Text = txtRFCCliente.Text
                _frmCliente.Guardar_Cliente_Auto()
            Else
                txtRFCCliente.Text = _frmCliente.txtRFC.Text
            End If
        End If

        'Si '$Cliente[RazonSocial]' ha sido perdida, comparar contra la información que se envió.
        If _frmCliente.txtNombre.Text <> txtNombreCliente.Text Then
            ' Same rule for the name: Yes saves the typed name through the client form, No
            ' restores the stored name on the invoice.
            Dim resp As Boolean = MensajeError(mostrarMensajes, "Se ha cambiado el Nombre de su cliente." & vbNewLine _
                                               & "¿Desea actualizarlo en base de datos?", _
                                               "Datos de cliente modificados.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes
            If resp Then
                _frmCliente.txtNombre.Text = txtNombreCliente.Text
                _frmCliente.Guardar_Cliente_Auto()
            Else
                txtNombreCliente.Text = _frmCliente.txtNombre.Text
            End If
        End If

        'Aquí se deben validar los datos del cliente.
        If _frmCliente.txtRFC.Text.Trim = "" Then
            MensajeError(mostrarMensajes, "Por favor ingrese un cliente receptor para su factura.", "Sin cliente.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If mostrarMensajes = True Then
                _frmCliente.Foco = frmClienteNuevo.ElementoEnfocado.RFC
                MostrarCliente()
            End If
            Return False
        ElseIf _frmCliente.txtRFC.Text.Trim.Length <= 11 Then
            MensajeError(mostrarMensajes, "El RFC debe constar de al menos 12 caracteres", "RFC incorrecto", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If mostrarMensajes = True Then
                _frmCliente.Foco = frmClienteNuevo.ElementoEnfocado.RFC
                MostrarCliente()
            End If
            Return False
        ElseIf _frmCliente.txtNombre.Text.Trim = "" Then
            MensajeError(mostrarMensajes, "El nombre del cliente no puede estar vacío", "Información faltante", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If mostrarMensajes = True Then
                _frmCliente.Foco = frmClienteNuevo.ElementoEnfocado.Nombre
                MostrarCliente()
            End If
            Return False
        ElseIf _frmCliente.txtCalle.Text.Trim = "" Then
            MensajeError(mostrarMensajes, "El campo de calle está vacío", "Dirección sin calle", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If mostrarMensajes = True Then
                _frmCliente.Foco = frmClienteNuevo.ElementoEnfocado.Calle
                MostrarCliente()
            End If
            Return False
        ElseIf _frmCliente.txtPais.Text.Trim = "" Then
            MensajeError(mostrarMensajes, "El campo de país está vacío", "Dato faltante", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If mostrarMensajes = True Then
                _frmCliente.Foco = frmClienteNuevo.ElementoEnfocado.Pais
                MostrarCliente()
            End If
            Return False
        End If

        'Poner a cero los impuestos deshabilitados.
        If Not (_verIvaRetenido) Then
            ' Hidden retained-tax totals are forced to zero, formatted with the configured number
            ' of decimals, so amounts left in hidden fields don't reach the invoice.
            txtIVARetenido.Text = FormatCurrency(0, My.Settings.NumDecimales)
        End If
        If Not (_verIsrRetenido) Then
            txtISRRetenido.Text = FormatCurrency(0, My.Settings.NumDecimales)
        End If


        ' The payment form is created on demand, like the client form.
        If _frmPago Is Nothing Then _frmPago = New frmCFDPago
        If Not _frmPago.estaLleno Then
            MensajeError(mostrarMensajes, "No ha definido el método de pago", "Sin método de pago", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If mostrarMensajes Then
                MostrarPago()
            End If
            Return False
        End If


        'Esta parte especifica si el método de pago está seleccionado correctamente
        If _frmPago.cbxMetodoDePago.SelectedValue Is Nothing Then
            MensajeError(mostrarMensajes, "No ha definido el método de pago", "Sin método de pago", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If


        If cFunciones.mensajeDeError <> "" Then
            MensajeError(mostrarMensajes, cFunciones.mensajeDeError, "Campos faltantes", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        Return True


    End Function

    ''' <summary>
    ''' Shows a message box only when asked. In silent mode it returns No, so Yes/No questions take
    ''' the negative answer without user input.
    ''' </summary>
    Private Function MensajeError(ByVal mostrarMensaje As Boolean, ByVal detalle As String, ByVal titulo As String, ByVal botones As MessageBoxButtons, ByVal icono As MessageBoxIcon) As DialogResult
        If mostrarMensaje Then
            Return MessageBoxes.Show(detalle, titulo, botones, icono)
        Else
            Return Windows.Forms.DialogResult.No
        End If
    End Function

    ''' <summary>
    ''' Printer choice and ticket or paper format only matter when printing is on, so their enabled
    ''' state follows the checkbox.
    ''' </summary>
    Private Sub chbImprimir_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbImprimir.CheckedChanged
        If chbImprimir.Checked = True Then
            rbTicket.Enabled = True
            rbPapel.Enabled = True
            cbxImpresora.Enabled = True
        Else
            rbTicket.Enabled = False
            rbPapel.Enabled = False
            cbxImpresora.Enabled = False
        End If
    End Sub

    Private Sub FacturaControl_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
    End Sub

    ''' <summary>
    ''' Order matters here. Companies load first, because branches, series and the final checks use
    ''' the selected company. cargarConfiguracion runs before delimitaVersiones, so edition limits
    ''' override the auto print, mail and PDF boxes set from settings.
    ''' </summary>
    Private Sub FacturaControl33_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Empresas As New clsEmpresas
        Dim Sucursales As clsSucursales
        Dim Comprobantes As New clsTipoComprobante
        Dim Funciones As New clsFunciones()
        Dim UnidadesMedida As New clsUnidadMedida

        btnCliente.Pulse(0)

        'Estoy cargando la forma, por tanto, no los eventos.
        _estaLlenando = True


        'Primero cargar las empresas para llenar la parte de los combos de la estructura del comprobante
        Empresas.colocar_empresas(Me.cbxEmpresa)
        Sucursales = New clsSucursales
        ' Branches depend on the company chosen above; the helper is disposed even if filling
        ' fails.
        Try
            'Segundo cargar las sucursales de esa empresa
            Sucursales.colocar_sucursales(Me.cbxSucursales, Me.cbxEmpresa.SelectedValue)
        Finally
            If Not Sucursales Is Nothing Then
                Sucursales.Dispose()
            End If
        End Try

        'Tercero carga el tipo de comprobante para los detalles de los CFD
        Comprobantes.colocar_tipos_comprobante(Me.cbxTipoDeComprobante)


        'Carga la unidad de medida para los detalles del Comprobante
        UnidadesMedida.colocar_unidades_medida(Me.ColUnidad)

        'Cargar las impresoras locales
        Funciones.colocar_impresoras(Me.cbxImpresora)

        'Cargar las series de facturación, órdenes de servicio y nota de crédito.
        If Not Me.cbxEmpresa.SelectedValue Is Nothing Then
            Empresas.colocar_series(Me.cbxEmpresa.SelectedValue.ToString(), Me.cbxSerie, 1)
        End If
        'Si no encontró ninguna serie
        'Sacar folio de factura
        If cbxSerie.Items.Count = 0 Then
            cbxSerie.DropDownStyle = ComboBoxStyle.DropDown
            txtFolio.ReadOnly = False
            txtFolio.Text = "1"
        End If
        'fecha de hoy.
        Me.dtpFecha.Value = Now
        ' The date can only be set from three days back up to the current moment.
        Me.dtpFecha.MinDate = Now.AddDays(-3)
        Me.dtpFecha.MaxDate = Now
        Me.dtpHora.Value = Now
        _estaLlenando = False

        ' SelectedIndexChanged was ignored while filling, so the folio for the current series is
        ' fetched here explicitly.
        TraerSeries()

        Try
            ' If no company is selected, SelectedValue is Nothing and ToString throws, and the
            ' Catch reports that as no company registered. If cumple_condiciones leaves an error
            ' message, saving is disabled.
            Empresas.cumple_condiciones(Me.cbxEmpresa.SelectedValue.ToString(), False)
            If Empresas.mensajeDeError <> "" Then
                MessageBoxes.Show("Esta empresa no cuenta con los datos necesarios para realizar esta acción." & vbCrLf & _
                                    Empresas.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.saveButton.Enabled = False
            Else
                ' Saving is also disabled when verificarManifiestoSinFirmar returns True and today
                ' is past a fixed cutoff date.
                If Empresas.verificarManifiestoSinFirmar(Me.cbxEmpresa.SelectedValue.ToString(), True) And Now.Date > "2014-10-15" Then
                    Me.saveButton.Enabled = False
                End If
            End If
        Catch
            MessageBoxes.Show("No se ha encontrado ninguna empresa registrada.", "Error al cargar la empresa", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
        End Try

        'Aquí se debe de cargar el valor del iva
        cargarConfiguracion()
        ' Must follow cargarConfiguracion: for the lite edition it unchecks the auto print, mail
        ' and PDF boxes that the configuration has just set.
        delimitaVersiones()

        ''Ocultar la columna de impuestos retenidos.
        VerIVAretenido(False)
        VerISRRetenido(False)

        'Cargar los clientes en hilo paralelo
        cargar_clientes()

        actualizar_folios_paralelo()

        Empresas.Dispose()
        Comprobantes.Dispose()
        UnidadesMedida.Dispose()
        Funciones.Dispose()
        GC.Collect()
    End Sub

    Private Sub actualiza_folios_hilo()
        ' Runs actualizar_folios on a thread-pool task that is not awaited, so this call returns
        ' at once.
        Dim servidor = System.Threading.Tasks.Task.Factory.StartNew(New Action(AddressOf actualizar_folios))
    End Sub

    ''' <summary>
    ''' Runs on series change and once from Load, and does nothing while _estaLlenando is set or no
    ''' company is selected. The folio comes from clsEvlaFen for the company, series text and
    ''' document type, and Tag keeps a copy of the fetched value.
    ''' </summary>
    Private Sub TraerSeries() Handles cbxSerie.SelectedIndexChanged
        Dim folios As clsEvlaFen
        If Not Me.cbxEmpresa.SelectedValue Is Nothing And Not _estaLlenando Then
            folios = New clsEvlaFen(Me.cbxEmpresa.SelectedValue.ToString())
            folios.obtener_numero_factura(Me.cbxSerie.Text, Me.cbxTipoDeComprobante.SelectedValue)
            Me.txtFolio.Text = folios.FacturaOriginal
            Me.txtFolio.Tag = Me.txtFolio.Text
            folios.Dispose()
            GC.Collect()
        End If
    End Sub

    ''' <summary>
    ''' Applies the edition in My.Settings.TipoVersion. 1 locks company, series, branch and client
    ''' email and turns off printing, mail and PDF. 2 unlocks the selectors. 3 also enables the
    ''' extra buttons and reads three settings that show optional fields. Any other value only
    ''' disables the tooltip.
    ''' </summary>
    Private Sub delimitaVersiones()
        Select Case My.Settings.TipoVersion
            Case 1 'LITE
                Me.txtCorreoCliente.ReadOnly = True
                Me.cbxSerie.Enabled = False
                Me.cbxEmpresa.Enabled = False
                Me.chbSucursal.Enabled = False
                Me.chbEnviarCorreo.Enabled = False
                Me.chbEnviarCorreo.Checked = False
                Me.chbGenerarPDF.Enabled = False
                Me.chbGenerarPDF.Checked = False
                Me.chbImprimir.Enabled = False
                Me.chbImprimir.Checked = False
                Me.cbxImpresora.Enabled = False
                Me.tabImpLocales.Visible = False
            Case 2 'Medium
                Me.txtCorreoCliente.ReadOnly = False
                Me.cbxSerie.Enabled = True
                Me.cbxEmpresa.Enabled = True
                Me.chbSucursal.Enabled = True
                SuperTooltip1.Enabled = False
            Case 3 '3 MetroBill
                Me.txtCorreoCliente.ReadOnly = False
                Me.cbxSerie.Enabled = True
                Me.cbxEmpresa.Enabled = True
                Me.chbSucursal.Enabled = True
                SuperTooltip1.Enabled = False
                Me.btnCIEDU.Enabled = True
                Me.btnComplementos.Enabled = True
                Me.btnADO.Enabled = True

                'COMPORTAMIENTO DE _ORDEN_COMPRA
                Dim verOrden As Boolean = CBool(clsConfiguracion.LeerVariable("MOSTRAR_ORDEN_COMPRA"))
                If verOrden Then
                    Me.lblNoProv.Visible = True
                    Me.lblOrdComp.Visible = True
                    Me.txtNoProv.Visible = True
                    Me.txtOrdComp.Visible = True
                Else
                    Me.lblNoProv.Visible = False
                    Me.lblOrdComp.Visible = False
                    Me.txtNoProv.Visible = False
                    Me.txtOrdComp.Visible = False
                End If


                'COMPORTAMIENTO DE _DIAS_RENTA
                Dim diasRenta As Boolean = CBool(clsConfiguracion.LeerVariable("MOSTRAR_DIAS_RENTA"))
                ' This overrides the ColDias visibility set from MOSTRAR_DIAS in
                ' cargarConfiguracion, and _estaVisibleDias records the result for the rest of the
                ' class.
                If diasRenta Then
                    Me.dgvProductos.Columns.Item("ColDias").Visible = True
                    _estaVisibleDias = True
                Else
                    Me.dgvProductos.Columns.Item("ColDias").Visible = False
                    _estaVisibleDias = False
                End If


                'COMPORTAMIENTO DE _PROPINA
                Dim verPropina As Boolean = CBool(clsConfiguracion.LeerVariable("MOSTRAR_PROPINA"))
                If verPropina Then
                    Me.txtPropina.Visible = True
                    Me.btnAgregarPropina.Visible = True
                    Me.chbPropinasPorcentaje.Visible = True
                Else
                    Me.txtPropina.Visible = False
                    Me.btnAgregarPropina.Visible = False
                    Me.chbPropinasPorcentaje.Visible = False
                End If


            Case Else
                'Version indefinida, trata MetroBill
                SuperTooltip1.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Reads tax rates, price-inclusion flags, auto actions and printer from the configuration. Any
    ''' exception silently stops the reading and leaves the remaining fields unchanged. The labels
    ''' and cell defaults below are still set from whatever rates were read.
    ''' </summary>
    Private Sub cargarConfiguracion()

        Try
            _tasaIVA = clsConfiguracion.LeerVariable("TASA_IVA")
            _tasaIEPS = clsConfiguracion.LeerVariable("TASA_IEPS")
            _tasaISRRet = clsConfiguracion.LeerVariable("TASA_ISR_RET")
            _tasaIVARet = clsConfiguracion.LeerVariable("TASA_IVA_RET")

            _incluirIVA = clsConfiguracion.LeerVariable("INCLUIR_IVA")
            _incluirIEPS = clsConfiguracion.LeerVariable("INCLUIR_IEPS")
            _incluirISH = clsConfiguracion.LeerVariable("INCLUIR_ISH")
            Me.ColDias.Visible = clsConfiguracion.LeerVariable("MOSTRAR_DIAS")

            chbImprimir.Checked = CBool(clsConfiguracion.LeerVariable("AUTO_IMPRIMIR"))
            chbEnviarCorreo.Checked = CBool(clsConfiguracion.LeerVariable("AUTO_MAIL"))
            chbGenerarPDF.Checked = CBool(clsConfiguracion.LeerVariable("AUTO_PDF"))


            Dim keep As String = clsConfiguracion.LeerVariable("IMPRESORA")
            For Each va As String In cbxImpresora.Items
                ' Each item is compared with its spaces removed against the stored name, so item
                ' "Printer A" matches a stored "PrinterA". If several items match, the last one
                ' stays selected.
                If va.Replace(" ", "") = keep Then
                    cbxImpresora.SelectedItem = va
                End If
            Next
            rbTicket.Checked = CBool(clsConfiguracion.LeerVariable("TICKET"))
            Me._mostrarImpLocs = clsConfiguracion.LeerVariable("MOSTRAR_IMPLOCS").Split(",")

            ' Prefixes the price header with an asterisk and builds a note naming each tax the
            ' typed price includes.
            If _incluirIEPS Or _incluirIVA Or _incluirISH Then
                Me.ColPrecio.HeaderText = "*" & Me.ColPrecio.HeaderText

                Dim nota As String = "* El precio descrito incluirá:"
                If _incluirIVA Then
                    nota &= " IVA,"
                End If
                If _incluirIEPS Then
                    nota &= " IEPS,"
                End If
                If _incluirISH Then
                    nota &= " ISH,"
                End If
                ' Drops the trailing comma, so with IVA and ISH included the note ends with " IVA,
                ' ISH".
                nota = nota.Substring(0, nota.Length - 1)

                Me.lblNota.Text = nota
                Me.lblNota.Visible = True

            End If
        Catch ex As Exception

        End Try

        ' NullValue is what an empty cell shows and returns as FormattedValue. New rows therefore
        ' display the configured rate and pass the tax-rate check in esInformacionCompleta.
        Me.ColTasaIVA.DefaultCellStyle.NullValue = _tasaIVA
        Me.lblTasalIVA.Text = _tasaIVA & "%:"

        Me.ColTasaIVARet.DefaultCellStyle.NullValue = _tasaIVARet
        Me.lblTasaIVARet.Text = _tasaIVARet & "%:"
        Me.lblTasaISRRetenido.Text = _tasaISRRet & "%:"

        Me.ColTasaIEPS.DefaultCellStyle.NullValue = _tasaIEPS
        Me.lblTasaIEPS.Text = _tasaIEPS & "%:"

        Me.AgregarImpuestosLocalesAutomaticos()
    End Sub

    ''' <summary>
    ''' Cancelling keeps the user in the cell until a valid value is typed. Quantity, price, days
    ''' and IVA amount only need to be numeric, so negatives pass. Discount must be non-negative and
    ''' not above the row's amount. Tax rates must be non-negative and below 100.
    ''' </summary>
    Private Sub dgvProductos_CellValidating(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvProductos.CellValidating
        With Me.dgvProductos.Rows(e.RowIndex)
            Select Case e.ColumnIndex
                Case .Cells("ColCantidad").ColumnIndex, .Cells("ColPrecio").ColumnIndex, .Cells("ColDias").ColumnIndex, .Cells("ColImporteIVA").ColumnIndex
                    e.Cancel = Not valida_formato_numero(e.FormattedValue.ToString, False, False, False, 0)
                Case .Cells("ColDescuento").ColumnIndex
                    ' The limit is the row's current amount: with an amount of 250, a discount of
                    ' 300 is rejected. If the amount is 0 the limit is ignored, because
                    ' valida_formato_numero applies only a positive limit.
                    e.Cancel = Not valida_formato_numero(e.FormattedValue.ToString, True, False, False, CDbl(.Cells("ColImporte").FormattedValue))
                Case .Cells("ColTasaIVA").ColumnIndex, .Cells("ColTasaIEPS").ColumnIndex, .Cells("ColTasaIVARet").ColumnIndex, .Cells("colTasaISH").ColumnIndex
                    e.Cancel = Not valida_formato_numero(e.FormattedValue.ToString, True, False, True, 0)
            End Select
            If e.Cancel Then
                ToastNotification.Show(Me, "Valor inválido." & vbNewLine _
                                       & "Por favor introduzca un valor adecuado para la columna """ & Me.dgvProductos.Columns(e.ColumnIndex).HeaderText & """.", _
                                       My.Resources.advertencia32, 5000, eToastGlowColor.Orange, eToastPosition.BottomCenter)

            End If
        End With
        ' In the lite edition, once the grid reaches three rows (two items plus the new-row
        ' placeholder), adding rows is turned off. That removes the placeholder and caps the
        ' invoice at two items.
        If My.Settings.TipoVersion = 1 Then
            If Me.dgvProductos.AllowUserToAddRows Then
                If Me.dgvProductos.Rows.Count > 2 Then
                    Me.dgvProductos.SuspendLayout()

                    Me.dgvProductos.AllowUserToAddRows = False

                    Me.dgvProductos.ResumeLayout()
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies the requested bounds in order and rejects at the first one broken: not negative,
    ''' strictly positive, below 100, then at most valor_limite when that limit is above zero. With
    ''' menor_cien set, "99.9" passes and "100" fails.
    ''' </summary>
    Private Function valida_formato_numero(ByVal cadena_numero As String, ByVal es_positivo As Boolean, ByVal mayor_cero As Boolean, ByVal menor_cien As Boolean, ByVal valor_limite As Double) As Boolean
        Dim numero As Double
        If Not IsNumeric(cadena_numero) Then
            Return False
        End If
        numero = CDbl(cadena_numero)
        If es_positivo Then
            If numero < 0 Then
                Return False
            End If
        End If
        If mayor_cero Then
            If numero <= 0 Then
                Return False
            End If
        End If
        If menor_cien Then
            If numero >= 100 Then
                Return False
            End If
        End If
        If valor_limite > 0 Then
            If numero > valor_limite Then
                Return False
            End If
        End If
        numero = Nothing
        GC.Collect()
        Return True
    End Function
    ''' <summary>
    ''' The folio box accepts only digits, control keys such as Backspace, and separator characters
    ''' such as space; letters, dots and minus signs are discarded as typed.
    ''' </summary>
    Private Sub txtFolio_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFolio.KeyPress
        If Char.IsDigit(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then 'Esta estaba antes, supongo que es util para imprimir
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

End Class
End Namespace
