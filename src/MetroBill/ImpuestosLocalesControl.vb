Imports DevComponents.DotNetBar

Namespace MetroBill
Public Class ImpuestosLocalesControl

#Region "Miembros públicos"
    Public estaLlenando As Boolean = False 'BAndera para controlar ciertos eventos cuando la tabla se está llenando
    Public Generar As Boolean = False

    Private _Commands As MetroBillCommands
    Public Property Commands() As MetroBillCommands
        Get
            Return Me._Commands
        End Get
        Set(ByVal value As MetroBillCommands)
            ' Commands are rebound only when a different instance is assigned.
            If Not (value Is Me._Commands) Then
                Dim old As MetroBillCommands = Me._Commands
                Me._Commands = value
                OnCommandsChanged(old, value)
            End If
        End Set
    End Property

    Protected Overridable Sub OnCommandsChanged(oldValue As MetroBillCommands, newValue As MetroBillCommands)
        If newValue IsNot Nothing Then
            Me.saveButton.Command = newValue.ImpuestosLocalesCommands.Save
            Me.cancelButton.Command = newValue.ImpuestosLocalesCommands.Cancel
        Else
            ' Assigning Nothing unhooks both buttons from any command.
            Me.saveButton.Command = Nothing
            Me.cancelButton.Command = Nothing
        End If
    End Sub
#End Region

    Public Sub New()
        ' The flag stays on while the designer code builds the grid, so CellValidating does
        ' nothing during construction.
        estaLlenando = True
        InitializeComponent()
        estaLlenando = False
    End Sub

