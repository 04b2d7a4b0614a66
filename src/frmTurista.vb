''' <summary>
''' A dialog that gathers a tourist's transit details, checks them and packs them into one
''' pipe-delimited string, which callers read through _cadenaOriginal. Clicking Aceptar runs
''' Validaciones, which checks the date window and each required field and copies the values into
''' the private fields. Only when every check passes does generaCadena concatenate those fields and
''' the dialog close with OK. generaCadena must run after a successful Validaciones, or it joins
''' stale or empty fields. Cancelar closes only after the user confirms.
''' </summary>
Public Class frmTurista

#Region "Declaracion de Variables a utilizar "

    Private _strCadenaDeTurista As String
    ''' <summary>
    ''' Set to True only when Validaciones passes every check.
    ''' </summary>
    Dim bndListo As Boolean = False

    Dim strFecha As String
    Dim strTipoTransito As String
    Dim strTipoVia As String
    Dim strNumeroPasaporte As String
    Dim strIdentificacion As String
    Dim strNacionalidad As String
    Dim strEmpresa As String
    Dim strNumeroVuelo As String

#End Region


#Region "Declaracion de Propiedades a utilizar "

    ''' <summary>
    ''' Returns Nothing until generaCadena has run at least once.
    ''' </summary>
    Public ReadOnly Property _cadenaOriginal() As String
        Get
            Return _strCadenaDeTurista
        End Get
    End Property

#End Region

#Region " Validaciones "

    ''' <summary>
    ''' Digits and control keys such as Backspace pass through, and any other key is swallowed, so
    ''' these boxes accept typed numbers only.
    ''' </summary>
    Private Sub ValidaNumeros(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNoPasaporte.KeyPress, txtVuelo.KeyPress, txtNoIdentificacion.KeyPress
        If Char.IsDigit(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Function ValidaFecha(ByVal fecha As DateTime) As Boolean
        ' The accepted window runs from exactly 72 hours before now up to now, both ends included,
        ' so future times fail too. At 10:00, a value three days earlier at 09:59 is rejected.
        Dim fechaInicio As DateTime = DateTime.Now.AddDays(-3.0)
        If fecha <= Convert.ToDateTime(DateTime.Now) And fecha >= Convert.ToDateTime(fechaInicio) Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function Validaciones() As Boolean

        If ValidaFecha(dtpFecha.Value) = False Then
            MessageBoxes.Show("La Fecha esta incorrecta, no puede ser menor a 3 días", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        ' Four-digit year, month, day, a literal T, then 24-hour time to the second.
        strFecha = dtpFecha.Value.ToString("yyyy-MM-ddTHH:mm:ss")
        strTipoTransito = cbxTransito.Text
        strTipoVia = cbxVia.Text


        ' The checks stop at the first empty field. Fields copied before that point keep their new
        ' values.
        If txtNoPasaporte.Text = "" Then
            MessageBoxes.Show("El campo Número de pasaporte no puede ir vacío", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        strNumeroPasaporte = txtNoPasaporte.Text

        If txtNoIdentificacion.Text = "" Then
            MessageBoxes.Show("El número de Identificación no puede ir vacío", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        strIdentificacion = txtNoIdentificacion.Text

        If txtNacionalidad.Text = "" Then
            MessageBoxes.Show("El campo de Nacionalidad no puede ir vacío", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        strNacionalidad = txtNacionalidad.Text

        If txtEmpresa.Text = "" Then
            MessageBoxes.Show("El campo de Empresa no puede ir vacío", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        strEmpresa = txtEmpresa.Text

        ' The flight number is checked last, and this is the only path that returns True.
        If txtVuelo.Text <> "" Then
            strNumeroVuelo = txtVuelo.Text
            bndListo = True
            Return True
        Else
            MessageBoxes.Show("El campo Número de Vuelo no puede ir vacío", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

    End Function

    Public Sub generaCadena()
        ' A version marker followed by eight fields, in the order
        ' fecha|tránsito|vía|pasaporte|identificación|nacionalidad|empresa|vuelo.
        _strCadenaDeTurista = "1.0|" + strFecha + "|" + strTipoTransito + "|" + strTipoVia + "|" + strNumeroPasaporte + "|" + strIdentificacion + "|" + strNacionalidad + "|" + strEmpresa + "|" + strNumeroVuelo
    End Sub
#End Region

    Private Sub frmTurista_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtpFecha.Value = Now
    End Sub

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click

        If Validaciones() = True Then
            generaCadena()
            ' When the form is shown modally, the caller's ShowDialog returns OK.
            DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            ' None keeps the dialog open so the user can correct the input.
            DialogResult = Windows.Forms.DialogResult.None
        End If
    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        If MessageBoxes.Show("¿Desea Salir de esta opción?", "Mensaje del Sistema", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Me.Close()
        Else
            ' Declining the prompt leaves the form open with no result.
            DialogResult = Windows.Forms.DialogResult.None
        End If
    End Sub

End Class
