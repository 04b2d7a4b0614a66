' Fills a CFDI invoice editor's local-tax grid, client fields, folio box and expanding observation
' box, and keeps totals and labels current as grid rows come and go. Local taxes enter
' dgvImpuestosLocales either from the catalog dialog or from the IDs in _mostrarImpLocs, and each
' path then recalculates taxes and totals. Client lookups search the _clientes table that
' cargar_clientes fills, so that table must be loaded before the RFC or name boxes lose focus. The
' _estaLlenando flag stops nested lookups while one is already filling the client fields.
Imports System.Data.SqlClient
Imports TimbradoRV
Imports ContabilidadElectronica

Namespace MetroBill
Partial Public Class FacturaControl33
    Inherits System.Windows.Forms.UserControl

#Region "Impuestos locales"
    ''' <summary>
    ''' Copies each tax chosen in the catalog dialog into the grid, then recalculates local taxes
    ''' and totals; if the dialog is cancelled, nothing changes.
    ''' </summary>
    Private Sub AgregarImpuestosLocalesCatalogo()
        Dim frm As New frmImpuestosLocales(False)
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            For Each row As DataRow In frm._ImpLocRet.Rows
                dgvImpuestosLocales.Rows.Add()
                ' The grid keeps a placeholder new row at the bottom, so the row just added sits
                ' at Count - 2; for example, an empty grid with Count 1 becomes Count 2 and fills
                ' index 0.
                dgvImpuestosLocales.Rows(dgvImpuestosLocales.Rows.Count - 2).Cells("loc_ID").Value = row("loc_ID").ToString
                dgvImpuestosLocales.Rows(dgvImpuestosLocales.Rows.Count - 2).Cells("loc_nombre").Value = row("loc_nombre").ToString
                dgvImpuestosLocales.Rows(dgvImpuestosLocales.Rows.Count - 2).Cells("loc_tasa").Value = row("loc_tasa").ToString
                dgvImpuestosLocales.Rows(dgvImpuestosLocales.Rows.Count - 2).Cells("loc_tipoimpuestoID").Value = row("loc_tipoImpuestoID").ToString
                ' An ISH tax picked here is checked through VerificarISH, while the automatic path
                ' below sets the ISH rate directly.
                If row("loc_nombre").ToString = "ISH" Then
                    VerificarISH()
                End If
            Next

            ' Local taxes are recalculated before CalculoTotales runs.
            calcular_impuestos_locales()
            Me.CalculoTotales()
        End If
    End Sub
    ''' <summary>
    ''' Builds one SELECT for every numeric ID in _mostrarImpLocs and adds each matching catalog row
    ''' to the grid; when _mostrarImpLocs is Nothing, the grid is left as it is.
    ''' </summary>
    Private Sub AgregarImpuestosLocalesAutomaticos()
        ''Agrega automáticamente los impuestos locales que se mostrarán en el detalle
        Dim lista As String = ""
        If _mostrarImpLocs IsNot Nothing Then
            For Each id_imp_loc As String In _mostrarImpLocs
                Dim idNum As Long
                ' Only IDs that parse as Long reach the SQL text; {"3","x","7"} yields " loc_ID=3
                ' OR loc_ID=7".
                If Long.TryParse(id_imp_loc, idNum) Then
                    If lista = "" Then
                        lista &= " loc_ID=" & idNum
                    Else
                        lista &= " OR loc_ID=" & idNum
                    End If
                End If
            Next
            Using BD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
                lista = "SELECT * FROM cat_imp_locales WHERE " & lista
                Dim Tabla As DataTable = BD.consultar_tabla(lista)
                For Each row As DataRow In Tabla.Rows
                    dgvImpuestosLocales.Rows.Add()
                    dgvImpuestosLocales.Rows(dgvImpuestosLocales.Rows.Count - 2).Cells("loc_ID").Value = row("loc_ID").ToString
                    dgvImpuestosLocales.Rows(dgvImpuestosLocales.Rows.Count - 2).Cells("loc_nombre").Value = row("loc_nombre").ToString
                    dgvImpuestosLocales.Rows(dgvImpuestosLocales.Rows.Count - 2).Cells("loc_tasa").Value = row("loc_tasa").ToString
                    dgvImpuestosLocales.Rows(dgvImpuestosLocales.Rows.Count - 2).Cells("loc_tipoimpuestoID").Value = row("loc_tipoImpuestoID").ToString
                    If row("loc_nombre").ToString = "ISH" Then
                        ' Keeps the ISH rate and shows it in ISH cells that have no value of their
                        ' own.
                        _tasaISH = row("loc_tasa").ToString
                        colTasaISH.DefaultCellStyle.NullValue = _tasaISH
                    End If
                Next
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Sets the icon in column 1 of every row: an add image on the placeholder row and a delete
    ''' image on real rows. It reruns on every RowsAdded, so the previous placeholder turns into a
    ''' delete icon once a row is committed.
    ''' </summary>
    Private Sub cambiar_imagen_impuestosLocales()
        For Each Fila As DataGridViewRow In dgvImpuestosLocales.Rows
            If Fila.IsNewRow Then
                Fila.Cells(1).Value = My.Resources.add

            Else
                Fila.Cells(1).Value = My.Resources.Eliminar
            End If
        Next
    End Sub
    Private Sub dgvImpuestosLocales_RowsAdded(sender As Object, e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles dgvImpuestosLocales.RowsAdded
        cambiar_imagen_impuestosLocales()
    End Sub
    ''' <summary>
    ''' Existing rows start editing as soon as a cell is clicked, without selecting the whole text;
    ''' the placeholder row is kept out of edit mode.
    ''' </summary>
    Private Sub dgvImpuestosLocales_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs)
        If dgvImpuestosLocales.CurrentRow.IsNewRow Then
            dgvImpuestosLocales.CancelEdit()
        Else
            dgvImpuestosLocales.BeginEdit(False)
        End If
    End Sub
    Private Sub dgvImpuestosLocales_CellEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvImpuestosLocales.CellEnter
        If dgvImpuestosLocales.CurrentRow.IsNewRow Then
            dgvImpuestosLocales.CancelEdit()
        Else
            dgvImpuestosLocales.BeginEdit(False)
        End If
    End Sub
    ''' <summary>
    ''' Cancelling both the edit and the event stops the user from typing into the placeholder row.
    ''' </summary>
    Private Sub dgvImpuestosLocales_CellBeginEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvImpuestosLocales.CellBeginEdit
        If dgvImpuestosLocales.CurrentRow.IsNewRow Then
            dgvImpuestosLocales.CancelEdit()
            e.Cancel = True
        End If
    End Sub
