' Runs the customer catalog tab of the main form: it searches customers into dgvClientes, opens
' the edit panel, blocks or unblocks a customer, and exports customers to an Excel workbook.
' buscarClientes builds its filters from checkbox and textbox pairs, rebinds the grid through
' clsCliente.busqueda_catalogo, then restores the previously selected row and its scroll offset.
' bloquearCliente calls buscarClientes again after each confirmed action so the grid shows the new
' state. Editing and blocking read the cli_ID and BORR cells of the first selected row. Export
' copies a template workbook to the chosen path and inserts one sheet row per customer over OLE
' DB.
Option Strict On
Imports System.IO
Imports GeneraPDF.GeneradorPDF

Namespace MetroBill
Partial Public Class frmPrincipal
    Inherits DevComponents.DotNetBar.Metro.MetroAppForm

#Region "Catalogo de clientes"

    Private Sub buscarClientes() Handles tabClientes.CheckedChanged, bbClienteBuscar.Click
        Dim esActivo As Boolean = True

        Dim clientes As New clsCliente
        Dim codigoPro As String
        Dim correoPro As String
        Dim razonSocial As String
        Dim RFCPro As String

        ' A filter is applied only when its checkbox is checked; an unchecked filter passes an
        ' empty string to busqueda_catalogo.
        If chbRFCCliente.Checked Then
            RFCPro = txtRFCCliente.Text
        Else
            RFCPro = ""
        End If

        If chbNombreCliente.Checked Then
            razonSocial = txtNombreCliente.Text
        Else
            razonSocial = ""
        End If

        If chbCorreoCliente.Checked Then
            correoPro = txtCorreoCliente.Text
        Else
            correoPro = ""
        End If

        If chbCodigoCliente.Checked Then
            codigoPro = txtCodigoCliente.Text
        Else
            codigoPro = ""
        End If


        ' If the company filter is checked but no company is selected, SelectedValue is Nothing
        ' and ToString throws. The empty Catch then leaves EmpresaID unset, and the search goes on
        ' without the company filter.
        Try
            If chbEmpresaCli.Checked Then
                clientes.EmpresaID = cbxEmpresaCli.SelectedValue.ToString
            End If
        Catch
            'keep going
        End Try


        ' proID stays "0" when no row is current, so the restore loop below matches only a row
        ' whose cli_ID is the string 0.
        Dim proID As String = "0"
        Dim numFila As Integer
        Dim indexFila As Integer = 0
        'Agregado para mantener el row seleccionado después de refrescar los datos
        If Not dgvClientes.CurrentRow Is Nothing Then
            proID = dgvClientes.SelectedRows(0).Cells("cli_ID").Value.ToString
            indexFila = dgvClientes.SelectedRows(0).Index
            ' numFila is the selected row's offset from the first visible row, clamped at 0.
            ' Example: selected index 12 with row 8 at the top gives 4, so after the refresh that
            ' row is shown 4 rows below the top again.
            numFila = dgvClientes.SelectedRows(0).Index - dgvClientes.FirstDisplayedCell.RowIndex
            If numFila < 0 Then
                numFila = 0
            End If
        End If

        ' With AutoGenerateColumns off, only the columns already defined on the grid are shown.
        ' Cells are still looked up by the names cli_ID, BORR and CODIGO.
        dgvClientes.AutoGenerateColumns = False
        dgvClientes.DataSource = clientes.busqueda_catalogo(codigoPro, RFCPro, razonSocial, correoPro)

        ' busqueda_catalogo reports failure through mensajeDeError rather than by throwing, and
        ' the grid stays bound to whatever it returned.
        If clientes.mensajeDeError <> "" Then
            MessageBoxes.Show("Hubo un error al realizar la busqueda" & vbNewLine _
                                & "Por favor contacte a soporte técnico" & vbNewLine _
                                & clientes.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        If dgvClientes.RowCount > 0 Then
            ' esActivo is set to True above and never changed, so editing depends only on the
            ' permission flag in the Tag and on the grid having rows.
            bbClienteEditar.Enabled = CBool(bbClienteEditar.Tag) And esActivo
            ' The button Tags hold Boolean permission flags. Blocking also needs the company
            ' filter checked with a company selected, since EmpresaID is set from it. An empty
            ' result disables both buttons.
            bbClienteBloquear.Enabled = CBool(bbClienteBloquear.Tag) And esActivo And chbEmpresaCli.Checked And cbxEmpresaCli.SelectedValue IsNot Nothing
        Else
            bbClienteEditar.Enabled = False
            bbClienteBloquear.Enabled = False
        End If

        'Agregado para mantener el row seleccionado después de refrescar los datos
        If dgvClientes.Rows.Count > 0 And dgvClientes.Columns.Count > 0 Then
            Dim r As DataGridViewRow
            For Each r In dgvClientes.Rows
                If r.Cells("cli_ID").Value.ToString = proID Then
                    ' Row 0 is deselected before the match is selected so that only one row ends
                    ' up highlighted. The grid scrolls so the match sits numFila rows below the
                    ' top, or to the top when the match's index is not greater than numFila.
                    dgvClientes.Rows(0).Selected = False
                    r.Selected = True
                    If r.Index > numFila Then
                        dgvClientes.FirstDisplayedScrollingRowIndex = r.Index - numFila
                    Else
                        dgvClientes.FirstDisplayedScrollingRowIndex = 0
                    End If
                    Exit For
                End If
            Next
            ' If row 0 is still selected and does not hold the previous customer, that customer was
            ' not found in the new data, so the same row index is selected instead when it still
            ' exists. indexFila - numFila gives back the previous first visible row.
            If dgvClientes.Rows(0).Selected = True And dgvClientes.Rows(0).Cells("cli_ID").Value.ToString <> proID And indexFila > 0 And indexFila < dgvClientes.Rows.Count Then
                dgvClientes.Rows(indexFila).Selected = True
                dgvClientes.FirstDisplayedScrollingRowIndex = indexFila - numFila
            End If
        End If

        clientes.Dispose()
        GC.Collect()
    End Sub

    Private Sub editarClienteButton_Click(sender As System.Object, e As System.EventArgs) Handles dgvClientes.DoubleClick, bbClienteEditar.Click
        ' The Enabled check also guards the double-click path, which fires whatever the button's
        ' state. Disabling the button at once keeps a second click from opening another panel
        ' while this one is open.
        If bbClienteEditar.Enabled Then
            bbClienteEditar.Enabled = False
            Dim rowCliente As DataGridViewRow = dgvClientes.SelectedRows(0)

            ' BORR marks a blocked customer. A blocked customer cannot be edited, and the button
            ' is enabled again so another row can be chosen.
            If Not CBool(rowCliente.Cells("BORR").Value) Then
                ' The assert requires that no client panel is open yet. The New command is
                ' disabled while this one is shown.
                Debug.Assert(_ClientControl Is Nothing)
                _Commands.ClientCommands.New.Enabled = False
                _ClientControl = New ClienteNuevoControl
                _ClientControl.Commands = _Commands
                _ClientControl.IDCliente = rowCliente.Cells("cli_ID").Value.ToString
                _ClientControl.LlenarDatos()
                ' The steps run in this order: fill the control, record it as the current control,
                ' size it, then show it sliding in from the left.
                _controlActual = "_ClientControl"
                RedimensionarControlActual()
                ShowModalPanel(_ClientControl, DevComponents.DotNetBar.Controls.eSlideSide.Left)
                If Not _StartControl.Visible Then
                    _StartControl.SlideOutButtonVisible = False
                End If
                CambioDeEstilo(False)
            Else
                MessageBoxes.Show("No puede editar un cliente bloqueado", "Acción no disponible", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                bbClienteEditar.Enabled = True
            End If
            rowCliente = Nothing
        End If
    End Sub

    Private Sub bloquearCliente() Handles bbClienteBloquear.Click
        ' The RowCount check keeps SelectedRows(0) from being read on an empty grid.
        If dgvClientes.RowCount > 0 Then
            Dim rowCliente As DataGridViewRow = dgvClientes.SelectedRows(0)
            Dim mensaje As String = ""

            ' The prompt follows the current BORR value, so the same button both blocks and
            ' unblocks.
            If Not CBool(rowCliente.Cells("BORR").Value) Then
                mensaje = "¿Desea bloquear este cliente?"
            Else
                mensaje = "¿Desea desbloquear este cliente?"
            End If

            If MessageBoxes.Show(mensaje, "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                Dim cliente As New clsCliente
                ' EmpresaID comes from the company filter, which is the same source buscarClientes
                ' uses. The block button is enabled only when that filter is checked with a
                ' company selected.
                If chbEmpresaCli.Checked Then
                    cliente.EmpresaID = cbxEmpresaCli.SelectedValue.ToString
                End If
                cliente.bloquear_cliente(rowCliente.Cells("cli_ID").Value.ToString)

                ' bloquear_cliente reports its outcome through mensajeDeError. An empty string
                ' means the customer was blocked, the text "Cliente desbloqueado" means it was
                ' unblocked, and any other text is shown as an error.
                If cliente.mensajeDeError = "" Then
                    rowCliente.Cells("BORR").Value = True
                    dgvClientes.Refresh()
                    DevComponents.DotNetBar.ToastNotification.Show(Me, "Bloqueo de cliente exitoso" & vbNewLine _
                                           & "Se ha bloqueado el cliente de forma correcta", My.Resources.Aceptar32, 3000, DevComponents.DotNetBar.eToastGlowColor.Green, DevComponents.DotNetBar.eToastPosition.MiddleCenter)
                Else
                    If cliente.mensajeDeError = "Cliente desbloqueado" Then
                        DevComponents.DotNetBar.ToastNotification.Show(Me, "Bloqueo de cliente exitoso" & vbNewLine _
                                               & "Se ha desbloqueado el cliente de forma correcta", My.Resources.Aceptar32, 3000, DevComponents.DotNetBar.eToastGlowColor.Green, DevComponents.DotNetBar.eToastPosition.MiddleCenter)
                    Else
                        DevComponents.DotNetBar.ToastNotification.Show(Me, "Error al bloquear el cliente" & vbNewLine & cliente.mensajeDeError, My.Resources.Cancelar32, 6000, DevComponents.DotNetBar.eToastGlowColor.Red, DevComponents.DotNetBar.eToastPosition.MiddleCenter)
                    End If
                End If

                cliente.Dispose()
                GC.Collect()
                ' The catalog is reloaded after each confirmed action, success or failure, and
                ' buscarClientes restores the selected row.
                buscarClientes()
            End If
            rowCliente = Nothing
        End If
    End Sub

    Private Sub bbClienteExportarExcel_Click(sender As System.Object, e As DevComponents.DotNetBar.ClickEventArgs) Handles bbClienteExportarExcel.Click
        ' Per the message, a TipoVersion of 1 is the free version, and the export ends here with a
        ' notice.
        If My.Settings.TipoVersion = 1 Then
            MessageBoxes.Show("Lo sentimos, la exportación de clientes no está disponible para versión gratuita.", "Opción no disponible en versión gratuita", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim imp As Boolean = False
        Dim filtros As String = ""
        Dim filas As DataGridViewRow
        If dgvClientes.Rows.Count > 0 Then
            ' With more than one row selected, only those rows are exported. With one row or no
            ' row selected, the user is asked about exporting all customers, and filtros stays
            ' empty. An empty grid exits without asking.
            If dgvClientes.SelectedRows.Count > 0 Then
                'MARCADOS TODOS, PREGUNTAR QUE ESTÁN MARCADOS TODOS
                If dgvClientes.SelectedRows.Count > 1 Then
                    If MessageBoxes.Show("¿Desea exportar los clientes seleccionados a un archivo de Excel?", "Exportar clientes", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                        imp = True
                        Dim ultimo As Boolean = True
                        For Each filas In dgvClientes.SelectedRows
                            If ultimo Then
                                ' filtros is appended to the query's WHERE clause, and single
                                ' quotes in each code are doubled for the SQL literal. Example:
                                ' codes A1 and B'2 give AND (cli_codigo= 'A1' OR cli_codigo=
                                ' 'B''2').
                                filtros = "AND (cli_codigo= '" & filas.Cells("CODIGO").Value.ToString.Replace("'", "''") & "'"
                                ultimo = False
                            Else
                                filtros &= " OR cli_codigo= '" & filas.Cells("CODIGO").Value.ToString.Replace("'", "''") & "'"
                            End If
                        Next
                        filtros &= ")"
                    Else
                    End If
                Else
                    'ESTÁ MARCAADO UN CLIENTE, PREGUNTAR QUE SI QUIERE EXPORTAR TODOS
                    If MessageBoxes.Show("¿Desea exportar todos sus clientes a un archivo de Excel?", "Exportar clientes", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                        imp = True
                    Else
                    End If
                End If
            Else
                'SINO HAY CLIENTES MARCAADOS PREGUNTAR QUE SI QUIERE EXPORTAR TODOS
                If MessageBoxes.Show("¿Desea exportar todos sus clientes a un archivo de Excel?", "Exportar clientes", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                    imp = True
                Else
                End If
            End If
        Else
            Exit Sub
        End If
        If imp Then
            Dim plantillaClientes As String = Application.StartupPath & "\plantillas\plantillaClientes.xlsx"
            Using sf As New SaveFileDialog
                With sf
                    .Filter = "Excel|*.xlsx"
                    .Title = "Guardar archivo"
                    .FileName = "CLIENTES"
                    If .ShowDialog = Windows.Forms.DialogResult.OK Then


                        Dim sobreEscribir As Boolean = False
                        Dim rutaExportacionFinal As String = .FileName
                        Try
                            ' The destination is replaced by a fresh copy of the template, so rows
                            ' go into a new copy rather than an earlier export. A missing template
                            ' or a locked file ends the export with a message.
                            If IO.File.Exists(rutaExportacionFinal) Then
                                IO.File.Delete(rutaExportacionFinal)
                                IO.File.Copy(plantillaClientes, rutaExportacionFinal)
                            Else
                                IO.File.Copy(plantillaClientes, rutaExportacionFinal)
                            End If

                        Catch ex As Exception
                            MessageBoxes.Show("Error al buscar la plantilla de exportación: " & ex.Message, "Error al exportar a excel", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End Try


                        Try
                            Dim dt As DataTable = Nothing
                            Using cx As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))
                                ' The tables are joined by conditions in the WHERE clause, so a
                                ' customer without a matching person type, seller, payment
                                ' condition or payment method row is not exported. The column
                                ' order here must match the indexes 0 to 24 used for the
                                ' parameters below.
                                dt = cx.consultar_tabla("SELECT cli_codigo, per_descripcion, cli_razonsocial, cli_rfc, cli_foliorfc, cli_curp, cli_foliocurp, cli_correo, cli_telefono, cli_fax, cli_contacto, ven_nombre, cond_descripcion, cli_calle, cli_noExt, cli_noInt, cli_colonia, cli_localidad, cli_referencia, cli_municipio, cli_estado, cli_pais, cli_CP, met_descripcion, cli_numeropago FROM cat_clientes, cat_tipopersona, cat_vendedor, cat_condicionespago, cat_metodopago WHERE cli_tipopersonaID=per_ID AND cli_vendedorID=ven_ID AND cli_condicionpagoID=cond_ID AND cli_metodopagoID=met_ID " & filtros)
                            End Using

                            Dim insertarReg As String = "INSERT INTO [CLIENTES$](CODIGO, TIPO_PERSONA, RAZON_SOCIAL, RFC, FOLIO_RFC, CURP, FOLIO_CURP, CORREO, TELEFONO, FAX, CONTACTO, VENDEDOR, CONDICION_PAGO, CALLE, NOEXT, NOINT, COLONIA, LOCALIDAD, REFERENCIA, MUNICIPIO, ESTADO, PAIS, CP, METODO_PAGO, NUMERO_PAGO)" & _
                                "VALUES(@CODIGO, @TIPO_PERSONA, @RAZON_SOCIAL, @RFC, @FOLIO_RFC, @CURP, @FOLIO_CURP, @CORREO, @TELEFONO, @FAX, @CONTACTO, @VENDEDOR, @CONDICION_PAGO, @CALLE, @NOEXT, @NOINT, @COLONIA, @LOCALIDAD, @REFERENCIA, @MUNICIPIO, @ESTADO, @PAIS, @CP, @METODO_PAGO, @NUMERO_PAGO)"
                            ' The workbook is opened as a data source through the ACE OLE DB
                            ' provider, and the quotes around Data Source allow paths with spaces.
                            ' [CLIENTES$] addresses the CLIENTES worksheet, whose header row
                            ' supplies the column names used in the INSERT.
                            Dim cadena_conexion As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=""" & rutaExportacionFinal & """;Extended Properties=Excel 12.0;"
                            Using cnx_OLEDB As New System.Data.OleDb.OleDbConnection(cadena_conexion)

                            For i As Integer = 0 To dt.Rows.Count - 1
                                ' The connection is opened inside the loop whenever it is closed,
                                ' so with no rows it is never opened.
                                If cnx_OLEDB.State = ConnectionState.Closed Then
                                    cnx_OLEDB.Open()
                                End If

                                Using comando_OLEDB As New System.Data.OleDb.OleDbCommand(insertarReg, cnx_OLEDB)

                                ' OLE DB binds these parameters by position, not by name, so they
                                ' must stay in the same order as the VALUES list. Each value is
                                ' written as text through ToString, and a DBNull becomes an empty
                                ' string.
                                comando_OLEDB.Parameters.AddWithValue("@CODIGO", dt.Rows(i)(0).ToString)
                                comando_OLEDB.Parameters.AddWithValue("@TIPO_PERSONA", dt.Rows(i)(1).ToString)
                                comando_OLEDB.Parameters.AddWithValue("@RAZON_SOCIAL", dt.Rows(i)(2).ToString)
                                comando_OLEDB.Parameters.AddWithValue("@RFC", dt.Rows(i)(3).ToString)
                                comando_OLEDB.Parameters.AddWithValue("@FOLIO_RFC", dt.Rows(i)(4).ToString)
                                comando_OLEDB.Parameters.AddWithValue("@CURP", dt.Rows(i)(5).ToString)
                                comando_OLEDB.Parameters.AddWithValue("@FOLIO_CURP", dt.Rows(i)(6).ToString)
                                comando_OLEDB.Parameters.AddWithValue("@CORREO", dt.Rows(i)(7).ToString)
                                comando_OLEDB.Parameters.AddWithValue("@TELEFONO", dt.Rows(i)(8).ToString)
                                comando_OLEDB.Parameters.AddWithValue("@FAX", dt.Rows(i)(9).ToString)
                                comando_OLEDB.Parameters.AddWithValue("@CONTACTO", dt.Rows(i)(10).ToString)
                                comando_OLEDB.Parameters.AddWithValue("@VENDEDOR", dt.Rows(i)(11).ToString)
                                comando_OLEDB.Parameters.AddWithValue("@CONDICION_PAGO", dt.Rows(i)(12).ToString)
                                comando_OLEDB.Parameters.AddWithValue("@CALLE", dt.Rows(i)(13).ToString)
                                comando_OLEDB.Parameters.AddWithValue("@NOEXT", dt.Rows(i)(14).ToString)
                                comando_OLEDB.Parameters.AddWithValue("@NOINT", dt.Rows(i)(15).ToString)
                                comando_OLEDB.Parameters.AddWithValue("@COLONIA", dt.Rows(i)(16).ToString)
                                comando_OLEDB.Parameters.AddWithValue("@LOCALIDAD", dt.Rows(i)(17).ToString)
                                comando_OLEDB.Parameters.AddWithValue("@REFERENCIA", dt.Rows(i)(18).ToString)
                                comando_OLEDB.Parameters.AddWithValue("@MUNICIPIO", dt.Rows(i)(19).ToString)
                                comando_OLEDB.Parameters.AddWithValue("@ESTADO", dt.Rows(i)(20).ToString)
                                comando_OLEDB.Parameters.AddWithValue("@PAIS", dt.Rows(i)(21).ToString)
                                comando_OLEDB.Parameters.AddWithValue("@CP", dt.Rows(i)(22).ToString)
                                comando_OLEDB.Parameters.AddWithValue("@METODO_PAGO", dt.Rows(i)(23).ToString)
                                comando_OLEDB.Parameters.AddWithValue("@NUMERO_PAGO", dt.Rows(i)(24).ToString)
                                comando_OLEDB.ExecuteNonQuery()
                                comando_OLEDB.Dispose()
                                End Using
                                ' At every multiple of 255 after row 0 the connection is closed,
                                ' and the check at the top of the loop reopens it for the next
                                ' row. Example: it closes after rows 255 and 510 and reopens at
                                ' rows 256 and 511.
                                If i Mod 255 = 0 And i <> 0 Then
                                    cnx_OLEDB.Close()
                                End If
                            Next
                            cnx_OLEDB.Close()
                            End Using

                        Catch ex As Exception
                            MessageBoxes.Show("Error al exportar el producto." & vbNewLine & ex.Message, "Error al exporta producto", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            ' When the error message names the ACE provider, the user is offered
                            ' the provider's download page, which is opened through Process.
                            If ex.Message.Contains("ACE.OLEDB.12") Then
                                If MessageBoxes.Show("Esta computadora necesita un componente para conectividad ACE Oledb 12 de Microsoft para realizar esta operación." & vbNewLine & "¿Desea descargarlo desde la página oficial de Microsoft?", "Error al importar", MessageBoxButtons.YesNo, MessageBoxIcon.Error) = Windows.Forms.DialogResult.Yes Then
                                    Using p As New Process
                                        p.StartInfo.FileName = "https://www.microsoft.com/en-us/download/confirmation.aspx?id=23734"
                                        p.Start()
                                    End Using
                                End If
                            End If
                            Exit Sub
                        End Try
                        ' The success message appears only when every row was inserted, since any
                        ' failure exits in the Catch above.
                        MessageBoxes.Show("Exportación de clientes finalizada", "Datos exportados con éxito")
                    End If

                End With
            End Using
        End If

    End Sub

#End Region

End Class
End Namespace
