' Dialog that gathers filter choices for validation records and turns them into one SQL SELECT
' over top_validaciones, stored in the public Filtro field. The constructor fills the company,
' supplier and month lists, and each checkbox handler enables only the inputs for its filter.
' btnAceptar_Click joins the checked filters into AND clauses, then sets DialogResult to OK so the
' caller can read Filtro.
Imports Ticket_Termico1
Imports GeneraPDF
Imports System.Globalization
Imports RVCFDI.clsBaseDatos
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.Editors.DateTimeAdv
Imports DevComponents.Editors
Imports RVCFDI.clsBaseDatos.clsConectorBD

Public Class frmCargarValidaciones

    ''' <summary>
    ''' After Aceptar this holds the whole query, not just the conditions.
    ''' </summary>
    Public Filtro As String = ""

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        Using _emp As New clsEmpresas
            _emp.colocar_empresas(cbxEmpresa)
            ' The company list stays locked until chbEmpresa is checked.
            cbxEmpresa.Enabled = False
        End Using

        Using _bdProveedor As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
            Dim tabla_proveedores As New DataTable
            Dim banderaEmpresa As String = ""
            If (IsNumeric(cbxEmpresa.SelectedValue)) Then
                banderaEmpresa = cbxEmpresa.SelectedValue.ToString
            End If
            Dim consulta_proveedor As String = "SELECT prv_ID, prv_nombre FROM cat_proveedores"
            tabla_proveedores = _bdProveedor.consultar_tabla(consulta_proveedor)
            cbxProveedor.DataSource = tabla_proveedores
            cbxProveedor.ValueMember = "prv_ID"
            cbxProveedor.DisplayMember = "prv_nombre"
        End Using

        dtpDesde.Value = Now
        dtpHasta.Value = Now


        Dim MonthNames() As String = CultureInfo.CurrentCulture.DateTimeFormat.MonthNames
        ' The list index plus one gives the month number used in btnAceptar_Click.
        cbxMes.DataSource = MonthNames

    End Sub

    ''' <summary>
    ''' CheckBoxX3 also fires this handler, but only chbAñoMes.Checked decides the state.
    ''' </summary>
    Private Sub chbAñoMes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbAñoMes.CheckedChanged, CheckBoxX3.CheckedChanged
        txtAño.Enabled = chbAñoMes.Checked
        cbxMes.Enabled = chbAñoMes.Checked
    End Sub

    Private Sub chbFecha_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbFecha.CheckedChanged
        dtpDesde.Enabled = chbFecha.Checked
        dtpHasta.Enabled = chbFecha.Checked
    End Sub

    Private Sub chbProveedor_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbProveedor.CheckedChanged
        cbxProveedor.Enabled = chbProveedor.Checked
    End Sub

    Private Sub chbEmpresa_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbEmpresa.CheckedChanged
        cbxEmpresa.Enabled = chbEmpresa.Checked
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        Dim consulta As String = "SELECT * FROM top_validaciones AS A INNER JOIN cat_proveedores AS B ON A.val_rfcemisor = B.prv_rfc WHERE "
        Filtro = ""

        If chbEmpresa.Checked Then
            Filtro &= "AND A.val_empresaID = " & cbxEmpresa.SelectedValue.ToString & " "
        End If
        If chbProveedor.Checked Then
            Filtro &= "AND B.prv_ID= " & cbxProveedor.SelectedValue.ToString & " "
        Else
            ' With no supplier filter the join is removed, so validations whose issuer RFC has no
            ' supplier row are also returned.
            consulta = consulta.Replace("INNER JOIN cat_proveedores AS B ON A.val_rfcemisor = B.prv_rfc ", "")
        End If

        ' A date range overrides the year and month filter when both are checked.
        If chbFecha.Checked Then

            Dim fechaD As Date = dtpDesde.Value
            Dim fechaH As Date = dtpHasta.Value
            ' Both dates use the sortable "s" format, so the string comparison follows date order.
            If fechaD.ToString("s") > "1947-01-01" And fechaH.ToString("s") > "1947-01-01" Then

                Filtro &= "AND A.val_fechavalidacion >= '" & dtpDesde.Value.ToString("s") & "' "
                Filtro &= "AND A.val_fechavalidacion <= '" & dtpHasta.Value.ToString("s") & "' "

            End If

        ElseIf chbAñoMes.Checked Then

            ' For example, index 2 gives 3, which is padded to "03".
            Dim MesNumerico As Integer = cbxMes.SelectedIndex + 1
            Dim MesCadena As String = MesNumerico.ToString
            If MesCadena.Length = 1 Then
                MesCadena = "0" & MesCadena
            End If

            Dim AñoNumerico As Integer = 0
            ' Text that does not parse leaves the year at 0.
            Integer.TryParse(txtAño.Text, AñoNumerico)

            ' Matches dates stored as text that begin with "year-MM".
            Filtro &= "AND A.val_fechavalidacion like '" & AñoNumerico.ToString(CultureInfo.InvariantCulture) & "-" & MesCadena & "%' "


        End If

        If chbCorrectas.Checked Then
            ' Valid records are stored as -1 and invalid ones as 0.
            Filtro &= "AND A.val_valida = -1 "
        ElseIf chbInvalidas.Checked Then
            Filtro &= "AND A.val_valida = 0 "
        End If

        If Filtro <> "" Then
            ' Drops the leading "AND" and the trailing space, so "AND X = 1 " (10 chars) becomes "
            ' X = 1".
            Filtro = Filtro.Substring(3, (Filtro.Length) - 4)
            Filtro = consulta & Filtro
        Else
            ' With no conditions the dangling WHERE is removed.
            Filtro = consulta.Replace("WHERE ", "")
        End If


        ' Setting DialogResult closes the modal form.
        Me.DialogResult = Windows.Forms.DialogResult.OK


    End Sub
End Class
