' Computes the totals of a carta porte voucher from the concept grid, checks that every field
' needed to stamp it is filled, and builds a PDF preview from CFDI XML generated with the selected
' company's key. CalculaTotal keeps the numeric totals in the text boxes' Tag and the formatted
' amounts in Text, and esInformacionCompleta later reads txtTotal.Text. Grid and text box handlers
' validate amounts, delete rows, and fill the recipient fields from the _destinatarios table, with
' _estaLlenando guarding those lookups. The back color that txtRFCDestinatario gets when it is
' validated is read later as the result of the RFC check.
Imports DevComponents.DotNetBar
Imports GeneraPDF
Imports TimbradoRV
Imports RVCFDI

Partial Public Class CartaPorteControl
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Recomputes the subtotal, IVA, retained IVA and total from every non-empty Importe cell,
    ''' reading FormattedValue with "$" stripped. Example with _tasaIva 16 and _tasaIvaRet 4, a
    ''' FLETE row of 1000 and another row of 500: Subtotal 1500 and IVA 240. When the RFC condition
    ''' holds, the retention is 40 and the total 1700; otherwise the total is 1740.
    ''' </summary>
    Public Sub CalculaTotal()
        Dim Subtotal As Double = 0
        ' Only rows whose concept is exactly "FLETE" add to this sum, and the retention rate is
        ' applied once to the whole sum further down.
        Dim TotalIVARet As Double = 0
        Dim esFactura As Boolean = False
        ' Despite its name, this accumulates the IVA amount, which ends up in txtTotalIVA.Tag.
        Dim Total As Double = 0
        'Calcula el total de la factura
        For i As Integer = 0 To (dgvConceptos.RowCount - 1)
            With dgvConceptos.Rows(i)
                If Not .IsNewRow AndAlso .Cells("ColImporte").FormattedValue.ToString <> "" Then
                    If .Cells("ColConcepto").FormattedValue.ToString = "FLETE" Then
                        ' Adding the string to a Double relies on VB's implicit numeric
                        ' conversion, matching the explicit CDbl calls below.
                        TotalIVARet += .Cells("ColImporte").FormattedValue.ToString.Replace("$", "")
                    End If
                    Subtotal += CDbl(.Cells("ColImporte").FormattedValue.ToString.Replace("$", ""))
                    ' IVA is charged on every row with an amount, FLETE rows included.
                    Total += CDbl(.Cells("ColImporte").FormattedValue.ToString.Replace("$", "")) * (_tasaIva / 100)
                    If Subtotal > 0 Then
                        esFactura = True
                    End If
                End If
            End With
        Next

        'omitir el redondeo matematico
        For i As Integer = 0 To (dgvConceptos.RowCount - 1)
            With dgvConceptos.Rows(i)
                If .IsNewRow OrElse .Cells("ColImporte").FormattedValue.ToString = "" Then Continue For
                ' Each amount is rewritten as currency text with NumDecimales decimals. This runs
                ' after the sums, so the totals above come from the values as they were before
                ' this rewrite.
                ' Set only when it changes: Mono raises CellValueChanged (which calls this again) for
                ' an equal value too, and the rewrite never ended.
                Dim importe As String = FormatCurrency(.Cells("ColImporte").FormattedValue.ToString.Replace("$", ""), My.Settings.NumDecimales)
                If Not importe.Equals(.Cells("ColImporte").Value) Then .Cells("ColImporte").Value = importe
            End With
        Next

        ' The Tags keep the unformatted numbers while Text gets currency strings, so any later
        ' arithmetic should read the Tags.
        txtSubtotal.Tag = Subtotal
        txtTotalIVA.Tag = Total


        ' Retention applies only when the issuer RFC in settings has 13 characters and the sender
        ' RFC box has exactly 12. Typing in txtRFCRemitente re-runs this method through its
        ' TextChanged handler.
        If My.Settings.RFCEmisor.Length = 13 And txtRFCRemitente.TextLength = 12 Then
            txtTotalIVARet.Tag = TotalIVARet * (_tasaIvaRet / 100)
            txtTotal.Tag = (Subtotal + Total) - (TotalIVARet * (_tasaIvaRet / 100))
        Else
            txtTotalIVARet.Tag = 0
            txtTotal.Tag = Subtotal + Total
        End If

        txtSubtotal.Text = FormatCurrency(txtSubtotal.Tag, My.Settings.NumDecimales)
        txtTotalIVARet.Text = FormatCurrency(txtTotalIVARet.Tag, My.Settings.NumDecimales)
        txtTotalIVA.Text = FormatCurrency(txtTotalIVA.Tag, My.Settings.NumDecimales)
        txtTotal.Text = FormatCurrency(txtTotal.Tag, My.Settings.NumDecimales)
        esFactura = False
    End Sub
    ''' <summary>
    ''' Runs the checks in a fixed order and stops at the first failure. Each failure shows a
    ''' message and, where it applies, moves focus or reopens the client or payment form. Along the
    ''' way it may also store a new client and a new recipient.
    ''' </summary>
    Private Function esInformacionCompleta() As Boolean
        ' Verifica si la información necesaria para estampar un CFDI está lista.
        Dim con As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim cen As New clsEmpresas

        'validacion FOLIO
        If Not txtFolio.Text = "" Then
            If Not IsNumeric(txtFolio.Text) Then
                MessageBoxes.Show("El folio debe ser numérico", "Folio incorrecto", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtFolio.Focus()
                Return False
            End If
        End If

        'validacion total 
        If CDbl(txtTotal.Text) <= 0 Then
            MessageBoxes.Show("La factura debe ser mayor a $0.00", "Total incorrecto", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If


        'validacion de conceptos
        If dgvConceptos.RowCount <= If(dgvConceptos.AllowUserToAddRows, 1, 0) Then
            MessageBoxes.Show("No ha introducido ningún concepto", "Sin articulos", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If

        'valida articulos de la grilla 
        For i As Integer = 0 To (dgvConceptos.RowCount - 1)
            With dgvConceptos.Rows(i)
                If .IsNewRow Then Continue For
                ' Or evaluates both sides; "".Equals(Nothing) is False, so a missing value is
                ' caught by the second test.
                If "".Equals(.Cells("ColConcepto").Value) Or .Cells("ColConcepto").Value Is Nothing Then
                    MessageBoxes.Show("El concepto es obligatorio" & vbNewLine & _
                                    "El concepto #" & i + 1 & " no tiene descripción", "Información faltante", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return False
                End If
                If "".Equals(.Cells("ColImporte").FormattedValue) Or .Cells("ColImporte").FormattedValue Is Nothing Then
                    MessageBoxes.Show("EL importe es obligatorio" & vbNewLine & _
                                    "El artículo #" & i + 1 & " no tiene importe", "Información faltante", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return False

                End If

            End With

        Next


        'Validación de cliente
        'En caso de no existir selecciona otro cliente de la lista

        If _frmCliente Is Nothing OrElse _frmCliente.lblCodigoCliente.Text = "[CODIGO]" And (Not (txtRFCRemitente.Text = "") Or Not (txtNombreRemitente.Text = "") Or Not (txtTelefonoRemitente.Text = "")) Then
            ' y por lo cual ya no cuenta con ID por lo tanto existe el cliente nuevo
            If Not agregar_cliente_nuevo() Then
                Return False
            End If
        End If

        ' Validamos que RFC sea válido
        If _frmCliente.txtRFC.Text.Trim.Length <= 11 Then
            MessageBoxes.Show("El RFC debe constar de al menos 12 caracteres.", "RFC incorrecto", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            _frmCliente.Foco = frmClienteNuevo.ElementoEnfocado.RFC
            MostrarCliente()
            Return False
        End If

        'Validamos que cliente no sea vaciío
        If _frmCliente.txtNombre.Text.Trim = "" Then
            MessageBoxes.Show("El nombre del cliente no puede estar vacío", "Información faltante", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            _frmCliente.Foco = frmClienteNuevo.ElementoEnfocado.Nombre
            MostrarCliente()
            Return False
        End If

        'validaiosn calledel cliente 
        If _frmCliente.txtCalle.Text.Trim = "" Then
            MessageBoxes.Show("El campo de calle está vacío", "Dirección sin calle", MessageBoxButtons.OK, MessageBoxIcon.Information)

            _frmCliente.Foco = frmClienteNuevo.ElementoEnfocado.Calle
            MostrarCliente()
            Return False
        End If

        If _frmCliente.txtPais.Text.Trim = "" Then
            MessageBoxes.Show("El campo de país está vacío", "Dato faltante", MessageBoxButtons.OK, MessageBoxIcon.Information)

            _frmCliente.Foco = frmClienteNuevo.ElementoEnfocado.Pais
            MostrarCliente()
            Return False
        End If

        'En realidad, sólo valida el método de pago
        If Not _frmPago.estaLleno Then
            MessageBoxes.Show("No ha definido el método de pago.", "Sin método de pago", MessageBoxButtons.OK, MessageBoxIcon.Information)
            MostrarPago()
            Return False
        End If

        If txtRFCDestinatario.Text.Trim = "" Then
            MessageBoxes.Show("No ha definido el RFC del destinatario.", "Sin RFC destinatario", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtRFCDestinatario.Select()
            Return False
        End If

        'verificaion cliente 

        If txtRFCDestinatario.BackColor = Color.LightSalmon Then
            MessageBoxes.Show("El RFC del destinatario esta incorrecto" & vbCrLf & _
                          "Por favor verifique su estructura.", "RFC destinatario incorrecto", MessageBoxButtons.OK,
                          MessageBoxIcon.Information)

            txtRFCDestinatario.Select()
            Return False
        End If

        If txtNombreDestinatario.Text.Trim = "" Then
            MessageBoxes.Show("No ha definido el nombre del destinatario.", "Sin nombre del destinatario", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtRFCDestinatario.Select()
            Return False
        End If

        If txtDireccion.Text.Trim = "" Then
            MessageBoxes.Show("No ha definido la dirección del destinatario.", "Sin dirección en el destinatario", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtDireccion.Select()
            Return False
        End If
        ' A recipient typed after the search's "Nuevo" is stored once all its fields are in.
        If _destinatarios.Select("dest_rfc = '" & txtRFCDestinatario.Text.Replace("'", "''") & "'").Length = 0 Then agregar_destinatario_nuevo()
        If Not cen.mensajeDeError = "" Then
            MessageBoxes.Show(cen.mensajeDeError, "Campos faltantes", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        Return True

    End Function
    ''' <summary>
    ''' Only the ColImporte column is checked. The typed text, "$" allowed, must be numeric and not
    ''' negative; zero passes, and there is no upper limit because valor_limite is 0. Cancelling
    ''' keeps the user in the cell, and a toast names the column for five seconds.
    ''' </summary>
    Private Sub dgvConceptos_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvConceptos.CellValidating
        ' No me gusta tener que verificar esto así
        With dgvConceptos.Rows(e.RowIndex)
            Select Case e.ColumnIndex
                ' The Case value is the index looked up by column name, so the column's position
                ' in the grid does not matter.
                Case .Cells("ColImporte").ColumnIndex
                    e.Cancel = Not valida_formato_numero(e.FormattedValue.ToString, True, True, False, 0)
            End Select

            If e.Cancel Then
                ToastNotification.Show(Me, "El valor introducido en la celda actual no es válido." & vbNewLine & _
                                      "Por favor introduzca un valor adecuado para la columna " & Chr(34) & _
                                      dgvConceptos.Columns(e.ColumnIndex).HeaderText & Chr(34) & ".", My.Resources.advertencia32,
                                       5000, CType(4, eToastGlowColor), eToastPosition.BottomCenter)
            End If
        End With

        ' In the RC version, once the grid holds more than two rows (the new-entry row included),
        ' adding rows is switched off. That also removes the new-entry row and caps the number of
        ' concepts.
        If My.Settings.TipoVersion = enuVersion.RC Then
            If dgvConceptos.AllowUserToAddRows Then
                If dgvConceptos.Rows.Count > 2 Then
                    dgvConceptos.SuspendLayout()
                    dgvConceptos.AllowUserToAddRows = False
                    dgvConceptos.ResumeLayout()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' valida el fomato introducido en un campo númerico
    ''' </summary>
    Private Function valida_formato_numero(ByVal cadena_numero As String, ByVal es_positivo As Boolean, ByVal mayor_cero As Boolean, ByVal menor_cien As Boolean, ByVal valor_limite As Double) As Boolean
        Dim valor_numerico As Double

        ' Validar que el formato sea númerico.
        If Not IsNumeric(cadena_numero.Replace("$", "")) Then
            Return False
        Else
            valor_numerico = CDbl(cadena_numero.Replace("$", ""))
        End If

        ' Validación de signo
        If es_positivo Then
            If valor_numerico < 0 Then Return False
        End If

        ' Validación para porcentes
        If menor_cien Then
            If valor_numerico >= 100 Then Return False
        End If

        ' No se supere un valor
        If valor_limite > 0 Then
            If valor_numerico > valor_limite Then Return False
        End If
        valor_numerico = 0
        GC.Collect()
        Return True
    End Function
    'Imprime hibrido de la factura

    Public Function vistaPreliminar() As Boolean
        Dim pdf As New GeneraPDF.GeneraPDF
        Dim cfdi As New RVCFDI.GeneraCFDI
        ' Decimal settings outside 0 to 6 leave the PDF generator's own value unchanged.
        If My.Settings.NumDecimales <= 6 And My.Settings.NumDecimales >= 0 Then
            pdf._Numero_Decimales = My.Settings.NumDecimales
        End If
        Dim comp As New clsEvlaFen
        Dim conp As New clsEmpresas

        ' pbFactura advances one step per stage, three steps in this method.
        pbFactura.Value += 1
        pbFactura.Text = "Configurando"

        'Comprobantes
        Configura_CFDI(cfdi, comp)

        pbFactura.Value += 1
        pbFactura.Text = "Generando vista previa"

        conp.obtener_datos(cbxEmpresa.SelectedValue)
        ' The key and its password come from the company loaded just above; any failure is
        ' reported through cfdi.MensajeError, which is checked next.
        cfdi.generaXMLBase64(conp.llaveBase64, conp.clavellave)

        If cfdi.MensajeError = "" Then

            ' The file name is fixed, so each preview overwrites the same tmp.xml in the startup
            ' folder.
            cfdi.escribirXML(cfdi.Xml, Application.StartupPath, "tmp.xml")
            pdf.Leer_XML(Application.StartupPath & "\tmp.xml")

            If Not conp.archivologo = "" Then
                ' The logo file is read into bytes and stored in the first Comprobante row, only
                ' when the company has a logo path.
                pdf._Archivo_dataset.Tables("Comprobante").Rows(0)("imagenLogo") = comp.FileToBuffer(conp.archivologo)
            End If
            Dim CLF As String = comp.leyenda_cfdi(clsEvlaFen.clasificacion_comprobante.contrato_contructor.ToString)
            pdf.agregar_informacionAdicional(txtObservacion.Text, conp.nombrecomercial, conp.curp, conp.eslogan, conp.telefono, conp.correo, _frmCliente.txtTelefono.Text, txtCorreo.Text, _frmPago.cbxBanco.Text, CLF, conp.sitioweb, "Contrato Constructor", conp.leyendapagare, 1, False)

            pdf.agregar_CartaPorte_Enc(txtRFCDestinatario.Text, txtNombreDestinatario.Text, txtDireccion.Text, txtTelefonoDestinatario.Text, txtServicio.Text, txtFracc.Text, txtClase.Text, txtCuotaTonelada.Text, txtValorDesc.Text, txtOperador.Text, "", txtDestino.Text, txtObservacion.Text)
            With dgvInformacion
                ' The trailing new-entry row is skipped (the RC version's cap removes it).
                For i As Integer = 0 To (.RowCount - 1)
                    With .Rows(i)
                        If .IsNewRow Then Continue For
                        pdf.agregar_CartaPorte_Det(.Cells("Numero").FormattedValue.ToString, .Cells("Embalaje").FormattedValue.ToString, .Cells("Contenido").FormattedValue.ToString, .Cells("Peso").FormattedValue.ToString, .Cells("M3").FormattedValue.ToString, .Cells("Pesto_Estimado").FormattedValue.ToString)
                    End With
                Next
            End With


            ' The QR image is built from a fixed text, not from the voucher's data.
            Dim QrCodeIMG As Byte() = cfdi.ConvertirQrCode("QRCODEEJEMPLO")
            pdf._Archivo_dataset.Tables("Comprobante").Rows(0)("imagenQrCode") = QrCodeIMG
            Dim rpt As New frmReportes
            rpt.Reporte = ENReportes.CartaPorte
            rpt.intNumDecimales = My.Settings.NumDecimales

            pbFactura.Value += 1
            pbFactura.Text = "Cargando vista previa"

            rpt.dtsDatos = pdf.configurar_dataset_maestro()

            rpt.strDesde = "1"
            rpt.strRuta_rpt = comp.obtener_ruta_rpt(enuTipoDocumento.CartaPorte)
            rpt.ShowDialog()
            ' ShowDialog has returned by this point, so the report no longer needs the XML file it
            ' was built from.
            System.IO.File.Delete(Application.StartupPath & "\tmp.xml")
            rpt = Nothing
        Else
            MessageBoxes.Show(cfdi.MensajeError, "Vista previa no disponible", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        GC.Collect()
        Return True
    End Function


    ''' <summary>
    ''' Retention depends on the sender RFC's length, so each change recalculates the totals.
    ''' </summary>
    Private Sub txtRFCRemitente_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRFCRemitente.TextChanged
        CalculaTotal()
    End Sub

    Private Sub dgvInformacion_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvInformacion.CellClick
        ' Only clicks in the Eliminar column delete, and only after confirmation.
        If e.ColumnIndex = dgvInformacion.Columns("Eliminar").Index Then
            EliminarRenglonInformacion()
        End If
    End Sub
    ''' <summary>
    ''' Deletes the current row after confirmation. When the new-entry row exists it counts in
    ''' RowCount, so a single data row can still be removed. With adding disabled, as in the RC
    ''' version, the last remaining row is kept. The new-entry row itself is never deleted.
    ''' </summary>
    Private Sub EliminarRenglonConceptos()
        'Verifica si tiene conceptosque depende de la columna eliminar
        If dgvConceptos.RowCount > 1 Then
            If Not dgvConceptos.CurrentRow.IsNewRow Then
                If MessageBoxes.Show("¿Desea eliminar este artículo?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                    dgvConceptos.Rows.RemoveAt(dgvConceptos.CurrentRow.Index)
                End If
            End If
        End If
    End Sub

    Private Sub dgvConceptos_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvConceptos.CellClick
        If e.ColumnIndex = dgvConceptos.Columns("ColumnEliminar").Index Then
            EliminarRenglonConceptos()
        End If
    End Sub

    ''' <summary>
    ''' Same rules as EliminarRenglonConceptos, applied to dgvInformacion, whose rows feed the carta
    ''' porte detail in vistaPreliminar.
    ''' </summary>
    Private Sub EliminarRenglonInformacion()
        'Verifica si tiene conceptosque depende de la columna eliminar
        If dgvInformacion.RowCount > 1 Then
            If Not dgvInformacion.CurrentRow.IsNewRow Then
                If MessageBoxes.Show("¿Desea eliminar este artículo?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                    dgvInformacion.Rows.RemoveAt(dgvInformacion.CurrentRow.Index)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Accepts only letters, digits, "&amp;" and control characters such as Backspace; any other
    ''' key is discarded by marking it handled.
    ''' </summary>
    Private Sub txtRFCDestinatario_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRFCDestinatario.KeyPress
        If Not (Char.IsLetterOrDigit(e.KeyChar) Or e.KeyChar = "&" Or Char.IsControl(e.KeyChar)) Then
            e.Handled = True
        End If
    End Sub


    Private Sub txtCuotaTonelada_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCuotaTonelada.Leave
    End Sub

    ''' <summary>
    ''' Leaving the ValorDesc box rewrites the cuota box in the current culture's "C" format, e.g.
    ''' 1500 becomes "$1,500.00" under a culture using "$" and two decimals. Non-numeric text is
    ''' left as typed.
    ''' </summary>
    Private Sub txtValorDesc_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValorDesc.Leave
        If IsNumeric(txtCuotaTonelada.Text) Then
            txtCuotaTonelada.Text = CDbl(txtCuotaTonelada.Text).ToString("C")
        End If
    End Sub

    Private Sub txtTelefonoRemitente_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTelefonoRemitente.Enter, txtRFCRemitente.Enter, txtNombreRemitente.Enter
    End Sub

    ''' <summary>
    ''' The color set here is the result esInformacionCompleta reads later; an empty box keeps its
    ''' current color.
    ''' </summary>
    Private Sub txtRFCDestinatario_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRFCDestinatario.Validated

        If Not txtRFCDestinatario.Text = "" Then
            Using cliente As New clsCliente
                If cliente.validar_RFC(txtRFCDestinatario.Text) Then
                    txtRFCDestinatario.BackColor = Color.LightGreen
                Else
                    txtRFCDestinatario.BackColor = Color.LightSalmon
                End If
            End Using


        End If
    End Sub

    ''' <summary>
    ''' When the box is left empty, a saved Tag restores the folio being edited; otherwise the next
    ''' number for the selected company and serie is requested.
    ''' </summary>
    Private Sub txtFolio_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFolio.Validated
        If txtFolio.Text.Trim = "" Then
            'Aquí obtengo el Folio (será importante que si la factura se elimina antes que 
            ' otra, entonces le aumentemos uno)
            If txtFolio.Tag Is Nothing Then
                Using comprobante As New clsEvlaFen
                    comprobante.obtener_numero_factura(CInt(cbxEmpresa.SelectedValue), cbxSerie.Text, 5)
                    txtFolio.Text = comprobante.FacturaOriginal
                End Using
            Else
                ' Se estaba editando
                txtFolio.Text = txtFolio.Tag.ToString
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies to the clipboard the typed folio, or else the Tag, or else the text "000000".
    ''' </summary>
    Private Sub txtFolio_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtFolio.MouseDown
        If txtFolio.Text = "" Then
            If txtFolio.Tag Is Nothing Then
                Clipboard.SetText("000000")
            Else
                Clipboard.SetText(txtFolio.Tag.ToString)
            End If
        Else
            Clipboard.SetText(txtFolio.Text)
        End If
    End Sub
    ''' <summary>
    ''' dest_ID is concatenated unquoted, so it is compared as a number. An empty or non-numeric ID
    ''' makes Select throw, which is caught and shown. Only the first match is used, and nothing
    ''' changes when there is none.
    ''' </summary>
    Private Sub buscar_destinatario_por_ID(ByVal IDDestinatario As String)
        Try
            Dim rows() As DataRow

            rows = _destinatarios.Select(" dest_ID = " & IDDestinatario & "")

            If rows.Count > 0 Then
                Dim dest As DataRow = rows(0)
                ' existe el cliente
                txtRFCDestinatario.Text = dest.Item("dest_rfc").ToString
                txtNombreDestinatario.Text = dest.Item("dest_razonsocial").ToString
                txtTelefonoDestinatario.Text = dest.Item("dest_telefono").ToString
                txtDireccion.Text = dest.Item("dest_direccion").ToString

                dest = Nothing

            End If
        Catch ex As Exception
            MessageBoxes.Show(ex.Message, "Error al cargar el destinatario", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        GC.Collect()
    End Sub

    Private Function agregar_destinatario_nuevo() As Boolean
        AgregarDestinatario()
        ' Reloaded, so the RFC and name lookups find the new recipient.
        cargar_destinatarios()
    End Function

    ''' <summary>
    ''' Looks up a 12- or 13-character RFC exactly in _destinatarios and fills the other recipient
    ''' fields from it. With no matching row, indexing (0) throws and the empty Catch drops the
    ''' error, so the typed fields stay. Such a recipient is stored later by esInformacionCompleta.
    ''' </summary>
    Private Sub txtRFCDestinatario_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRFCDestinatario.LostFocus
        If txtRFCDestinatario.Text.Length = 12 Or txtRFCDestinatario.Text.Length = 13 And Not _estaLlenando Then
            ' _estaLlenando is shared with the name handler, so a lookup from one box is not
            ' repeated by the other while it runs. It is cleared after the Try whatever the
            ' outcome.
            _estaLlenando = True
            Try
                Dim rows As String
                rows = _destinatarios.Select("dest_rfc = '" & txtRFCDestinatario.Text.Replace("'", "''") & "'")(0)("dest_ID").ToString()

                If rows <> "" Then
                    ' existe el cliente
                    buscar_destinatario_por_ID(rows)
                Else
                    ' Buscar nuevamente el cliente

                    agregar_destinatario_nuevo()

                End If

            Catch ex As Exception
            End Try
            _estaLlenando = False
        End If
    End Sub

    ''' <summary>
    ''' Same lookup by exact razon social. An unknown name is ignored the same way, and a name
    ''' shared by several recipients fills from the first.
    ''' </summary>
    Private Sub txtNombreDestinatario_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNombreDestinatario.LostFocus
        If Not _estaLlenando Then
            _estaLlenando = True
            Try
                Dim rows As String
                rows = _destinatarios.Select("dest_razonsocial = '" & txtNombreDestinatario.Text.Replace("'", "''") & "'")(0)("dest_ID").ToString()

                buscar_destinatario_por_ID(rows)

            Catch ex As Exception
            End Try
            _estaLlenando = False
        End If
    End Sub

    ''' <summary>
    ''' Enter in the name box moves to txtServicio.
    ''' </summary>
    Private Sub txtNombreDestinatario_CommandKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNombreDestinatario.CommandKeyDown
        If e.KeyValue = Keys.Enter Then
            txtServicio.Select()
            txtServicio.Focus()
        End If
    End Sub
End Class
