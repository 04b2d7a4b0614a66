''' <summary>
''' Client part of the invoice panels (CFDI, CFDI 3.3, constructores, carta porte, nómina). The panel
''' keeps one instance, fills it with ColocarCliente or with what the user types, and reads the
''' receptor's data back from its controls. lblCodigoCliente shows "[CODIGO]" while the client is not
''' stored yet; saving through Guardar_Cliente_Auto (or the Guardar button) stores it with clsCliente
''' and puts its code there.
''' </summary>
Public Class frmClienteNuevo

    ''' <summary>
    ''' Control that gets the focus the next time the form is shown.
    ''' </summary>
    Public Enum ElementoEnfocado
        Ninguno = 0
        RFC = 1
        Nombre = 2
        Calle = 3
        Pais = 4
    End Enum

#Region "Variables"
    Private _ID As Integer = 0
    Private _Foco As ElementoEnfocado = ElementoEnfocado.Ninguno
    Private _estaLlenando As Boolean = False
    ' Data of the client that this form does not show; kept so that an update does not erase it.
    Private _persona As Integer = 1
    Private _folioRFC As String = ""
    Private _CURP As String = ""
    Private _folioCURP As String = ""
    Private _fax As String = ""
    Private _contacto As String = ""
    Private _vendedorID As Integer = 1
    Private _condicionPagoID As Integer = 1
    Private _metodoPagoID As Integer = 1
    Private _numCtaPago As String = ""
#End Region

