' Handles the product and employee sections of the main form, working against the dgvProductos and
' dgvEmpleados grids. Products can be blocked or unblocked, exported to a copy of an Excel
' template, or imported from a workbook's PRODUCTOS sheet. Export and import talk to the workbook
' through the ACE OLE DB provider, while the database is reached through clsConectorBD and
' clsProductos. Blocked rows are tinted while the grid paints them. Employee search rebuilds the
' grid from the checked filters and then tries to restore the previous selection and scroll
' offset, and editing opens EmpleadoNuevoControl in a modal side panel.
Imports DevComponents.DotNetBar
Imports System.Data.OleDb
Imports System.IO
Imports DevComponents.AdvTree
Imports System.Data
Imports System.Configuration.ConfigurationSettings
Imports CrystalDecisions.CrystalReports.Engine

Namespace MetroBill
Partial Public Class frmPrincipal
    Inherits DevComponents.DotNetBar.Metro.MetroAppForm

    'Variables para nuevo empleado

#Region "Control Productos"

    ''' <summary>
    ''' Confirms and then toggles the blocked state of the first selected product, using the grid's
    ''' BORRA column to choose the prompt text. The guard on RowCount and the button's Enabled flag
    ''' keeps the handler from running on an empty grid or when the user lacks permission.
    ''' </summary>
    Private Sub bloquearProducto() Handles bbProductoBloquear.Click

        'Bloquear o desbloquear productos
        Dim mensaje As String
        If dgvProductos.RowCount > 0 And bbProductoBloquear.Enabled Then

            ' Only the first selected row is used, even when several rows are selected.
            Dim fila As DataGridViewRow = dgvProductos.SelectedRows(0)
            mensaje = ""
            If Not CBool(fila.Cells("BORRA").Value) Then

                mensaje = "¿Desea bloquear este producto?"
            Else

                mensaje = "¿Desea desbloquear este producto?"
            End If
            If MessageBoxes.Show(mensaje, "Confirme acción",
                                 MessageBoxButtons.OKCancel,
                                 MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then

                Dim clase As New clsProductos

                ' Success and the unblock case are told apart only by clase.mensajeDeError: an
                ' empty string is treated as a block, the exact text "Producto desbloqueado" as an
                ' unblock, and any other text as an error.
                clase.eliminar_producto(fila.Cells("CODPROD").Value.ToString)

                If clase.mensajeDeError = "" Then

                    ' The cell is marked right away so the Bisque tint from
                    ' dgvProductos_CellFormatting shows before the grid is reloaded.
                    fila.Cells("BORRA").Value = True
                    dgvProductos.Refresh()
                    ToastNotification.Show(Me,
                                           "Producto bloqueado" & vbCrLf & _
                                           "Se ha bloqueado el producto con éxito",
                                           My.Resources.Aceptar32,
                                           3000,
                                           eToastGlowColor.Green,
                                           eToastPosition.MiddleCenter)
                ElseIf clase.mensajeDeError = "Producto desbloqueado" Then

                    ToastNotification.Show(Me,
                                           "Producto desbloqueado" & vbCrLf & _
                                           "Se ha desbloqueado el producto con éxito",
                                           My.Resources.Aceptar32,
                                           3000,
                                           eToastGlowColor.Green,
                                           eToastPosition.MiddleCenter)
                Else
                    MessageBoxes.Show(clase.mensajeDeError, "Error",
                                      MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                ' The product list is reloaded after every confirmed action, whatever the outcome,
                ' so the grid reflects the database state.
                Me.buscarProductos()

            End If
            fila = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Builds an optional SQL filter from the selected rows, copies the Excel template to the
    ''' chosen path, and inserts each product row into the copy's PRODUCTOS sheet through OLE DB.
    ''' </summary>
    Private Sub bbProductosExportarExcel_Click(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.ClickEventArgs) Handles bbProductosExportarExcel.Click

        ' TipoVersion 1 stops the export before any dialog opens.
        If My.Settings.TipoVersion = 1 Then
            MessageBoxes.Show("Lo sentimos, la exportación de productos no está disponible para versión gratuita.", _
                              "Opción no disponible en versión gratuita",
                              MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        'Exportar productos a Excel
        Dim exportar As Boolean = False
        Dim lista As String = ""
        ' An empty grid exits without a prompt. Only a multi-row selection narrows the export. A
        ' single selected row or no selection leaves lista empty, so every product is exported.
        If Me.dgvProductos.Rows.Count > 0 Then
            If Me.dgvProductos.SelectedRows.Count > 0 Then
                If Me.dgvProductos.SelectedRows.Count > 1 Then
                    'Existen varios rows selecionados
                    If MessageBoxes.Show("¿Desea exportar los productos seleccionados a un archivo de Excel?", _
                                         "Exportar productos",
                                         MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                                         MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                        exportar = True

                        Dim primeraConsulta As Boolean = True
                        'Es por selección, hay que armar la consulta
                        For Each fila As DataGridViewRow In Me.dgvProductos.SelectedRows
                            If primeraConsulta Then
                                'Primer producto a agregar
                                lista = "AND (" & "prod_codigo" & "= '" & fila.Cells("CODPROD").Value.ToString.Replace("'", "''") & "'"
                                primeraConsulta = False
                            Else
                                lista = lista & " OR " & "prod_codigo" & "= '" & fila.Cells("CODPROD").Value.ToString.Replace("'", "''") & "'"
                            End If
                        Next
                        ' Closes the parenthesis opened by the first code so the OR chain stays
                        ' grouped after the join conditions in the WHERE clause.
                        lista = lista & ")"
                    End If
                Else
                    'Es un solo row seleccionado
                    If MessageBoxes.Show("¿Desea exportar todos sus productos a un archivo de Excel?", _
                                         "Exportar productos", _
                                         MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                                         MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                        exportar = True
                    End If
                End If
            Else
                'No hay nada selecionado, todos los productos
                If MessageBoxes.Show("¿Desea exportar todos sus productos a un archivo de Excel?", _
                                     "Exportar productos", _
                                     MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                                     MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                    exportar = True
                End If
            End If
        Else
            Exit Sub
        End If

        If exportar Then
            ' The template must exist under the application folder. It supplies the PRODUCTOS
            ' sheet whose header row names the columns that the INSERT below targets.
            Dim plantilla As String = Application.StartupPath & "\plantillas\plantillaProductos.xlsx"
            Using dialogo As New SaveFileDialog

                dialogo.Filter = "Excel|*.xlsx"
                dialogo.Title = "Guardar archivo"
                dialogo.FileName = "PRODUCTOS"
                If dialogo.ShowDialog = Windows.Forms.DialogResult.OK Then

                    'Se Elegio el archivo para guardar
                    Dim Archivo As Boolean = False
                    Dim ruta As String = dialogo.FileName
                    Try
                        ' The existing file is deleted first because File.Copy without the
                        ' overwrite flag throws when the destination exists.
                        If File.Exists(ruta) Then
                            File.Delete(ruta)
                            File.Copy(plantilla, ruta)
                        Else
                            File.Copy(plantilla, ruta)

                        End If
                    Catch exc As Exception
                        ' A missing template or a locked destination file ends the export here,
                        ' before any data is read.
                        MessageBoxes.Show("Error al buscar la plantilla de exportación: " & exc.Message, _
                                          "Error al exportar a excel",
                                          MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End Try
                    Try

                        Dim dtDatos As DataTable = Nothing
                        Using conector As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
                            ' The catalog query joins product type and unit of measure through
                            ' implicit joins, and lista is appended after the join conditions, so
                            ' its leading AND fits.
                            dtDatos = conector.consultar_tabla("SELECT prod_codigo, prod_descripcion, tpp_descripcion, um_descripcion, prod_codigobarras, prod_costo, prod_utilidad, prod_precio, prod_cuentapredial, prod_rutaimagen" & _
                                                               " FROM cat_productos, cat_tipoproductos, cat_unidadmedida" & _
                                                               " WHERE tpp_ID=prod_tipoID AND um_ID=prod_unidadID " & _
                            lista)
                        End Using


                        Dim strql As String = ""
                        ' The workbook is treated as a database table: [PRODUCTOS$] is the sheet,
                        ' and the column list must match the template's header cells.
                        strql = "INSERT INTO [PRODUCTOS$](CODIGO,DESCRIPCION,TIPO_PRODUCTO,UNIDAD_MEDIDA,CODIGO_DE_BARRAS,COSTO,UTILIDAD,PRECIO,CUENTA_PREDIAL, ARCHIVO_IMAGEN)" & _
                        "VALUES(@CODIGO,@DESCRIPCION,@TIPO_PRODUCTO,@UNIDAD_MEDIDA,@CODIGO_DE_BARRAS,@COSTO,@UTILIDAD,@PRECIO,@CUENTA_PREDIAL, @ARCHIVO_IMAGEN)"

                        Dim conect As String
                        conect = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=""" & ruta & """;Extended Properties=Excel 12.0;"

                        Using conection As New System.Data.OleDb.OleDbConnection(conect)

                        ' One command is built per row with typed parameters. Cost, utility and
                        ' price go in as Double so Excel stores numbers, and any other value is
                        ' written as text.
                        For indice As Integer = 0 To dtDatos.Rows.Count - 1
                            ' Reopens the connection whenever it has been closed, both on the
                            ' first row and after each periodic close below.
                            If conection.State = ConnectionState.Closed Then : conection.Open() : End If
                            Dim cmd As New OleDbCommand(strql, conection)
                            cmd.Parameters.Add("@CODIGO", OleDbType.VarChar).Value = dtDatos.Rows(indice).Item(0).ToString()
                            cmd.Parameters.Add("@DESCRIPCION", OleDbType.VarChar).Value = dtDatos.Rows(indice).Item(1).ToString
                            cmd.Parameters.Add("@TIPO_PRODUCTO", OleDbType.VarChar).Value = dtDatos.Rows(indice).Item(2).ToString
                            cmd.Parameters.Add("@UNIDAD_MEDIDA", OleDbType.VarChar).Value = dtDatos.Rows(indice).Item(3).ToString
                            cmd.Parameters.Add("@CODIGO_DE_BARRAS", OleDbType.VarChar).Value = dtDatos.Rows(indice).Item(4).ToString
                            ' CType to Double throws on a DBNull cost, utility or price. That
                            ' exception is caught by the outer handler, which stops the export
                            ' partway through.
                            cmd.Parameters.Add("@COSTO", OleDbType.Double).Value = CType(dtDatos.Rows(indice).Item(5), Double)
                            cmd.Parameters.Add("@UTILIDAD", OleDbType.Double).Value = CType(dtDatos.Rows(indice).Item(6), Double)
                            cmd.Parameters.Add("@PRECIO", OleDbType.Double).Value = CType(dtDatos.Rows(indice).Item(7), Double)
                            cmd.Parameters.Add("@CUENTA_PREDIAL", OleDbType.VarChar).Value = dtDatos.Rows(indice).Item(8).ToString
                            cmd.Parameters.Add("@ARCHIVO_IMAGEN", OleDbType.VarChar).Value = dtDatos.Rows(indice).Item(9).ToString

                            cmd.ExecuteNonQuery()
                            cmd.Dispose()
                            ' Closes the connection after rows 255, 510, 765 and so on, skipping
                            ' row 0. The check at the top of the loop reopens it for the next row.
                            If indice Mod 255 = 0 And indice <> 0 Then
                                conection.Close()
                            End If

                        Next

                        conection.Close()
                        End Using

                    Catch ex As Exception
                        MessageBoxes.Show("Error al exportar el producto." & _
                                          vbCrLf & ex.Message, _
                                          "Error al exporta producto",
                                          MessageBoxButtons.OK,
                                          MessageBoxIcon.Warning)
                        ' The provider name in the exception text is used to detect that the ACE
                        ' OLE DB component is missing on this machine.
                        If ex.Message.Contains("ACE.OLEDB.12") Then

                            If MessageBoxes.Show("Esta computadora necesita un componente para conectividad " & _
                                                 "ACE Oledb 12 de Microsoft para realizar esta operación." & vbCrLf & _
                                                 "¿Desea descargarlo desde la página oficial de Microsoft?", _
                                                 "Error al importar",
                                                 MessageBoxButtons.YesNo,
                                                 MessageBoxIcon.Error) = Windows.Forms.DialogResult.Yes Then

                                ' Setting the address as FileName and starting the process hands
                                ' it to the system's default handler, normally the web browser.
                                Using mProceso As New Diagnostics.Process
                                    With mProceso
                                        .StartInfo.FileName = "https://www.microsoft.com/en-us/download/confirmation.aspx?id=23734"
                                        .Start()
                                    End With
                                End Using

                            End If
                        End If
                        Exit Sub
                    End Try
                    ' This message is reached only when both the template copy and all inserts
                    ' finished without an exception.
                    MessageBoxes.Show("Exportación de productos finalizada", _
                                      "Datos exportados con éxito")
                End If
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Reads every row of the chosen workbook's PRODUCTOS sheet into a DataTable, maps type and
    ''' unit descriptions to database IDs, and saves each product through clsProductos. Rows that
    ''' fail are collected and shown in a results dialog.
    ''' </summary>
    Private Sub bbProductosImportarExcel_Click(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.ClickEventArgs) Handles bbProductosImportarExcel.Click

        If My.Settings.TipoVersion = 1 Then
            MessageBoxes.Show("Lo sentimos, la importación de productos no está disponible para versión gratuita.", _
                              "Opción no disponible en versión gratuita",
                              MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        'Importar productos - excel
        If MessageBoxes.Show("¿Desea importar productos a su sistema desde un archivo de Excel?", _
                             "Importar productos", MessageBoxButtons.YesNo,
                             MessageBoxIcon.Question,
                             MessageBoxDefaultButton.Button2) <> Windows.Forms.DialogResult.Yes Then
            Exit Sub
        End If
        Using dialogo As New OpenFileDialog
            dialogo.Filter = "Excel|*.xlsx"
            dialogo.Title = "Abrir plantilla de excel"
            dialogo.RestoreDirectory = True

            If dialogo.ShowDialog = Windows.Forms.DialogResult.OK Then

                ' The progress form is created with a range of 100, matching the percentage that
                ' the loop below reports.
                Dim ofrmProgreso As New frmProgreso(StyleManager.MetroColorGeneratorParameters.BaseColor, 100)
                ofrmProgreso.Actualizar(0, "...")
                ofrmProgreso.Show()

                'Obtener datos desde una plantilla
                '.xlsx
                Dim consulta = "SELECT * " & _
                               "FROM [PRODUCTOS$]"
                Dim listErr As New List(Of String)
                Dim dtDatos As New DataTable
                Dim porcentaje As Double = 0
                Dim com As New OleDbCommand
                Dim fila As DataRow
                Try
                    Dim condos As String
                    condos = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=""" & dialogo.FileName & """;Extended Properties=Excel 12.0;"

                    Using conection As New System.Data.OleDb.OleDbConnection(condos)

                    ' SELECT * takes the sheet's header row as column names, and DataTable.Load
                    ' copies all rows before the connection closes.
                    com = New OleDb.OleDbCommand(consulta, conection)
                    conection.Open()
                    Using dataReader As OleDbDataReader = com.ExecuteReader()

                    dtDatos.Load(dataReader)
                    End Using
                    com.Dispose()
                    conection.Close()
                    End Using

                Catch exc As Exception
                    ' Any failure to open or read the workbook, such as a missing PRODUCTOS sheet
                    ' or a missing provider, lands here. The progress form is closed before the
                    ' handler leaves.
                    MessageBoxes.Show("Archivo de excel desconocido." & vbCrLf & _
                                      " Necesita cargar una plantilla de excel con el formato correcto." & vbCrLf & _
                                      exc.Message,
                                      "Archivo de excel no válido",
                                      MessageBoxButtons.OK, MessageBoxIcon.Error)
                    com.Dispose()
                    ofrmProgreso.Cerrar()
                    Exit Sub
                End Try
                ' The user sees the row count before anything is written and can still cancel at
                ' this point.
                If MessageBoxes.Show("Se han encontrado " & dtDatos.Rows.Count.ToString & " productos en este archivo." & vbCrLf & _
                                    "¿Desea importar a su base de datos los productos encontrados?", _
                                    "Importar productos", MessageBoxButtons.YesNo,
                                    MessageBoxIcon.Question,
                                    MessageBoxDefaultButton.Button2) <> Windows.Forms.DialogResult.Yes Then
                    ofrmProgreso.Cerrar()
                    Exit Sub
                End If
                Dim dtTipoProducto As DataTable
                Dim dtUnidadMedida As DataTable
                ' Both lookup tables are loaded once before the loop so each row is matched in
                ' memory instead of querying the database.
                Using conector As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
                    dtTipoProducto = conector.consultar_tabla("SELECT * FROM cat_tipoproductos")
                    dtUnidadMedida = conector.consultar_tabla("SELECT * FROM cat_unidadmedida")
                End Using

                ' These variables live outside the loop, so their values carry from one row to the
                ' next. Each row overwrites them as its columns are read.
                Dim codprod As String = "1"
                Dim descripcion As String = "1"
                Dim taproducto As String = "1"
                Dim unmedida As String = "1"
                Dim basql As String = "1"
                Dim costo As String = "1"
                Dim prc As String = "1"
                Dim prdct As String = "1"
                Dim Utildad As String = "1"
                Dim crtPrd As String = "1"
                Dim rtIMG As String = "1"
                Dim devuelve As String = ""
                Dim cont As Integer = 0
                ' A single clsProductos instance serves every row, which is why its mensajeDeError
                ' is reset after each failure.
                Using mProducto As New clsProductos
                    For Each fila In dtDatos.Rows

                        ' Progress grows by 100 / row count each pass. With 4 rows it reports 25,
                        ' 50, 75 and 100.
                        porcentaje = porcentaje + ((100 / dtDatos.Rows.Count))
                        ofrmProgreso.Actualizar(CInt(porcentaje), CInt(porcentaje).ToString & "%")

                        Try
                            ' A missing column makes the DataRow indexer throw ArgumentException.
                            ' The catch below then logs the row with the code kept from the
                            ' earlier row.
                            If fila("CODIGO") IsNot Nothing Then : codprod = fila("CODIGO").ToString : End If
                            If fila("DESCRIPCION") IsNot Nothing Then : descripcion = fila("DESCRIPCION").ToString : End If
                            If fila("TIPO_PRODUCTO") IsNot Nothing Then : taproducto = fila("TIPO_PRODUCTO").ToString : End If
                            If fila("UNIDAD_MEDIDA") IsNot Nothing Then : unmedida = fila("UNIDAD_MEDIDA").ToString : End If
                            If fila("CODIGO_DE_BARRAS") IsNot Nothing Then : basql = fila("CODIGO_DE_BARRAS").ToString : End If
                            If fila("COSTO") IsNot Nothing Then : costo = fila("COSTO").ToString : End If
                            If fila("UTILIDAD") IsNot Nothing Then : Utildad = fila("UTILIDAD").ToString : End If
                            If fila("PRECIO") IsNot Nothing Then : prc = fila("PRECIO").ToString : End If
                            If fila("CUENTA_PREDIAL") IsNot Nothing Then : prdct = fila("CUENTA_PREDIAL").ToString : End If
                            If fila("ARCHIVO_IMAGEN") IsNot Nothing Then : rtIMG = fila("ARCHIVO_IMAGEN").ToString : End If

                            ' Matches the workbook's type description against tpp_descripcion and
                            ' swaps in the matching tpp_ID. Quotes are doubled for the DataTable
                            ' filter syntax.
                            Dim filasTipo As DataRow() = dtTipoProducto.Select("tpp_descripcion = '" & taproducto.Replace("'", "''") & "'")
                            devuelve = If(filasTipo.Length > 0, filasTipo(0)("tpp_ID").ToString, "")
                            ' An unknown or empty description falls back to ID "1", so the product
                            ' is still saved rather than rejected.
                            If devuelve <> "" Then
                                taproducto = devuelve
                            Else
                                'Seleccionar el primer tipo de producto
                                taproducto = "1"
                            End If

                            ' Same lookup for the unit of measure against um_descripcion,
                            ' replacing the text with um_ID.
                            Dim filasUnidad As DataRow() = dtUnidadMedida.Select("um_descripcion = '" & unmedida.Replace("'", "''") & "'")
                            devuelve = If(filasUnidad.Length > 0, filasUnidad(0)("um_ID").ToString, "")
                            ' An unmatched unit also falls back to "1".
                            If devuelve <> "" Then
                                unmedida = devuelve
                            Else
                                'Seleccionar el primer unidad de medida
                                unmedida = "1"
                            End If

                            ' Values are passed as strings in the order guardarDatos expects. The
                            ' cost, price and utility text comes straight from the sheet.
                            mProducto.guardarDatos(True, codprod, descripcion, taproducto, unmedida, rtIMG, costo, prc, basql, Utildad, "")
                            ' Only rows with no error message add to cont, so the final count
                            ' excludes failed rows.
                            If mProducto.mensajeDeError = "" Then
                                cont = cont + 1
                            Else
                                listErr.Add("Error al importar el producto con código (" & codprod & "):" & mProducto.mensajeDeError)
                                ' Clears the message so the next row's check starts empty.
                                mProducto.mensajeDeError = ""
                            End If

                        Catch ex As Exception
                            ' Exceptions raised while reading columns or saving are logged per
                            ' row, and the loop continues with the next product.
                            listErr.Add("Error al importar el producto con código (" & codprod & "):" & mProducto.mensajeDeError & ex.Message)
                        End Try

                    Next
                End Using

                ' The grid is refreshed before the results window opens so imported products are
                ' already visible.
                ofrmProgreso.Cerrar()
                Me.buscarProductos()
                Dim frmResultados As New frmImportacionResultados
                ' The success count is added as the last line of the list shown in the results
                ' window.
                listErr.Add("Se importaron (" & cont.ToString & ") productos.")
                frmResultados.mostrarResultados(listErr)
                frmResultados.ShowDialog()

            End If
        End Using
    End Sub

    ''' <summary>
    ''' Tints every cell of a blocked product Bisque. BORRA is read through an implicit Boolean
    ''' conversion of the cell value.
    ''' </summary>
    Private Sub dgvProductos_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvProductos.CellFormatting

        'Format bloqueado
        If dgvProductos.RowCount > 0 Then
            If dgvProductos.Rows(e.RowIndex).Cells("BORRA").Value Then
                e.CellStyle.BackColor = Color.Bisque
            End If
        End If
    End Sub

#End Region

#Region "Control Empleados"

    ''' <summary>
    ''' Parameterless wrapper that runs the same employee search as the button handlers.
    ''' </summary>
    Private Sub buscarEmpleados_Click()

        buscarEmpleados()

    End Sub

    ''' <summary>
    ''' Reloads the employee grid from the checked filters and then tries to keep the same employee
    ''' selected at the same distance from the top of the visible area.
    ''' </summary>
    Private Sub buscarEmpleados() Handles buscarEmpleadoButton.Click, bbEmpleadoBuscar.Click
        Dim Verificacion = True
        Dim clase As New clsEmpleados 'Clase empleados

        Dim IDCliente As String = "0"
        Dim Fila As Integer = 0
        Dim marcas As Integer = 0

        ' Remembers the selected employee's ID and row index, plus marcas, the gap between the
        ' current row and the first visible row. Example: current row 12 with row 8 at the top
        ' gives marcas 4.
        If dgvEmpleados.CurrentRow IsNot Nothing Then
            IDCliente = dgvEmpleados.SelectedRows(0).Cells("CLIENTEID").Value.ToString
            Fila = dgvEmpleados.SelectedRows(0).Index
            marcas = dgvEmpleados.CurrentRow.Index - dgvEmpleados.FirstDisplayedCell.RowIndex
            If marcas < 0 Then
                marcas = 0
            End If
        End If
        ' Filters whose checkbox is unchecked are sent as empty strings.
        Dim strNumero As String = If(chbNumeroEmpleado.Checked, txtNumeroEmpleado.Text, "")
        Dim strRFC As String = If(chbRFCEmpleado.Checked, txtRFCEmpleado.Text, "")
        Dim strNombre As String = If(chbNombreEmpleado.Checked, txtNombreEmpleado.Text, "")
        Dim strCURP As String = If(chbCURP.Checked, txtCURPEmpleado.Text, "")
        ' If the company filter is checked but no company is selected, SelectedValue.ToString
        ' throws, the exception is swallowed, and the search runs without EmpresaID.
        Try
            If chbEmpresaEmp.Checked Then

                clase.EmpresaID = cbxEmpresaEmp.SelectedValue.ToString
            End If
        Catch ex As Exception

        End Try


        dgvEmpleados.AutoGenerateColumns = False
        ' AutoGenerateColumns is turned off first so only the designer-defined columns, such as
        ' CLIENTEID and ColBloqEmp, are shown.
        dgvEmpleados.DataSource = clase.busqueda_empleado_catalogo(strNumero, strRFC, strNombre, strCURP)

        If clase.mensajeDeError <> "" Then
            MessageBoxes.Show("Hubo un error al realizar la busqueda" & vbCrLf & _
                          "Por favor contacte a soporte técnico" & vbCrLf & _
                          clase.mensajeDeError, "Error", _
                          MessageBoxButtons.OK, _
                          MessageBoxIcon.Error)
        End If




        If dgvEmpleados.RowCount > 0 Then
            ' Tag holds the permission for each button. Blocking also needs the company filter, so
            ' it is only enabled when chbEmpresaEmp is checked with a company selected.
            bbEmpleadoEditar.Enabled = CBool(bbEmpleadoEditar.Tag) And Verificacion
            ' Tag holds each button's permission flag. Blocking also needs the company filter to
            ' be active with a company chosen.
            bbEmpleadoBloquear.Enabled = CBool(bbEmpleadoBloquear.Tag) And Verificacion And chbEmpresaEmp.Checked And cbxEmpresaEmp.SelectedValue IsNot Nothing
        Else
            bbEmpleadoEditar.Enabled = False
            bbEmpleadoBloquear.Enabled = False
        End If


        If dgvEmpleados.Rows.Count > 0 And dgvEmpleados.Columns.Count > 0 Then

            ' When the remembered ID is found, its row is selected and scrolled so it keeps its
            ' old gap from the top. Example: with marcas 4, a match at row 20 puts row 16 first. A
            ' match at or above the gap scrolls to the top.
            For Each Dr As DataGridViewRow In dgvEmpleados.Rows

                If Dr.Cells("CLIENTEID").Value.ToString = IDCliente Then
                    dgvEmpleados.Rows(0).Selected = False
                    Dr.Selected = True

                    If Dr.Index > marcas Then
                        dgvEmpleados.FirstDisplayedScrollingRowIndex = Dr.Index - marcas
                    Else
                        dgvEmpleados.FirstDisplayedScrollingRowIndex = 0
                    End If
                    Exit For
                End If
            Next
            ' If no ID matched and row 0 kept the grid's default selection, the old row index is
            ' selected again when it still falls within the new row count.
            If dgvEmpleados.Rows(0).Selected And dgvEmpleados.Rows(0).Cells("CLIENTEID").Value.ToString <> IDCliente And Fila > 0 And Fila < dgvEmpleados.Rows.Count Then
                dgvEmpleados.Rows(Fila).Selected = True
                dgvEmpleados.FirstDisplayedScrollingRowIndex = Fila - marcas
            End If
        End If
        clase.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Opens the edit panel for the selected employee from a double-click or either edit button,
    ''' unless the employee's ColBloqEmp cell marks them as blocked.
    ''' </summary>
    Private Sub editarEmpleadoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvEmpleados.DoubleClick, editarEmpeadoButton.Click, bbEmpleadoEditar.Click

        'Editar empleado
        If bbEmpleadoEditar.Enabled And dgvEmpleados.SelectedRows.Count > 0 Then
            ' The edit button is disabled at once so repeated clicks or double-clicks cannot open
            ' a second panel while this one is being built.
            bbEmpleadoEditar.Enabled = False
            Dim fila As DataGridViewRow = dgvEmpleados.SelectedRows(0)
            If Not CBool(fila.Cells("ColBloqEmp").Value) Then

                ' Expects that no employee panel is open yet. The New command is disabled while
                ' editing.
                Debug.Assert(_EmpleadosControl Is Nothing)
                _Commands.EmpleadosCommands.New.Enabled = False
                _EmpleadosControl = New EmpleadoNuevoControl
                _EmpleadosControl.Commands = _Commands
                ' The control receives the command set and the selected employee's ID before
                ' LlenarDatos loads that employee's data into it.
                _EmpleadosControl.IDCliente = fila.Cells("CLIENTEID").Value.ToString

                _EmpleadosControl.LlenarDatos()

                ' The open control's name is recorded so RedimensionarControlActual and later
                ' steps know which panel to size.
                _controlActual = "_EmpleadosControl"
                RedimensionarControlActual()
                ' The panel slides in from the left, and the start control's slide-out button is
                ' hidden when the start control is not visible.
                ShowModalPanel(_EmpleadosControl, DevComponents.DotNetBar.Controls.eSlideSide.Left)
                If Not _StartControl.Visible Then _StartControl.SlideOutButtonVisible = False


                CambioDeEstilo(False)
            Else
                MessageBoxes.Show("No puede editar un empleado bloqueado", "Acción no disponible",
                                  MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' A blocked employee cannot be edited, so the button is enabled again after the
                ' warning.
                bbEmpleadoEditar.Enabled = True
            End If
            fila = Nothing
        End If

    End Sub

#End Region

End Class
End Namespace
