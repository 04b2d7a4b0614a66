' Captures the product lines of an incoming invoice in a WinForms user control and keeps its line
' and invoice totals current. Grid edits either fill an empty numeric cell with a default or, for
' a product code, look the product up in the database. Either path then calls CalculoLinea for the
' row and CalculoTotales for the invoice. Three flags coordinate the work: _estaModificando makes
' the CellValueChanged handler ignore writes made by code, _estaLlenando marks programmatic fills
' and blocks the company combo, and _estaImportandoXML skips database lookups while XML data is
' loaded. The supplier and payment dialogs are kept in fields, so their contents survive between
' openings.
Imports System.Windows.Forms
Namespace MetroBill
Partial Public Class FacturaEntradaControl
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' The setter calls OnCommandsChanged only when a different object is assigned, so setting the
    ''' same instance again does not rebind the buttons.
    ''' </summary>
    Public Property Commands() As MetroBillCommands
        Get
            Return Me._Commands
        End Get
        Set(ByVal value As MetroBillCommands)
            If Me._Commands IsNot value Then
                Dim oldValue As MetroBillCommands = Me._Commands
                Me._Commands = value
                OnCommandsChanged(oldValue, value)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Binds the save and cancel buttons to the entry-invoice commands of the new set; assigning
    ''' Nothing unbinds both.
    ''' </summary>
    Protected Overridable Sub OnCommandsChanged(ByVal oldValue As MetroBillCommands, ByVal newValue As MetroBillCommands)
        If newValue IsNot Nothing Then
            Me.saveButton.Command = newValue.InvoiceCommandsEnt.Save
            Me.cancelButton.Command = newValue.InvoiceCommandsEnt.Cancel
        Else
            Me.saveButton.Command = Nothing
            Me.cancelButton.Command = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Set while XML data is loaded, so that writing a product code does not start a database
    ''' lookup.
    ''' </summary>
    Private _estaImportandoXML As Boolean = False
    ''' <summary>
    ''' Starts True, so company selections are ignored until the flag is cleared; it is also raised
    ''' around default fills and discount distribution.
    ''' </summary>
    Private _estaLlenando As Boolean = True
    ''' <summary>
    ''' While True, dgvProductos_CellValueChanged does nothing, so cell writes made by code are not
    ''' processed again.
    ''' </summary>
    Private _estaModificando As Boolean = False
    ''' <summary>
    ''' Both dialogs are created once and reused, so supplier and payment data entered earlier
    ''' remain when they are reopened.
    ''' </summary>
    Private _frmProveedor As New frmProveedorEntradas
    Private _frmPago As New frmCFDPago
    Private frmDescuento As New frmDescuento
    ''' <summary>
    ''' Currency symbol of the current culture, removed from formatted amounts before they are
    ''' parsed in AplicarDescuento.
    ''' </summary>
    Private _strMoney As String = New System.Globalization.RegionInfo(System.Globalization.CultureInfo.CurrentCulture.Name).CurrencySymbol

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub cbxEmpresa_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxEmpresa.SelectedIndexChanged
        ' Reacts only to a real selection with non-empty text, and not during a programmatic fill.
        If cbxEmpresa.SelectedIndex >= 0 And Not _estaLlenando Then
            If cbxEmpresa.Text <> "" Then
                LeeEmpresa()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Accepts digits, control keys such as backspace, and separator characters such as space; any
    ''' other key is swallowed.
    ''' </summary>
    Private Sub txtFolio_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFolio.KeyPress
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

    Private Sub dgvProductos_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvProductos.CellClick
        ' Header clicks arrive with RowIndex -1 and are ignored; clicks on the search or delete
        ' button columns are dispatched.
        If Not e.RowIndex < 0 Then
            With dgvProductos.Rows(e.RowIndex)
                Select Case e.ColumnIndex
                    Case .Cells("ColumnBuscar").ColumnIndex
                        BuscarProducto()
                    Case .Cells("ColumnEliminar").ColumnIndex
                        EliminarRenglon()
                End Select
            End With
        End If
    End Sub

    Private Sub dgvProductos_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvProductos.CellValueChanged
        Dim conector As clsConectorBD.clsConectorBD
        Dim renglon As DataRow
        Dim unidad As String
        ' Nothing runs while the only row is the placeholder for new entries, while code is
        ' writing cells, or for header events.
        If Not dgvProductos.Rows(0).IsNewRow And Not _estaModificando And e.RowIndex > -1 Then
            With dgvProductos.Rows(e.RowIndex)
                If .Cells("ColumnEliminar").ColumnIndex = e.ColumnIndex Then
                    EliminarRenglon()
                End If
                If e.ColumnIndex = .Cells("DESCUENTO").ColumnIndex Then
                    ' A cleared discount cell is reset to 0. The write raises this event again,
                    ' and that nested call finds a value and recalculates.
                    If "".Equals(.Cells("DESCUENTO").FormattedValue) Then
                        _estaLlenando = True
                        .Cells("DESCUENTO").Value = 0
                        _estaLlenando = False
                    End If
                End If
                If e.ColumnIndex = .Cells("CANTIDAD").ColumnIndex Then
                    ' An emptied quantity becomes 1, an emptied price 1, an emptied tax rate 16
                    ' and an emptied IEPS 0, so the line calculation always has numbers.
                    If .Cells("CANTIDAD").FormattedValue.ToString() = "" Then
                        _estaLlenando = True
                        .Cells("CANTIDAD").Value = 1
                        _estaLlenando = False
                    End If
                End If
                If e.ColumnIndex = .Cells("VALOR").ColumnIndex Then
                    If .Cells("VALOR").FormattedValue.ToString() = "" Then
                        _estaLlenando = True
                        .Cells("VALOR").Value = 1
                        _estaLlenando = False
                    End If
                End If
                If e.ColumnIndex = .Cells("TASA").ColumnIndex Then
                    If .Cells("TASA").FormattedValue.ToString() = "" Then
                        _estaLlenando = True
                        .Cells("TASA").Value = 16
                        _estaLlenando = False
                    End If
                End If
                If e.ColumnIndex = .Cells("IEPS").ColumnIndex Then
                    If .Cells("IEPS").FormattedValue.ToString() = "" Then
                        _estaLlenando = True
                        .Cells("IEPS").Value = 0
                        _estaLlenando = False
                    End If
                End If
                ' A change to any of the five numeric columns recomputes the row and then the
                ' invoice totals. The flag keeps the writes made by CalculoLinea from re-entering
                ' this handler.
                If e.ColumnIndex = .Cells("CANTIDAD").ColumnIndex Or e.ColumnIndex = .Cells("VALOR").ColumnIndex Or e.ColumnIndex = .Cells("TASA").ColumnIndex Or e.ColumnIndex = .Cells("DESCUENTO").ColumnIndex Or e.ColumnIndex = .Cells("IEPS").ColumnIndex Then
                    _estaModificando = True
                    CalculoLinea(e.RowIndex)
                    CalculoTotales()
                    _estaModificando = False
                End If
                If e.ColumnIndex = .Cells("CODIGO").ColumnIndex Then
                    ' The lookup is skipped for a single space or single quote and during XML
                    ' import, since imported rows already carry their data.
                    If Not .Cells("CODIGO").FormattedValue.ToString() = " " And Not .Cells("CODIGO").FormattedValue.ToString() = "'" And Not .Cells("CODIGO").FormattedValue.ToString() Is Nothing And Not _estaImportandoXML Then
                        conector = New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))
                        ' Only products not marked deleted (P1_BORR = 0) are returned, joined to
                        ' their type to get the IVA and IEPS rates. Single quotes in the code are
                        ' doubled to stay inside the SQL literal.
                        renglon = conector.obtener_renglon("SELECT P1_BORR, P1_COD AS CODIGO, P1_DESC AS DESCRIPCION, P1_UM AS UM, TasaIVA, TasaIEPS, P1_L1 AS PLISTA, P1_COSTO AS COSTO FROM PRODUCTOS, TIPOPROD WHERE P1_TIPO = IdTipo AND P1_BORR = 0 AND P1_COD = '" & .Cells("CODIGO").FormattedValue.ToString().Trim().Replace("'", "''") & "'")
                        ' The cells are filled only when the lookup returned a code.
                        If Not renglon("CODIGO").ToString().Trim() = "" Then
                            ' Raised before the writes below so that none of them triggers a
                            ' nested lookup or recalculation; the totals are computed once at the
                            ' end.
                            _estaModificando = True
                            .Cells("DESCRIPCION").Value = renglon("DESCRIPCION")
                            unidad = renglon("UM").ToString().Trim()
                            ' Known unit abbreviations are kept, Srv becomes Servicio, N/A becomes
                            ' No aplica, and anything else becomes Pieza. SeleccionarProducto uses
                            ' Pza for that last case.
                            If unidad = "Pza" OrElse unidad = "Kg" OrElse unidad = "Lt" OrElse unidad = "Metro" OrElse unidad = "Bu" OrElse unidad = "Tm" OrElse unidad = "M3" OrElse unidad = "Caja" Then
                                .Cells("UNIDAD").Value = unidad
                            ElseIf unidad = "Srv" Then
                                .Cells("UNIDAD").Value = "Servicio"
                            ElseIf unidad = "N/A" Then
                                .Cells("UNIDAD").Value = "No aplica"
                            Else
                                .Cells("UNIDAD").Value = "Pieza"
                            End If
                            ' Empty IVA and IEPS rates become 0, an empty list price becomes 1 and
                            ' an empty cost becomes 0.
                            If renglon("TasaIVA").ToString().Trim() = "" Then
                                .Cells("TASA").Value = 0
                            Else
                                .Cells("TASA").Value = renglon("TasaIVA")
                            End If
                            If renglon("TasaIEPS").ToString().Trim() = "" Then
                                .Cells("IEPS").Value = 0
                            Else
                                .Cells("IEPS").Value = renglon("TasaIEPS")
                            End If
                            If renglon("PLISTA").ToString().Trim() = "" Then
                                .Cells("VALOR").Value = 1
                            Else
                                .Cells("VALOR").Value = renglon("PLISTA")
                            End If
                            If renglon("COSTO").ToString().Trim() = "" Then
                                .Cells("Costo").Value = 0
                            Else
                                .Cells("Costo").Value = CDbl(renglon("COSTO").ToString())
                            End If
                            CalculoLinea(e.RowIndex)
                            CalculoTotales()
                            _estaModificando = False
                        End If
                        ' The connector is disposed only on this path, after the row has been
                        ' filled.
                        conector.Dispose()
                        GC.Collect()
                    End If
                End If
            End With
        End If
    End Sub

    Private Sub MostrarProveedor()
        Dim dialogoBusqueda As frmProveedorBusqueda
        ' A supplier form that already holds an RFC is reopened for editing. Otherwise a search
        ' runs: OK loads the chosen supplier by code, Abort opens the blank supplier form to
        ' capture a new one, and any other result leaves the form unchanged.
        If _frmProveedor.txtRFC.Text.Trim() <> "" Then
            _frmProveedor.ShowDialog()
        Else
            dialogoBusqueda = New frmProveedorBusqueda()
            Select Case dialogoBusqueda.ShowDialog()
                Case DialogResult.OK
                    _frmProveedor.ColocarproveedorPorCodigo(dialogoBusqueda.dgvBusqueda.CurrentRow.Cells("ColumnCodigo").FormattedValue.ToString())
                Case DialogResult.Abort
                    _frmProveedor.ShowDialog()
            End Select
            dialogoBusqueda.Dispose()
            GC.Collect()
        End If
        ' The supplier's RFC, name and email are copied into the control on every path, including
        ' after a cancelled search.
        With _frmProveedor
            txtRFCProveedor.Text = .txtRFC.Text
            txtNombreProveedor.Text = .txtNombre.Text
            txtCorreoProveedor.Text = .txtCorreo.Text
        End With
    End Sub

    Private Sub btnLeerXML_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLeerXML.Click
        Dim dialogoAbrir As New OpenFileDialog()
        dialogoAbrir.Filter = "XML (*.xml)|*.xml"
        If dialogoAbrir.ShowDialog() = DialogResult.OK Then
            ' The form is locked only when cargar_XML reports success.
            If cargar_XML(dialogoAbrir.FileName) Then
                xml_bloquear_formulario()
            End If
        End If
        dialogoAbrir.Dispose()
        dialogoAbrir = Nothing
        GC.Collect()
    End Sub

    Private Sub MostrarPago()
        _frmPago.ShowDialog()
    End Sub

    Private Sub BuscarProducto()
        Dim dialogoBusqueda As New frmProductoBusqueda()
        If dialogoBusqueda.ShowDialog() = DialogResult.OK Then
            Dim indice As Integer
            Dim agregado As Boolean = False
            ' When the placeholder row is current, Rows.Add inserts a row just above it, so the
            ' new row is at RowCount - 2. For example, with one data row plus the placeholder,
            ' RowCount becomes 3 and the new row is at index 1.
            If dgvProductos.CurrentRow.IsNewRow Then
                dgvProductos.Rows.Add()
                indice = dgvProductos.RowCount - 2
                agregado = True
            Else
                indice = dgvProductos.CurrentRow.Index
            End If
            Dim codigo As String
            With dgvProductos.Rows(indice)
                ' Held while the selected product is copied, so the CODIGO write does not start a
                ' database lookup and the numeric writes do not recalculate one at a time. It is
                ' cleared before the explicit recalculation.
                _estaModificando = True
                Try
                    codigo = dialogoBusqueda.dgvProducto.CurrentRow.Cells("CODIGO").FormattedValue.ToString()
                    .Cells("CODIGO").Value = codigo
                    .Cells("DESCRIPCION").Value = dialogoBusqueda.dgvProducto.CurrentRow.Cells("DESCRIPCION").Value
                    .Cells("CANTIDAD").Value = 1
                    .Cells("VALOR").Value = dialogoBusqueda.dgvProducto.CurrentRow.Cells("PRECIO").Value
                    .Cells("UNIDAD").Value = dialogoBusqueda.dgvProducto.CurrentRow.Cells("UNIDAD").Value
                    .Cells("TASA").Value = dialogoBusqueda.dgvProducto.CurrentRow.Cells("IVA").Value
                    .Cells("IEPS").Value = dialogoBusqueda.dgvProducto.CurrentRow.Cells("IEPS").Value
                    .Cells("Costo").Value = dialogoBusqueda.dgvProducto.CurrentRow.Cells("ColumnCosto").Value
                    _estaModificando = False
                    CalculoLinea(indice)
                    CalculoTotales()
                Catch ex As Exception
                    _estaModificando = False
                    dgvProductos.EndEdit()
                    ' On any failure the row added above when the placeholder was current is
                    ' removed.
                    If agregado Then
                        dgvProductos.Rows.RemoveAt(indice)
                    End If
                    MessageBoxes.Show("Ocurrió un error al agregar el renglón" & vbCrLf & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End With
        End If
        dialogoBusqueda.Dispose()
        GC.Collect()
    End Sub

    Private Sub MostrarDescuento()
    End Sub

    Private Sub EliminarRenglon()
        ' Only the current row is removed, and only after confirmation; the placeholder row is
        ' never removed.
        If dgvProductos.RowCount > 1 Then
            If Not dgvProductos.CurrentRow.IsNewRow Then
                If MessageBoxes.Show("¿Desea eliminar este artículo?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
                    dgvProductos.Rows.RemoveAt(dgvProductos.CurrentRow.Index)
                End If
            End If
        End If
    End Sub

    Private Function existeIEDU() As Boolean
        For i As Integer = 0 To dgvProductos.RowCount - 1
            With dgvProductos.Rows(i)
                ' Returns True on the first row whose ColumnIEDU check box is set.
                If CBool(.Cells("ColumnIEDU").FormattedValue) Then
                    Return True
                End If
            End With
        Next
        Return False
    End Function

    ''' <summary>
    ''' Spreads the discount from frmDescuento over the rows in proportion to each row's subtotal,
    ''' rounding to cents. The last data row takes whatever remains, so the parts add up exactly to
    ''' the total. For example, a discount of 10 over three rows of 10 each gives 3.33, 3.33 and
    ''' then 10 - 6.66 = 3.34.
    ''' </summary>
    Private Sub AplicarDescuento()
        Dim descuentoRestante As Double
        Dim descuentoTotal As Double = Math.Round(Double.Parse(Me.frmDescuento.txtImporte.Text.Replace(_strMoney, "")), 2)
        Dim descuentoLinea As Double
        Dim subtotal As Double = Math.Round(Double.Parse(txtSubtotal.Text.Replace(_strMoney, "")), 2)
        Dim subtotalLinea As Double
        Dim proporcion As Double = 0
        descuentoRestante = descuentoTotal
        ' With a zero subtotal the proportion stays 0, and the last row receives the whole
        ' discount.
        If subtotal > 0 Then
            proporcion = descuentoTotal / subtotal
        End If
        _estaLlenando = True
        Try
            ' Stops at RowCount - 2 to skip the placeholder row. Each DESCUENTO write raises
            ' CellValueChanged, which recalculates that row and the totals.
            For i As Integer = 0 To dgvProductos.RowCount - 2
                With dgvProductos.Rows(i)
                    ' The last data row takes the remainder instead of its own rounded share,
                    ' which absorbs the rounding.
                    If i = dgvProductos.RowCount - 2 Then
                        dgvProductos.Rows(i).Cells("DESCUENTO").Value = descuentoRestante
                    Else
                        subtotalLinea = CDbl(dgvProductos.Rows(i).Cells("SUBTOTAL").FormattedValue)
                        descuentoLinea = Math.Round(subtotalLinea * proporcion, 2)
                        dgvProductos.Rows(i).Cells("DESCUENTO").Value = descuentoLinea
                        descuentoRestante -= descuentoLinea
                    End If
                End With
            Next
        Catch ex As Exception
            ' An error in the loop leaves the rows already processed with their new discounts.
            MessageBoxes.Show("Ha ocurrido un error al calcular el descuento" & vbCrLf & "Contacte a soporte técnico", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            _estaLlenando = False
        End Try
        _estaLlenando = False
        descuentoTotal = 0
        subtotal = 0
        proporcion = 0
        descuentoRestante = 0
        descuentoLinea = 0
        subtotalLinea = 0
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Copies the product chosen in the search dialog into the current row without raising
    ''' _estaModificando. Writing CODIGO can therefore run the database lookup in the change
    ''' handler, and the assignments that follow then overwrite those cells with the dialog's
    ''' values.
    ''' </summary>
    Private Sub SeleccionarProducto(ByVal dialogoBusquedaProducto As frmProductoBusqueda)
        With dialogoBusquedaProducto.dgvProducto.CurrentRow
            dgvProductos.CurrentRow.Cells("CODIGO").Value = .Cells("CODIGO").Value
            dgvProductos.CurrentRow.Cells("DESCRIPCION").Value = .Cells("DESCRIPCION").Value
            Dim unidad As String = .Cells("UNIDAD").FormattedValue.ToString()
            If unidad = "Pza" OrElse unidad = "Kg" OrElse unidad = "Lt" OrElse unidad = "Metro" OrElse unidad = "Bu" OrElse unidad = "Tm" OrElse unidad = "M3" OrElse unidad = "Caja" Then
                dgvProductos.CurrentRow.Cells("UNIDAD").Value = .Cells("UNIDAD").Value
            ElseIf unidad = "Srv" Then
                dgvProductos.CurrentRow.Cells("UNIDAD").Value = "Servicio"
            ElseIf unidad = "N/A" Then
                dgvProductos.CurrentRow.Cells("UNIDAD").Value = "No aplica"
            Else
                dgvProductos.CurrentRow.Cells("UNIDAD").Value = "Pza"
            End If
            dgvProductos.CurrentRow.Cells("VALOR").Value = .Cells("PRECIO").FormattedValue
            dgvProductos.CurrentRow.Cells("TASA").Value = .Cells("IVA").FormattedValue
            dgvProductos.CurrentRow.Cells("IEPS").Value = .Cells("IEPS").FormattedValue
            ' Only this row is recomputed here; the invoice totals are not.
            CalculoLinea(dgvProductos.CurrentRow.Index)
        End With
    End Sub

End Class
End Namespace
