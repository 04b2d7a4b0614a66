Imports DevComponents.DotNetBar

Namespace MetroBill
''' <summary>
''' Panel of frmPrincipal to add a client or, with IDCliente and LlenarDatos, edit one. The client is
''' stored with clsCliente and linked to the chosen company, so it shows in the client list.
''' </summary>
Public Class ClienteNuevoControl

#Region "Variables"
    ''' <summary>
    ''' Set to True while code fills the controls itself and back to False afterwards;
    ''' txtCP_Validated checks it and skips the postal-code lookup while it is True.
    ''' </summary>
    Private _estaLlenando As Boolean = False
    ' Values of the stored client that this panel does not show; an update keeps them.
    Private _folioRFC As String = ""
    Private _folioCURP As String = ""
    ''' <summary>
    ''' A new client is saved with vendor 1 and empty folios, because only LlenarDatos replaces
    ''' these three values.
    ''' </summary>
    Private _vendedorID As Integer = 1
#End Region

#Region "Propiedades"
    ''' <summary>
    ''' cli_ID of the client being edited; empty for a new client.
    ''' </summary>
    Public Property IDCliente As String = ""

    ''' <summary>
    ''' The setter does nothing when given the same instance; otherwise it stores the new value
    ''' first and then calls OnCommandsChanged with both the old and the new one.
    ''' </summary>
    Public Property Commands() As MetroBillCommands
        Get
            Return _Commands
        End Get
        Set(ByVal value As MetroBillCommands)
            If value Is _Commands Then Return
            Dim oldValue As MetroBillCommands = _Commands
            _Commands = value
            OnCommandsChanged(oldValue, value)
        End Set
    End Property

    Private _Commands As MetroBillCommands

    ''' <summary>
    ''' Binds the save and cancel buttons to the client commands of newValue, or unbinds both when
    ''' it is Nothing.
    ''' </summary>
    Protected Overridable Sub OnCommandsChanged(ByVal oldValue As MetroBillCommands, ByVal newValue As MetroBillCommands)
        If Not newValue Is Nothing Then
            Me.saveButton.Command = newValue.ClientCommands.Save
            Me.cancelButton.Command = newValue.ClientCommands.Cancel
        Else
            Me.saveButton.Command = Nothing
            Me.cancelButton.Command = Nothing
        End If
    End Sub
#End Region

#Region "Funciones y Métodos"
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        CargarDatosIniciales()
    End Sub

    ''' <summary>
    ''' Fills the company, person type, payment condition and payment method lists. They share one
    ''' Try, so if one list fails, the lists after it stay empty and a single message is shown.
    ''' </summary>
    Private Sub CargarDatosIniciales()
        Dim cliente As New clsCliente
        Dim metodos As New clsMetodoPago
        Dim empresas As New clsEmpresas
        _estaLlenando = True
        Try
            empresas.colocar_empresas(cbxEmpresa)
            cliente.colocar_tipo_persona(cbxPersona)
            cliente.colocar_condicion_pago(cbxCondicionesPago)
            metodos.colocar_metodo_pago(cbxMetodoPago)
        Catch ex As Exception
            MessageBoxes.Show("No se pudo cargar correctamente la información de un elemento del formulario." & vbNewLine & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' The flag is cleared and the helpers are disposed after the Try, so this also happens
        ' when a list failed to load.
        _estaLlenando = False
        empresas.Dispose()
        metodos.Dispose()
        cliente.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Loads the client IDCliente into the panel.
    ''' </summary>
    Public Sub LlenarDatos()
        ' IDCliente must be set before this is called. On a failed load the save button is
        ' disabled, so the panel cannot store a client whose data was not loaded.
        Dim cliente As New clsCliente
        cliente.obtener_datos(IDCliente)
        If cliente.mensajeDeError = "" Then
            _estaLlenando = True
            With cliente
                txtCodigoCliente.Text = .codigo
                cbxPersona.SelectedValue = .persona
                txtRFC.Text = .RFC
                txtCURP.Text = .CURP
                txtNombre.Text = .razonSocial
                txtCorreo.Text = .correo
                txtTelefono.Text = .telefono
                txtFax.Text = .fax
                txtContacto.Text = .contacto
                cbxCondicionesPago.SelectedValue = .condicionPagoID
                cbxMetodoPago.SelectedValue = .MetodoDePago
                txtNumCtaPago.Text = .NumCtaPago
                txtCalle.Text = .calle
                txtNoExt.Text = .noExterior
                txtNoInt.Text = .noInterior
                txtCP.Text = .codigoPostal
                ' These four combos are set through Text rather than SelectedValue, so the stored
                ' wording is shown as it is.
                cbxColonia.Text = .colonia
                cbxLocalidad.Text = .localidad
                cbxMunicipio.Text = .municipio
                cbxEstado.Text = .estado
                txtPais.Text = .pais
                txtReferencia.Text = .referencia
                ' Kept so that an update writes these unseen values back unchanged.
                _folioRFC = .folioRFC
                _folioCURP = .folioCURP
                _vendedorID = .vendedorID
            End With
            _estaLlenando = False
            lblTitulo.Text = "Datos del Cliente"
        Else
            MessageBoxes.Show("Ocurrió un error al obtener los datos del cliente" & vbNewLine & cliente.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            saveButton.Enabled = False
        End If
        cliente.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Stores the client: inserted when IDCliente is empty, updated otherwise. Returns True only
    ''' after a successful save.
    ''' </summary>
    Public Function Guardar_Cliente(ByVal preguntar As Boolean) As Boolean
        ' With preguntar True, Cancel returns False before any validation or database work takes
        ' place.
        If preguntar Then
            If MessageBoxes.Show("¿Desea guardar los datos del cliente?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> DialogResult.OK Then Return False
        End If
        If Not CamposValidos() Then Return False

        Dim cliente As New clsCliente
        Dim resultado As Boolean
        ' CamposValidos has already rejected an empty company selection, so SelectedValue is not
        ' Nothing here.
        cliente.EmpresaID = cbxEmpresa.SelectedValue.ToString
        If IDCliente = "" Then
            Dim strID As String = cliente.insertar_cliente(txtCodigoCliente.Text.Trim, ValorCombo(cbxPersona), txtNombre.Text.Trim, txtRFC.Text.Trim, _folioRFC, txtCURP.Text.Trim, _folioCURP,
                                    txtCorreo.Text.Trim, txtTelefono.Text, txtFax.Text, txtContacto.Text, ValorCombo(cbxMetodoPago), _vendedorID, ValorCombo(cbxCondicionesPago),
                                    txtCalle.Text, txtNoExt.Text, txtNoInt.Text, cbxColonia.Text, cbxLocalidad.Text, txtReferencia.Text,
                                    cbxMunicipio.Text, cbxEstado.Text, txtPais.Text, txtCP.Text, txtNumCtaPago.Text, False)
            ' Storing the returned ID makes a later call to this function update the same client
            ' instead of inserting it a second time.
            If cliente.mensajeDeError = "" And strID <> "" Then IDCliente = strID
        Else
            ' Both branches send the same fields in the same order; the update adds the client ID
            ' in front.
            cliente.actualizar_datos(IDCliente, txtCodigoCliente.Text.Trim, ValorCombo(cbxPersona), txtNombre.Text.Trim, txtRFC.Text.Trim, _folioRFC, txtCURP.Text.Trim, _folioCURP,
                                    txtCorreo.Text.Trim, txtTelefono.Text, txtFax.Text, txtContacto.Text, ValorCombo(cbxMetodoPago), _vendedorID, ValorCombo(cbxCondicionesPago),
                                    txtCalle.Text, txtNoExt.Text, txtNoInt.Text, cbxColonia.Text, cbxLocalidad.Text, txtReferencia.Text,
                                    cbxMunicipio.Text, cbxEstado.Text, txtPais.Text, txtCP.Text, txtNumCtaPago.Text, False)
            ' A client edited under another company is linked to it too.
            If cliente.mensajeDeError = "" Then cliente.asignar_cliente_empresa(IDCliente, clsCliente.tipo_de_cliente.Cliente)
        End If

        ' The outcome depends only on mensajeDeError, for both the insert and the update.
        If cliente.mensajeDeError = "" Then
            MessageBoxes.Show("Se guardó la información del cliente con éxito", "Éxito", MessageBoxButtons.OK, MessageBoxIcon.Information)
            resultado = True
        Else
            MessageBoxes.Show("Hubo un error al guardar el cliente" & vbNewLine & cliente.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            resultado = False
        End If
        cliente.Dispose()
        GC.Collect()
        Return resultado
    End Function

    ''' <summary>
    ''' Shows a message and moves the focus to the first field that keeps the client from being
    ''' saved.
    ''' </summary>
    Private Function CamposValidos() As Boolean
        ' The checks run in a fixed order and only the first failure is reported. For example,
        ' with an empty name and a bad RFC, only the name message appears and txtNombre gets the
        ' focus. The RFC format is checked before the duplicate lookup, so a malformed RFC never
        ' reaches ExisteRfcCliente.
        Dim cliente As New clsCliente
        Dim mensaje As String = ""
        Dim control As Control = Nothing
        If cbxEmpresa.SelectedValue Is Nothing Then
            mensaje = "Seleccione la empresa del cliente" : control = cbxEmpresa
        ElseIf txtNombre.Text.Trim = "" Then
            mensaje = "El nombre del cliente no puede estar vacío" : control = txtNombre
        ElseIf Not cliente.validar_RFC(txtRFC.Text.Trim) Then
            mensaje = "El RFC no es válido" : control = txtRFC
        ElseIf cliente.ExisteRfcCliente(txtRFC.Text.Trim, IDCliente) Then
            mensaje = "El RFC del cliente ya se encuentra registrado" : control = txtRFC
        ElseIf txtCURP.Text.Trim <> "" And Not cliente.validar_CURP(txtCURP.Text.Trim) Then
            mensaje = "La CURP no es válida" : control = txtCURP
        End If
        cliente.Dispose()
        If mensaje <> "" Then
            MessageBoxes.Show(mensaje, "Información incorrecta", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Every branch that sets a message also sets control, so it is not Nothing here.
            control.Focus()
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Selected ID of a catalogue combo, or 1 (the first catalogue row) when the catalogue is empty.
    ''' </summary>
    Private Function ValorCombo(ByVal combo As ComboBox) As Integer
        ' Returns 1 when nothing is selected or the value is not numeric. A selected value of "3"
        ' returns 3.
        If combo.SelectedValue Is Nothing OrElse Not IsNumeric(combo.SelectedValue) Then Return 1
        Return CInt(combo.SelectedValue)
    End Function

    Private Sub txtCP_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCP.Validated
        ' A five-digit postal code fills state, municipality, locality and colonies.
        If txtCP.Text.Length = 5 And Not _estaLlenando Then
            Dim BusquedaDomicilio As New clsBusquedaDomicilio
            BusquedaDomicilio.obtener_ubicacion(txtCP.Text)
            ' When the lookup finds no state, the address fields keep whatever they held.
            If BusquedaDomicilio.mensajeDeError = "" And BusquedaDomicilio.entidadFederativa <> "" Then
                ' Raised during the auto-fill so that changes made here do not start another
                ' lookup.
                _estaLlenando = True
                txtPais.Text = "México"
                cbxEstado.Text = BusquedaDomicilio.entidadFederativa
                cbxMunicipio.Text = BusquedaDomicilio.municipio
                cbxLocalidad.Text = BusquedaDomicilio.localidad
                ' Replaces the colony list with the colonies that belong to this postal code.
                BusquedaDomicilio.LlenarColoniaPorCodigo(txtCP.Text, cbxColonia)
                _estaLlenando = False
            End If
            BusquedaDomicilio.Dispose()
            GC.Collect()
        End If
    End Sub
#End Region

End Class
End Namespace
