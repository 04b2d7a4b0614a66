' Provides a user control that prints a cut report of stamped documents for the company picked in
' cbxEmpresa, covering either today or a range chosen in two date pickers. The constructor narrows
' the two date-mode options by the user profile's permissions. Load fills the company list while
' _estaLlenando keeps the selection handler quiet, then runs that handler once to load the
' company's series and company data. The print button reads the mode, pickers and series filter,
' fills the TOP_CFD and EMPRESA tables of a dsCorte, adds the logo and dates, and shows
' frmReportes modally. Which query and report file it uses depends only on whether the hotel
' report file exists on disk.
Namespace MetroBill
Public Class CorteControl

    ''' <summary>
    ''' Backing field for Commands; the setter calls OnCommandsChanged only when a different object
    ''' is assigned.
    ''' </summary>
    Private _Commands As MetroBillCommands

    Public Property Commands() As MetroBillCommands
        Get
            Return _Commands
        End Get
        Set(ByVal value As MetroBillCommands)
            ' This is a reference comparison, so assigning the same object again does nothing,
            ' while assigning Nothing over a set value still calls OnCommandsChanged with newValue
            ' as Nothing.
            If value IsNot _Commands Then
                Dim oldValue As MetroBillCommands = _Commands
                _Commands = value
                OnCommandsChanged(oldValue, value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Binds the back button to the cancel command of the new set's CorteCommands, or unbinds it
    ''' when the set is cleared; oldValue is passed so overrides can detach from it, but it is not
    ''' used here.
    ''' </summary>
    Protected Overridable Sub OnCommandsChanged(ByVal oldValue As MetroBillCommands, ByVal newValue As MetroBillCommands)
        If newValue IsNot Nothing Then
            getBackButton.Command = newValue.CorteCommands.Cancel
        Else
            getBackButton.Command = Nothing
        End If
    End Sub

    Private Sub establecerPermisos()
        ' val is always True, so the "And val" terms leave the current Enabled value unchanged.
        Dim val As Boolean = True
        Dim PerUs As New clsUsuario
        Dim permisos As String = PerUs.obtener_permisos(My.Settings.UsuarioPerfilID.ToString)

        If permisos <> "" And permisos <> "TODOS" Then
            If permisos.Contains("CorDiario") Or permisos.Contains("Corte") Then
                rbDiaDeHoy.Enabled = rbDiaDeHoy.Enabled And val
            Else
                rbDiaDeHoy.Enabled = False
            End If
            If permisos.Contains("CorPersonalizado") Or permisos.Contains("Corte") Then
                rbRangoEspecificado.Enabled = rbRangoEspecificado.Enabled And val
            Else
                rbRangoEspecificado.Enabled = False
            End If

        End If


    End Sub

    Public Sub New()
     
        ' Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()
        ' Must run after InitializeComponent because it reads and writes the radio buttons that
        ' the designer code creates.
        establecerPermisos()
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
    End Sub

    Dim dsCorte As New dsCorte
    Private Sub CorteControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim cnEmpresas As New clsEmpresas
        ' colocar_empresas raises SelectedIndexChanged while it fills the list, and the flag makes
        ' the handler skip those calls.
        Me._estaLlenando = True
        cnEmpresas.colocar_empresas(Me.cbxEmpresa)
        Me._estaLlenando = False

        ' Runs the selection handler once for whichever company is selected after filling, so
        ' series and company data match it from the start.
        Me.cbxEmpresa_SelectedItemChanged(sender, e)

        Me.dtpDesde.Value = Date.Today
        ' In range mode the query takes entries before the day after the chosen end date. Starting
        ' it a day ahead keeps today's entries that carry a time of day inside the range.
        Me.dtpHasta.Value = Date.Today.AddDays(1)
        ' Checking today mode raises rbDiaDeHoy_CheckedChanged when the state changes, which
        ' disables the pickers.
        Me.rbDiaDeHoy.Checked = True

        cnEmpresas.Dispose()
        GC.Collect()
    End Sub

    Private Sub btnImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprimir.Click


        ' Whether this report file exists decides both the query shape below and the report path
        ' passed to the viewer.
        Dim corte_hotel As Boolean = System.IO.File.Exists(Application.StartupPath & "\reportes\rptCorteHoteles.rpt")

        Dim consulta_resumen As String
        Dim filtro_empresa As String

        ' The selected value is the company ID and is placed in the SQL as a bare number.
        Dim idEmpresa As String = cbxEmpresa.SelectedValue.ToString()
        filtro_empresa = " AND cfdi_empresaID = " & idEmpresa
        Dim conBD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim corte_desde As String = dtpDesde.Value.ToString("yyyy-MM-dd")
        ' The upper bound is exclusive and one day past the end picker. Example: an end picker on
        ' day D gives cfdi_fecha < 'D+1', so entries on day D with a time of day still fall inside
        ' the range.
        Dim corte_hasta As String = dtpHasta.Value.AddDays(1).ToString("yyyy-MM-dd")
        Dim timbrado = Date.Now.Year.ToString("0000") & "-" & Date.Now.Month.ToString("00") & "-" & Date.Now.Day.ToString("00")

        Dim ds As New dsCorte()
        Dim frmReportes As New frmReportes()

        ' The serie filter is a substring LIKE match; single quotes are doubled so one in the text
        ' does not end the literal.
        If rbtSerie.Checked Then filtro_empresa = filtro_empresa & " AND cfdi_serie LIKE '%" & cbxSerie.Text.Replace("'", "''") & "%'"
        consulta_resumen = ""
        If rbDiaDeHoy.Checked Then
            ' In today mode the pickers are reset to today, and the query range is read again from
            ' them so it matches FECHAINICIO and FECHAFIN further down.
            dtpDesde.Value = Date.Now
            dtpHasta.Value = Date.Now.AddDays(1)
            corte_desde = dtpDesde.Value.ToString("yyyy-MM-dd")
            ' Here no extra day is added, so the bounds are today and tomorrow, and only entries
            ' dated today match.
            corte_hasta = dtpHasta.Value.ToString("yyyy-MM-dd")
        End If

        ' The hotel query keeps only stamped documents (uuid present) paid in one installment with
        ' estatus -1. It also joins the payment method and left joins rel_impuesto_cfdi for the
        ' ISH amount. IVA is summed over the document's concept lines, and grouping by every other
        ' column gives one row per document and tax row.
        If (corte_hotel) Then
            consulta_resumen = "SELECT cfdi_serie AS SERIE, " & _
                                "cfdi_folio as FOLIO, " & _
                                "cfdi_empresaID as SUCURSAL, " & _
                                "cfdi_descuento as DESCUENTO, " & _
                                "ric_importe as ISH, " & _
                                "MID(cfdi_fecha, 1, 10) as FECHA, " & _
                                "cfdi_estatus as ESTATUS, " & _
                                "tpc_descripcion AS TIPOCOMPROBANTE, " & _
                                "clas_descripcion AS CLASIFICACION,cfdi_total as TOTAL, " & _
                                "cfdi_subtotal as SUBTOTAL, " & _
                                "cli_razonsocial as CLIENTE, " & _
                                "SUM(det_importeIVA) as IVA, " & _
                                "met_descripcion as METPAGO " & _
                                "FROM (((((top_cfd as A " & _
                                    "INNER JOIN cat_tipocomprobante AS B " & _
                                    "ON A.cfdi_tipocomprobanteID = B.tpc_ID) " & _
                                    "INNER JOIN cat_clasificacion AS C ON A.cfdi_clasificacionID = C.clas_ID) " & _
                                    "INNER JOIN cat_clientes AS D ON A.cfdi_clienteID = D.cli_ID) " & _
                                    "INNER JOIN top_conceptos AS E ON A.cfdi_ID = E.det_cfdiID) " & _
                                    "INNER JOIN cat_metodopago AS M on A.cfdi_metodopagoID=M.met_ID) " & _
                                    "LEFT JOIN rel_impuesto_cfdi AS F ON F.ric_cfdID = A.cfdi_ID " & _
                                "WHERE " & _
                                         "NOT(ISNULL(cfdi_uuid)) " & _
                                         " AND cfdi_formadepago = 'Pago en una sola exhibición'" & _
                                         " AND NOT ISNULL(cfdi_ID)" & _
                                         " AND (cfdi_fecha >= " & "'" & corte_desde & "' AND cfdi_fecha < " & "'" & corte_hasta & "') " & _
                                         filtro_empresa & _
                                         " AND cfdi_formadepago NOT LIKE ('Parcialidad %')" & _
                                         " AND cfdi_estatus = -1" & _
                                    " GROUP BY cfdi_serie, " & _
                                              "cfdi_folio, " & _
                                              " cfdi_empresaID, " & _
                                              "cfdi_descuento, " & _
                                              "ric_importe, " & _
                                              "cfdi_fecha, " & _
                                              "cfdi_estatus, " & _
                                              "tpc_descripcion, " & _
                                              "clas_descripcion, " & _
                                              "cfdi_total, " & _
                                              "cfdi_subtotal, " & _
                                              "cli_razonsocial, " & _
                                              "met_descripcion "
        Else
            ' The general query is a UNION of two selects. The first takes every stamped document
            ' in range, whatever its status, and negates amounts when the classification's
            ' tipocomprobante is 2. The second takes only estatus 0 documents, with the opposite
            ' sign. Example: a status 0 document of another type with total 100 yields rows of 100
            ' and -100, which cancel when added. The LEFT JOIN keeps documents with no concept
            ' lines, and their IVA sum is null.
            consulta_resumen = "SELECT cfdi_serie AS SERIE, " & _
                               "cfdi_folio AS FOLIO, " & _
                               "cfdi_empresaID AS SUCURSAL, " & _
                               "IIF(C.clas_tipocomprobanteID = 2, cfdi_descuento * -1, cfdi_descuento) AS DESCUENTO, " & _
                               "MID(cfdi_fecha, 1, 10) AS FECHA, " & _
                               "cfdi_estatus AS ESTATUS, " & _
                               "tpc_descripcion AS TIPOCOMPROBANTE, " & _
                               "clas_descripcion AS CLASIFICACION, " & _
                               "IIF(C.clas_tipocomprobanteID = 2, cfdi_total * -1, cfdi_total) AS TOTAL, " & _
                               "IIF(C.clas_tipocomprobanteID = 2, cfdi_subtotal * -1, cfdi_subtotal) AS SUBTOTAL, " & _
                               "cli_razonsocial AS CLIENTE, " & _
                               " SUM(IIF(C.clas_tipocomprobanteID = 2, det_importeIVA * -1, det_importeIVA)) AS IVA " & _
                               "FROM((((top_cfd AS A " & _
                               "INNER JOIN cat_clasificacion AS C ON A.cfdi_clasificacionID = C.clas_ID)" & _
                               "INNER JOIN cat_tipocomprobante AS B ON C.clas_tipocomprobanteID = B.tpc_ID)" & _
                               "INNER JOIN cat_clientes AS D ON A.cfdi_clienteID = D.cli_ID)" & _
                               "LEFT JOIN top_conceptos AS E ON A.cfdi_ID = E.det_cfdiID)" & _
                               "WHERE " & _
                                    "(Not (ISNULL(cfdi_uuid))) AND " & _
                                    "NOT ISNULL(cfdi_ID)AND " & _
                                    "(cfdi_fecha >= " & "'" & corte_desde & "' AND cfdi_fecha < " & "'" & corte_hasta & "') " & _
                                    filtro_empresa & _
                                    " AND cfdi_formadepago NOT LIKE 'Parcialidad %' " & _
                               " GROUP BY cfdi_serie, " & _
                                         "cfdi_folio, " & _
                                         "cfdi_empresaID, " & _
                                         "cfdi_descuento, " & _
                                         "cfdi_fecha, " & _
                                         "cfdi_estatus, " & _
                                         "tpc_descripcion, " & _
                                         "clas_descripcion, " & _
                                         "cfdi_total, " & _
                                         "cfdi_subtotal, " & _
                                         "cli_razonsocial, " & _
                                         "clas_tipocomprobanteID " & _
                               " UNION " & _
                               "SELECT cfdi_serie AS SERIE, " & _
                               "cfdi_folio AS FOLIO, " & _
                               "cfdi_empresaID AS SUCURSAL, " & _
                               "IIF(clas_tipocomprobanteID = 2, cfdi_descuento, cfdi_descuento * -1) AS DESCUENTO, " & _
                               "MID(cfdi_fecha, 1, 10) AS FECHA, " & _
                               "cfdi_estatus AS ESTATUS, " & _
                               "tpc_descripcion AS TIPOCOMPROBANTE, " & _
                               "clas_descripcion AS CLASIFICACION, " & _
                               "IIF(clas_tipocomprobanteID = 2, cfdi_total, cfdi_total * -1) AS TOTAL, " & _
                               "IIF(clas_tipocomprobanteID = 2, cfdi_subtotal, cfdi_subtotal * -1) AS SUBTOTAL, " & _
                               "cli_razonsocial AS CLIENTE, " & _
                               " SUM(IIF(C.clas_tipocomprobanteID = 2, det_importeIVA, det_importeIVA * -1)) AS IVA " & _
                               "FROM((((top_cfd AS A " & _
                               "INNER JOIN cat_clasificacion AS C ON A.cfdi_clasificacionID = C.clas_ID)" & _
                               "INNER JOIN cat_tipocomprobante AS B ON C.clas_tipocomprobanteID = B.tpc_ID)" & _
                               "INNER JOIN cat_clientes AS D ON A.cfdi_clienteID = D.cli_ID)" & _
                               "LEFT JOIN top_conceptos AS E ON A.cfdi_ID = E.det_cfdiID)" & _
                               "WHERE " & _
                                    "(Not (ISNULL(cfdi_uuid)))  AND " & _
                                    "cfdi_estatus = 0 AND" & _
                                    " (cfdi_fecha >= " & "'" & corte_desde & "' AND cfdi_fecha < " & "'" & corte_hasta & "') " & _
                                    filtro_empresa & _
                                    " AND cfdi_formadepago NOT LIKE 'Parcialidad %' " & _
                               " GROUP BY cfdi_serie, " & _
                                         "cfdi_folio, " & _
                                         "cfdi_empresaID, " & _
                                         "cfdi_descuento, " & _
                                         "cfdi_fecha, " & _
                                         "cfdi_estatus, " & _
                                         "tpc_descripcion, " & _
                                         "clas_descripcion, " & _
                                         "cfdi_total, " & _
                                         "cfdi_subtotal, " & _
                                         "cli_razonsocial, " & _
                                         "clas_tipocomprobanteID"

        End If


        ' If filling fails, the error is shown, but the method still goes on to load the company
        ' row and open the report.
        conBD.llenar_tabla_dataset(consulta_resumen, ds.TOP_CFD)
        If conBD.mensaje_de_error <> "" Then
            MessageBox.Show("Error al recuperar información de corte." + vbNewLine + conBD.mensaje_de_error, "Error en el corte", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        ' Loads the company header row. LOGO comes back as NULL and FECHAINICIO, FECHAFIN and
        ' PERIODO as empty-text columns, so the columns exist for the values set below. The code
        ' after this reads Rows(0), so it expects the company's row to be returned.
        conBD.llenar_tabla_dataset("SELECT emp_nombre as RAZONSOCIAL, " & _
                                             "emp_nombrecomercial AS NOMBRECOMERCIAL, " & _
                                             "emp_telefono AS TELEFONO, " & _
                                             "emp_sitioweb AS PAGINA, " & _
                                             "emp_correo AS CORREO, NULL AS LOGO, " & _
                                             "emp_archivologo AS RUTALOGO, " & _
                                             """"" AS FECHAINICIO, " & _
                                             """"" AS FECHAFIN, " & _
                                             """""" & _
                                             " AS PERIODO" & _
                                  " FROM cat_empresas where emp_ID = " & cbxEmpresa.SelectedValue.ToString(), ds.EMPRESA)

        'Verificar si el archivo logo existe
        If System.IO.File.Exists(ds.EMPRESA.Rows(0).Item("RUTALOGO").ToString()) Then
            ' The logo file is re-encoded as JPEG bytes into LOGO, so the report takes the image
            ' from the dataset. LOGO stays NULL when the file is missing. The Using blocks release
            ' the image file and the stream.
            Using ms_logo As New System.IO.MemoryStream()
                Using imagen64 As Image = Image.FromFile(ds.EMPRESA.Rows(0).Item("RUTALOGO").ToString())
                    imagen64.Save(ms_logo, System.Drawing.Imaging.ImageFormat.Jpeg)
                    ds.EMPRESA.Rows(0).Item("LOGO") = ms_logo.ToArray
                End Using
            End Using
        End If

        ' The header dates come from the pickers, so in range mode FECHAFIN shows the chosen end
        ' day, not the exclusive bound used in the query.
        ds.EMPRESA.Rows(0).Item("FECHAINICIO") = Me.dtpDesde.Value.ToString("yyyy-MM-dd")
        ds.EMPRESA.Rows(0).Item("FECHAFIN") = Me.dtpHasta.Value.ToString("yyyy-MM-dd")

        frmReportes.Reporte = 1
        ' The viewer gets the filled dataset and the report file that matches the query variant
        ' built above.
        frmReportes.dtsDatos = ds
        If (corte_hotel) Then
            frmReportes.strRuta_rpt = Application.StartupPath & "\reportes\rptCorteHoteles.rpt"

        Else
            frmReportes.strRuta_rpt = Application.StartupPath & "\reportes\rptCorte.rpt"
        End If

        ' The dialog is modal, so the disposal below runs only after the viewer is closed.
        frmReportes.ShowDialog()

        conBD.Dispose()
        idEmpresa = Nothing
        filtro_empresa = Nothing
        timbrado = Nothing
        corte_desde = Nothing
        corte_hasta = Nothing
        frmReportes.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Shared between Load and the selection handler: True only while Load fills the company list.
    ''' </summary>
    Private _estaLlenando As Boolean = False
    ''' <summary>
    ''' Skips work while the list is being filled or is empty. Otherwise it loads the selected
    ''' company's series into cbxSerie, then switches the program's company data through
    ''' cargar_otra_empresa and refreshes the parent form. The Finally block disposes objEmpresa
    ''' even when a call throws, and the exception still reaches the caller.
    ''' </summary>
    Private Sub cbxEmpresa_SelectedItemChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxEmpresa.SelectedIndexChanged
        If Not Me._estaLlenando And cbxEmpresa.Items.Count > 0 Then
            Dim objEmpresa As New clsEmpresas() 'Necesitamos los metodos de empresa para llevar a cabo el cambio en la CadenadeConexion
            Try
                objEmpresa.coloca_distintas_series_topcfd(Me.cbxSerie, CInt(Me.cbxEmpresa.SelectedValue.ToString()))

                ' With TipoDesarrollo below 4 the company switch happens only when ListaRFC holds
                ' rows; at 4 or above it always happens.
                If My.Settings.TipoDesarrollo < 4 Then
                    If My.Settings.ListaRFC IsNot Nothing AndAlso My.Settings.ListaRFC.Rows.Count > 0 Then
                        'Llena informacion
                        objEmpresa.cargar_otra_empresa(CInt(Me.cbxEmpresa.SelectedValue), False)
                        Me.ParentForm.Refresh()
                    End If

                Else
                    'Llena informacion maquina cliente
                    objEmpresa.cargar_otra_empresa(CInt(Me.cbxEmpresa.SelectedValue), False)
                    Me.ParentForm.Refresh()

                End If


            Finally
                If objEmpresa IsNot Nothing Then
                    objEmpresa.Dispose()
                End If
            End Try
            GC.Collect()
        End If
    End Sub

    ''' <summary>
    ''' The series box is usable only while the serie filter is chosen, and the print handler reads
    ''' cbxSerie only in that case too.
    ''' </summary>
    Private Sub rbtSerie_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtSerie.CheckedChanged
        If rbtSerie.Checked Then
            cbxSerie.Enabled = True
        Else
            cbxSerie.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Runs on both checking and unchecking, and enables the labels and pickers either way.
    ''' </summary>
    Private Sub rbRangoEspecificado_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbRangoEspecificado.CheckedChanged
        LabelX1.Enabled = True
        LabelX3.Enabled = True
        dtpDesde.Enabled = True
        dtpHasta.Enabled = True
    End Sub

    ''' <summary>
    ''' Runs on both checking and unchecking, and disables the labels and pickers either way. In
    ''' today mode the print handler overwrites the picker values anyway.
    ''' </summary>
    Private Sub rbDiaDeHoy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbDiaDeHoy.CheckedChanged
        LabelX1.Enabled = False
        LabelX3.Enabled = False
        dtpDesde.Enabled = False
        dtpHasta.Enabled = False
    End Sub

End Class
End Namespace
