''' <summary>
''' A dialog that collects a fiscal disposition, a norm and a legend text, and blocks digit
''' keystrokes in all three fields. On Accept it joins them into one pipe-delimited string, exposed
''' through the read-only property. The string is built only once: after it exists, Accept closes
''' with OK without rereading the fields. Cancel asks for confirmation before closing.
''' </summary>
Public Class frmleyendas
    Dim strnomra, strtextoleyenda, strLeyenda, strdisposicion As String
    Dim strcadenaOriginal As String
    ''' <summary>
    ''' The order is fixed and the text is not escaped. For example, "A", "B" and "C" give
    ''' "1.0|A|B|C", and a "|" typed in a field passes through unchanged.
    ''' </summary>
    Private Sub obtenerCadena()
        strcadenaOriginal = "1.0|" & strdisposicion & "|" & strnomra & "|" & strtextoleyenda
    End Sub
    ''' <summary>
    ''' Returns Nothing until Accept has succeeded.
    ''' </summary>
    Public ReadOnly Property _CadenaOrinal() As String
        Get
            Return strcadenaOriginal
        End Get
    End Property
    ''' <summary>
    ''' Digits are swallowed by marking them handled; all other characters, control keys such as
    ''' Backspace included, reach the text box.
    ''' </summary>
    Private Sub ValidaCadena(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDisposicionFiscal.KeyPress, txtLeyenda.KeyPress, txtNorma.KeyPress
        If Char.IsNumber(e.KeyChar) Then
            e.Handled = True
        Else
            If Char.IsControl(e.KeyChar) Then
                e.Handled = False
            Else
                e.Handled = False
            End If
        End If
    End Sub
    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        ' In VB, Nothing = "" is True, so the first click enters here.
        If strcadenaOriginal = "" Then
            ' The fields are checked in the order disposition, norm, legend, and the first empty
            ' one stops with a message.
            If txtDisposicionFiscal.Text <> "" Then
                strdisposicion = txtDisposicionFiscal.Text
                If txtNorma.Text <> "" Then
                    strnomra = txtNorma.Text
                    If txtLeyenda.Text <> "" Then
                        strtextoleyenda = txtLeyenda.Text
                        obtenerCadena()
                        Me.DialogResult = Windows.Forms.DialogResult.OK
                    Else
                        MessageBoxes.Show("El campo Leyenda no puede ir vacio", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                Else
                    MessageBoxes.Show("La Norma no puede ir vacio", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Me.DialogResult = Windows.Forms.DialogResult.None
                End If
            Else
                MessageBoxes.Show("La disposición Fiscal no puede ir vacio", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.DialogResult = Windows.Forms.DialogResult.None
            End If
        Else
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Dim Resultado As New DialogResult
        Resultado = (MessageBoxes.Show("¿Desea Salir de esta opción?", "Mensaje del Sistema", MessageBoxButtons.YesNo, MessageBoxIcon.Question))
        If Resultado = DialogResult.Yes Then
            Me.Close()
        Else
            ' DialogResult None keeps the dialog open when the user declines.
            Me.DialogResult = Windows.Forms.DialogResult.None
        End If
    End Sub
End Class
