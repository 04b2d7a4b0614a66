' Copies users, invoices and catalog values from the database at RutaAnterior into the one at
' NuevaRuta. Each public method opens its own pair of clsConectorBD connections with the
' configured connection type and disposes them when it finishes. Rows are read into DataTables
' from the old side and written to the new side as SQL text built by concatenation, with text
' values passed through TextoSQL. The user and invoice imports report through ProgressBarX1,
' LabelX12Operacion and rows appended to the log grid. In that grid, cell 0 holds a status image,
' cell 2 the message, cell 3 is 0 for success or 1 for error, and cell 4 holds a timestamp.
Imports MetroBill
Namespace MetroBill
Partial Public Class ImportacionBDControl
    Inherits System.Windows.Forms.UserControl

#Region "Variables Globales"

#End Region

#Region "Funciones Privadas"

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a '...' SQL literal; O'Neil becomes
    ''' O''Neil. Every caller passes a ToString() result, so valor is never Nothing here.
    ''' </summary>
    Private Shared Function TextoSQL(ByVal valor As String) As String
        Return valor.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Upserts each OF_USUARIO row into cat_usuarios by id. Existence is checked against a snapshot
    ''' of cat_usuarios read once before the loop, so two old rows with the same idUsuario that are
    ''' both missing would both take the INSERT path.
    ''' </summary>
    Public Sub importarUsuarios()
        Dim conexionBDViejo As clsConectorBD.clsConectorBD
        Dim conexionBDNuevo As clsConectorBD.clsConectorBD

        conexionBDViejo = New clsConectorBD.clsConectorBD(Me.RutaAnterior, My.MySettings.Default.TipoConexion)
        conexionBDNuevo = New clsConectorBD.clsConectorBD(Me.NuevaRuta, My.MySettings.Default.TipoConexion)

        Dim sentencia As String
        Dim dtbUsuariosVIejo As DataTable
        Dim dtbUsuariosNuevo As DataTable

        dtbUsuariosVIejo = conexionBDViejo.consultar_tabla("SELECT * FROM OF_USUARIO")
        dtbUsuariosNuevo = conexionBDNuevo.consultar_tabla("SELECT * FROM cat_usuarios")

        ' The row count is kept in _totalOriginal_OF_USUARIO and compared later with
        ' _totalImportados_OF_USUARIO, which counts only users written without error.
        _totalOriginal_OF_USUARIO = dtbUsuariosVIejo.Rows.Count
        ' The bar gets one slot more than there are users: 5 users give Maximum 6, and the label
        ' later reads "Operación 3 de 6" for the third user.
        Dim fin As Integer = dtbUsuariosVIejo.Rows.Count + 1
        Me.ProgressBarX1.Maximum = fin


        ' The header row is logged before any user, with the success image and status 0.
        Me.log.Rows.Add()
        Me.log.Rows(Me.log.Rows.Count - 1).Cells(2).Value = "Importando Usuarios"
        Me.log.Rows(Me.log.Rows.Count - 1).Cells(0).Value = Me.listaImagenes.Images(0)
        Me.log.Rows(Me.log.Rows.Count - 1).Cells(3).Value = 0
        Me.log.Rows(Me.log.Rows.Count - 1).Cells(4).Value = DateTime.Now.Date & " " & DateTime.Now.Hour.ToString("00") & ":" & DateTime.Now.Minute.ToString("00") & ":" & DateTime.Now.Second.ToString("00") & ":" & DateTime.Now.Millisecond.ToString("000")

        For I As Integer = 0 To dtbUsuariosVIejo.Rows.Count - 1
            ' The row is added before the Try so that both the success path and the Catch fill the
            ' same last row of the grid.
            Me.log.Rows.Add()
            Try
                Dim encontrado As Boolean = False


                ' Linear scan of the new users for each old user. The ids are compared as text, so
                ' "7" and "07" do not match and such a user is inserted rather than updated.
                For j As Integer = 0 To dtbUsuariosNuevo.Rows.Count - 1
                    If CBool(dtbUsuariosVIejo.Rows(I).Item("idUsuario").ToString() = dtbUsuariosNuevo.Rows(j).Item("usr_ID").ToString()) Then
                        encontrado = True
                        Exit For
                    End If

                Next

                If encontrado Then

                    sentencia = "UPDATE cat_usuarios SET "
                    sentencia &= "usr_usuario = '" & TextoSQL(dtbUsuariosVIejo.Rows(I).Item("usuario").ToString()) & "', "
                    sentencia &= "usr_clave = '" & TextoSQL(dtbUsuariosVIejo.Rows(I).Item("contrasena").ToString) & "', "
                    ' A tipo of "M" maps to profile 1. Any other tipo must parse as an integer, or
                    ' CInt throws and the user goes to the Catch.
                    If CBool(dtbUsuariosVIejo.Rows(I).Item("tipo").ToString() = "M") Then
                        sentencia &= "usr_perfilID = 1, "
                    Else
                        sentencia &= "usr_perfilID = " & CInt(dtbUsuariosVIejo.Rows(I).Item("tipo").ToString()).ToString() & ", "
                    End If
                    ' estatus goes through CInt, so a DBNull or non-numeric value throws before
                    ' the statement runs.
                    sentencia &= "usr_estatus = " & CInt(dtbUsuariosVIejo.Rows(I).Item("estatus")).ToString & " "
                    ' CLng puts a bare numeric literal in the WHERE clause; a non-numeric id
                    ' throws and the user is logged as an error.
                    sentencia &= "WHERE usr_ID = " & CLng(dtbUsuariosVIejo.Rows(I).Item("idUsuario").ToString()).ToString() & ";"

                    conexionBDNuevo.ejecuta_sentencia(sentencia)
                    ' A failure reported only through mensaje_de_error is raised here, so the
                    ' user goes to the Catch and is not counted below.
                    If Not conexionBDNuevo.mensaje_de_error = "" Then
                        Throw New Exception(conexionBDNuevo.mensaje_de_error)
                    End If


                Else
                    Dim sentenciaInsercion As String
                    ' The INSERT has no column list, so the five values (id, user, password,
                    ' profile, status) must match the count and order of the cat_usuarios columns.
                    sentenciaInsercion = "INSERT INTO cat_usuarios VALUES ("
                    sentenciaInsercion &= CLng(dtbUsuariosVIejo.Rows(I).Item("idUsuario").ToString()).ToString() & ", "
                    sentenciaInsercion &= "'" & TextoSQL(dtbUsuariosVIejo.Rows(I).Item("usuario").ToString()) & "', "
                    sentenciaInsercion &= "'" & TextoSQL(dtbUsuariosVIejo.Rows(I).Item("contrasena").ToString) & "', "
                    If CBool(dtbUsuariosVIejo.Rows(I).Item("tipo").ToString() = "M") Then
                        sentenciaInsercion &= "1, "
                    Else
                        sentenciaInsercion &= CInt(dtbUsuariosVIejo.Rows(I).Item("tipo").ToString()).ToString() & ", "
                    End If
                    sentenciaInsercion &= "" & CInt(dtbUsuariosVIejo.Rows(I).Item("estatus")).ToString & ");"
                    conexionBDNuevo.ejecuta_sentencia(sentenciaInsercion)
                    If Not conexionBDNuevo.mensaje_de_error = "" Then
                        Throw New Exception(conexionBDNuevo.mensaje_de_error)
                    End If

                End If

                ' The label and the bar advance only on success, so after failures the bar stops
                ' short of its Maximum.
                Me.LabelX12Operacion.Text = "Operación " & (I + 1) & " de " & fin.ToString()
                Me.ProgressBarX1.Value += 1
                Me.log.Rows(Me.log.Rows.Count - 1).Cells(2).Value = "Importando Usuario: " & dtbUsuariosVIejo.Rows(I).Item("usuario").ToString()
                Me.log.Rows(Me.log.Rows.Count - 1).Cells(0).Value = Me.listaImagenes.Images(0)
                Me.log.Rows(Me.log.Rows.Count - 1).Cells(3).Value = 0
                Me.log.Rows(Me.log.Rows.Count - 1).Cells(4).Value = DateTime.Now.Date & " " & DateTime.Now.Hour.ToString("00") & ":" & DateTime.Now.Minute.ToString("00") & ":" & DateTime.Now.Second.ToString("00") & ":" & DateTime.Now.Millisecond.ToString("000")
                ' Counted only after the statement ran without a reported error.
                _totalImportados_OF_USUARIO += 1

            Catch
                ' The message appends whatever mensaje_de_error the new connection holds at that
                ' moment. It is the database error when ejecuta_sentencia failed, but not when a
                ' conversion threw first.
                MessageBoxes.Show("Error al importar Usuario: " & dtbUsuariosVIejo.Rows(I).Item("usuario").ToString() & ". " & conexionBDNuevo.mensaje_de_error)
                Me.log.Rows(Me.log.Rows.Count - 1).Cells(2).Value = "Error al importar Usuario: " & dtbUsuariosVIejo.Rows(I).Item("usuario").ToString() & ". " & conexionBDNuevo.mensaje_de_error
                Me.log.Rows(Me.log.Rows.Count - 1).Cells(0).Value = Me.listaImagenes.Images(1)
                Me.log.Rows(Me.log.Rows.Count - 1).Cells(3).Value = 1
                Me.log.Rows(Me.log.Rows.Count - 1).Cells(4).Value = DateTime.Now.Date & " " & DateTime.Now.Hour.ToString("00") & ":" & DateTime.Now.Minute.ToString("00") & ":" & DateTime.Now.Second.ToString("00") & ":" & DateTime.Now.Millisecond.ToString("000")


            End Try

        Next

        ' Both connections are released only after the loop; the per-user Catch keeps row failures
        ' from skipping this step.
        conexionBDNuevo.Dispose()
        conexionBDViejo.Dispose()

    End Sub


    ''' <summary>
    ''' Migrates each version 3.2 OF_FOLIO invoice with its OF_FOLIODETALLE lines into top_cfd,
    ''' top_conceptos and rel_impuesto_cfdi. All statements for one invoice go to the new database
    ''' in a single ejecuta_transaccion_id call.
    ''' </summary>
    Public Sub importarFolio()
        Dim instrucciones As New ArrayList
        Dim conexionBDViejo As clsConectorBD.clsConectorBD
        Dim conexionBDNuevo As clsConectorBD.clsConectorBD

        conexionBDViejo = New clsConectorBD.clsConectorBD(Me.RutaAnterior, My.MySettings.Default.TipoConexion)
        conexionBDNuevo = New clsConectorBD.clsConectorBD(Me.NuevaRuta, My.MySettings.Default.TipoConexion)

        Dim sentencia As String
        Dim dtbFoliosVIejo As DataTable
        Dim dtbFoliosDetalleViejo As DataTable


        Dim importeIEPS As Double
        dtbFoliosVIejo = New DataTable
        ' Starting with an empty table means the Dispose at the end has an object to release even
        ' when there are no invoices and no detail query ever runs.
        dtbFoliosDetalleViejo = New DataTable

        sentencia = "SELECT * FROM OF_FOLIO where version=3.2;"
        dtbFoliosVIejo = conexionBDViejo.consultar_tabla(sentencia)
        Me.ProgressBarX1.Minimum = 0
        Me.ProgressBarX1.Maximum = dtbFoliosVIejo.Rows.Count

        _totalOriginal_OF_FOLIO = dtbFoliosVIejo.Rows.Count
        ' Each invoice has its own Try, so one exception skips only that invoice. Invoices
        ' already committed stay.
        Try
            For i As Integer = 0 To dtbFoliosVIejo.Rows.Count - 1
                Try
                With dtbFoliosVIejo.Rows(i)

                    ' Each Obtener call turns a text column of the invoice into an integer id used
                    ' in the header insert. Any exception they raise skips the whole invoice
                    ' through the inner Catch.
                    Dim condicionPagoID As Integer = ObtenercondicionPago(.Item("condicionesDePago").ToString())
                    Dim metodoPagoID As Integer = ObtenerMetodoPagoID(.Item("metodoDePago").ToString())
                    Dim tipoComprobanteID As Integer = ObtenertipoComprobanteID(.Item("tipoDeComprobante").ToString())
                    Dim clasificacionID As Integer = ObtenerClasificacionID(.Item("clasificacion").ToString())
                    Dim monedaID As Integer = ObtenerMonedaID(.Item("moneda").ToString())
                    Dim empresaID As Integer = ObtenerEmpreaID(.Item("sucursal"))
                    Dim clienteID As Integer = ObtenerClienteID(.Item("codigoCliente").ToString())
                    Dim bancoID As Integer
                    bancoID = ObtenerbancoID()

                    ' Detail lines are matched on sucursal, serieOriginal and facturaOriginal, all
                    ' compared as quoted text.
                    sentencia = "SELECT * FROM OF_FOLIODETALLE WHERE sucursal = '" & TextoSQL(.Item("sucursal").ToString()) & "' AND serieOriginal = '" & TextoSQL(.Item("serieOriginal").ToString) & "'  AND facturaOriginal = '" & TextoSQL(.Item("facturaOriginal").ToString()) & "'"
                    dtbFoliosDetalleViejo = conexionBDViejo.consultar_tabla(sentencia)

                    ' cfdi_usuarioID is fixed at 1. subTotal, descuento, total, estatus and
                    ' version are pasted unquoted through ToString, so a DBNull there leaves an
                    ' empty slot between commas. TipoCambio goes through CDbl, which throws on an
                    ' empty value before anything is sent.
                    sentencia = "INSERT INTO top_cfd(cfdi_serie,cfdi_folio,cfdi_fecha,cfdi_condicionID,cfdi_subtotal,cfdi_descuento,cfdi_motivodescuento,cfdi_total,cfdi_metodopagoID,cfdi_tipocomprobanteID,cfdi_estatus,cfdi_clasificacionID,cfdi_observacion,cfdi_version,cfdi_tipocambio,cfdi_monedaID,cfdi_archivoxml,cfdi_uuid,cfdi_clienteID,cfdi_empresaID,cfdi_usuarioID,cfdi_bancoID)VALUES (" & _
                                                "'" & TextoSQL(.Item("serieOriginal").ToString) & "','" & TextoSQL(.Item("facturaOriginal").ToString) & "','" & TextoSQL(.Item("fechaImpresion").ToString) & "'," & condicionPagoID.ToString & "," & .Item("subTotal").ToString & "," & .Item("descuento").ToString & ",'" & TextoSQL(.Item("motivoDescuento").ToString) & "'," & .Item("total").ToString & "," & metodoPagoID.ToString & "," & tipoComprobanteID.ToString & "," & .Item("estatus").ToString & "," & clasificacionID.ToString & ",'" & TextoSQL(.Item("observacion").ToString) & "'," & .Item("version").ToString & "," & CDbl(.Item("TipoCambio").ToString).ToString & "," & monedaID.ToString & ",'" & TextoSQL(.Item("XML").ToString()) & "','" & TextoSQL(.Item("UUID").ToString()) & "'," & clienteID.ToString() & "," & empresaID.ToString() & ",1," & bancoID.ToString() & ")"
                    instrucciones.Add(sentencia)
                    ' The detail and tax statements below refer to @ID without resolving it. They
                    ' depend on following the header insert and this identity query in the list,
                    ' so the order of Add calls must be kept.
                    instrucciones.Add("SELECT @@IDENTITY")

                    Dim productoID As Integer

                    For j As Integer = 0 To dtbFoliosDetalleViejo.Rows.Count - 1
                        productoID = ObtenerProductoID(dtbFoliosDetalleViejo.Rows(j)("descripcion").ToString(), dtbFoliosDetalleViejo.Rows(j)("noIdentificacion").ToString())
                        ' A missing IEPS amount becomes 0, but every other detail column goes
                        ' through CDbl, and a DBNull there throws and skips the whole invoice.
                        If IsDBNull(dtbFoliosDetalleViejo.Rows(j)("importeIEPS")) Then
                            importeIEPS = 0
                        Else
                            importeIEPS = dtbFoliosDetalleViejo.Rows(j)("importeIEPS")
                        End If

                        ' The quantity and the IVA and IEPS rates are written as doubles, so a
                        ' fractional part is kept.
                        sentencia = "INSERT INTO top_conceptos (det_cfdiID,det_productoID,det_cantidad,det_valorunitario,det_importe,det_descuento,det_tasaiva,det_importeiva,det_tasaieps,det_importeieps,det_tasaivaret,det_importeivaret)VALUES (@ID," & productoID & "," & CStr(CDbl(dtbFoliosDetalleViejo.Rows(j)("cantidad"))) & "," & CStr(CDbl(dtbFoliosDetalleViejo.Rows(j)("valorUnitario"))) & "," & CStr(CDbl(dtbFoliosDetalleViejo.Rows(j)("importe"))) & "," & CStr(CDbl(dtbFoliosDetalleViejo.Rows(j)("descuento"))) & "," & CStr(CDbl(dtbFoliosDetalleViejo.Rows(j)("tasaIVA"))) & "," & CStr(CDbl(dtbFoliosDetalleViejo.Rows(j)("importeIVA"))) & "," & CStr(CDbl(dtbFoliosDetalleViejo.Rows(j)("tasaIEPS"))) & "," & importeIEPS & ",0,0);"
                        instrucciones.Add(sentencia)
                    Next

                    ' The ISH tax row is written only when the old table has this column, the
                    ' value is not DBNull and it is above zero, always with tax id 1.
                    If dtbFoliosVIejo.Columns.Contains("importeISH") Then
                        If Not IsDBNull(.Item("importeISH")) Then

                            If CDbl(.Item("importeISH")) > 0 Then
                                sentencia = "INSERT INTO rel_impuesto_cfdi (ric_impuestoID,ric_cfdID,ric_importe) VALUES (1,@ID," & CStr(CDbl(.Item("importeISH"))) & ");"
                                instrucciones.Add(sentencia)
                            End If
                        End If

                    End If

                    conexionBDNuevo.ejecuta_transaccion_id(instrucciones)


                    ' The progress row is added before the error check, so a failed invoice leaves
                    ' two rows: this one, without status or time, and the error row below.
                    Me.log.Rows.Add()
                    Me.log.Rows(Me.log.Rows.Count - 1).Cells(0).Value = Me.listaImagenes.Images(0)
                    Me.log.Rows(Me.log.Rows.Count - 1).Cells(2).Value = "Importando FOLIO " & .Item("facturaOriginal").ToString() & "Tiempo: " & DateTime.Now().Millisecond

                    ' The label shows the invoice number against the total count, e.g. "Folio:
                    ' 1234 de 50", not the position in the loop.
                    LabelX12Operacion.Text = "Importando Importando Folio: " & .Item("facturaOriginal").ToString & " de " & dtbFoliosVIejo.Rows.Count


                    _strMensajeDeError = conexionBDNuevo.mensaje_de_error

                    ' The outcome is read from mensaje_de_error after the transaction.
                    ' _totalImportados_OF_FOLIO grows only when it is empty.
                    If Not _strMensajeDeError = "" Then
                        Me.log.Rows.Add()
                        Me.log.Rows(Me.log.Rows.Count - 1).Cells(0).Value = Me.listaImagenes.Images(1)
                        Me.log.Rows(Me.log.Rows.Count - 1).Cells(2).Value = "Hubo un Error al agregar el Folio: '" & .Item("facturaOriginal").ToString & "' El error Fue: " & _strMensajeDeError
                        Me.log.Rows(Me.log.Rows.Count - 1).Cells(3).Value = 1
                        Me.log.Rows(Me.log.Rows.Count - 1).Cells(4).Value = DateTime.Now.Date & " " & DateTime.Now.Hour.ToString("00") & ":" & DateTime.Now.Minute.ToString("00") & ":" & DateTime.Now.Second.ToString("00") & ":" & DateTime.Now.Millisecond.ToString("000")
                    Else
                        Me.log.Rows(Me.log.Rows.Count - 1).Cells(3).Value = 0
                        Me.log.Rows(Me.log.Rows.Count - 1).Cells(4).Value = DateTime.Now.Date & " " & DateTime.Now.Hour.ToString("00") & ":" & DateTime.Now.Minute.ToString("00") & ":" & DateTime.Now.Second.ToString("00") & ":" & DateTime.Now.Millisecond.ToString("000")
                        _totalImportados_OF_FOLIO += 1
                    End If

                End With
                Catch ex As Exception
                    MessageBoxes.Show(ex.Message)
                End Try

                ' This sits outside the inner Try, so it also runs after an exception. Each
                ' invoice then starts with an empty list and never resends the statements of the
                ' previous one.
                instrucciones.Clear()
                ' The zero-based index is used, so with 10 invoices the bar ends at 9 against a
                ' Maximum of 10.
                ProgressBarX1.Value = i


            Next
        Catch ex As Exception
            MessageBoxes.Show(ex.Message)
        End Try


        conexionBDNuevo.Dispose()
        conexionBDViejo.Dispose()
        dtbFoliosVIejo.Dispose()
        dtbFoliosDetalleViejo.Dispose()
        instrucciones = Nothing
        sentencia = Nothing

        ' A collection is forced after the connections, tables and statement list are released.
        GC.Collect()

    End Sub

    ''' <summary>
    ''' Seeds the new database with a generic bank, department and employee, then fills its unit,
    ''' payment-condition, currency and payment-method catalogs from the distinct values in the old
    ''' database. It ends by calling CargarTablasTemporales.
    ''' </summary>
    Public Sub importaMetodo()


        Dim conexionBDViejo As clsConectorBD.clsConectorBD
        Dim conexionBDNuevo As clsConectorBD.clsConectorBD

        conexionBDViejo = New clsConectorBD.clsConectorBD(Me.RutaAnterior, My.MySettings.Default.TipoConexion)
        conexionBDNuevo = New clsConectorBD.clsConectorBD(Me.NuevaRuta, My.MySettings.Default.TipoConexion)


        Dim sentencia As String
        Dim sentenciaUnidadMea As String

        Dim sentenciaCondPago As String
        Dim sentenciaMetodoPago As String
        Dim sentenciaMoneda As String
        Dim sentenciaNoIdentificador As String
        Dim sentenciaTipoPersona As String

        sentenciaUnidadMea = "SELECT DISTINCT P1_UM AS Unidad FROM PRODUCTOS ;"
        sentenciaCondPago = "SELECT DISTINCT condicionesDePago FROM OF_FOLIO;"
        sentenciaMetodoPago = "SELECT DISTINCT metodoDePago FROM OF_FOLIO;"
        sentenciaMoneda = "SELECT DISTINCT Moneda From OF_FOLIO;"
        sentenciaNoIdentificador = "SELECT DISTINCT noIdentificacion From OF_FOLIODETALLE;"
        sentenciaTipoPersona = "SELECT DISTINCT C1_PERS FROM CLIENTES"

        ' Errors here are only stored in _strMensajeDeError, which each later statement
        ' overwrites. After the method, only the result of the last statement remains.
        sentencia = "INSERT INTO cat_bancos(ban_codigo,ban_nombre,ban_descripcion,ban_estatus) VALUES('GEN','GENERICO','GENERICO',1)"
        conexionBDNuevo.ejecuta_sentencia(sentencia)
        _strMensajeDeError = conexionBDNuevo.mensaje_de_error

        ' The distinct lists are kept in fields and disposed later in this method, after their
        ' loops have run.
        _dtbunidadMedida = conexionBDViejo.consultar_tabla(sentenciaUnidadMea)
        _dtbcondicionesPago = conexionBDViejo.consultar_tabla(sentenciaCondPago)
        _dtbmetodoPago = conexionBDViejo.consultar_tabla(sentenciaMetodoPago)
        _dtbmoneda = conexionBDViejo.consultar_tabla(sentenciaMoneda)
        _dtbnoIdentificador = conexionBDViejo.consultar_tabla(sentenciaNoIdentificador)
        _dtbTipoPersona = conexionBDViejo.consultar_tabla(sentenciaTipoPersona)

        sentencia = "INSERT INTO cat_departamentos(dep_descripcion,dep_estatus) VALUES('GENERICO',0)"
        conexionBDNuevo.ejecuta_sentencia(sentencia)
        _strMensajeDeError = conexionBDNuevo.mensaje_de_error

        ' 0001 is unquoted, so it is the number 1. The row refers to clienteID 1 and
        ' departamentoID 1.
        sentencia = "INSERT INTO cat_empleados(empl_clienteID,empl_numero,empl_numeross,empl_departamentoID) VALUES(1,0001,0001,1)"
        conexionBDNuevo.ejecuta_sentencia(sentencia)
        _strMensajeDeError = conexionBDNuevo.mensaje_de_error


        For I As Integer = 0 To _dtbunidadMedida.Rows.Count - 1
            sentencia = "INSERT INTO cat_unidadmedida(um_descripcion) VALUES('" & TextoSQL(_dtbunidadMedida.Rows(I)("Unidad").ToString()) & "')"
            conexionBDNuevo.ejecuta_sentencia(sentencia)
            _strMensajeDeError = conexionBDNuevo.mensaje_de_error
        Next

        ' The code is the row's position in the distinct result plus one. For the values "" and
        ' "A" this gives ('1',' ') and ('2','A'); an empty condition is stored as a single space.
        For I As Integer = 0 To _dtbcondicionesPago.Rows.Count - 1
            If _dtbcondicionesPago.Rows(I).Item("condicionesDePago").ToString = "" Then
                sentencia = "INSERT INTO cat_condicionespago(cond_codigo,cond_descripcion) Values('" & (I + 1) & "',' '); "
                conexionBDNuevo.ejecuta_sentencia(sentencia)
                _strMensajeDeError = conexionBDNuevo.mensaje_de_error
            Else
                sentencia = "INSERT INTO cat_condicionespago(cond_codigo,cond_descripcion) Values('" & (I + 1) & "','" & TextoSQL(_dtbcondicionesPago.Rows(I).Item("condicionesDePago").ToString()) & "'); "
                conexionBDNuevo.ejecuta_sentencia(sentencia)
                _strMensajeDeError = conexionBDNuevo.mensaje_de_error
            End If

        Next

        For I As Integer = 0 To _dtbmoneda.Rows.Count - 1
            sentencia = "INSERT INTO cat_monedas(mon_descripcion) VALUES('" & TextoSQL(_dtbmoneda.Rows(I)("Moneda").ToString()) & "'); "
            conexionBDNuevo.ejecuta_sentencia(sentencia)
            _strMensajeDeError = conexionBDNuevo.mensaje_de_error
        Next

        For I As Integer = 0 To _dtbmetodoPago.Rows.Count - 1
            sentencia = "INSERT INTO cat_metodopago(met_descripcion) VALUES('" & TextoSQL(_dtbmetodoPago.Rows(I)("metodoDePago").ToString()) & "'); "
            conexionBDNuevo.ejecuta_sentencia(sentencia)
            _strMensajeDeError = conexionBDNuevo.mensaje_de_error
        Next


        ' The field references stay set to the disposed tables after this point.
        _dtbcondicionesPago.Dispose()
        _dtbmetodoPago.Dispose()
        _dtbmoneda.Dispose()
        _dtbnoIdentificador.Dispose()
        _dtbTipoPersona.Dispose()
        _dtbunidadMedida.Dispose()

        ' Called after the catalogs are inserted and while both connections are still open.
        CargarTablasTemporales()
        conexionBDNuevo.Dispose()
        conexionBDViejo.Dispose()

        GC.Collect()

    End Sub

#End Region

End Class
End Namespace
