' Edits the rows of rel_empresa_deducciones in a grid, showing only the rows of the company picked
' in a combo box. Load fills the company combo and the SAT deduction column, queries the whole
' table, and then hides the rows of every other company; changing the combo filters again and
' calls cargar_otra_empresa. The _estaLlenando flag is raised around programmatic fills so the
' combo, filter and cell-validation handlers skip their work. Guardar validates every non-new row,
' stamps the visible rows with the selected company ID and sends the grid's DataSource to the
' connector.
Imports DevComponents.DotNetBar

Namespace MetroBill
Public Class DeduccionesControl

#Region "Comandos"
    Private _Commands As MetroBillCommands
    Public Property Commands() As MetroBillCommands
        Get
            Return _Commands
        End Get
        Set(ByVal value As MetroBillCommands)
            ' This is a reference comparison, so assigning the same instance again does not call
            ' OnCommandsChanged.
            If Not (value Is _Commands) Then
                Dim oldValue As MetroBillCommands = _Commands
                _Commands = value
                OnCommandsChanged(oldValue, value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Passing Nothing detaches both buttons. Any other value binds them to
    ''' DeduccionesCommands.Save and Cancel, so that value's DeduccionesCommands must not be
    ''' Nothing.
    ''' </summary>
    Protected Overridable Sub OnCommandsChanged(ByVal oldValue As MetroBillCommands, ByVal newValue As MetroBillCommands)

        If Not newValue Is Nothing Then
            'Asociar los comandos con las propiedades de los botones
            Me.saveButton.Command = newValue.DeduccionesCommands.Save
            Me.cancelButton.Command = newValue.DeduccionesCommands.Cancel


        Else
            'Eliminar los comandos de los botones
            Me.saveButton.Command = Nothing
            Me.cancelButton.Command = Nothing

        End If
    End Sub
#End Region

    ''' <summary>
    ''' While True, CellValidating, cbxEmpresa_SelectedIndexChanged and filtrarDeduccionesEmpresa
    ''' return at once. Code that fills controls sets it first and clears it afterwards.
    ''' </summary>
    Public _estaLlenando As Boolean = False

    ''' <summary>
    ''' Company whose rows the grid is showing after the last filter that completed.
    ''' </summary>
    Private _empresaFiltrada As Object = Nothing

#Region "Sobrecarga de constructores"
    Public Sub New()

        ' Raised before InitializeComponent so events fired while the designer code builds the
        ' controls are ignored.
        _estaLlenando = True

        ' Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        _estaLlenando = False

    End Sub


#End Region

#Region "Funciones para el cambio de tabs"

    ''' <summary>
    ''' Checks all non-new rows, including rows hidden for other companies. The order is: clave
    ''' empty, clave length, descripcion, codigo. At the first failure it shows a toast, moves the
    ''' current cell to the bad field and returns False. For example, clave "12" passes the first
    ''' check and fails the length check. validado is never changed, so passing every row returns
    ''' True.
    ''' </summary>
    Public Function ValidarCampos() As Boolean
        Dim validado As Boolean = True
        'Mostrar mensaje de error y seleccionar campos. Salir de la función sin intentar guardar
        '________________Recorrer el dgvDeducciones filas para validar los campos
        For Each row As DataGridViewRow In dgvDeducciones.Rows
            ' The new-row placeholder is empty by design and would always fail.
            If Not row.IsNewRow Then
                'Validar campo clave (obligatorio, tamaño de 3 dígitos)
                If row.Cells("red_clave").FormattedValue.ToString = "" Then
                    ToastNotification.Show(Me, "Registro incompleto o incorrecto." & vbNewLine & "La clave de la deducción es obligatoria.", My.Resources.advertencia32, 3000, eToastGlowColor.Red, eToastPosition.TopRight)
                    row.Cells("red_clave").Selected = True
                    dgvDeducciones.CurrentCell = row.Cells("red_clave")
                    Return False
                ElseIf row.Cells("red_clave").FormattedValue.ToString.Length <> 3 Then
                    ToastNotification.Show(Me, "Registro incompleto o incorrecto." & vbNewLine & "La clave de la deducción debe ser a 3 dígitos.", My.Resources.advertencia32, 3000, eToastGlowColor.Red, eToastPosition.TopRight)
                    row.Cells("red_clave").Selected = True
                    dgvDeducciones.CurrentCell = row.Cells("red_clave")
                    Return False
                End If
                'Validar campo descripción (debe de contener algún caracter)
                If row.Cells("red_descripcion").FormattedValue.ToString = "" Then
                    ToastNotification.Show(Me, "Registro incompleto o incorrecto." & vbNewLine & "La descripción de la deducción es obligatoria.", My.Resources.advertencia32, 3000, eToastGlowColor.Red, eToastPosition.TopRight)
                    row.Cells("red_descripcion").Selected = True
                    dgvDeducciones.CurrentCell = row.Cells("red_descripcion")
                    Return False
                End If
                'Validar campo conceptoSAT (debe seleccionarse una opción)
                If row.Cells("red_codigo").FormattedValue.ToString = "" Then
                    ToastNotification.Show(Me, "Registro incompleto o incorrecto." & vbNewLine & "La deducción correspondiente del SAT es obligatoria.", My.Resources.advertencia32, 3000, eToastGlowColor.Red, eToastPosition.TopRight)
                    row.Cells("red_codigo").Selected = True
                    dgvDeducciones.CurrentCell = row.Cells("red_codigo")
                    Return False
                End If
            End If
        Next

        Return validado
    End Function


    ''' <summary>
    ''' Returns True only after validation passes, the user confirms, and the connector reports no
    ''' error; every other path returns the default False.
    ''' </summary>
    Public Function Guardar() As Boolean
        Dim guardado As Boolean
        If ValidarCampos() Then
            If MessageBoxes.Show("¿Desea guardar la información?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
                Try
                    'Asignar empresaID a cada fila visible del dgvDeducciones
                    For Each row As DataGridViewRow In dgvDeducciones.Rows
                        ' Only visible rows receive the selected company ID, so hidden rows of
                        ' other companies keep their own red_empresaID.
                        If row.Visible = True Then
                            row.Cells("red_empresaID").Value = cbxEmpresa.SelectedValue.ToString()
                        End If
                    Next
                    'Instrucciones para guardar
                    Using conector As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
                        ' The connector reports failure through mensaje_de_error instead of
                        ' raising, so the check below is the only error path for the write itself.
                        conector.acutalizar_tabla(dgvDeducciones.DataSource, "rel_empresa_deducciones")
                        If conector.mensaje_de_error <> "" Then
                            MessageBoxes.Show("Ocurrió un error al guardar" & vbNewLine + conector.mensaje_de_error, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            ' Leaves with guardado still False; the Using block still disposes the
                            ' connector.
                            Exit Function
                        End If
                        MessageBoxes.Show("Información guardada con éxito", "Éxito", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        guardado = True
                    End Using


                Catch ex As Exception
                    MessageBoxes.Show("Ocurrió un error guardar" & vbNewLine + ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Function
                End Try


            End If
        End If

        Return guardado
    End Function

#End Region


#Region "Sub de carga y eliminar registro"
    ''' <summary>
    ''' The order matters. Companies are filled with the flag raised so the combo event does not
    ''' filter an empty grid. The SAT list goes into the red_codigo column before binding. After the
    ''' query, the filter is applied explicitly because the combo event was suppressed.
    ''' </summary>
    Private Sub DeduccionesControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim conector As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Using empresa As New clsEmpresas
            _estaLlenando = True
            empresa.colocar_empresas(Me.cbxEmpresa)
            _estaLlenando = False
        End Using

        'Llenar el arreglo de deducciones
        Using empleados As New clsEmpleados
            empleados.colocar_deducciones_SAT(red_codigo)
        End Using

        ' Every company's rows are loaded. Filtering only hides rows, so the bound table always
        ' holds all companies.
        dgvDeducciones.DataSource = conector.consultar_tabla("SELECT * FROM rel_empresa_deducciones ORDER BY red_ID")

        If conector.mensaje_de_error <> "" Then
            MessageBoxes.Show("Hubo un error al realizar la consulta" & vbNewLine & "Contacte a soporte técnico" & vbNewLine + conector.mensaje_de_error, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        ' With no companies, SelectedValue is Nothing and every row stays visible.
        If cbxEmpresa.SelectedValue IsNot Nothing Then
            filtrarDeduccionesEmpresa(cbxEmpresa.SelectedValue.ToString)
        End If
        conector.Dispose()

        GC.Collect()
    End Sub

    Private Sub EliminarRenglon()
        ' The new-row placeholder counts in RowCount, so a value of 1 means there are no real rows
        ' to delete.
        If dgvDeducciones.RowCount > 1 Then
            If Not dgvDeducciones.CurrentRow.IsNewRow Then
                If MessageBoxes.Show("¿Desea eliminar este registro?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
                    dgvDeducciones.Rows.RemoveAt(dgvDeducciones.CurrentRow.Index)
                End If
            End If
        End If

    End Sub

    Private Sub dgvDeducciones_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDeducciones.CellClick
        ' Header clicks carry RowIndex -1, which Rows(-1) would reject.
        If e.RowIndex < 0 Then Exit Sub

        With dgvDeducciones.Rows(e.RowIndex)
            ' The delete action is a click in the Eliminar column; EliminarRenglon acts on the
            ' current row.
            If e.ColumnIndex = .Cells("Eliminar").ColumnIndex Then
                EliminarRenglon()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Runs as the user leaves a cell. Setting e.Cancel keeps focus in the cell. The length-3 rule
    ''' and the codigo check run only in ValidarCampos.
    ''' </summary>
    Private Sub dgvDeducciones_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvDeducciones.CellValidating
        If _estaLlenando = True Then Exit Sub
        With dgvDeducciones
            If Not .CurrentRow.IsNewRow Then
                If .CurrentRow.Cells("red_descripcion").ColumnIndex = e.ColumnIndex Then
                    If e.FormattedValue.ToString = "" Then
                        e.Cancel = True
                        ToastNotification.Show(Me, "Registro incompleto o incorrecto." & vbNewLine & "La descripción de la deducción es obligatoria.", My.Resources.advertencia32, 5000, eToastGlowColor.Red, eToastPosition.TopRight)
                    End If

                ElseIf .CurrentRow.Cells("red_clave").ColumnIndex = e.ColumnIndex Then
                    'Validar que la clave sea numérica
                    If Not IsNumeric(e.FormattedValue.ToString) Then
                        e.Cancel = True
                        ToastNotification.Show(Me, "Registro incompleto o incorrecto." & vbNewLine & "La clave de la deducción es obligatoria de tipo numérica.", My.Resources.advertencia32, 5000, eToastGlowColor.Red, eToastPosition.TopRight)
                    End If
                End If
            End If
        End With
    End Sub

    Private Sub cbxEmpresa_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxEmpresa.SelectedIndexChanged
        ' The flag check stops programmatic fills, and the rollback in filtrarDeduccionesEmpresa,
        ' from filtering again or switching company.
        If cbxEmpresa.SelectedIndex > -1 And _estaLlenando = False Then
            filtrarDeduccionesEmpresa(cbxEmpresa.SelectedValue.ToString)
            Using empresas As New clsEmpresas
                ' Below 4, cargar_otra_empresa runs only when ListaRFC exists and has rows. At 4
                ' or above it always runs.
                If My.Settings.TipoDesarrollo < 4 Then
                    If My.Settings.ListaRFC IsNot Nothing Then
                        If My.Settings.ListaRFC.Rows.Count > 0 Then
                            empresas.cargar_otra_empresa(CInt(cbxEmpresa.SelectedValue), False)
                            Me.ParentForm.Refresh()
                        End If
                    End If
                Else
                    empresas.cargar_otra_empresa(CInt(cbxEmpresa.SelectedValue), False)
                    Me.ParentForm.Refresh()
                End If
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Hides the rows of other companies and shows those of empresaID. It compares formatted text,
    ''' so empresaID must match how red_empresaID is displayed.
    ''' </summary>
    Public Sub filtrarDeduccionesEmpresa(ByVal empresaID As String)
        If _estaLlenando = False And cbxEmpresa.SelectedValue Is Nothing = False Then
            Try
                ' The grid cannot hide the row at its binding position (the current row), so the
                ' current cell moves first to the company's first row, or to the new row if none.
                Dim destino As DataGridViewRow = dgvDeducciones.Rows(dgvDeducciones.NewRowIndex)
                ' Takes the first row of the company in grid order; if there is none, the new row
                ' set above stays the target.
                For Each row As DataGridViewRow In dgvDeducciones.Rows
                    If Not row.IsNewRow AndAlso row.Cells("red_empresaID").FormattedValue.ToString = empresaID Then
                        destino = row
                        Exit For
                    End If
                Next
                destino.Visible = True
                dgvDeducciones.CurrentCell = destino.Cells("red_clave")
                For Each row As DataGridViewRow In dgvDeducciones.Rows
                    ' Rows with an empty red_empresaID, such as the placeholder and rows typed but
                    ' not yet saved, keep their visibility. For example, with empresaID "2", a row
                    ' with "5" is hidden, one with "2" is shown, and one with "" is untouched.
                    If row.Cells("red_empresaID").FormattedValue.ToString <> "" Then
                        If row.Cells("red_empresaID").FormattedValue.ToString <> empresaID Then
                            row.Visible = False
                        Else
                            row.Visible = True
                        End If
                    End If
                Next
                ' Stored only after the filter completes, so the catch can restore the company
                ' that is still shown.
                _empresaFiltrada = cbxEmpresa.SelectedValue
            Catch ex As Exception
                ' The rows shown still belong to the previous company, so the combo goes back to it.
                If _empresaFiltrada IsNot Nothing Then
                    ' Raised so that setting SelectedValue does not trigger SelectedIndexChanged
                    ' and filter again.
                    _estaLlenando = True
                    cbxEmpresa.SelectedValue = _empresaFiltrada
                    _estaLlenando = False
                End If
                ' An exception here typically comes from moving or hiding the current row while
                ' its edit cannot be committed, hence the request to fix the current record.
                ToastNotification.Show(Me, "No se pudo cambiar de empresa." & vbNewLine & "Corrija el registro actual antes de continuar.", My.Resources.advertencia32, 5000, eToastGlowColor.Red, eToastPosition.TopRight)
            End Try
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Handling DataError stops the grid from showing its default error dialog for bad cell values.
    ''' </summary>
    Private Sub dgvDeducciones_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvDeducciones.DataError

    End Sub

End Class
End Namespace
