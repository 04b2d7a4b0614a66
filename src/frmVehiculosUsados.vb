' Collects the data for a used-vehicle record and returns it to the caller as one pipe-delimited
' string. The three amount boxes share their handlers: typing is filtered, Enter shows a plain
' fixed-decimal number for editing, and Validated turns it back into currency text. Accepting runs
' Hacer_valididaciones first, then Genera_Cadena, and only then sets DialogResult to OK. A caller
' should read _cadenaOriginal only after an OK result.
Imports System
Imports System.Data
Imports RVCFDI
Imports DevComponents.DotNetBar

Public Class frmVehiculosUsados
    ''' <summary>
    ''' Stays Nothing until Genera_Cadena runs, which only happens after every check in
    ''' Hacer_valididaciones passes.
    ''' </summary>
    Private _cadena As String

    Public ReadOnly Property _cadenaOriginal() As String
        Get
            Return _cadena
        End Get
    End Property

    Private Sub Validaciones(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtMontoAdquisicion.KeyPress, txtValor.KeyPress, txtMontoEnajenacion.KeyPress

        ' Allows digits, control keys such as Backspace, and punctuation like '.', ',' and '-'.
        ' Letters and spaces are rejected.
        If Char.IsNumber(e.KeyChar) Then e.Handled = False _
            Else If Char.IsControl(e.KeyChar) Then e.Handled = False _
            Else If Char.IsPunctuation(e.KeyChar) Then e.Handled = False _
            Else e.Handled = True

    End Sub

    Private Sub txtNCombustible_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)

        ' Accepts letters and control keys only, so digits and spaces are blocked.
        If Char.IsLetter(e.KeyChar) Then
            e.Handled = False
        Else
            If Char.IsControl(e.KeyChar) Then
                e.Handled = False
            Else
                e.Handled = True
            End If
        End If

    End Sub

    Private Sub frmVehiculosUsados_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        ' Shows the starting amounts in currency form with My.Settings.NumDecimales decimals, the
        ' same format Validated produces after an edit.
        txtMontoAdquisicion.Text = FormatCurrency(txtMontoAdquisicion.Text, My.Settings.NumDecimales)
        txtMontoEnajenacion.Text = FormatCurrency(txtMontoEnajenacion.Text, My.Settings.NumDecimales)
        txtValor.Text = FormatCurrency(txtValor.Text, My.Settings.NumDecimales)

    End Sub

    Private Sub btAceptar_Click(sender As Object, e As System.EventArgs) Handles btAceptar.Click

        ' A False result leaves the dialog open. If a check throws, the empty Catch falls through
        ' to the function's default return value, which is also False.
        If Hacer_valididaciones() = True Then
            Genera_Cadena()
            ' Builds the string before setting DialogResult, so _cadenaOriginal is ready when the
            ' modal caller resumes.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else

        End If

    End Sub

    Private Sub btsalir_Click(sender As Object, e As System.EventArgs) Handles btsalir.Click

        If MessageBoxes.Show("¿Desea Salir de esta opción?", "Mensaje del Sistema", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Me.Close()
        Else
            ' Resets DialogResult so the dialog stays open when the user declines to leave.
            Me.DialogResult = Windows.Forms.DialogResult.None
        End If

    End Sub

    Private Sub Genera_Cadena()

        ' Fields keep a fixed order after the leading "1.0", and an empty field still takes its
        ' slot ("||"). CDbl reads the currency text: with 2 decimals, "$1,234.50" becomes
        ' "1234.50". Key, brand and type are not trimmed, unlike the other text fields.
        _cadena = "1.0|" &
                  CDbl(txtMontoAdquisicion.Text).ToString("F" & My.Settings.NumDecimales) & "|" &
                  CDbl(txtMontoEnajenacion.Text).ToString("F" & My.Settings.NumDecimales) & "|" &
                  txtClaveVehicular.Text & "|" &
                  txtMarca.Text & "|" &
                  txtTipo.Text & "|" &
                  txtModelo.Text.Trim & "|" &
                  txtNumeroMotor.Text.Trim & "|" &
                  txtNumeroSerie.Text.Trim & "|" &
                  txtNIV.Text.Trim & "|" &
                  CDbl(txtValor.Text).ToString("F" & My.Settings.NumDecimales) & "|" &
                  txtNumero.Text.Trim


        ' The string literal is converted to a Date for the comparison. A date on or before
        ' 1990-01-01 counts as no date, so it adds an empty field and the field count stays the
        ' same.
        If dtpFecha.Value > "1990/01/01" Then
            _cadena = _cadena & "|" & dtpFecha.Value.ToString("yyyy-MM-dd")
        Else
            _cadena = _cadena & "|"
        End If

        ' The customs value is always the last field.
        _cadena = _cadena & "|" &
                  txtAduana.Text.Trim

    End Sub

    ''' <summary>
    ''' Runs the checks in order and stops at the first failure. That field gets a red toast for 5
    ''' seconds, the caret at its start, and the focus. Engine, serial, NIV, number, date and
    ''' customs are not checked, and model is checked here only for being non-empty.
    ''' </summary>
    Public Function Hacer_valididaciones() As Boolean

        Try

            ' A zero written by the Validated fallback fails here, so an amount that was never
            ' entered blocks acceptance.
            If CDbl(txtMontoAdquisicion.Text) <= 0 Then
                ToastNotification.Show(Me, "El monto de la adquisición es obligatorio.", My.Resources.advertencia32, 5000, eToastGlowColor.Red, eToastPosition.TopCenter)
                txtMontoAdquisicion.Select(0, 0)
                txtMontoAdquisicion.Focus()
                Return False
            End If

            If CDbl(txtMontoEnajenacion.Text) <= 0 Then
                ToastNotification.Show(Me, "El monto de la enajenación es obligatorio.", My.Resources.advertencia32, 5000, eToastGlowColor.Red, eToastPosition.TopCenter)
                txtMontoEnajenacion.Select(0, 0)
                txtMontoEnajenacion.Focus()
                Return False
            End If


            If txtClaveVehicular.Text = "" Then
                ToastNotification.Show(Me, "La clave del vehículo es obligatoria.", My.Resources.advertencia32, 5000, eToastGlowColor.Red, eToastPosition.TopCenter)
                txtClaveVehicular.Select(0, 0)
                txtClaveVehicular.Focus()
                Return False
            End If

            If txtMarca.Text = "" Then
                ToastNotification.Show(Me, "La marca del vehículo es obligatoria.", My.Resources.advertencia32, 5000, eToastGlowColor.Red, eToastPosition.TopCenter)
                txtMarca.Select(0, 0)
                txtMarca.Focus()
                Return False
            End If

            If txtModelo.Text = "" Then
                ToastNotification.Show(Me, "El modelo del vehículo es obligatorio.", My.Resources.advertencia32, 5000, eToastGlowColor.Red, eToastPosition.TopCenter)
                txtModelo.Select(0, 0)
                txtModelo.Focus()
                Return False
            End If

            If txtTipo.Text = "" Then
                ToastNotification.Show(Me, "El tipo del vehículo es obligatorio.", My.Resources.advertencia32, 5000, eToastGlowColor.Red, eToastPosition.TopCenter)
                txtTipo.Select(0, 0)
                txtTipo.Focus()
                Return False
            End If

            If CDbl(txtValor.Text) <= 0 Then
                ToastNotification.Show(Me, "El valor del vehículo es obligatorio.", My.Resources.advertencia32, 5000, eToastGlowColor.Red, eToastPosition.TopCenter)
                txtValor.Select(0, 0)
                txtValor.Focus()
                Return False
            End If

            Return True

        Catch ex As Exception

        End Try

    End Function

    Private Sub txtMontoAdquisicion_Validated(sender As Object, e As System.EventArgs) Handles txtMontoAdquisicion.Validated, txtValor.Validated, txtMontoEnajenacion.Validated

        Dim texto As TextBox = sender

        ' Text that is not numeric becomes currency zero: "abc" turns into "$0.00" with 2
        ' decimals. The currency symbol depends on the culture.
        If IsNumeric(texto.Text) Then

            texto.Text = FormatCurrency(texto.Text, My.Settings.NumDecimales)

        Else

            texto.Text = FormatCurrency("0", My.Settings.NumDecimales)

        End If

    End Sub

    Private Sub txtMontoAdquisicion_Enter(sender As Object, e As System.EventArgs) Handles txtMontoAdquisicion.Enter, txtValor.Enter, txtMontoEnajenacion.Enter

        Try

            Dim texto As TextBox = sender

            ' Removes the currency formatting for editing: "$1,234.50" becomes "1234.50". If the
            ' conversion fails, the text is left as it was.
            texto.Text = CDbl(texto.Text).ToString("F" & My.Settings.NumDecimales)

        Catch ex As Exception

        End Try

    End Sub

    Private Sub txtModelo_Validated(sender As Object, e As System.EventArgs) Handles txtModelo.Validated

        ' Only warns. Focus still moves on and the value is kept.
        If txtModelo.Text.Length <> 4 Then

            ToastNotification.Show(Me, "El modelo del vehículo debe ser una cifra en 4 digitos para el año.", My.Resources.advertencia32, 5000, eToastGlowColor.Red, eToastPosition.TopCenter)

            Exit Sub

        End If

    End Sub

    Private Sub txtModelo_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtModelo.KeyPress

        ' Allows digits and control keys only, to match the four-digit year check.
        If Not Char.IsNumber(e.KeyChar) And Not Char.IsControl(e.KeyChar) Then e.Handled = True

    End Sub

End Class
