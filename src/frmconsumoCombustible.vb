' Collects one fuel-consumption record on a dialog form, checks it and, when accepted, joins it
' into a pipe-separated string that the caller reads through _cadenaOriginal. Key filters limit
' what can be typed, and Leave handlers mark the receptor RFC and the date. The TextChanged
' handler keeps the amount, tax and total labels computed from quantity, unit value and rate. On
' accept, Hacer_valididaciones copies the controls into the fields, and only then does
' Genera_Cadena read those fields to build the string.
Imports System.Text.RegularExpressions

Public Class frmconsumoCombustible
    ''' <summary>
    ''' Only Genera_Cadena reads these fields. Hacer_valididaciones fills them, except fecha, which
    ''' btAceptar_Click sets. Values from an earlier failed attempt stay until they are overwritten.
    ''' </summary>
    Dim strIdentificador As String
    Dim fecha As String
    Dim strRFCreceptor As String
    Dim strClaveEstacion As String
    Dim dblCantidad As Double
    Dim strCombustible As String
    Dim strFolio As String
    Dim dblValorUnitario As Double
    Dim dblimporte As Double
    Dim strTipoOpera As String
    Dim strNumeroCuenta As String
    Dim strImpuesto As String
    Dim dblTasa As Double
    Dim dblSubtotal As Double
    Dim dblImporteImpuesto As Double
    Dim dblTotal As Double
    Dim fechaCorrecta As Boolean = False
    ''' <summary>
    ''' Set only by txtRfcReceptor_Leave and starts False, so an RFC box that was never left fails
    ''' validation.
    ''' </summary>
    Dim rfcCorrecto As Boolean = False

    ' Declara miembro privado (Field)
    Private _cadena As String

    ''' <summary>
    ''' Holds Nothing until Genera_Cadena runs after a successful accept, so it carries data only
    ''' when the dialog ended with OK.
    ''' </summary>
    Public ReadOnly Property _cadenaOriginal() As String
        Get
            Return _cadena
        End Get
    End Property

    ''' <summary>
    ''' Four boxes share this filter. Digits, control keys such as backspace, and any punctuation
    ''' character pass, while Handled = True discards the key. Punctuation lets '.' through for
    ''' decimals but also lets through ',' or '-', which is why the TextChanged handler still checks
    ''' IsNumeric.
    ''' </summary>
    Private Sub Validar_Numero(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCantidad.KeyPress, txtIdentificador.KeyPress, txtValorUnitario.KeyPress, txtTasa.KeyPress

        'teclas especiales (borrar, supr, enter...)
        If Char.IsNumber(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False

            'signos de puntuación (en el caso de que quieras escribe decimales)
        ElseIf Char.IsPunctuation(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Only letters and control keys pass, so digits and spaces cannot be typed in the fuel name.
    ''' </summary>
    Private Sub txtNombreCombustible_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtNombreCombustible.KeyPress
        'teclas especiales (borrar, supr, enter...)
        If Char.IsLetter(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub txtRfcReceptor_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRfcReceptor.Leave
        ' Three or four capitals (Ñ and & allowed), six digits shaped like YYMMDD with loose month
        ' and day ranges, two letters or digits, and a last digit or 'A'. Matching is
        ' case-sensitive, so 'ABCD850101XY1' passes and the same text in lowercase fails.
        Dim Pattern As String = "^[A-ZÑ&]{3,4}[0-9]{2}[0-1][0-9][0-3][0-9][A-Z0-9][A-Z0-9][0-9A]$"
        Dim validar As Regex = New Regex(Pattern)
        If validar.IsMatch(txtRfcReceptor.Text) Then
            strRFCreceptor = txtRfcReceptor.Text
            rfcCorrecto = True
            Me.txtRfcReceptor.BackColor = Color.LightGreen
        Else
            rfcCorrecto = False
            Me.txtRfcReceptor.BackColor = Color.LightSalmon


        End If
    End Sub

    Private Sub frmconsumoCombustible_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Fecha por Defecto
        dtpFecha.Value = Now

        'Variable del cmbx impuestos
        cbxImpuesto.Text = "IVA"
        ' DropDownList stops the user from typing a tax name that is not in the list.
        cbxImpuesto.DropDownStyle = ComboBoxStyle.DropDownList
    End Sub
    Private Sub btAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAceptar.Click
        ' Uses HH (24-hour), as the picker's display format does. It is read before
        ' validation so the string gets the picker's value at the moment of clicking.
        fecha = dtpFecha.Value.ToString("yyyy-MM-ddTHH:mm:ss")

        ' Genera_Cadena must come after the validation because it reads the fields the validation
        ' fills. DialogResult OK closes a modally shown form, while None keeps it open so the user
        ' can correct the field named in the message.
        If Hacer_valididaciones() Then
            Genera_Cadena()

            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Else
            Me.DialogResult = System.Windows.Forms.DialogResult.None
        End If
    End Sub

    ''' <summary>
    ''' Any of the three boxes holding non-numeric or empty text is reset to '0.00'. That assignment
    ''' raises this same handler again, and on that pass all three boxes are numeric. For example,
    ''' 10 × 21.50 gives Importe 215.00, a rate of 16 gives tax 34.40, and the total is 249.40.
    ''' </summary>
    Private Sub txtCantidad_TextChanged(sender As Object, e As EventArgs) Handles txtCantidad.TextChanged, txtValorUnitario.TextChanged, txtTasa.TextChanged
        If Not IsNumeric(txtCantidad.Text) Then
            txtCantidad.SuspendLayout()
            txtCantidad.Text = "0.00"
            txtCantidad.ResumeLayout()
        End If
        If Not IsNumeric(txtTasa.Text) Then
            txtTasa.SuspendLayout()
            txtTasa.Text = "0.00"
            txtTasa.ResumeLayout()
        End If

        If Not IsNumeric(txtValorUnitario.Text) Then
            txtValorUnitario.SuspendLayout()
            txtValorUnitario.Text = "0.00"
            txtValorUnitario.ResumeLayout()
        End If

        Try
            ' Each label holds currency text rounded to My.Settings.NumDecimales, and CDbl reads
            ' that text back for the next step. If any conversion throws, the Catch leaves the
            ' later labels unchanged.
            lbxImporte.Text = FormatCurrency(CDbl(txtCantidad.Text) * CDbl(txtValorUnitario.Text), My.Settings.NumDecimales)
            lbxSubtotal.Text = lbxImporte.Text

            lbxImporteImpuesto.Text = FormatCurrency(CDbl(lbxSubtotal.Text) * (CDbl(txtTasa.Text) / 100), My.Settings.NumDecimales)

            lbxTotal.Text = FormatCurrency(CDbl(lbxImporteImpuesto.Text) + CDbl(lbxSubtotal.Text), My.Settings.NumDecimales)
        Catch ex As Exception
        End Try

    End Sub

    Private Sub btsalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btsalir.Click

        Dim result As DialogResult = MessageBoxes.Show("¿Desea Salir de esta opción?", "Mensaje del Sistema", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If result = DialogResult.Yes Then
            Me.Close()
        Else
            ' Answering No keeps the form open by clearing any dialog result.
            Me.DialogResult = System.Windows.Forms.DialogResult.None
        End If
    End Sub

    Private Sub dtpFecha_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFecha.Leave
        Dim fechaActual As DateTime = dtpFecha.Value
        ' The window is three calendar days back from the moment of leaving. At noon on the 10th,
        ' a value outside it is warned about and replaced with noon on the 7th.
        Dim fecha3Dias As DateTime = DateTime.Now.AddDays(-3)

        'Validar Fechas
        If fechaActual <= DateTime.Now And fechaActual >= fecha3Dias Then
            fechaCorrecta = True
        Else
            MessageBoxes.Show("La fecha no puede ser menor a 3 Días habiles o mayor al actual", "Mensaje de Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            dtpFecha.Value = DateTime.Now.AddDays(-3)
        End If
    End Sub
    ''' <summary>
    ''' Writes the version tag '1.0' and then sixteen fields in this fixed order, separated by '|'.
    ''' Amounts use '0.00' with the current culture's decimal separator. The unit value uses plain
    ''' ToString and keeps all its digits, so 21.5 stays '21.5' while a quantity of 10 becomes
    ''' '10.00'.
    ''' </summary>
    Private Sub Genera_Cadena()

        ' aquí se construye la cadena original.
        _cadena = "1.0|" + _
                    strTipoOpera + _
                    "|" + _
                    strNumeroCuenta + _
                    "|" + _
                    CStr(dblSubtotal.ToString("0.00")) + _
                    "|" + _
                    CStr(dblTotal.ToString("0.00")) + _
                    "|" + _
                    strIdentificador + _
                    "|" + _
                    fecha + _
                    "|" + _
                    strRFCreceptor + _
                    "|" + _
                    strClaveEstacion + _
                    "|" + _
                    dblCantidad.ToString("0.00") + _
                    "|" + _
                    strCombustible + _
                    "|" + _
                    strFolio + _
                    "|" + _
                    dblValorUnitario.ToString + _
                    "|" + _
                    dblimporte.ToString("0.00") + _
                    "|" + _
                    strImpuesto + _
                    "|" + _
                    dblTasa.ToString("0.00") + _
                    "|" + _
                    dblImporteImpuesto.ToString("0.00")

    End Sub

    ''' <summary>
    ''' Checks the fields in screen order and returns False at the first failure after showing its
    ''' message. Later fields are then not copied and keep values from a previous attempt.
    ''' </summary>
    Public Function Hacer_valididaciones() As Boolean
        'Validar numero de Cuenta
        If txtNumCuenta.Text = "" Then
            MessageBoxes.Show("El Número de Cuenta no puede estar vacío", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        Else
            strNumeroCuenta = txtNumCuenta.Text
        End If

        'Validar RFC Receptor
        If rfcCorrecto = False Then
            MessageBoxes.Show("El RFC del Receptor es incorrecto", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        Else
            strRFCreceptor = txtRfcReceptor.Text
        End If

        'Validar ClaveEstacion
        If txtClaveEstacion.Text = "" Then
            MessageBoxes.Show("La Cave de Estación no puede ir vacía", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        Else
            strClaveEstacion = txtClaveEstacion.Text
        End If

        'Validar cantidad
        If Not IsNumeric(txtCantidad.Text) Then
            MessageBoxes.Show("La Cantidad no puede ir vacía", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        Else
            dblCantidad = CDbl(txtCantidad.Text)
        End If

        'Validar Combustible
        If txtNombreCombustible.Text = "" Then
            MessageBoxes.Show("El nombre de Cmbustible no puede estar vacío", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        Else
            strCombustible = txtNombreCombustible.Text
        End If

        'Validar Folio
        If txtFolio.Text = "" Then
            MessageBoxes.Show("El campo Folio no puede estar vacío", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        Else
            strFolio = txtFolio.Text
        End If

        'Validar Valor UniTario
        If txtValorUnitario.Text = "" Then
            MessageBoxes.Show("El campo de Valor Unitario no puede ir vacío", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        Else
            dblValorUnitario = CDbl(txtValorUnitario.Text)
        End If

        'Validar Importe
        If Not IsNumeric(lbxImporte.Text) Then
            MessageBoxes.Show("El campo de Importe no puede estar vacío", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        Else
            ' Importe is taken from the label, already rounded, and is not recomputed from
            ' dblCantidad × dblValorUnitario.
            dblimporte = CDbl(lbxImporte.Text)
        End If

        'Validar Identificador
        If txtIdentificador.Text = "" Then
            MessageBoxes.Show("El campo de Identificador no puede ir vacío", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        Else
            strIdentificador = txtIdentificador.Text
        End If

        'Validar tasa
        If Not IsNumeric(txtTasa.Text) Then
            MessageBoxes.Show("El campo de Tasa no puede ser vacío", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        ElseIf CDbl(lbxImporteImpuesto.Text) <= 0 Then
            MessageBoxes.Show("La el importe del impuesto no puede ser 0 o negativo", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        Else
            dblTasa = CDbl(txtTasa.Text)
        End If

        'Variables Estáticas

        'Impuesto
        strImpuesto = cbxImpuesto.Text
        strTipoOpera = "monedero electrónico"
        ' The amounts come from the currency-formatted labels, so they carry the NumDecimales
        ' rounding of the TextChanged handler.
        dblSubtotal = CDbl(lbxSubtotal.Text)
        dblImporteImpuesto = CDbl(lbxImporteImpuesto.Text)
        dblTotal = CDbl(lbxTotal.Text)


        'Se hicieron las validaciones correctamente
        Return True

    End Function

End Class