#End Region
#Region "Clientes"
    ''' <summary>
    ''' A folio left blank is refilled: first from the value kept in Tag, otherwise from the next
    ''' number that clsEvlaFen gives for the selected company, series and voucher type.
    ''' </summary>
    Private Sub txtFolio_Validated(sender As Object, e As System.EventArgs) Handles txtFolio.Validated
        If txtFolio.Text.Trim = "" Then
            If txtFolio.Tag Is Nothing Then
                Using cdv = New clsEvlaFen()
                    cdv.obtener_numero_factura(CInt(cbxEmpresa.SelectedValue), cbxSerie.Text, Me.cbxTipoDeComprobante.SelectedValue)
                    txtFolio.Text = cdv.FacturaOriginal
                End Using
            Else
                txtFolio.Text = txtFolio.Tag.ToString
            End If
        End If
    End Sub
    ''' <summary>
    ''' Puts the folio on the clipboard on any mouse press, falling back to the Tag value and then
    ''' to "000000" when the box is empty.
    ''' </summary>
    Private Sub txtFolio_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles txtFolio.MouseDown
        If txtFolio.Text = "" Then
            If txtFolio.Tag Is Nothing Then
                Clipboard.SetText("000000")
            Else
                Clipboard.SetText(txtFolio.Tag.ToString)
            End If
        Else
            Clipboard.SetText(txtFolio.Text)
        End If
    End Sub
    Private Sub txtCodigoCliente_LostFocus(sender As Object, e As System.EventArgs) Handles txtCodigoCliente.LostFocus
        ' Tag holds the last code searched, so leaving the box again with the same code does not
        ' repeat the lookup; Tag must not be Nothing, because And evaluates both sides.
        If txtCodigoCliente.Text <> "" And txtCodigoCliente.Tag.ToString <> txtCodigoCliente.Text Then
            txtCodigoCliente.Tag = txtCodigoCliente.Text
            buscar_cliente_por_codigo(txtCodigoCliente.Text)
        End If
    End Sub
    Private Sub dgvProductos_CellFormatting(sender As Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvProductos.CellFormatting
        ' Greys every cell of the placeholder product row except the code and description columns.
        If dgvProductos.Rows(e.RowIndex).IsNewRow Then
            If Not e.ColumnIndex = ColDescripcion.Index And Not e.ColumnIndex = ColCodigo.Index Then
                e.CellStyle.ForeColor = Color.LightGray
            End If
        End If
    End Sub
    Private Sub txtObservacion_TextChanged(sender As Object, e As EventArgs) Handles txtObservacion.TextChanged

    End Sub
    ''' <summary>
    ''' When the box is collapsed to 22 pixels, it reopens to the height saved in Tag on Leave, and
    ''' it needs a scrollbar if that height passed 350.
    ''' </summary>
    Private Sub txtObservacion_Enter(sender As Object, e As EventArgs) Handles txtObservacion.Enter
        If txtObservacion.Height = 22 Then
            If txtObservacion.Tag IsNot Nothing Then
                txtObservacion.Height = txtObservacion.Tag
                If txtObservacion.Height > 350 Then
                    txtObservacion.ScrollBars = RichTextBoxScrollBars.Vertical
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Saves the expanded height before collapsing to a single 22-pixel line, so Enter can restore
    ''' it.
    ''' </summary>
    Private Sub txtObservacion_Leave(sender As Object, e As EventArgs) Handles txtObservacion.Leave
        txtObservacion.Tag = txtObservacion.Height
        txtObservacion.Size = New Size(txtObservacion.Width, 22)
    End Sub
    ''' <summary>
    ''' Makes the box fit its content up to 350 pixels: a 100-pixel content height gives 107, while
    ''' 500 gives 350 plus a vertical scrollbar, and anything up to 22 gives 22. Any exception is
    ''' swallowed.
    ''' </summary>
    Private Sub txtObservacion_ContentsResized(sender As Object, e As ContentsResizedEventArgs) Handles txtObservacion.ContentsResized
        Try
            Dim rtb As RichTextBox = DirectCast(sender, RichTextBox)
            If e.NewRectangle.Height > 22 Then
                If e.NewRectangle.Height <= 350 Then
                    rtb.Height = e.NewRectangle.Height + 7
                Else
                    rtb.Height = 350
                    rtb.SuspendLayout()
                    rtb.ScrollBars = RichTextBoxScrollBars.Vertical
                    rtb.PerformLayout()
                End If
            Else
                rtb.Height = 22
            End If
        Catch
        End Try

    End Sub
    ''' <summary>
    ''' Offers to register an unknown RFC in the client form, reusing one _frmCliente instance
    ''' across calls. The form starts with the current name, RFC and email, and on OK its values are
    ''' copied back.
    ''' </summary>
    Private Function agregar_cliente_nuevo() As Boolean
        If (MessageBoxes.Show("Este RFC no se encuentra registrado aún. " & vbNewLine & "¿Desea agregarlo ahora a su catálogo de clientes?", "RFC no registrado", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes) Then
            If _frmCliente Is Nothing Then
                _frmCliente = New frmClienteNuevo
            End If
            _frmCliente.txtNombre.Text = txtNombreCliente.Text
            _frmCliente.txtRFC.Text = txtRFCCliente.Text
            _frmCliente.txtCorreo.Text = txtCorreoCliente.Text
            ' "[CODIGO]" is a marker; the result is True only when the form has replaced it with a
            ' real code.
            _frmCliente.lblCodigoCliente.Text = "[CODIGO]"
            If _frmCliente.ShowDialog = Windows.Forms.DialogResult.OK Then
                txtRFCCliente.Text = _frmCliente.txtRFC.Text
                txtNombreCliente.Text = _frmCliente.txtNombre.Text
                txtCorreoCliente.Text = _frmCliente.txtCorreo.Text

            End If
        End If
        Return _frmCliente IsNot Nothing AndAlso _frmCliente.lblCodigoCliente.Text <> "[CODIGO]"
    End Function
    Private Sub txtRFCCliente_LostFocus(sender As Object, e As System.EventArgs) Handles txtRFCCliente.LostFocus
        ' Only 12- or 13-character values are looked up, the lengths of Mexican RFCs for companies
        ' and individuals; shorter or longer text is ignored.
        If (txtRFCCliente.Text.Length = 12 Or txtRFCCliente.Text.Length = 13) And Not _estaLlenando Then
            _estaLlenando = True
            Try
                ' Quotes are doubled for the DataTable filter, so O'Brien becomes 'O''Brien' and
                ' does not break the expression.
                Dim RowsCliente = _clientes.Select("cli_rfc = '" & txtRFCCliente.Text.Replace("'", "''") & "'")
                Dim IDcliente As String = ""
                If RowsCliente.Length > 0 Then
                    IDcliente = RowsCliente(0)("cli_ID").ToString
                End If
                If IDcliente <> "" Then
                    buscar_cliente_por_ID(IDcliente)
                Else
                    ' An RFC with no match in _clientes leads to the offer to register it.
                    agregar_cliente_nuevo()
                End If
            Catch ex As Exception
                MessageBoxes.Show(ex.Message, "Error al buscar el cliente", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            ' The flag is cleared after the Try, so a failed lookup does not block later ones.
            _estaLlenando = False
        End If
    End Sub
    Private Sub txtNombreCliente_LostFocus(sender As Object, e As System.EventArgs) Handles txtNombreCliente.LostFocus
        If Not _estaLlenando Then
            _estaLlenando = True
            Try
                ' Needs an exact business-name match; with no match, RowsCliente(0) raises an
                ' exception that the empty Catch swallows, so the fields stay as typed.
                Dim RowsCliente = _clientes.Select("cli_razonsocial = '" & txtNombreCliente.Text.Replace("'", "''") & "'")
                Dim IDcliente As String = RowsCliente(0)("cli_ID").ToString
                buscar_cliente_por_ID(IDcliente)
            Catch ex As Exception
            End Try
            _estaLlenando = False
        End If
    End Sub
    Private Sub txtNombreCliente_CommandKeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtNombreCliente.CommandKeyDown
        ' Key value 13 is Enter, which moves the user straight to the code cell of the first
        ' product row; this needs at least the placeholder row in the grid.
        If e.KeyValue = 13 Then
            dgvProductos.CurrentCell = dgvProductos.Rows(0).Cells("ColCodigo")
            dgvProductos.Select()
            dgvProductos.Focus()
        End If
    End Sub
    Private Sub txtRFCCliente_CommandKeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtRFCCliente.CommandKeyDown
        If e.KeyValue = 13 Then
            dgvProductos.CurrentCell = dgvProductos.Rows(0).Cells("ColCodigo")
            dgvProductos.Select()
            dgvProductos.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Carga la información de todos los clientes en un datatable y agrega un autocomplete a la captura de RFC y 
    ''' Razón Social.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub cargar_clientes()
        ' Runs only once a company is selected, but the query filters by the company ID kept in
        ' My.Settings.
        If cbxEmpresa.SelectedIndex >= 0 Then
            Try
                Using BD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
                    Dim sql As String = "SELECT * FROM cat_clientes AS C INNER JOIN rel_cli_emp AS R ON C.cli_ID = R.rce_clienteID WHERE rce_empresaID = " & My.Settings.EmpresaID
                    ' _clientes is replaced on every load and is the table that the RFC and name
                    ' LostFocus handlers search.
                    _clientes = BD.consultar_tabla(sql)
                    ' A database error is reported through mensaje_de_error rather than an
                    ' exception, and the autocomplete lists are then left untouched.
                    If BD.mensaje_de_error <> "" Then
                        MessageBoxes.Show(BD.mensaje_de_error, "Error al cargar los clientes", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Else
                        txtRFCCliente.AutoCompleteMode = AutoCompleteMode.Suggest
                        txtRFCCliente.AutoCompleteSource = AutoCompleteSource.CustomSource
                        txtRFCCliente.AutoCompleteCustomSource.Clear()
                        ' Autocomplete suggestions are rebuilt from the loaded rows, so they match
                        ' exactly what the LostFocus lookups can find.
                        txtRFCCliente.AutoCompleteCustomSource.AddRange(_clientes.Rows.Cast(Of DataRow)().Select(Of String)(Function(row) row("cli_rfc")).ToArray())
                        'Agregar Razón social
                        txtNombreCliente.AutoCompleteMode = AutoCompleteMode.Suggest
                        txtNombreCliente.AutoCompleteSource = AutoCompleteSource.CustomSource
                        txtNombreCliente.AutoCompleteCustomSource.Clear()
                        txtNombreCliente.AutoCompleteCustomSource.AddRange(_clientes.Rows.Cast(Of DataRow)().Select(Of String)(Function(row) row("cli_razonsocial")).ToArray())
                    End If
                End Using
            Catch ex As Exception
                MessageBoxes.Show(ex.Message, "Error al cargar clientes", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Mono focuses a clicked RichTextBox (a TextBox focuses itself) only while the window holds the
    ''' focus, which it doesn't get back when a dialog over the panel closes; the text typed went nowhere.
    ''' </summary>
    Private Sub txtObservacion_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles txtObservacion.MouseDown
        txtObservacion.Focus()
    End Sub

    ''' <summary>
    ''' Edits the observation in a larger dialog, passing RTF both ways so formatting survives; the
    ''' text changes only when the dialog returns OK.
    ''' </summary>
    Private Sub txtObservacion_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles txtObservacion.MouseDoubleClick
        Using fObs As New frmObservaciones
            fObs.rtb.Rtf = txtObservacion.Rtf
            If fObs.ShowDialog = DialogResult.OK Then
                txtObservacion.Rtf = fObs.rtb.Rtf
            End If
        End Using
    End Sub
    ''' <summary>
    ''' Ajusta la posición y los colores de los controles del formulario por la nueva statusbar estilo metro.
    ''' </summary>
    ''' <remarks></remarks>
    Sub ArreglarColoresControles()
        'Recolocar los folios
        Me.lblFolios1.BackColor = DevComponents.DotNetBar.StyleManager.MetroColorGeneratorParameters.BaseColor
        Me.lblFolios1.ForeColor = Color.White
        ' Labels go 5 pixels either side of pgbFolios, with StateBar1's Y added because the bar's
        ' position is taken relative to the status bar.
        Me.lblFolios1.Location = New Point(pgbFolios.Location.X - Me.lblFolios1.Width - 5, pgbFolios.Location.Y + StateBar1.Location.Y)
        Me.lblFoliosResumen1.BackColor = DevComponents.DotNetBar.StyleManager.MetroColorGeneratorParameters.BaseColor
        Me.lblFoliosResumen1.ForeColor = Color.White
        Me.lblFoliosResumen1.Location = New Point(pgbFolios.Location.X + pgbFolios.Width + 5, pgbFolios.Location.Y + StateBar1.Location.Y)
    End Sub
    ''' <summary>
    ''' Moving the status bar moves the progress bar with it, so the labels are placed again.
    ''' </summary>
    Private Sub StateBar1_LocationChanged(sender As Object, e As System.EventArgs) Handles StateBar1.LocationChanged
        ArreglarColoresControles()
    End Sub
    Private Sub TraerSeries(sender As Object, e As System.EventArgs) Handles cbxSerie.SelectedIndexChanged

    End Sub
    Private Sub dgvProductos_CellValidated(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvProductos.CellValidated, dgvImpuestosLocales.CellClick
    End Sub


    Private Sub chbGenerarPDF_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chbGenerarPDF.CheckedChanged
    End Sub

    ''' <summary>
    ''' Product rows being added or removed trigger both a totals recalculation and renumbering
    ''' through coloca_numeros.
    ''' </summary>
    Private Sub dgvProductos_RowsAdded_CalculoTotales(sender As Object, e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles dgvProductos.RowsAdded
        CalculoTotales()
    End Sub
    Private Sub dgvProductos_RowsRemoved_CalculoTotales(sender As Object, e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles dgvProductos.RowsRemoved
        ' The grid also empties while the panel is being disposed; there is nothing to total then.
        If Disposing OrElse IsDisposed Then Return
        CalculoTotales()
    End Sub
    Private Sub dgvProductos_RowsRemoved_Numeros(sender As Object, e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles dgvProductos.RowsRemoved
        coloca_numeros()
    End Sub
    Private Sub dgvProductos_RowsAdded_Numeros(sender As Object, e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles dgvProductos.RowsAdded
        coloca_numeros()
    End Sub
    ''' <summary>
    ''' Any change in the net subtotal recalculates local taxes, since they depend on it.
    ''' </summary>
    Private Sub txtSubtotalNeto_TextChanged_ImpLocales(sender As Object, e As System.EventArgs) Handles txtSubtotalNeto.TextChanged
        calcular_impuestos_locales()
    End Sub
    Private Sub btnVistaPreeliminar_Click_Vista(sender As Object, e As System.EventArgs) Handles btnVistaPreeliminar.Click
        VistaPreeliminar()
    End Sub
    Private Sub btnCliente_Click_Mostrar(sender As Object, e As System.EventArgs) Handles btnCliente.Click
        MostrarCliente()
    End Sub
    Private Sub btnPago_Click_Mostrar(sender As Object, e As System.EventArgs) Handles btnPago.Click
        MostrarPago()
    End Sub
    Private Sub btnDescuento_Click_Mostrar(sender As Object, e As System.EventArgs) Handles btnDescuento.Click
        MostrarDescuento()
    End Sub
    ''' <summary>
    ''' Removing a local-tax row recalculates the local tax amounts.
    ''' </summary>
    Private Sub dgvImpuestosLocales_RowsRemoved_Calcula(sender As Object, e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles dgvImpuestosLocales.RowsRemoved
        CalculaImpuestoLocal()
    End Sub
    Private Sub cbxSerie_SelectedIndexChanged_Traer(sender As Object, e As System.EventArgs) Handles cbxSerie.SelectedIndexChanged
        TraerSeries()
    End Sub

    ''' <summary>
    ''' Delegate for a method that takes one text argument, named for the folio summary label.
    ''' </summary>
    Public Delegate Sub DelLBLFoliosResumen(texto As String)

    ''' <summary>
    ''' Values start at 1 with no zero member, so a default ProgressBarColor matches none of the
    ''' named colours.
    ''' </summary>
    Public Enum ProgressBarColor As Integer
        Green = 1
        Red = 2
        Yellow = 3
    End Enum
End Class
End Namespace
