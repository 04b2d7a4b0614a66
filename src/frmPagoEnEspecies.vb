' Collects six details of a piece (a registry code, a folio, a name, a technique, a year and
' dimensions) and checks them before accepting. Pressing accept runs Validaciones, which tests the
' fields in a fixed order and stops at the first bad one. Only when every check passes does
' GeneraCadena join the stored values into one pipe-separated string, which is read through
' _CadenaOriginal, and the dialog result becomes OK. Each failure shows an error and sets the
' result to None so a modal form stays open.
Imports System.Text.RegularExpressions

Public Class frmPagoEnEspecies
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Validaciones fills these one field at a time as each check passes, and GeneraCadena then
    ''' joins them.
    ''' </summary>
    Dim strPadron, strfolio, strNombrepieza, strTipotecnica, stranyoPieza, strdimenciones As String
    Private strCadenaOriginal As String
    ''' <summary>
    ''' Validaciones sets this to True only after the last check, on the dimensions, passes;
    ''' btnAceptar reads it to decide whether to build the string.
    ''' </summary>
    Dim bndlisto As Boolean = False
    ''' <summary>
    ''' Holds the string built by GeneraCadena and stays Nothing until accept has succeeded at least
    ''' once.
    ''' </summary>
    ReadOnly Property _CadenaOriginal() As String
        Get
            Return Me.strCadenaOriginal
        End Get
    End Property
    Private Function ValidaPadron(ByVal padron As String) As Boolean
        ' Matches three letters (A-Z, Ñ or &), six digits, two optional and one required letter or
        ' digit, a hyphen, an eight-digit year-month-day starting 18, 19 or 20, a hyphen and three
        ' digits. The pattern is anchored, so the whole text must be such a run.
        Dim patron As String = "^[A-ZÑ&]{3}[0-9]{2}[0-1][0-9][0-3][0-9][A-Z0-9]?[A-Z0-9]?[0-9A-Z]-(18|19|20)\d\d(0[1-9]|1[012])(0[1-9]|[12][0-9]|3[01])-[0-9]{3}$"
        ' No ignore-case option is given, so lowercase letters in the code make the match fail.
        Dim regex As Regex = New Regex(patron)
        If regex.IsMatch(padron) Then
            Return True
        Else
            Return False
        End If
    End Function
    Private Function ValidaFolio(ByVal folio As String) As Boolean
        ' Anchored: "PE-12-34567" passes, but longer text that contains it does not.
        Dim patron As String = "^PE-[0-9]{2}-[0-9]{5}$"
        Dim regex As Regex = New Regex(patron)
        If regex.IsMatch(folio) Then
            Return True
        Else
            Return False
        End If
    End Function
    Private Function Validaanyo(ByVal anio As String) As Boolean
        ' The whole text must be exactly four digits to satisfy this pattern.
        Dim patron As String = "^[0-9]{4}$"

        Dim regex As Regex = New Regex(patron)
        If regex.IsMatch(txtAnioPieza.Text) Then
            Return True
        Else
            Return False
        End If
    End Function
    Private Sub txtpieza_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombrePieza.KeyPress, txtTipoTecnica.KeyPress
        ' Swallowing digits keeps them out of the name and technique boxes, while every other key,
        ' including letters and Backspace, goes through.
        If Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub
    Private Sub GeneraCadena()
        ' For example, the values P, F, Vase, Clay, 1999 and 10x20 give
        ' "P|F|Vase|Clay|1999|10x20", with values joined exactly as typed.
        strCadenaOriginal = strPadron + "|" + strfolio + "|" + strNombrepieza + "|" + strTipotecnica + "|" + stranyoPieza + "|" + strdimenciones
    End Sub
    Private Sub Validaciones()
        ' Each check runs only if the ones before it passed, so one error message appears, for the
        ' first bad field in the order registry, folio, name, technique, year, dimensions. The
        ' text fields only need to be non-empty, so a single space passes.
        If ValidaPadron(txtPadron.Text) = True Then
            strPadron = txtPadron.Text
            If ValidaFolio(txtFolio.Text) = True Then
                strfolio = txtFolio.Text
                If txtNombrePieza.Text <> "" Then
                    strNombrepieza = txtNombrePieza.Text
                    If txtTipoTecnica.Text <> "" Then
                        strTipotecnica = txtTipoTecnica.Text
                        If Validaanyo(txtAnioPieza.Text) = True Then
                            stranyoPieza = txtAnioPieza.Text
                            If txtDimensiones.Text <> "" Then
                                strdimenciones = txtDimensiones.Text
                                bndlisto = True
                            Else
                                MessageBoxes.Show("El campo dimesiones no puede ir vacio", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                ' Setting DialogResult to None stops a modal form from closing
                                ' after a failed check.
                                Me.DialogResult = Windows.Forms.DialogResult.None
                            End If

                        Else
                            MessageBoxes.Show("El año esta incorrecto,solo coloque el año nada mas", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Me.DialogResult = Windows.Forms.DialogResult.None
                        End If


                    Else
                        MessageBoxes.Show("El campo técnica de producción no puede vacio, favor de insertar el tipo de técnica", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Me.DialogResult = Windows.Forms.DialogResult.None
                    End If
                Else
                    MessageBoxes.Show("El campo nombre de la pieza no puede ir vacio, por favor inserte el Nombre de la Pieza", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Me.DialogResult = Windows.Forms.DialogResult.None
                End If
            Else
                MessageBoxes.Show("El folio tiene un farmato incorrecto, por favor serciore de que este bien", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.DialogResult = Windows.Forms.DialogResult.None
            End If
        Else
            MessageBoxes.Show("El padrón esta mal o tiene datos incorrectos, por favor sercierese de que este correcto", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.DialogResult = Windows.Forms.DialogResult.None
        End If
    End Sub
    Private Sub btnAceptar_Click(sender As System.Object, e As System.EventArgs) Handles btnAceptar.Click
        ' Validaciones shows its own error on failure, so a second, general notice follows it
        ' here.
        Call Validaciones()
        If bndlisto = True Then
            Call GeneraCadena()
            ' Setting OK closes a modal dialog, after which the caller can read _CadenaOriginal.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            MessageBoxes.Show("Hacen falta datos por favor serciorese", "Aviso del Sistema", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.DialogResult = Windows.Forms.DialogResult.None
        End If
    End Sub
    Private Sub btnCancelar_Click(sender As System.Object, e As System.EventArgs) Handles btnCancelar.Click
        ' Only a Yes answer closes the form; No sets None so the form stays open.
        If MessageBoxes.Show("¿Desea Salir de esta opción?", "Mensaje del Sistema", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Me.Close()
        Else
            Me.DialogResult = Windows.Forms.DialogResult.None

        End If
    End Sub
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
End Class
