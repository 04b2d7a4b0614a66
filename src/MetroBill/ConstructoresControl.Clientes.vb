' Loads the clients linked to the company set in My.Settings into the shared DataTable _clientes
' and uses their RFCs and business names as autocomplete lists for two text boxes. When either box
' loses focus, the matching row's cli_ID is looked up and the client's data is copied into this
' control and into client and payment forms that are created on first use and then kept. An
' unknown RFC of valid length leads to an offer to register the client. cargar_clientes has to run
' before these lookups, and _estaLlenando keeps them from overlapping. The remaining handlers pass
' checkbox, grid and button events on to totals, series and dialog routines.
Imports System.Security.Cryptography.X509Certificates
Imports System.Windows.Forms
Imports RVCFDI
Imports System.Collections.Generic
Imports System.Linq
Imports System.Drawing

Imports ContabilidadElectronica
Imports ContabilidadElectronica.CatalogoCuentas

Namespace MetroBill
Partial Public Class ConstructoresControl
    Inherits System.Windows.Forms.UserControl

#Region " CARGAR CLIENTES AL LOGIN "

    Private Sub txtTotalOtrosGastos_TextChanged(sender As Object, e As EventArgs) Handles txtTotalOtrosGastos.TextChanged
        If IsNumeric(txtTotalOtrosGastos.Text) Then
            ' The labels are turned on for a positive total and off for a zero or negative one.
            ' A non-numeric total leaves them as they were.
            If CDbl(txtTotalOtrosGastos.Text) > 0 Then
                lblOtrosGastos.Visible = True
                lbOtrosGastos.Visible = True
            Else
                lblOtrosGastos.Visible = False
                lbOtrosGastos.Visible = False
            End If
        Else

        End If
    End Sub
    ''' <summary>
    ''' Loads one client by its ID and copies the RFC, name and e-mail into this control. It also
    ''' fills the client form and the payment form's payment terms, method and account number. The
    ''' forms are kept in fields and reused, so their values remain for later calls. A result with
    ''' ID 0 and no error counts as not found, and nothing changes. An error message from clsCliente
    ''' is shown instead of filling anything.
    ''' </summary>
    Private Sub buscar_cliente_por_ID(ByVal IDCliente As String)
        If _frmCliente Is Nothing Then
            _frmCliente = New frmClienteNuevo
        End If
        If _frmPago Is Nothing Then
            _frmPago = New frmCFDPago
        End If


        Dim Ncliente As New clsCliente
        Ncliente.obtener_datos_clienteID(IDCliente)
        If Ncliente.mensajeDeError = "" Then
            If Ncliente.ID > 0 Then
                _frmCliente.ColocarCliente(Ncliente)
                _frmPago.cbxCondicionesdePago.SelectedValue = Ncliente.condicionPagoID
                _frmPago.cbxMetodoDePago.SelectedValue = Ncliente.MetodoDePago
                _frmPago.txtNumCtaPago.Text = Ncliente.NumCtaPago
                txtRFCCliente.Text = Ncliente.RFC
                txtNombreCliente.Text = Ncliente.razonSocial
                txtCorreoCliente.Text = Ncliente.correo
            Else 'No se encontro el cliente

            End If
        Else 'hubo error
            MessageBoxes.Show(Ncliente.mensajeDeError, "Error al cargar el cliente", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        ' The client object is disposed whether or not the lookup succeeded, and only after its
        ' values have been copied to the controls.
        Ncliente.Dispose()
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Returns True only if the user agrees and the client dialog replaces the code label's
    ''' placeholder text, which marks that a client was saved. A No answer returns False without
    ''' opening the form.
    ''' </summary>
    Private Function agregar_cliente_nuevo() As Boolean
        If MessageBoxes.Show("Este RFC no se encuentra registrado aún. " & vbNewLine _
                      & "¿Desea agregarlo ahora a su catálogo de clientes?", "RFC no registrado", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            If _frmCliente Is Nothing Then
                _frmCliente = New frmClienteNuevo
            End If
            _frmCliente.txtNombre.Text = txtNombreCliente.Text
            _frmCliente.txtRFC.Text = txtRFCCliente.Text
            _frmCliente.txtCorreo.Text = txtCorreoCliente.Text
            ' Resetting the placeholder before each dialog keeps a code left from an earlier
            ' client from being read as a new save at the check below.
            _frmCliente.lblCodigoCliente.Text = "[CODIGO]"
            _frmCliente.ShowDialog()
            Return (_frmCliente.lblCodigoCliente.Text <> "[CODIGO]")
        End If
        Return False
    End Function
    Private Sub txtRFCCliente_LostFocus(sender As Object, e As EventArgs) Handles txtRFCCliente.LostFocus
        ' Only 12 or 13 characters trigger a lookup, which are the lengths of an RFC for a company
        ' and for a person. _estaLlenando is set first so that focus changes caused by the lookup
        ' or the new-client dialog cannot start a second lookup.
        If (txtRFCCliente.Text.Length = 12 Or txtRFCCliente.Text.Length = 13) And Not _estaLlenando Then
            _estaLlenando = True
            Try
                ' Single quotes are doubled so the RFC stays a literal inside the DataTable filter
                ' expression. If no row matches, the ID stays empty and the new client is offered.
                Dim filas As DataRow() = _clientes.Select("cli_rfc = '" & txtRFCCliente.Text.Replace("'", "''") & "'")
                Dim ID As String = If(filas.Length > 0, filas(0)("cli_ID").ToString, "")
                If ID <> "" Then
                    buscar_cliente_por_ID(ID)
                Else 'Si esta vacio esque el RFC no existe, pero si esta bien escrito
                    agregar_cliente_nuevo()
                End If
            Catch ex As Exception
                'No hubo cliente buscado
            End Try
            ' Cleared after the Try, so the guard is also released when the lookup throws and the
            ' empty Catch swallows it.
            _estaLlenando = False
        End If

    End Sub

    Private Sub txtNombreCliente_LostFocus(sender As Object, e As EventArgs) Handles txtNombreCliente.LostFocus
        If Not _estaLlenando Then
            _estaLlenando = True
            Try
                ' Matches the business name exactly. If no row matches, indexing element 0 of the
                ' empty result throws and the Catch ignores it. Unlike the RFC path, this offers
                ' no new client.
                Dim ID As String = _clientes.Select("cli_razonsocial = '" & txtNombreCliente.Text.Replace("'", "''") & "'")(0)("cli_ID").ToString
                buscar_cliente_por_ID(ID)
            Catch ex As Exception
                'No hubo cliente buscado
            End Try
            _estaLlenando = False
        End If

    End Sub

    Private Sub txtNombreCliente_CommandKeyDown(sender As Object, e As KeyEventArgs) Handles txtNombreCliente.CommandKeyDown
        ' Enter moves focus to btnObra, which fires this box's LostFocus and so runs the client
        ' lookup.
        If e.KeyValue = Keys.Enter Then
            btnObra.Select()
            btnObra.Focus()
        End If
    End Sub

    Private Sub txtRFCCliente_CommandKeyDown(sender As Object, e As KeyEventArgs) Handles txtRFCCliente.CommandKeyDown
        If e.KeyValue = Keys.Enter Then
            btnObra.Select()
            btnObra.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Runs only while cbxEmpresa has a selection, but the query filters on the EmpresaID setting,
    ''' not on the selected item. _clientes is replaced on every call. If the connector reports an
    ''' error, the autocomplete lists keep their earlier contents.
    ''' </summary>
    Private Sub cargar_clientes()
        If cbxEmpresa.SelectedIndex >= 0 Then
            Try
                Using Conn As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))
                    Dim Consulta As String = "SELECT * FROM cat_clientes AS C" & _
                                                 " INNER JOIN rel_cli_emp AS R" & _
                                                 " ON C.cli_ID = R.rce_clienteID" & _
                                                 " WHERE rce_empresaID = " & My.Settings.EmpresaID
                    _clientes = Conn.consultar_tabla(Consulta)
                    If Conn.mensaje_de_error <> "" Then
                        MessageBoxes.Show(Conn.mensaje_de_error, "Error al cargar los clientes", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Else
                        '--------------Cargar el texto para el autocompletado del RFC
                        txtRFCCliente.AutoCompleteMode = AutoCompleteMode.Suggest
                        txtRFCCliente.AutoCompleteSource = AutoCompleteSource.CustomSource
                        ' Clearing before AddRange keeps repeated loads from adding the same RFCs
                        ' twice.
                        txtRFCCliente.AutoCompleteCustomSource.Clear()
                        ' A DBNull in cli_rfc or cli_razonsocial makes this cast throw, and the
                        ' outer Catch then shows the exception message.
                        txtRFCCliente.AutoCompleteCustomSource.AddRange(_clientes.Rows.Cast(Of DataRow).Select(Function(row) CType(row("cli_rfc"), String)).ToArray)

                        txtNombreCliente.AutoCompleteMode = AutoCompleteMode.Suggest
                        txtNombreCliente.AutoCompleteSource = AutoCompleteSource.CustomSource
                        txtNombreCliente.AutoCompleteCustomSource.Clear()
                        txtNombreCliente.AutoCompleteCustomSource.AddRange(_clientes.Rows.Cast(Of DataRow).Select(Function(row) CType(row("cli_razonsocial"), String)).ToArray)
                    End If
                End Using
            Catch ex As Exception
                MessageBoxes.Show(ex.Message, "Error al cargar clientes", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
#End Region

    ''' <summary>
    ''' The branch list can be used only while the checkbox is checked.
    ''' </summary>
    Private Sub chbSucursal_CheckedChanged(sender As Object, e As EventArgs) Handles chbSucursal.CheckedChanged
        If chbSucursal.Checked Then
            cbxSucursales.Enabled = True
        Else
            cbxSucursales.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The text is edited as RTF in a modal dialog and copied back only on OK. Cancel leaves the
    ''' original unchanged, and Using disposes the dialog either way.
    ''' </summary>
    Private Sub txtInformacion_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles txtInformacion.MouseDoubleClick
        Using frmO As New frmObservaciones
            frmO.rtb.Rtf = txtInformacion.Rtf
            If frmO.ShowDialog() = Windows.Forms.DialogResult.OK Then
                txtInformacion.Rtf = frmO.rtb.Rtf
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Totals are recalculated when the deductions are included in or left out of the subtotal.
    ''' </summary>
    Private Sub chbIncluirDedSubtotal_CheckedChanged(sender As Object, e As EventArgs) Handles chbIncluirDedSubtotal.CheckedChanged
        CalculoTotales()
    End Sub

    Private Sub cbxSerie_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxSerie.SelectedIndexChanged
        TraerSeries()
    End Sub

    Private Sub btnCliente_Click(sender As Object, e As EventArgs) Handles btnCliente.Click
        MostrarCliente()
    End Sub

    Private Sub btnObra_Click(sender As Object, e As EventArgs) Handles btnObra.Click
        MostrarObra()
    End Sub

    Private Sub btnPago_Click(sender As Object, e As EventArgs) Handles btnPago.Click
        MostrarPago()
    End Sub

    Private Sub btnVistaPreeliminar_Click(sender As Object, e As EventArgs) Handles btnVistaPreeliminar.Click
        VistaPreeliminar()
    End Sub

    ''' <summary>
    ''' CellValidated fires after each edited deduction cell is validated, and RowsRemoved covers
    ''' deletions, so the totals follow every change to the grid.
    ''' </summary>
    Private Sub dgvDeducciones_CellValidated(sender As Object, e As DataGridViewCellEventArgs) Handles dgvDeducciones.CellValidated
        CalculoTotales()
    End Sub

    Private Sub dgvDeducciones_RowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs) Handles dgvDeducciones.RowsRemoved
        CalculoTotales()
    End Sub

    ''' <summary>
    ''' Only removing rows triggers a recalculation for other expenses here.
    ''' </summary>
    Private Sub dgvOtrosGastos_RowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs) Handles dgvOtrosGastos.RowsRemoved
        CalculoTotales()
    End Sub
End Class
End Namespace
