' Supports a user control for entering supplier invoices. On load it fills the company combo, then
' reads the series and the next folio for the selected company index from FACTPROV, while the
' _estaLlenando flag is raised. Product grid edits are validated cell by cell. Row changes and
' retention fields trigger CalculoTotales, and buttons forward to helper routines. CreaProveedor
' saves a supplier from the _frmProveedor fields and writes the generated code back to that form.
Imports MetroBill
Namespace MetroBill
Partial Public Class FacturaEntradaControl
    Inherits System.Windows.Forms.UserControl

    Private Sub CreaProveedor()

        ' Every address and contact value is taken as typed from _frmProveedor; the trailing empty
        ' string and 0 are fixed arguments.
        Dim proveedor As New clsProveedor


        ' insertamos el proveedor

        proveedor.insertar_proveedor(_frmProveedor.txtRFC.Text,
            _frmProveedor.txtNombre.Text,
            _frmProveedor.txtCalle.Text,
            _frmProveedor.txtNoExt.Text,
            _frmProveedor.txtNoInt.Text,
            _frmProveedor.txtReferencia.Text,
            _frmProveedor.cbxColonia.Text,
            _frmProveedor.cbxLocalidad.Text,
            _frmProveedor.cbxMunicipio.Text,
            _frmProveedor.cbxEstado.Text,
            _frmProveedor.txtPais.Text,
            _frmProveedor.txtCP.Text,
            _frmProveedor.txtTelefono.Text,
            _frmProveedor.txtFax.Text,
            _frmProveedor.txtCorreo.Text,
            "",
            0)

        ' An empty error message is the only success signal; only then is the new supplier code
        ' shown on the form.
        If proveedor.mensajeDeError = "" Then

            _frmProveedor.txtCodigoProveedor.Text = proveedor.codigoProveedor

        Else
            MessageBoxes.Show("Hubo un error al guardar el proveedor" & proveedor.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        proveedor.Dispose()

        System.GC.Collect()



    End Sub


    Private Sub FacturaEntradaControl_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Dim empresas As New clsEmpresas()

        ' The flag stays up only while the company list, series and folio are filled, and drops
        ' before date, type and LeeEmpresa run.
        _estaLlenando = True

        empresas.colocar_empresas(cbxEmpresa)
        ' Series must be read before the folio, because colocar_folio filters by the text placed
        ' in txtSerie.
        colocar_series()
        colocar_folio()
        _estaLlenando = False
        ' The short date string is converted back to a date, so the date picker gets midnight of
        ' today while dtpHora keeps the current time.
        dtpFecha.Value = Now.ToShortDateString
        dtpHora.Value = Now
        cbxTipoComprobante.SelectedIndex = 0
        LeeEmpresa()
        empresas.Dispose()
        GC.Collect()


    End Sub

    Private Sub colocar_folio()


        Dim conector As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim folioactual As String = "", folionuevo As Integer

        Try
            ' The branch is matched by the combo's selected index as text, not by a company key;
            ' quotes in the series are doubled for the SQL literal.
            folioactual = conector.ejecutar_escalar("SELECT MAX(folio) FROM FACTPROV WHERE sucursal = '" & CStr(cbxEmpresa.SelectedIndex) & "' AND serie = '" & txtSerie.Text.Replace("'", "''") & "'")
            If Not folioactual Is Nothing AndAlso folioactual <> "" Then
                ' A stored maximum of 41 gives a proposed folio of 42.
                folionuevo = CInt(folioactual) + 1
                txtFolio.Text = folionuevo.ToString
            Else
                ' No previous invoice for this branch and series (null or empty result) starts
                ' numbering at 1.
                txtFolio.Text = "1"
            End If
        Catch ex As Exception

        End Try

        conector.Dispose()

    End Sub

    Sub colocar_series()
        Dim conector As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Try
            ' The rows are ordered by serie, so the single scalar value is taken from the lowest
            ' series for that branch.
            txtSerie.Text = conector.ejecutar_escalar("SELECT serie FROM FACTPROV WHERE sucursal ='" & CStr(cbxEmpresa.SelectedIndex) & "' ORDER BY serie")
            ' A connector error message clears the series even if the call returned without
            ' throwing.
            If conector.mensaje_de_error <> "" Then
                txtSerie.Text = ""
            End If
        Catch ex As Exception

        End Try

        conector.Dispose()
        GC.Collect()

    End Sub

    Private Sub dgvProductos_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles dgvProductos.CellValidating
        Dim fila As DataGridViewRow
        fila = dgvProductos.Rows(e.RowIndex)
        ' Only the five numeric columns are checked; other columns pass without validation.
        If fila.Cells("CANTIDAD").ColumnIndex = e.ColumnIndex Or _
           fila.Cells("VALOR").ColumnIndex = e.ColumnIndex Or _
           fila.Cells("TASA").ColumnIndex = e.ColumnIndex Or _
           fila.Cells("DESCUENTO").ColumnIndex = e.ColumnIndex Or _
           fila.Cells("IEPS").ColumnIndex = e.ColumnIndex Then

            ' Non-empty input must be numeric and not negative, and CANTIDAD must be above zero.
            If e.FormattedValue.ToString().Trim() <> "" Then
                If Not IsNumeric(e.FormattedValue.ToString()) Then
                    e.Cancel = True
                Else
                    If CDbl(e.FormattedValue.ToString()) < 0 Then
                        e.Cancel = True
                    End If
                    If fila.Cells("CANTIDAD").ColumnIndex = e.ColumnIndex And CDbl(e.FormattedValue.ToString()) <= 0 Then
                        e.Cancel = True
                    End If
                    If fila.Cells("DESCUENTO").ColumnIndex = e.ColumnIndex And CDbl(e.FormattedValue) > 0 AndAlso IsNumeric(fila.Cells("CANTIDAD").FormattedValue) AndAlso IsNumeric(fila.Cells("VALOR").FormattedValue) Then
                        ' The discount must stay below the line amount: with CANTIDAD 3 and VALOR
                        ' 10, 29.99 is accepted and 30 is rejected.
                        If CDbl(e.FormattedValue) >= CDbl(fila.Cells("CANTIDAD").FormattedValue) * CDbl(fila.Cells("VALOR").FormattedValue) Then
                            e.Cancel = True
                        End If
                    End If
                End If

            Else
                ' Emptied VALOR, TASA, DESCUENTO or IEPS cells are set to 0 under the
                ' _estaModificando flag; an emptied CANTIDAD is left as is.
                _estaModificando = True
                If fila.Cells("VALOR").ColumnIndex = e.ColumnIndex Then
                    fila.Cells("VALOR").Value = 0
                End If
                If fila.Cells("TASA").ColumnIndex = e.ColumnIndex Then
                    fila.Cells("TASA").Value = 0
                End If
                If fila.Cells("DESCUENTO").ColumnIndex = e.ColumnIndex Then
                    fila.Cells("DESCUENTO").Value = 0
                End If
                If fila.Cells("IEPS").ColumnIndex = e.ColumnIndex Then
                    fila.Cells("IEPS").Value = 0
                End If

                _estaModificando = False
            End If
        End If
        fila = Nothing
    End Sub

    Private Sub dgvProductos_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles dgvProductos.RowsAdded
        ' Totals are recomputed whenever rows are added or removed, and also when either retention
        ' field changes.
        CalculoTotales()
    End Sub

    Private Sub dgvProductos_RowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs) Handles dgvProductos.RowsRemoved
        CalculoTotales()
    End Sub

    Private Sub nuISRRetenido_TextChanged(sender As Object, e As EventArgs) Handles nuISRRetenido.TextChanged
        CalculoTotales()
    End Sub

    Private Sub nuIVAretenido_TextChanged(sender As Object, e As EventArgs) Handles nuIVAretenido.TextChanged
        CalculoTotales()
    End Sub

    Private Sub btnVistaPreeliminar_Click(sender As Object, e As EventArgs) Handles btnVistaPreeliminar.Click
        VistaPreeliminar()
    End Sub

    Private Sub btnProveedor_Click(sender As Object, e As EventArgs) Handles btnProveedor.Click
        MostrarProveedor()
    End Sub

    Private Sub btnPago_Click(sender As Object, e As EventArgs) Handles btnPago.Click
        MostrarPago()
    End Sub

    Private Sub btnDescuento_Click(sender As Object, e As EventArgs) Handles btnDescuento.Click
        MostrarDescuento()
    End Sub


End Class
End Namespace
