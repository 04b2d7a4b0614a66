' Collects the payment details of a CFD on one form: payment method or methods, account number,
' bank, currency, exchange rate and, when the payment form at index 2 is chosen, the series,
' folio, date and total of the original voucher. The constructor fills the combo boxes once.
' Choosing index 2 widens the form to reveal GroupBox1 and loads the series. Picking a series
' loads its folios, and picking a folio loads that voucher's total and date, each step running
' through a SelectedIndexChanged handler. Chosen methods collect in lbxMetodosDePago, and
' metodoPagoClave turns them into a comma-separated list of keys.
Imports ClasesSAT

Public Class frmCFDPago
    ''' <summary>
    ''' Marks that the constructor has filled the combo boxes; only the constructor sets it within
    ''' this class.
    ''' </summary>
    Private _estaLleno As Boolean = False

    Public Property estaLleno() As Boolean
        Get
            Return _estaLleno
        End Get
        Set(ByVal value As Boolean)
            _estaLleno = value
        End Set
    End Property

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Dim objMetodoPago As clsMetodoPago
        Dim objCondicion As clsCliente
        Dim objmoneda As clsMoneda

        ' Runs before colocar_monedas fills the combo, so it picks among whatever items the combo
        ' already holds.
        If cbxMoneda.SelectedIndex = -1 Then cbxMoneda.SelectedIndex = 0
        ' Field initializers have already run, so in a new instance the flag is still False and
        ' this block runs on every construction.
        If _estaLleno = False Then
            objMetodoPago = New clsMetodoPago
            objCondicion = New clsCliente
            objmoneda = New clsMoneda
            objMetodoPago.colocar_metodo_pago(Me.cbxMetodoDePago)
            ' Seeds the method list with the default selection, so metodoPagoClave has it even if
            ' the user never changes the method.
            Me.lbxMetodosDePago.Items.Add(Me.cbxMetodoDePago.Text)
            objCondicion.colocar_condicion_pago(Me.cbxCondicionesdePago)
            objmoneda.colocar_monedas(Me.cbxMoneda)
            Using objbanco As New clsBancos
                objbanco.colocar_bancos_conector("1", Me.cbxBanco)
            End Using
            _estaLleno = True
            ' If this changes the selection, cbxFormaDePago_SelectedIndexChanged runs and calls
            ' mostrar_parcialidades(False), narrowing the form so GroupBox1 starts hidden.
            Me.cbxFormaDePago.SelectedIndex = 0
            objCondicion.Dispose()
            objMetodoPago.Dispose()
            objmoneda.Dispose()
            GC.Collect()
        End If

    End Sub

    ''' <summary>
    ''' The two methods compared here take no account number, so the field is emptied and locked;
    ''' the text is trimmed and upper-cased before comparing.
    ''' </summary>
    Private Sub cbxMetodoDePago_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Me.cbxMetodoDePago.SelectedItem.ToString().Trim().ToUpper() = "EFECTIVO" Or _
        Me.cbxMetodoDePago.SelectedItem.ToString().Trim().ToUpper() = "NO IDENTIFICADO" Then
            Me.txtNumCtaPago.Text = ""
            Me.txtNumCtaPago.ReadOnly = True
        Else
            Me.txtNumCtaPago.ReadOnly = False
        End If
    End Sub

    Private Sub txtNumCtaPago_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtNumCtaPago.Validating
        ' An empty field passes, but any other value needs at least 4 characters after trimming:
        ' "123" is rejected, and so is "   ", whose trimmed length is 0 while the text is not "".
        If Me.txtNumCtaPago.Text.Trim().Length < 4 And Me.txtNumCtaPago.Text <> "" Then
            DevComponents.DotNetBar.ToastNotification.Show(Me, "Número de cuenta de pago inválido. Sí lleva un" & vbCrLf & _
                                                           "número de cuenta debe tener al menos 4 dígitos.", My.Resources.advertencia32, 5000, DevComponents.DotNetBar.eToastGlowColor.Bittersweet, DevComponents.DotNetBar.eToastPosition.BottomRight)
            e.Cancel = True
        End If
    End Sub

    Private Sub txtTipoCambio_Validated(sender As Object, e As System.EventArgs) Handles txtTipoCambio.Validated
        If Not IsNumeric(Me.txtTipoCambio.Text) Then
            Me.txtTipoCambio.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' CDbl is reached only after IsNumeric succeeds, so the conversion does not throw; "0" passes
    ''' the first check but fails the second.
    ''' </summary>
    Private Sub txtTipoCambio_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtTipoCambio.Validating
        If Not IsNumeric(Me.txtTipoCambio.Text) Then
            DevComponents.DotNetBar.ToastNotification.Show(Me, "Formato inválido." & vbCrLf & _
                                          "Este campo debe ser numérico.", My.Resources.advertencia32, 5000, DevComponents.DotNetBar.eToastGlowColor.Bittersweet, DevComponents.DotNetBar.eToastPosition.BottomRight)
            e.Cancel = True
        Else
            If CDbl(Me.txtTipoCambio.Text) <= 0.0 Then
                DevComponents.DotNetBar.ToastNotification.Show(Me, "Formato inválido." & vbCrLf & _
                                          "Este campo debe ser mayor a 0.", My.Resources.advertencia32, 5000, DevComponents.DotNetBar.eToastGlowColor.Bittersweet, DevComponents.DotNetBar.eToastPosition.BottomRight)
                e.Cancel = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Lets digits, control keys such as Backspace, separator characters and '.' through, so
    ''' "1.2.3" can still be typed; Validating then rejects it because IsNumeric fails.
    ''' </summary>
    Private Sub ValidaNumeros(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipoCambio.KeyPress
        If Char.IsDigit(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        ElseIf e.KeyChar = "." Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Any exchange rate that is not numeric or is at most 0, such as "" or "-2", becomes "1"
    ''' before the form closes.
    ''' </summary>
    Private Sub frmCFDPago_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not IsNumeric(Me.txtTipoCambio.Text) Then
            Me.txtTipoCambio.Text = "1"
        Else
            If CDbl(Me.txtTipoCambio.Text) <= 0.0 Then
                Me.txtTipoCambio.Text = "1"
            End If
        End If
        ' For an installment payment, closing is cancelled and focus returns to the amount field
        ' until the original amount is filled in.
        If Me.cbxFormaDePago.SelectedIndex = 2 Then
            If Me.txtMontoOriginal.Text.Trim() = "" Then
                MessageBoxes.Show("Debe especificar un monto del comprobante original del pago", "Falta el monto original.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtMontoOriginal.Focus()
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub frmCFDPago_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub cbxFormaDePago_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbxFormaDePago.SelectedIndexChanged
        ' Index 2 is the option treated as installment payment throughout the form.
        If cbxFormaDePago.SelectedIndex = 2 Then
            mostrar_parcialidades(True)
        Else
            mostrar_parcialidades(False)
        End If
    End Sub

    Private Sub mostrar_parcialidades(ByVal mostrar As Boolean)
        ' Both branches size relative to the current client width, so repeating a call with the
        ' same flag changes nothing: once widened, ClientSize.Width equals GroupBox1.Right + 12
        ' and the next delta is 0.
        If mostrar Then
            ' The widths follow GroupBox1 as the form's font scaling placed it (the designer's 550
            ' and 350 at its 6x13 font; Mono's wider default font moves it right). The narrow
            ' width hides it.
            Me.Width += GroupBox1.Right + 12 - Me.ClientSize.Width
            GroupBox1.Enabled = True
            ' Series are reloaded each time the group is shown, so vouchers added in the meantime
            ' appear.
            cargar_series_parcialidades()
        Else
            ' With ClientSize.Width 600 and GroupBox1.Left 560, Width changes by 560 - 10 - 600 =
            ' -50, putting the client edge 10 px left of the group.
            Me.Width += GroupBox1.Left - 10 - Me.ClientSize.Width
            GroupBox1.Enabled = False
        End If
    End Sub

    Private Sub cargar_series_parcialidades()
        Using conexion_parcialidades As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
            ' GROUP BY yields one row per distinct series. Binding the data selects a row, which
            ' loads that series' folios: the display member comes first, as that handler reads Text.
            cbxSerieOriginal.DisplayMember = "cfdi_serie"
            cbxSerieOriginal.DataSource = conexion_parcialidades.consultar_tabla("SELECT cfdi_serie FROM top_cfd GROUP BY cfdi_serie")
        End Using
    End Sub

    Private Sub cargar_folios_parcialidades(ByVal serie As String)
        Dim conexion_parcialidades As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Try
            ' Doubling single quotes keeps a quote inside the SQL literal: a series O'A becomes
            ' 'O''A'.
            Dim where_serie As String = "= '" & serie.Replace("'", "''") & "'"
            ' An empty series matches blank or NULL rows, because the GROUP BY query returns NULL
            ' series as a row that shows empty text.
            If serie = "" Then where_serie = "='' OR cfdi_serie is null"
            ' Set before DataSource for the same reason as in cargar_series_parcialidades: binding
            ' selects a folio, whose handler reads Text.
            cbxFolioOriginal.DisplayMember = "cfdi_folio"
            cbxFolioOriginal.DataSource = conexion_parcialidades.consultar_tabla("SELECT cfdi_folio FROM top_cfd WHERE cfdi_serie " & where_serie)
        Finally
            If Not conexion_parcialidades Is Nothing Then conexion_parcialidades.Dispose()
        End Try
    End Sub

    Private Sub cargar_montoYFecha_parcialidades(ByVal serie As String, ByVal folio As String)
        Dim conexion_parcialidades As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Try
            Dim where_serie As String = "cfdi_serie = '" & serie.Replace("'", "''") & "'"
            If serie = "" Then where_serie = "(cfdi_serie = '' OR cfdi_serie is null)"
            Dim tabla_CFD As DataTable = conexion_parcialidades.consultar_tabla("SELECT cfdi_fecha, cfdi_total FROM top_cfd WHERE " & where_serie & " AND cfdi_folio = '" & folio.Replace("'", "''") & "'")
            ' When no row matches, the previous amount and date stay in the fields.
            If tabla_CFD.Rows.Count > 0 Then
                ' The database value passes through its string form into a Double; "C" uses the
                ' current culture, so 1500.5 shows as $1,500.50 under a culture using $.
                Dim monto As Double = tabla_CFD(0)("cfdi_total").ToString()
                txtMontoOriginal.Text = monto.ToString("C")
                ' The date is parsed from its string form and written as yyyy-MM-dd, so 5 March of
                ' a year shows as that year followed by -03-05.
                Dim fecha As Date = tabla_CFD(0)("cfdi_fecha").ToString()
                txtFechaOriginal.Text = fecha.ToString("yyyy-MM-dd")
            End If
        Finally
            If Not conexion_parcialidades Is Nothing Then conexion_parcialidades.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves both count fields; with txtPago "2" and txtPagos "5" the item reads
    ''' "Parcialidad 2 de 5", and Refresh repaints so the new caption shows at once.
    ''' </summary>
    Private Sub txtPago_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtPagos.TextChanged, txtPago.TextChanged
        If cbxFormaDePago.SelectedIndex = 2 Then
            ComboItem2.Text = "Parcialidad " & txtPago.Text & " de " & txtPagos.Text
            Me.Refresh()
        End If
    End Sub

    Private Sub cbxSerieOriginal_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbxSerieOriginal.SelectedIndexChanged
        ' SelectedIndex is -1 when the bound table is empty or no row is selected, and then no
        ' folio query runs.
        If cbxSerieOriginal.SelectedIndex > -1 Then
            cargar_folios_parcialidades(cbxSerieOriginal.Text)
        End If
    End Sub

    Private Sub cbxFolioOriginal_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbxFolioOriginal.SelectedIndexChanged
        If cbxFolioOriginal.Text <> "" Then
            cargar_montoYFecha_parcialidades(cbxSerieOriginal.Text, cbxFolioOriginal.Text)
        End If
    End Sub

    Private Sub txtMontoOriginal_Validated(sender As System.Object, e As System.EventArgs) Handles txtMontoOriginal.Validated
        ' An empty field is left empty so the closing check can still demand an amount; other text
        ' is reformatted as currency with 2 decimals, non-numeric text as zero.
        If txtMontoOriginal.Text <> "" Then
            If IsNumeric(Me.txtMontoOriginal.Text) Then
                Me.txtMontoOriginal.Text = FormatCurrency(Me.txtMontoOriginal.Text, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            Else
                Me.txtMontoOriginal.Text = FormatCurrency("0", 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same filter as ValidaNumeros without '.', so only digits, control keys and separator
    ''' characters get through to these four fields.
    ''' </summary>
    Private Sub txtMontoOriginal_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtMontoOriginal.KeyPress, txtPago.KeyPress, txtPagos.KeyPress, txtFechaOriginal.KeyPress
        If Char.IsDigit(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub cbxMetodoDePago_SelectedIndexChanged_1(sender As System.Object, e As System.EventArgs) Handles cbxMetodoDePago.SelectedIndexChanged
        ' Any exception from the lookup or the list update is swallowed, leaving the method list
        ' as it was.
        Try
            Using conexion_escalar As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
            Dim met_numoblig As String = conexion_escalar.ejecutar_escalar("SELECT met_numoblig FROM cat_metodopago WHERE met_ID = " & cbxMetodoDePago.SelectedValue.ToString & "")
            If CBool(met_numoblig) Then DevComponents.DotNetBar.ToastNotification.Show(Me, "Para el método de pago " & vbCrLf & cbxMetodoDePago.Text & " " & vbCrLf & " se recomienda especificar" & vbCrLf & "un número de cuenta de pago.", My.Resources.informacion32, 6000, DevComponents.DotNetBar.eToastGlowColor.Green, DevComponents.DotNetBar.eToastPosition.BottomRight)
            ' With the list hidden the form is in single-method mode and keeps only the current
            ' method; when shown, selections accumulate without duplicates.
            If Not lbxMetodosDePago.Visible Then
                lbxMetodosDePago.Items.Clear()
                lbxMetodosDePago.Items.Add(cbxMetodoDePago.Text)
            Else
                If Not lbxMetodosDePago.Items.Contains(cbxMetodoDePago.Text) Then lbxMetodosDePago.Items.Add(cbxMetodoDePago.Text)
            End If
            End Using
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Looks up the key of each nonempty list entry by its description among rows with met_sat =
    ''' True and joins them with commas; entries with keys K1 and K2 give "K1,K2" once the trailing
    ''' comma is removed.
    ''' </summary>
    Public Function metodoPagoClave() As String
        Dim conexion_seleccion_metodo As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim metodos_pago As String = ""
        For Each metPago In Me.lbxMetodosDePago.Items
            If Not String.IsNullOrEmpty(metPago.ToString()) Then
                metodos_pago &= conexion_seleccion_metodo.ejecutar_escalar("SELECT met_clave FROM cat_metodopago WHERE met_sat = True and met_descripcion = '" & metPago.ToString().Replace("'", "''") & "';") & ","
            End If
        Next
        metodos_pago = metodos_pago.Remove(metodos_pago.Length - 1, 1)
        conexion_seleccion_metodo.Dispose()
        Return metodos_pago
    End Function

    ''' <summary>
    ''' Switches between single- and multi-method layouts. Each call moves the eight controls below
    ''' by 50 px, down when expanding and up when collapsing, so the layout stays right only while
    ''' calls alternate, as the label click ensures by passing the opposite of the list's
    ''' visibility.
    ''' </summary>
    Public Sub CambiarFormularioMetodoDePago(activar As Boolean)
        Me.btnBorrarMetodoDePago.Visible = activar
        Me.lbxMetodosDePago.Visible = activar
        Dim movimiento_y As Integer = 50
        If activar Then
            Me.lblMetodoDePago.Image = My.Resources.bullet_arrow_up
            Me.lblMetodoDePago.Text = "Métodos de pago"
        Else
            ' Collapsing reduces the list to the method currently in the combo.
            Me.lbxMetodosDePago.Items.Clear()
            lbxMetodosDePago.Items.Add(cbxMetodoDePago.Text)
            Me.lblMetodoDePago.Image = My.Resources.bullet_arrow_down
            Me.lblMetodoDePago.Text = "Método de Pago"
            movimiento_y *= -1
        End If

        txtNumCtaPago.Location = New Point(txtNumCtaPago.Location.X, txtNumCtaPago.Location.Y + movimiento_y)
        lblNumCtaPago.Location = New Point(lblNumCtaPago.Location.X, lblNumCtaPago.Location.Y + movimiento_y)
        cbxBanco.Location = New Point(cbxBanco.Location.X, cbxBanco.Location.Y + movimiento_y)
        lblBanco.Location = New Point(lblBanco.Location.X, lblBanco.Location.Y + movimiento_y)
        cbxMoneda.Location = New Point(cbxMoneda.Location.X, cbxMoneda.Location.Y + movimiento_y)
        lblMoneda.Location = New Point(lblMoneda.Location.X, lblMoneda.Location.Y + movimiento_y)
        txtTipoCambio.Location = New Point(txtTipoCambio.Location.X, txtTipoCambio.Location.Y + movimiento_y)
        lblTipoCambio.Location = New Point(lblTipoCambio.Location.X, lblTipoCambio.Location.Y + movimiento_y)
    End Sub

    Private Sub lblMetodoDePago_Click(sender As System.Object, e As System.EventArgs) Handles lblMetodoDePago.Click
        CambiarFormularioMetodoDePago(Not lbxMetodosDePago.Visible)
    End Sub

    Private Sub btnBorrarMetodoDePago_Click(sender As System.Object, e As System.EventArgs) Handles btnBorrarMetodoDePago.Click
        ' Removes an entry only when one is selected and more than one remains, so the list never
        ' drops to zero methods here.
        If Not lbxMetodosDePago.SelectedItem Is Nothing And lbxMetodosDePago.Items.Count > 1 Then
            lbxMetodosDePago.Items.Remove(lbxMetodosDePago.SelectedItem)
        End If
    End Sub

End Class
