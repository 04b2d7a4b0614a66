''' <summary>
''' An employee lookup dialog. On Load it fills dgvBusqueda with an initial search. The toolbar
''' button, F5, or Enter in txtNombre re-runs the search by the name in txtBuscarNombre. Each result
''' refresh or cell click copies the selected row into the text boxes of PanelEx1. The form closes
''' itself through DialogResult: OK when a row is chosen, Cancel on Escape and Abort on F3.
''' EmpresaID should be set before the form loads so every search is filtered by that company.
''' </summary>
Public Class frmEmpleadoBusqueda
    Private _strEmpresaID As String
#Region "Properties"
    Property EmpresaID() As String
        Get
            Return _strEmpresaID
        End Get
        Set(ByVal value As String)
            _strEmpresaID = value
        End Set
    End Property
#End Region

#Region "Methods"
    ''' <summary>
    ''' Closes with OK only when the grid has rows, so choosing from an empty result leaves the
    ''' dialog open.
    ''' </summary>
    Private Sub Seleccionar() Handles dgvBusqueda.DoubleClick
        If dgvBusqueda.RowCount > 0 Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub
    ''' <summary>
    ''' While the grid has focus, Enter is swallowed and a space keystroke is sent instead, which
    ''' stops the grid's default move to the next row. Returning True marks the key as handled.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If dgvBusqueda.Focused Then
            If keyData = Keys.Enter Then
                SendKeys.Send(" ")
                Return True
            End If
        End If
        Return False
    End Function
    Private Sub Buscar() Handles tsbtnBuscar.Click
        Dim objEmpleados As New clsEmpleados
        ' An empty EmpresaID leaves the search object's company unset.
        If EmpresaID <> "" Then
            objEmpleados.EmpresaID = EmpresaID
        End If
        If Not txtBuscarNombre.Text Is Nothing Then
            ' Only the name criterion is used; the other three arguments are passed as empty
            ' strings.
            dgvBusqueda.DataSource = objEmpleados.busqueda_empleado("", "", txtBuscarNombre.Text, "")
        End If
        ' A non-empty mensajeDeError signals a failed search; the row count below is still
        ' updated.
        If objEmpleados.mensajeDeError <> "" Then
            MessageBoxes.Show("Ocurrió un error realizar la búsqueda del cliente" & vbCrLf & objEmpleados.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        lblCount.Text = dgvBusqueda.RowCount

        ' Refreshes the detail panel from the selected row so it matches the new result set.
        If dgvBusqueda.Rows.Count > 0 Then
            LlenarDatos(dgvBusqueda.SelectedRows(0).Index)
        End If
        ' The search object is disposed after each search, then a collection is forced.
        objEmpleados.Dispose()
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Copies the cells of row intIndice into the detail boxes by column name, so the data source
    ''' must supply every named column.
    ''' </summary>
    Private Sub LlenarDatos(ByVal intIndice As Integer)
        If dgvBusqueda.RowCount > 0 Then
            If Not dgvBusqueda.CurrentRow Is Nothing Then
                ' Clearing first means a field that is not refilled below stays blank rather than
                ' showing the previous employee.
                LimpiarDatos()
                Dim dr As DataGridViewRow
                dr = dgvBusqueda.Rows(intIndice)
                txtNombre.Text = dr.Cells("Nombre").FormattedValue.ToString
                txtRFC.Text = dr.Cells("RFC").FormattedValue.ToString
                txtRegimen.Text = dr.Cells("Regimen").FormattedValue.ToString
                txtNSS.Text = dr.Cells("NSS").FormattedValue.ToString
                txtDepartamento.Text = dr.Cells("Departamento").FormattedValue.ToString
                txtPuesto.Text = dr.Cells("Puesto").FormattedValue.ToString
                txtJornada.Text = dr.Cells("Jornada").FormattedValue.ToString
                txtPeriodicidad.Text = dr.Cells("Periodicidad").FormattedValue.ToString
                Dim str As String = dr.Cells("SalarioBase").FormattedValue.ToString
                Dim d As Double = 0
                ' Example: a cell text of "1500.5" parses, so it is shown as currency in the
                ' current culture; non-numeric text leaves the box empty.
                If Double.TryParse(str, d) Then
                    txtSalarioBase.Text = FormatCurrency(dr.Cells("SalarioBase").FormattedValue.ToString)
                End If
                Dim str2 As String = dr.Cells("Salariodiario").FormattedValue.ToString
                Dim d2 As Double = 0
                If Double.TryParse(str2, d2) Then
                    txtSalarioDiario.Text = FormatCurrency(dr.Cells("Salariodiario").FormattedValue.ToString)
                End If

                txtRiesgo.Text = dr.Cells("Riesgo").FormattedValue.ToString

                dr = Nothing
            End If
        End If
    End Sub
    ''' <summary>
    ''' Only direct children of PanelEx1 are reset; controls nested inside other containers keep
    ''' their values.
    ''' </summary>
    Private Sub LimpiarDatos()
        For Each ck As Control In PanelEx1.Controls
            If TypeOf ck Is TextBox Then
                ck.Text = ""
            ElseIf TypeOf ck Is ComboBox Then
                CType(ck, ComboBox).SelectedIndex = -1
            End If
        Next
    End Sub
#End Region

#Region "Events"
    Private Sub frmEmpleadoBusqueda_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim objEmpleados As New clsEmpleados
        If EmpresaID <> "" Then
            objEmpleados.EmpresaID = EmpresaID
        End If
        ' The initial fill takes its name criterion from txtNombre, not txtBuscarNombre, and does
        ' not check mensajeDeError.
        dgvBusqueda.DataSource = objEmpleados.busqueda_empleado("", "", txtNombre.Text, "")
        objEmpleados.Dispose()
    End Sub
    Private Sub frmEmpleadoBusqueda_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Select Case e.KeyCode
            Case Keys.F3
                ' F3 gives Abort and Escape gives Cancel, so the caller can tell the two exits
                ' apart.
                Me.DialogResult = Windows.Forms.DialogResult.Abort
            Case Keys.F4
                Seleccionar()
            Case Keys.F5
                Buscar()
            Case Keys.Escape
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End Select
    End Sub
    Private Sub txtNombre_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNombre.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                Buscar()
            Case Keys.Tab
                ' Tab sends focus to the grid so Enter there selects a row.
                dgvBusqueda.Focus()
        End Select
    End Sub
    Private Sub dgvBusqueda_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvBusqueda.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                Seleccionar()
        End Select
    End Sub
    Private Sub frmEmpleadoBusqueda_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        txtNombre.Focus()
    End Sub
    Private Sub dgvBusqueda_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvBusqueda.CellMouseClick
        If dgvBusqueda.SelectedRows.Count > 0 Then
            LlenarDatos(dgvBusqueda.SelectedRows(0).Index)
        End If
    End Sub
#End Region

End Class
