''' <summary>
''' Supplier part of the incoming-invoice panel, the counterpart of frmClienteNuevo. The panel fills
''' it from the supplier XML or with ColocarproveedorPorCodigo and reads it back from its controls.
''' </summary>
Public Class frmProveedorEntradas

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

    Private _Foco As ElementoEnfocado = ElementoEnfocado.Ninguno

    Public Property Foco() As ElementoEnfocado
        Get
            Return _Foco
        End Get
        Set(ByVal value As ElementoEnfocado)
            _Foco = value
        End Set
    End Property

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        ' The index follows clsProveedor.tipo_de_persona (Fisica = 0, Moral = 1).
        cbxPersona.Items.AddRange(New Object() {"Física", "Moral"})
        cbxPersona.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Shows the supplier whose prv_codigo is codigo.
    ''' </summary>
    Public Sub ColocarproveedorPorCodigo(ByVal codigo As String)
        Dim proveedor As New clsProveedor
        Dim tabla As DataTable = proveedor.busqueda_catalogo(codigo, "", "", "")
        For Each fila As DataRow In tabla.Rows
            If fila("CODIGO").ToString = codigo Then
                proveedor.obtener_datos(fila("prv_ID").ToString)
                If proveedor.mensajeDeError = "" Then
                    With proveedor
                        txtCodigoProveedor.Text = .codigoProveedor
                        cbxPersona.SelectedIndex = .codigoTipoPersona
                        txtRFC.Text = .RFC
                        txtNombre.Text = .razonSocial
                        txtCorreo.Text = .Correo
                        txtTelefono.Text = .telefono
                        txtFax.Text = .fax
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
                Else
                    MessageBoxes.Show("Ocurrió un error al obtener los datos del proveedor" & vbNewLine & proveedor.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                Exit For
            End If
        Next
        proveedor.Dispose()
        GC.Collect()
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub frmProveedorEntradas_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' The panel keeps this form and shows it again and again, so this runs on every showing.
        If Not Me.Visible Then Return
        Select Case _Foco
            Case ElementoEnfocado.RFC : Me.ActiveControl = txtRFC
            Case ElementoEnfocado.Nombre : Me.ActiveControl = txtNombre
            Case ElementoEnfocado.Calle : Me.ActiveControl = txtCalle
            Case ElementoEnfocado.Pais : Me.ActiveControl = txtPais
        End Select
        _Foco = ElementoEnfocado.Ninguno
    End Sub
End Class
