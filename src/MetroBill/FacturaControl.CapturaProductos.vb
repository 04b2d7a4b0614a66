' Handles the invoice's product grid and customer lookup. Grid clicks are routed to search,
' delete, add or IVA-exempt actions, and edits are normalised before the line and the invoice
' totals are recomputed. Product lookup by code fills a row and switches on the matching tax
' checkboxes. Customer lookup, by code or by ID, fills the lazily created customer and payment
' forms and the customer text boxes. The _estaLlenando and _estaModificando flags must both be
' False for CellValueChanged to act, so code that writes cells sets them first to avoid
' re-entering the handlers.
Imports Microsoft.VisualBasic.CompilerServices
Imports System.Globalization
Imports System.Data
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.ComponentModel.Design
Namespace MetroBill
Partial Public Class FacturaControl
    Inherits System.Windows.Forms.UserControl

    Public Property Commands As MetroBillCommands
        Get
            Return _Commands
        End Get
        Set(value As MetroBillCommands)
            ' Assigning the same reference returns early, so OnCommandsChanged runs only on a real
            ' change and receives both the old and new values.
            If (value Is _Commands) Then Return
            Dim old As MetroBillCommands = _Commands
            _Commands = value
            OnCommandsChanged(old, value)
        End Set
    End Property
    Protected Overridable Sub OnCommandsChanged(oldValue As MetroBillCommands, newValue As MetroBillCommands)
        ' A Nothing value unbinds both buttons rather than leaving the previous commands attached.
        If (newValue IsNot Nothing) Then
            saveButton.Command = newValue.InvoiceCommands.Save
            cancelButton.Command = newValue.InvoiceCommands.Cancel

        Else
            saveButton.Command = Nothing
            cancelButton.Command = Nothing

        End If

    End Sub
