' Fills a document-entry control when it loads and rebinds it when the company changes. The Load
' handler sets date limits, fills the company, printer, series, branch, schedule, bank and
' employee catalogs, and checks the company before leaving the accept button enabled. While the
' initial fill runs, _estaLlenando is set, so the company and series change handlers skip work
' that filling the combos would trigger; once the flag is cleared, TraerSeries is called directly.
' Assigning Commands binds the accept and cancel buttons to the GenerarNominaCommands save and
' cancel commands.
Partial Public Class NominaControl
    Inherits System.Windows.Forms.UserControl

    Public Property Commands() As MetroBill.MetroBillCommands
        Get
            Return _Commands
        End Get
        Set(ByVal value As MetroBill.MetroBillCommands)
            ' The check compares references, so assigning the same instance again does not rebind
            ' the buttons.
            If Not value Is _Commands Then
                Dim oldValue = _Commands
                _Commands = value
                OnCommandsChanged(oldValue, value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Passing Nothing unbinds both buttons; the old value is passed in but this base version does
    ''' not use it.
    ''' </summary>
    Protected Overridable Sub OnCommandsChanged(ByVal oldValue As MetroBill.MetroBillCommands, ByVal newValue As MetroBill.MetroBillCommands)
        'actualizamos los comandos
        If newValue IsNot Nothing Then
            btnAceptar.Command = newValue.GenerarNominaCommands.Save
            btnCancelar.Command = newValue.GenerarNominaCommands.Cancel
        Else
            btnAceptar.Command = Nothing
            btnCancelar.Command = Nothing
        End If
    End Sub

    Private Sub GenerarNomina_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objEmpleados As clsEmpleados
        Dim objEmpresas As New clsEmpresas
        Dim objFunc As clsFunciones
        Dim objComprobante As New clsTipoComprobante
        objFunc = New clsFunciones
        Dim objUnidadMedida As New clsUnidadMedida
        objEmpleados = New clsEmpleados

        'colocamos la fecha actual en el datetime picker de fecha
        dtpFecha.Value = Now
        ' The date can only be from three days back up to the moment of loading. For example,
        ' loading at 10:00 on day 20 allows any time from 10:00 on day 17 up to 10:00 on day 20.
        dtpFecha.MinDate = Now.AddDays(-3)
        dtpFecha.MaxDate = Now
        dtpHora.Value = Now()
        'Vamos a establecer las fecha para los datetimepicker
        dtpFechaInicio.Value = Today
        dtpFechaPago.Value = Today

        btnCliente.Pulse()

        ' While this flag is set, cbxEmpresa_SelectedIndexChanged and TraerSeries return without
        ' work, because filling the combos fires their change events.
        _estaLlenando = True

        'comenzamos la llenada de la pantalla
        objEmpresas.colocar_empresas(cbxEmpresa)
        'cargamos las impresoras
        objFunc.colocar_impresoras(cbxImpresora)
        ' This runs after the printer combo is filled, because it picks the saved printer from the
        ' items already listed.
        Call cargarConfiguracion()
        ' This needs a selected company; with an empty company list, SelectedValue is Nothing and
        ' the ToString call throws.
        objEmpresas.colocar_series(CInt(cbxEmpresa.SelectedValue.ToString), cbxSerie, clsEmpresas.Operaciones.NOMINA_WEB)
        ' With no series for this operation, the series combo becomes editable and the folio
        ' starts at 1 and can be typed.
        If cbxSerie.Items.Count = 0 Then
            cbxSerie.DropDownStyle = ComboBoxStyle.DropDown
            txtFolio.ReadOnly = False
            txtFolio.Text = "1"
        End If

        'Cargamos las sucursales
        Using objSucursales As New clsSucursales
            objSucursales.colocar_sucursales(cbxSucursales, cbxEmpresa.SelectedValue)
        End Using

        ' The flag must be cleared before the next call, or TraerSeries would skip loading the
        ' folio.
        _estaLlenando = False

        ' This is called directly because its SelectedIndexChanged run was suppressed while the
        ' series were being filled.
        Call TraerSeries()

        delimitaVersiones()

        'ponemos el registro patronal si es que la empresa lo tiene 
        objEmpresas.obtener_datos(CInt(cbxEmpresa.SelectedValue))
        txtRegistroPatronal.Text = objEmpresas.registropatronal

        ' Any missing company data is reported through mensajeDeError; a non-empty message
        ' disables acceptance.
        objEmpresas.cumple_condiciones(cbxEmpresa.SelectedValue.ToString(), True)
        If Not objEmpresas.mensajeDeError = "" Then
            MessageBoxes.Show("Esta empresa no cuenta con los datos necesarios para realizar esta acción." + vbNewLine + objEmpresas.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            btnAceptar.Enabled = False
        Else
            ' And evaluates both sides, so the manifest check runs even before the fixed cutoff
            ' date; acceptance is disabled only when both conditions hold.
            If objEmpresas.verificarManifiestoSinFirmar(cbxEmpresa.SelectedValue.ToString, True) And Now.Date > CDate("2014-10-15") Then
                btnAceptar.Enabled = False
            End If
        End If


        ' A failure in any catalog below shows its message and skips the remaining catalogs, but
        ' the rest of Load still runs.
        Try
            Using ObjJor As New clsJornadas

                'cargamos los tipos de Jornadas laborales
                ObjJor.colocar_Jornadas(cbxTipoJornada)

                'cargamos los tipos de dias
                ObjJor.colocar_Periodicidad(cbxPeriodicidadPago)
            End Using

            Using objBankConnector As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))
                cbxBanco.DataSource = objBankConnector.consultar_tabla("SELECT * FROM cat_bancos ORDER BY ban_nombre")
                cbxBanco.DisplayMember = "ban_nombre"
                cbxBanco.ValueMember = "ban_codigo"

                cbxTipoRegimen.DataSource = objBankConnector.consultar_tabla("SELECT * FROM cat_regimenempleado ORDER BY reg_clave")
                cbxTipoRegimen.DisplayMember = "reg_descripcion"
                cbxTipoRegimen.ValueMember = "reg_clave"


                ' Positions and departments are aliased to id and descripcion so both combos bind
                ' the same column names.
                cbxPuesto.DataSource = objBankConnector.consultar_tabla("SELECT  pto_ID as id, pto_descripcion as descripcion FROM cat_puestos ORDER BY pto_ID")
                cbxPuesto.DisplayMember = "descripcion"
                cbxPuesto.ValueMember = "id"

                cbxDepartamento.DataSource = objBankConnector.consultar_tabla("SELECT  dep_ID as id, dep_descripcion as descripcion FROM cat_departamentos ORDER BY dep_ID")
                cbxDepartamento.DisplayMember = "descripcion"
                cbxDepartamento.ValueMember = "id"
            End Using

            'cargamos los conceptos de deducciones
            objEmpleados.colocar_deducciones(cbxEmpresa.SelectedValue, conceptoDeduccion)

            'cargamos los conceptos de percepciones
            objEmpleados.colocar_percepciones(cbxEmpresa.SelectedValue, conceptoPercepcion)

            'Cargamos el catálogo de otros pagos
            objEmpleados.colocar_Otrospagos_SAT(conceptoOtrosPagos)

            'traemos los tiops de incapacidad
            objEmpleados.colocar_incapacidad_conector(tipoIncapacidad)

            'cargamos el riesgo por puesto
            objEmpleados.colocar_riegopuesto(cbxRiesgoPuesto)

            objEmpleados.colocar_tipocontrato(cbxTipoContrato)

            objEmpleados.colocar_entidadFederaritva(cbxEntidadFed)

            objEmpleados.colocar_sindicalizado(cbxSindicalizado)


        Catch ex As Exception
            MessageBoxes.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        cbxAntiguedad.SelectedIndex = 0

        ' These objects are disposed by hand here, not by Using, so an exception before this point
        ' would skip disposal.
        objEmpresas.Dispose()
        objComprobante.Dispose()
        objUnidadMedida.Dispose()
        objFunc.Dispose()
        objEmpleados.Dispose()

        ' This is called after every combo has been filled.
        ColocarObligatorios()

        GC.Collect()
    End Sub

    ''' <summary>
    ''' Reads the decimals, auto-print, auto-mail and default printer settings. The empty Catch
    ''' swallows any read or conversion error, leaving whatever values were already set.
    ''' </summary>
    Private Sub cargarConfiguracion()

        Try
            My.Settings.NumDecimales = clsConfiguracion.LeerVariable("DECIMALES_TOTAL")
            Me.chbImprimir.Checked = clsConfiguracion.LeerVariable("AUTO_IMPRIMIR")
            Me.chbAutoEmail.Checked = clsConfiguracion.LeerVariable("AUTO_MAIL")
            Dim ImpresoraPredeterminada As String
            ImpresoraPredeterminada = clsConfiguracion.LeerVariable("IMPRESORA")
            For Each ImpresoraEncontrada As String In cbxImpresora.Items
                ' Spaces are removed from the listed name before comparing; "Office Printer"
                ' matches a stored "OfficePrinter". If several items match, the last one stays
                ' selected.
                If ImpresoraEncontrada.Replace(" ", "") = ImpresoraPredeterminada Then
                    cbxImpresora.SelectedItem = ImpresoraEncontrada
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cbxEmpresa_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxEmpresa.SelectedIndexChanged

        ' Both this test and the inner one use And, so every operand is evaluated. Branches and
        ' concepts below reload even when SelectedValue is Nothing.
        If cbxEmpresa.SelectedIndex > -1 And Not _estaLlenando Then

            If Not cbxEmpresa.SelectedValue Is Nothing And cbxEmpresa.SelectedIndex >= 0 And Not _estaLlenando Then


                Using objEmpresas As New clsEmpresas
                    objEmpresas.colocar_series(CInt(cbxEmpresa.SelectedValue.ToString), cbxSerie, clsEmpresas.Operaciones.NOMINA_WEB)

                    ' Below level 4, the other company is loaded only when ListaRFC has rows;
                    ' otherwise btnAceptar keeps its previous enabled state.
                    If My.Settings.TipoDesarrollo < 4 Then

                        If Not My.Settings.ListaRFC Is Nothing Then
                            If My.Settings.ListaRFC.Rows.Count > 0 Then

                                ' Loading the other company decides whether acceptance is allowed:
                                ' an empty mensajeDeError re-enables btnAceptar and any message
                                ' disables it.
                                objEmpresas.cargar_otra_empresa(CInt(cbxEmpresa.SelectedValue), True)
                                If Not objEmpresas.mensajeDeError = "" Then
                                    btnAceptar.Enabled = False
                                Else
                                    btnAceptar.Enabled = True
                                End If
                                Me.ParentForm.Refresh()
                            End If
                        End If

                    Else
                        objEmpresas.cargar_otra_empresa(CInt(cbxEmpresa.SelectedValue), True)
                        If Not objEmpresas.mensajeDeError = "" Then
                            btnAceptar.Enabled = False
                        Else
                            btnAceptar.Enabled = True
                        End If
                        Me.ParentForm.Refresh()
                    End If


                    'ponemos el registro patronal si es que la empresa lo tiene 
                    objEmpresas.obtener_datos(CInt(cbxEmpresa.SelectedValue))
                    txtRegistroPatronal.Text = objEmpresas.registropatronal

                    lbxEmpresa.Text = "Información de la empresa: " & objEmpresas.nombre

                End Using
            End If 'No tiene valor nulo

            'Cargamos las sucursales
            Using objSucursales As New clsSucursales
                objSucursales.colocar_sucursales(cbxSucursales, cbxEmpresa.SelectedValue)
            End Using

            Try

                Using objEmpleados As New clsEmpleados

                    ' A row count above one is treated as rows already entered. The user is told,
                    ' and both grids are cleared so lines of the previous company's concepts are
                    ' not kept against the new one.
                    If dgvPercepciones.Rows.Count > 1 Or dgvDeducciones.Rows.Count > 1 Then
                        MessageBoxes.Show("Se cargarán las Percepciones y Deducciones para está empresa.", "Empresa cambiada con éxito", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        dgvPercepciones.Rows.Clear()
                        dgvDeducciones.Rows.Clear()
                    End If

                    'cargamos los conceptos de deducciones
                    objEmpleados.colocar_deducciones(cbxEmpresa.SelectedValue, conceptoDeduccion)

                    'cargamos los conceptos de percepciones
                    objEmpleados.colocar_percepciones(cbxEmpresa.SelectedValue, conceptoPercepcion)
                End Using
                GC.Collect()
            Catch ex As Exception
                MessageBoxes.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If 'en caso de que no haya ningun registro en el combobox

    End Sub

    ''' <summary>
    ''' Runs on every series change and from Load, and fetches the next folio for the selected
    ''' company, series and operation.
    ''' </summary>
    Private Sub TraerSeries() Handles cbxSerie.SelectedIndexChanged
        ' And evaluates both conditions; without a selected company, the constructor below would
        ' fail on SelectedValue.ToString.
        If Not cbxEmpresa.SelectedValue Is Nothing And Not _estaLlenando Then
            'Obtenemos el número de la factura
            Dim objComprobante As New clsEvlaFen(cbxEmpresa.SelectedValue.ToString)
            objComprobante.obtener_numero_factura(cbxSerie.Text, clsEmpresas.Operaciones.NOMINA_WEB)
            txtFolio.Text = objComprobante.FacturaOriginal
            'Guargamos el valor original en la propiedad Tag
            txtFolio.Tag = txtFolio.Text
            objComprobante.Dispose()
            GC.Collect()
        End If

    End Sub
End Class
