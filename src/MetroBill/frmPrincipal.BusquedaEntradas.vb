' Drives the main form's startup, the double-click actions on the invoice grid, and the search,
' coloring and PDF export of entradas. At load the company and printer combo boxes are filled
' while _estaLlenando is True, which makes the selection-change handlers skip their queries. Once
' the flag is cleared, series, clients, products and employees are loaded. Changing the entradas
' company runs TraeSeriesEnt, which fills the series list, keeps the company's payment, PDF and
' XML folders in form fields and then calls buscarentradasEnt to rebind the grid from a SQL query
' built from the filter controls. HabilitarBotonesentradas enables each toolbar button only when
' its Tag allows it and the grid has rows, and ExportarEnt writes one PDF per selected stamped
' entrada.
Imports System.Xml
Imports System.Web.Mail
Imports System.Web.Services
Imports System.IO

Namespace MetroBill
Partial Public Class frmPrincipal
    Inherits DevComponents.DotNetBar.Metro.MetroAppForm

    Private Sub dgvComprobantes_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvComprobantes.MouseDoubleClick

        ' A double-click on the "pago" column toggles the proof of payment. A double-click on any
        ' other column opens the selected invoice instead. Without a current cell or a selected
        ' row (an empty list) it does nothing.
        If dgvComprobantes.CurrentCell Is Nothing OrElse dgvComprobantes.SelectedRows.Count = 0 Then
            Return
        End If
        If dgvComprobantes.CurrentCell.OwningColumn.Name = "pago" Then 'Si se da clic en la columna de pago

            ' A DBNull payment cell is ignored.
            If Not IsDBNull(dgvComprobantes.Rows(dgvComprobantes.SelectedRows(0).Index).Cells("pago").Value) Then
                ' The DBNull case was excluded above, so CBool here only sees a real stored value
                ' for the payment flag.
                Dim pagado = CBool(dgvComprobantes.SelectedRows(0).Cells("pago").Value) 'Obtengo si esta seleccionado o no

                ' An unpaid row asks for a single PDF or image file and passes its path, together
                ' with the row's empresa, SERIE and FOLIO, to adjuntar_archivo_pago.
                If pagado = False Then 'Si no esta checkeado
                    ofdArchivoPago.RestoreDirectory = True
                    ofdArchivoPago.Title = "Seleccione el comprobante de pago del CFDI"
                    ofdArchivoPago.Multiselect = False
                    ofdArchivoPago.Filter = "Archivos PDF o Imagen (*.*)|*.pdf;*.jpg;*.bmp;*.png;*.tiff;*.gif"

                    If ofdArchivoPago.ShowDialog = Windows.Forms.DialogResult.OK Then
                        Dim resp As String
                        With dgvComprobantes.Rows(dgvComprobantes.SelectedRows(0).Index)
                            resp = adjuntar_archivo_pago(.Cells("empresa").Value.ToString(), .Cells("SERIE").Value.ToString(), .Cells("FOLIO").Value.ToString(), ofdArchivoPago.FileName)
                            ' adjuntar_archivo_pago reports success with an empty string; any
                            ' other text is its error and is appended to the error message below.
                            If resp = "" Then
                                ' Buscar_click runs before the confirmation, so the grid is
                                ' reloaded while the message is on screen.
                                Buscar_click()

                                MessageBoxes.Show("Archivo de pago adjuntado con éxito.", "Éxito", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Else
                                MessageBoxes.Show("Error al adjuntar el archivo de pago." & vbCrLf & resp, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                        End With
                    End If
                Else 'Ya esta PAGADO y lo queremos desmarcar porque nos equivocamos
                    Dim resp As String
                    With dgvComprobantes.Rows(dgvComprobantes.SelectedRows(0).Index)
                        ' For a row already marked as paid, the same call is made with an empty
                        ' file name in place of a path.
                        resp = adjuntar_archivo_pago(.Cells("empresa").Value.ToString(), .Cells("SERIE").Value.ToString(), .Cells("FOLIO").Value.ToString(), "")

                    End With


                    Buscar_click()

                End If

            End If
        Else

            If dgvComprobantes.SelectedRows(0).Index >= 0 Then

                Visualizar()

            End If

        End If

    End Sub

    ''' <summary>
    ''' Shows the full text of the selected company for 3000 ms at offset (5, 20) from the combo
    ''' box, with no reshow delay between hovers.
    ''' </summary>
    Private Sub cbxEmpresa_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxEmpresa.MouseHover
        ToolTip1.SetToolTip(cbxEmpresa, cbxEmpresa.Text)
        ToolTip1.ReshowDelay = 0
        ToolTip1.Show(cbxEmpresa.Text, cbxEmpresa, 5, 20, 3000)
    End Sub

    ''' <summary>
    ''' Startup sequence: fill the selectors, restore the saved printer, load the first company,
    ''' check the license and manifest, then load the lists that depend on the selected company.
    ''' </summary>
    Private Sub MAINFORM_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cEmpresa As New clsEmpresas
        Dim cfunciones As New clsFunciones

        ' While this is True, cbxSerie_SelectedIndexChanged, TraeSeriesEnt and buscarentradasEnt
        ' return without querying, so filling the combo boxes fires no searches.
        _estaLlenando = True

        'Cargamos todas las empresas
        cEmpresa.colocar_empresas(cbxEmpresa)
        cEmpresa.colocar_empresas(cbxEmpresaEnt)
        cEmpresa.colocar_empresas(cbxEmpresaCli)
        cEmpresa.colocar_empresas(cbxEmpresaEmp)

        'Llenamos el combobox de la lista de impresoras
        cfunciones.colocar_impresoras(cbxImpresora)
        cfunciones.colocar_impresoras(cbxImpresoraEnt)
        Dim impresoraActual As String
        impresoraActual = clsConfiguracion.LeerVariable("IMPRESORA")

        ' Spaces are removed from each listed printer name before comparing it with the stored
        ' setting, so an item "Printer 1" matches a stored "Printer1".
        For Each item As String In cbxImpresora.Items
            If item.Replace(" ", "") = impresoraActual Then
                cbxImpresora.SelectedItem = item 'definimos que esa es la impresora seleccionada por el usuario..
            End If
        Next
        For Each item As String In cbxImpresoraEnt.Items
            If item.Replace(" ", "") = impresoraActual Then
                cbxImpresoraEnt.SelectedItem = item 'definimos que esa es la impresora seleccionada por el usuario..
            End If
        Next

        'obtenemos los datos de la primera que se carga 
        cEmpresa.obtener_datos(cbxEmpresa.SelectedValue.ToString())

        Me.Text = My.Settings.NombreProducto & " - " & My.Application.Info.Version.ToString() & ". Bienvenido " & My.Settings.nombreEmisor & ". RFC: " & My.Settings.RFCEmisor

        cEmpresa.cumple_condiciones(cEmpresa.ID, False)
        ' The start screen is shown when cumple_condiciones leaves an error message, or when
        ' TipoDesarrollo is below 4 and there is no Licencia.lic file in the working directory.
        If cEmpresa.mensajeDeError <> "" Or (File.Exists("Licencia.lic") = False And My.Settings.TipoDesarrollo < 4) Then
            'Mostramos el formulario de  recibir la licencia puesto que la licencia que tenemos no es valida
            _StartControl.pantalla_de_inicio()

        Else

            ' The manifest warning is only checked when the license condition above passed.
            If cEmpresa.verificarManifiestoSinFirmar(cEmpresa.ID, False) Then
                'Mostramos una alerta junto con la ventana de inicio
                Dim _tdi As DevComponents.DotNetBar.TaskDialogInfo = New DevComponents.DotNetBar.TaskDialogInfo()
                With _tdi
                    .TopMost = True
                    .TaskDialogIcon = DevComponents.DotNetBar.eTaskDialogIcon.ShieldQuestion
                    ' The two button flags are added together so that the dialog shows both Yes
                    ' and No.
                    .DialogButtons = DevComponents.DotNetBar.eTaskDialogButton.Yes + DevComponents.DotNetBar.eTaskDialogButton.No
                    .CheckBoxCommand = New DevComponents.DotNetBar.Command()
                    .CheckBoxCommand.Checked = False
                    .CheckBoxCommand.Text = "Consultar más información sobre como firmar el manifiesto."
                    .CheckBoxCommand.Visible = True
                    .CheckBoxCommand.ImageSmall = My.Resources.file
                    .Title = "Aviso del sistema para firmar manifiesto"
                    .Header = "Estimado cliente y amigo:"
                    .Text = "Le informamos que de acuerdo a la Regla  I.2.7.2.7 de la RMF 2014, el SAT establece la obligación al contribuyente de proporcionar por escrito al proveedor de certificación de CFDI, su manifestación de conocimiento y autorización para que este último entregue al SAT, copia de los comprobantes que les haya certificado." & vbCrLf & vbCrLf & _
                    "Por lo que se requiere que se firme con la FIEL el manifiesto a la brevedad, de lo contrario el Proveedor Autorizado de Certificación (PAC) no podrá timbrar sus comprobantes, ya que es obligatorio cumplir con esta disposición del SAT." & vbCrLf & vbCrLf & _
                    "¿Desea firmar el manifiesto ahora?" & vbCrLf & _
                    " "
                    Dim resdlg = DevComponents.DotNetBar.TaskDialog.Show(_tdi)
                    ' If the box is ticked, the help page is opened by starting a process whose
                    ' file name is the address, which hands it to the system's default handler.
                    If .CheckBoxCommand.Checked Then Using mi_navegador As New Process : mi_navegador.StartInfo.FileName = "https://helpdesk.example/hc/es/articles/202991950" : mi_navegador.Start() : End Using

                    ' Only a Yes answer leads to the start screen; No just continues loading.
                    If resdlg = DevComponents.DotNetBar.eTaskDialogResult.Yes Then
                        _StartControl.pantalla_de_inicio()
                    End If

                End With
            End If

        End If

        ' The flag is cleared before TraeSeries and the list searches, otherwise those loads would
        ' be skipped like the handlers above.
        _estaLlenando = False
        TraeSeries(False)
        buscarClientes()
        buscarProductos()
        buscarEmpleados()
        arreglaAspecto()

        'destruimos y liberamos
        cfunciones.Dispose()
        cEmpresa.Dispose()
        ' The helpers are disposed and a collection is forced before CambioDeEstilo applies the
        ' style.
        GC.Collect()

        CambioDeEstilo(True)
    End Sub

    ''' <summary>
    ''' Fills the e-mail autocomplete lists from the saved mails, newest last in settings but first
    ''' in the list.
    ''' </summary>
    Private Sub cargarCorreosActuales()
        If My.Settings.CurrentMails Is Nothing = False Then 'Revisamos que no este vacio
            ' Equal counts are taken as already loaded, so repeated calls do not rebuild the list.
            If txtCorreo.AutoCompleteCustomSource.Count <> My.Settings.CurrentMails.Count Then  'Revisamos que no este integrado previamente
                Dim mails As New AutoCompleteStringCollection()
                ' Walks the saved mails backwards: for three stored mails A, B, C the index runs
                ' 3, 2, 1 and adds C, B, A.
                For index = My.Settings.CurrentMails.Count To 1 Step -1

                    mails.Add(My.Settings.CurrentMails.Item(index - 1))
                Next

                ' Both text boxes get the same collection object, so they offer identical
                ' suggestions.
                txtCorreo.AutoCompleteCustomSource = mails
                txtCorreoEnt.AutoCompleteCustomSource = mails
            End If
        End If
    End Sub

    ''' <summary>
    ''' A TipoDesarrollo of 4 or more shows the company create and delete buttons and the RFC
    ''' column; any lower value hides all three.
    ''' </summary>
    Private Sub arreglaAspecto()
        'Primero revisamos si tiene derechos el usuario, si el tipo de desarrollo es cliente, entonces si tiene derecho para activar o desactivar la funcionalidad
        If My.Settings.TipoDesarrollo >= 4 Then
            bbEmpresaNueva.Visible = True
            bbEmpresaEliminar.Visible = True

            dgvEmpresa.Columns("rfcEmpresa").Visible = True
        Else
            bbEmpresaNueva.Visible = False
            bbEmpresaEliminar.Visible = False
            dgvEmpresa.Columns("rfcEmpresa").Visible = False
        End If

    End Sub

    Private Sub arregla_colores_controles()
        'colores para las separaciones
        Line1.ForeColor = Color.DarkGray
        Line2.ForeColor = Color.DarkGray
        ' These three label colors are the same ones dgvComprobantes_CellFormatting paints rows
        ' with: light green for stamped, LemonChiffon for unstamped and Bisque for inactive.
        lbl1.BackColor = Color.FromArgb(255, 215, 255, 220)
        lbl2.BackColor = Color.LemonChiffon
        lbl3.BackColor = Color.Bisque

        lblFolios1.BackColor = DevComponents.DotNetBar.StyleManager.MetroColorGeneratorParameters.BaseColor
        lblFolios1.ForeColor = Color.White

        ' The label sits 5 px left of the progress bar; adding metroStatusBar1's Y to the bar's Y
        ' places it in form coordinates, 2 px lower.
        lblFolios1.Location = New Point((pgbFolios.Location.X - lblFolios1.Width) - 5, pgbFolios.Location.Y + metroStatusBar1.Location.Y + 2)

        lblFoliosResumen1.BackColor = DevComponents.DotNetBar.StyleManager.MetroColorGeneratorParameters.BaseColor
        lblFoliosResumen1.ForeColor = Color.White

        ' The summary label mirrors the one above on the right side, 5 px past the end of the
        ' progress bar.
        lblFoliosResumen1.Location = New Point(pgbFolios.Location.X + pgbFolios.Width + 5, (pgbFolios.Location.Y + metroStatusBar1.Location.Y + 2))

        'Este es el color para los controles que se deban de ver con color de fondo
        pgbFolios.BackColor = DevComponents.DotNetBar.StyleManager.MetroColorGeneratorParameters.BaseColor

        ' lbl4 takes the grid's selection color so that it matches selected rows.
        lbl4.BackColor = dgvComprobantes.DefaultCellStyle.SelectionBackColor

        lblRegresar.BackColor = DevComponents.DotNetBar.StyleManager.MetroColorGeneratorParameters.BaseColor
        lblRegresar.ForeColor = Color.White

        Dim dpiX As Single
        Using g As System.Drawing.Graphics = Me.CreateGraphics()
            dpiX = g.DpiX
        End Using
        ' On any display not at 96 DPI the label gets a fixed 10 pt bold font of its own family.
        If dpiX <> 96 Then
            Dim _FuenteGr As Font = New Font(lblRegresar.Font.FontFamily, 10, FontStyle.Bold)
            lblRegresar.Font = _FuenteGr
        End If


    End Sub

    ''' <summary>
    ''' Colors every cell of a row from its ESTATUS, XML and UUID values; active rows whose XML
    ''' value is not "1" keep the default color.
    ''' </summary>
    Private Sub dgvComprobantes_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvComprobantes.CellFormatting
        If CType(dgvComprobantes.Rows(e.RowIndex).Cells("ESTATUS").Value(), Boolean) Then
            'Si esta activo
            If dgvComprobantes.Columns.Contains("XML") Then
                ' The check only runs when the grid has an XML column; if it does not, active rows
                ' are left uncolored.
                If dgvComprobantes.Rows(e.RowIndex).Cells("XML").Value.ToString() = "1" Then
                    'Y si no esta timbrado
                    If dgvComprobantes.Rows(e.RowIndex).Cells("UUID").Value.ToString() = "" Then
                        e.CellStyle.BackColor = Color.LemonChiffon
                    Else
                        e.CellStyle.BackColor = Color.FromArgb(255, 215, 255, 220)
                    End If
                End If

            End If

        Else
            'Si no esta activo
            e.CellStyle.BackColor = Color.Bisque

        End If


    End Sub

    Private Sub cbxSerie_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbxSerie.SelectedIndexChanged
        ' A search only runs for a real selection (index above -1) and not while the form is
        ' filling its controls.
        If cbxSerie.SelectedIndex > -1 And _estaLlenando = False Then buscarFacturas(True)
    End Sub

    Private Sub chbRango_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chbRango.CheckedChanged
        ' Unchecking the range disables the end date and resets it to the current date and time.
        If chbRango.Checked Then
            dtpFechaFin.Enabled = True
        Else
            dtpFechaFin.Enabled = False
            dtpFechaFin.Value = Now()

        End If
    End Sub

    'Entradas
    Private Sub TraeSeriesEnt(ByVal mostrarMensajes As Boolean)

        ' Needs a selected company value, a valid index, the fill flag cleared and a visible combo
        ' box; if any of these fails, nothing is loaded.
        If cbxEmpresaEnt.SelectedValue IsNot Nothing = True And cbxEmpresaEnt.SelectedIndex >= 0 And _estaLlenando = False And cbxEmpresaEnt.Visible = True Then
            Using cEmpresa As New clsEmpresas
                cEmpresa.coloca_distintas_series_topcfd(cbxSerieEnt, CInt(cbxEmpresaEnt.SelectedValue.ToString()))
                ' These folders are kept in form fields after the Using block disposes cEmpresa.
                _carpetaPago = cEmpresa.carpetapagos
                _carpetaPDF = cEmpresa.carpetapdf
                _carpetaXML = cEmpresa.carpetaxml

                ' Below 4 the company is only reloaded when ListaRFC exists and has rows; from 4
                ' up it is always reloaded.
                If My.Settings.TipoDesarrollo < 4 Then
                    If (Not My.Settings.ListaRFC Is Nothing) Then
                        If (My.Settings.ListaRFC.Rows.Count > 0) Then
                            'obtenemos los datos de la primera que se carga 
                            cEmpresa.cargar_otra_empresa(cbxEmpresaEnt.SelectedValue, mostrarMensajes)
                            Me.Refresh()
                        End If
                    End If
                Else


                    'obtenemos los datos de la primera que se carga 
                    cEmpresa.cargar_otra_empresa(cbxEmpresaEnt.SelectedValue, mostrarMensajes)
                    Me.Refresh()


                End If

                actualizar_folios_paralelo()
                ' True scrolls to and selects the last entrada instead of restoring the previous
                ' selection.
                buscarentradasEnt(True)
            End Using

        End If
        ' The collection runs even when the conditions above skipped the load.
        GC.Collect()
    End Sub

    Private Sub cbxEmpresaEnt_SelectedIndexChanged() Handles cbxEmpresaEnt.SelectedIndexChanged
        TraeSeriesEnt(True)

    End Sub

    ''' <summary>
    ''' The button and the tab both search with mostrarUltimo False, so the earlier selection is
    ''' kept when possible.
    ''' </summary>
    Private Sub BuscarEntradas_click() Handles bbEntradasBuscar.Click, tabEntradas.CheckedChanged
        buscarentradasEnt()
    End Sub

    ''' <summary>
    ''' Rebinds dgvComprobantesEnt from a query filtered by company and the checked filters, then
    ''' restores the previous selection or jumps to the last row.
    ''' </summary>
    Private Sub buscarentradasEnt(Optional mostrarUltimo As Boolean = False)
        If cbxEmpresaEnt.SelectedIndex > -1 And _estaLlenando = False Then
            Dim consulta As String
            Dim rango1 As String
            Dim fechainicio, fechaFIN, IDSeleccionado As String
            IDSeleccionado = "0"
            Dim ubicacionScroll As Integer = 0
            ' Remembers the selected IDEnt and the current row's distance from the top visible
            ' row; for current row 12 with row 8 at the top the offset is 4, and a negative result
            ' becomes 0.
            If dgvComprobantesEnt.CurrentRow IsNot Nothing AndAlso dgvComprobantesEnt.SelectedRows.Count > 0 Then

                IDSeleccionado = dgvComprobantesEnt.SelectedRows(0).Cells("IDEnt").Value.ToString()
                ubicacionScroll = dgvComprobantesEnt.CurrentRow.Index - dgvComprobantesEnt.FirstDisplayedCell.RowIndex
                If ubicacionScroll < 0 Then ubicacionScroll = 0
            End If

            'Formateamos la fecha y la convertimos a una fecha en string para que la pueda interpretar mysql. Inicializamos los rangos
            rango1 = ""
            consulta = ""
            fechainicio = Format(dtpFechaInicioEnt.Value, "yyyy-MM-dd")

            ' ent_fecha holds 'yyyy-MM-ddTHH:mm:ss': the end bound is the last second of the end
            ' day, so that the whole day counts.
            fechaFIN = Format(dtpFechaFinEnt.Value, "yyyy-MM-dd") & "T23:59:59"

            Dim conectorBD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CInt(My.Settings.TipoConexion))

            ' The range filter compares ent_fecha as text; with the start bound 'yyyy-MM-dd' a
            ' value such as '2020-03-05T08:00:00' on the start day still sorts after '2020-03-05'.
            If chbRangoEnt.Checked Then
                'Habilitamos el rango extra de fechas, puesto que si se quieren filtrar
                rango1 = rango1 & "AND ent_fecha >= '" & fechainicio & "' AND ent_fecha <= '" & fechaFIN & "' "

            End If

            ' Backslashes and single quotes are doubled and the text is wrapped in % on both
            ' sides, so the filter matches any RFC containing it.
            If chbRFCEnt.Checked Then rango1 = rango1 & " AND prv_rfc LIKE '%" & txtRFCEnt.Text.Replace("\", "\\").Replace("'", "''") & "%'"
            If chbProveedor.Checked Then rango1 = rango1 & " AND prv_nombre LIKE '%" & txtProveedor.Text.Replace("\", "\\").Replace("'", "''") & "%'"

            ' The series filter is only added when the series list has items, even if the box is
            ' checked.
            If chbSerieEnt.Checked And cbxSerieEnt.Items.Count > 0 Then rango1 = rango1 & " AND ent_serie = '" & cbxSerieEnt.SelectedValue.ToString().Replace("\", "\\").Replace("'", "''") & "'"

            ' The tables are joined through the WHERE clause; xmlEnt is ISNULL(ent_archivoxml) +
            ' 1, which is 2 when no XML is stored and 1 when one is, so "1" means the entrada has
            ' its XML.
            consulta = "SELECT ent_ID as IDEnt, ent_empresaID AS empresaEnt, ent_serie AS serieEnt, ent_folio AS folioEnt, prv_codigo AS codigoProveedor, prv_rfc AS rfceEnt, " & _
                         "prv_nombre AS nombreeEnt, ent_fecha AS fechaEEnt, ent_total AS totalEnt, met_descripcion AS metodopagoEnt, ent_estatus AS estatusEnt, " & _
                         "(ISNULL(ent_archivoxml) + 1) AS xmlEnt, ent_uuid AS UUIDEnt FROM top_entradas AS A, cat_proveedores as B,  " & _
                          "cat_metodopago AS D WHERE (ent_proveedorID = prv_ID) AND (ent_metodopagoID = met_ID) AND (ent_empresaID =" & CInt(cbxEmpresaEnt.SelectedValue) & ")" & rango1 & " ORDER BY ent_serie, ent_folio"

            ' With automatic columns off, only the columns defined on the grid are shown, each
            ' filled from the query alias it is bound to.
            dgvComprobantesEnt.AutoGenerateColumns = False
            dgvComprobantesEnt.DataSource = conectorBD.consultar_tabla(consulta)

            If dgvComprobantesEnt.RowCount > 0 Then
                HabilitarBotonesentradas(True)
            Else
                HabilitarBotonesentradas(False)
            End If

            If (Not mostrarUltimo) Then
                If dgvComprobantesEnt.Rows.Count > 0 And Not IDSeleccionado = "0" Then
                    For Each item As DataGridViewRow In dgvComprobantesEnt.Rows
                        If item.Cells("IDEnt").Value.ToString() = IDSeleccionado Then
                            ' After rebinding, the first row is selected; it is deselected so that
                            ' only the remembered row stays selected.
                            dgvComprobantesEnt.Rows(0).Selected = False
                            item.Selected = True
                            ' The top row is set to keep the earlier offset: found at index 15
                            ' with offset 4 it becomes 11. A result that is out of range throws,
                            ' and the exception is ignored.
                            Try : dgvComprobantesEnt.FirstDisplayedScrollingRowIndex = item.Index - ubicacionScroll : Catch : End Try
                            Exit For
                        End If
                    Next
                End If
            Else
                ' The last row index, or -1 for an empty grid, in which case nothing is scrolled
                ' or selected.
                Dim correccionRenglonTotales As Integer = dgvComprobantesEnt.Rows.Count - 1
                If correccionRenglonTotales >= 0 Then
                    dgvComprobantesEnt.FirstDisplayedScrollingRowIndex = correccionRenglonTotales
                    dgvComprobantesEnt.Rows.Item(0).Selected = False
                    dgvComprobantesEnt.Rows.Item(correccionRenglonTotales).Selected = True


                End If
            End If
            rango1 = Nothing : consulta = Nothing : fechainicio = Nothing : fechaFIN = Nothing
            conectorBD.Dispose()
            GC.Collect()
        End If
    End Sub

    ''' <summary>
    ''' Each button's Tag holds whether it may be used; a button is enabled only when that Tag
    ''' converts to True and the grid has rows. A Tag of Nothing converts to False.
    ''' </summary>
    Private Sub HabilitarBotonesentradas(ByVal esHabilitado As Boolean)
        bbEntradasEliminar.Enabled = CBool(bbEntradasEliminar.Tag) And esHabilitado
        bbEntradasGenerarXML.Enabled = CBool(bbEntradasGenerarXML.Tag) And esHabilitado
        bbEntradasImprimir.Enabled = CBool(bbEntradasImprimir.Tag) And esHabilitado
        bbEntradasExportarPDF.Enabled = CBool(bbEntradasExportarPDF.Tag) And esHabilitado
        bbEntradasEnviarCorreo.Enabled = CBool(bbEntradasEnviarCorreo.Tag) And esHabilitado
        bbEntradasVisualizar.Enabled = CBool(bbEntradasVisualizar.Tag) And esHabilitado
    End Sub

    Private Sub ExportarEnt() Handles bbEntradasExportarPDF.Click

        Dim cont As Integer = 0
        Dim carpeta As New FolderBrowserDialog
        Dim multiFactura As New clsEvlaFen

        Dim txtDirename As String = "Seleccione la carpeta donde desee exportar el archivo PDF de su comprobante seleccionado."

        ' The prompt switches to the plural text when more than one row is selected.
        If dgvComprobantesEnt.SelectedRows.Count > 1 Then
            txtDirename = "Seleccione la carpeta donde desee exportar todos los archivos PDF de los comprobantes seleccionados."
        End If
        carpeta.Description = txtDirename

        If carpeta.ShowDialog = Windows.Forms.DialogResult.OK Then

            'inicializamos y corremos la barra de progreso
            Dim _parametrosColor As DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters = DevComponents.DotNetBar.StyleManager.MetroColorGeneratorParameters
            ' The progress window uses the current style's base color and a value of 100, and runs
            ' for the whole loop.
            Dim frmprg As New frmProgreso(_parametrosColor.BaseColor, 100)
            frmprg.Correr() : frmprg.Show()

            For Each row As DataGridViewRow In dgvComprobantesEnt.SelectedRows

                ' Only rows with a UUID, meaning stamped entradas, are exported; every other row
                ' shows its own warning and the loop goes on.
                If Not row.Cells("uuidEnt").Value.ToString() = "" Then

                    With row
                        ' The file is named after the issuer's RFC, series and folio; series "A"
                        ' and folio "15" give "<RFC>_A_15.pdf" in the chosen folder.
                        Dim direccionPDF As String = carpeta.SelectedPath & "\" & My.Settings.RFCEmisor & "_" & .Cells("serieEnt").Value.ToString() & "_" & .Cells("folioEnt").Value.ToString() & ".pdf"
                        Dim exportado As Boolean = multiFactura.exportar_pdf(cbxEmpresaEnt.SelectedValue, .Cells("serieEnt").Value.ToString(), .Cells("folioEnt").Value.ToString(), direccionPDF, True)
                        ' Success is judged by an empty MensajeDeError on the shared clsEvlaFen
                        ' instance; each failure shows that message and is not counted.
                        If multiFactura.MensajeDeError = "" Then
                            cont += 1
                        Else
                            'Usamos una alerta de error de Dotnet bar
                            MessageBoxes.Show(multiFactura.MensajeDeError, "Exportación incompleta", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End With
                Else
                    MessageBoxes.Show("Solo se pueden exportar comprobantes timbrados.", "Exportación incompleta", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                End If

            Next


            'cerramos la barrar de progreso
            frmprg.Cerrar()

            'mandamos mensajes
            If cont > 0 Then
                ' The total counts only the successful exports; when it is zero this message is
                ' not shown at all.
                MessageBoxes.Show("Se exportaron " & cont & " entradass", "Exportación terminada", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
        ' The folder dialog is disposed whether or not the user confirmed it.
        carpeta.Dispose()
        GC.Collect()

    End Sub


End Class
End Namespace
