Imports DevComponents.DotNetBar

Namespace MetroBill
''' <summary>
''' Panel of frmPrincipal to add a supplier or, with IDProveedor and LlenarDatos, edit one. The
''' supplier is stored with clsProveedor, so it shows in the supplier list.
''' </summary>
Public Class ProveedorNuevoControl

#Region "Propiedades"
    ''' <summary>
    ''' prv_ID of the supplier being edited; empty for a new supplier.
    ''' </summary>
    Public Property IDProveedor As String = ""

    ''' <summary>
    ''' Assigning the instance already held returns at once, so OnCommandsChanged runs only on a
    ''' real change; the field is updated before the call, so an override reading Commands already
    ''' sees the new value.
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
    ''' Binds the panel's save and cancel buttons to the supplier commands; passing Nothing unbinds
    ''' both buttons.
    ''' </summary>
    Protected Overridable Sub OnCommandsChanged(ByVal oldValue As MetroBillCommands, ByVal newValue As MetroBillCommands)
        If Not newValue Is Nothing Then
            Me.saveButton.Command = newValue.ProveedoresCommands.Save
            Me.cancelButton.Command = newValue.ProveedoresCommands.Cancel
        Else
            Me.saveButton.Command = Nothing
            Me.cancelButton.Command = Nothing
        End If
    End Sub
#End Region

#Region "Funciones y Métodos"
    ''' <summary>
    ''' The payment-condition list is filled through clsCliente, so suppliers are offered the same
    ''' conditions as clients.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Dim cliente As New clsCliente
        cliente.colocar_condicion_pago(cbxCondicion)
        cliente.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Loads the supplier IDProveedor into the panel.
    ''' </summary>
    Public Sub LlenarDatos()
        ' IDProveedor must be set before this call, because it is the key used for the lookup.
        Dim proveedor As New clsProveedor
        proveedor.obtener_datos(IDProveedor)
        If proveedor.mensajeDeError = "" Then
            With proveedor
                txtCodigoProveedor.Text = .codigoProveedor
                txtRFC.Text = .RFC
                txtNombre.Text = .razonSocial
                txtCorreo.Text = .Correo
                txtTelefono.Text = .telefono
                txtFax.Text = .fax
                txtContacto.Text = .contacto
                ' A non-numeric condition is skipped, so the combo keeps whatever selection it
                ' already had.
                If IsNumeric(.condicion) Then cbxCondicion.SelectedValue = CInt(.condicion)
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
            End With
            ' The title changes only on a successful load; on failure the fields keep their
            ' previous contents.
            lblTitulo.Text = "Datos del Proveedor"
        Else
            MessageBoxes.Show("Ocurrió un error al obtener los datos del proveedor" & vbNewLine & proveedor.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' After a failed load the save button is disabled, so the panel cannot store the
            ' supplier.
            saveButton.Enabled = False
        End If
        proveedor.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Stores the supplier: inserted when IDProveedor is empty, updated otherwise. Returns True only
    ''' after a successful save.
    ''' </summary>
    Public Function Guardar_Proveedor(ByVal preguntar As Boolean) As Boolean
        ' When asked to confirm, anything but OK returns False before any validation or database
        ' call.
        If preguntar Then
            If MessageBoxes.Show("¿Desea guardar los datos del proveedor?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> DialogResult.OK Then Return False
        End If

        Dim proveedor As New clsProveedor
        Dim resultado As Boolean = False
        ' Condition 1 is sent when no condition is selected in the combo.
        Dim condicion As Integer = 1
        If cbxCondicion.SelectedValue IsNot Nothing Then condicion = CInt(cbxCondicion.SelectedValue)

        ' Checks run in order and the first failure wins. It shows a message, focuses its field
        ' and leaves resultado False. For example, an RFC of "ABC123" trims to 6 characters, which
        ' is below 12, so it is rejected here.
        If txtRFC.Text.Trim.Length < 12 Then
            MessageBoxes.Show("El RFC debe constar de al menos 12 caracteres", "RFC incorrecto", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtRFC.Focus()
        ElseIf txtNombre.Text.Trim = "" Then
            MessageBoxes.Show("El nombre del proveedor no puede estar vacío", "Información faltante", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtNombre.Focus()
        ElseIf IDProveedor = "" And proveedor.obtenerProveedor(txtRFC.Text) Then
            MessageBoxes.Show("El RFC del proveedor ya se encuentra registrado", "RFC duplicado", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtRFC.Focus()
        Else
            ' An empty IDProveedor means insert; the company is set on the object before
            ' inserting.
            If IDProveedor = "" Then
                proveedor.EmpresaID = My.Settings.EmpresaID.ToString
                Dim strID As String = proveedor.insertar_proveedor(txtRFC.Text.Trim, txtNombre.Text.Trim, txtCalle.Text, txtNoExt.Text, txtNoInt.Text, txtReferencia.Text,
                                                                   cbxColonia.Text, cbxLocalidad.Text, cbxMunicipio.Text, cbxEstado.Text, txtPais.Text, txtCP.Text,
                                                                   txtTelefono.Text, txtFax.Text, txtCorreo.Text.Trim, txtContacto.Text, condicion)
                If proveedor.mensajeDeError = "" Then
                    ' Keeping the new ID makes a second save on the same panel take the update
                    ' branch instead of inserting again.
                    IDProveedor = strID
                    txtCodigoProveedor.Text = proveedor.codigoProveedor
                End If
            Else
                ' The update path converts IDProveedor with CInt, so it must hold a numeric
                ' prv_ID.
                proveedor.actualizar_datos(txtCodigoProveedor.Text, txtRFC.Text.Trim, txtNombre.Text.Trim, txtCalle.Text, txtNoExt.Text, txtNoInt.Text, txtReferencia.Text,
                                           cbxColonia.Text, cbxLocalidad.Text, cbxMunicipio.Text, cbxEstado.Text, txtPais.Text, txtCP.Text,
                                           txtTelefono.Text, txtFax.Text, txtCorreo.Text.Trim, txtContacto.Text, condicion, CInt(IDProveedor))
            End If
            ' One error check covers both the insert and the update branch.
            If proveedor.mensajeDeError = "" Then
                MessageBoxes.Show("Se guardó la información del proveedor con éxito", "Éxito", MessageBoxButtons.OK, MessageBoxIcon.Information)
                resultado = True
            Else
                MessageBoxes.Show("Hubo un error al guardar el proveedor" & vbNewLine & proveedor.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
        ' The object is disposed on every path, including validation failures and errors.
        proveedor.Dispose()
        GC.Collect()
        ' Returns True only when the save step above reported no error.
        Return resultado
    End Function
#End Region

End Class
End Namespace
