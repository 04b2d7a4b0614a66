' Code for the customer and local-tax parts of the invoice control. Local taxes reach
' dgvImpuestosLocales either from a catalogue dialog or from the ID list in _mostrarImpLocs. The
' first path then recalculates local taxes and totals. Customers are loaded once per company into
' the shared _clientes table. The RFC and name boxes search that table on LostFocus, and the
' _estaLlenando flag keeps one lookup from starting inside another. The observations box collapses
' to 22 pixels when left and restores its last height when entered.
Imports System.Data.SqlClient
Imports Cambios_de_clases_RVLibs.ValidacionDocumentos
Imports BaseSimpleDatos
Imports DevComponents.DotNetBar
Imports Gma.QrCodeNet.Encoding
Namespace MetroBill
Partial Public Class FacturaControl
	Inherits System.Windows.Forms.UserControl

#Region "Variables"

#End Region

	Public Delegate Sub DelLBLFoliosResumen(texto As String)

	Public Enum ProgressBarColor As Integer
		Green = 1
		Red = 2
		Yellow = 3
	End Enum

	''' <summary>
	''' Nothing changes unless the dialog returns OK. The rows it returns are appended, then local
	''' taxes and totals are recalculated once, in that order, after all rows are in.
	''' </summary>
	Private Sub AgregarImpuestosLocalesCatalogo()
		Dim frm As New frmImpuestosLocales(False)
		If frm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
			For Each row As DataRow In frm._ImpLocRet.Rows
				dgvImpuestosLocales.Rows.Add()
				' With the grid's new-row placeholder kept last, the row just added sits at Count
				' - 2. For example, a grid holding only the placeholder has Count 1; after Add,
				' Count is 2 and the new row is at index 0.
				dgvImpuestosLocales.Rows(dgvImpuestosLocales.Rows.Count - 2).Cells("loc_ID").Value = row("loc_ID").ToString
				dgvImpuestosLocales.Rows(dgvImpuestosLocales.Rows.Count - 2).Cells("loc_nombre").Value = row("loc_nombre").ToString
				dgvImpuestosLocales.Rows(dgvImpuestosLocales.Rows.Count - 2).Cells("loc_tasa").Value = row("loc_tasa").ToString
				dgvImpuestosLocales.Rows(dgvImpuestosLocales.Rows.Count - 2).Cells("loc_tipoimpuestoID").Value = row("loc_tipoImpuestoID").ToString
				If row("loc_nombre").ToString = "ISH" Then
					VerificarISH()
				End If
			Next
			Me.calcular_impuestos_locales()
			CalculoTotales()
		Else
			Exit Sub
		End If
	End Sub

	''' <summary>
	''' Builds an OR filter from the IDs in _mostrarImpLocs and skips entries that are not integers.
	''' For example, "3", "x", "7" give " loc_ID=3 OR loc_ID=7". If none parse, no query runs.
	''' Unlike the catalogue path, this path does not recalculate totals.
	''' </summary>
	Private Sub AgregarImpuestosLocalesAutomaticos()
		Dim where As String = ""
		If _mostrarImpLocs IsNot Nothing Then
			For Each row As String In _mostrarImpLocs
				Dim id As Integer
				If Not Integer.TryParse(row, id) Then Continue For
				If where = "" Then
					where &= " loc_ID=" & id.ToString()
				Else
					where &= " OR loc_ID=" & id.ToString()
				End If
			Next
			' An empty filter would leave "WHERE" with no condition, so the method stops here
			' instead.
			If where = "" Then Exit Sub
			Using base As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
				where = "SELECT * FROM cat_imp_locales WHERE " & where
				Dim tabla As DataTable = base.consultar_tabla(where)
				For Each row As DataRow In tabla.Rows
					dgvImpuestosLocales.Rows.Add()
					dgvImpuestosLocales.Rows(dgvImpuestosLocales.Rows.Count - 2).Cells("loc_ID").Value = row("loc_ID").ToString
					dgvImpuestosLocales.Rows(dgvImpuestosLocales.Rows.Count - 2).Cells("loc_nombre").Value = row("loc_nombre").ToString
					dgvImpuestosLocales.Rows(dgvImpuestosLocales.Rows.Count - 2).Cells("loc_tasa").Value = row("loc_tasa").ToString
					dgvImpuestosLocales.Rows(dgvImpuestosLocales.Rows.Count - 2).Cells("loc_tipoimpuestoID").Value = row("loc_tipoImpuestoID").ToString
					If row("loc_nombre").ToString = "ISH" Then
						' The ISH rate is kept and set as the column's NullValue, so ISH cells
						' left blank display this rate.
						_tasaISH = row("loc_tasa").ToString
						colTasaISH.DefaultCellStyle.NullValue = _tasaISH
					End If

				Next
			End Using
		End If
	End Sub

	''' <summary>
	''' Column 1 is the action icon: "add" on the placeholder row and "delete" on real rows. Every
	''' row is repainted because adding a row changes which row is the placeholder.
	''' </summary>
	Private Sub cambiar_imagen_impuestosLocales()
		For Each row As DataGridViewRow In dgvImpuestosLocales.Rows
			If row.IsNewRow Then
				row.Cells(1).Value = My.Resources.add
			Else
				row.Cells(1).Value = My.Resources.Eliminar

			End If
		Next
	End Sub

	Private Sub dgvImpuestosLocales_RowsAdded(sender As Object, e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles dgvImpuestosLocales.RowsAdded
		Call cambiar_imagen_impuestosLocales()
	End Sub

	Private Sub dgvImpuestosLocales_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs)
		If dgvImpuestosLocales.CurrentRow.IsNewRow Then
			dgvImpuestosLocales.CancelEdit()
		Else
			dgvImpuestosLocales.BeginEdit(False)
		End If
	End Sub

	Private Sub dgvImpuestosLocales_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgvImpuestosLocales.CellEnter
		' The placeholder row is never put into edit mode. Any other cell enters edit as soon as
		' it gets focus, so the user can type without a second click.
		If dgvImpuestosLocales.CurrentRow.IsNewRow Then
			dgvImpuestosLocales.CancelEdit()
		Else
			dgvImpuestosLocales.BeginEdit(False)
		End If
	End Sub

	Private Sub dgvImpuestosLocales_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles dgvImpuestosLocales.CellBeginEdit
		If dgvImpuestosLocales.CurrentRow.IsNewRow Then
			dgvImpuestosLocales.CancelEdit()
			' Cancelling the event as well blocks an edit that starts from a keystroke, not only
			' the one already in progress.
			e.Cancel = True
		End If
	End Sub

	''' <summary>
	''' An empty folio is restored from Tag when Tag is set. Otherwise the next number for the
	''' selected company and series is fetched.
	''' </summary>
	Private Sub txtFolio_Validated(sender As Object, e As System.EventArgs) Handles txtFolio.Validated
		' Runs only when the box was left blank, so a folio the user typed is kept as it is.
		If txtFolio.Text.Trim = "" Then
			If txtFolio.Tag Is Nothing Then
				Using base As New clsEvlaFen
					base.obtener_numero_factura(CInt(cbxEmpresa.SelectedValue), cbxSerie.Text, CInt(cbxTipoDeComprobante.SelectedValue))
					txtFolio.Text = base.FacturaOriginal
				End Using
			Else
				txtFolio.Text = txtFolio.Tag.ToString
			End If
		End If
	End Sub

	''' <summary>
	''' Copies the folio on any mouse press. A blank box with no Tag copies "000000".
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
		' Tag holds the last code that was looked up, so leaving the box again with the same text
		' does not repeat the search.
		If txtCodigoCliente.Text <> "" And txtCodigoCliente.Tag.ToString <> txtCodigoCliente.Text Then
			txtCodigoCliente.Tag = txtCodigoCliente.Text
			buscar_cliente_por_codigo(txtCodigoCliente.Text)
		End If
	End Sub

	Private Sub dgvProductos_CellFormatting(sender As Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvProductos.CellFormatting
		' On the placeholder row, every column except code and description is greyed, since those
		' two are where a new line starts.
		If dgvProductos.Rows(e.RowIndex).IsNewRow Then
			If e.ColumnIndex <> ColDescripcion.Index And e.ColumnIndex <> ColCodigo.Index Then
				e.CellStyle.ForeColor = Color.LightGray
			End If
		End If
	End Sub

	Private Sub txtObservacion_TextChanged(sender As Object, e As System.EventArgs) Handles txtObservacion.TextChanged
	End Sub

	Private Sub txtObservacion_Enter(sender As Object, e As System.EventArgs) Handles txtObservacion.Enter
		' A height of 22 means the box is collapsed. It is restored to the height saved in Tag by
		' Leave, and gets a vertical scrollbar past 350.
		If txtObservacion.Height = 22 Then
			If txtObservacion.Tag IsNot Nothing Then
				txtObservacion.Height = CInt(txtObservacion.Tag)
				If txtObservacion.Height > 350 Then
					txtObservacion.ScrollBars = RichTextBoxScrollBars.Vertical
				End If
			End If
		End If
	End Sub

	Private Sub txtObservacion_Leave(sender As Object, e As System.EventArgs) Handles txtObservacion.Leave
		txtObservacion.Tag = txtObservacion.Height
		txtObservacion.Size = New Drawing.Size(txtObservacion.Width, 22)
	End Sub

	''' <summary>
	''' Sizes the box to its content plus 7 pixels, from 22 up to a cap of 350, where scrolling
	''' takes over. For example, content 100 high gives 107, and content 400 high gives 350 with a
	''' scrollbar. Errors while resizing are ignored.
	''' </summary>
	Private Sub txtObservacion_ContentsResized(sender As Object, e As System.Windows.Forms.ContentsResizedEventArgs) Handles txtObservacion.ContentsResized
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
	''' The dialog is cached in _frmCliente and reused. Its code label is reset to the "[CODIGO]"
	''' placeholder before each showing. The function returns True only when the label no longer
	''' holds that placeholder after the dialog closes.
	''' </summary>
	Private Function agregar_cliente_nuevo() As Boolean
		If MessageBoxes.Show("Este RFC no se encuentra registrado aún. " & Chr(13) & Chr(10) & "¿Desea agregarlo ahora a su catálogo de clientes?", "RFC no registrado", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
			If _frmCliente Is Nothing Then
				_frmCliente = New frmClienteNuevo
			End If
			_frmCliente.txtNombre.Text = txtNombreCliente.Text
			_frmCliente.txtRFC.Text = txtRFCCliente.Text
			_frmCliente.txtCorreo.Text = txtCorreoCliente.Text

			_frmCliente.lblCodigoCliente.Text = "[CODIGO]"

			If _frmCliente.ShowDialog = System.Windows.Forms.DialogResult.OK Then
				' The values from the dialog are copied back only on OK, so a cancelled dialog
				' leaves the invoice fields as they were.
				txtRFCCliente.Text = _frmCliente.txtRFC.Text
				txtNombreCliente.Text = _frmCliente.txtNombre.Text
				txtCorreoCliente.Text = _frmCliente.txtCorreo.Text
			End If
		End If
		Return _frmCliente IsNot Nothing AndAlso _frmCliente.lblCodigoCliente.Text <> "[CODIGO]"
	End Function

	Private Sub txtRFCCliente_LostFocus(sender As Object, e As System.EventArgs) Handles txtRFCCliente.LostFocus
		' A lookup runs only for 12- or 13-character entries and only while no other lookup is in
		' progress. The flag is cleared after the Try, so an error does not leave it set.
		If (txtRFCCliente.Text.Length = 12 Or txtRFCCliente.Text.Length = 13) And Not _estaLlenando Then
			_estaLlenando = True
			Try
				' Single quotes are doubled so the RFC stays a valid DataTable.Select string
				' literal. An RFC not found in _clientes leads to the offer to register it.
				Dim filas As DataRow() = _clientes.Select("cli_rfc = '" & txtRFCCliente.Text.Replace("'", "''") & "'")
				Dim codigoCliente As String = ""
				If filas.Length > 0 Then codigoCliente = filas(0)("cli_ID").ToString()
				If codigoCliente <> "" Then
					buscar_cliente_por_ID(codigoCliente)
				Else
					Call agregar_cliente_nuevo()
				End If
			Catch ex As Exception
				MessageBoxes.Show(ex.Message, "Error al buscar el cliente", MessageBoxButtons.OK, MessageBoxIcon.Error)
			End Try
			_estaLlenando = False
		End If
	End Sub

	Private Sub txtNombreCliente_LostFocus(sender As Object, e As System.EventArgs) Handles txtNombreCliente.LostFocus
		If Not _estaLlenando Then
			_estaLlenando = True
			Try
				' When no row matches, indexing (0) throws and the empty Catch swallows it, so an
				' unknown name just leaves the fields as they are.
				Dim codigoCliente As String = _clientes.Select("cli_razonsocial = '" & txtNombreCliente.Text.Replace("'", "''") & "'")(0)("cli_ID").ToString()
				buscar_cliente_por_ID(codigoCliente)
			Catch ex As Exception

			End Try
			_estaLlenando = False
		End If
	End Sub

	Private Sub txtNombreCliente_CommandKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNombreCliente.CommandKeyDown
		If e.KeyValue = Keys.Enter Then
			' Enter in either customer box jumps to the code cell of the first product row so item
			' entry can begin.
			dgvProductos.CurrentCell = dgvProductos.Rows(0).Cells("ColCodigo")
			dgvProductos.Select()
			dgvProductos.Focus()
		End If
	End Sub

	Private Sub txtRFCCliente_CommandKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRFCCliente.CommandKeyDown
		If e.KeyValue = Keys.Enter Then
			dgvProductos.CurrentCell = dgvProductos.Rows(0).Cells("ColCodigo")
			dgvProductos.Select()
			dgvProductos.Focus()
		End If
	End Sub

	Private Sub cargar_clientes()
		' Runs only when a company is selected. _clientes is replaced here and is the table that
		' the RFC and name lookups search.
		If cbxEmpresa.SelectedIndex >= 0 Then
			Try
				Using con As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
					Dim consulta As String = "SELECT * FROM cat_clientes AS C INNER JOIN rel_cli_emp AS R ON C.cli_ID = R.rce_clienteID WHERE rce_empresaID = " & My.Settings.EmpresaID
					_clientes = con.consultar_tabla(consulta)
					' On a database error the method returns before the autocomplete lists are
					' rebuilt, so they keep their previous entries.
					If Not con.mensaje_de_error = "" Then
						MessageBoxes.Show(con.mensaje_de_error, "Error al cargar los clientes", MessageBoxButtons.OK, MessageBoxIcon.Error)
						Exit Sub
					End If
					txtRFCCliente.AutoCompleteMode = AutoCompleteMode.Suggest
					txtRFCCliente.AutoCompleteSource = AutoCompleteSource.CustomSource
					txtRFCCliente.AutoCompleteCustomSource.Clear()
					' Both boxes suggest from the same _clientes rows, RFCs here and company names
					' below, so every suggestion can be resolved by the LostFocus lookups.
					txtRFCCliente.AutoCompleteCustomSource.AddRange((From row As DataRow In _clientes.Rows Select CType(row("cli_rfc"), String)).ToArray)

					txtNombreCliente.AutoCompleteMode = AutoCompleteMode.Suggest
					txtNombreCliente.AutoCompleteSource = AutoCompleteSource.CustomSource
					txtNombreCliente.AutoCompleteCustomSource.Clear()
					txtNombreCliente.AutoCompleteCustomSource.AddRange((From row As DataRow In _clientes.Rows Select CType(row("cli_razonsocial"), String)).ToArray)
				End Using
			Catch ex As Exception
				MessageBoxes.Show(ex.Message, "Error al cargar clientes", MessageBoxButtons.OK, MessageBoxIcon.Error)
			End Try
		End If
	End Sub

	''' <summary>
	''' Mono focuses a clicked RichTextBox (a TextBox focuses itself) only while the window holds the
	''' focus, which it doesn't get back when a dialog over the panel closes; the text typed went nowhere.
	''' </summary>
	Private Sub txtObservacion_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles txtObservacion.MouseDown
		txtObservacion.Focus()
	End Sub

	Private Sub txtObservacion_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtObservacion.MouseDoubleClick
		' Edits happen in a larger dialog on a copy of the RTF, which is written back only on OK.
		Using frm As New frmObservaciones
			frm.rtb.Rtf = txtObservacion.Rtf
			If frm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
				txtObservacion.Rtf = frm.rtb.Rtf
			End If
		End Using
	End Sub

	Public Sub ArreglarColoresControles()
		lblFolios1.BackColor = StyleManager.MetroColorGeneratorParameters.BaseColor
		lblFolios1.ForeColor = Color.White
		' The two labels sit 5 pixels to the left and right of pgbFolios. StateBar1's Y is added
		' to the progress bar's Y, so the method is re-run whenever StateBar1 moves.
		lblFolios1.Location = New Point(pgbFolios.Location.X - lblFolios1.Width - 5, pgbFolios.Location.Y + StateBar1.Location.Y)
		lblFoliosResumen1.BackColor = StyleManager.MetroColorGeneratorParameters.BaseColor
		lblFoliosResumen1.ForeColor = Color.White
		lblFoliosResumen1.Location = New Point(pgbFolios.Location.X + pgbFolios.Width + 5, pgbFolios.Location.Y + StateBar1.Location.Y)
	End Sub

	Private Sub StateBar1_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles StateBar1.LocationChanged
		Me.ArreglarColoresControles()
	End Sub

	Private Sub TraerSeries(sender As Object, e As EventArgs) Handles cbxSerie.SelectedIndexChanged
	End Sub

	Private Sub dgvProductos_CellValidated(sender As Object, e As DataGridViewCellEventArgs) Handles dgvProductos.CellValidated, dgvImpuestosLocales.CellClick
	End Sub

	Private Sub chbGenerarPDF_CheckedChanged(sender As Object, e As EventArgs) Handles chbGenerarPDF.CheckedChanged
	End Sub
End Class
End Namespace
