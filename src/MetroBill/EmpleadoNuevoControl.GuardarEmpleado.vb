' Hosts an employee form whose Guardar_Empleado either inserts a new employee or updates an
' existing one, depending on whether IDCliente is empty. A save runs in a fixed order: optional
' confirmation, then CamposValidos, then the data-layer calls, then a check of each object's
' mensajeDeError. Validation reads the LightSalmon background that other handlers place on
' malformed fields, and limpiarDatos resets those backgrounds along with the values. Save and
' cancel buttons get their commands from the Commands property.
Imports DevComponents.Editors
Imports DevComponents.DotNetBar

Namespace MetroBill
Partial Public Class EmpleadoNuevoControl
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Declared WithEvents so handlers elsewhere in the partial class can attach to these controls
    ''' with Handles clauses.
    ''' </summary>
    Public WithEvents txtNumCtaPago As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents LabelX32 As DevComponents.DotNetBar.LabelX
    Private WithEvents btnGuardarYAgregar As DevComponents.DotNetBar.ButtonX
    Private WithEvents LabelX33 As DevComponents.DotNetBar.LabelX

    ''' <summary>
    ''' The auto-property's backing field _IDCliente is read directly in Guardar_Empleado; an empty
    ''' value selects the insert path, and any other value selects the update path for that record.
    ''' </summary>
    Public Property IDCliente As String = ""

    ''' <summary>
    ''' Re-assigning the same instance is ignored, so OnCommandsChanged runs only when the reference
    ''' actually changes.
    ''' </summary>
    Public Property Commands As MetroBillCommands
        Get
            Return Me._Commands
        End Get
        Set(ByVal value As MetroBillCommands)
            If Not value Is Me._Commands Then
                Dim oldValue As MetroBillCommands = Me._Commands
                Me._Commands = value
                Me.OnCommandsChanged(oldValue, value)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Binds saveButton and cancelButton to the employee Save and Cancel commands, or detaches both
    ''' when Commands is set to Nothing so the buttons keep no stale command.
    ''' </summary>
    Protected Overridable Sub OnCommandsChanged(ByVal oldValue As MetroBillCommands, ByVal newValue As MetroBillCommands)
        If Not newValue Is Nothing Then
            Me.saveButton.Command = newValue.EmpleadosCommands.Save
            Me.cancelButton.Command = newValue.EmpleadosCommands.Cancel
        Else
            Me.saveButton.Command = Nothing
            Me.cancelButton.Command = Nothing
        End If
    End Sub

    ''' <summary>
    ''' InitializeComponent must run first, because CargarDatosIniciales works with the controls it
    ''' creates.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        CargarDatosIniciales()
    End Sub

    ''' <summary>
    ''' Returns True only when the user confirms (or preguntar is False), every field passes
    ''' CamposValidos and neither data object reports an error. Cancelling the prompt or failing
    ''' validation falls through to the final Return False without touching the data layer.
    ''' </summary>
    Public Function Guardar_Empleado(ByVal preguntar As Boolean) As Boolean
        Dim guardar As Boolean = False
        '*************************************************
        If preguntar Then
            If MessageBoxes.Show("¿Desea guardar los datos del empleado?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                guardar = True
            End If
        Else
            guardar = True

        End If
        If guardar Then

            If CamposValidos() Then
                Dim resultado As Boolean = False
                Dim empleado As New clsEmpleados
                Dim cliente As New clsCliente
                Dim fecha_default As Date = "1900-01-01"
                Dim riesgopuesto As String = ""
                ' With no risk class selected, riesgopuesto stays "" instead of throwing on
                ' SelectedItem.ToString().
                If cbxRiesgoPuesto.SelectedItem IsNot Nothing Then
                    riesgopuesto = cbxRiesgoPuesto.SelectedItem.ToString()
                End If
                'insertar empleado ******************************
                cliente.EmpresaID = cbxEmpresa.SelectedValue.ToString()
                ' Both objects get the company from cbxEmpresa, so an empty selection throws here
                ' before anything is saved.
                empleado.EmpresaID = cbxEmpresa.SelectedValue.ToString()
                If _IDCliente = "" Then
                    ' New record: a single insertar_empleado call carries both the general contact
                    ' data and the payroll data, passing the empty _IDCliente for both identifier
                    ' arguments.
                    empleado.insertar_empleado(
                            _IDCliente, _IDCliente,
                            cbxPersona.SelectedValue,
                            txtNombre.Text,
                            txtRFC.Text,
                            txtFolioRFC.Text,
                            txtCURP.Text,
                            txtFolioCURP.Text,
                            txtCorreo.Text,
                            txtTelefono.Text,
                            txtFax.Text,
                            txtContacto.Text,
                            cbxMetodoPago.SelectedValue,
                            1,
                            cbxCondicionesPago.SelectedValue.ToString(),
                            txtCalle.Text,
                            txtNoExt.Text,
                            txtNoInt.Text,
                            cbxColonia.Text,
                            cbxLocalidad.Text,
                            txtReferencia.Text,
                            cbxMunicipio.Text,
                            cbxEstado.Text,
                            txtPais.Text,
                            txtCP.Text,
                            txtNumCtaPago.Text,
                            txtNumEmpleado.Text,
                            cbxTipoRegimen.SelectedValue,
                            txtNumSeguridadSocial.Text,
                            cbxDepartamento.SelectedValue,
                            txtCLABE.Text,
                            cbxBanco.SelectedValue,
                            dtpFechaContrato.Value,
                            cbxPuesto.SelectedValue,
                            cbxTipoContrato.SelectedValue,
                            cbxTipoJornada.SelectedValue,
                            cbxPeriodicidadPago.SelectedValue,
                            txtSalarioBase.Text,
                            riesgopuesto, txtSalarioDiario.Text, False, cbxSindicalizado.SelectedValue.ToString(), cbxEntidadFed.SelectedValue.ToString())
                Else
                    ' Existing record: the shared contact data is written through clsCliente
                    ' first, then the payroll-specific data through clsEmpleados, both keyed by
                    ' _IDCliente. Each object records its own mensajeDeError, which is checked
                    ' afterwards.
                    cliente.actualizar_datos(
                            _IDCliente,
                            _IDCliente,
                            cbxPersona.SelectedValue,
                            txtNombre.Text,
                            txtRFC.Text,
                            txtFolioRFC.Text,
                            txtCURP.Text,
                            txtFolioCURP.Text,
                            txtCorreo.Text,
                            txtTelefono.Text,
                            txtFax.Text,
                            txtContacto.Text,
                            cbxMetodoPago.SelectedValue,
                            1,
                            cbxCondicionesPago.SelectedValue.ToString(),
                            txtCalle.Text,
                            txtNoExt.Text,
                            txtNoInt.Text,
                            cbxColonia.Text,
                            cbxLocalidad.Text,
                            txtReferencia.Text,
                            cbxMunicipio.Text,
                            cbxEstado.Text,
                            txtPais.Text,
                            txtCP.Text,
                            txtNumCtaPago.Text,
                            False)
                    empleado.actualizar_datos(
                                _IDCliente,
                                txtNumEmpleado.Text,
                                cbxTipoRegimen.SelectedValue,
                                txtNumSeguridadSocial.Text,
                                cbxDepartamento.SelectedValue,
                                txtCLABE.Text,
                                cbxBanco.SelectedValue,
                                dtpFechaContrato.Value,
                                cbxPuesto.SelectedValue,
                                cbxTipoContrato.SelectedValue,
                                cbxTipoJornada.SelectedValue,
                                cbxPeriodicidadPago.SelectedValue,
                                txtSalarioBase.Text, riesgopuesto, txtSalarioDiario.Text, False, cbxSindicalizado.SelectedValue.ToString(), cbxEntidadFed.SelectedValue.ToString())

                End If
                ' In VB a string that is Nothing compares equal to "", so an object that never set
                ' mensajeDeError counts as having succeeded. And evaluates both sides, so both
                ' messages are always read.
                If empleado.mensajeDeError = "" And cliente.mensajeDeError = "" Then
                    MessageBoxes.Show("Se guardó la información del empleado con éxito", "Éxito", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    resultado = True
                Else
                    ' Only one message is shown, and the employee error takes priority. For
                    ' example, if empleado reports nothing and cliente reports "cliente
                    ' duplicado", the user sees "empleado duplicado".
                    Dim errr = ""
                    If Not empleado.mensajeDeError Is Nothing Then
                        errr = empleado.mensajeDeError
                    End If
                    If errr = "" And Not cliente.mensajeDeError Is Nothing Then
                        errr = cliente.mensajeDeError.Replace("cliente", "empleado")
                    End If
                    MessageBoxes.Show("Hubo un error al guardar el empleado" & vbNewLine & errr, "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    resultado = False
                End If
                empleado.Dispose()
                ' The result is captured before cleanup so the caller sees the outcome of the
                ' save, not of the disposal.
                GC.Collect()
                Return resultado
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Resets every input to its starting state and returns focus to the name field on the first
    ''' tab.
    ''' </summary>
    Private Sub limpiarDatos()
        txtCodigoCliente.Text = ""
        txtNombre.Text = ""
        txtRFC.Text = ""
        ' Copying txtFolioRFC's background removes any LightSalmon error mark, so CamposValidos
        ' does not reject a freshly cleared form because of a previous entry.
        txtRFC.BackColor = txtFolioRFC.BackColor
        txtFolioRFC.Text = ""
        txtCURP.Text = ""
        txtCURP.BackColor = txtFolioRFC.BackColor
        txtFolioCURP.Text = ""
        cbxPersona.SelectedIndex = 0
        cbxMetodoPago.SelectedIndex = 0
        cbxCondicionesPago.SelectedIndex = 0
        txtNumCtaPago.Text = ""
        txtTelefono.Text = ""
        txtFax.Text = ""
        txtCorreo.Text = ""
        txtCorreo.BackColor = txtFolioRFC.BackColor
        txtContacto.Text = ""
        txtCalle.Text = ""
        txtNoExt.Text = ""
        txtNoInt.Text = ""
        txtReferencia.Text = ""
        txtPais.Text = "México"
        txtCP.Text = ""
        cbxMunicipio.Text = ""
        cbxEstado.Text = ""
        cbxColonia.Text = ""
        cbxLocalidad.Text = ""
        txtNumSeguridadSocial.Text = ""
        txtNumSeguridadSocial.BackColor = txtFolioRFC.BackColor
        cbxTipoRegimen.SelectedIndex = 0
        txtCLABE.Text = ""
        txtCLABE.BackColor = txtFolioRFC.BackColor
        cbxBanco.SelectedIndex = 0
        cbxPuesto.SelectedIndex = 0
        cbxDepartamento.SelectedIndex = 0
        cbxTipoContrato.SelectedIndex = 0
        cbxTipoJornada.SelectedIndex = 0
        ' FormatCurrency(0) fills the salary boxes with a zero formatted for the current culture,
        ' which also keeps them non-empty for CamposValidos.
        txtSalarioBase.Text = FormatCurrency(0)
        cbxRiesgoPuesto.SelectedIndex = 0
        txtSalarioDiario.Text = FormatCurrency(0)
        cbxPeriodicidadPago.SelectedIndex = 0
        dtpFechaContrato.Value = Nothing
        txtNumEmpleado.Text = ""
        cbxSindicalizado.Text = ""
        cbxEntidadFed.SelectedValue = "GRO"
        SuperTabControl1.SelectedTab = SuperTabItem1
        txtNombre.Select()
        txtNombre.Focus()
    End Sub

    ''' <summary>
    ''' Colour used to flag invalid fields. The checks in CamposValidos compare against
    ''' Color.LightSalmon itself, and Color equality also compares the colour's name, so marks must
    ''' be set with this named colour and not with an equal ARGB value.
    ''' </summary>
    Dim _colError As Color = Color.LightSalmon

    Private _estaLlenando As Boolean = False

    ''' <summary>
    ''' Checks fields in a fixed order and stops at the first failure: it shows a message, switches
    ''' to the tab holding the field and focuses that field. The order is CURP, name, RFC, the two
    ''' salaries, e-mail, social security number and CLABE.
    ''' </summary>
    Private Function CamposValidos() As Boolean


        Dim Clientes As New clsCliente
        Dim validar As New clsCorreo
        ' CURP is mandatory, and a non-empty CURP is rejected only when another handler has
        ' already marked it LightSalmon; its format is not re-checked here.
        If txtCURP.Text <> "" Then
            If txtCURP.BackColor = Color.LightSalmon Then
                MessageBoxes.Show("La CURP del empleado tiene un formato incorrecto.", "Datos inválidos", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning)
                SuperTabControl1.SelectedTab = SuperTabItem1
                txtCURP.Focus()
                Return False
            End If
        Else
            MessageBoxes.Show("La CURP del empleado es obligatoria.", "Datos Faltantes", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation)
            SuperTabControl1.SelectedTab = SuperTabItem1
            txtCURP.Focus()
            Return False
        End If


        ' Trim makes a name of only spaces count as empty, for example "   " fails.
        If txtNombre.Text.Trim = "" Then
            MessageBoxes.Show("El nombre no puede estar vacío", "Sin nombre", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            SuperTabControl1.SelectedTab = SuperTabItem1
            txtNombre.Focus()
            Return False
        End If

        ' RFC is not trimmed, so "   " passes the emptiness test and is left to validar_RFC to
        ' reject.
        If txtRFC.Text = "" Then
            MessageBoxes.Show("El RFC no puede ir vacio", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            SuperTabControl1.SelectedTab = SuperTabItem1
            txtRFC.Focus()
            Return False
        ElseIf Clientes.validar_RFC(txtRFC.Text) = False Then
            MessageBoxes.Show("El RFC tiene una estructura incorrecta.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            SuperTabControl1.SelectedTab = SuperTabItem1
            txtRFC.Focus()
            Return False
        End If

        ' Only emptiness is tested; whether the text parses as an amount is not checked here.
        If txtSalarioBase.Text = "" Then
            MessageBoxes.Show("El Salario Base no puede ir vacio", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            SuperTabControl1.SelectedTab = SuperTabItem2
            txtSalarioBase.Focus()
            Return False
        End If

        If txtSalarioDiario.Text = "" Then
            MessageBoxes.Show("El Salario Diario no puede ir vacio", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            SuperTabControl1.SelectedTab = SuperTabItem2
            txtSalarioDiario.Focus()
            Return False
        End If

        ' E-mail is optional. It is validated only when present, and the validator's own message
        ' explains the failure.
        If txtCorreo.Text <> "" And Not validar.Validar_correos(txtCorreo.Text) Then
            MessageBoxes.Show(validar.MensajeDeError, "Correo electronico incorrecto", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            SuperTabControl1.SelectedTab = SuperTabItem1
            txtCorreo.Focus()
            Return False
        End If

        ' The social security number and CLABE may be left empty; they block saving only when a
        ' handler has marked them LightSalmon.
        If txtNumSeguridadSocial.BackColor = Color.LightSalmon Then
            MessageBoxes.Show("El Número de Seguridad Social del Empleaddo tiene un formato incorrecto.", "Datos inválidos", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning)
            SuperTabControl1.SelectedTab = SuperTabItem2
            txtNumSeguridadSocial.Focus()
            Return False
        End If

        If txtCLABE.BackColor = Color.LightSalmon Then
            MessageBoxes.Show("La Cuenta Bancaria del Empleaddo tiene un formato incorrecto.", "Datos inválidos", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning)
            SuperTabControl1.SelectedTab = SuperTabItem2
            txtCLABE.Focus()

            Return False
        End If
        Return True
    End Function

End Class
End Namespace
