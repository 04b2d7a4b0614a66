''' <summary>
''' Lets the user create a new product or view and edit an existing one, and saves it through
''' clsProductos. The constructor fills both combo boxes, reads the number of decimals from
''' configuration, and then either sets zero defaults or loads the product named by _codigoProducto
''' through LlenarDatos. Saving goes from btnInsertar or an outside caller into Guardar, which runs
''' the ordered checks in esInfoCompleta before calling guardarDatos. Cost, margin and price are
''' kept as formatted text by the Validated handlers, and a valid margin recomputes the price
''' through CalculaMargen. An empty _codigoProducto means insert mode, and a non-empty one means
''' update mode.
''' </summary>
Public Class frmProductoNuevo

    ''' <summary>
    ''' Reentrancy flag for CalculaMargen; while it is True, writing the price box cannot start
    ''' another recalculation.
    ''' </summary>
    Private _estaLlenando As Boolean = False

    'Public para que cuando salude pueda espcar el codigo
    Public _codigoProducto As String = ""
    ''' <summary>
    ''' Holds whatever guardarDatos returned on the last save, so a caller can read it after the
    ''' dialog closes.
    ''' </summary>
    Public _IDProducto As String = ""
    Private _tasaIVA As Integer = 16

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Dim Productos As New clsProductos()

        ' The decimal count is read again each time the form is built, and every currency and "N"
        ' format in this form uses it.
        My.Settings.NumDecimales = CInt(clsConfiguracion.LeerVariable("DECIMALES_TOTAL"))

        ' The combo lists have to be filled before LlenarDatos runs, because LlenarDatos selects
        ' items by SelectedValue, which matches only items already in the list.
        Productos.colocar_tipo_producto(cbxTipo)
        Productos.colocar_unidades_medidas(cbxUnidad)

        ' In insert mode the code is editable and the money boxes start at zero, for example $0.00
        ' with two decimals. Otherwise the stored product is loaded and the code is locked so the
        ' key cannot change.
        If _codigoProducto = "" Then
            Me.txtCodigo.Enabled = True
            Me.txtCosto.Text = FormatCurrency("0", My.Settings.NumDecimales)
            Me.txtMargen.Text = (0).ToString("N" & My.Settings.NumDecimales)
            Me.txtPrecio.Text = FormatCurrency("0", My.Settings.NumDecimales)
        Else
            LlenarDatos()
            Me.txtCodigo.Enabled = False
            ' The path box is coloured by whether the stored image path still exists: MintCream
            ' when the file was found and shown, Bisque when it is missing.
            If IO.File.Exists(Me.txtArchivoImagen.Text) Then
                Me.txtArchivoImagen.BackColor = Color.MintCream
                Me.pbImagen.Load(Me.txtArchivoImagen.Text)
            Else
                Me.txtArchivoImagen.BackColor = Color.Bisque
            End If

        End If

        ' Falls back to the first unit when nothing was selected. This requires the unit list to
        ' hold at least one item.
        If Me.cbxUnidad.SelectedItem Is Nothing Then Me.cbxUnidad.SelectedIndex = 0

        SeleccionaVersion()

        Productos.Dispose()
    End Sub

    Private Sub frmProductoNuevo_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Version 1 makes the barcode read-only and disables image selection, and any other version
    ''' value enables both.
    ''' </summary>
    Private Sub SeleccionaVersion()
        Select Case My.Settings.TipoVersion
            Case 1
                Me.txtCodigoDeBarras.ReadOnly = True
                Me.btnEImagen.Enabled = False
            Case Else
                Me.txtCodigoDeBarras.ReadOnly = False
                Me.btnEImagen.Enabled = True
        End Select
    End Sub


    ''' <summary>
    ''' Guarda los datos del producto en la base de datos
    ''' </summary>
    ''' <returns>Si se logro guardar o no</returns>
    ''' <remarks></remarks>
    Public Function Guardar(ByVal preguntar As Boolean) As Boolean
        ' res records whether the user agreed to continue. The function value stays False unless a
        ' later branch sets it, so a cancelled confirmation or failed validation returns False.
        Dim res As Boolean = False

        If preguntar Then
            Dim confirm As Windows.Forms.DialogResult = MessageBoxes.Show("¿Desea guardar la información?", "Confirme acción",
                                                              Windows.Forms.MessageBoxButtons.OKCancel,
                                                              Windows.Forms.MessageBoxIcon.Question)
            If confirm = System.Windows.Forms.DialogResult.OK Then
                res = True
            End If
        Else
            res = True
        End If

        If res Then
            ' esInfoCompleta shows its own warning and moves focus to the first bad field, so
            ' nothing more is reported here when it fails.
            If esInfoCompleta() Then
                Dim Productos As clsProductos
                If Me.txtDescripcion.Text.Trim() <> "" And Me.txtCodigo.Text.Trim() <> "" And Me.cbxTipo.SelectedIndex > -1 And Me.txtPrecio.Text.Trim() <> "" Then
                    Productos = New clsProductos()
                    Dim precioFinal As Double = CDbl(Me.txtPrecio.Text)
                    Dim servicio As String = cbxTipo.SelectedValue.ToString()

                    ' The first argument of guardarDatos is True for an insert (no code loaded)
                    ' and False for an update. Every other argument is read from the form in the
                    ' same order in both calls.
                    If _codigoProducto = "" Then
                        _IDProducto = Productos.guardarDatos(True, Me.txtCodigo.Text, Me.txtDescripcion.Text, CInt(cbxTipo.SelectedValue), CInt(cbxUnidad.SelectedValue), Me.txtArchivoImagen.Text, CDbl(Me.txtCosto.Text), CDbl(Me.txtPrecio.Text), Me.txtCodigoDeBarras.Text, CDbl(Me.txtMargen.Text), Me.txtCodigoProveedor.Text)
                    Else
                        _IDProducto = Productos.guardarDatos(False, Me.txtCodigo.Text, Me.txtDescripcion.Text, CInt(cbxTipo.SelectedValue), CInt(cbxUnidad.SelectedValue), Me.txtArchivoImagen.Text, CDbl(Me.txtCosto.Text), CDbl(Me.txtPrecio.Text), Me.txtCodigoDeBarras.Text, CDbl(Me.txtMargen.Text), Me.txtCodigoProveedor.Text)
                    End If

                    ' An empty mensajeDeError after guardarDatos counts as success; any text is
                    ' shown to the user and makes the function return False.
                    If Productos.mensajeDeError = "" Then
                        DevComponents.DotNetBar.ToastNotification.Show(Me, "Producto guardado" & vbNewLine & "La información se guardó con éxito.",
                                                                       My.Resources.Aceptar32, 5000, DevComponents.DotNetBar.eToastGlowColor.Green, DevComponents.DotNetBar.eToastPosition.BottomCenter)

                        Guardar = True
                    Else
                        DevComponents.DotNetBar.ToastNotification.Show(Me, "Error al guardar producto" & vbNewLine & Productos.mensajeDeError,
                                                               My.Resources.Cancelar32, 5000, DevComponents.DotNetBar.eToastGlowColor.Red, DevComponents.DotNetBar.eToastPosition.BottomCenter)
                        Guardar = False
                    End If
                    Productos.Dispose()
                    GC.Collect()
                Else
                    DevComponents.DotNetBar.ToastNotification.Show(Me, "Datos faltantes" & vbNewLine & "El código, la descripción, el tipo o el precio no pueden estar vacíos.",
                                                               My.Resources.advertencia32, 5000, DevComponents.DotNetBar.eToastGlowColor.Orange, DevComponents.DotNetBar.eToastPosition.BottomCenter)
                    Guardar = False
                End If

            End If
        End If
    End Function


    ''' <summary>
    ''' Reinicia los campos de formulario
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub limpiarDatos()
        ' Resets the form to the same state as insert mode, using the same zero formats as the
        ' constructor.
        Me.txtCodigo.Text = ""
        Me.txtDescripcion.Text = ""
        ' Index 0 assumes both combo lists are already filled, which the constructor does.
        Me.cbxTipo.SelectedIndex = 0
        Me.cbxUnidad.SelectedIndex = 0
        Me.txtMargen.Text = (0).ToString("N" & My.Settings.NumDecimales)
        Me.txtCosto.Text = FormatCurrency(0, My.Settings.NumDecimales)
        Me.txtPrecio.Text = FormatCurrency(0, My.Settings.NumDecimales)
        Me.txtCodigoDeBarras.Text = ""
        Me.txtArchivoImagen.Text = ""
        ' Copying the code box background clears the MintCream, Bisque or LightGreen marking left
        ' on the image path box.
        Me.txtArchivoImagen.BackColor = Me.txtCodigo.BackColor
        Me.pbImagen.Image = Nothing
        Me.txtCodigo.Select()
        Me.txtCodigo.Focus()
    End Sub

    ''' <summary>
    ''' Loads the product whose code is in _codigoProducto and copies each property into its
    ''' control. A failed lookup and an exception while filling are each shown in a message box
    ''' rather than thrown.
    ''' </summary>
    Public Sub LlenarDatos()
        Dim Productos As clsProductos = New clsProductos()

        Productos.obtener_datos(Me._codigoProducto)
        If Productos.mensajeDeError = "" Then

            Try
                With Productos
                    Me.txtCodigo.Text = .codigo
                    Me.txtDescripcion.Text = .descripcion
                    ' Setting SelectedValue selects the matching item only if that value is in the
                    ' list loaded by the constructor.
                    Me.cbxTipo.SelectedValue = .tipoProducto

                    Me.cbxUnidad.SelectedValue = .unidadDeMedida
                    Me.txtMargen.Text = .margenUtilidad.ToString("N" & My.Settings.NumDecimales)
                    Me.txtCosto.Text = FormatCurrency(.costo, My.Settings.NumDecimales)
                    Me.txtPrecio.Text = FormatCurrency(.precioFinal, My.Settings.NumDecimales)
                    Me.txtArchivoImagen.Text = .archivoImagen
                    ' The image is loaded only when the stored path exists, so a moved or deleted
                    ' file leaves the picture box empty without an error.
                    If IO.File.Exists(.archivoImagen) Then
                        Me.pbImagen.Load(.archivoImagen)
                    End If
                    Me.txtCodigoDeBarras.Text = .codigoDeBarras

                End With
            Catch ex As Exception
                MessageBoxes.Show("Hubo un error al colocar los datos" & vbNewLine & ex.Message,
                                  "Error", System.Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            End Try

        Else
            MessageBoxes.Show("Ocurrió un error al obtener los datos del producto" & vbNewLine & Productos.mensajeDeError, "Error", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
        End If
        ' These run whether or not loading succeeded, so the form always switches to view mode
        ' with the insert button hidden.
        Me.labelX5.Text = "Datos del Producto"
        Me.btnInsertar.Visible = False
        Productos.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure, which shows one orange toast and
    ''' focuses the field at fault. Example: code, description and type filled, price 50 and cost 80
    ''' pass every check up to the last one and fail there because price is below cost. With price
    ''' 100 and cost 80 the function returns True.
    ''' </summary>
    Private Function esInfoCompleta() As Boolean
        If Me.txtCodigo.Text.Trim() = "" Then
            DevComponents.DotNetBar.ToastNotification.Show(Me, "Sin código" & vbNewLine & "Debe colocar el código del producto.",
                                                   My.Resources.advertencia32, 5000, DevComponents.DotNetBar.eToastGlowColor.Orange, DevComponents.DotNetBar.eToastPosition.BottomCenter)
            Me.txtCodigo.Focus()
            Return False
        ElseIf Me.txtDescripcion.Text.Trim() = "" Then
            DevComponents.DotNetBar.ToastNotification.Show(Me, "Sin descripción" & vbNewLine & "La descripción no puede estar vacía.",
                                                    My.Resources.advertencia32, 5000, DevComponents.DotNetBar.eToastGlowColor.Orange, DevComponents.DotNetBar.eToastPosition.BottomCenter)
            Me.txtDescripcion.Focus()
            Return False
        ElseIf cbxTipo.SelectedIndex = -1 Then
            DevComponents.DotNetBar.ToastNotification.Show(Me, "Sin tipo" & vbNewLine & "Debe seleccionar un tipo de producto.",
                                                    My.Resources.advertencia32, 5000, DevComponents.DotNetBar.eToastGlowColor.Orange, DevComponents.DotNetBar.eToastPosition.BottomCenter)
            Me.cbxTipo.Focus()
            Return False
        ElseIf Me.txtPrecio.Text = "" Then
            DevComponents.DotNetBar.ToastNotification.Show(Me, "Sin precio" & vbNewLine & "No ha colocado un precio final del producto.",
                                                    My.Resources.advertencia32, 5000, DevComponents.DotNetBar.eToastGlowColor.Orange, DevComponents.DotNetBar.eToastPosition.BottomCenter)
            Me.txtPrecio.Focus()
            Return False
        ElseIf Me.txtCosto.Text = "" Then
            DevComponents.DotNetBar.ToastNotification.Show(Me, "Sin costo" & vbNewLine & "No ha colocado un costo del producto.",
                                                    My.Resources.advertencia32, 5000, DevComponents.DotNetBar.eToastGlowColor.Orange, DevComponents.DotNetBar.eToastPosition.BottomCenter)
            Me.txtCosto.Focus()
            Return False
        ElseIf Not IsNumeric(Me.txtPrecio.Text) Then
            DevComponents.DotNetBar.ToastNotification.Show(Me, "Formato inválido" & vbNewLine & "El precio final debe ser numérico.",
                                                    My.Resources.advertencia32, 5000, DevComponents.DotNetBar.eToastGlowColor.Orange, DevComponents.DotNetBar.eToastPosition.BottomCenter)
            Me.txtPrecio.Focus()
            Return False
        ElseIf Not IsNumeric(Me.txtCosto.Text) Then
            DevComponents.DotNetBar.ToastNotification.Show(Me, "Formato inválido" & vbNewLine & "El costo debe ser numérico.",
                                                    My.Resources.advertencia32, 5000, DevComponents.DotNetBar.eToastGlowColor.Orange, DevComponents.DotNetBar.eToastPosition.BottomCenter)
            Me.txtCosto.Focus()
            Return False
        ElseIf CDbl(Me.txtPrecio.Text) <= 0 Then
            DevComponents.DotNetBar.ToastNotification.Show(Me, "Formato inválido" & vbNewLine & "El precio final debe ser mayor a 0.",
                                                    My.Resources.advertencia32, 5000, DevComponents.DotNetBar.eToastGlowColor.Orange, DevComponents.DotNetBar.eToastPosition.BottomCenter)
            Me.txtPrecio.Focus()
            Return False
        ElseIf CDbl(Me.txtCosto.Text) <= 0 Then
            DevComponents.DotNetBar.ToastNotification.Show(Me, "Formato inválido" & vbNewLine & "El costo debe ser mayor a 0.",
                                                    My.Resources.advertencia32, 5000, DevComponents.DotNetBar.eToastGlowColor.Orange, DevComponents.DotNetBar.eToastPosition.BottomCenter)
            Me.txtCosto.Focus()
            Return False
        ElseIf CDbl(Me.txtPrecio.Text) < CDbl(Me.txtCosto.Text) Then
            DevComponents.DotNetBar.ToastNotification.Show(Me, "Formato inválido" & vbNewLine & "El precio no puede ser menor al costo.",
                                                    My.Resources.advertencia32, 5000, DevComponents.DotNetBar.eToastGlowColor.Orange, DevComponents.DotNetBar.eToastPosition.BottomCenter)
            Me.txtPrecio.Focus()
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Shared by the price, margin and cost boxes. It lets through digits, control keys such as
    ''' backspace, separator characters such as space, and the period; any other typed character, a
    ''' comma included, is discarded.
    ''' </summary>
    Private Sub Validacion(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
    Handles txtPrecio.KeyPress,
            txtMargen.KeyPress,
            txtCosto.KeyPress
        'Permite la captura únicamente de números    
        If Char.IsDigit(e.KeyChar) Then
            e.Handled = False
            'Permite la utilización de teclas especiales tales como borrado y retroceso
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
            'Permite la utilización de la barra espaciadora
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        ElseIf e.KeyChar = "." Then
            e.Handled = False
        Else 'el resto se ignora y no permite su entrada.
            e.Handled = True
        End If
    End Sub

    Private Sub btnEImagen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEImagen.Click
        ' Using disposes the dialog when the handler ends, whether or not a file was chosen.
        Using Abrir As New OpenFileDialog
            Abrir.Filter = "Imagen Logo|*.jpg; *.bmp; *.gif; *.png;"
            Abrir.CheckFileExists = True
            ' FileName is set only as the default text in the name box of the dialog.
            Abrir.FileName = "Imagen del Producto"
            If Abrir.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                Try
                    ' The picture is loaded before the path is stored, so if Load throws, the path
                    ' box and its colour keep their previous values and only the error message
                    ' appears.
                    Me.pbImagen.Load(Abrir.FileName)

                    Me.txtArchivoImagen.Text = Abrir.FileName
                    Me.txtArchivoImagen.BackColor = Color.LightGreen
                Catch ex As Exception
                    MessageBoxes.Show("No se pudo cargar la imagen" & vbNewLine & ex.Message,
                                      "Error", System.Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                End Try
            End If
        End Using
        GC.Collect()
    End Sub
    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        ' Discards single quotes, double quotes and semicolons typed into the product code.
        If e.KeyChar.Equals("'"c) Or e.KeyChar.Equals(""""c) Or e.KeyChar.Equals(";"c) Then 'or por si cae al pegar
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Discards every typed character in both combo boxes, so no free text can be entered into
    ''' them.
    ''' </summary>
    Private Sub cbxTipo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbxTipo.KeyPress, cbxUnidad.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Blocks typing in the image path so that it changes only through the file dialog or
    ''' LlenarDatos.
    ''' </summary>
    Private Sub txtArchivoImagen_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtArchivoImagen.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Any LabelX directly in the form's Controls collection whose text contains an asterisk is
    ''' painted crimson and bold. Labels nested inside containers are not visited.
    ''' </summary>
    Private Sub ColocarObligatorios()

        For Each c As Control In Me.Controls
            If TypeOf c Is DevComponents.DotNetBar.LabelX Then
                If c.Text.Contains("*") Then
                    c.ForeColor = Color.Crimson
                    ' The Bold check stops a new Font from being built on every repaint once the
                    ' label is already bold.
                    If Not c.Font.Bold Then c.Font = New Font(c.Font, FontStyle.Bold)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs the required-field marking on every repaint of the form, not just once.
    ''' </summary>
    Private Sub ProductControl_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ColocarObligatorios()
    End Sub

    Private Sub btnInsertar_Click(sender As System.Object, e As System.EventArgs) Handles btnInsertar.Click
        ' Saves without asking. Only a successful save sets DialogResult to OK and closes, so a
        ' caller using ShowDialog can tell success apart, and a failed save leaves the form open
        ' for corrections.
        If Me.Guardar(False) Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' When focus leaves the cost box, non-numeric text becomes zero and numeric text is
    ''' reformatted as currency with the configured decimals, for example 80 becomes $80.00 with two
    ''' decimals.
    ''' </summary>
    Private Sub txtCosto_Validated(sender As Object, e As System.EventArgs) Handles txtCosto.Validated
        If Not IsNumeric(Me.txtCosto.Text) Then
            Me.txtCosto.Text = FormatCurrency("0", My.Settings.NumDecimales)
        Else
            Me.txtCosto.Text = FormatCurrency((Me.txtCosto.Text), My.Settings.NumDecimales)
        End If
    End Sub

    ''' <summary>
    ''' Same normalisation as the cost box. Editing the price does not change the margin.
    ''' </summary>
    Private Sub txtPrecio_Validated(sender As Object, e As System.EventArgs) Handles txtPrecio.Validated
        If Not IsNumeric(Me.txtPrecio.Text) Then
            Me.txtPrecio.Text = FormatCurrency("0", My.Settings.NumDecimales)
        Else
            Me.txtPrecio.Text = FormatCurrency(Me.txtPrecio.Text, My.Settings.NumDecimales)
        End If
    End Sub

    ''' <summary>
    ''' Reformats the margin as a plain number, for example 25 becomes 25.00, and then recomputes
    ''' the price from it. Non-numeric text becomes zero and the price is left unchanged.
    ''' </summary>
    Private Sub txtMargen_Validated(sender As Object, e As System.EventArgs) Handles txtMargen.Validated
        If Not IsNumeric(Me.txtMargen.Text) Then
            Me.txtMargen.Text = (0).ToString("N" & My.Settings.NumDecimales)
        Else
            Me.txtMargen.Text = CDbl(Me.txtMargen.Text).ToString("N" & My.Settings.NumDecimales)
            CalculaMargen()
        End If
    End Sub

    ''' <summary>
    ''' Derives price from cost and margin percent: price = cost × (margin + 100) / 100. Example:
    ''' cost 80 and margin 25 give 80 × 125 / 100 = 100, shown as $100.00. It does nothing unless
    ''' all three boxes are numeric, cost is above zero, and price and margin are not negative.
    ''' </summary>
    Private Sub CalculaMargen()

        If IsNumeric(Me.txtPrecio.Text) And IsNumeric(Me.txtCosto.Text) And IsNumeric(Me.txtMargen.Text) And Not _estaLlenando Then

            Dim precio As Double = CDbl(Me.txtPrecio.Text), costo As Double = CDbl(Me.txtCosto.Text), margen As Double = CDbl(Me.txtMargen.Text)
            If costo > 0 And precio >= 0 And margen >= 0 Then
                ' The flag is raised around the write to the price box and lowered after the Try
                ' block, so a calculation error does not leave it stuck at True.
                _estaLlenando = True
                Try
                    If margen >= 0 Then
                        precio = costo * (margen + 100) / 100
                        Me.txtPrecio.Text = FormatCurrency(precio, My.Settings.NumDecimales)
                    Else
                        Me.txtPrecio.Text = FormatCurrency("0", My.Settings.NumDecimales)
                    End If
                Catch ex As Exception
                    DevComponents.DotNetBar.ToastNotification.Show(Me, "Error" & vbNewLine & "Ocurrio un error al calcular el precio" & vbNewLine & ex.Message,
                                                             My.Resources.Cancelar32, 5000, DevComponents.DotNetBar.eToastGlowColor.Red, DevComponents.DotNetBar.eToastPosition.BottomCenter)
                End Try
                _estaLlenando = False
            End If
            precio = 0S
            costo = 0S
        End If
    End Sub

    Private Sub CalcularPrecio() Handles txtMargen.TextChanged
        If Not _estaLlenando Then

        End If
    End Sub


    ''' <summary>
    ''' Closes without saving, and DialogResult is not set to OK here.
    ''' </summary>
    Private Sub btnIgnorar_Click(sender As System.Object, e As System.EventArgs) Handles btnIgnorar.Click
        Me.Close()
    End Sub

End Class