#Region "Propiedades"
    ''' <summary>
    ''' cli_ID of the client shown, 0 while it is not stored.
    ''' </summary>
    Public ReadOnly Property ID() As Integer
        Get
            Return _ID
        End Get
    End Property

    Public Property Foco() As ElementoEnfocado
        Get
            Return _Foco
        End Get
        Set(ByVal value As ElementoEnfocado)
            _Foco = value
        End Set
    End Property
#End Region

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Dim cliente As New clsCliente
        cliente.colocar_tipo_persona(cbxPersona)
        cliente.Dispose()
        GC.Collect()
    End Sub

#Region "Funciones y Métodos"
    ''' <summary>
    ''' Shows a client loaded by one of clsCliente's obtener_datos methods.
    ''' </summary>
    Public Sub ColocarCliente(ByVal cliente As clsCliente)
        _estaLlenando = True
        With cliente
            _ID = .ID
            lblCodigoCliente.Text = .codigo
            _persona = .persona
            cbxPersona.SelectedValue = .persona
            txtRFC.Text = .RFC
            txtNombre.Text = .razonSocial
            txtCorreo.Text = .correo
            txtTelefono.Text = .telefono
            txtCalle.Text = .calle
            txtNoExt.Text = .noExterior
            txtNoInt.Text = .noInterior
            txtCP.Text = .codigoPostal
            cbxColonia.Text = .colonia
            cbxLocalidad.Text = .localidad
            cbxMunicipio.Text = .municipio
            cbxEstado.Text = .estado
            txtPais.Text = .pais
            txtReferencia.Text = .referencia
            _folioRFC = .folioRFC
            _CURP = .CURP
            _folioCURP = .folioCURP
            _fax = .fax
            _contacto = .contacto
            _vendedorID = .vendedorID
            _condicionPagoID = .condicionPagoID
            _metodoPagoID = .MetodoDePago
            _numCtaPago = .NumCtaPago
        End With
        _estaLlenando = False
    End Sub

    ''' <summary>
    ''' Stores the client without asking: a client already stored (ID > 0) is updated, otherwise it
    ''' is inserted with the next code and linked to the current company. Returns True on success.
    ''' </summary>
    Public Function Guardar_Cliente_Auto() As Boolean
        Dim cliente As New clsCliente
        Dim persona As Integer = _persona
        Dim resultado As Boolean = False

        If cbxPersona.SelectedValue IsNot Nothing AndAlso IsNumeric(cbxPersona.SelectedValue) Then persona = CInt(cbxPersona.SelectedValue)
        cliente.EmpresaID = My.Settings.EmpresaID.ToString

        If _ID > 0 Then
            cliente.actualizar_datos(_ID.ToString, lblCodigoCliente.Text, persona, txtNombre.Text, txtRFC.Text.Trim, _folioRFC, _CURP, _folioCURP,
                                     txtCorreo.Text.Trim, txtTelefono.Text, _fax, _contacto, _metodoPagoID, _vendedorID, _condicionPagoID,
                                     txtCalle.Text, txtNoExt.Text, txtNoInt.Text, cbxColonia.Text, cbxLocalidad.Text, txtReferencia.Text,
                                     cbxMunicipio.Text, cbxEstado.Text, txtPais.Text, txtCP.Text, _numCtaPago, False)
            resultado = (cliente.mensajeDeError = "")
            If resultado Then _persona = persona
        Else
            Dim strID As String = cliente.insertar_cliente("", persona, txtNombre.Text, txtRFC.Text.Trim, _folioRFC, _CURP, _folioCURP,
                                     txtCorreo.Text.Trim, txtTelefono.Text, _fax, _contacto, _metodoPagoID, _vendedorID, _condicionPagoID,
                                     txtCalle.Text, txtNoExt.Text, txtNoInt.Text, cbxColonia.Text, cbxLocalidad.Text, txtReferencia.Text,
                                     cbxMunicipio.Text, cbxEstado.Text, txtPais.Text, txtCP.Text, _numCtaPago, False)
            If cliente.mensajeDeError = "" And IsNumeric(strID) Then
                _ID = CInt(strID)
                _persona = persona
                lblCodigoCliente.Text = cliente.codigo
                resultado = True
            End If
        End If

        If Not resultado Then
            MessageBoxes.Show("Hubo un error al guardar el cliente" & vbNewLine & cliente.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        cliente.Dispose()
        GC.Collect()
        Return resultado
    End Function

    Private Sub btnGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGuardar.Click
        If txtRFC.Text.Trim.Length < 12 Then
            MessageBoxes.Show("El RFC debe constar de al menos 12 caracteres", "RFC incorrecto", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtRFC.Focus()
        ElseIf txtNombre.Text.Trim = "" Then
            MessageBoxes.Show("El nombre del cliente no puede estar vacío", "Información faltante", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtNombre.Focus()
        ElseIf Guardar_Cliente_Auto() Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub frmClienteNuevo_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' The panel keeps this form and shows it again and again, so this runs on every showing.
        If Not Me.Visible Then Return
        ' The person type is selected here, once the list is bound.
        If cbxPersona.Items.Count > 0 Then cbxPersona.SelectedValue = _persona
        ' The focus asked for by the panel is used once.
        Select Case _Foco
            Case ElementoEnfocado.RFC : Me.ActiveControl = txtRFC
            Case ElementoEnfocado.Nombre : Me.ActiveControl = txtNombre
            Case ElementoEnfocado.Calle : Me.ActiveControl = txtCalle
            Case ElementoEnfocado.Pais : Me.ActiveControl = txtPais
        End Select
        _Foco = ElementoEnfocado.Ninguno
    End Sub

    Private Sub txtCP_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCP.Validated
        ' A five-digit postal code fills state, municipality, locality and colonies.
        If txtCP.Text.Length = 5 And Not _estaLlenando Then
            Dim BusquedaDomicilio As New clsBusquedaDomicilio
            BusquedaDomicilio.obtener_ubicacion(txtCP.Text)
            If BusquedaDomicilio.mensajeDeError = "" And BusquedaDomicilio.entidadFederativa <> "" Then
                _estaLlenando = True
                txtPais.Text = "México"
                cbxEstado.Text = BusquedaDomicilio.entidadFederativa
                cbxMunicipio.Text = BusquedaDomicilio.municipio
                cbxLocalidad.Text = BusquedaDomicilio.localidad
                BusquedaDomicilio.LlenarColoniaPorCodigo(txtCP.Text, cbxColonia)
                _estaLlenando = False
            End If
            BusquedaDomicilio.Dispose()
            GC.Collect()
        End If
    End Sub
#End Region

End Class
