''' <summary>
''' A dialog that loads the local tax catalog (table cat_imp_locales) into a grid bound to a
''' DataTable, lets the user edit and delete rows, and on "Agregar" copies every row whose "usar"
''' cell is checked into _ImpLocRet before closing with DialogResult OK. A constructor flag switches
''' to a retained-only view that hides the type column and every row whose type is not "2", and
''' makes new rows default to type "2" instead of "1". The _estaLlenando flag keeps the grid events
''' that call Actualizar from assigning defaults while rows are being bound or copied. Edits in the
''' bound table switch the add button's caption to "Guardar y Agregar", and that caption makes the
''' add click save through Guardar before copying.
''' </summary>
Public Class frmImpuestosLocales
    ''' <summary>
    ''' Result for the caller, read after the dialog returns OK. It is created only after the
    ''' catalog query succeeds, so it stays Nothing if loading fails, and it stays empty when the
    ''' dialog is cancelled.
    ''' </summary>
    Public _ImpLocRet As DataTable
    ''' <summary>
    ''' While True, Actualizar does nothing, so RowsAdded events raised by binding or copying do not
    ''' stamp default tax types.
    ''' </summary>
    Public _estaLlenando As Boolean
    Public _soloRetenidos As Boolean
    ''' <summary>
    ''' The table bound as the grid's DataSource; Guardar and huboCambios reach it again through
    ''' DataSource rather than through this field.
    ''' </summary>
    Public _tablaOriginal As DataTable
    ''' <summary>
    ''' _soloRetenidos must be set before the grid is filled, because ocultarImpuestosTrasladados
    ''' and cambiarAspecto read it below.
    ''' </summary>
    Public Sub New(ByVal soloRetenidos As Boolean)
        _soloRetenidos = soloRetenidos
        InitializeComponent()

        ' Any exception while filling the tax-type column is swallowed, so the form still opens
        ' with whatever that column already holds.
        Dim adapter As clsImpLocales
        Try
            adapter = New clsImpLocales
            Try
                adapter.colocar_tipos_de_impuestos(loc_tipoimpuestoID)
            Finally
                If Not adapter Is Nothing Then adapter.Dispose()
            End Try
        Catch err As Exception
        End Try

        Try
            ' Binding the table raises RowsAdded for every loaded row; the flag keeps Actualizar
            ' from touching them.
            _estaLlenando = True
            Dim conector = New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
            Try
                _tablaOriginal = conector.consultar_tabla("SELECT * FROM cat_imp_locales")
                dgvImpuestosLocales.AutoGenerateColumns = False
                dgvImpuestosLocales.DataSource = _tablaOriginal
            Finally
                If Not conector Is Nothing Then conector.Dispose()
            End Try
            _estaLlenando = False
            ' Both steps need the grid already bound: hiding reads each row's type cell, and
            ' cambiarAspecto addresses columns by name.
            ocultarImpuestosTrasladados()
            cambiarAspecto()
            Me.Refresh()
            'Creacion de la estructura de la tabla
            _ImpLocRet = New DataTable
            _ImpLocRet.Columns.Add("loc_ID", Type.GetType("System.String"))
            _ImpLocRet.Columns.Add("loc_nombre", Type.GetType("System.String"))
            _ImpLocRet.Columns.Add("loc_tasa", Type.GetType("System.String"))
            _ImpLocRet.Columns.Add("loc_tipoImpuestoID", Type.GetType("System.String"))


        Catch err As Exception
            MessageBoxes.Show("Ocurrio el siguiente error al cargar los impuestos locales: " & Chr(13) + Chr(10) + err.Message, "Error al cargar los impuestos locales", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub
    ''' <summary>
    ''' Sets title, header text, type-column visibility and width; the retained-only window is
    ''' narrower because the type column is hidden.
    ''' </summary>
    Private Sub cambiarAspecto()
        If _soloRetenidos Then
            Me.Text = "Catálogo de Impuestos Locales Retenidos"
            dgvImpuestosLocales.Columns("loc_nombre").HeaderText = "Impuestos Locales Retenidos"
            dgvImpuestosLocales.Columns("loc_tipoimpuestoID").Visible = False
            Me.Size = New Size(385, 423)
        Else
            Me.Text = "Catálogo de Impuestos Locales"
            dgvImpuestosLocales.Columns("loc_nombre").HeaderText = "Impuestos Locales"
            dgvImpuestosLocales.Columns("loc_tipoimpuestoID").Visible = True
            Me.Size = New Size(450, 423)
        End If
    End Sub
    ''' <summary>
    ''' Only acts in retained-only mode. Example: committed rows with types "1", "2", "1" leave only
    ''' the middle row visible. Rows already hidden are skipped by the state check, and the loop
    ''' stops one row short of Count to leave out the trailing new-row placeholder, which IsNewRow
    ''' also excludes.
    ''' </summary>
    Private Sub ocultarImpuestosTrasladados()
        If _soloRetenidos Then
            'Marcamos como ocultos a todos los impuestos trasladados
            For r As Integer = 0 To dgvImpuestosLocales.Rows.Count - 2
                If (dgvImpuestosLocales.Rows(r).State And DataGridViewElementStates.Visible) = DataGridViewElementStates.Visible Then
                    If Not (dgvImpuestosLocales.Rows(r).IsNewRow) Then
                        If dgvImpuestosLocales.Rows(r).Cells("loc_tipoimpuestoID").Value.ToString() = "2" Then
                            dgvImpuestosLocales.Rows(r).Visible = True
                        Else
                            'Suspendemos el binding para que no genere excepcion al tratar de acceder a elemento oculto
                            Dim cm As CurrencyManager = BindingContext(dgvImpuestosLocales.DataSource)
                            cm.SuspendBinding()

                            'Marcamos los renglones que son impuestos trasladados como invisibles
                            dgvImpuestosLocales.Rows(r).Visible = False

                            'Reanudamos el binding
                            cm.ResumeBinding()
                        End If
                    End If
                End If
            Next
        End If


    End Sub
    ''' <summary>
    ''' Validation runs first; if Guardar returns False (user cancelled, empty fields or a save
    ''' error) the dialog stays open and nothing is copied.
    ''' </summary>
    Private Sub btnAgregar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregar.Click
        If validarDatagrid() Then
            If btnAgregar.Text = "Guardar y Agregar" Then
                If Guardar() Then
                    Agregar()
                End If
            Else
                Agregar()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hidden rows are included: any row whose "usar" cell is checked is copied, whether or not it
    ''' is visible.
    ''' </summary>
    Private Sub Agregar()
        For Each fila As DataGridViewRow In dgvImpuestosLocales.Rows
            _estaLlenando = True
            If CBool(fila.Cells("usar").Value) Then
                _ImpLocRet.Rows.Add(fila.Cells("loc_ID").Value, fila.Cells("loc_nombre").Value, fila.Cells("loc_tasa").Value, fila.Cells("loc_tipoimpuestoID").Value)
            End If
        Next
        _estaLlenando = False
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Stops at the first committed row whose name, rate or type cell holds Nothing, selects that
    ''' cell and returns False; the new-row placeholder is never checked.
    ''' </summary>
    Private Function validarDatagrid() As Boolean
        'Validamos que la información sea válida
        For Each row As DataGridViewRow In dgvImpuestosLocales.Rows
            If Not (row.IsNewRow) Then
                If row.Cells("loc_nombre").Value Is Nothing Then
                    MessageBoxes.Show("La descripción del impuesto local es obligatoria", "Registro incompleto o incorrecto", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    row.Cells("loc_nombre").Selected = True
                    Return False
                End If
                If row.Cells("loc_tasa").Value Is Nothing Then
                    MessageBoxes.Show("La tasa introducida del impuesto local no es válida", "Registro incompleto o incorrecto", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    row.Cells("loc_tasa").Selected = True
                    Return False
                End If
                If row.Cells("loc_tipoimpuestoID").Value Is Nothing Then
                    MessageBoxes.Show("Debe especificar un tipo de impuesto: Trasladado o Retenido", "Registro incompleto o incorrecto", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    row.Cells("loc_tipoImpuestoID").Selected = True
                    Return False
                End If
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' If the user cancels the confirmation, the function is left without an assignment and returns
    ''' False. The bound DataTable is handed to actualizar_imp_locales; failure is reported either
    ''' by an exception or by a non-empty mensajeDeError on the adapter, and both paths return
    ''' False.
    ''' </summary>
    Public Function Guardar() As Boolean
        If MessageBoxes.Show("¿Desea guardar la información?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
            Using fun As New clsFunciones
                ' When CamposVaciosDgv returns True the save is refused before any database call.
                If Not fun.CamposVaciosDgv(dgvImpuestosLocales) Then
                    Dim conector = New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
                    Dim adapter As New clsImpLocales
                    Try
                        Dim tablaGuardar = CType(dgvImpuestosLocales.DataSource, DataTable)
                        adapter.actualizar_imp_locales(tablaGuardar)
                    Catch ex As Exception
                        MessageBoxes.Show("Ocurrió un error al guardar" & Chr(13) + Chr(10) & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        adapter.Dispose()
                        conector.Dispose()
                        Return False
                    End Try
                    If adapter.mensajeDeError <> "" Then
                        MessageBoxes.Show("Ocurrió un error al guardar" & Chr(13) + Chr(10) & adapter.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Guardar = False
                    Else
                        MessageBoxes.Show("Información guardada con éxito", "Éxito", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Guardar = True
                    End If
                    adapter.Dispose()
                    conector.Dispose()
                    GC.Collect()
                Else
                    MessageBoxes.Show("No puede guardar campos vacios", "Faltan datos en tabla", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Guardar = False
                End If
            End Using
        End If
    End Function

    ''' <summary>
    ''' Gives the current committed row a default tax type when its type cell reads as an empty
    ''' string: "2" in retained-only mode, "1" otherwise. A cell holding Nothing is skipped, but a
    ''' DBNull value converts to "" through ToString and so receives the default. It runs from
    ''' RowsAdded, RowsRemoved and CellValidated.
    ''' </summary>
    Private Sub Actualizar()
        If Not _estaLlenando Then
            If dgvImpuestosLocales.CurrentRow IsNot Nothing Then
                If Not dgvImpuestosLocales.CurrentRow.IsNewRow Then
                    If dgvImpuestosLocales.CurrentRow.Cells("loc_tipoimpuestoID").Value IsNot Nothing Then
                        If dgvImpuestosLocales.CurrentRow.Cells("loc_tipoimpuestoID").Value.ToString = "" Then
                            If _soloRetenidos Then
                                dgvImpuestosLocales.CurrentRow.Cells("loc_tipoimpuestoID").Value = "2"
                            Else
                                dgvImpuestosLocales.CurrentRow.Cells("loc_tipoimpuestoID").Value = "1"
                            End If

                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Closing with Cancel leaves _ImpLocRet without rows.
    ''' </summary>
    Private Sub btnCerrar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCerrar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dgvImpuestosLocales_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles dgvImpuestosLocales.RowsAdded
        Actualizar()
    End Sub

    ''' <summary>
    ''' RowCount counts the new-row placeholder too, so more than one row means at least one real
    ''' row can be removed. Removing a row loaded from the database marks its DataRow deleted, which
    ''' GetChanges then reports as a pending change.
    ''' </summary>
    Private Sub EliminarRenglon()
        If dgvImpuestosLocales.RowCount > 1 Then
            If dgvImpuestosLocales.CurrentRow.IsNewRow = False Then

                If MessageBoxes.Show("¿Desea eliminar este registro?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
                    dgvImpuestosLocales.Rows.RemoveAt(dgvImpuestosLocales.CurrentRow.Index)
                    ' Reapplies the retained-only filter to the rows left after the removal.
                    ocultarImpuestosTrasladados()
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Header clicks carry RowIndex -1 and are ignored; only a click in the "Eliminar" column
    ''' deletes, and it acts on the current row.
    ''' </summary>
    Private Sub dgvImpuestosLocales_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvImpuestosLocales.CellClick
        If e.RowIndex >= 0 Then
            With dgvImpuestosLocales.Rows(e.RowIndex)
                Select Case e.ColumnIndex
                    Case .Cells("Eliminar").ColumnIndex
                        EliminarRenglon()

                End Select
            End With
        End If
    End Sub

    Private Sub dgvImpuestosLocales_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles dgvImpuestosLocales.RowsRemoved
        Actualizar()
    End Sub

    Private Sub frmImpuestosLocales_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
    End Sub

    Private Sub frmImpuestosLocales_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ocultarImpuestosTrasladados()
    End Sub

    ''' <summary>
    ''' CellFormatting fires for every cell each time it is painted, so the caption is recomputed
    ''' continuously and follows edits without a separate change event.
    ''' </summary>
    Private Sub dgvImpuestosLocales_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvImpuestosLocales.CellFormatting
        huboCambios()
    End Sub

    ''' <summary>
    ''' Cancelling keeps the user in the cell until the value is valid. The rate uses
    ''' valida_formato_numero(value, True, False, True, 100): "0" and "16" pass, while "-1", "100"
    ''' and "abc" are rejected.
    ''' </summary>
    Private Sub dgvImpuestosLocales_CellValidating(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvImpuestosLocales.CellValidating
        If Not dgvImpuestosLocales.CurrentRow.IsNewRow Then
            Select Case e.ColumnIndex
                Case dgvImpuestosLocales.Columns("loc_nombre").Index
                    If dgvImpuestosLocales(e.ColumnIndex, e.RowIndex).EditedFormattedValue.ToString() = "" Then
                        e.Cancel = True
                        DevComponents.DotNetBar.ToastNotification.Show(Me, "La descripción del impuesto local es obligatoria.", My.Resources.Resources.advertencia32, 5000, DevComponents.DotNetBar.eToastGlowColor.Green, DevComponents.DotNetBar.eToastPosition.BottomCenter)
                    End If
                Case dgvImpuestosLocales.Columns("loc_tasa").Index

                    If Not valida_formato_numero(dgvImpuestosLocales(e.ColumnIndex, e.RowIndex).EditedFormattedValue.ToString(), True, False, True, 100) Then

                        e.Cancel = True
                        DevComponents.DotNetBar.ToastNotification.Show(Me, "La tasa introducida del impuesto local no es válida.", My.Resources.Resources.advertencia32, 5000, DevComponents.DotNetBar.eToastGlowColor.Green, DevComponents.DotNetBar.eToastPosition.BottomCenter)
                    End If
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Checks run in order and the first failure returns False: numeric, non-negative if
    ''' es_positivo, above zero if mayor_cero, below 100 if menor_cien, and not above valor_limite
    ''' when that limit is positive. With menor_cien set, a limit of 100 adds nothing, since 100
    ''' itself is already rejected.
    ''' </summary>
    Private Function valida_formato_numero(ByVal cadena_numero As String, ByVal es_positivo As Boolean, ByVal mayor_cero As Boolean, ByVal menor_cien As Boolean, ByVal valor_limite As Double) As Boolean

        'Si no es un valor numérico
        If Not IsNumeric(cadena_numero) Then
            Return False
        End If

        'Valor convertido a double
        Dim valor_convertido = CDbl(cadena_numero)

        'Determinamos signo del valor convertido
        If es_positivo Then
            If valor_convertido < 0 Then
                Return False
            End If
        End If

        'Determinamos si el valor convertido es mayor que cero
        If mayor_cero Then
            If valor_convertido <= 0 Then
                Return False
            End If
        End If

        If menor_cien Then
            If valor_convertido >= 100 Then
                Return False
            End If
        End If

        'Validamos si el valor no es superior al limite establecido
        If valor_limite > 0 Then
            If valor_convertido > valor_limite Then
                Return False
            End If
        End If
        valor_convertido = 0
        GC.Collect()
        Return True
    End Function

    ''' <summary>
    ''' GetChanges returns Nothing when the table has no added, modified or deleted rows, so both
    ''' the Nothing case and the zero-row case leave the plain "Agregar" caption, which
    ''' btnAgregar_Click reads to decide whether to save first.
    ''' </summary>
    Public Sub huboCambios()
        'Habilitamos o deshabilitamos el botón Guardar
        Dim tablaCambios As DataTable = CType(dgvImpuestosLocales.DataSource, DataTable).GetChanges()
        If tablaCambios Is Nothing Then
            btnAgregar.Text = "Agregar"
        Else
            If Not tablaCambios.Rows.Count = 0 Then
                btnAgregar.Text = "Guardar y Agregar"
            Else
                btnAgregar.Text = "Agregar"
            End If
        End If
    End Sub


    ''' <summary>
    ''' Runs after the edited value is committed, so a type cell left empty on the current row
    ''' receives its default here.
    ''' </summary>
    Private Sub dgvImpuestosLocales_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvImpuestosLocales.CellValidated
        Actualizar()
    End Sub

End Class
