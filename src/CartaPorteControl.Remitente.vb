' Manages the sender and recipient side of the carta porte control: it loads the company's client
' and recipient tables into autocomplete lists, turns a typed sender RFC or business name into a
' client record, and offers to register an RFC that is not found. cargar_clientes and
' cargar_destinatarios fill _clientes and _destinatarios, which the LostFocus handlers then search
' in memory. A match goes through buscar_cliente_por_ID, which copies the client into the sender
' boxes and into the lazily created _frmCliente and _frmPago forms. _estaLlenando is raised around
' each lookup so one LostFocus handler does not start a lookup while another is running. Enter
' keys move focus from the sender fields to the recipient RFC and then to the service, and any
' change to the concepts grid recomputes the total.
Partial Public Class CartaPorteControl
    Inherits System.Windows.Forms.UserControl

    Private Sub txtRFCDestinatario_CommandKeyDown(sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRFCDestinatario.CommandKeyDown
        If (e.KeyValue = Keys.Enter) Then
            Me.txtServicio.Select()
            Me.txtServicio.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Runs only when a company is selected in cbxEmpresa, but the query filters by
    ''' My.Settings.EmpresaID rather than by the combo's value. Errors reported by the connector are
    ''' shown to the user and leave the autocomplete lists unchanged.
    ''' </summary>
    Private Sub cargar_destinatarios()
        If (Me.cbxEmpresa.SelectedIndex >= 0) Then
            Try
                Using conector As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion,
                                                                 My.Settings.TipoConexion)

                    ' Blocked recipients are excluded, so they are never suggested.
                    Dim consulta As String = "SELECT * FROM cat_destinatarios " &
                                             "WHERE dest_empresaID = " & My.Settings.EmpresaID &
                                             " AND dest_bloqueado = false"
                    _destinatarios = conector.consultar_tabla(consulta)

                    If (conector.mensaje_de_error <> "") Then
                        MessageBoxes.Show(conector.mensaje_de_error, "Error al cargar los destinatarios", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Else
                        Me.txtRFCDestinatario.AutoCompleteMode = AutoCompleteMode.Suggest
                        Me.txtRFCDestinatario.AutoCompleteSource = AutoCompleteSource.CustomSource
                        ' A DBNull in dest_rfc or dest_razonsocial makes the String cast throw,
                        ' and the Catch below reports it. These custom sources are not cleared
                        ' first, so each call adds to the entries they already hold.
                        Me.txtRFCDestinatario.AutoCompleteCustomSource.AddRange(
                            (From row As DataRow In _destinatarios.Rows
                             Select CType(row("dest_rfc"), String)).ToArray())

                        Me.txtNombreDestinatario.AutoCompleteMode = AutoCompleteMode.Suggest
                        Me.txtNombreDestinatario.AutoCompleteSource = AutoCompleteSource.CustomSource
                        Me.txtNombreDestinatario.AutoCompleteCustomSource.AddRange(
                            (From row As DataRow In _destinatarios.Rows
                             Select CType(row("dest_razonsocial"), String)).ToArray())
                    End If

                End Using
            Catch ex As Exception
                ' Any exception lands here, including connection failures and cast errors from the
                ' autocomplete queries.
                MessageBoxes.Show(ex.Message, "Error al cargar clientes", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Loads the client into a new clsCliente and copies its data to the client form, the payment
    ''' form and the sender boxes. The two forms are created on first use and then kept, so later
    ''' calls reuse the same instances. When the lookup succeeds but cliente.ID is not positive,
    ''' nothing is filled and no message is shown.
    ''' </summary>
    Private Sub buscar_cliente_por_ID(ByVal IDCliente As String)
        If (Me._frmCliente Is Nothing) Then
            Me._frmCliente = New frmClienteNuevo()
        End If

        If (Me._frmPago Is Nothing) Then
            Me._frmPago = New frmCFDPago()
        End If

        Dim cliente = New clsCliente()
        cliente.obtener_datos_clienteID(IDCliente)

        If (cliente.mensajeDeError = "") Then
            If (cliente.ID > 0) Then
                Me._frmCliente.ColocarCliente(cliente)
                ' Setting SelectedValue selects the combo item whose value matches the client's
                ' stored condition or method.
                Me._frmPago.cbxCondicionesdePago.SelectedValue = cliente.condicionPagoID
                Me._frmPago.cbxMetodoDePago.SelectedValue = cliente.MetodoDePago
                Me._frmPago.txtNumCtaPago.Text = cliente.NumCtaPago

                Me.txtRFCRemitente.Text = cliente.RFC
                Me.txtNombreRemitente.Text = cliente.razonSocial
                Me.txtCorreo.Text = cliente.correo
                Me.txtTelefonoRemitente.Text = cliente.telefono
            Else
            End If
        Else
            MessageBoxes.Show(cliente.mensajeDeError, "Error al cargar el cliente", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        cliente.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Returns True only when the user chooses Yes and the modal client form leaves
    ''' lblCodigoCliente different from the "[CODIGO]" placeholder, which this code reads as a saved
    ''' client. Choosing No shows nothing and returns False.
    ''' </summary>
    Private Function agregar_cliente_nuevo() As Boolean
        Dim resp = MessageBoxes.Show("Este RFC no se encuentra registrado aún. " & vbNewLine &
                                     "¿Desea agregarlo ahora a su catálogo de clientes?",
                                     "RFC no registrado", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If (resp = Windows.Forms.DialogResult.Yes) Then
            If (Me._frmCliente Is Nothing) Then
                Me._frmCliente = New frmClienteNuevo()
            End If

            Me._frmCliente.txtNombre.Text = Me.txtNombreRemitente.Text
            Me._frmCliente.txtRFC.Text = Me.txtRFCRemitente.Text
            Me._frmCliente.txtCorreo.Text = Me.txtCorreo.Text

            ' The placeholder is reset before each showing so that a code left from an earlier run
            ' of the reused form is not read as a new save.
            Me._frmCliente.lblCodigoCliente.Text = "[CODIGO]"

            Me._frmCliente.ShowDialog()

            Return (Me._frmCliente.lblCodigoCliente.Text <> "[CODIGO]")
        Else
            'No hacemos nada
        End If

        Return False
    End Function

    ''' <summary>
    ''' For example, a 3 character entry or an RFC typed while a lookup is already filling the
    ''' fields does nothing.
    ''' </summary>
    Private Sub txtRFCRemitente_LostFocus(sender As Object, ByVal e As System.EventArgs) Handles txtRFCRemitente.LostFocus
        ' A 12 or 13 character RFC is looked up only when no fill is in progress.
        If (Me.txtRFCRemitente.Text.Length = 12 Or Me.txtRFCRemitente.Text.Length = 13) And Not _estaLlenando Then
            'Si el RFC es de 12 o 13 caracteres, buscar en la BD..
            _estaLlenando = True
            ' Every exception is swallowed here, for instance when _clientes is still Nothing
            ' because cargar_clientes has not run or failed.
            Try
                ' Quotes are doubled for the DataTable filter syntax. When no row matches, Select
                ' returns an empty array and the ID is left empty.
                Dim filasCliente = Me._clientes.Select("cli_rfc = '" & Me.txtRFCRemitente.Text.Replace("'", "''") & "'")
                Dim clienteID = If(filasCliente.Length > 0, filasCliente(0)("cli_ID").ToString(), "")

                ' The Else branch is reached when no row matches, or when the matched row's
                ' cli_ID converts to an empty string, as DBNull does.
                If (clienteID <> "") Then
                    buscar_cliente_por_ID(clienteID)
                Else
                    ' The return value is ignored, and _clientes is not reloaded here, so a newly
                    ' registered client is found only after cargar_clientes runs again.
                    agregar_cliente_nuevo()
                End If
            Catch ex As Exception
                'No existe el cliente.

            End Try
            ' The Catch absorbs every exception, so this reset is always reached and later lookups
            ' are not blocked.
            _estaLlenando = False
        End If

    End Sub

    ''' <summary>
    ''' There is no length check, so it runs even for empty text. When no business name matches,
    ''' Select returns an empty array and indexing (0) throws. The Catch swallows that, so unlike
    ''' the RFC handler, an unknown name never prompts for registration.
    ''' </summary>
    Private Sub txtNombreRemitente_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNombreRemitente.LostFocus
        If (Not _estaLlenando) Then
            _estaLlenando = True
            Try
                ' Quotes are doubled for the filter syntax, so a name containing an apostrophe
                ' still forms a valid string literal.
                Dim clienteID = Me._clientes.Select("cli_razonsocial = '" & Me.txtNombreRemitente.Text.Replace("'", "''") & "'")(0)("cli_ID").ToString()

                buscar_cliente_por_ID(clienteID)
            Catch ex As Exception
                'No existe el cliente.

            End Try
            ' Reached after every attempt, because the Catch takes all exceptions.
            _estaLlenando = False
        End If
    End Sub

    ''' <summary>
    ''' The name and RFC boxes both send Enter to the recipient RFC, which in turn sends it to the
    ''' service field.
    ''' </summary>
    Private Sub txtNombreRemitente_CommandKeyDown(sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNombreRemitente.CommandKeyDown
        If (e.KeyValue = Keys.Enter) Then
            Me.txtRFCDestinatario.Select()
            Me.txtRFCDestinatario.Focus()
        End If
    End Sub

    Private Sub txtRFCRemitente_CommandKeyDown(sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRFCRemitente.CommandKeyDown
        If (e.KeyValue = Keys.Enter) Then
            Me.txtRFCDestinatario.Select()
            Me.txtRFCDestinatario.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The join with rel_cli_emp keeps only clients linked to the configured company. Unlike
    ''' cargar_destinatarios, the autocomplete sources are cleared before refilling, so a reload
    ''' replaces the list instead of growing it.
    ''' </summary>
    Private Sub cargar_clientes()
        If (Me.cbxEmpresa.SelectedIndex >= 0) Then
            Try
                Using conector As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion,
                                                                 My.Settings.TipoConexion)

                    Dim consulta = "SELECT * FROM cat_clientes AS C " &
                                   "INNER JOIN rel_cli_emp AS R ON C.cli_ID = R.rce_clienteID " &
                                   "WHERE rce_empresaID = " & My.Settings.EmpresaID
                    _clientes = conector.consultar_tabla(consulta)

                    If (conector.mensaje_de_error <> "") Then
                        MessageBoxes.Show(conector.mensaje_de_error, "Error al cargar los clientes", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Else
                        Me.txtRFCRemitente.AutoCompleteMode = AutoCompleteMode.Suggest
                        Me.txtRFCRemitente.AutoCompleteSource = AutoCompleteSource.CustomSource
                        Me.txtRFCRemitente.AutoCompleteCustomSource.Clear()
                        Me.txtRFCRemitente.AutoCompleteCustomSource.AddRange(
                            (From row As DataRow In _clientes.Rows
                             Select CType(row("cli_rfc"), String)).ToArray())

                        Me.txtNombreRemitente.AutoCompleteMode = AutoCompleteMode.Suggest
                        Me.txtNombreRemitente.AutoCompleteSource = AutoCompleteSource.CustomSource
                        Me.txtNombreRemitente.AutoCompleteCustomSource.Clear()
                        Me.txtNombreRemitente.AutoCompleteCustomSource.AddRange(
                            (From row As DataRow In _clientes.Rows
                             Select CType(row("cli_razonsocial"), String)).ToArray())
                    End If
                End Using
            Catch ex As Exception
                MessageBoxes.Show(ex.Message, "Error al cargar clientes", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The branch combo is usable only while the checkbox is ticked.
    ''' </summary>
    Private Sub chbSucursal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbSucursal.CheckedChanged

        If Me.chbSucursal.Checked = True Then
            Me.cbxSucursales.Enabled = True
        Else
            Me.cbxSucursales.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' When TipoVersion is 1, adding rows is switched off once the grid holds more than 2 rows.
    ''' While adding is allowed, Rows.Count includes the blank new row, so two data rows plus it
    ''' gives 3, which triggers the switch and caps the grid at two data rows. Nothing here switches
    ''' adding back on.
    ''' </summary>
    Private Sub dgvInformacion_CellValidating(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvInformacion.CellValidating
        If My.Settings.TipoVersion = 1 Then
            With Me.dgvInformacion
                If .AllowUserToAddRows = True Then
                    If .Rows.Count > 2 Then
                        Me.dgvInformacion.SuspendLayout()
                        Me.dgvInformacion.AllowUserToAddRows = False
                        Me.dgvInformacion.ResumeLayout()
                    End If
                End If
            End With
        End If

    End Sub

    Private Sub btnRemitente_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRemitente.Click
        MostrarCliente()
    End Sub

    ''' <summary>
    ''' The total is recomputed on value edits, row additions, row removals and loss of focus, so a
    ''' single user action can call CalculaTotal more than once.
    ''' </summary>
    Private Sub dgvConceptos_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvConceptos.CellValueChanged
        CalculaTotal()
    End Sub

    Private Sub dgvConceptos_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvConceptos.LostFocus
        CalculaTotal()
    End Sub

    Private Sub dgvConceptos_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles dgvConceptos.RowsAdded
        CalculaTotal()
    End Sub

    Private Sub dgvConceptos_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles dgvConceptos.RowsRemoved
        CalculaTotal()
    End Sub

    Private Sub btnDestinatario_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDestinatario.Click
        MostrarDestinatario()
    End Sub

End Class
