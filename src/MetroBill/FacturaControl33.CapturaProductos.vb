' Drives the invoice control's product grid and client lookup. Clicks on grid button columns go to
' search, delete, add or IVA-exempt handlers. Edited cells are first normalised by FormateaDatos,
' then recalculated per row with CalculoLinea and summed with CalculoTotales. The _estaLlenando
' and _estaModificando flags mute the CellValueChanged handler while code writes cells itself, so
' its own writes do not start another recalculation. Product and client lookups load a data object
' by code or ID, copy its fields into the grid or the client and payment forms, then dispose it.
Imports MetroBill.clases_facturas_electronicas.complementos_locales
Imports ControlesElectronicos.RVControlesElectronicos
Imports GeneraPDF.ClassGeneraPDF
Imports TimbradoRV.TimbradoRV
Imports MetroBill.GlobalClass
Imports System.Globalization
Namespace MetroBill
Partial Public Class FacturaControl33
    Inherits System.Windows.Forms.UserControl

    'variables

    Private _estaLlenando As Boolean = True
    ''' <summary>
    ''' Together with _estaLlenando and _estaImportandoXML, any True value makes
    ''' dgvProductos_CellValueChanged ignore the change.
    ''' </summary>
    Private _estaModificando As Boolean = False

    ''' <summary>
    ''' Currency symbol of the region matching the current culture's name, read once when the
    ''' control is created.
    ''' </summary>
    Private _sim As String = New Globalization.RegionInfo(CultureInfo.CurrentCulture.Name).CurrencySymbol

    ''' <summary>
    ''' VB array bounds are inclusive, so this holds eight strings, indexes 0 through 7.
    ''' </summary>
    Private complemento_OF_FOLIO(7) As String

    Private _incluirIVA As Boolean = False
    Private _incluirIEPS As Boolean = False
    Private _incluirISH As Boolean = False
    Private _incluyePropina As Boolean = False
    Private forzar_iva_ret As Boolean = False
    Private _EsNomina As Boolean = False


    '*************************      NO FORMAR                   ***************************************************************************************


    Private _STRTIPOCOMPROBANTE As String = "ingreso"

    ''' <summary>
    ''' Forms keyed by string, exposed read-only through the Complemento property; callers can still
    ''' add or remove entries.
    ''' </summary>
    Private _Complementos As New Generic.Dictionary(Of String, Form)
    Private _Addendas As Boolean = False


    Private _clientes As DataTable = New DataTable


    'Aqui entra todo lo qe necesito para comprenterme en el backgroundworker


    'propiedades
    Public Property Commands() As MetroBillCommands
        Get
            Return _Commands
        End Get
        Set(ByVal value As MetroBillCommands)
            ' Reference comparison: assigning the same object again does not call
            ' OnCommandsChanged.
            If value Is _Commands Then
                Return
            End If

            Dim oldValue As MetroBillCommands = _Commands
            _Commands = value
            OnCommandsChanged(oldValue, value)
        End Set
    End Property

    ''' <summary>
    ''' Binds the save and cancel buttons to the new command set; a Nothing value unbinds both.
    ''' </summary>
    Protected Overridable Sub OnCommandsChanged(ByVal oldValue As MetroBillCommands, ByVal newValue As MetroBillCommands)
        If Not newValue Is Nothing Then
            Me.saveButton.Command = newValue.NewInvoive33Commands.Save
            Me.cancelButton.Command = newValue.NewInvoive33Commands.Cancel
        Else
            Me.saveButton.Command = Nothing
            Me.cancelButton.Command = Nothing
        End If
    End Sub


    Public ReadOnly Property Complemento() As Generic.Dictionary(Of String, Form)
        Get
            Return _Complementos
        End Get
    End Property

    '**********************************        METODOS      ********************************************************************************
    'constructor
    Public Sub New()

        InitializeComponent()

        ArreglarColoresControles()


        ' The worker is built here rather than by the designer, so its DoWork and
        ' RunWorkerCompleted handlers are attached by hand below.
        backgroundWorker1 = New System.ComponentModel.BackgroundWorker()


        backgroundWorker1.WorkerSupportsCancellation = True


        AddHandler backgroundWorker1.DoWork, AddressOf Me.backgroundWorker1_DoWork

        AddHandler backgroundWorker1.RunWorkerCompleted, AddressOf Me.backgroundWorker1_RunWorkerCompleted

    End Sub
    '****************************************      COMPONENTES DE LA GRILLA    *********************************************************************

    Private Sub dgvProductos_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvProductos.CellClick
        ' RowIndex is -1 for header clicks, which are ignored.
        If e.RowIndex >= 0 Then
            With dgvProductos.Rows(e.RowIndex)
                Select Case e.ColumnIndex
                    ' Select Case compares the clicked column index against each named column's
                    ' index; the first match runs and other columns do nothing.
                    Case .Cells("ColumnBuscar").ColumnIndex
                        BuscarProducto()
                    Case .Cells("ColumnEliminar").ColumnIndex
                        EliminarRenglon()
                    Case .Cells("ColumnAgregar").ColumnIndex
                        AgregarIEDU()
                    Case .Cells("ColIvaExento").ColumnIndex
                        OcultarIVAExento(e.RowIndex)
                End Select
            End With
        End If
    End Sub
    ''' <summary>
    ''' Uses ColTasaIVA's ReadOnly state as the exempt flag: an editable rate means the row is not
    ''' yet exempt, so the click marks it exempt; a second click restores it.
    ''' </summary>
    Private Sub OcultarIVAExento(fila As Integer)
        ' The grid's placeholder new row cannot be exempted.
        If dgvProductos.Rows(fila).IsNewRow = False Then
            If dgvProductos.Rows(fila).Cells("ColTasaIVA").ReadOnly = False Then
                dgvProductos.Rows(fila).Cells("ColIvaExento").Value = True
                dgvProductos.Rows(fila).Cells("ColTasaIVA").ReadOnly = True
                dgvProductos.Rows(fila).Cells("ColImporteIVA").ReadOnly = True

                dgvProductos.Rows(fila).Cells("ColTasaIVA").Style.ForeColor = Drawing.Color.Gray
                dgvProductos.Rows(fila).Cells("ColImporteIVA").Style.ForeColor = Drawing.Color.Gray

                ' The IVA amount is zeroed before the row is recalculated with the same True
                ' argument that the ColImporteIVA edit path uses.
                dgvProductos.Rows(fila).Cells("ColImporteIVA").Value = "0"
                CalculoLinea(fila, True)
            Else
                dgvProductos.Rows(fila).Cells("ColIvaExento").Value = False
                dgvProductos.Rows(fila).Cells("ColTasaIVA").ReadOnly = False
                dgvProductos.Rows(fila).Cells("ColImporteIVA").ReadOnly = False

                dgvProductos.Rows(fila).Cells("ColTasaIVA").Style.ForeColor = Drawing.Color.Black
                dgvProductos.Rows(fila).Cells("ColImporteIVA").Style.ForeColor = Drawing.Color.Black
                CalculoLinea(fila, False)
            End If
            ' Totals are refreshed after either branch, because the row's tax changed both ways.
            CalculoTotales()
        End If

    End Sub
    Private Sub dgvProductos_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvProductos.CellValueChanged
        ' Skips changes while the grid holds only its placeholder row, while code is filling or
        ' importing, and for header events. And evaluates every operand, so Rows(0) is always
        ' read.
        If Not dgvProductos.Rows(0).IsNewRow And _estaModificando = False And _estaLlenando = False And e.RowIndex > -1 And _estaImportandoXML = False Then

            ' Non-numeric input is replaced before any calculation reads the cell.
            FormateaDatos(e.RowIndex, e.ColumnIndex)

            With dgvProductos.Rows(e.RowIndex)
                Select Case e.ColumnIndex
                    ' Because the first matching Case wins, ColImporteIVA edits land here with
                    ' True and never reach the later list that also names it.
                    Case .Cells("ColImporteIVA").ColumnIndex
                        CalculoLinea(e.RowIndex, True)
                        CalculoTotales()
                    Case .Cells("ColCantidad").ColumnIndex, .Cells("ColDias").ColumnIndex, .Cells("ColPrecio").ColumnIndex, .Cells("ColDescuento").ColumnIndex, .Cells("ColTasaIVA").ColumnIndex, .Cells("ColImporteIVA").ColumnIndex, .Cells("ColTasaIEPS").ColumnIndex, .Cells("ColTasaIVARet").ColumnIndex, .Cells("ColDescripcion").ColumnIndex
                        CalculoLinea(e.RowIndex)
                        CalculoTotales()
                    ' An ISH rate edit only recalculates local taxes; line totals are not rerun
                    ' here.
                    Case .Cells("colTasaISH").ColumnIndex
                        calcular_impuestos_locales()
                    Case .Cells("ColCodigo").ColumnIndex
                        ' Typing a code loads the catalogue product into this same row.
                        buscar_producto_por_codigo(e.RowIndex, .Cells("ColCodigo").Value.ToString)
                    Case .Cells("ColumnEliminar").ColumnIndex
                        'Los cálculos para el importe de la celda no se hacen porque el valor no se toma en cuenta para los calculos
                        EliminarRenglon()
                End Select
            End With
        End If
    End Sub



    Private Sub FormateaDatos(ByVal renglon As Integer, ByVal columna As Integer)
        ' Raised so the replacement values written below do not fire this grid's CellValueChanged
        ' logic again; the Catch handles errors, so the reset at the end still runs.
        _estaLlenando = True

        'Hay que formatear y hacer los calculos del renglón
        Try
            With dgvProductos.Rows(renglon)
                ' FormattedValue is the displayed text, trimmed before the numeric test.
                Dim valor As String = .Cells(columna).FormattedValue.ToString.Trim
                Select Case columna
                    Case .Cells("ColCantidad").ColumnIndex, .Cells("ColPrecio").ColumnIndex, .Cells("ColDias").ColumnIndex
                        ' Quantity, price and days fall back to 1, e.g. "abc" in ColCantidad
                        ' becomes 1.
                        If Not IsNumeric(valor) Then
                            .Cells(columna).Value = 1
                        End If
                    ' Discount and tax rates fall back to 0, so a blank rate adds no tax.
                    Case .Cells("ColDescuento").ColumnIndex, .Cells("ColTasaIVA").ColumnIndex, .Cells("ColTasaIEPS").ColumnIndex, .Cells("ColTasaIVARet").ColumnIndex
                        If Not IsNumeric(valor) Then
                            .Cells(columna).Value = 0
                        End If
                End Select
            End With
        Catch ex As Exception
            MessageBoxes.Show("Ocurrió un error al colocar los datos" & vbNewLine & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        _estaLlenando = False
    End Sub

    ''' <summary>
    ''' Loads a product by code and fills the row. Tax amounts are passed as 1 * rate / 100, e.g.
    ''' tasaIVA 16 gives 0.16, before CalculoLinea recomputes the row.
    ''' </summary>
    Private Sub buscar_producto_por_codigo(ByVal renglon As Integer, ByVal codigo As String)
        Dim _productos As New clsProductos()
        _productos.obtener_datos(codigo)

        'busca el producto
        If _productos.mensajeDeError = "" Then
            ' An ID of 0 or less means no product matched; the row is left as typed, with no
            ' message.
            If _productos.ID > 0 Then
                'coloca los datos en la grilla
                With _productos
                    agregar_datos_renglon(renglon, .ID, .codigo, .descripcion, .unidadDeMedida,
                                          1, 1, .precioFinal, .costo, 0,
                                          .tasaIVA, 1 * (.tasaIVA / 100),
                                          .tasaIEPS, 1 * (.tasaIEPS / 100),
                                          .tasaIVARet, 1 * (.tasaIVARet / 100),
                                          .precioFinal, "", False)
                    ' Any positive rate switches the matching tax checkbox on; nothing here
                    ' switches one off.
                    If .tasaIVA > 0 Then
                        chbIVA.Checked = True
                    End If
                    If .tasaIEPS > 0 Then
                        chbIEPS.Checked = True
                    End If
                    If .tasaIVARet > 0 Then
                        chbIVARet.Checked = True
                    End If

                    CalculoLinea(renglon)
                    CalculoTotales()

                End With
            End If
        Else
            ' On a lookup error only ColID is set, to 1; the other cells keep what was typed.
            dgvProductos.Rows(renglon).Cells("ColID").Value = 1
        End If
        ' Disposed and followed by a forced collection on every path, found or not.
        _productos.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Fills the client and payment forms plus the header text boxes from the client with this
    ''' code. Either form is created on first use if it does not exist yet.
    ''' </summary>
    Private Sub buscar_cliente_por_codigo(ByVal codigo As String)
        'busca el cliente por su codigo para ponerlo en la facturación
        If _frmCliente Is Nothing Then _frmCliente = New frmClienteNuevo()
        If _frmPago Is Nothing Then _frmPago = New frmCFDPago

        Dim cte As New clsCliente
        cte.obtener_datos_codigo(codigo)

        'busca el cliente
        If cte.mensajeDeError = "" Then
            If cte.ID > 0 Then
                'coloca los datos en la grilla
                If _frmCliente Is Nothing Then _frmCliente = New frmClienteNuevo()
                _frmCliente.ColocarCliente(cte)
                _frmPago.cbxCondicionesdePago.SelectedValue = cte.condicionPagoID
                _frmPago.cbxMetodoDePago.SelectedValue = cte.MetodoDePago
                _frmPago.txtNumCtaPago.Text = cte.NumCtaPago

                txtRFCCliente.Text = cte.RFC
                txtNombreCliente.Text = cte.razonSocial
                txtCorreoCliente.Text = cte.correo
            Else
                ' The same message covers both a missing client and a mistyped code.
                MessageBoxes.Show("No se ha encontrado el cliente con código: " & codigo & vbNewLine & "Por favor verifique que el código este escrito correctamente o que exista el cliente.", "Cliente no encontrado", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            ' A non-empty mensajeDeError from the lookup is shown and no fields are changed.
            MessageBoxes.Show("Ocurrio el siguiente error al cargar este cliente:" & vbNewLine & cte.mensajeDeError, "Registro de cliente incorrecto", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        cte.Dispose()
        GC.Collect()

    End Sub

    ''' <summary>
    ''' Same fill as the code lookup but keyed by ID. A missing client or a lookup error leaves
    ''' every field unchanged and shows no message.
    ''' </summary>
    Private Sub buscar_cliente_por_ID(ByVal IDCliente As String)
        'busca el cliente por su ID para ponerlo en la facturación

        If _frmCliente Is Nothing Then _frmCliente = New frmClienteNuevo()
        If _frmPago Is Nothing Then _frmPago = New frmCFDPago

        Dim cte As New clsCliente
        cte.obtener_datos_clienteID(IDCliente)

        'busca el cliente
        If cte.mensajeDeError = "" Then
            If cte.ID > 0 Then
                'coloca los datos en la grilla
                _frmCliente.ColocarCliente(cte)

                _frmPago.cbxCondicionesdePago.SelectedValue = cte.condicionPagoID
                _frmPago.cbxMetodoDePago.SelectedValue = cte.MetodoDePago
                _frmPago.txtNumCtaPago.Text = cte.NumCtaPago

                txtRFCCliente.Text = cte.RFC
                txtNombreCliente.Text = cte.razonSocial
                txtCorreoCliente.Text = cte.correo

            End If
        End If

        ' The client object is released whether or not it was found, followed by a forced
        ' collection.
        cte.Dispose()
        GC.Collect()

    End Sub

End Class
End Namespace
