' Builds an on-screen preview of a construction-works invoice inside this user control. A client
' is picked through search or quick-entry dialogs. The preview routine then gathers data from the
' client, payment and works forms held in fields, passes it to a PDF generator and an XML document
' builder, and shows the result in a report dialog. The Commands property attaches the save and
' cancel buttons to whichever command set is assigned. A progress bar tracks the preview steps and
' is cleared at the end.
Imports DevComponents.DotNetBar

Namespace MetroBill
Partial Public Class ConstructoresControl
    Inherits System.Windows.Forms.UserControl

#Region "Business Interface"

    ''' <summary>
    ''' Gets or sets the commands for this control.
    ''' </summary>
    ''' <value>The commands.</value>
    Public Property Commands() As MetroBillCommands
        Get
            Return _Commands
        End Get
        Set(value As MetroBillCommands)
            ' Assigning the instance already held does nothing, so OnCommandsChanged runs only on
            ' a real change.
            If Not value Is _Commands Then
                Dim oldValue = _Commands
                _Commands = value
                ' The previous set is passed along so an override can detach anything it attached
                ' to the old commands.
                Me.OnCommandsChanged(oldValue, value)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Called when commands have changed.
    ''' </summary>
    ''' <param name="oldValue">The old value.</param>
    ''' <param name="newValue">The new value.</param>
    Protected Overridable Sub OnCommandsChanged(oldValue As MetroBillCommands, newValue As MetroBillCommands)
        If newValue IsNot Nothing Then
            Me.saveButton.Command = newValue.ConstructoresCommands.Save
            Me.cancelButton.Command = newValue.ConstructoresCommands.Cancel
        Else
            ' With no command set, both buttons are detached so they stop running the previous
            ' commands.
            Me.saveButton.Command = Nothing
            Me.cancelButton.Command = Nothing
        End If
    End Sub
#End Region
    Dim colorInvalido As Color = Color.Bisque
    Dim colorValido As Color = Color.MintCream
    Dim colorEditable As Color = Color.LemonChiffon
    Dim _objEmpresa As New clsEmpresas
    ''' <summary>
    ''' These forms are created once per control and reused, so whatever was typed in them persists
    ''' between dialog openings and is read later by MostrarCliente and VistaPreeliminar.
    ''' </summary>
    Dim _frmCliente As frmClienteNuevo = New frmClienteNuevo
    Dim _frmPago As frmCFDPago = New frmCFDPago
    Dim _frmObra As New frmConstructor
    ''' <summary>
    ''' Takes the currency symbol of the current culture's region. A neutral culture name such as
    ''' "es" would make RegionInfo throw while the control is being constructed.
    ''' </summary>
    Dim _sim As String = New System.Globalization.RegionInfo(System.Globalization.CultureInfo.CurrentCulture.Name).CurrencySymbol
    Dim tasaIVA As Double = 0
    Dim _clientes As DataTable = New DataTable

    Public Sub New()
        ' Llamada necesaria para diseñador.
        InitializeComponent()
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
    End Sub
    ''' <summary>
    ''' If the client form already holds an RFC, it is reopened for editing. Otherwise a search
    ''' dialog restricted to the configured company is shown.
    ''' </summary>
    Private Sub MostrarCliente()
        'metodo para seleccionar el cliente
        If _frmCliente.txtRFC.Text.Trim <> "" Then
            _frmCliente.ShowDialog()
        Else
            Dim _busqueda As New frmClienteBusqueda
            _busqueda.EmpresaID = My.Settings.EmpresaID.ToString
            Dim _result As DialogResult = _busqueda.ShowDialog
            Select Case (_result)
                Case DialogResult.OK
                    Dim _cliente As New clsCliente
                    ' The selected row's cli_ID loads the full client, which fills the client
                    ' form. It also sets payment terms, payment method and account number on the
                    ' payment form, so they default to the client's values.
                    _cliente.obtener_datos(_busqueda.dgvBusqueda.CurrentRow.Cells("cli_ID").Value.ToString)
                    _frmCliente.ColocarCliente(_cliente)
                    _frmPago.cbxCondicionesdePago.SelectedValue = _cliente.condicionPagoID
                    _frmPago.cbxMetodoDePago.SelectedValue = _cliente.MetodoDePago
                    _frmPago.txtNumCtaPago.Text = _cliente.NumCtaPago

                ' An Abort result from the search dialog means quick entry: the client form opens
                ' with a placeholder code.
                Case DialogResult.Abort
                    'Alta rapida
                    _frmCliente.lblCodigoCliente.Text = "[CODIGO]"
                    _frmCliente.ShowDialog()
                ' Cancel and any other result leave the client form as it was.
                Case Else

            End Select
            _busqueda.Dispose()
            GC.Collect()
        End If
        ' This copy runs on every path, so after a cancelled search the boxes still show the
        ' previously chosen client.
        With _frmCliente
            txtRFCCliente.Text = .txtRFC.Text
            txtNombreCliente.Text = .txtNombre.Text
            txtCorreoCliente.Text = .txtCorreo.Text
        End With
        ' When an RFC is present, the payment button is pulsed as the next step. Otherwise the
        ' client button is pulsed again to prompt a selection.
        If txtRFCCliente.Text <> "" Then
            btnPago.Pulse()
        Else
            btnCliente.Pulse()
        End If
    End Sub

    Private Sub VistaPreeliminar()
        If btnVistaPreeliminar.Enabled Then
            ' The bar steps through validating, configuring, generating and loading the preview.
            pbFactura.Maximum = 4
            pbFactura.Value = 1
            pbFactura.Text = "Validando"

            ' If validation fails, none of the preview work runs, but the reset at the end still
            ' clears the bar.
            If esInformacionCompleta(True) Then

                Dim fact_pdf As New GeneraPDF.GeneraPDF
                Dim doc_xml As New RVCFDI.GeneraCFDI
                'ARQUITECTURA ABIERTA
                doc_xml.saltarValidacion("YOUR_VALIDATION_KEY")

                ' The decimal count is applied only when it lies between 0 and 6. For any other
                ' setting, the generator keeps its own value.
                If My.Settings.NumDecimales <= 6 And My.Settings.NumDecimales >= 0 Then
                    fact_pdf._Numero_Decimales = My.Settings.NumDecimales
                End If

                Dim cfd_Objeto As New clsEvlaFen
                pbFactura.Value += 1
                pbFactura.Text = "Configurando"
                ' Fills both the XML builder and cfd_Objeto. Any problem is reported later through
                ' doc_xml.MensajeError.
                Configurar_CFDI(doc_xml, cfd_Objeto) 'sirve para cargar todos los datos
                Dim objEmpresa As New clsEmpresas
                objEmpresa.obtener_datos(cbxEmpresa.SelectedValue)
                'llenamos los datos del pdf
                Dim nombreresponzable As String
                ' Both responsible names are joined with "|" into one argument, for example
                ' "Ana|Luis". The signature labels are joined the same way on the next step.
                nombreresponzable = _frmObra.txtNombreSrioFinanzas.Text + "|" + _frmObra.txtNombreOtros.Text
                Dim firmaresponzable As String

                firmaresponzable = _frmObra.lblFirma4.Text + "|" + _frmObra.lblFirma5.Text

                ' The CDbl conversions throw InvalidCastException if the amortization, VAT or
                ' advance box is empty or holds non-numeric text.
                fact_pdf.agrega_constructor(
                                                        _frmObra.txtNumeroContrato.Text,
                                                        _frmObra.txtNumeroObra.Text,
                                                        _frmObra.txtUbicacion.Text,
                                                        _frmObra.txtNombreObra.Text,
                                                        _frmObra.dtpContratoInicio.Value,
                                                        _frmObra.dtpContratoFin.Value,
                                                        _frmObra.dtpEstimacionDel.Value,
                                                        _frmObra.dtpEstimacionAl.Value,
                                                        _frmObra.dtpFechaContrato.Value,
                                                        CDbl(txtAmortizacion.Text),
                                                        _frmObra.txtNombreContratista.Text,
                                                        _frmObra.lblFirma1.Text,
                                                        _frmObra.txtNombreSrioDesarrollo.Text,
                                                        _frmObra.lblFirma2.Text,
                                                        _frmObra.txtNombreSrioPlaneacion.Text,
                                                        _frmObra.lblFirma3.Text,
                                                        nombreresponzable,
                                                        firmaresponzable,
                                                        CDbl(_frmObra.txtImporteIVA.Text),
                                                        CDbl(_frmObra.txtAnticipoOriginal.Text))
                fact_pdf._Logo_PDF = objEmpresa.archivologo
                fact_pdf._Pagina_web_PDF = objEmpresa.sitioweb
                '--pdf
                For Each Row As DataGridViewRow In dgvOtrosGastos.Rows
                    If Not Row.IsNewRow Then
                        If Not Row.IsNewRow Then
                            cfd_Objeto.agrega_otro_gasto(Row.Cells("ColGastos").FormattedValue.ToString, Row.Cells("ColImporteGastos").FormattedValue.ToString)

                            fact_pdf.agregar_cfdi_gastos(Row.Cells("ColGastos").FormattedValue.ToString, CDbl(Row.Cells("ColImporteGastos").FormattedValue.ToString))

                        End If
                    End If
                Next
                Dim strLeyenda As String
                ' The legend is requested with code 8, the same code later used to choose the
                ' report file.
                strLeyenda = cfd_Objeto.leyenda_cfdi((8).ToString)

                ' Passes the rich-text content with its formatting, the company details, the
                ' client's phone and email, and the bank chosen on the payment form.
                fact_pdf.agregar_informacionAdicional(txtInformacion.Rtf,
                                                      objEmpresa.nombrecomercial,
                                                      objEmpresa.curp,
                                                      objEmpresa.eslogan,
                                                      objEmpresa.telefono,
                                                      objEmpresa.correo,
                                                      _frmCliente.txtTelefono.Text,
                                                      txtCorreoCliente.Text,
                                                      _frmPago.cbxBanco.Text,
                                                      strLeyenda,
                                                      objEmpresa.sitioweb,
                                                      "Factura",
                                                      objEmpresa.leyendapagare,
                                                      1,
                                                      False)

                ' An empty error message means the XML was built without problems; only then is
                ' the preview produced.
                If doc_xml.MensajeError = "" Then
                    'Aqui se genera la vista previa
                    Dim objReporte As New frmReportes
                    pbFactura.Value += 1
                    pbFactura.Text = "Generando vista previa"
                    If My.Settings.NumDecimales <= 6 And My.Settings.NumDecimales >= 0 Then
                        fact_pdf._Numero_Decimales = My.Settings.NumDecimales
                    End If
                    ' The XML is written to tmp.xml in the startup folder and read back, so the
                    ' report data set is built from the saved XML.
                    fact_pdf.guardar_archivo_xml(doc_xml.Xml, Application.StartupPath & "\tmp.xml")
                    fact_pdf.Leer_XML(Application.StartupPath & "\tmp.xml")
                    objReporte.Reporte = 3
                    Dim ds As New DataSet
                    objReporte.intNumDecimales = My.Settings.NumDecimales
                    pbFactura.Value += 1
                    pbFactura.Text = "Cargando vista previa"
                    objReporte.dtsDatos = fact_pdf.configurar_dataset_maestro
                    objReporte.strRuta_rpt = cfd_Objeto.obtener_ruta_rpt(8)

                    pbFactura.Value = 5
                    ' The dialog is modal, so the temporary file is deleted only after the user
                    ' closes the preview.
                    objReporte.ShowDialog()
                    objReporte = Nothing
                    System.IO.File.Delete(Application.StartupPath & "\tmp.xml")
                    pbFactura.Value = 0
                    fact_pdf.Dispose()
                    GC.Collect()
                Else
                    ' On error, the builder's message is shown and no preview is produced.
                    Global.MessageBoxes.Show(doc_xml.MensajeError, "Aviso de sistema", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If

        End If
        ' Reached on every path, including when the button is disabled or validation fails, so the
        ' bar never keeps a stale step.
        pbFactura.Value = 0
        pbFactura.Text = ""
        pbFactura.Refresh()
    End Sub


End Class
End Namespace
