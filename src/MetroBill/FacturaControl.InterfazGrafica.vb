' Prepares and validates the invoice-entry control. On load it fills the company, branch,
' voucher-type, unit, printer and series lists, reads system settings, applies the edition limits,
' and then loads clients and folios. esInformacionCompleta checks things in a fixed order: the
' folio, each article row, the client held by the client form, the payment form and the company's
' requirements. It returns False at the first gap. Every message goes through MensajeError, so the
' same checks can also run silently. Cells in the product grid are checked one by one with
' valida_formato_numero as they are edited, and _estaLlenando keeps TraerSeries idle while the
' lists are being filled.
Imports System.Threading
Imports System.Math


Imports System.Security.Permissions
Imports System.Security
Imports System.Security.Cryptography.Xml
Imports System.Xml.Schema
Imports System.Security.Cryptography.X509Certificates
Imports Ionic.Zip
Imports System.Deployment.Application
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
Imports Ticket_Termico1.Documento
Imports Ticket_Termico1.Documento.TextoJustificacion
Imports Ticket_Termico1.Documento.LineaSimboloTextoCantidad
Imports Ticket_Termico1.Documento.LineaSimboloTextoValor
Imports Ticket_Termico1.Documento.ContenidoTabla
Imports Ticket_Termico1.ComandosImpresora
Imports Ticket_Termico1.Documento.Linea
Imports CFDI32
Imports CFDI33Clases
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports CFDI32.ComprobanteTimbrado
Imports System.ComponentModel
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports MySql.Data
Imports CFDI33
Imports MetroBill.ClsConexion
Imports MetroBill.clsEmpresas
Imports MetroBill.clsFunciones

