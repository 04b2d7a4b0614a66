' A WinForms user control for entering or editing a product: code, description, type, unit, cost,
' margin, final price, barcode and image path. On Load it fills the type and unit lists, then
' either sets up blank zero amounts for a new product or, when codigoProducto was set beforehand,
' calls LlenarDatos to show the stored product and locks the code box. Guardar can ask for
' confirmation, validates through esInfoCompleta and passes the fields to
' clsProductos.guardarDatos, which inserts or updates depending on whether codigoProducto is
' empty. Typing a margin recalculates the price from the cost in CalculaMargen, guarded by
' _estaLlenando. The Commands property binds the save and cancel buttons to an external command
' set.
Imports System.IO

Namespace MetroBill
Public Class ProductoNuevoControl
#Region "Variebles"
    ''' <summary>
    ''' Empty means a new product; any other value is the key LlenarDatos loads and makes Guardar
    ''' update instead of insert. Load reads it only once, so it must be set before the control is
    ''' shown.
    ''' </summary>
    Dim _codigoProducto As String = ""
    ''' <summary>
    ''' Raised while CalculaMargen rewrites the price box, and checked when CalculaMargen starts, so
    ''' the recalculation cannot run again while it is already running.
    ''' </summary>
    Dim _estaLlenando As Boolean = False
    ''' <summary>
    ''' Tax rate read from TIPOPROD whenever the type selection changes and has non-empty selected
    ''' text.
    ''' </summary>
    Dim _tasaIVA As Double = 0
#End Region


#Region "Propiedades"

    Public Property codigoProducto() As String
        Get
            Return _codigoProducto
        End Get
        Set(ByVal value As String)
            _codigoProducto = value
        End Set
    End Property

    Public Property Commands() As MetroBillCommands
        Get
            Return _Commands
        End Get
        Set(ByVal value As MetroBillCommands)
            ' Assigning the same instance again does nothing; otherwise the previous set is kept
            ' so OnCommandsChanged receives both the old and the new value.
            If value Is _Commands Then Return
            Dim oldValue As MetroBillCommands = _Commands
            _Commands = value
            OnCommandsChanged(oldValue, value)

        End Set
    End Property

    Private _Commands As MetroBillCommands

    ''' <summary>
    ''' A non-null set binds saveButton and cancelButton to its ProductCommands Save and Cancel;
    ''' Nothing detaches both buttons, so they stop invoking the old commands.
    ''' </summary>
    Protected Overridable Sub OnCommandsChanged(ByVal oldValue As MetroBillCommands, ByVal newValue As MetroBillCommands)
        If Not newValue Is Nothing Then
            'Assign new command
            Me.saveButton.Command = newValue.ProductCommands.Save
            Me.cancelButton.Command = newValue.ProductCommands.Cancel
        Else
            'Remove associations to commands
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

    End Sub

    ''' <summary>
    ''' With preguntar True an OK/Cancel confirmation comes first. The result is True only when the
    ''' data layer reports an empty mensajeDeError; a failed validation or a reported save error
    ''' gives False.
    ''' </summary>
    Public Function Guardar(ByVal preguntar As Boolean) As Boolean
        Dim aceptar As Boolean = False
        If preguntar Then
            If MessageBoxes.Show("¿Desea guardar la información?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
                aceptar = True
            End If
        Else
            aceptar = True
        End If
        If aceptar Then
            If esInfoCompleta() Then
                ' Second completeness check over code, description, type and price, with a
                ' combined message when any of them is missing.
                If txtDescripcion.Text.Trim <> "" And txtCodigo.Text.Trim <> "" And cbxTipo.SelectedIndex > -1 And txtPrecio.Text.Trim <> "" Then 'Si está todo completo
                    Dim sqlProductos As New clsProductos
                    Dim precio As Double = CDbl(txtPrecio.Text)
                    Dim tipoDeProd As String = cbxTipo.SelectedValue.ToString()
                    ' An empty product key selects insert (first argument True); any other key
                    ' updates the product being edited with the same field values.
                    If _codigoProducto = "" Then 'Si se esta guarndado un producto nuevo
                        ' Here the margin goes through CInt, so a margin typed as 12.50 is passed
                        ' as 12, while the edit branch keeps it as a Double.
                        sqlProductos.guardarDatos(True, txtCodigo.Text, txtDescripcion.Text, CInt(cbxTipo.SelectedValue), CInt(cbxUnidad.SelectedValue), txtArchivoImagen.Text, CDbl(txtCosto.Text), CDbl(txtPrecio.Text), txtCodigoDeBarras.Text, CInt(txtMargen.Text), "")
                    Else 'Si se está editando un producto
                        sqlProductos.guardarDatos(False, txtCodigo.Text, txtDescripcion.Text, CInt(cbxTipo.SelectedValue), CInt(cbxUnidad.SelectedValue), txtArchivoImagen.Text, CDbl(txtCosto.Text), CDbl(txtPrecio.Text), txtCodigoDeBarras.Text, CDbl(txtMargen.Text), "")
                    End If
                    ' Success is judged only by the data object's error message being empty after
                    ' the call.
                    If sqlProductos.mensajeDeError = "" Then
                        MessageBoxes.Show("La información se guardó con éxito", "Éxito", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Guardar = True
                    Else
                        MessageBoxes.Show("Hubo un error al guardar la información" & vbCrLf & sqlProductos.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Guardar = False
                    End If
                    ' The data object is disposed and a collection forced after every attempt,
                    ' successful or not.
                    sqlProductos.Dispose()
                    GC.Collect()
                Else 'Si información esta incompleta
                    MessageBoxes.Show("El código, la descripción, el tipo o el precio no puede estar vacío", "Código y descripción necesarios", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Guardar = False
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Returns the form to a blank new-product state. Setting SelectedIndex to 0 needs both lists
    ''' to hold at least one item, or it throws. _codigoProducto is left unchanged.
    ''' </summary>
    Public Sub limpiarDatos()
        txtCodigo.Text = ""
        txtDescripcion.Text = ""
        cbxTipo.SelectedIndex = 0
        cbxUnidad.SelectedIndex = 0
        ' The format string is "N" plus the configured decimal count; with 2 decimals, 0 shows as
        ' 0.00 in the current culture.
        txtMargen.Text = 0.ToString("N" & My.Settings.NumDecimales)
        txtCosto.Text = FormatCurrency(0, My.Settings.NumDecimales)
        txtPrecio.Text = FormatCurrency(0, My.Settings.NumDecimales)
        txtCodigoDeBarras.Text = ""
        txtArchivoImagen.Text = ""
        ' Restores the default background, removing the green, mint or bisque mark set when an
        ' image was picked or checked.
        txtArchivoImagen.BackColor = txtCodigo.BackColor
        pbImagen.Image = Nothing
        txtCodigo.Select()
        txtCodigo.Focus()
    End Sub

    ''' <summary>
    ''' Loads the product named by _codigoProducto through obtener_datos and copies each field into
    ''' its control. A read error is shown and the controls keep their values; an error while
    ''' assigning is caught, so fields set before the failing one keep their new values. Either way
    ''' the title changes and btnGuardarYAgregar is hidden, which puts the control in edit mode.
    ''' </summary>
    Public Sub LlenarDatos()
        Dim sqlProductos As New clsProductos
        sqlProductos.obtener_datos(_codigoProducto)
        If sqlProductos.mensajeDeError = "" Then
            Try
                With sqlProductos
                    txtCodigo.Text = .codigo
                    txtDescripcion.Text = .descripcion
                    ' Selecting by value only works once the lists are filled, which Load does
                    ' before calling this method.
                    cbxTipo.SelectedValue = .tipoProducto
                    cbxUnidad.SelectedValue = .unidadDeMedida
                    txtMargen.Text = .margenUtilidad.ToString("N" & My.Settings.NumDecimales)
                    txtCosto.Text = FormatCurrency(.costo, My.Settings.NumDecimales)
                    txtPrecio.Text = FormatCurrency(.precioFinal, My.Settings.NumDecimales)
                    txtArchivoImagen.Text = .archivoImagen
                    ' The picture is loaded only when the stored path exists on disk; a missing
                    ' file leaves it empty without an error.
                    If IO.File.Exists(.archivoImagen) Then
                        pbImagen.Load(.archivoImagen)
                    End If
                    txtCodigoDeBarras.Text = .codigoDeBarras
                End With
            Catch ex As Exception
                MessageBoxes.Show("Hubo un error al colocar los datos" & vbCrLf & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            MessageBoxes.Show("Ocurrió un error al obtener los datos del producto" & vbCrLf & sqlProductos.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        labelX5.Text = "Datos del Producto"
        btnGuardarYAgregar.Visible = False
        sqlProductos.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Lets the user pick an image file. CheckFileExists ensures the chosen path exists, and the
    ''' light green background marks an image picked in this session.
    ''' </summary>
    Private Sub btnEImagen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEImagen.Click
        Dim Cargar_imagen As New OpenFileDialog
        Cargar_imagen.Filter = "Imagen Logo|*.jpg; *.bmp; *.gif; *.png;"
        Cargar_imagen.CheckFileExists = True
        Cargar_imagen.FileName = "Imagen del Producto"

        If Cargar_imagen.ShowDialog() = Windows.Forms.DialogResult.OK Then
            pbImagen.Load(Cargar_imagen.FileName)
            txtArchivoImagen.Text = Cargar_imagen.FileName
            txtArchivoImagen.BackColor = Color.LightGreen
        End If
        Cargar_imagen.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' A non-numeric cost becomes zero; a numeric one is reformatted as currency with the
    ''' configured decimals, for example 12.5 with 2 decimals shows as 12.50 in the local currency
    ''' format. Changing the cost does not recalculate the price.
    ''' </summary>
    Private Sub txtCosto_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCosto.Validated
        If Not (IsNumeric(txtCosto.Text)) Then
            txtCosto.Text = FormatCurrency("0", My.Settings.NumDecimales)
        Else
            txtCosto.Text = FormatCurrency(txtCosto.Text, My.Settings.NumDecimales)
        End If
    End Sub

    Private Sub txtPrecio_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrecio.Validated
        If Not (IsNumeric(txtPrecio.Text)) Then
            txtPrecio.Text = FormatCurrency("0", My.Settings.NumDecimales)
        Else
            txtPrecio.Text = FormatCurrency(txtPrecio.Text, My.Settings.NumDecimales)
        End If
    End Sub

    ''' <summary>
    ''' A non-numeric margin is reset to zero and nothing is recalculated; a numeric one is
    ''' reformatted and then drives CalculaMargen.
    ''' </summary>
    Private Sub txtMargen_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMargen.Validated
        If Not IsNumeric(txtMargen.Text) Then
            txtMargen.Text = 0.ToString("N" & My.Settings.NumDecimales)
        Else
            txtMargen.Text = CDbl(txtMargen.Text).ToString("N" & My.Settings.NumDecimales)
            Call CalculaMargen()
        End If
    End Sub

    ''' <summary>
    ''' Price is cost × (margin + 100) / 100; for example, cost 80 with margin 25 gives 80 × 125 /
    ''' 100 = 100. Nothing changes unless all three boxes are numeric, the cost is above zero and
    ''' price and margin are not negative.
    ''' </summary>
    Private Sub CalculaMargen()
        If (IsNumeric(txtPrecio.Text) And IsNumeric(txtCosto.Text) And IsNumeric(txtMargen.Text) And Not _estaLlenando) Then
            Dim precio As Double = CDbl(txtPrecio.Text)
            Dim costo As Double = CDbl(txtCosto.Text)
            Dim ganacia As Double = CDbl(txtMargen.Text)

            If (costo > 0 And precio >= 0 And ganacia >= 0) Then
                ' The flag is lowered after the Try, so a formatting error shown in the Catch does
                ' not leave recalculation blocked.
                _estaLlenando = True
                Try
                    If (ganacia >= 0) Then
                        precio = costo * (ganacia + 100) / 100
                        txtPrecio.Text = FormatCurrency(precio, My.Settings.NumDecimales)
                    Else
                        txtPrecio.Text = FormatCurrency("0", My.Settings.NumDecimales)
                    End If
                Catch ex As Exception
                    MessageBoxes.Show("Ocurrio un error al calcular el precio" & vbCrLf & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
                _estaLlenando = False
            End If
            precio = 0
            costo = 0
        End If
    End Sub

    Private Sub CalcularPrecio() Handles txtMargen.TextChanged
        If Not _estaLlenando Then
        End If
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure, which warns and focuses the
    ''' offending field. Price must be above zero and at least the cost: cost 100 with price 90
    ''' fails the last check, while price equal to cost passes.
    ''' </summary>
    Private Function esInfoCompleta() As Boolean
        If txtCodigo.Text.Trim = "" Then
            MessageBoxes.Show("Debe colocar el código del producto", "Sin codigo", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtCodigo.Focus()
            Return False
        End If

        If txtDescripcion.Text.Trim = "" Then
            MessageBoxes.Show("La descripción no puede estar vacía", "Sin descripción", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtDescripcion.Focus()
            Return False
        End If

        If cbxTipo.SelectedIndex = -1 Then
            MessageBoxes.Show("Debe seleccionar un tipo de unidad", "Sin unidad", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            cbxUnidad.Focus()
            Return False
        End If

        ' The empty test is not trimmed; text of only spaces falls through to the numeric check
        ' below.
        If txtPrecio.Text = "" Then
            MessageBoxes.Show("No ha colocado un precio final del producto", "Sin precio", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtPrecio.Focus()
            Return False
        End If

        If txtCosto.Text = "" Then
            MessageBoxes.Show("No ha colocado un costo del producto", "Sin precio", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtCosto.Focus()
            Return False
        End If

        If Not IsNumeric(txtPrecio.Text) Then
            MessageBoxes.Show("El precio final debe ser numérico", "Formato invalido", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtPrecio.Focus()
            Return False
        End If

        If Not IsNumeric(txtCosto.Text) Then
            MessageBoxes.Show("El costo debe ser numérico", "Formato invalido", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtCosto.Focus()
            Return False
        End If

        If CDbl(txtPrecio.Text) <= 0 Then
            MessageBoxes.Show("El precio final debe ser mayor a 0", "Formato invalido", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtPrecio.Focus()
            Return False
        End If

        If CDbl(txtCosto.Text) <= 0 Then
            MessageBoxes.Show("El costo debe ser mayor a 0", "Formato invalido", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtCosto.Focus()
            Return False
        End If

        If CDbl(txtPrecio.Text) < CDbl(txtCosto.Text) Then
            MessageBoxes.Show("El precio no puede ser menor al costo", "Formato invalido", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtPrecio.Focus()
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Filters keys for the three amount boxes: digits, control keys such as backspace, separator
    ''' characters such as space, and the period pass; all other keys are dropped. That includes
    ''' comma and minus, so a negative sign cannot be typed.
    ''' </summary>
    Private Sub Validacion(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
    txtCosto.KeyPress, _
    txtPrecio.KeyPress, _
    txtMargen.KeyPress
        If Char.IsDigit(e.KeyChar) Then 'Verificamos si es un dígito decimal contenido en e.KeyChar
            e.Handled = False 'Si es un número, dejamos que el KeyPress lo capture normalmente
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False 'Si es un carácter de control, dejamos que el KeyPress lo capture normalmente, pues son teclas como borrar, suprimir, etc...
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False 'Si es un separador, como el espacio (' '), dejamos que el KeyPress lo capture normalmente.
        ElseIf e.KeyChar = "." Then
            e.Handled = False
        Else
            e.Handled = True 'De lo contrario, no dejamos que el KeyPress lo capture normalmente
        End If
    End Sub

    ''' <summary>
    ''' The decimal count is read from DECIMALES_TOTAL into My.Settings before anything is
    ''' formatted, so every later format call uses it. The lists are filled before LlenarDatos
    ''' because it selects items by value.
    ''' </summary>
    Private Sub ProductoNuevoControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sqlEmpresas As New clsEmpresas
        Dim sqlProductos As New clsProductos
        My.Settings.NumDecimales = CInt(clsConfiguracion.LeerVariable("DECIMALES_TOTAL"))
        sqlProductos.colocar_tipo_producto(cbxTipo)
        sqlProductos.colocar_unidades_medidas(cbxUnidad)
        If _codigoProducto = "" Then
            txtCodigo.Enabled = True
            txtCosto.Text = FormatCurrency("0", My.Settings.NumDecimales)
            txtMargen.Text = 0.ToString("N" & My.Settings.NumDecimales)
            txtPrecio.Text = FormatCurrency("0", My.Settings.NumDecimales)
        Else
            LlenarDatos()
            txtCodigo.Enabled = False
            ' In edit mode the background shows whether the stored image file exists: MintCream
            ' when it is found, Bisque when it is not.
            If IO.File.Exists(txtArchivoImagen.Text) Then
                txtArchivoImagen.BackColor = Color.MintCream
                pbImagen.Load(txtArchivoImagen.Text)
            Else
                txtArchivoImagen.BackColor = Color.Bisque
            End If
        End If
        ' Falls back to the first unit when none is selected; this requires the unit list to have
        ' at least one item.
        If cbxUnidad.SelectedItem Is Nothing Then
            cbxUnidad.SelectedIndex = 0
        End If
        SeleccionaVersion()
        sqlEmpresas.Dispose()
        sqlProductos.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' TipoVersion 1 makes the barcode read-only and disables the image button; any other value
    ''' enables both and the tooltip. The tooltip is never disabled here.
    ''' </summary>
    Private Sub SeleccionaVersion()
        Select Case My.Settings.TipoVersion
            Case 1 'Basico
                txtCodigoDeBarras.ReadOnly = True
                btnEImagen.Enabled = False
            Case Else ' versiones actualizadas
                txtCodigoDeBarras.ReadOnly = False
                btnEImagen.Enabled = True
                SuperTooltip1.Enabled = True
        End Select
    End Sub

    Private Sub cbxTipo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxTipo.SelectedIndexChanged
        If Not cbxTipo.SelectedText = "" Then
            Dim sqlconectorbd As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
            Try
                Dim idTipoImpuesto As String = cbxTipo.ValueMember
                ' The connector is disposed in Finally, so it is released even if the query or the
                ' conversion to Double throws.
                _tasaIVA = CDbl(sqlconectorbd.ejecutar_escalar("SELECT TasaIVA FROM TIPOPROD WHERE idTipo=" & idTipoImpuesto))
            Finally
                If Not sqlconectorbd Is Nothing Then
                    sqlconectorbd.Dispose()
                End If
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Typing a single quote, double quote or semicolon in the product code is ignored.
    ''' </summary>
    Private Sub txtCodigo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        If e.KeyChar.Equals("'"c) Or e.KeyChar.Equals(""""c) Or e.KeyChar.Equals(";"c) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Every typed key is ignored, so both lists change only by choosing from them.
    ''' </summary>
    Private Sub cbxTipo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbxTipo.KeyPress, cbxUnidad.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Typed keys are ignored, so the image path changes only through the image button or
    ''' limpiarDatos.
    ''' </summary>
    Private Sub txtArchivoImagen_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtArchivoImagen.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Every LabelX directly inside panelEx1 whose text has an asterisk is shown in bold crimson.
    ''' Because Paint calls this, it runs on each repaint and builds a new bold Font every time.
    ''' </summary>
    Private Sub ColocarObligatorios()
        For Each c As Control In panelEx1.Controls
            If TypeOf c Is Global.DevComponents.DotNetBar.LabelX Then
                If c.Text.Contains("*") Then
                    c.ForeColor = Color.Crimson
                    c.Font = New Font(c.Font, FontStyle.Bold)
                End If
            End If
        Next
    End Sub

#End Region

    Private Sub ProductControl_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ColocarObligatorios()
    End Sub

    ''' <summary>
    ''' Saves without confirmation and clears the form on success, ready for the next product.
    ''' LlenarDatos hides this button, so it appears only when adding new products.
    ''' </summary>
    Private Sub btnGuardarYAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGuardarYAgregar.Click
            If Guardar(False) Then
                limpiarDatos()
            End If
    End Sub
End Class
End Namespace
