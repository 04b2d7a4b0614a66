' Backs the client, supplier and company tabs of the main form: it imports clients from an Excel
' workbook, copies selected clients' company links to another company, and searches, edits, blocks
' and unblocks suppliers. Clients and suppliers go through clsCliente and clsProveedor, which
' report failures through a mensajeDeError property rather than exceptions. Catalogue and link
' queries go directly through clsConectorBD using the connection settings held in My.Settings.
' After any change, the handlers re-run the relevant search so the grids reload from the database,
' and the supplier search tries to keep the previously selected row in place.
Imports MetroBill.Limpiar
Imports MetroBill.ValidarDatos
Imports MetroBill.bsUtilidades
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Metro

Namespace MetroBill
Partial Public Class frmPrincipal
    Inherits DevComponents.DotNetBar.Metro.MetroAppForm

#Region "Clientes"

    ''' <summary>
    ''' Reads every row of the CLIENTES sheet into memory, asks for confirmation, and inserts each
    ''' row as a client of the company selected in cbxEmpresaCli. Errors on a row are collected and
    ''' the loop goes on, so one bad row does not stop the rest. A summary list is shown at the end.
    ''' </summary>
    Private Sub bbClientesImportarExcel_Click(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.ClickEventArgs) Handles bbClientesImportarExcel.Click
        ' A TipoVersion setting of 1 stops the import before any dialog opens, with the notice
        ' shown below.
        If My.Settings.TipoVersion = 1 Then
            MessageBoxes.Show("Lo sentimos, la importación de clientes no está disponible para versión gratuita.", "Opción no disponible en versión gratuita", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If
        ' Button2 (No) is the default, so pressing Enter cancels the import.
        If MessageBoxes.Show("¿Desea importar clientes a su sistema desde un archivo de Excel?", "Importar clientes", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> Windows.Forms.DialogResult.Yes Then Return

        Using _Dialogo As New OpenFileDialog
            _Dialogo.Filter = "Excel|*.xlsx"
            _Dialogo.Title = "Abrir plantilla de excel"
            _Dialogo.RestoreDirectory = True

            ' Everything below runs only when a file was chosen; cancelling the dialog just
            ' disposes it.
            If _Dialogo.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                Dim myColorGenerator = StyleManager.MetroColorGeneratorParameters
                ' The progress window takes the current Metro base colour so it matches the active
                ' theme, with a maximum of 100 so it can be fed percentages.
                Dim _FRMProgreso As New frmProgreso(myColorGenerator.BaseColor, 100)
                Dim _PorcentajeProgreso As Double

                _FRMProgreso.Actualizar(0, "...")

                _FRMProgreso.Show()

                Dim _MensajesImportacion As New List(Of String)
                _PorcentajeProgreso = 0
                Dim _ClientesImportados As Integer = 0

                ' The table name with a trailing $ addresses the worksheet named CLIENTES, so a
                ' workbook without that sheet fails in the Try below.
                Dim _Consulta = "SELECT * FROM [CLIENTES$]"
                Dim _TablaDatosClientes As New DataTable
                Dim _Conexion As OleDb.OleDbConnection = Nothing
                Dim _Comando As OleDb.OleDbCommand = Nothing
                Try
                    Dim _Lectura As OleDb.OleDbDataReader

                    ' The path is wrapped in double quotes inside the connection string so paths
                    ' containing spaces or semicolons still parse.
                    Dim _CadenaConexion = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=""" & _Dialogo.FileName & """;Extended Properties=Excel 12.0;"

                    _Conexion = New OleDb.OleDbConnection(_CadenaConexion)
                    _Comando = New OleDb.OleDbCommand(_Consulta, _Conexion)

                    _Conexion.Open()

                    _Lectura = _Comando.ExecuteReader()

                    ' DataTable.Load copies all rows at once, so the connection can be closed
                    ' before any client is inserted.
                    _TablaDatosClientes.Load(_Lectura)

                    _Comando.Dispose()
                    _Conexion.Close()


                Catch ex As Exception
                    ' Any failure while opening or reading, such as a missing sheet or a non-Excel
                    ' file, lands here and is reported with one generic message. The progress
                    ' window is closed before returning.
                    If _Comando IsNot Nothing Then _Comando.Dispose()
                    If _Conexion IsNot Nothing Then _Conexion.Close()
                    MessageBoxes.Show("Archivo de excel desconocido." & vbNewLine & " Necesita cargar una plantilla de excel con el formato correcto.", "Archivo de excel no válido", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    _FRMProgreso.Cerrar()
                    Return
                End Try

                ' The count shown here is the number of data rows read, before any validation, so
                ' it can be larger than the number finally imported.
                If MessageBoxes.Show("Se han encontrado " & _TablaDatosClientes.Rows.Count.ToString & " clientes en este archivo." & vbNewLine & "¿Desea importar a su base de datos los clientes encontrados?", "Importar productos", MessageBoxButtons.YesNo, MessageBoxIcon.Question, Windows.Forms.MessageBoxDefaultButton.Button2) <> Windows.Forms.DialogResult.Yes Then
                    _FRMProgreso.Cerrar()
                    Return
                End If

                ' These variables live outside the row loop and are reassigned from each row, so
                ' they carry only the current row's data once a row has been read.
                ' _TipodeOperacion is never read from the sheet, so every client is inserted with
                ' an empty value for it.
                Dim _CodigoCliente As String = "1"
                Dim _TipoPersonaCliente As String = "1"
                Dim _RazonSocialCliente As String = ""
                Dim _RFCCliente As String = ""
                Dim _CURPCliente As String = ""
                Dim _FolioRFCCliente As String = ""
                Dim _TipodeOperacion As String = ""
                Dim _CorreoCliente As String = ""
                Dim _TelefonoCliente As String = ""
                Dim _FAXCliente As String = ""
                Dim _ContactoCliente As String = ""
                Dim _CalleCliente As String = ""
                Dim _NoExtCliente As String = ""
                Dim _NoIntCliente As String = ""
                Dim _ColoniaCliente As String = ""
                Dim _LocalidadCliente As String = ""
                Dim _ReferenciaCliente As String = ""
                Dim _MunicipioCliente As String = "1"
                Dim _EstadoCliente As String = ""
                Dim _PaisCliente As String = "México"
                Dim _CPCliente As String = ""
                Dim _NumeroPagoCliente As String = ""
                Dim _VendedorCliente As String = "1"
                Dim _CondicionPagoCliente As String = "1"
                Dim _MetodoPagoCliente As String = "1"
                ' Used only as a temporary holder for the ID found by each of the four catalogue
                ' lookups below.
                Dim _TipoClienteID = ""

                Dim _TablaTiposdePersona As DataTable
                Dim _TablaCondicionesPago As DataTable
                Dim _TablaMetodosPago As DataTable
                Dim _TablaVendedores As DataTable

                ' The four catalogues are loaded once up front so each row can translate text to
                ' IDs with in-memory DataTable.Select calls instead of a query per row.
                Using _BaseDeDatos As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
                    _TablaTiposdePersona = _BaseDeDatos.consultar_tabla("SELECT * FROM cat_tipopersona")
                    _TablaVendedores = _BaseDeDatos.consultar_tabla("SELECT * FROM cat_vendedor")
                    _TablaCondicionesPago = _BaseDeDatos.consultar_tabla("SELECT * FROM cat_condicionespago")
                    _TablaMetodosPago = _BaseDeDatos.consultar_tabla("SELECT * FROM cat_metodopago")
                End Using

                ' A single clsCliente instance is reused for all rows. Its EmpresaID is set once,
                ' so every imported client goes to the company selected when the import started.
                Using _NuevoCliente As New clsCliente
                    _NuevoCliente.EmpresaID = cbxEmpresaCli.SelectedValue.ToString

                    For Each _FilaActual As DataRow In _TablaDatosClientes.Rows
                        'Actualizamos progreso
                        _PorcentajeProgreso += 100 / _TablaDatosClientes.Rows.Count
                        ' Each row adds 100 / row count percent. With 3 rows the running value is
                        ' 33.33, 66.67 and 100, shown as 33, 67 and 100 after CInt rounding. An
                        ' empty sheet never enters the loop, so the division never runs with a
                        ' zero count.
                        _FRMProgreso.Actualizar(CInt(_PorcentajeProgreso), CInt(_PorcentajeProgreso).ToString & "%")
                        Me.Refresh()

                        Try
                            Dim _FiltroBusqueda As DataRow()

                            ' A column missing from the sheet makes the DataRow indexer throw,
                            ' which is caught below, so every row is then reported as failed.
                            ' Empty cells come back as DBNull, whose ToString gives an empty
                            ' string.
                            If _FilaActual("CODIGO") IsNot Nothing Then
                                _CodigoCliente = _FilaActual("CODIGO").ToString
                            End If
                            If _FilaActual("TIPO_PERSONA") IsNot Nothing Then
                                _TipoPersonaCliente = _FilaActual("TIPO_PERSONA").ToString
                            End If
                            If _FilaActual("RAZON_SOCIAL") IsNot Nothing Then
                                _RazonSocialCliente = _FilaActual("RAZON_SOCIAL").ToString
                            End If
                            If _FilaActual("RFC") IsNot Nothing Then
                                _RFCCliente = _FilaActual("RFC").ToString
                            End If
                            If _FilaActual("FOLIO_RFC") IsNot Nothing Then
                                _FolioRFCCliente = _FilaActual("FOLIO_RFC").ToString
                            End If
                            If _FilaActual("CURP") IsNot Nothing Then
                                _CURPCliente = _FilaActual("CURP").ToString
                            End If
                            If _FilaActual("CORREO") IsNot Nothing Then
                                _CorreoCliente = _FilaActual("CORREO").ToString
                            End If
                            If _FilaActual("TELEFONO") IsNot Nothing Then
                                _TelefonoCliente = _FilaActual("TELEFONO").ToString
                            End If
                            If _FilaActual("FAX") IsNot Nothing Then
                                _FAXCliente = _FilaActual("FAX").ToString
                            End If
                            If _FilaActual("CONTACTO") IsNot Nothing Then
                                _ContactoCliente = _FilaActual("CONTACTO").ToString
                            End If
                            If _FilaActual("VENDEDOR") IsNot Nothing Then
                                _VendedorCliente = _FilaActual("VENDEDOR").ToString
                            End If
                            If _FilaActual("CONDICION_PAGO") IsNot Nothing Then
                                _CondicionPagoCliente = _FilaActual("CONDICION_PAGO").ToString
                            End If
                            If _FilaActual("CALLE") IsNot Nothing Then
                                _CalleCliente = _FilaActual("CALLE").ToString
                            End If
                            If _FilaActual("NOEXT") IsNot Nothing Then
                                _NoExtCliente = _FilaActual("NOEXT").ToString
                            End If
                            If _FilaActual("NOINT") IsNot Nothing Then
                                _NoIntCliente = _FilaActual("NOINT").ToString
                            End If
                            If _FilaActual("COLONIA") IsNot Nothing Then
                                _ColoniaCliente = _FilaActual("COLONIA").ToString
                            End If
                            If _FilaActual("LOCALIDAD") IsNot Nothing Then
                                _LocalidadCliente = _FilaActual("LOCALIDAD").ToString
                            End If
                            If _FilaActual("REFERENCIA") IsNot Nothing Then
                                _ReferenciaCliente = _FilaActual("REFERENCIA").ToString
                            End If
                            If _FilaActual("MUNICIPIO") IsNot Nothing Then
                                _MunicipioCliente = _FilaActual("MUNICIPIO").ToString
                            End If
                            If _FilaActual("ESTADO") IsNot Nothing Then
                                _EstadoCliente = _FilaActual("ESTADO").ToString
                            End If
                            If _FilaActual("PAIS") IsNot Nothing Then
                                _PaisCliente = _FilaActual("PAIS").ToString
                            End If
                            If _FilaActual("CP") IsNot Nothing Then
                                _CPCliente = _FilaActual("CP").ToString
                            End If
                            If _FilaActual("METODO_PAGO") IsNot Nothing Then
                                _MetodoPagoCliente = _FilaActual("METODO_PAGO").ToString
                            End If
                            If _FilaActual("NUMERO_PAGO") IsNot Nothing Then
                                _NumeroPagoCliente = _FilaActual("NUMERO_PAGO").ToString
                            End If

                            If _FilaActual("TELEFONO") IsNot Nothing Then
                                _TelefonoCliente = _FilaActual("TELEFONO").ToString
                            End If

                            'Ajuste de datos
                            '~ buscamos el ID del tipo de persona
                            _FiltroBusqueda = _TablaTiposdePersona.Select("per_descripcion = '" & _TipoPersonaCliente.Replace("'", "''") & "'")
                            ' Maps the person-type text to its per_ID. Single quotes were doubled
                            ' above so the Select filter stays a valid literal: O'Brien becomes
                            ' 'O''Brien'. When there is no match or the ID is empty, the fallback
                            ' ID "1" is used. The vendor, payment-condition and payment-method
                            ' lookups below follow the same pattern with their own columns.
                            If _FiltroBusqueda.Count > 0 Then
                                _TipoClienteID = _FiltroBusqueda(0)("per_ID").ToString
                                If _TipoClienteID <> "" Then
                                    _TipoPersonaCliente = _TipoClienteID
                                Else
                                    _TipoPersonaCliente = "1"
                                End If
                            Else
                                _TipoPersonaCliente = "1"
                            End If

                            '~ buscamos el ID del vendedor
                            _FiltroBusqueda = _TablaVendedores.Select("ven_nombre = '" & _VendedorCliente.Replace("'", "''") & "'")
                            ' The VENDEDOR cell must hold the vendor's name exactly as stored in
                            ' ven_nombre. Otherwise the client is assigned vendor "1".
                            If _FiltroBusqueda.Count > 0 Then
                                _TipoClienteID = _FiltroBusqueda(0)("ven_ID").ToString
                                If _TipoClienteID <> "" Then
                                    _VendedorCliente = _TipoClienteID
                                Else
                                    _VendedorCliente = "1"
                                End If
                            Else
                                _VendedorCliente = "1"
                            End If

                            '~ buscamos el ID de la condición de pago
                            _FiltroBusqueda = _TablaCondicionesPago.Select("cond_descripcion = '" & _CondicionPagoCliente.Replace("'", "''") & "'")
                            ' For example, a CONDICION_PAGO cell that equals a row's
                            ' cond_descripcion takes that row's cond_ID. Any text not found in the
                            ' catalogue becomes "1".
                            If _FiltroBusqueda.Count > 0 Then
                                _TipoClienteID = _FiltroBusqueda(0)("cond_ID").ToString
                                If _TipoClienteID <> "" Then
                                    _CondicionPagoCliente = _TipoClienteID
                                Else
                                    _CondicionPagoCliente = "1"
                                End If
                            Else
                                _CondicionPagoCliente = "1"
                            End If

                            '~ buscamos el ID del método de pago
                            _FiltroBusqueda = _TablaMetodosPago.Select("met_descripcion = '" & _MetodoPagoCliente.Replace("'", "''") & "'")
                            ' The payment-method text is matched against met_descripcion, with the
                            ' same fallback to "1".
                            If _FiltroBusqueda.Count > 0 Then
                                _TipoClienteID = _FiltroBusqueda(0)("met_ID").ToString
                                If _TipoClienteID <> "" Then
                                    _MetodoPagoCliente = _TipoClienteID
                                Else
                                    _MetodoPagoCliente = "1"
                                End If
                            Else
                                _MetodoPagoCliente = "1"
                            End If

                            ' The argument order must match insertar_cliente's parameter list
                            ' exactly. The catalogue fields passed here now hold IDs, not the text
                            ' read from the sheet.
                            _NuevoCliente.insertar_cliente(_CodigoCliente, _TipoPersonaCliente, _RazonSocialCliente, _RFCCliente, _FolioRFCCliente, _CURPCliente, _TipodeOperacion, _CorreoCliente, _TelefonoCliente, _FAXCliente, _ContactoCliente, _MetodoPagoCliente, _VendedorCliente, _CondicionPagoCliente, _CalleCliente, _NoExtCliente, _NoIntCliente, _ColoniaCliente, _LocalidadCliente, _ReferenciaCliente, _MunicipioCliente, _EstadoCliente, _PaisCliente, _CPCliente, _NumeroPagoCliente, False)

                            ' Success is judged only by an empty mensajeDeError.
                            If _NuevoCliente.mensajeDeError = "" Then
                                _ClientesImportados += 1
                            Else
                                _MensajesImportacion.Add("Error al importar el cliente con código (" & _CodigoCliente & "):" & _NuevoCliente.mensajeDeError)
                                ' The error is cleared because the same instance is reused;
                                ' otherwise every following row would also be counted as failed.
                                _NuevoCliente.mensajeDeError = ""
                            End If
                        Catch ex As Exception
                            ' Catches exceptions such as a missing column or a failed conversion.
                            ' The code shown is the last one read, which may belong to an earlier
                            ' row if this row failed while its cells were being read.
                            _MensajesImportacion.Add("Error al importar el cliente(" & _CodigoCliente & "):" & ex.Message())
                        End Try
                    Next
                End Using

                ' The client grid is refreshed before the results dialog opens, so it already
                ' shows the imported rows.
                _FRMProgreso.Cerrar()
                buscarClientes()

                Dim _FRMResultados As New frmImportacionResultados
                ' The success count is appended last, after all per-row error messages.
                _MensajesImportacion.Add("Se importaron (" & _ClientesImportados.ToString & ") clientes.")
                _FRMResultados.mostrarResultados(_MensajesImportacion)
                _FRMResultados.ShowDialog()
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Copies every selected client to a company chosen in frmCopiarClientes, counting only the
    ''' copies that succeed. The grid is refreshed only when at least one copy succeeded.
    ''' </summary>
    Private Sub bbClienteCopiar_Click(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.ClickEventArgs) Handles bbClienteCopiar.Click
        If dgvClientes.SelectedRows.Count > 0 Then
            Dim _IDEmpresaOrigen As String = ""

            Dim _Aviso As String = "¿Desea copiar estos clientes a otra empresa?"
            ' Switches the question to singular for one row: "estos" becomes "este" and "clientes"
            ' becomes "cliente".
            If dgvClientes.SelectedRows.Count = 1 Then
                _Aviso = _Aviso.Replace("estos", "este").Replace("clientes", "cliente")
            End If
            If MessageBoxes.Show(_Aviso, "Confirmar copiado de cliente", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' Despite its name, _IDEmpresaOrigen receives the company picked in this dialog
                ' and is passed to copiarclientes as the destination. It stays empty if the user
                ' declines or cancels, which skips the copy.
                Using _RealizarCopiadoCliente As New frmCopiarClientes
                    If _RealizarCopiadoCliente.ShowDialog = Windows.Forms.DialogResult.OK Then
                        _IDEmpresaOrigen = _RealizarCopiadoCliente.cbxEmpresa.SelectedValue.ToString
                    End If
                End Using
            End If

            If _IDEmpresaOrigen <> "" Then
                Dim _ContadorClientesCopiados As Integer = 0
                For Each _FilaActual As DataGridViewRow In dgvClientes.SelectedRows
                    ' The client ID is taken from the formatted text of the cli_ID cell, because
                    ' copiarclientes builds its SQL from strings.
                    If copiarclientes(_FilaActual.Cells("cli_ID").FormattedValue.ToString, _IDEmpresaOrigen) Then
                        _ContadorClientesCopiados += 1
                    End If
                Next
                If _ContadorClientesCopiados > 0 Then
                    ToastNotification.Show(Me, "Clientes copiados con éxito" & vbNewLine & _ContadorClientesCopiados.ToString & " cliente(s) copiado(s) a la empresa seleccionada.", My.Resources.Aceptar32, 5000, eToastGlowColor.Green, eToastPosition.MiddleCenter)
                    buscarClientes()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies one client's link row from the company selected in cbxEmpresaCli to empresaDestinoID,
    ''' refusing when the client is already linked to the destination. Returns True only when the
    ''' link exists after the insert. Errors are shown to the user rather than thrown.
    ''' </summary>
    Private Function copiarclientes(ByVal clienteID As String, ByVal empresaDestinoID As String) As Boolean
        ' Empty or "0" IDs are treated as missing and fall through to the final Return False
        ' without touching the database.
        If clienteID <> "" And empresaDestinoID <> "" And clienteID <> "0" And empresaDestinoID <> "0" Then
            Using _BD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
                Try
                    Dim _ClienteYaEncontrado As String
                    ' Joins the link table with cat_clientes, so the query returns the business
                    ' name only when this client is already linked to the destination company.
                    Dim _ExisteCliente As String = "SELECT cli_razonsocial FROM rel_cli_emp, cat_clientes WHERE cli_ID = rce_clienteID AND rce_clienteID = " & clienteID & " AND rce_empresaID = " & empresaDestinoID & ""
                    _ClienteYaEncontrado = _BD.ejecutar_escalar(_ExisteCliente)
                    ' A lookup error is shown but does not stop the method. The result is then
                    ' treated like any other value below.
                    If _BD.mensaje_de_error <> "" Then
                        MessageBoxes.Show(_BD.mensaje_de_error, "Error en busqueda de datos del cliente", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If

                    ' With a String variable, VB's = treats Nothing and "" as equal, so a null
                    ' scalar result also counts as "not linked yet".
                    If _ClienteYaEncontrado = "" Then 'En este caso no esá el cliente en la empresa a la que queremos copiarlo
                        ' INSERT ... SELECT duplicates the source link row and swaps in the
                        ' destination company ID as a literal, keeping the client, client type,
                        ' description and blocked flag. The source row is looked up under the
                        ' company currently selected in cbxEmpresaCli.
                        Dim _CopiarClientes As String = "INSERT INTO rel_cli_emp SELECT " & empresaDestinoID & " AS rce_empresaID, rce_clienteID, rce_tipoclienteID, rce_descripcion,rce_bloqueado FROM rel_cli_emp WHERE rce_clienteID = " & clienteID & " AND rce_empresaID = " & cbxEmpresaCli.SelectedValue.ToString & ""
                        _BD.ejecutar_escalar(_CopiarClientes)
                        If _BD.mensaje_de_error <> "" Then
                            MessageBoxes.Show(_BD.mensaje_de_error, "Error en la insercción de datos del cliente", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Return False
                        End If

                        ' Copied only when the link now exists: the selected company may hold none to copy.
                        Return _BD.ejecutar_escalar(_ExisteCliente) <> ""
                    Else 'En este caso ya existe el cliente con la misma razón social en la empresa destino
                        MessageBoxes.Show("Ya existe el cliente: " & _ClienteYaEncontrado & " para la empresa seleccionada." & vbNewLine, "No se puede copiar este cliente porque crearía duplicidad.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                Catch ex As Exception
                    MessageBoxes.Show(ex.Message, "Error al copiar clientes a otra empresa", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End Using
        End If

        ' Reached for invalid IDs, for an existing link and after any exception.
        Return False
    End Function

    ''' <summary>
    ''' Paints rows whose BORR flag is True with a Bisque background. The column check lets the
    ''' handler run while the grid is bound to data without that column.
    ''' </summary>
    Private Sub dgvClientes_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvClientes.CellFormatting
        If dgvClientes.RowCount > 0 Then
            If dgvClientes.Columns.Contains("BORR") Then
                If CBool(dgvClientes.Rows(e.RowIndex).Cells("BORR").Value) Then
                    e.CellStyle.BackColor = Color.Bisque
                End If
            End If
        End If
    End Sub

#End Region

#Region "Proveedores"

    ''' <summary>
    ''' Runs on the search button and when the suppliers tab is checked. Each filter is sent only
    ''' when its checkbox is ticked; unchecked filters are passed as empty strings. After rebinding,
    ''' the method tries to keep the previously selected supplier selected and at the same height on
    ''' screen.
    ''' </summary>
    Private Sub buscarProveedores() Handles bbProveedorBuscar.Click, tabProveedores.CheckedChanged
        Dim _permitirOperar As Boolean = True
        Dim _busquedaproveedor As New clsProveedor

        Dim _RFCProveedoresBuscar, _nombreproveedor, _correoproveedor, _codigoproveedor As String

        If chbRFCProveedor.Checked Then
            _RFCProveedoresBuscar = txtRFCProveedor.Text
        Else
            _RFCProveedoresBuscar = ""
        End If

        If chbNombreProveedor.Checked Then
            _nombreproveedor = txtNombreProveedor.Text
        Else
            _nombreproveedor = ""
        End If

        If chbCorreoProveedor.Checked Then
            _correoproveedor = txtCorreoProveedor.Text
        Else
            _correoproveedor = ""
        End If

        If chbCodigoProveedor.Checked Then
            _codigoproveedor = txtCodigoProveedor.Text
        Else
            _codigoproveedor = ""
        End If

        'Controladores para mantener el cursor donde estaba despues de la modificación
        Dim _idproveedor = "0"
        ' _index and _offset record where the selection was so it can be put back after the grid
        ' is rebound.
        Dim _index As Integer = 0
        Dim _offset As Integer = 0

        If dgvProveedor.CurrentRow IsNot Nothing Then
            _idproveedor = dgvProveedor.SelectedRows(0).Cells("prv_ID").Value.ToString
            _index = dgvProveedor.SelectedRows(0).Index

            ' The offset is the selected row's distance from the top visible row. For example,
            ' selected index 12 with row 8 at the top gives 4, and the restored row is scrolled so
            ' it again sits 4 rows down.
            _offset = dgvProveedor.SelectedRows(0).Index - dgvProveedor.FirstDisplayedCell.RowIndex
            ' A selection above the visible area gives a negative offset, which is clamped so the
            ' restored row is simply scrolled to the top.
            If _offset < 0 Then _offset = 0
        End If

        ' Turning off AutoGenerateColumns keeps the designer-defined columns, such as prv_ID and
        ' BORRPRV, which the rest of this code reads by name.
        dgvProveedor.AutoGenerateColumns = False
        dgvProveedor.DataSource = _busquedaproveedor.busqueda_catalogo(_codigoproveedor, _RFCProveedoresBuscar, _nombreproveedor, _correoproveedor)

        If _busquedaproveedor.mensajeDeError <> "" Then
            MessageBoxes.Show("Hubo un error al realizar la busqueda" & vbNewLine & "Por favor contacte a soporte técnico" & vbNewLine & _busquedaproveedor.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        If dgvProveedor.RowCount > 0 Then
            ' Each button's Tag, read as a Boolean, decides whether it may be enabled.
            ' _permitirOperar stays True throughout this method.
            bbProveedorEditar.Enabled = CBool(bbProveedorEditar.Tag) And _permitirOperar
            bbProveedorBloquear.Enabled = CBool(bbProveedorBloquear.Tag) And _permitirOperar
        Else
            bbProveedorEditar.Enabled = False
            bbProveedorBloquear.Enabled = False
        End If

        If dgvProveedor.Rows.Count > 0 Then
            ' Looks for the previously selected supplier ID in the new rows and reselects it.
            ' Errors from setting the scroll index are swallowed so the selection still holds.
            For Each _filaActual As DataGridViewRow In dgvProveedor.Rows
                If _filaActual.Cells("prv_ID").Value.ToString = _idproveedor Then
                    ' Row 0 is deselected first because it can be selected after rebinding. Left
                    ' selected, it would also trip the fallback check below.
                    dgvProveedor.Rows(0).Selected = False
                    Try
                        _filaActual.Selected = True
                        dgvProveedor.FirstDisplayedScrollingRowIndex = _filaActual.Index - _offset
                        Exit For
                    Catch
                    End Try
                End If
            Next

            ' Fallback when the old ID was not found, for example after it left the results. If
            ' row 0 is still selected and the old index is inside the new range, the same position
            ' is selected instead. With an old index of 5 and 10 new rows, row 5 is chosen.
            If dgvProveedor.Rows(0).Selected And _index > 0 And _index < dgvProveedor.Rows.Count Then
                dgvProveedor.Rows(_index).Selected = True
                dgvProveedor.FirstDisplayedScrollingRowIndex = _index - _offset
            End If
        End If

        ' The search object is disposed and a collection is forced after each search.
        _busquedaproveedor.Dispose()
        System.GC.Collect()

    End Sub

    ''' <summary>
    ''' Also fires on a grid double-click, so the Enabled check doubles as the permission gate for
    ''' that path. The button is disabled at once to prevent a second panel from opening; it stays
    ''' disabled while the edit panel is open and is only re-enabled here when editing is refused.
    ''' </summary>
    Private Sub editarproveedorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bbProveedorEditar.Click, dgvProveedor.DoubleClick
        'VALIDA SI EL USUARIO TIENE PERMISOS PARA EDITAR EL PROVEEDOR
        If bbProveedorEditar.Enabled Then
            'BLOQUEAMOS EL BOTON PARA EVITAR DOBLE CLIC O ESTADOS NO NORMALES
            bbProveedorEditar.Enabled = False

            ' Uses the first selected row; the button is enabled only when the grid has rows.
            Dim fila As DataGridViewRow = dgvProveedor.SelectedRows(0)
            ' Blocked suppliers (BORRPRV True) cannot be edited.
            If Not CBool(fila.Cells("BORRPRV").Value) Then
                ' Only one supplier panel may exist at a time; in debug builds this asserts the
                ' previous one was cleared.
                System.Diagnostics.Debug.Assert(_ProveedoresControl Is Nothing)

                ' The New command is disabled while editing so a create panel cannot be opened
                ' over this one.
                _Commands.ProveedoresCommands.[New].Enabled = False
                _ProveedoresControl = New ProveedorNuevoControl
                _ProveedoresControl.Commands = _Commands
                _ProveedoresControl.IDProveedor = fila.Cells("prv_ID").Value.ToString
                ' LlenarDatos runs after IDProveedor is set, since it loads that supplier's data
                ' into the control.
                _ProveedoresControl.LlenarDatos()
                ' The name of the active control is stored as a string, and
                ' RedimensionarControlActual then sizes that control.
                _controlActual = "_ProveedoresControl"
                RedimensionarControlActual()
                Me.ShowModalPanel(_ProveedoresControl, DevComponents.DotNetBar.Controls.eSlideSide.Left)

                If Not _StartControl.Visible Then
                    'Debido a un Bug de Visual Studio al que no se le ha podido encontrar lógica
                    'Este estado es necesario
                    _StartControl.SlideOutButtonVisible = False
                End If

                'Ponemos el estilo del control bloqueado
                CambioDeEstilo(False)

            Else
                MessageBoxes.Show("No puede editar un proveedor bloqueado", "Acción no disponible", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                ' Re-enabled here because no panel was opened on this path.
                bbProveedorEditar.Enabled = True
            End If

            fila = Nothing

        End If
    End Sub

    ''' <summary>
    ''' Toggles the blocked state of the selected supplier after confirmation, then reloads the
    ''' grid.
    ''' </summary>
    Private Sub bloquearproveedor() Handles bbProveedorBloquear.Click
        If dgvProveedor.RowCount > 0 Then
            Dim filaaBorrar As DataGridViewRow

            Dim mensaje As String

            filaaBorrar = dgvProveedor.SelectedRows(0)

            mensaje = ""

            ' The confirmation text depends on the row's current BORRPRV value, so the same button
            ' both blocks and unblocks.
            If Not CBool(filaaBorrar.Cells("BORRPRV").Value) Then
                mensaje = "¿Desea bloquear este proveedor?"
            Else
                mensaje = "¿Desea desbloquear este proveedor?"
            End If

            If MessageBoxes.Show(mensaje, "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                Dim borraproveedor As New clsProveedor
                ' The server side decides whether this blocks or unblocks, and the outcome comes
                ' back through mensajeDeError.
                borraproveedor.bloquear_proveedor(filaaBorrar.Cells("prv_ID").Value.ToString)

                ' An empty message means the supplier was blocked. The cell is set to True so the
                ' row is recoloured before the reload below.
                If borraproveedor.mensajeDeError = "" Then
                    filaaBorrar.Cells("BORRPRV").Value = True

                    dgvProveedor.Refresh()

                    MessageBoxes.Show("Se ha bloqueado el proveedor con éxito", "Éxito", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ElseIf borraproveedor.mensajeDeError = "proveedor desbloqueado" Then
                    MessageBoxes.Show("Se ha desbloqueado el proveedor con éxito", "Éxito", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBoxes.Show(borraproveedor.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

                borraproveedor.Dispose()
                System.GC.Collect()

                ' Reloading from the database replaces the in-memory cell edit with the stored
                ' state and restores the selection.
                buscarProveedores()
            End If

            filaaBorrar = Nothing

        End If
    End Sub

    ''' <summary>
    ''' Paints blocked suppliers (BORRPRV True) light salmon. Unlike the clients handler, it assumes
    ''' the BORRPRV column always exists.
    ''' </summary>
    Private Sub dgvProveedor_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvProveedor.CellFormatting
        If dgvProveedor.RowCount > 0 Then
            If CBool(dgvProveedor.Rows(e.RowIndex).Cells("BORRPRV").Value) Then
                e.CellStyle.BackColor = Color.LightSalmon
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Runs on the search button and when the companies tab is checked, and forwards to
    ''' buscarEmpresa.
    ''' </summary>
    Private Sub buscarEmpresaButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bbEmpresaBuscar.Click, tabEmpresas.CheckedChanged
        buscarEmpresa()
    End Sub

End Class
End Namespace