Namespace MetroBill
Partial Public Class FacturaControl
#Region "InterfazGráfica"

    ''' <summary>Determina si toda la información necesaria en cuanto a: producto, tasas, cliente, método de pago, etc. se encuentra presente y llena, para presentar un mensaje de advertencia al usuario indicándole qué información es la que hace falta ingresar.</summary>
    ''' <returns>True si toda la información está completa, o False si hay algún dato faltante.</returns>
    ''' <remarks>El mensaje se muestra al usuario por medio de un Message Box estándar cuando mostrarMensajes es True.</remarks>
    Public Function esInformacionCompleta(ByVal mostrarMensajes As Boolean) As Boolean

        ' The client form is created on demand and holds the stored client data; the checks below
        ' compare its fields with this control's text boxes and treat the form's values as the
        ' ones to validate.
        If _frmCliente Is Nothing Then
            _frmCliente = New frmClienteNuevo
        End If

        ' An empty folio passes this check. Only non-empty text that IsNumeric rejects stops
        ' validation, and IsNumeric also accepts decimal text such as "12.5".
        If Not txtFolio.Text = "" Then
            If Not IsNumeric(txtFolio.Text) Then
                MensajeError(mostrarMensajes, "El folio debe ser numérico", "Folio incorrecto", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtFolio.Focus()
                Return False
            End If
        End If

        ' The last grid row is the empty row for new entries, so a count of 1 means no articles
        ' were typed (0 once the free edition's two-row rule has turned adding rows off).
        If Me.dgvProductos.RowCount <= If(Me.dgvProductos.AllowUserToAddRows, 1, 0) Then
            ' When mostrarMensajes is False, MensajeError shows nothing, so the function just
            ' returns False without telling the user.
            MensajeError(mostrarMensajes, "No ha introducido ningún articulo", "Sin articulos", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        Else
            Dim unFila As DataGridViewRow
            ' Stops before that empty entry row. Only the first missing field is reported per call;
            ' articles are numbered from 1 in the message.
            For i As Integer = 0 To Me.dgvProductos.RowCount - If(Me.dgvProductos.AllowUserToAddRows, 2, 1)
                unFila = Me.dgvProductos.Rows(i)
                ' Convert.ToString turns a Nothing cell value into an empty string, so a null
                ' description and a blank one are caught by the same test.
                If Convert.ToString(unFila.Cells("ColDescripcion").Value).Trim = "" Then
                    'Si la descripción está vacía o nula, mandar mensaje de error.
                    MensajeError(mostrarMensajes, "La descripción es obligatoria" & vbCrLf &
                                                  "El artículo #" & CStr(i + 1) & " no tiene descripción", "Información faltante", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return False
                ElseIf "".Equals(unFila.Cells("ColCantidad").FormattedValue) Or unFila.Cells("ColCantidad").FormattedValue Is Nothing Then
                    'Si la cantidad está vacía o nula, mandar mensaje de error.
                    MensajeError(mostrarMensajes, "La cantidad es obligatoria" & vbCrLf &
                                                  "El artículo #" & CStr(i + 1) & " no tiene cantidad", "Información faltante", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return False
                ElseIf "".Equals(unFila.Cells("ColPrecio").FormattedValue) Or unFila.Cells("ColPrecio").FormattedValue Is Nothing Then
                    'Si el precio está vacío o nulo, mandar mensaje de error.
                    MensajeError(mostrarMensajes, "El precio es obligatorio" & vbCrLf &
                                                  "El artículo #" & CStr(i + 1) & " no tiene precio", "Información faltante", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return False
                ElseIf "".Equals(unFila.Cells("ColTasaIVA").FormattedValue) Or unFila.Cells("ColTasaIVA").FormattedValue Is Nothing Then
                    'Si la tasa de IVA está vacía o nula, mandar mensaje de error.
                    MensajeError(mostrarMensajes, "La tasa de IVA es obligatorio" & vbCrLf &
                                                  "El artículo #" & CStr(i + 1) & " no tiene tasa de IVA", "Información faltante", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return False
                ElseIf "".Equals(unFila.Cells("ColUnidad").FormattedValue.ToString.Trim) Then

                    'Si la unidad de medida está vacía, mandar mensaje de error.
                    MensajeError(mostrarMensajes, "La unidad de medida es obligatoria" & vbCrLf &
                                                  "El artículo #" & CStr(i + 1) & " no tiene unidad de medida", "Información faltante", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return False
                End If

                unFila = Nothing
            Next
        End If


        'El usuario desea registrar el correo electrónico de su cliente.
        If _frmCliente Is Nothing Or _frmCliente.lblCodigoCliente.Text = "[CODIGO]" And (txtRFCCliente.Text <> "" Or txtNombreCliente.Text <> "" Or txtCorreoCliente.Text <> "") Then
            ' This runs when the client form still shows the "[CODIGO]" placeholder (the client
            ' has no stored code) while some client data was typed here. The client is registered
            ' first, and if that fails the whole validation ends with False.
            Dim result = agregar_cliente_nuevo()
            If Not result Then
                Return False
            End If
        End If

        ' A typed RFC that differs from the stored one is settled before the client checks. Yes
        ' copies it into the client form and saves through Guardar_Cliente_Auto; any other answer
        ' puts the stored RFC back in the text box. With messages off, MensajeError returns No, so
        ' the typed RFC is silently replaced by the stored one.
        If _frmCliente.txtRFC.Text <> txtRFCCliente.Text Then
            Dim elResult As Boolean = MensajeError(mostrarMensajes, "Se ha cambiado el RFC de su cliente." & vbCrLf &
                                                  "¿Desea actualizarlo en base de datos?", "Datos de cliente modificados.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes
            If elResult Then
                _frmCliente.txtRFC.Text = txtRFCCliente.Text
                _frmCliente.Guardar_Cliente_Auto()

            Else
                txtRFCCliente.Text = _frmCliente.txtRFC.Text
            End If
        End If

        ' The name follows the same rule as the RFC: Yes saves the typed name to the client form
        ' and the database, while No or silent mode restores the stored name in the text box.
        If _frmCliente.txtNombre.Text <> txtNombreCliente.Text Then
            Dim elResult As Boolean = MensajeError(mostrarMensajes, "Se ha cambiado el Nombre de su cliente." & vbCrLf &
                                                  "¿Desea actualizarlo en base de datos?", "Datos de cliente modificados.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes
            If elResult Then
                _frmCliente.txtNombre.Text = txtNombreCliente.Text
                _frmCliente.Guardar_Cliente_Auto()

            Else
                txtNombreCliente.Text = _frmCliente.txtNombre.Text
            End If
        End If

        ' From here the client is checked through the client form's fields. When messages are
        ' shown, the form is opened with Foco set to the first missing field so the user lands on
        ' it.
        If _frmCliente.txtRFC.Text.Trim = "" Then
            MensajeError(mostrarMensajes, "Por favor ingrese un cliente receptor para su factura.", "Sin cliente.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            If mostrarMensajes Then
                _frmCliente.Foco = frmClienteNuevo.ElementoEnfocado.RFC
                MostrarCliente()
            End If
            Return False
        ElseIf _frmCliente.txtRFC.Text.Trim.Length <= 11 Then
            ' Any RFC of 11 or fewer trimmed characters is refused, so "ABC123" fails while 12- or
            ' 13-character values pass.
            MensajeError(mostrarMensajes, "El RFC debe constar de al menos 12 caracteres", "RFC incorrecto", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            If mostrarMensajes Then
                _frmCliente.Foco = frmClienteNuevo.ElementoEnfocado.RFC
                MostrarCliente()
            End If
            Return False
        ElseIf _frmCliente.txtNombre.Text.Trim = "" Then
            MensajeError(mostrarMensajes, "El nombre del cliente no puede estar vacío", "Información faltante", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            If mostrarMensajes Then
                _frmCliente.Foco = frmClienteNuevo.ElementoEnfocado.Nombre
                MostrarCliente()
            End If
            Return False
        ElseIf _frmCliente.txtCalle.Text.Trim = "" Then
            MensajeError(mostrarMensajes, "El campo de calle está vacío", "Dirección sin calle", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If mostrarMensajes Then
                _frmCliente.Foco = frmClienteNuevo.ElementoEnfocado.Calle
                MostrarCliente()
            End If
            Return False
        ElseIf _frmCliente.txtPais.Text.Trim = "" Then
            MensajeError(mostrarMensajes, "El campo de país está vacío", "Dato faltante", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If mostrarMensajes Then
                _frmCliente.Foco = frmClienteNuevo.ElementoEnfocado.Pais
                MostrarCliente()
            End If
            Return False
        End If

        ' While a retention total is hidden, its text box is reset to zero, formatted as currency
        ' with the configured number of decimals, so it never keeps an earlier amount.
        If _verIvaRetenido = False Then
            txtIVARetenido.Text = FormatCurrency(0, My.MySettings.Default.NumDecimales)
        End If

        If _verIsrRetenido = False Then
            txtISRRetenido.Text = FormatCurrency(0, My.MySettings.Default.NumDecimales)
        End If


        ' The payment form is also created on demand. A new one reports estaLleno as False, so an
        ' invoice whose payment was never opened fails here.
        If _frmPago Is Nothing Then
            _frmPago = New frmCFDPago
        End If

        ' With messages on, the payment form is opened so the user can fill it in right away.
        If _frmPago.estaLleno = False Then
            MensajeError(mostrarMensajes, "No ha definido el método de pago", "Sin método de pago", MessageBoxButtons.OK, MessageBoxIcon.Information)
            If mostrarMensajes Then
                MostrarPago()
            End If
            Return False
        End If

        'Verifica si el método de pago está seleccionado.
        If _frmPago.cbxMetodoDePago.SelectedValue Is Nothing Then
            ' A filled payment form can still have no selected method. In that case only the
            ' message is shown and the form is not opened.
            MensajeError(mostrarMensajes, "No ha definido el método de pago", "Sin método de pago", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If

        ' The company requirements are checked only when a company is selected; cumple_condiciones
        ' reports problems through mensajeDeError. The Finally block disposes the helper even when
        ' the early Return is taken.
        Dim Empresas As New clsEmpresas
        Try
            If Not cbxEmpresa.SelectedValue Is Nothing Then
                Empresas.cumple_condiciones(cbxEmpresa.SelectedValue.ToString(), False)
            End If
            If Not Empresas.mensajeDeError = "" Then
                MensajeError(mostrarMensajes, Empresas.mensajeDeError, "Campos faltantes", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If
        Finally
            Empresas.Dispose()
        End Try


        Return True
    End Function

    ''' <summary>
    ''' Shows the box only when mostrarMensaje is True and returns the button that was pressed.
    ''' Otherwise it returns No, which the Yes/No questions above treat as a refusal.
    ''' </summary>
    Private Function MensajeError(ByVal mostrarMensaje As Boolean, ByVal detalle As String, ByVal titulo As String,
                                  ByVal botones As MessageBoxButtons, ByVal icono As MessageBoxIcon) As DialogResult
        If mostrarMensaje Then
            Return MessageBoxes.Show(detalle, titulo, botones, icono)
        End If

        Return System.Windows.Forms.DialogResult.No

    End Function

    ''' <summary>
    ''' The ticket/paper choice and the printer list can be used only while printing is checked.
    ''' </summary>
    Private Sub chbImprimir_CheckedChanged(sender As Object, e As EventArgs) Handles chbImprimir.CheckedChanged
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


    Private Sub FacturaControl_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Leave
    End Sub

    'carga los catálogos, la configuración y los clientes desde la base de datos
    Private Sub FacturaControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' classEmpresa is kept until the end because it also loads the series and checks the
        ' company's requirements; classSucursales is disposed right after use in its own Finally.
        Dim classEmpresa As New clsEmpresas
        Dim classTipoComprobante As New clsTipoComprobante
        Dim classSucursales As clsSucursales
        Dim classFunciones As New clsFunciones
        Dim classUnidadMedida As New clsUnidadMedida

        btnCliente.Pulse(0)


        ' While _estaLlenando is True, selection changes raised by filling the combos leave
        ' TraerSeries idle. It is cleared just before TraerSeries is called explicitly once
        ' everything is loaded.
        _estaLlenando = True

        classEmpresa.colocar_empresas(cbxEmpresa)

        classSucursales = New clsSucursales
        Try
            ' The branches depend on the company selected by the previous step, so the company
            ' list has to be filled first.
            classSucursales.colocar_sucursales(cbxSucursales, cbxEmpresa.SelectedValue)
        Finally
            If Not classSucursales Is Nothing Then
                classSucursales.Dispose()
            End If
        End Try

        classTipoComprobante.colocar_tipos_comprobante(cbxTipoDeComprobante)

        classUnidadMedida.colocar_unidades_medida(ColUnidad)

        classFunciones.colocar_impresoras(cbxImpresora)

        If Not cbxEmpresa.SelectedValue Is Nothing Then
            classEmpresa.colocar_series(cbxEmpresa.SelectedValue.ToString, cbxSerie, 1)
        End If

        ' If the company has no series, the series box becomes free text and the folio becomes
        ' editable, starting at "1".
        If cbxSerie.Items.Count = 0 Then
            cbxSerie.DropDownStyle = ComboBoxStyle.DropDown
            txtFolio.ReadOnly = False
            txtFolio.Text = "1"
        End If


        ' The invoice date may go back three days from the moment of loading but no further, and
        ' never forward. Loaded at noon, the earliest allowed value is noon three days earlier.
        dtpFecha.Value = Now
        dtpFecha.MinDate = Now.AddDays(-3)
        dtpFecha.MaxDate = Now
        dtpHora.Value = Now

        _estaLlenando = False
        TraerSeries()
        Try
            ' With no company selected, SelectedValue.ToString throws; the Catch detects this and
            ' reports that no company is registered. Any other failure shows its message and
            ' disables saving.
            classEmpresa.cumple_condiciones(cbxEmpresa.SelectedValue.ToString(), False)
            If Not classEmpresa.mensajeDeError = "" Then
                MessageBoxes.Show("Esta empresa no cuenta con los datos necesarios para realizar esta acción." & vbCrLf & classEmpresa.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                saveButton.Enabled = False
            Else

                ' A company with an unsigned manifest also has saving disabled once today is past
                ' the fixed cutoff used in the comparison.
                Dim faltaFirmar As Boolean = classEmpresa.verificarManifiestoSinFirmar(cbxEmpresa.SelectedValue.ToString(), True)
                If faltaFirmar And Now.Date > "2014-10-15" Then
                    saveButton.Enabled = False
                End If
            End If
        Catch ex As Exception
            If cbxEmpresa.SelectedValue Is Nothing Then
                MessageBoxes.Show("No se ha encontrado ninguna empresa registrada.", "Error al cargar la empresa", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBoxes.Show(ex.Message, "Error al cargar la empresa", MessageBoxButtons.OK, MessageBoxIcon.Error)
                saveButton.Enabled = False
            End If

        End Try

        ' The settings are read before delimitaVersiones, so the free edition's limits override
        ' the auto print, mail and PDF choices just loaded from configuration.
        cargarConfiguracion()
        delimitaVersiones()


        ' Both retention groups start hidden, which also lets the validation reset their totals to
        ' zero.
        VerIVAretenido(False)

        VerISRRetenido(False)

        cargar_clientes()

        actualizar_folios_paralelo()

        ' These helpers are disposed by hand; GC.Collect then forces a collection after the load.
        classEmpresa.Dispose()
        classTipoComprobante.Dispose()
        classUnidadMedida.Dispose()
        classFunciones.Dispose()

        GC.Collect()
    End Sub

    Private Sub actualiza_folios_hilo()
        ' Starts actualizar_folios on a thread-pool task and returns at once; the Task is held
        ' only in a local variable and nothing waits for it.
        Dim folios_thread As Task = Threading.Tasks.Task.Factory.StartNew(AddressOf actualizar_folios)
    End Sub

    Private Sub TraerSeries() Handles cbxSerie.SelectedIndexChanged
        ' Asks for the next invoice number for the chosen series and the voucher type's selected
        ' value. The number is shown as the folio and a copy is kept in Tag. This does nothing
        ' while the lists are loading or when no company is selected.
        If Not cbxEmpresa.SelectedValue Is Nothing And Not _estaLlenando Then
            Dim classFacturas As New clsEvlaFen(cbxEmpresa.SelectedValue.ToString)
            classFacturas.obtener_numero_factura(cbxSerie.Text, CInt(cbxTipoDeComprobante.SelectedValue))
            txtFolio.Text = classFacturas.FacturaOriginal
            txtFolio.Tag = txtFolio.Text
            classFacturas.Dispose()
            GC.Collect()
        End If
    End Sub
    ''' <summary>
    ''' Cuando la versión es Gratis, no se pueden editar los correos de los clientes ni series
    ''' </summary>
    Private Sub delimitaVersiones()
        ' The free edition locks the client e-mail, series, company and branch, and turns off and
        ' unchecks auto mail, PDF and print. The licensed edition unlocks the editable fields.
        ' Platino also enables three extra buttons and shows optional fields according to
        ' configuration.
        Select Case My.MySettings.Default.TipoVersion
            Case clsPersonalizacion.Version.Free
                txtCorreoCliente.ReadOnly = True
                cbxSerie.Enabled = False
                cbxEmpresa.Enabled = False
                chbSucursal.Enabled = False

                chbEnviarCorreo.Enabled = False
                chbEnviarCorreo.Checked = False
                chbGenerarPDF.Enabled = False
                chbGenerarPDF.Checked = False
                chbImprimir.Enabled = False
                chbImprimir.Checked = False
                cbxImpresora.Enabled = False

                tabImpLocales.Visible = False

            Case clsPersonalizacion.Version.Licenciada
                txtCorreoCliente.ReadOnly = False
                cbxSerie.Enabled = True
                cbxEmpresa.Enabled = True
                chbSucursal.Enabled = True
                SuperTooltip1.Enabled = False
            Case clsPersonalizacion.Version.Platino
                'nos ayudara a mostrar u ocultar los controles opcionales
                Dim elceds As Boolean
                txtCorreoCliente.ReadOnly = False
                cbxSerie.Enabled = True
                cbxEmpresa.Enabled = True
                chbSucursal.Enabled = True
                SuperTooltip1.Enabled = False
                btnCIEDU.Enabled = True
                btnComplementos.Enabled = True
                btnADO.Enabled = True

                ' Each optional group is shown or hidden by its own configuration flag, converted
                ' to Boolean when assigned.
                elceds = clsConfiguracion.LeerVariable("MOSTRAR_ORDEN_COMPRA")
                If elceds Then
                    lblNoProv.Visible = True
                    lblOrdComp.Visible = True
                    txtNoProv.Visible = True
                    txtOrdComp.Visible = True
                Else
                    lblNoProv.Visible = False
                    lblOrdComp.Visible = False
                    txtNoProv.Visible = False
                    txtOrdComp.Visible = False
                End If

                elceds = clsConfiguracion.LeerVariable("MOSTRAR_DIAS_RENTA")
                If elceds Then
                    ' This runs after cargarConfiguracion, so in Platino the MOSTRAR_DIAS_RENTA
                    ' flag decides the days column in place of MOSTRAR_DIAS. _estaVisibleDias
                    ' records the outcome.
                    dgvProductos.Columns("ColDias").Visible = True
                    _estaVisibleDias = True
                Else
                    dgvProductos.Columns("ColDias").Visible = False
                    _estaVisibleDias = False
                End If

                elceds = clsConfiguracion.LeerVariable("MOSTRAR_PROPINA")
                If elceds Then
                    txtPropina.Visible = True
                    btnAgregarPropina.Visible = True
                    chbPropinasPorcentaje.Visible = True
                Else
                    txtPropina.Visible = False
                    btnAgregarPropina.Visible = False
                    chbPropinasPorcentaje.Visible = False
                End If
            ' Any other edition only turns off the tooltip and keeps the designer settings.
            Case Else
                SuperTooltip1.Enabled = False

        End Select
    End Sub


    ''' <summary>
    ''' Sirve para cargar los datos que tenemos en db. Configuracion del sistema. 
    ''' </summary>
    Private Sub cargarConfiguracion()
        ' Any failure while reading a setting skips the remaining reads and shows a warning; the
        ' rate labels and default cell values below are still set with whatever was read.
        Try
            ' The rates and include flags are kept in fields for later use. A stored value that
            ' cannot be converted to the field's type throws and skips the rest of the reads.
            _tasaIVA = clsConfiguracion.LeerVariable("TASA_IVA")
            _tasaIEPS = clsConfiguracion.LeerVariable("TASA_IEPS")
            _tasaISRRet = clsConfiguracion.LeerVariable("TASA_ISR_RET")
            _tasaIVARet = clsConfiguracion.LeerVariable("TASA_IVA_RET")
            _incluirIVA = clsConfiguracion.LeerVariable("INCLUIR_IVA")
            _incluirIEPS = clsConfiguracion.LeerVariable("INCLUIR_IEPS")
            _incluirISH = clsConfiguracion.LeerVariable("INCLUIR_ISH")
            ColDias.Visible = clsConfiguracion.LeerVariable("MOSTRAR_DIAS")

            chbImprimir.Checked = clsConfiguracion.LeerVariable("AUTO_IMPRIMIR")
            chbEnviarCorreo.Checked = clsConfiguracion.LeerVariable("AUTO_MAIL")
            chbGenerarPDF.Checked = clsConfiguracion.LeerVariable("AUTO_PDF")
            Dim elImpresora As String = clsConfiguracion.LeerVariable("IMPRESORA")

            ' Spaces are removed only from the list items, so a stored name "TicketPrinter"
            ' selects the item "Ticket Printer". If several items match, the last one wins.
            For Each item As String In cbxImpresora.Items
                If item.Replace(" ", "") = elImpresora Then
                    cbxImpresora.SelectedItem = item
                End If
            Next

            rbTicket.Checked = clsConfiguracion.LeerVariable("TICKET")
            ' The comma-separated value becomes an array, so "A,B" gives two entries;
            ' AgregarImpuestosLocalesAutomaticos runs later, after this array is set.
            _mostrarImpLocs = clsConfiguracion.LeerVariable("MOSTRAR_IMPLOCS").Split(",")

            ' When any tax is included in prices, the price header gets an asterisk and a note
            ' lists those taxes. With IVA and ISH included, the note reads "* El precio descrito
            ' incluirá: IVA, ISH".
            If _incluirIEPS Or _incluirIVA Or _incluirISH Then

                ColPrecio.HeaderText = "*" + ColPrecio.HeaderText

                Dim elMensaje As String = "* El precio descrito incluirá:"

                If _incluirIVA Then
                    elMensaje &= " IVA,"
                End If
                If _incluirIEPS Then
                    elMensaje &= " IEPS,"

                End If
                If _incluirISH Then

                    elMensaje &= " ISH,"
                End If

                ' At least one tax was appended inside this block, so the text always ends with a
                ' comma, and this removes it.
                elMensaje = elMensaje.Substring(0, elMensaje.Length - 1)

                lblNota.Text = elMensaje

                lblNota.Visible = True
            End If

        Catch ex As Exception
            MessageBoxes.Show("No se pudo leer la configuración del sistema." & vbCrLf & ex.Message, "Error de configuración", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try


        ' NullValue is what an empty rate cell shows and reports as its FormattedValue, so
        ' unedited rows carry the configured default rate and pass the rate check in
        ' esInformacionCompleta.
        ColTasaIVA.DefaultCellStyle.NullValue = _tasaIVA
        lblTasalIVA.Text = _tasaIVA & "%:"
        ColTasaIVARet.DefaultCellStyle.NullValue = _tasaIVARet
        lblTasaIVARet.Text = _tasaIVARet & "%:"
        lblTasaISRRetenido.Text = _tasaISRRet & "%:"
        ColTasaIEPS.DefaultCellStyle.NullValue = _tasaIEPS
        lblTasaIEPS.Text = _tasaIEPS & "%:"
        ' Runs after the rates and the local-tax list are known, whether or not reading the
        ' settings failed.
        AgregarImpuestosLocalesAutomaticos()

    End Sub


    Private Sub dgvProductos_CellValidating(ByVal sender As Object, ByVal e As DataGridViewCellValidatingEventArgs) Handles dgvProductos.CellValidating
        Dim unFila As DataGridViewRow = dgvProductos.Rows(e.RowIndex)

        ' Columns not listed here are accepted without checks; the Select matches the edited
        ' column against each named column's index.
        Select Case e.ColumnIndex
            Case unFila.Cells("ColCantidad").ColumnIndex, unFila.Cells("ColPrecio").ColumnIndex, unFila.Cells("ColDias").ColumnIndex, _
            unFila.Cells("ColImporteIVA").ColumnIndex
                ' These columns only need to be numeric, so "0" and "-2" are accepted here.
                e.Cancel = Not valida_formato_numero(e.FormattedValue.ToString, False, False, False, 0)
            Case unFila.Cells("ColDescuento").ColumnIndex
                ' The discount must be non-negative and no greater than the row's current amount.
                ' With an amount of 100, "150" is refused and "100" is accepted; an amount of 0
                ' removes the cap.
                e.Cancel = Not valida_formato_numero(e.FormattedValue.ToString, True, False, False, unFila.Cells("ColImporte").FormattedValue)
            Case unFila.Cells("ColTasaIVA").ColumnIndex, unFila.Cells("ColTasaIEPS").ColumnIndex, unFila.Cells("ColTasaIVARet").ColumnIndex, _
            unFila.Cells("colTasaISH").ColumnIndex
                ' Rates must be from 0 up to, but not including, 100: "16" passes, while "100" and
                ' "-1" fail.
                e.Cancel = Not valida_formato_numero(e.FormattedValue.ToString, True, False, True, 0)
        End Select

        ' A cancelled cell stays in edit mode, and a five-second toast names the column by its
        ' header text.
        If e.Cancel Then
            Call ToastNotification.Show(Me, "Valor inválido." & vbCrLf & "Por favor introduzca un valor adecuado para la columna """ & _
                                        Me.dgvProductos.Columns(e.ColumnIndex).HeaderText & """.", My.Resources.advertencia32, 5000, eToastGlowColor.Red, _
                                        eToastPosition.BottomCenter)
        End If

        unFila = Nothing

        ' In the free edition, once the grid holds three rows (two articles plus the new-entry
        ' row), adding rows is turned off. This removes the entry row and leaves two articles.
        If My.MySettings.Default.TipoVersion = clsPersonalizacion.Version.Free Then
            If Me.dgvProductos.AllowUserToAddRows Then
                If Me.dgvProductos.Rows.Count > 2 Then
                    Me.dgvProductos.SuspendLayout()
                    Me.dgvProductos.AllowUserToAddRows = False
                    Me.dgvProductos.ResumeLayout()
                End If
            End If
        End If
    End Sub


    ''' <summary>Valida que una cadena de texto (recibida en formato string), efectivamente sea numérica, y adicionalmente que sea positiva, mayor que 
    ''' cero, menor que cien, o menor que un valor límite determinado.</summary>
    ''' <param name="cadena_numero">Cadena de texto (string) que contiene al número.</param>
    ''' <param name="es_positivo">Valor booleano que indica si la función debe validar si el número es positivo o no. De ser True, la función no permitirá
    ''' que el número sea negativo. Sin embargo, el número podrá ser igual a cero.</param>
    ''' <param name="mayor_cero">De ser True, la función no permitirá que el número sea menor o igual a cero.</param>
    ''' <param name="menor_cien">De ser True, la función no permitirá que el número sea mayor o igual que cien.</param>
    ''' <param name="valor_limite">Valor declarado que no se puede exceder</param>
    ''' <returns>True si el valor es definitivamente un número.</returns>
    Private Function valida_formato_numero(ByVal cadena_numero As String, ByVal es_positivo As Boolean, ByVal mayor_cero As Boolean, _
                                           ByVal menor_cien As Boolean, ByVal valor_limite As Double) As Boolean
        Dim numero As Double

        ' Empty text is not numeric, so clearing a validated cell is refused. The checks run in
        ' order and the first one that fails returns False.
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

        ' 100 itself is excluded, so 99.99 passes and 100 fails.
        If menor_cien Then
            If numero >= 100 Then
                Return False
            End If
        End If

        ' A limit of zero or less turns the cap off. A limit of 100 accepts 100 and refuses
        ' 100.01.
        If valor_limite > 0 Then
            If CDbl(numero) > valor_limite Then
                Return False
            End If
        End If

        numero = Nothing

        GC.Collect()
        Return True
    End Function

    ''' <summary>Bloquea la escritura en el control de texto de folio para los caracteres diferentes a números.</summary>
    ''' <remarks>Se usa el expediente Handles para declarar que se enlaza con el evento KeyPress del control txtFolio.</remarks>
    Private Sub txtFolio_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtFolio.KeyPress
        ' Digits, control keys such as Backspace, and separator characters such as the space are
        ' let through. Anything else, including '.' and '-', is dropped before it reaches the
        ' folio box.
        If Char.IsDigit(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

#End Region

End Class

End Namespace