#Region "Variables Generales de InvoiceControl"

    ''' <summary>
    ''' Integer literals convert to Boolean here, so 1 is True and 0 is False; starting True makes
    ''' CellValueChanged ignore every edit until some code clears the flag.
    ''' </summary>
    Dim _estaLlenando As Boolean = 1
    Dim _estaModificando As Boolean = 0
    ''' <summary>
    ''' The currency symbol comes from the region of the current culture's name, e.g. "es-MX" yields
    ''' "$".
    ''' </summary>
    Dim _sim As String = New RegionInfo(CultureInfo.CurrentCulture.Name).CurrencySymbol

    ''' <summary>
    ''' A VB array bound of 7 gives eight slots, indexes 0 through 7.
    ''' </summary>
    Dim complemento_OF_FOLIO(7) As String


    Dim _incluirIVA As Boolean = 0
    Dim _incluirIEPS As Boolean = 0
    Dim _incluirISH As Boolean = 0
    Dim _incluyePropina As Boolean = 0

    Dim forzar_iva_ret As Boolean = 0

    Dim _EsNomina As Boolean = 0
    Dim _STRTIPOCOMPROBANTE As String = "ingreso"

    Dim _Complementos As Dictionary(Of String, System.Windows.Forms.Form) = New Dictionary(Of String, System.Windows.Forms.Form)

    Dim _Addendas As Boolean = 0

    Dim _clientes As DataTable = New DataTable


#End Region
    Public ReadOnly Property Complemento() As Dictionary(Of String, System.Windows.Forms.Form)
        Get
            ' The live dictionary is returned, so callers that add or remove entries change the
            ' control's own collection.
            Return Me._Complementos
        End Get

    End Property
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ArreglarColoresControles()
        backgroundWorker1 = New BackgroundWorker
        ' Cancellation has to be enabled here, or a later CancelAsync on this worker throws.
        backgroundWorker1.WorkerSupportsCancellation = True
        AddHandler backgroundWorker1.DoWork, AddressOf backgroundWorker1_DoWork
        ' backgroundWorker1_RunWorkerCompleted also has Handles backgroundWorker1.RunWorkerCompleted,
        ' so with this line it runs twice for each completed query.
        AddHandler backgroundWorker1.RunWorkerCompleted, AddressOf backgroundWorker1_RunWorkerCompleted

    End Sub

    Private Sub dgvProductos_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvProductos.CellClick
        ' Header clicks report row index -1 and are ignored.
        If (e.RowIndex < 0) Then
            Return

        End If
        With dgvProductos.Rows(e.RowIndex)

            ' Each case compares the clicked index with the index of a named column, so the action
            ' follows the column name even if columns are reordered.
            Select Case e.ColumnIndex
                Case .Cells("ColumnBuscar").ColumnIndex
                    Call BuscarProducto()

                Case .Cells("ColumnEliminar").ColumnIndex
                    Call EliminarRenglon()
                Case .Cells("ColumnAgregar").ColumnIndex
                    Call AgregarIEDU()
                Case .Cells("ColIvaExento").ColumnIndex
                    Call OcultarIVAExento(e.RowIndex)
            End Select
        End With

    End Sub
    Private Sub OcultarIVAExento(ByVal fila As Integer)
        ' The new-row placeholder is skipped because it has no committed values to recalculate.
        If Not dgvProductos.Rows(fila).IsNewRow Then

            ' The ReadOnly state of ColTasaIVA serves as the exemption flag. The first click on an
            ' editable row makes it exempt, and the next click restores it.
            If Not dgvProductos.Rows(fila).Cells("ColTasaIVA").ReadOnly Then

                dgvProductos.Rows(fila).Cells("ColIvaExento").Value = True

                dgvProductos.Rows(fila).Cells("ColTasaIVA").ReadOnly = True
                dgvProductos.Rows(fila).Cells("ColImporteIVA").ReadOnly = True

                dgvProductos.Rows(fila).Cells("ColTasaIVA").Style.ForeColor = Color.Gray
                dgvProductos.Rows(fila).Cells("ColImporteIVA").Style.ForeColor = Color.Gray

                ' The IVA amount is cleared before CalculoLinea runs with True, so the exempt line
                ' is computed without IVA.
                dgvProductos.Rows(fila).Cells("ColImporteIVA").Value = "0"

                CalculoLinea(fila, True)
            Else

                dgvProductos.Rows(fila).Cells("ColIvaExento").Value = False

                dgvProductos.Rows(fila).Cells("ColTasaIVA").ReadOnly = False
                dgvProductos.Rows(fila).Cells("ColImporteIVA").ReadOnly = False

                dgvProductos.Rows(fila).Cells("ColTasaIVA").Style.ForeColor = Color.Black
                dgvProductos.Rows(fila).Cells("ColImporteIVA").Style.ForeColor = Color.Black

                CalculoLinea(fila, False)


            End If
            ' Totals are recomputed after either branch so the footer reflects the toggled line.
            CalculoTotales()
        End If
    End Sub

    Private Sub dgvProductos_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvProductos.CellValueChanged


        ' VB And evaluates every operand. The guard needs a committed first row, both flags False,
        ' a real row index and no XML import in progress.
        If (Not dgvProductos.Rows(0).IsNewRow And _estaModificando = False And _estaLlenando = False And e.RowIndex > -1 And Me._estaImportandoXML = 0) Then
            Call FormateaDatos(e.RowIndex, e.ColumnIndex)

            With dgvProductos.Rows(e.RowIndex)
                Select Case e.ColumnIndex
                    ' Select Case takes the first matching case, so an edit to ColImporteIVA
                    ' always lands here with the True flag and never reaches the list below.
                    Case .Cells("ColImporteIVA").ColumnIndex
                        Call CalculoLinea(e.RowIndex, True)
                        Call CalculoTotales()
                    Case .Cells("ColCantidad").ColumnIndex, .Cells("ColPrecio").ColumnIndex, .Cells("ColDias").ColumnIndex, _
                    .Cells("ColDescuento").ColumnIndex, .Cells("ColTasaIVA").ColumnIndex, .Cells("ColImporteIVA").ColumnIndex, _
                    .Cells("ColTasaIEPS").ColumnIndex, .Cells("ColTasaIVARet").ColumnIndex, .Cells("ColDescripcion").ColumnIndex
                        Call CalculoLinea(e.RowIndex)
                        Call CalculoTotales()

                    Case .Cells("colTasaISH").ColumnIndex
                        Call calcular_impuestos_locales()

                    Case .Cells("ColCodigo").ColumnIndex
                        Call buscar_producto_por_codigo(e.RowIndex, .Cells("ColCodigo").Value.ToString)
                    Case .Cells("ColumnEliminar").ColumnIndex
                        Call EliminarRenglon()

                End Select

            End With
        End If
    End Sub

    Private Sub FormateaDatos(ByVal renglon As Integer, ByVal columna As Integer)

        Dim contenido_de_columna As String
        ' Raising the flag makes the cell writes below leave CellValueChanged inert. It is reset
        ' to False afterwards even if an exception was caught, regardless of its earlier value.
        _estaLlenando = True

        Try
            Dim r As DataGridViewRow = dgvProductos.Rows(renglon)
            ' FormattedValue is checked rather than Value, so the test applies to the text the
            ' user sees.
            contenido_de_columna = r.Cells(columna).FormattedValue.ToString.Trim

            Select Case columna

                ' A non-numeric quantity, price or days value becomes 1, e.g. "abc" in ColPrecio
                ' becomes 1.
                Case r.Cells("ColCantidad").ColumnIndex, r.Cells("ColPrecio").ColumnIndex, r.Cells("ColDias").ColumnIndex
                    If Not IsNumeric(contenido_de_columna) Then
                        r.Cells(columna).Value = 1
                    End If

                ' Discounts and tax rates fall back to 0 instead, so bad input adds no charge.
                Case r.Cells("ColDescuento").ColumnIndex, r.Cells("ColTasaIVA").ColumnIndex, _
                        r.Cells("ColTasaIEPS").ColumnIndex, r.Cells("ColTasaIVARet").ColumnIndex
                    If Not IsNumeric(contenido_de_columna) Then
                        r.Cells(columna).Value = 0
                    End If
            End Select
            r = Nothing

        Catch ex As Exception
            MessageBoxes.Show("Ocurrió un error al colocar los datos" & vbNewLine & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End Try

        _estaLlenando = False

    End Sub

    Private Sub buscar_producto_por_codigo(ByVal renglon As Integer, ByVal codigo As String)

        Dim b As New clsProductos
        b.obtener_datos(codigo)
        ' An empty mensajeDeError means the lookup succeeded. An ID of 0 or less means no product
        ' matched, and the row is then left untouched.
        If b.mensajeDeError = "" Then

            Dim p As clsProductos

            If b.ID > 0 Then

                p = b

                ' The rate arguments are passed as fractions, so tasaIVA 16 becomes 0.16;
                ' precioFinal is supplied twice.
                agregar_datos_renglon(renglon, p.ID, p.codigo, p.descripcion, p.unidadDeMedida, 1, 1, p.precioFinal, p.costo, 0, p.tasaIVA, 1 * (p.tasaIVA / 100), _
                                        p.tasaIEPS, 1 * (p.tasaIEPS / 100), p.tasaIVARet, 1 * (p.tasaIVARet / 100), p.precioFinal, "", False)

                ' These checks only ever turn the tax checkboxes on. A product without a tax never
                ' unchecks one set by an earlier line.
                If p.tasaIVA > 0 Then
                    chbIVA.Checked = True
                End If


                If p.tasaIEPS > 0 Then
                    chbIEPS.Checked = True
                End If

                If p.tasaIVARet > 0 Then
                    chbIVARet.Checked = True
                End If

                CalculoLinea(renglon)
                CalculoTotales()

                p = Nothing

            Else

            End If

        Else
            ' On a lookup error ColID is set to 1 instead of showing a message.
            dgvProductos.Rows(renglon).Cells("ColID").Value = 1
        End If

        ' The lookup object is disposed and a full collection is forced after every search, found
        ' or not.
        b.Dispose()
        GC.Collect()
    End Sub

    Private Sub buscar_cliente_por_codigo(ByVal codigo As String)
        ' Both forms are created on demand so that the assignments below always have a target.
        If _frmCliente Is Nothing Then
            _frmCliente = New frmClienteNuevo

        End If


        If _frmPago Is Nothing Then
            _frmPago = New frmCFDPago
        End If

        Dim clientesCOD As New clsCliente
        clientesCOD.obtener_datos_codigo(codigo)
        If clientesCOD.mensajeDeError = "" Then

            ' An ID above 0 means the code matched. Otherwise the user is told the customer was
            ' not found.
            If clientesCOD.ID > 0 Then

                If _frmCliente Is Nothing Then
                    _frmCliente = New frmClienteNuevo
                End If

                _frmCliente.ColocarCliente(clientesCOD)

                ' The customer's stored payment condition, method and account number are
                ' preselected in the payment form.
                _frmPago.cbxCondicionesdePago.SelectedValue = clientesCOD.condicionPagoID
                _frmPago.cbxMetodoDePago.SelectedValue = clientesCOD.MetodoDePago
                _frmPago.txtNumCtaPago.Text = clientesCOD.NumCtaPago

                txtRFCCliente.Text = clientesCOD.RFC
                txtNombreCliente.Text = clientesCOD.razonSocial
                txtCorreoCliente.Text = clientesCOD.correo

            Else
                MessageBoxes.Show("No se ha encontrado el cliente con código: " & codigo & vbNewLine & "Por favor verifique que el código este escrito correctamente o que exista el cliente.", "Cliente no encontrado", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Else
            MessageBoxes.Show("Ocurrio el siguiente error al cargar este cliente:" & vbNewLine & clientesCOD.mensajeDeError, "Registro de cliente incorrecto", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End If

        clientesCOD.Dispose()
        GC.Collect()
    End Sub

    Private Sub buscar_cliente_por_ID(ByVal IDCliente As String)

        If _frmCliente Is Nothing Then
            _frmCliente = New frmClienteNuevo
        End If

        If _frmPago Is Nothing Then
            _frmPago = New frmCFDPago
        End If

        Dim clientesID As New clsCliente

        ' Unlike the lookup by code, this lookup stays silent when the customer is missing or the
        ' query reports an error.
        clientesID.obtener_datos_clienteID(IDCliente)
        If clientesID.mensajeDeError = "" Then

            If clientesID.ID > 0 Then
                _frmCliente.ColocarCliente(clientesID)

                _frmPago.cbxCondicionesdePago.SelectedValue = clientesID.condicionPagoID
                _frmPago.cbxMetodoDePago.SelectedValue = clientesID.MetodoDePago
                _frmPago.txtNumCtaPago.Text = clientesID.NumCtaPago

                txtRFCCliente.Text = clientesID.RFC
                txtNombreCliente.Text = clientesID.razonSocial
                txtCorreoCliente.Text = clientesID.correo

            Else

            End If

        Else

        End If

        clientesID.Dispose()
        GC.Collect()
    End Sub

End Class
End Namespace
