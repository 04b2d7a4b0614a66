' Part of the main form that runs the company grid, the prices panel, the three linked company
' pickers and the invoice search. buscarEmpresa and buscarFacturas both reload a grid from the
' database and then put back the selected row at its old screen offset. The company edit panel and
' the prices panel open as slide-in modal panels, and each one's New command stays disabled until
' the panel closes. The shared _estaLlenando flag makes the picker handlers skip their work while
' code is filling or mirroring the pickers. Picking a company in cbxEmpresa runs TraeSeries, which
' loads that company's series and folders and then calls buscarFacturas(True) to list its invoices
' with the last one selected.
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar.Metro
Imports System.Windows.Forms.DataGridView
Imports System.Data.SqlClient
Imports MetroBill.clsConectorBD
Imports GeneraPDF
Imports System.Net.Mail
Imports DescargaMasivaXML
Imports ContabilidadElectronica
Imports MetroBill.clsUtilerias

Namespace MetroBill
Partial Public Class frmPrincipal
    Inherits DevComponents.DotNetBar.Metro.MetroAppForm

#Region "Constructores"
#End Region

#Region "Controles de Controles"
#End Region

    'CONTROLES DE EMPRESA
#Region "Empresa"

    ''' <summary>
    ''' Consulta las empresas y conserva la seleccion actual
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub buscarEmpresa()
        ' Nothing in this method changes this value, so the edit and delete buttons depend only on
        ' the permission held in their Tag.
        Dim esHabilitado As Boolean = True
        Dim empresas As New clsEmpresas
        ' "0" means no row was selected before the reload, and the restore step further down is
        ' then skipped.
        Dim codigo As String = "0"
        Dim renglon As Integer = 0
        Dim tabla As DataTable
        Dim row As DataGridViewRow

        If dgvEmpresa.CurrentRow IsNot Nothing Then
            codigo = dgvEmpresa.CurrentRow.Cells("CODSUCURSAL").Value.ToString
            ' Distance between the selected row and the top visible row, e.g. 4 when row 15 is
            ' selected and row 11 is on top; it is used to put the row back at the same height on
            ' screen.
            renglon = dgvEmpresa.CurrentRow.Index - dgvEmpresa.FirstDisplayedCell.RowIndex
            If renglon < 0 Then renglon = 0
        End If

        ' The grid is bound to whatever comes back, and the error message is checked only after
        ' binding.
        tabla = empresas.busqueda_empresas()
        dgvEmpresa.AutoGenerateColumns = False
        dgvEmpresa.DataSource = tabla

        If empresas.mensajeDeError <> "" Then
            MessageBoxes.Show("Hubo un error al realizar la busqueda" & vbCrLf & "Por favor contacte a soporte técnico" & vbCrLf & empresas.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        If dgvEmpresa.RowCount > 0 Then
            ' Each Tag holds the user's permission as a Boolean; a button is enabled only when the
            ' permission is true and the grid has rows.
            bbEmpresaEditar.Enabled = CBool(bbEmpresaEditar.Tag) And esHabilitado
            bbEmpresaEliminar.Enabled = CBool(bbEmpresaEliminar.Tag) And esHabilitado
        Else
            bbEmpresaEditar.Enabled = False
        End If

        If codigo <> "0" Then
            If dgvEmpresa.Rows.Count > 0 Then
                ' Binding selects row 0 by default, so it is cleared first and only the matching
                ' row ends up selected; if no row matches, row 0 stays cleared.
                dgvEmpresa.Rows(0).Selected = False
                For Each row In dgvEmpresa.Rows
                    If row.Cells("CODSUCURSAL").Value.ToString = codigo Then
                        row.Selected = True
                        ' Keeps the row at the same screen offset; with renglon 4 and the row now
                        ' at index 15, row 11 becomes the top row. A row nearer the top than
                        ' renglon just scrolls to 0.
                        If row.Index > renglon Then
                            dgvEmpresa.FirstDisplayedScrollingRowIndex = row.Index - renglon
                        Else
                            dgvEmpresa.FirstDisplayedScrollingRowIndex = 0
                        End If
                    End If
                Next
            End If
        End If

        GC.Collect()
    End Sub

    ''' <summary>
    ''' Carga el control de empresa a editar
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub editarEmpresaButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvEmpresa.DoubleClick, bbEmpresaEditar.Click
        ' The grid double-click also lands here, so Enabled blocks the panel when there are no
        ' rows or no permission, and a click from the grid or button needs a selected row.
        ' Disabling the button at once stops a second click from opening another panel.
        If bbEmpresaEditar.Enabled And (sender Is Nothing OrElse dgvEmpresa.SelectedRows.Count > 0) Then

            bbEmpresaEditar.Enabled = False

            ' Only one company panel may be open at a time; the field is set back to Nothing
            ' elsewhere when the panel closes.
            Debug.Assert(_EnterpriseControl Is Nothing)
            ' The New command stays disabled while the panel is open, so a second panel cannot be
            ' stacked on this one.
            _Commands.EnterpriseCommands.New.Enabled = False

            _EnterpriseControl = New EmpresaNuevaControl
            _EnterpriseControl.Commands = _Commands

            ' A Nothing sender means a call from code rather than a click, so the id comes from
            ' the company picker and falls back to 1 when the picker holds no number.
            If sender Is Nothing Then
                _EnterpriseControl.empresaID = CInt(IIf(IsNumeric(cbxEmpresa.SelectedValue), cbxEmpresa.SelectedValue, 1))
            Else
                _EnterpriseControl.empresaID = CInt(dgvEmpresa.SelectedRows(0).Cells("CODSUCURSAL").Value.ToString())
            End If


            ' Set before RedimensionarControlActual runs, so the resize sees the panel just
            ' created.
            _controlActual = "_EnterpriseControl"

            RedimensionarControlActual()

            ShowModalPanel(_EnterpriseControl, eSlideSide.Left)

            ' The start control's slide-out button is hidden while a modal panel covers the form,
            ' unless the start control is itself visible.
            If Not _StartControl.Visible Then
                _StartControl.SlideOutButtonVisible = False
            End If

            ' CambioDeEstilo(False) on opening pairs with CambioDeEstilo(True) on closing;
            ' ClosePricesDialog shows the closing side.
            CambioDeEstilo(False)
        End If
    End Sub


#End Region

    'CONTROLES DE PRECIOS
#Region "Productos"


    Private Sub NewPricesExecuted(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' The prices panel field must be empty, meaning the last panel was closed through
        ' ClosePricesDialog.
        Debug.Assert(_PricesControl Is Nothing)


        ' This is re-enabled only in ClosePricesDialog, so the New command cannot open a second
        ' prices panel while one is showing.
        _Commands.PricesCommands.New.Enabled = False

        _PricesControl = New PricesControl
        _PricesControl.Commands = _Commands

        ShowModalPanel(_PricesControl, eSlideSide.Left)

        If Not _StartControl.Visible Then
            _StartControl.SlideOutButtonVisible = False
        End If

        CambioDeEstilo(False)
    End Sub


    Private Sub CancelPricesExecuted(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Cancel closes the panel without calling Guardar, so nothing is saved.
        Debug.Assert(Not _PricesControl Is Nothing)

        ClosePricesDialog()
    End Sub


    Private Sub ClosePricesDialog()
        ' Undoes what NewPricesExecuted did: it restores the style, the slide-out button and the
        ' New command, and then closes the panel.
        CambioDeEstilo(True)
        If Not _StartControl.Visible Then
            _StartControl.SlideOutButtonVisible = True
        End If
        _Commands.PricesCommands.New.Enabled = True
        CloseModalPanel(_PricesControl, eSlideSide.Left)

        ' The panel's Commands are detached before Dispose, and the field is cleared so that the
        ' assertion in NewPricesExecuted holds the next time the panel opens.
        _PricesControl.Commands = Nothing
        _PricesControl.Dispose()
        _PricesControl = Nothing
    End Sub


    Private Sub SavePricesExecuted(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' When Guardar returns False, the panel stays open with its data so the user can correct
        ' it.
        If _PricesControl.Guardar Then
            ClosePricesDialog()
        End If
    End Sub


#End Region

#Region "Cambios Catalogos"

    Private Sub TraeSeries(ByVal mostrarMensajes As Boolean)
        ' Runs only when a company is selected and no fill is in progress; this keeps the handler
        ' from re-entering while code is changing the pickers.
        If Not cbxEmpresa.SelectedValue Is Nothing And cbxEmpresa.SelectedIndex >= 0 And Not _estaLlenando Then
            Using empresa As New clsEmpresas
                ' The flag stays raised while cbxSerie is filled, so any handler that checks it
                ' returns early during the fill.
                _estaLlenando = True

                'Colocar series
                empresa.coloca_distintas_series_topcfd(cbxSerie, CInt(cbxEmpresa.SelectedValue.ToString))
                _estaLlenando = False
                ' The payment, PDF and XML folders are read from the company object after the
                ' series call, and they hold their values for later use on the form.
                _carpetaPago = empresa.carpetapagos
                _carpetaPDF = empresa.carpetapdf
                _carpetaXML = empresa.carpetaxml

                ' With TipoDesarrollo below 4, the company's data is loaded only when ListaRFC has
                ' rows; from 4 up it is always loaded.
                If My.Settings.TipoDesarrollo < 4 Then
                    If My.Settings.ListaRFC IsNot Nothing AndAlso My.Settings.ListaRFC.Rows.Count > 0 Then
                        empresa.cargar_otra_empresa(cbxEmpresa.SelectedValue, mostrarMensajes)
                        Me.Refresh()
                    End If
                Else
                    empresa.cargar_otra_empresa(cbxEmpresa.SelectedValue, mostrarMensajes)
                    Me.Refresh()
                End If


                actualizar_folios_paralelo()

                ' True selects the last invoice of the new company instead of trying to restore a
                ' row from the previous company.
                buscarFacturas(True)
            End Using

            ' The flag is raised while the other two pickers are set to the same company, so their
            ' handlers do not load the company a second time.
            _estaLlenando = True


            cbxEmpresaCli.SelectedValue = cbxEmpresa.SelectedValue
            cbxEmpresaEmp.SelectedValue = cbxEmpresa.SelectedValue

            _estaLlenando = False
        End If

        GC.Collect()
    End Sub

    Private Sub cbxEmpresa_SelectedIndexChanged() Handles cbxEmpresa.SelectedIndexChanged
        TraeSeries(True)
    End Sub

#End Region

#Region "Empresa consulta y Facturar"

    ''' <summary>
    ''' Cuando cambia de empresa en el comboBox de facturar trae los datos de esa empresa elegida.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cbxEmpresaCli_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxEmpresaCli.SelectedIndexChanged
        ' Skipped while code is mirroring the pickers, so this runs only for a user's own choice.
        If cbxEmpresaCli.SelectedIndex > -1 And Not _estaLlenando Then

            Using empresa As New clsEmpresas
                If My.Settings.TipoDesarrollo < 4 Then
                    If My.Settings.ListaRFC IsNot Nothing AndAlso My.Settings.ListaRFC.Rows.Count > 0 Then
                        _estaLlenando = True
                        empresa.cargar_otra_empresa(CInt(cbxEmpresaCli.SelectedValue), False)
                        _estaLlenando = False
                        Me.Refresh()
                    End If
                Else
                    empresa.cargar_otra_empresa(cbxEmpresaCli.SelectedValue, False)
                    Me.Refresh()
                End If
            End Using

            ' When the value differs, setting cbxEmpresa raises its change event, so TraeSeries
            ' reloads the series and invoices and sets both other pickers under the flag.
            cbxEmpresa.SelectedValue = cbxEmpresaCli.SelectedValue
            cbxEmpresaEmp.SelectedValue = cbxEmpresaCli.SelectedValue
        End If
    End Sub

    ''' <summary>
    ''' Cuando cambia de empresa en el comboBox de Empresa trae los datos de esa empresa elegida.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cbxEmpresaEmp_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxEmpresaEmp.SelectedIndexChanged
        ' Works the same way as the billing picker handler: it loads the chosen company and then
        ' hands off to cbxEmpresa, whose change event runs TraeSeries.
        If cbxEmpresaEmp.SelectedIndex > -1 And Not _estaLlenando Then

            Using empresa As New clsEmpresas
                If My.Settings.TipoDesarrollo < 4 Then
                    If My.Settings.ListaRFC IsNot Nothing AndAlso My.Settings.ListaRFC.Rows.Count > 0 Then
                        _estaLlenando = True
                        empresa.cargar_otra_empresa(CInt(cbxEmpresaEmp.SelectedValue), False)
                        _estaLlenando = False
                        Me.Refresh()
                    End If
                Else
                    empresa.cargar_otra_empresa(cbxEmpresaEmp.SelectedValue, False)
                    Me.Refresh()
                End If
            End Using

            cbxEmpresa.SelectedValue = cbxEmpresaEmp.SelectedValue
            cbxEmpresaCli.SelectedValue = cbxEmpresaEmp.SelectedValue
        End If
    End Sub

    Private Sub Buscar_click() Handles bbFacturaBusqueda.Click, findButton.Click
        ' False keeps the selected invoice, where possible, instead of jumping to the last one.
        buscarFacturas(False)
    End Sub

#End Region

#Region "Funciones Factura"

    ''' <summary>
    ''' Consulta el historico de  Facturas
    ''' </summary>
    ''' <param name="mostrarUltimo"></param>
    ''' <remarks></remarks>
    Private Sub buscarFacturas(ByVal mostrarUltimo As Boolean)
        If cbxEmpresa.SelectedIndex > -1 And Not _estaLlenando Then


            ' "0" is the no-selection value. It stays in place when no row is selected, so no ID
            ' will match and the row-selection fallback is not used.
            Dim CodigoVisual As String = "0"
            Dim Renglon As Integer = 0
            Dim RenglonReal As Integer = 0

            ' Three things are saved before rebinding: the selected ID, its offset from the top
            ' visible row, and its absolute index for the fallback.
            If dgvComprobantes.CurrentRow IsNot Nothing AndAlso dgvComprobantes.SelectedRows.Count > 0 Then
                CodigoVisual = dgvComprobantes.SelectedRows(0).Cells("ID").Value.ToString
                Renglon = dgvComprobantes.CurrentRow.Index - dgvComprobantes.FirstDisplayedCell.RowIndex
                RenglonReal = dgvComprobantes.SelectedRows(0).Index
                If Renglon < 0 Then Renglon = 0
            End If

            ' Each filter adds a clause that starts with AND, and these are appended after the
            ' fixed joins and the company condition.
            Dim sql As String = ""
            Dim sqlP As String = ""

            Dim xFechaInicio As String = Format(dtpFechaInicio.Value, "yyyy-MM-dd")
            ' cfdi_fecha holds 'yyyy-MM-ddTHH:mm:ss': the end bound is the last second of the end
            ' day, so that the whole day counts.
            Dim xFechaFin As String = Format(dtpFechaFin.Value, "yyyy-MM-dd") & "T23:59:59"

            Dim cadena As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)

            If chbRango.Checked Then
                sql += "AND cfdi_fecha >= '" & xFechaInicio & "' AND cfdi_fecha <= '" & xFechaFin & "' "
            End If

            If chbRFC.Checked Then
                ' Single quotes are doubled and backslashes doubled so the text stays inside the
                ' quoted literal, e.g. O'Hara becomes O''Hara.
                sql += " AND cli_rfc LIKE '%" & txtRFC.Text.Replace("\", "\\").Replace("'", "''") & "%'"
            End If

            If chbNombre.Checked Then
                sql += " AND cli_razonsocial LIKE '%" & txtCliente.Text.Replace("\", "\\").Replace("'", "''") & "%'"
            End If

            ' The series filter is applied only when the series list has items, so an empty list
            ' means no series condition.
            If chbSerie.Checked And cbxSerie.Items.Count > 0 Then
                sql += " AND cfdi_serie = '" & cbxSerie.SelectedValue.ToString.Replace("\", "\\").Replace("'", "''") & "'"
            End If

            ' Joins the invoices to their client, document type, classification and payment
            ' method. ISNULL with one argument gives 1 for null and 0 otherwise, so xml and pago
            ' come out as 2 when the file is missing and 1 when it is present. The ORDER BY puts
            ' the highest folio of the last series at the end.
            sqlP = "SELECT cfdi_ID as ID, cfdi_version AS version, cfdi_empresaID AS empresa, cfdi_serie AS serie, " &
            "cfdi_folio AS folio, cli_codigo AS codigo, cli_rfc AS rfc, cli_razonsocial AS nombre, " &
            "cfdi_fecha AS fecha, cfdi_total AS total, tpc_descripcion AS tipocomprobante, met_descripcion AS metodopago, " &
            "cfdi_estatus AS estatus, (ISNULL(cfdi_archivoxml) + 1) AS xml, cfdi_uuid AS UUID, clas_descripcion as clasificacion, " &
            "(ISNULL(cfdi_archivopago) + 1) AS pago, cfdi_archivopago as archivoPago FROM top_cfd AS A, cat_clientes, cat_tipocomprobante AS C, cat_clasificacion, cat_metodopago AS D " &
            "WHERE (cfdi_clienteID = cli_ID) AND (cfdi_tipocomprobanteID = tpc_ID) AND clas_ID = cfdi_clasificacionID " &
            " AND (cfdi_metodopagoID = met_ID) AND (cfdi_empresaID =" & CInt(cbxEmpresa.SelectedValue) & ")" & sql &
            " ORDER BY cfdi_serie, cfdi_folio"

            dgvComprobantes.AutoGenerateColumns = False
            dgvComprobantes.DataSource = cadena.consultar_tabla(sqlP)

            If dgvComprobantes.RowCount > 0 Then
                HabilitarBotonesFactura(True)
            Else
                HabilitarBotonesFactura(False)
            End If

            If mostrarUltimo = False Then
                'Seleccionar el cfdi anteriormente seleccionado:
                If dgvComprobantes.Rows.Count > 0 Then
                    For Each row As DataGridViewRow In dgvComprobantes.Rows
                        If row.Cells("ID").Value.ToString = CodigoVisual Then
                            dgvComprobantes.Rows(0).Selected = False
                            row.Selected = True
                            ' Row.Index - Renglon is negative when the row now sits nearer the top
                            ' than the saved offset; setting the scroll then throws, the Catch
                            ' absorbs it, and the current scroll is kept.
                            Try
                                dgvComprobantes.FirstDisplayedScrollingRowIndex = row.Index - Renglon
                            Catch ex As Exception

                            End Try

                            Exit For
                        End If
                    Next

                    ' If the saved ID is gone, row 0 is still selected and the old position is
                    ' used instead: with RenglonReal 12 and Renglon 3, row 12 is selected and row
                    ' 9 is scrolled to the top.
                    If dgvComprobantes.Rows(0).Selected And RenglonReal > 0 And RenglonReal < dgvComprobantes.Rows.Count Then
                        dgvComprobantes.Rows(RenglonReal).Selected = True
                        dgvComprobantes.FirstDisplayedScrollingRowIndex = RenglonReal - Renglon
                    End If
                End If
            Else

                ' With mostrarUltimo, the list scrolls to the last row and selects it, which given
                ' the ordering is the newest folio; an empty result skips this.
                Dim ultimoRenglon As Integer = dgvComprobantes.Rows.Count - 1

                If ultimoRenglon >= 0 Then
                    dgvComprobantes.FirstDisplayedScrollingRowIndex = ultimoRenglon
                    dgvComprobantes.Rows(0).Selected = False
                    dgvComprobantes.Rows(ultimoRenglon).Selected = True
                End If
            End If
            dgvComprobantes.Tag = True


            sql = Nothing
            sqlP = Nothing
            xFechaInicio = Nothing
            xFechaFin = Nothing
            ' The connector is disposed once the grid holds the result table.
            cadena.Dispose()
            GC.Collect()
        End If
    End Sub

    ''' <summary>
    ''' Habilita o deshabilita los botones de factura en el ribbon
    ''' </summary>
    ''' <param name="esHabilitado"></param>
    ''' <remarks></remarks>
    Private Sub HabilitarBotonesFactura(ByVal esHabilitado As Boolean)
        ' Each button is enabled only when both its Tag permission and esHabilitado are true, so
        ' passing False disables them all whatever the permissions.
        bbFacturaCancelar.Enabled = CBool(bbFacturaCancelar.Tag) And esHabilitado
        bbFacturaGenerarXML.Enabled = CBool(bbFacturaGenerarXML.Tag) And esHabilitado
        bbFacturaImprimir.Enabled = CBool(bbFacturaImprimir.Tag) And esHabilitado
        bbFacturaExportarPDF.Enabled = CBool(bbFacturaExportarPDF.Tag) And esHabilitado
        bbFacturaEnviarCorreo.Enabled = CBool(bbFacturaEnviarCorreo.Tag) And esHabilitado
        bbFacturaTimbrar.Enabled = CBool(bbFacturaTimbrar.Tag) And esHabilitado
        bbFacturaVisualizar.Enabled = CBool(bbFacturaVisualizar.Tag) And esHabilitado
        bbFacturaAdjuntarPago.Enabled = CBool(bbFacturaAdjuntarPago.Tag) And esHabilitado
        bbFacturaVerPago.Enabled = CBool(bbFacturaVerPago.Tag) And esHabilitado
        bbFacturaAcuse.Enabled = CBool(bbFacturaAcuse.Tag) And esHabilitado
        bbFacturaCorroborarCFDI.Enabled = CBool(bbFacturaCorroborarCFDI.Tag) And esHabilitado
    End Sub

    ''' <summary>
    ''' Al hacer click al boton timbrar
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub stampButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stampButton.Click, bbFacturaTimbrar.Click
        ' The form button and the ribbon stamp button share this handler, so both make the same
        ' Timbrar call.
        Timbrar(True, False)
    End Sub

#End Region


End Class
End Namespace
