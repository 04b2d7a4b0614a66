' Loads, validates and formats the fields of the employee editing control. CargarDatosIniciales
' fills the catalog combos. LlenarDatos reads a client record and then the employee record tied to
' that client's ID, and copies both into the controls. The address handlers chain from postal code
' to state, then to municipality, then to colony and locality. The shared _estaLlenando flag marks
' code-driven filling, so the SelectedIndexChanged handlers skip their cascading reloads while it
' is set. KeyPress handlers limit the characters each field accepts, and Leave/TextChanged
' handlers colour fields by whether their content passes a check.
Imports DevComponents.DotNetBar
Imports System.Text.RegularExpressions

Namespace MetroBill
Partial Public Class EmpleadoNuevoControl
    Inherits UserControl

#Region "Llenar datos controles"

    ''' <summary>
    ''' Disables saveButton when either lookup reports an error or the assignments throw. This keeps
    ''' the user from saving a partly filled form over an existing record.
    ''' </summary>
    Public Sub LlenarDatos()
        Dim DatosDelCliente As New clsCliente 'Creamos el objeto cliente
        Dim datosEmpleado As New clsEmpleados
        ' The employee lookup uses the ID returned in the client record, not IDCliente directly.
        ' So it runs only after the client lookup has succeeded.
        DatosDelCliente.obtener_datos(IDCliente) 'Buscamos los datos con el ID del cliente
        If DatosDelCliente.mensajeDeError = "" Then
            datosEmpleado.obtener_datos(DatosDelCliente.ID)
            If datosEmpleado.mensajeDeError = "" Then

                Try
                    ' Setting the state, municipality and colony text below would otherwise fire
                    ' the cascading handlers, which reload the lists and can replace the values
                    ' being loaded.
                    _estaLlenando = True
                    With DatosDelCliente
                        txtCodigoCliente.Text = .codigo
                        txtNombre.Text = .razonSocial
                        txtRFC.Text = .RFC
                        txtFolioRFC.Text = .folioRFC
                        txtCURP.Text = .CURP
                        txtFolioCURP.Text = .folioCURP
                        cbxPersona.SelectedValue = .persona
                        cbxMetodoPago.SelectedValue = .MetodoDePago
                        cbxCondicionesPago.SelectedValue = .condicionPagoID
                        txtNumCtaPago.Text = .NumCtaPago
                        txtTelefono.Text = .telefono
                        txtFax.Text = .fax
                        txtCorreo.Text = .correo
                        txtContacto.Text = .contacto
                        txtCalle.Text = .calle
                        txtNoExt.Text = .noExterior
                        txtNoInt.Text = .noInterior
                        txtReferencia.Text = .referencia
                        txtPais.Text = .pais
                        txtCP.Text = .codigoPostal
                        cbxMunicipio.Text = .municipio
                        cbxEstado.Text = .estado
                        cbxColonia.Text = .colonia
                        cbxLocalidad.Text = .localidad
                    End With
                    With datosEmpleado
                        txtNumSeguridadSocial.Text = .numeross
                        cbxTipoRegimen.SelectedValue = .tipoRegimen
                        txtCLABE.Text = .clabe
                        cbxBanco.SelectedValue = .banco
                        cbxPuesto.SelectedValue = .puestoID
                        cbxDepartamento.SelectedValue = .departamentoID
                        cbxTipoContrato.SelectedValue = .tipoContratoID
                        cbxTipoJornada.SelectedValue = .tipoJornadaID
                        ' FormatCurrency uses the current culture. The salary Validated handlers
                        ' can parse this text back, because IsNumeric and CDbl accept
                        ' currency-formatted strings.
                        txtSalarioBase.Text = FormatCurrency(.salarioBase)
                        cbxRiesgoPuesto.Text = .riesgoPuesto
                        txtSalarioDiario.Text = FormatCurrency(.salarioDiario)
                        cbxPeriodicidadPago.SelectedValue = .periodicidadPagoID
                        dtpFechaContrato.Value = .fechaContrato
                        ' Ticks the checkbox once the picker holds the stored date. Through
                        ' chbFechaContrato_CheckedChanged, this also enables the picker. A date
                        ' the picker rejects throws and lands in the Catch below.
                        If dtpFechaContrato.Value = .fechaContrato Then chbFechaContrato.Checked = True
                        txtNumEmpleado.Text = .numero
                        cbxSindicalizado.Text = .sindicalizado
                        ' An empty stored entity falls back to the "GRO" value, so the combo never
                        ' starts without a selection.
                        If .entidadFederativa <> "" Then
                            cbxEntidadFed.SelectedValue = .entidadFederativa
                        Else
                            cbxEntidadFed.SelectedValue = "GRO"
                        End If
                    End With
                    ' Also reset in the Catch. Otherwise a failed assignment would leave the flag
                    ' set and silence the address cascades for the rest of the session.
                    _estaLlenando = False
                Catch ex As Exception
                    MessageBoxes.Show("Hubo un error al colocar los datos" & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    _estaLlenando = False
                    saveButton.Enabled = False
                End Try

            Else
                MessageBoxes.Show("Ocurrió un error al obtener los datos del empleado" & datosEmpleado.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                saveButton.Enabled = False
            End If
        Else
            MessageBoxes.Show("Ocurrió un error al obtener los datos del empleado" & vbNewLine & DatosDelCliente.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            saveButton.Enabled = False
        End If

        ' Runs whether or not the load succeeded. The title and the visibility of the save-and-add
        ' button depend only on whether _IDCliente is set.
        If _IDCliente = Nothing Then
            lblTitulo.Text = "Nuevo Empleado"
            btnGuardarYAgregar.Visible = True
        Else
            lblTitulo.Text = "Datos del Empleado"
            btnGuardarYAgregar.Visible = False
        End If
    End Sub

#End Region

#Region "Domicilio y validaciones"
    ''' <summary>
    ''' Looks up only when exactly five characters are present. A shorter or longer code leaves the
    ''' address fields untouched.
    ''' </summary>
    Private Sub txtCP_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCP.Validated
        If txtCP.Text <> "" And txtCP.Text.Length = 5 Then
            Dim BusquedaDomicilio As New clsBusquedaDomicilio
            BusquedaDomicilio.obtener_ubicacion(txtCP.Text)
            If BusquedaDomicilio.mensajeDeError = "" Then
                ' An error message or an empty entity from the lookup means no match, and the
                ' fields keep their current text.
                If BusquedaDomicilio.entidadFederativa <> "" Then
                    With BusquedaDomicilio
                        txtPais.Text = "México"
                        ' Raised so that setting cbxEstado and cbxMunicipio does not trigger their
                        ' handlers. Those handlers would reload the municipality and colony lists,
                        ' discarding the lookup's colonies for this postal code.
                        _estaLlenando = True
                        cbxEstado.Text = .entidadFederativa
                        cbxLocalidad.Text = .localidad
                        cbxMunicipio.Text = .municipio
                        BusquedaDomicilio.LlenarColoniaPorCodigo(txtCP.Text, cbxColonia)
                        _estaLlenando = False
                    End With
                End If
            End If
            BusquedaDomicilio.Dispose()
            GC.Collect()
        End If
    End Sub

    ''' <summary>
    ''' Loads the state list lazily on first focus. Later focus events find Items non-empty and skip
    ''' the query.
    ''' </summary>
    Private Sub cbxEstado_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxEstado.GotFocus
        Dim BusquedaDomicilio As New clsBusquedaDomicilio
        If cbxEstado.Items.Count = 0 Then
            _estaLlenando = True
            BusquedaDomicilio.LlenarEstado(cbxEstado)
            _estaLlenando = False
        End If
        BusquedaDomicilio.Dispose()
        GC.Collect()
    End Sub

    Private Sub cbxEstado_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxEstado.SelectedIndexChanged
        Dim BusquedaDomicilio As New clsBusquedaDomicilio
        ' Only a user-driven change, with _estaLlenando clear, reloads municipalities. The flag
        ' stays raised during the reload so the municipality handler doesn't cascade while its
        ' list is replaced.
        If cbxEstado.SelectedIndex > -1 And Not _estaLlenando Then
            _estaLlenando = True
            BusquedaDomicilio.LlenarMunicipio(cbxEstado.Text, cbxMunicipio)
            _estaLlenando = False
        End If
        BusquedaDomicilio.Dispose()
        GC.Collect()
    End Sub

    Private Sub cbxMunicipio_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxMunicipio.SelectedIndexChanged
        ' Colonies and localities are looked up by the state and municipality text, so both combos
        ' must show the names the lookup class expects.
        If cbxMunicipio.SelectedIndex > -1 And Not _estaLlenando Then
            Dim BusquedaDomicilio As New clsBusquedaDomicilio
            _estaLlenando = True
            BusquedaDomicilio.LlenarColonia(cbxEstado.Text, cbxMunicipio.Text, cbxColonia)
            BusquedaDomicilio.LlenarLocalidad(cbxEstado.Text, cbxMunicipio.Text, cbxLocalidad)
            _estaLlenando = False
            BusquedaDomicilio.Dispose()
            GC.Collect()
        End If
    End Sub

    ''' <summary>
    ''' An empty field is skipped, so clearing it keeps whatever colour was set last.
    ''' </summary>
    Private Sub txtRFC_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRFC.Leave
        If txtRFC.Text <> "" Then
            Dim ValidaCliente As New clsCliente
            If ValidaCliente.validar_RFC(txtRFC.Text) Then
                txtRFC.BackColor = Color.LightGreen
                ' Picks the person type from the length of a structurally valid RFC. For example,
                ' a 12-character RFC selects value 2 and any other accepted length selects value
                ' 1.
                If txtRFC.Text.Length = 12 Then
                    cbxPersona.SelectedValue = 2
                Else
                    cbxPersona.SelectedValue = 1
                End If
            Else
                txtRFC.BackColor = Color.LightSalmon
                ToastNotification.Show(Me, "Estructura de RFC incorrecta." & vbNewLine & "Por favor introduzca un RFC correcto.", My.Resources.advertencia32, 5000, eToastGlowColor.Orange, eToastPosition.BottomCenter)
            End If
            ValidaCliente.Dispose()
            GC.Collect()
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the RFC check: green when validar_CURP accepts the text, salmon plus a
    ''' five-second toast otherwise. Empty text leaves the colour as it was.
    ''' </summary>
    Private Sub txtCURP_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCURP.Leave
        If txtCURP.Text <> "" Then
            Dim ValidaCliente As New clsCliente
            If ValidaCliente.validar_CURP(txtCURP.Text) Then
                txtCURP.BackColor = Color.LightGreen
            Else
                txtCURP.BackColor = Color.LightSalmon
                ToastNotification.Show(Me, "Estructura de CURP incorrecta." & vbNewLine & "Por favor introduzca una clave CURP correcta.", My.Resources.advertencia32, 5000, eToastGlowColor.Orange, eToastPosition.BottomCenter)
            End If
            ValidaCliente.Dispose()
            GC.Collect()
        End If
    End Sub

    ''' <summary>
    ''' The toast shows the validator's own MensajeDeError first, so the user sees why the address
    ''' was rejected.
    ''' </summary>
    Private Sub txtCorreo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCorreo.Leave
        If txtCorreo.Text <> "" Then
            Dim ValidaCorreo As New clsCorreo
            If ValidaCorreo.Validar_correos(txtCorreo.Text) Then
                txtCorreo.BackColor = Color.LightGreen
            Else
                txtCorreo.BackColor = Color.LightSalmon
                ToastNotification.Show(Me, ValidaCorreo.MensajeDeError & vbNewLine & "Por favor introduzca un correo electrónico correcto.", My.Resources.advertencia32, 5000, eToastGlowColor.Orange, eToastPosition.BottomCenter)
            End If
            ValidaCorreo.Dispose()
            GC.Collect()
        End If
    End Sub

    Private Sub txtRFC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRFC.KeyPress
        ' Letters (including accented ones such as Ñ), digits, control keys like Backspace, and
        ' "&" are let through. Every other key is swallowed.
        If Not (Char.IsDigit(e.KeyChar) Or Char.IsLetter(e.KeyChar) Or Char.IsControl(e.KeyChar) Or e.KeyChar = "&") Then e.Handled = True
    End Sub

    Private Sub txtCURP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCURP.KeyPress
        If Not (Char.IsDigit(e.KeyChar) Or Char.IsLetter(e.KeyChar) Or Char.IsControl(e.KeyChar)) Then e.Handled = True
    End Sub

    Private Sub txtTelefono_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTelefono.KeyPress
        ' Digits and hyphens only, so separators such as spaces or parentheses can't be typed.
        If Not (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Or e.KeyChar = "-") Then e.Handled = True
    End Sub

    Private Sub txtCP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCP.KeyPress
        If Not (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar)) Then e.Handled = True
    End Sub

    Private Sub txtPais_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPais.KeyPress
        ' Letters only, so a multi-word country name can't be typed with a space. The postal-code
        ' lookup writes "México" directly.
        If Not (Char.IsLetter(e.KeyChar) Or Char.IsControl(e.KeyChar)) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Allows letters, digits, comma, period and separators such as space. Because
    ''' cbxTipoRegimen_KeyPress also handles these two combos and always sets Handled, and this
    ''' handler never sets it to False, their key presses end up suppressed either way.
    ''' </summary>
    Private Sub cbxEstado_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbxMunicipio.KeyPress, cbxEstado.KeyPress
        If Not (Char.IsLetter(e.KeyChar) Or Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Or e.KeyChar = "," Or e.KeyChar = "." Or Char.IsSeparator(e.KeyChar)) Then e.Handled = True
    End Sub

    Private Sub txtNumSeguridadSocial_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumSeguridadSocial.KeyPress
        ' Only digits and control keys reach the text. The TextChanged handler then checks the
        ' length.
        If Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Restricts typing to digits. Pasted text is still checked by txtCLABE_TextChanged.
    ''' </summary>
    Private Sub txtCLABE_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCLABE.KeyPress
        If Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txtCLABE_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCLABE.TextChanged
        ' Needs 10 to 18 digits and nothing else. For example, a 9-digit value and an empty field
        ' both show _colError, while an 18-digit value turns white.
        If Not Regex.IsMatch(txtCLABE.Text, "^[0-9]{10,18}$") Then
            txtCLABE.BackColor = _colError
        Else
            txtCLABE.BackColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' Blocks every typed key, so these combos change only by picking from their lists. This keeps
    ''' SelectedValue tied to a catalog row.
    ''' </summary>
    Private Sub cbxTipoRegimen_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbxMunicipio.KeyPress, cbxEstado.KeyPress, cbxTipoContrato.KeyPress, cbxTipoJornada.KeyPress, cbxBanco.KeyPress, cbxTipoRegimen.KeyPress, cbxDepartamento.KeyPress, cbxPuesto.KeyPress
        e.Handled = True
    End Sub
#End Region

#Region "Datos Iniciales"
    Private Sub CargarDatosIniciales()
        ' Skipped while another fill is in progress, so it can't re-enter mid-load.
        If Not _estaLlenando Then
            Dim EmpresaCliente As New clsCliente 'Creamos el objeto Cliente
            Dim ObjMetodoPago As New clsMetodoPago 'Creamos el objeto Método de pago.
            ' Raised only while the company combo is bound, so cbxEmpresa_SelectedIndexChanged
            ' doesn't switch companies as items appear. Finally clears it even when binding fails.
            _estaLlenando = True
            Try
                Dim EmpresaDatos As New clsEmpresas
                Using (EmpresaDatos)
                    EmpresaDatos.colocar_empresas(cbxEmpresa)
                End Using
            Catch ex As Exception
                MessageBoxes.Show("No se pudo cargar correctamente la información de un elemento del formulario." & vbNewLine & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                _estaLlenando = False
            End Try
            Try
                'Rellenar combo de tipo REGIMEN
                Using cone As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
                    ' Each catalog query aliases its columns to id and descripcion, so every combo
                    ' uses the same DisplayMember and ValueMember. Any failure in this Try leaves
                    ' the later combos unfilled and shows a single message.
                    cbxTipoRegimen.DataSource = cone.consultar_tabla("SELECT  reg_ID as id, reg_descripcion as descripcion FROM cat_regimenempleado ORDER BY reg_ID")
                    cbxTipoRegimen.DisplayMember = "descripcion"
                    cbxTipoRegimen.ValueMember = "id"
                    cbxBanco.DataSource = cone.consultar_tabla("SELECT  ban_ID as id, ban_nombre as descripcion FROM cat_bancos ORDER BY ban_ID")
                    cbxBanco.DisplayMember = "descripcion"
                    cbxBanco.ValueMember = "id"
                    cbxPuesto.DataSource = cone.consultar_tabla("SELECT  pto_ID as id, pto_descripcion as descripcion FROM cat_puestos ORDER BY pto_ID")
                    cbxPuesto.DisplayMember = "descripcion"
                    cbxPuesto.ValueMember = "id"
                    cbxDepartamento.DataSource = cone.consultar_tabla("SELECT  dep_ID as id, dep_descripcion as descripcion FROM cat_departamentos ORDER BY dep_ID")
                    cbxDepartamento.DisplayMember = "descripcion"
                    cbxDepartamento.ValueMember = "id"
                    cbxTipoContrato.DataSource = cone.consultar_tabla("SELECT con_ID as id, con_descripcion as descripcion FROM cat_tipocontrato ORDER BY con_ID")
                    cbxTipoContrato.DisplayMember = "descripcion"
                    cbxTipoContrato.ValueMember = "id"
                End Using

                ' Shift types and pay periodicity come from the same helper. It is disposed as
                ' soon as both combos are filled.
                Using Jornadas As New clsJornadas
                    Jornadas.colocar_Jornadas(cbxTipoJornada)
                    Jornadas.colocar_Periodicidad(cbxPeriodicidadPago)
                End Using

                EmpresaCliente.colocar_tipo_persona(cbxPersona)
                ObjMetodoPago.colocar_metodo_pago(cbxMetodoPago)
                EmpresaCliente.colocar_condicion_pago(cbxCondicionesPago)
                Using Empleados As New clsEmpleados
                    ' The entity combo filled here is the one LlenarDatos sets by SelectedValue,
                    ' including its "GRO" fallback.
                    Empleados.colocar_entidadFederaritva(cbxEntidadFed)
                    Empleados.colocar_sindicalizado(cbxSindicalizado)
                End Using
            Catch ex As Exception
                MessageBoxes.Show("No se pudo cargar correctamente la información de un elemento del formulario." & vbNewLine & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            EmpresaCliente.Dispose()
            GC.Collect()
        End If
    End Sub
#End Region

#Region "Obligatoria NEGRITA NEGRO"
    ''' <summary>
    ''' Marks required fields by turning crimson and bold any LabelX whose text contains "*". It
    ''' only looks at direct children of GroupBoxes sitting directly in the two tab panels. LabelX18
    ''' is styled separately after the loops.
    ''' </summary>
    Private Sub ColocarObligatorios()
        'Ciclo at través del SuperTabControlPanel1
        For Each GrupoControles As Control In SuperTabControlPanel1.Controls
            'Revisar si es GroupCOntrols
            If TypeOf GrupoControles Is GroupBox Then
                'ciclo a traves de los GroupControls
                For Each Etiqueta As Control In GrupoControles.Controls
                    'Revelor si es una etiqueta
                    If TypeOf Etiqueta Is LabelX Then
                        'Revisar su nombre
                        If Etiqueta.Text.Contains("*") Then
                            Etiqueta.ForeColor = Color.Crimson
                            Etiqueta.Font = New Font(Etiqueta.Font, FontStyle.Bold)
                        End If
                    End If
                Next
            End If
        Next
        For Each GrupoControles As Control In SuperTabControlPanel2.Controls
            'Revisar si es GroupCOntrols
            If TypeOf GrupoControles Is GroupBox Then
                'ciclo a traves de los GroupControls
                For Each Etiqueta As Control In GrupoControles.Controls
                    'Revelor si es una etiqueta
                    If TypeOf Etiqueta Is LabelX Then
                        'Revisar su nombre
                        If Etiqueta.Text.Contains("*") Then
                            Etiqueta.ForeColor = Color.Crimson
                            Etiqueta.Font = New Font(Etiqueta.Font, FontStyle.Bold)
                        End If
                    End If
                Next
            End If
        Next
        ' Styled unconditionally, regardless of its text.
        LabelX18.ForeColor = Color.Crimson
        LabelX18.Font = New Font(LabelX18.Font, FontStyle.Bold)
    End Sub
#End Region

#Region "Eventos"
    ''' <summary>
    ''' Runs on every repaint, so each marked label receives a newly built bold Font each time the
    ''' control paints.
    ''' </summary>
    Private Sub EmpleadoControl_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ColocarObligatorios()
    End Sub

    Private Sub txtNumEmpleado_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumEmpleado.KeyPress
        ' Employee number accepts only digits and control keys.
        If Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Rewrites the entry in the culture's currency format. For example, under a $#,##0.00 format,
    ''' "1500" becomes "$1,500.00" and "abc" becomes "$0.00". An already formatted value passes
    ''' IsNumeric and stays the same.
    ''' </summary>
    Private Sub txtSalarioBase_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSalarioBase.Validated
        If IsNumeric(txtSalarioBase.Text) Then
            txtSalarioBase.Text = CDbl(txtSalarioBase.Text).ToString("C")
        Else
            txtSalarioBase.Text = 0.ToString("C")
        End If
    End Sub

    ''' <summary>
    ''' Same normalisation as the base salary, applied to the daily salary field.
    ''' </summary>
    Private Sub txtSalarioDiario_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSalarioDiario.Validated
        If IsNumeric(txtSalarioDiario.Text) Then
            txtSalarioDiario.Text = CDbl(txtSalarioDiario.Text).ToString("C")
        Else
            txtSalarioDiario.Text = 0.ToString("C")
        End If
    End Sub

    Private Sub chbFechaContrato_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chbFechaContrato.CheckedChanged
        ' The picker is editable only while the box is ticked. Ticking it with a MinValue date
        ' replaces that date with the current moment.
        dtpFechaContrato.Enabled = chbFechaContrato.Checked
        If chbFechaContrato.Checked And dtpFechaContrato.Value = Date.MinValue Then dtpFechaContrato.Value = Now
    End Sub

    Private Sub btnGuardarYAgregar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGuardarYAgregar.Click
        ' On a successful save the form is cleared and both buttons are re-enabled for the next
        ' entry. A failed save leaves the entered data in place.
        If Guardar_Empleado(False) Then
            limpiarDatos()
            btnGuardarYAgregar.Enabled = True
            saveButton.Enabled = True
        End If
    End Sub

    Private Sub cbxEmpresa_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxEmpresa.SelectedIndexChanged
        ' Ignored during programmatic fills, so binding the company list in CargarDatosIniciales
        ' doesn't load another company.
        If cbxEmpresa.SelectedIndex > -1 And Not _estaLlenando Then
            Using Empresas As New clsEmpresas
                ' Below setting 4, switching companies needs a non-empty ListaRFC. Otherwise the
                ' selection changes without loading anything. At 4 or above, the switch happens
                ' directly and without raising _estaLlenando.
                If My.Settings.TipoDesarrollo < 4 Then
                    If My.Settings.ListaRFC IsNot Nothing Then
                        If My.Settings.ListaRFC.Rows.Count > 0 Then
                            _estaLlenando = True
                            Empresas.cargar_otra_empresa(CInt(cbxEmpresa.SelectedValue), False)
                            _estaLlenando = False
                            ' Repaints the hosting form after the switch so it shows the newly
                            ' loaded company.
                            ParentForm.Refresh()
                        End If
                    End If
                Else
                    Empresas.cargar_otra_empresa(CInt(cbxEmpresa.SelectedValue), False)
                    ParentForm.Refresh()
                End If
            End Using
        End If
    End Sub

    Private Sub txtNumSeguridadSocial_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumSeguridadSocial.TextChanged
        ' Accepts 1 to 15 digits. An empty field fails the pattern, so a blank number shows
        ' _colError until something is typed.
        If Not Regex.IsMatch(txtNumSeguridadSocial.Text, "^[0-9]{1,15}$") Then
            txtNumSeguridadSocial.BackColor = _colError
        Else
            txtNumSeguridadSocial.BackColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' Formats both salary fields on load, so empty designer text shows as zero currency and the
    ''' Validated handlers always start from a currency-formatted value.
    ''' </summary>
    Private Sub EmpleadoNuevoControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If IsNumeric(txtSalarioBase.Text) Then
            txtSalarioBase.Text = CDbl(txtSalarioBase.Text).ToString("C")
        Else
            txtSalarioBase.Text = 0.ToString("C")
        End If
        If IsNumeric(txtSalarioDiario.Text) Then
            txtSalarioDiario.Text = CDbl(txtSalarioDiario.Text).ToString("C")
        Else
            txtSalarioDiario.Text = 0.ToString("C")
        End If
    End Sub
#End Region

End Class
End Namespace
