' Joins three text fields into one pipe-delimited string, readable through _CadenaOrinal. The
' first accept builds the string and closes with OK; later accepts leave DialogResult as None so
' the dialog stays open.
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls

Public Class frmComplementoLeyendas


    Dim strnomra As String
    Dim strtextoleyenda As String
    Dim strLeyenda As String
    Dim strdisposicion As String

    ''' <summary>
    ''' Starts as Nothing, which VB compares equal to "", so it reads as not built yet.
    ''' </summary>
    Dim strcadenaOriginal As String
    Public ReadOnly Property _CadenaOrinal As String
        Get
            Return strcadenaOriginal
        End Get
    End Property


    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        ' Only the first accept builds the string.
        If Me.strcadenaOriginal = "" Then

            strdisposicion = Me.txtDisposicionFiscal.Text
            strnomra = Me.txtNorma.Text
            strtextoleyenda = Me.txtLeyenda.Text
            obtenerCadena()

            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Else
            Me.DialogResult = System.Windows.Forms.DialogResult.None
        End If

    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        If MessageBoxes.Show("¿Desea Salir de esta opción?", _
                "Mensaje del Sistema", _
                MessageBoxButtons.YesNo, _
                MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
            Me.Close()
        Else
            Me.DialogResult = System.Windows.Forms.DialogResult.None
        End If
    End Sub

    ''' <summary>
    ''' Setting Handled discards typed digits in all three boxes.
    ''' </summary>
    Private Sub ValidaCadena(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDisposicionFiscal.KeyPress, txtLeyenda.KeyPress, txtNorma.KeyPress
        If Char.IsNumber(e.KeyChar) Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    Private Sub obtenerCadena()
        ' Example: "A", "B" and "C" give "1.0|A|B|C|". Field text is not escaped, so a "|" typed
        ' in a field adds a separator.
        Me.strcadenaOriginal = "1.0" & "|" & strdisposicion & "|" & strnomra & "|" & strtextoleyenda & "|"
    End Sub

End Class
