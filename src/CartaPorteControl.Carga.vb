' Hosts the fields, buttons and combo boxes used to capture a carta porte document, and fills them
' when the control loads. Load picks the company, then its series, branch offices, printers and
' date range, reads the next folio, checks that the company may issue documents, loads customers
' and recipients, and finally applies stored configuration values. The `_estaLlenando` flag is
' True while combos are being filled, which keeps the series and company change handlers from
' running too early. Afterwards, changing the series refreshes the folio, and changing the company
' refills its series, branches and customers. The save and cancel buttons take their actions from
' the command set assigned to `Commands`.
Partial Class CartaPorteControl
    Inherits System.Windows.Forms.UserControl

    Private WithEvents cancelButton As DevComponents.DotNetBar.ButtonX
    Private WithEvents saveButton As DevComponents.DotNetBar.ButtonX
    Private WithEvents lblNuevoCFDI As DevComponents.DotNetBar.LabelX
    Private WithEvents lblIVARet As DevComponents.DotNetBar.LabelX
    Private WithEvents txtTotalIVARet As DevComponents.DotNetBar.LabelX

    ''' <summary>
    ''' Starts True so that `SelectedIndexChanged` events raised during `InitializeComponent` and
    ''' while Load fills the combos are ignored. Load only sets it to False once the company and
    ''' series lists are in place.
    ''' </summary>
    Private _estaLlenando As Boolean = True
    Private _frmCliente As New frmClienteNuevo
    ''' <summary>
    ''' One instance is created with the control and reused by `MostrarPago`. Because `ShowDialog`
    ''' hides the form rather than disposing it, whatever it holds is kept between openings.
    ''' </summary>
    Private _frmPago As New frmCFDPago()
    Private _clientes As New Data.DataTable
    Private _destinatarios As New Data.DataTable
    ''' <summary>
    ''' The setter compares references, so assigning the same command set again does not rebind the
    ''' buttons.
    ''' </summary>
    Public Property Commands() As MetroBill.MetroBillCommands
        Get
            Return _Commands
        End Get
        Set(ByVal Value As MetroBill.MetroBillCommands)
            If Not Value Is _Commands Then
                Dim oldValue As MetroBill.MetroBillCommands = _Commands
                _Commands = Value
                OnCommandsChanged(oldValue, Value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Binds the save and cancel buttons to the carta porte commands of the new set. Passing
    ''' Nothing unbinds both buttons.
    ''' </summary>
    Protected Overridable Sub OnCommandsChanged(ByVal oldValue As MetroBill.MetroBillCommands, ByVal newValue As MetroBill.MetroBillCommands)
        If Not newValue Is Nothing Then
            ' Save
            saveButton.Command = newValue.CartaPorteCommands.Save
            ' Cancel
            cancelButton.Command = newValue.CartaPorteCommands.Cancel
        Else
            ' Save
            saveButton.Command = Nothing
            ' Cancel
            cancelButton.Command = Nothing
        End If
    End Sub
    ''' <summary>
    ''' After the designer creates the controls, the four amount labels show zero with the
    ''' configured number of decimals. For example, with `NumDecimales` = 2, `FormatCurrency(0, 2)`
    ''' gives a zero with two decimal places in the current culture's currency format.
    ''' </summary>
    Public Sub New()

        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        txtSubtotal.Text = FormatCurrency(0, My.Settings.NumDecimales)
        txtTotal.Text = FormatCurrency(0, My.Settings.NumDecimales)
        txtTotalIVA.Text = FormatCurrency(0, My.Settings.NumDecimales)
        txtTotalIVARet.Text = FormatCurrency(0, My.Settings.NumDecimales)
    End Sub
    Private Sub agregaValoresConfiguracion()
        ' Any failure, such as a missing variable or a non-boolean flag, skips the remaining
        ' steps and shows an error. The rates then stay 0 and the labels keep their "X".
        Try
            _tasaIva = clsConfiguracion.LeerVariable("TASA_IVA")
            _tasaIvaRet = clsConfiguracion.LeerVariable("TASA_IVA_FLET")
            Me.chbImprimir.Checked = CBool(clsConfiguracion.LeerVariable("AUTO_IMPRIMIR"))
            Me.chbAutoEmail.Checked = CBool(clsConfiguracion.LeerVariable("AUTO_MAIL"))

            Dim impresoraPred As String = clsConfiguracion.LeerVariable("IMPRESORA")
            ' Spaces are removed from each listed printer name before comparing it with the stored
            ' value. If several items match, the last one stays selected. The list must already be
            ' filled, which Load does before calling this method.
            For Each item As String In Me.cbxImpresora.Items
                If item.Replace(" ", "") = impresoraPred Then
                    Me.cbxImpresora.SelectedItem = item
                End If
            Next

            ' Every "X" in the label text is replaced by the rate. For example, "IVA X%" with a
            ' rate of 16 becomes "IVA 16%".
            lblIVA.Text = lblIVA.Text.Replace("X", _tasaIva.ToString)
            lblIVARet.Text = lblIVARet.Text.Replace("X", _tasaIvaRet.ToString)
        Catch
            MessageBoxes.show("No se pudieron leer los valores de configuración.", "Error de configuración", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Runs only after loading. It asks `clsEvlaFen` for the next folio of the chosen series, using
    ''' the same type 5 passed to `colocar_series`. The folio is also kept in `Tag` alongside the
    ''' editable text.
    ''' </summary>
    Private Sub TraerSeries(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxSerie.SelectedIndexChanged
        If Not cbxEmpresa.SelectedValue Is Nothing And _estaLlenando = False Then
            Dim cfd As New clsEvlaFen(cbxEmpresa.SelectedValue.ToString)
            cfd.obtener_numero_factura(cbxSerie.Text, 5)
            txtFolio.Text = cfd.FacturaOriginal
            txtFolio.Tag = txtFolio.Text
            cfd.Dispose()
            GC.Collect()
        End If

    End Sub
    Private Sub CartaPorte_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objEmpresa As New clsEmpresas()
        Dim clsTipo As New clsTipoComprobante()
        Dim funciones As New clsFunciones()
        Dim prod As New clsProductos()
        btnRemitente.Pulse(0)
        _estaLlenando = True
        objEmpresa.colocar_empresas(cbxEmpresa)
        Try
            ' A missing company makes `SelectedValue.ToString` throw, which lands in the catch and
            ' shows the "no company" message.
            objEmpresa.colocar_series(CInt(cbxEmpresa.SelectedValue.ToString), cbxSerie, 5)
            ' When the company has no series, the series combo becomes free text and the folio
            ' becomes editable, starting at "1".
            If cbxSerie.Items.Count = 0 Then
                cbxSerie.DropDownStyle = ComboBoxStyle.DropDown
                txtFolio.ReadOnly = False
                txtFolio.Text = "1"
            End If
            Using sucursales As New clsSucursales
                sucursales.colocar_sucursales(cbxSucursales, CInt(cbxEmpresa.SelectedValue))
            End Using

        Catch
            MessageBoxes.show("No se ha encontrado ninguna empresa registrada.", "Error al cargar la empresa", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        funciones.colocar_impresoras(cbxImpresora)
        ' Dates can be picked from three days before opening up to the moment of opening. For
        ' example, opened at 10:00 on day D, the earliest allowed date is D-3 at 10:00.
        Me.dtpFecha.Value = Now
        Me.dtpFecha.MinDate = Now.AddDays(-3)
        Me.dtpFecha.MaxDate = Now
        Me.dtpHora.Value = Now
        ' Cleared before the folio is read explicitly below. The series combo was filled while the
        ' flag was True, so `TraerSeries` did not run for it.
        _estaLlenando = False
        Try
            Dim cfd As New clsEvlaFen(cbxEmpresa.SelectedValue.ToString)
            cfd.obtener_numero_factura(cbxSerie.Text, 5)
            txtFolio.Text = cfd.FacturaOriginal
            cfd.Dispose()
            txtFolio.BackColor = Color.White
            txtCorreo.BackColor = Color.White

        Catch
            MessageBoxes.show("No se ha encontrado ninguna empresa registrada.", "Error al cargar la empresa", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        delimitaVersiones()

        Try
            ' `cumple_condiciones` reports problems through `mensajeDeError`. Any text there
            ' disables saving. Otherwise, saving is disabled only when the company has an unsigned
            ' manifest and the date is past a fixed cutoff.
            objEmpresa.cumple_condiciones(cbxEmpresa.SelectedValue.ToString, True)
            If objEmpresa.mensajeDeError <> "" Then
                MessageBoxes.show("Esta empresa no cuenta con los datos necesarios para realizar esta acción." + vbCrLf + objEmpresa.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.saveButton.Enabled = False
            Else
                If objEmpresa.verificarManifiestoSinFirmar(cbxEmpresa.SelectedValue.ToString, True) = True And Now.Date > "2014-10-15" Then
                    Me.saveButton.Enabled = False
                End If
            End If
        Catch
            MessageBoxes.show("No se ha encontrado ninguna empresa registrada.", "Error al cargar la empresa", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Configuration is applied last so that the printer list already exists. It also overrides
        ' the print and email check states that `delimitaVersiones` may have cleared, though not
        ' their disabled state.
        cargar_clientes()
        cargar_destinatarios()
        agregaValoresConfiguracion()
        objEmpresa.Dispose()
        clsTipo.Dispose()
        funciones.Dispose()
        prod.Dispose()
        GC.Collect()
    End Sub
    Private Sub cargar_bindings()
        Dim cliente As New clsCliente
        cliente.EmpresaID = cbxEmpresa.SelectedValue.ToString
        Dim clientes As DataTable = cliente.busqueda_destinatario("", "", "")
        txtRFCDestinatario.AutoCompleteSource = AutoCompleteSource.ListItems
        Dim autoCompleteList(clientes.Rows.Count) As String
        autoCompleteList = Array.ConvertAll(Of DataRow, String)(clientes.[Select]("cli_ID"), AddressOf GetDataColumn)
    End Sub
    Public Shared Function GetDataColumn(ByVal dr As DataRow) As String
        Return dr("ProductName").ToString()
    End Function
    ''' <summary>
    ''' Version 1 locks the company, series, branch and email fields and turns off auto print and
    ''' auto email. Versions 2 and 3 do the same thing: they unlock those fields and disable the
    ''' tooltip. Any other value only disables the tooltip, leaving the designer settings.
    ''' </summary>
    Private Sub delimitaVersiones()
        Select Case My.Settings.TipoVersion
            Case 1
                txtCorreo.ReadOnly = True
                cbxSerie.Enabled = False
                cbxEmpresa.Enabled = False
                chbSucursal.Enabled = False
                Me.chbAutoEmail.Enabled = False
                Me.chbAutoEmail.Checked = False
                Me.chbImprimir.Enabled = False
                Me.chbImprimir.Checked = False
                Me.cbxImpresora.Enabled = False
            Case 2
                txtCorreo.ReadOnly = False
                cbxSerie.Enabled = True
                cbxEmpresa.Enabled = True
                chbSucursal.Enabled = True
                SuperTooltip1.Enabled = False
            Case 3
                txtCorreo.ReadOnly = False
                cbxSerie.Enabled = True
                cbxEmpresa.Enabled = True
                chbSucursal.Enabled = True
                SuperTooltip1.Enabled = False
            Case Else
                SuperTooltip1.Enabled = False
        End Select
    End Sub
    Private Sub cbxEmpresa_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxEmpresa.SelectedIndexChanged

        ' Ignored while loading and when nothing is selected.
        If cbxEmpresa.SelectedIndex > -1 And _estaLlenando = False Then
            If Not cbxEmpresa.SelectedValue Is Nothing And cbxEmpresa.SelectedIndex >= 0 And _estaLlenando = False Then
                Using obj As New clsEmpresas()
                    obj.colocar_series(CInt(cbxEmpresa.SelectedValue.ToString), cbxSerie, 5)

                    ' Below development type 4, the company is reloaded only if `ListaRFC` exists
                    ' and has rows. Otherwise the save button keeps its current state. From type 4
                    ' upward, the company is always reloaded.
                    If My.Settings.TipoDesarrollo < 4 Then
                        If Not My.Settings.ListaRFC Is Nothing Then
                            If My.Settings.ListaRFC.Rows.Count > 0 Then
                                obj.cargar_otra_empresa(CInt(cbxEmpresa.SelectedValue), True)
                                If obj.mensajeDeError = "" Then
                                    saveButton.Enabled = True
                                Else
                                    saveButton.Enabled = False
                                End If
                                Me.ParentForm.Refresh()
                            End If
                        End If
                    Else
                        obj.cargar_otra_empresa(CInt(cbxEmpresa.SelectedValue), True)
                        If obj.mensajeDeError = "" Then
                            saveButton.Enabled = True
                        Else
                            saveButton.Enabled = False
                        End If
                        Me.ParentForm.Refresh()
                    End If

                End Using
                ' The folio is not read here. It changes only if refilling the series raises
                ' `cbxSerie`'s change handler.
                cargar_clientes()
                cargar_destinatarios()
            End If
            Using suc As New clsSucursales
                ' If `SelectedValue` is Nothing, `CInt` turns it into 0.
                suc.colocar_sucursales(cbxSucursales, CInt(cbxEmpresa.SelectedValue))
            End Using

            GC.Collect()
        End If

    End Sub
    ''' <summary>
    ''' Lets through digits, control characters such as Backspace, and separators such as space, and
    ''' blocks everything else. For example, "7" is typed while "A" is discarded.
    ''' </summary>
    Private Sub txtFolio_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFolio.KeyPress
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

    ''' <summary>
    ''' Opens the payment form modally, so the control waits until the form is closed.
    ''' </summary>
    Private Sub MostrarPago() Handles btnPago.Click
        _frmPago.ShowDialog()
    End Sub
End Class