#Region "Operaciones de negocios"

    ''' <summary>
    ''' True only after the user confirms, no cell is empty, and saving neither throws nor sets
    ''' mensajeDeError. Otherwise it returns False.
    ''' </summary>
    Public Function Guardar() As Boolean

        'Esta es la variable que indica que tan bien sucedió el proceso
        Guardar = False

        'Salir si el usuario decidió no hacerlo
        If MessageBoxes.Show("¿Desea guardar la información?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.OK Then
            Exit Function
        End If

        'Validamos la tabla
        Dim sistemaFunciones As New clsFunciones()
        Try
            If Not sistemaFunciones.CamposVaciosDgv(dgvImpLoc) Then 'Si no tuviera ningún campo vacío en grid para poder guardar
                '-------------------------------
                '----- Crear conexion BD
                '-------------------------------
                Dim conexionBD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)


                '-------------------------------
                '--- Actualizar lista completa de impuestos locales
                '-------------------------------
                Dim ImpLoc As New clsImpLocales
                'Pasando información a objeto
                Try
                    'Guardando
                    '----
                    ImpLoc.actualizar_imp_locales(CType(dgvImpLoc.DataSource, DataTable))
                Catch ex As Exception
                    MessageBoxes.Show("Ocurrió un error guardar" & Constants.vbCrLf & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Function
                End Try

                ' Save errors can come back in mensajeDeError without an exception, so both paths
                ' are checked.
                If Not ImpLoc.mensajeDeError = "" Then
                    MessageBoxes.Show("Ocurrió un error guardar" & Constants.vbCrLf & ImpLoc.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Function
                End If
                MessageBoxes.Show("Información guardada con éxito", "Éxito", MessageBoxButtons.OK, MessageBoxIcon.Information)

                'Se hizo la operación satisfactoriamente
                Guardar = True

                'Liberamos recursos
                '-------------------
                conexionBD.Dispose()
                GC.Collect()
            Else
                MessageBoxes.Show("No puede guardar campos vacios", "Faltan datos en tabla", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Guardar = False
                Exit Function
            End If
        Finally
            ' This also runs on the early Exit Function paths inside the Try.
            If sistemaFunciones IsNot Nothing Then sistemaFunciones.Dispose()
        End Try

    End Function

#End Region

#Region "EVENTOS"

    Private Sub ImpuestosLocalesControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ImpLoc As New clsImpLocales

        '-------------------------------
        '----- Llenar el combo con los tipos de impuestos
        '-------------------------------
        ImpLoc.colocar_tipos_de_impuestos(loc_tipoimpuestoID)

        '-------------------------------
        '--- Obtener los impuestos locales registrados ---
        '-------------------------------
        Me.dgvImpLoc.DataSource = ImpLoc.obtener_imp_locales()

        'Si hubiera un error al obtener la consulta
        If Not ImpLoc.mensajeDeError = "" Then
            MessageBoxes.Show("Hubo un error al realizar la consulta" & Constants.vbCrLf & _
                            "Contacte a soporte técnico" & Constants.vbCrLf & ImpLoc.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        'Liberamos recursos
        '-------------------
        ImpLoc.Dispose()
        GC.Collect()
    End Sub

    Private Sub dgvImpLoc_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvImpLoc.CellValidating
        If estaLlenando Then Exit Sub 'Si se lleno el formulario no hacemos nada

        ' The blank new row at the bottom is skipped, so the user can leave it without typing a
        ' description or rate.
        If dgvImpLoc.CurrentRow.IsNewRow Then Exit Sub 'La ultima fila no debe validarse
        Dim numeroColumnaActual As Integer = e.ColumnIndex

        'Validar el nombre del impuesto
        If numeroColumnaActual = dgvImpLoc.Columns("loc_nombre").Index Then
            ' An empty description cancels validation, which keeps focus in the cell until text is
            ' entered.
            If dgvImpLoc(e.ColumnIndex, e.RowIndex).EditedFormattedValue.ToString = "" Then
                e.Cancel = True
                ToastNotification.Show(Me, "La descripción del impuesto local es obligatoria.", My.Resources.advertencia32, 5000, eToastGlowColor.Orange, eToastPosition.BottomLeft)
                Exit Sub
            End If
        End If

        'Validar la el tasa del impuesto
        If numeroColumnaActual = dgvImpLoc.Columns("loc_tasa").Index Then
            ' Rate must be 0 or more and strictly below 100. For example, 0 and 16.5 pass while
            ' 100 and -1 fail. Zero is allowed because mayor_cero is False.
            If Not valida_formato_numero(dgvImpLoc(e.ColumnIndex, e.RowIndex).EditedFormattedValue.ToString, True, False, True, 100) Then
                e.Cancel = True
                ToastNotification.Show(Me, "La tasa introducida del impuesto local no es válida.", My.Resources.advertencia32, 5000, eToastGlowColor.Orange, eToastPosition.BottomLeft)
                Exit Sub
            End If
        End If
    End Sub

    Private Sub EliminarRenglon()
        'Validamos la tabla
        If dgvImpLoc.RowCount > 1 Then 'Para poder eliminar necesitamos mas de una fila
            ' Clicking the delete button on the blank new row does nothing.
            If dgvImpLoc.CurrentRow.IsNewRow Then Exit Sub 'En la ultima fila no debe borrar

            'Validamos que quiera borrar esta fila
            If MessageBoxes.Show("¿Desea eliminar este registro?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                'Eliminamos la fila
                dgvImpLoc.Rows.RemoveAt(dgvImpLoc.CurrentRow.Index)
            Else
                Exit Sub
            End If
        End If
    End Sub

    Private Sub dgvImpLoc_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvImpLoc.CellClick
        'Esto se usa para el botón
        If e.RowIndex < 0 Then
            ' A RowIndex of -1 means the header was clicked, and that row cannot be indexed.
            Exit Sub 'Si se da click en el encabezado
        End If
        'Ahora si se dio click en la fila
        With dgvImpLoc.Rows(e.RowIndex) 'Fila que seleccionaron
            Select Case e.ColumnIndex
                ' The match is on column index, so moving the Eliminar column in the designer does
                ' not break this.
                Case .Cells("Eliminar").ColumnIndex 'Eliminar registro
                    EliminarRenglon()
            End Select
        End With
    End Sub

    ''' <summary>
    ''' With a handler in place, the grid shows no dialog of its own for formatting or combo value
    ''' errors.
    ''' </summary>
    Private Sub dgvImpLoc_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvImpLoc.DataError

    End Sub

#End Region

    'Esta función validará que el argumento que se le pase como cadena de caracteres
    'sea realmente un número.
    'Se puede especificar si solo queremos admitir números positivos con la variable es_positivo
    'Si sólo se quiere que sean números positivos pasar True
    'Si se quiere que sean números  mayores que cero se pasara el parámetro mayor_cero como True
    'Se podra especificar si se desea que el número sea menor a cien pasando True al parámetro menor_cien
    'Se podra querer que el número no sea mayor a cierto límite (especificado en valor_limite)
    'Es importante que si se puede pasar el parámetro menor_cien y valor_limite, debe tenerse
    'cuidado de que no sean contradictorios
    'Si no se quiere validar ningún límite se pasará un valor_limite menor o igual a cero
    Private Function valida_formato_numero(ByVal cadena_numero As String, ByVal es_positivo As Boolean, ByVal mayor_cero As Boolean, ByVal menor_cien As Boolean, ByVal valor_limite As Double) As Boolean
        'Se valida que sea un número
        If Not IsNumeric(cadena_numero) Then
            ' IsNumeric follows the current culture's number format, and an empty string fails
            ' here, so a blank rate is rejected.
            Return False
        End If

        'Declaramos la variable y la inicializamos
        Dim numero As Double = CDbl(cadena_numero)

        'Se valida que sea positivo
        If es_positivo Then
            If numero < 0 Then
                Return False
            End If
        End If

        'Se veirfica que sea mayor que cero
        If mayor_cero Then
            If numero <= 0 Then
                Return False
            End If
        End If

        'Se verifica si se toma en cuenta menor a 100
        If menor_cien Then
            ' This check rejects 100 itself, while the valor_limite check below still lets a value
            ' equal to the limit through.
            If numero >= 100 Then
                Return False
            End If
        End If

        'Se valida el límite
        If valor_limite > 0 Then
            If numero > valor_limite Then
                Return False
            End If
        End If

        'Se establece el número a cero
        'Esto no es estrictamente necesario
        numero = 0

        GC.Collect()


        Return True
    End Function
End Class
End Namespace
