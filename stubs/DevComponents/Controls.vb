' Stand-in for the commercial DevComponents DotNetBar library, written from the program's callers.
' Namespace DevComponents.DotNetBar.Controls: the input controls, grid, panels, slide panel and page slider,
' each on the Windows Forms control that does its work.
Imports System.ComponentModel
Imports DevComponents.DotNetBar
Imports DevComponents.Editors

Namespace DevComponents.DotNetBar.Controls

    Public Class TextBoxX
        Inherits TextBox
        Public ReadOnly Property Border As New ElementStyle
        Public ReadOnly Property ButtonCustom As New InputButtonSettings
        Public ReadOnly Property ButtonCustom2 As New InputButtonSettings
        Public Property WatermarkText As String
        Public Property WatermarkBehavior As eWatermarkBehavior
        Public Property WatermarkColor As Color
        Public Property FocusHighlightColor As Color
        Public Property FocusHighlightEnabled As Boolean
        ''' <summary>Key presses that may be commands (arrows, Enter, F-keys); the program handles them here.</summary>
        Public Event CommandKeyDown As KeyEventHandler
        Public Event ButtonCustomClick As EventHandler
        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            RaiseEvent CommandKeyDown(Me, e)
            If Not e.Handled Then MyBase.OnKeyDown(e)
        End Sub
        Protected Overrides Sub OnDoubleClick(ByVal e As EventArgs)
            MyBase.OnDoubleClick(e)
            If ButtonCustom.Visible Then RaiseEvent ButtonCustomClick(Me, EventArgs.Empty)
        End Sub
        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
            If ButtonCustom.Visible AndAlso ButtonCustom.Shortcut <> eShortcut.None AndAlso CInt(keyData) = CInt(ButtonCustom.Shortcut) Then
                RaiseEvent ButtonCustomClick(Me, EventArgs.Empty)
                Return True
            End If
            Return MyBase.ProcessCmdKey(msg, keyData)
        End Function
    End Class

    Public Class CheckBoxX
        Inherits CheckBox
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property Style As eDotNetBarStyle
        Public Property CheckSignSize As Size
        Public Property TextColor As Color
            Get
                Return ForeColor
            End Get
            Set(ByVal value As Color)
                ForeColor = value
            End Set
        End Property
        Public Property CheckValue As Object
        Public Property CheckBoxStyle As eCheckBoxStyle
        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            ' A radio-style box is checked by a click and unchecks its radio-style siblings.
            If CheckBoxStyle = eCheckBoxStyle.RadioButton Then
                Checked = True
                Dim h As Boolean = AutoCheck
                AutoCheck = False
                MyBase.OnClick(e)
                AutoCheck = h
            Else
                MyBase.OnClick(e)
            End If
        End Sub
        Protected Overrides Sub OnCheckedChanged(ByVal e As EventArgs)
            If CheckBoxStyle = eCheckBoxStyle.RadioButton AndAlso Checked AndAlso Parent IsNot Nothing Then
                For Each c As Control In Parent.Controls
                    Dim x As CheckBoxX = TryCast(c, CheckBoxX)
                    If x IsNot Nothing AndAlso x IsNot Me AndAlso x.CheckBoxStyle = eCheckBoxStyle.RadioButton Then x.Checked = False
                Next
            End If
            MyBase.OnCheckedChanged(e)
        End Sub
    End Class

    Public Class ComboBoxEx
        Inherits ComboBox
        Public Property Style As eDotNetBarStyle
        Public Property WatermarkText As String
        Public Property FocusHighlightEnabled As Boolean
        ''' <summary>The designer sets DrawMode = OwnerDrawFixed; the items are drawn here as plain text.</summary>
        Protected Overrides Sub OnDrawItem(ByVal e As DrawItemEventArgs)
            e.DrawBackground()
            If e.Index >= 0 AndAlso e.Index < Items.Count Then
                TextRenderer.DrawText(e.Graphics, GetItemText(Items(e.Index)), e.Font, e.Bounds, e.ForeColor, TextFormatFlags.Left Or TextFormatFlags.VerticalCenter)
            End If
            e.DrawFocusRectangle()
            MyBase.OnDrawItem(e)
        End Sub
    End Class

    Public Class DataGridViewX
        Inherits DataGridView
        Public Property HighlightSelectedColumnHeaders As Boolean
        ' Mono leaves the base value Nothing and keeps FirstDisplayedScrollingRowIndex as the program
        ' last set it, also past the rows of a new data source; the cell of that row (or the last) is
        ' the one the grid shows first, as the program's scroll code expects.
        Public Shadows ReadOnly Property FirstDisplayedCell As DataGridViewCell
            Get
                If MyBase.FirstDisplayedCell IsNot Nothing OrElse RowCount = 0 OrElse ColumnCount = 0 Then Return MyBase.FirstDisplayedCell
                Return Rows(Math.Min(RowCount - 1, Math.Max(0, FirstDisplayedScrollingRowIndex))).Cells(Math.Min(ColumnCount - 1, Math.Max(0, FirstDisplayedScrollingColumnIndex)))
            End Get
        End Property
        ' A row typed into the new row: Mono adds it only when the edit ends (its cells read empty until
        ' then), .NET at the first key, before the cell is validated and its value committed. Once the
        ' row is added (still the current cell) the typed cell is validated again, so that the program's
        ' row rules count it, and its committed change is raised after; the cells the program sets
        ' meanwhile raise theirs at once.
        Private _confirmando As Boolean
        Private _validado As DataGridViewCellValidatingEventArgs
        Protected Overrides Sub OnCellValidating(ByVal e As DataGridViewCellValidatingEventArgs)
            MyBase.OnCellValidating(e)
            _validado = If(Not e.Cancel AndAlso e.RowIndex = NewRowIndex AndAlso IsCurrentCellInEditMode, e, Nothing)
            _confirmando = _validado IsNot Nothing AndAlso IsHandleCreated
        End Sub
        Protected Overrides Function SetCurrentCellAddressCore(ByVal columnIndex As Integer, ByVal rowIndex As Integer, ByVal setAnchorCellAddress As Boolean, ByVal validateCurrentCell As Boolean, ByVal throughMouseClick As Boolean) As Boolean
            Dim validado As DataGridViewCellValidatingEventArgs = _validado
            If validado IsNot Nothing AndAlso Not IsCurrentCellInEditMode Then
                _validado = Nothing
                If validado.RowIndex <> NewRowIndex Then MyBase.OnCellValidating(validado)
                ' The program's row rule may have taken the new row away: there is no row to move on to.
                If rowIndex >= RowCount Then Return False
            End If
            ' Moving from the list's item in edit (an existing row whose cell edit began, OnCellBeginEdit below; or
            ' the list's new item, the last row, to a row above it) to another row: the cell's edit ends and the item
            ' is committed first (Mono does both amid the move, which fails when the item moves to its sorted place),
            ' and the row moved on to is still the one meant, the rows between the item's old and new places having
            ' moved up or down.
            Dim item As DataRowView = If(rowIndex < 0 OrElse Vista() Is Nothing, Nothing, Vista().Cast(Of DataRowView)().FirstOrDefault(Function(v) v.IsNew OrElse v.IsEdit))
            Dim antes As Integer = If(item Is Nothing, rowIndex, CType(Vista(), IList).IndexOf(item))
            If antes <> rowIndex AndAlso (Not item.IsNew OrElse rowIndex < NewRowIndex - 1) Then
                If IsCurrentCellInEditMode AndAlso Not EndEdit() Then Return False
                Confirmar()
                If antes < rowIndex Then rowIndex -= 1
                Dim despues As Integer = CType(Vista(), IList).IndexOf(item)
                If despues >= 0 AndAlso despues <= rowIndex Then rowIndex += 1
            End If
            Return MyBase.SetCurrentCellAddressCore(columnIndex, rowIndex, setAnchorCellAddress, validateCurrentCell, throughMouseClick)
        End Function
        Protected Overrides Sub OnCellValueChanged(ByVal e As DataGridViewCellEventArgs)
            If _confirmando AndAlso e.RowIndex = CurrentCellAddress.Y AndAlso e.ColumnIndex = CurrentCellAddress.X Then
                _confirmando = False
                BeginInvoke(New Action(Sub() MyBase.OnCellValueChanged(e)))
            Else
                MyBase.OnCellValueChanged(e)
            End If
        End Sub
        ' The new row of a grid bound to a table (the catalogues): on entering it Mono adds an item to
        ' the list twice, commits it with a second ItemAdded that leaves a row too many, and on ending an
        ' edit in it moves on to the next new row (or fails, on Tab). As on .NET: entering the new row
        ' adds one new item to the list (committing the one before), the grid's last row while it is
        ' edited, also in a sorted grid; it joins the table, in its sorted place, when the row or the
        ' grid is left, and a new item left untouched is cancelled (Confirmar), no blank row staying. The
        ' user enters it in the focused grid (a click focuses it first, below); Mono enters it on its own
        ' in the grid without focus (the last row deleted after the question, the grid left), adding none
        ' (Mono's item, committed when the grid was left, ended the program). Entered on a
        ' button cell (a catalogue's delete button, whose click Mono raises right after, on the mouse
        ' down) it adds none and stays the current row, which the program's click leaves alone as on
        ' .NET; Mono has meanwhile moved the current cell to the list's last row (the binding position
        ' it set past the list's end). A cell that takes a value adds the row.
        Protected Overrides Sub OnUserAddedRow(ByVal e As DataGridViewRowEventArgs)
            If Tabla() Is Nothing Then
                MyBase.OnUserAddedRow(e)
            ElseIf Not ContainsFocus Then
                ' Mono's own entry: no item.
            ElseIf TypeOf CurrentCell Is DataGridViewButtonCell Then
                CurrentCell = e.Row.Cells(CurrentCellAddress.X)
            Else
                Dim columna As Integer = CurrentCellAddress.X
                Confirmar()
                Vista().AddNew()
                CurrentCell = Rows(NewRowIndex - 1).Cells(columna)
            End If
        End Sub
        ' A click focuses the grid before it moves the current cell, as on .NET; Mono's doesn't once a
        ' message box over the window has closed (a catalogue's delete question): the keys typed then were
        ' lost, and the new row clicked was taken for Mono entering it on its own (above).
        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            Focus()
            MyBase.OnMouseDown(e)
        End Sub
        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            MyBase.OnLeave(e)
            If Tabla() Is Nothing Then Return
            Confirmar()
            For Each r As DataRow In Tabla().Select("", "", DataViewRowState.Added)
                If Not r.ItemArray.All(Function(v) IsDBNull(v)) Then Continue For
                If CurrentRow IsNot Nothing AndAlso CurrentRow.DataBoundItem IsNot Nothing AndAlso CType(CurrentRow.DataBoundItem, DataRowView).Row Is r Then CurrentCell = Nothing
                r.Delete()
            Next
        End Sub
        ' Sorting a bound grid: .NET finds the list's property of the column's DataPropertyName ignoring
        ' case, and a header click sorts by a bound column only; Mono finds it by exact case and sorts by
        ' Nothing where the case differs (Régimen empleados' REG_DESCRIPCION, the table's reg_descripcion),
        ' and sorts the grid's rows by a column the list lacks (its Estatus, REG_ESTATUS), reading the
        ' cells as numbers: both fail. The column takes the property's own name; without one, no sort.
        ' An unbound grid (the invoice panels' products, the payroll receipt's concepts): .NET sorts its
        ' rows by the cells' values (Comparer.Default, equal values keeping their order), the new row
        ' last; Mono parses the shown texts as numbers where the values are (a unit's name for its ID)
        ' and fails. The rows are sorted here by a comparer, after which the column is kept as the sorted
        ' one (a second header click sorts the other way) and the current cell as it was, as on .NET.
        Public Overrides Sub Sort(ByVal dataGridViewColumn As DataGridViewColumn, ByVal direction As ListSortDirection)
            If DataSource Is Nothing Then
                Dim i As Integer = dataGridViewColumn.Index, signo As Integer = If(direction = ListSortDirection.Ascending, 1, -1)
                Dim celda As DataGridViewCell = CurrentCell
                MyBase.Sort(Comparer(Of DataGridViewRow).Create(
                    Function(x, y)
                        If x.IsNewRow OrElse y.IsNewRow Then Return x.IsNewRow.CompareTo(y.IsNewRow)
                        Dim c As Integer = signo * Comparer.Default.Compare(x.Cells(i).Value, y.Cells(i).Value)
                        Return If(c <> 0, c, x.Index - y.Index)
                    End Function))
                Dim campo As Action(Of String, Object) = Sub(nombre, valor) GetType(DataGridView).GetField(nombre, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(Me, valor)
                campo("sortedColumn", dataGridViewColumn)
                campo("sortOrder", If(signo = 1, SortOrder.Ascending, SortOrder.Descending))
                campo("currentCell", celda)
                campo("currentCellAddress", If(celda Is Nothing, New Point(-1, -1), New Point(celda.ColumnIndex, celda.RowIndex)))
                dataGridViewColumn.HeaderCell.SortGlyphDirection = SortOrder
                Return
            End If
            Dim propiedad As PropertyDescriptor = BindingContext(DataSource, DataMember).GetItemProperties().Find(dataGridViewColumn.DataPropertyName, True)
            If propiedad Is Nothing Then Return
            dataGridViewColumn.DataPropertyName = propiedad.Name
            MyBase.Sort(dataGridViewColumn, direction)
        End Sub
        ' Its text cells keep a value given to the new row of a bound grid (DataGridViewTextBoxXCell);
        ' its combo-box cells commit the chosen item's value (DataGridViewComboBoxXCell).
        Protected Overrides Sub OnColumnAdded(ByVal e As DataGridViewColumnEventArgs)
            If e.Column.CellTemplate IsNot Nothing AndAlso e.Column.CellTemplate.GetType() Is GetType(DataGridViewTextBoxCell) Then e.Column.CellTemplate = New DataGridViewTextBoxXCell
            Dim combo As DataGridViewComboBoxCell = TryCast(e.Column.CellTemplate, DataGridViewComboBoxCell)
            If combo IsNot Nothing AndAlso combo.GetType() Is GetType(DataGridViewComboBoxCell) Then
                Dim x As New DataGridViewComboBoxXCell With {.DataSource = combo.DataSource, .DisplayMember = combo.DisplayMember, .ValueMember = combo.ValueMember, .DisplayStyle = combo.DisplayStyle}
                x.Items.AddRange(combo.Items.Cast(Of Object)().ToArray())
                e.Column.CellTemplate = x
            End If
            MyBase.OnColumnAdded(e)
        End Sub
        ' Mono gives a combo-box column's list only to cells made after it is set; .NET to the grid's
        ' rows too (the payroll receipt's first row exists when its Load sets the concepts). As on .NET, a
        ' cell edit in a row of a bound table begins an edit of the row's item, which keeps its place (also
        ' in a sorted grid) until the row or the grid is left (SetCurrentCellAddressCore and OnLeave commit
        ' it); Mono set the table's row at once, which moved it to its sorted place amid the move to the next cell.
        Protected Overrides Sub OnCellBeginEdit(ByVal e As DataGridViewCellCancelEventArgs)
            Lista(e.RowIndex, e.ColumnIndex)
            MyBase.OnCellBeginEdit(e)
            Dim item As DataRowView = If(e.Cancel OrElse e.RowIndex < 0 OrElse e.RowIndex = NewRowIndex OrElse Vista() Is Nothing, Nothing, TryCast(Rows(e.RowIndex).DataBoundItem, DataRowView))
            If item IsNot Nothing AndAlso Not item.IsNew Then item.BeginEdit()
        End Sub
        ' Mono opens a combo-box cell's list on its first item; .NET on the cell's own (its value, or the
        ' text Mono keeps as its value).
        Protected Overrides Sub OnEditingControlShowing(ByVal e As DataGridViewEditingControlShowingEventArgs)
            MyBase.OnEditingControlShowing(e)
            Dim combo As DataGridViewComboBoxCell = Lista(CurrentCellAddress.Y, CurrentCellAddress.X)
            Dim item As Object = If(combo Is Nothing OrElse Not TypeOf e.Control Is ComboBox, Nothing, If(Elemento(combo, combo.ValueMember, combo.Value), Elemento(combo, combo.DisplayMember, combo.Value)))
            If item IsNot Nothing Then CType(e.Control, ComboBox).SelectedValue = Leer(item, combo.ValueMember)
        End Sub
        Protected Overrides Sub OnCellEndEdit(ByVal e As DataGridViewCellEventArgs)
            _confirmando = False
            MyBase.OnCellEndEdit(e)
        End Sub
        ''' <summary>The cell, when it is a combo-box cell with a list of values and texts (its column's, when it has none).</summary>
        Private Function Lista(ByVal fila As Integer, ByVal columna As Integer) As DataGridViewComboBoxCell
            Dim combo As DataGridViewComboBoxCell = If(fila < 0 OrElse columna < 0, Nothing, TryCast(Rows(fila).Cells(columna), DataGridViewComboBoxCell))
            Dim col As DataGridViewComboBoxColumn = If(combo Is Nothing, Nothing, TryCast(Columns(columna), DataGridViewComboBoxColumn))
            If col IsNot Nothing AndAlso combo.DataSource Is Nothing AndAlso col.DataSource IsNot Nothing Then
                combo.DataSource = col.DataSource
                combo.DisplayMember = col.DisplayMember
                combo.ValueMember = col.ValueMember
            End If
            If combo Is Nothing OrElse combo.DataSource Is Nothing OrElse combo.ValueMember = "" OrElse combo.DisplayMember = "" Then Return Nothing
            Return combo
        End Function
        ''' <summary>The item of the cell's list whose member reads as the given value.</summary>
        Friend Shared Function Elemento(ByVal combo As DataGridViewComboBoxCell, ByVal miembro As String, ByVal valor As Object) As Object
            If valor Is Nothing OrElse IsDBNull(valor) Then Return Nothing
            For Each item As Object In ListBindingHelper.GetList(combo.DataSource)
                If Convert.ToString(Leer(item, miembro)) = Convert.ToString(valor) Then Return item
            Next
            Return Nothing
        End Function
        Friend Shared Function Leer(ByVal item As Object, ByVal miembro As String) As Object
            Return TypeDescriptor.GetProperties(item).Find(miembro, True).GetValue(item)
        End Function
        Private Function Vista() As DataView
            If DataSource Is Nothing OrElse BindingContext Is Nothing Then Return Nothing
            Return TryCast(CType(BindingContext(DataSource, DataMember), CurrencyManager).List, DataView)
        End Function
        Private Function Tabla() As DataTable
            Dim datos As DataView = Vista()
            Return If(datos Is Nothing, Nothing, datos.Table)
        End Function
        ''' <summary>Commits the list's items in edit to the table; after the new item's, Mono's view raises ItemAdded once more (a grid row too many), so the grid reads its rows again, the rows hidden before (a catalogue's other companies) staying hidden, as .NET keeps them. A new item with no value is cancelled, as .NET cancels a new row left untouched, its row left first (Mono would move on into the new row).</summary>
        Private Sub Confirmar()
            For Each item As DataRowView In Vista().Cast(Of DataRowView)().Where(Function(v) v.IsNew OrElse v.IsEdit).ToList()
                Dim nuevo As Boolean = item.IsNew
                If nuevo AndAlso item.Row.ItemArray.All(Function(v) IsDBNull(v)) Then
                    If CurrentRow IsNot Nothing AndAlso CurrentRow.DataBoundItem Is item Then CurrentCell = Nothing
                    item.CancelEdit()
                    Continue For
                End If
                item.EndEdit()
                If Not nuevo Then Continue For
                Dim ocultas As List(Of DataRow) = Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.Visible AndAlso r.DataBoundItem IsNot Nothing).Select(Function(r) CType(r.DataBoundItem, DataRowView).Row).ToList()
                CType(BindingContext(DataSource, DataMember), CurrencyManager).Refresh()
                For Each r As DataGridViewRow In Rows
                    If r.DataBoundItem IsNot Nothing AndAlso ocultas.Contains(CType(r.DataBoundItem, DataRowView).Row) Then r.Visible = False
                Next
            Next
        End Sub
        ' Removing a row of a bound grid: .NET removes its item from the bound list (a table's row is
        ' deleted, and the grid drops that row as the list tells it); Mono drops a grid row only, and
        ' the rows then show the list from the top, so the last one goes. The new row is refused by both.
        Protected Overrides Function CreateRowsInstance() As DataGridViewRowCollection
            Return New Renglones(Me)
        End Function
        Private Class Renglones
            Inherits DataGridViewRowCollection
            Public Sub New(ByVal grid As DataGridView)
                MyBase.New(grid)
            End Sub
            Public Overrides Sub RemoveAt(ByVal index As Integer)
                If DataGridView.DataSource Is Nothing OrElse Me(index).IsNewRow Then
                    MyBase.RemoveAt(index)
                Else
                    CType(DataGridView.BindingContext(DataGridView.DataSource, DataGridView.DataMember), CurrencyManager).List.RemoveAt(index)
                End If
            End Sub
        End Class
        ' Mono formats an empty cell as "" where .NET gives its column style's NullValue (e.g. "0"),
        ' which the program's totals read back with CDbl; and a combo-box cell as its value where .NET
        ' gives the DisplayMember text of the item with that value (a unit's name for its ID).
        Protected Overrides Sub OnCellFormatting(ByVal e As DataGridViewCellFormattingEventArgs)
            MyBase.OnCellFormatting(e)
            If e.FormattingApplied OrElse e.ColumnIndex < 0 Then Return
            Dim combo As DataGridViewComboBoxCell = Lista(e.RowIndex, e.ColumnIndex)
            Dim item As Object = If(combo Is Nothing, Nothing, Elemento(combo, combo.ValueMember, e.Value))
            If item IsNot Nothing Then
                e.Value = Leer(item, combo.DisplayMember)
                e.FormattingApplied = True
                Return
            End If
            If Not (e.Value Is Nothing OrElse IsDBNull(e.Value)) Then Return
            Dim nulo As Object = Columns(e.ColumnIndex).DefaultCellStyle.NullValue
            If nulo IsNot Nothing AndAlso Not "".Equals(nulo) Then
                e.Value = nulo
                e.FormattingApplied = True
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Text cell that takes a value given to the new row of a grid bound to a list (the catalogues give
    ''' every visible row the chosen company before saving) and stores none, as .NET stores none there;
    ''' Mono sets it on the row's item, which the new row does not have, and fails.
    ''' </summary>
    Public Class DataGridViewTextBoxXCell
        Inherits DataGridViewTextBoxCell
        Protected Overrides Function SetValue(ByVal rowIndex As Integer, ByVal value As Object) As Boolean
            If DataGridView IsNot Nothing AndAlso DataGridView.DataSource IsNot Nothing AndAlso rowIndex = DataGridView.NewRowIndex Then Return True
            Return MyBase.SetValue(rowIndex, value)
        End Function
    End Class

    ''' <summary>
    ''' Combo-box cell that commits the chosen item's ValueMember value, as .NET does (Mono parses the
    ''' item's text as the value, and fails where the value is a number: a unit's ID), and, in an
    ''' unbound grid, raises no change for a value equal to its own (Mono raises one for any other object).
    ''' </summary>
    Public Class DataGridViewComboBoxXCell
        Inherits DataGridViewComboBoxCell
        Private _valor As Object
        Public Overrides Function ParseFormattedValue(ByVal formattedValue As Object, ByVal cellStyle As DataGridViewCellStyle, ByVal formattedValueTypeConverter As TypeConverter, ByVal valueTypeConverter As TypeConverter) As Object
            Dim item As Object = If(DataSource Is Nothing OrElse ValueMember = "" OrElse DisplayMember = "", Nothing, DataGridViewX.Elemento(Me, DisplayMember, formattedValue))
            If item IsNot Nothing Then Return DataGridViewX.Leer(item, ValueMember)
            Return MyBase.ParseFormattedValue(formattedValue, cellStyle, formattedValueTypeConverter, valueTypeConverter)
        End Function
        Protected Overrides Function SetValue(ByVal rowIndex As Integer, ByVal value As Object) As Boolean
            If DataGridView IsNot Nothing AndAlso DataGridView.DataSource Is Nothing AndAlso Object.Equals(_valor, value) Then Return True
            _valor = value
            Return MyBase.SetValue(rowIndex, value)
        End Function
    End Class

    ''' <summary>Button column whose buttons show the column's Image (and its Text when the cell has no value).</summary>
    Public Class DataGridViewButtonXColumn
        Inherits DataGridViewButtonColumn
        Public Property Image As Image
        Public Property HoverImage As Image
        Public Property ColorTable As eButtonColor
        Public Property ImagePosition As eImagePosition
        Public Property Tooltip As String
        Public Sub New()
            CellTemplate = New DataGridViewButtonXCell
        End Sub
        Public Overrides Function Clone() As Object
            Dim c As DataGridViewButtonXColumn = DirectCast(MyBase.Clone(), DataGridViewButtonXColumn)
            c.Image = Image : c.HoverImage = HoverImage
            Return c
        End Function
    End Class

    Public Class DataGridViewButtonXCell
        Inherits DataGridViewButtonCell
        Protected Overrides Function GetFormattedValue(ByVal value As Object, ByVal rowIndex As Integer, ByRef cellStyle As DataGridViewCellStyle, ByVal valueTypeConverter As TypeConverter, ByVal formattedValueTypeConverter As TypeConverter, ByVal context As DataGridViewDataErrorContexts) As Object
            If (value Is Nothing OrElse IsDBNull(value)) AndAlso OwningColumn IsNot Nothing Then value = DirectCast(OwningColumn, DataGridViewButtonColumn).Text
            Return MyBase.GetFormattedValue(value, rowIndex, cellStyle, valueTypeConverter, formattedValueTypeConverter, context)
        End Function
        Protected Overrides Sub Paint(ByVal graphics As Graphics, ByVal clipBounds As Rectangle, ByVal cellBounds As Rectangle, ByVal rowIndex As Integer, ByVal elementState As DataGridViewElementStates, ByVal value As Object, ByVal formattedValue As Object, ByVal errorText As String, ByVal cellStyle As DataGridViewCellStyle, ByVal advancedBorderStyle As DataGridViewAdvancedBorderStyle, ByVal paintParts As DataGridViewPaintParts)
            MyBase.Paint(graphics, clipBounds, cellBounds, rowIndex, elementState, value, formattedValue, errorText, cellStyle, advancedBorderStyle, paintParts)
            Dim col As DataGridViewButtonXColumn = TryCast(OwningColumn, DataGridViewButtonXColumn)
            If col Is Nothing OrElse col.Image Is Nothing Then Return
            Dim sz As Integer = Math.Min(Math.Min(col.Image.Width, col.Image.Height), Math.Min(cellBounds.Width, cellBounds.Height) - 4)
            If sz <= 0 Then Return
            graphics.DrawImage(col.Image, New Rectangle(cellBounds.X + (cellBounds.Width - sz) \ 2, cellBounds.Y + (cellBounds.Height - sz) \ 2, sz, sz))
        End Sub
    End Class

    Public Class DataGridViewCheckBoxXColumn
        Inherits DataGridViewCheckBoxColumn
        Public Property Checked As Boolean
        Public Property CheckState As CheckState
        Public Property CheckValue As Object
        Public Property CheckBoxStyle As eCheckBoxStyle
        Public Sub New()
            CellTemplate = New DataGridViewCheckBoxXCell
        End Sub
    End Class

    ''' <summary>Check-box cell that shows and draws a tick for a number other than 0 (the queries' 0/1 flags), as .NET does; Mono does not.</summary>
    Public Class DataGridViewCheckBoxXCell
        Inherits DataGridViewCheckBoxCell
        Protected Overrides Function GetFormattedValue(ByVal value As Object, ByVal rowIndex As Integer, ByRef cellStyle As DataGridViewCellStyle, ByVal valueTypeConverter As TypeConverter, ByVal formattedValueTypeConverter As TypeConverter, ByVal context As DataGridViewDataErrorContexts) As Object
            If Numero(value) Then value = Convert.ToBoolean(value)
            Return MyBase.GetFormattedValue(value, rowIndex, cellStyle, valueTypeConverter, formattedValueTypeConverter, context)
        End Function
        ' Mono draws the tick from the cell's value, not its formatted value.
        Protected Overrides Sub Paint(ByVal graphics As Graphics, ByVal clipBounds As Rectangle, ByVal cellBounds As Rectangle, ByVal rowIndex As Integer, ByVal elementState As DataGridViewElementStates, ByVal value As Object, ByVal formattedValue As Object, ByVal errorText As String, ByVal cellStyle As DataGridViewCellStyle, ByVal advancedBorderStyle As DataGridViewAdvancedBorderStyle, ByVal paintParts As DataGridViewPaintParts)
            If Not Numero(value) Then
                MyBase.Paint(graphics, clipBounds, cellBounds, rowIndex, elementState, value, formattedValue, errorText, cellStyle, advancedBorderStyle, paintParts)
                Return
            End If
            MyBase.Paint(graphics, clipBounds, cellBounds, rowIndex, elementState, value, formattedValue, errorText, cellStyle, advancedBorderStyle, paintParts And Not DataGridViewPaintParts.ContentForeground)
            ControlPaint.DrawCheckBox(graphics, cellBounds.X + (cellBounds.Width - 13) \ 2, cellBounds.Y + (cellBounds.Height - 13) \ 2, 13, 13, If(Convert.ToBoolean(value), ButtonState.Checked, ButtonState.Normal) Or ButtonState.Flat)
        End Sub
        Private Shared Function Numero(ByVal value As Object) As Boolean
            Return value IsNot Nothing AndAlso Not IsDBNull(value) AndAlso Not TypeOf value Is Boolean AndAlso Not TypeOf value Is CheckState AndAlso Not TypeOf value Is String
        End Function
    End Class

    Public Class DataGridViewComboBoxExColumn
        Inherits DataGridViewComboBoxColumn
        Public Property DropDownHeight As Integer
        Public Property ImeMode As ImeMode
        Public Property IntegralHeight As Boolean
        Public Property ItemHeight As Integer
        Public Property RightToLeft As RightToLeft
        Public Property DropDownStyle As ComboBoxStyle
    End Class

    Public Class DataGridViewDoubleInputColumn
        Inherits DataGridViewTextBoxColumn
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property Increment As Double
        Public Property InputHorizontalAlignment As DevComponents.Editors.eHorizontalAlignment
        Public Property MinValue As Double
        Public Property MaxValue As Double
        Public Property ShowUpDown As Boolean
        Public Property DisplayFormat As String
            Get
                Return DefaultCellStyle.Format
            End Get
            Set(ByVal value As String)
                DefaultCellStyle.Format = value
            End Set
        End Property
    End Class

    Public Class GroupPanel
        Inherits Panel
        Public ReadOnly Property Style As New ElementStyle
        Public ReadOnly Property StyleMouseDown As New ElementStyle
        Public ReadOnly Property StyleMouseOver As New ElementStyle
        Public Property CanvasColor As Color
        Public Property ColorSchemeStyle As eDotNetBarStyle
        ''' <summary>The group's caption, drawn across its top edge.</summary>
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(ByVal value As String)
                MyBase.Text = value
                Padding = New System.Windows.Forms.Padding(0, If(String.IsNullOrEmpty(value), 0, Font.Height + 4), 0, 0)
                Invalidate()
            End Set
        End Property
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            ControlPaint.DrawBorder(e.Graphics, ClientRectangle, SystemColors.ControlDark, ButtonBorderStyle.Solid)
            If Not String.IsNullOrEmpty(Text) Then
                TextRenderer.DrawText(e.Graphics, BaseItem.PlainText(Text), Font, New Point(4, 2), ForeColor)
            End If
        End Sub
    End Class

    Public Class Line
        Inherits Control
        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        End Sub
        Public Property DashStyle As Drawing2D.DashStyle
        Public Property VerticalLine As Boolean
        Public Property Thickness As Integer = 1
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Using p As New Pen(ForeColor, Thickness) With {.DashStyle = DashStyle}
                If VerticalLine Then
                    e.Graphics.DrawLine(p, Width \ 2, 0, Width \ 2, Height)
                Else
                    e.Graphics.DrawLine(p, 0, Height \ 2, Width, Height \ 2)
                End If
            End Using
        End Sub
    End Class

    Public Class MaskedTextBoxAdv
        Inherits MaskedTextBox
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property Style As eDotNetBarStyle
    End Class

    Public Class RichTextBoxEx
        Inherits RichTextBox
        Public ReadOnly Property BackgroundStyle As New ElementStyle
    End Class

    Public Class ReflectionImage
        Inherits PictureBox
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property ReflectionEnabled As Boolean
    End Class

    Public Class ReflectionLabel
        Inherits Label
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property ReflectionEnabled As Boolean
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            ' Captions carry markup (<b><font ...>); painted as plain text.
            Using br As New SolidBrush(ForeColor)
                e.Graphics.DrawString(BaseItem.PlainText(Text), Font, br, ClientRectangle)
            End Using
        End Sub
    End Class

    Public Class ProgressBarX
        Inherits ProgressBar
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property ColorTable As Object
        Public Property TextVisible As Boolean
        Public Property ChunkColor As Color
        Public Property ChunkColor2 As Color
    End Class

    ''' <summary>Busy/progress indicator; shows its value as text and a bar.</summary>
    Public Class CircularProgress
        Inherits Control
        Private _Value As Integer
        Private _Maximum As Integer = 100
        Private _IsRunning As Boolean
        Private ReadOnly _Timer As New Timer With {.Interval = 100}
        Private _Tick As Integer
        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            DoubleBuffered = True
            AddHandler _Timer.Tick, Sub(s, e)
                                        _Tick = (_Tick + 1) Mod 12
                                        Invalidate()
                                    End Sub
        End Sub
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property ProgressColor As Color = Color.DodgerBlue
        Public Property ProgressTextFormat As String = "{0}%"
        Public Property Style As eDotNetBarStyle
        Public Property ProgressTextColor As Color
        Public Property ProgressBarType As eCircularProgressType
        Public Property ProgressText As String
        Public Property FocusCuesEnabled As Boolean
        Public Property PieBorderDark As Color
        Public Property SpokeBorderDark As Color
        Public Property ProgressTextVisible As Boolean
        Public Property Minimum As Integer
        Public Property Maximum As Integer
            Get
                Return _Maximum
            End Get
            Set(ByVal value As Integer)
                _Maximum = value
                Invalidate()
            End Set
        End Property
        Public Property Value As Integer
            Get
                Return _Value
            End Get
            Set(ByVal value As Integer)
                _Value = value
                Invalidate()
            End Set
        End Property
        Public Property IsRunning As Boolean
            Get
                Return _IsRunning
            End Get
            Set(ByVal value As Boolean)
                _IsRunning = value
                _Timer.Enabled = value
                Invalidate()
            End Set
        End Property
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim r As New Rectangle(2, 2, Math.Max(4, Math.Min(Width, Height) - 4), Math.Max(4, Math.Min(Width, Height) - 4))
            Using p As New Pen(ProgressColor, 4)
                If _IsRunning AndAlso _Value <= 0 Then
                    e.Graphics.DrawArc(p, r, _Tick * 30, 90)
                ElseIf _Maximum > 0 Then
                    e.Graphics.DrawArc(p, r, -90, CSng(360 * Math.Min(1.0, _Value / _Maximum)))
                End If
            End Using
            If ProgressTextVisible Then
                Dim t As String = If(String.IsNullOrEmpty(ProgressText), String.Format(If(ProgressTextFormat, "{0}"), _Value), ProgressText)
                TextRenderer.DrawText(e.Graphics, t, Font, r, If(ProgressTextColor.IsEmpty, ForeColor, ProgressTextColor), TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            End If
        End Sub
    End Class

    ''' <summary>Navigator bar over a BindingSource; shows its items.</summary>
    Public Class BindingNavigatorEx
        Inherits ItemHostControl
        Implements ISupportInitialize
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
        Public Sub New()
        End Sub
        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub
        Public Property CountLabel As LabelItem
        Public Property CountLabelFormat As String
        Public Property DockSide As eDockSide
        Public Property BindingSource As BindingSource
        Public Property Stretch As Boolean
    End Class

    ''' <summary>Panel that opens at OpenBounds (IsOpen = True) or slides out of sight (IsOpen = False).</summary>
    Public Class SlidePanel
        Inherits UserControl
        Private _IsOpen As Boolean = True
        Private _OpenBounds As Rectangle
        Public Property SlideSide As eSlideSide
        Public Property SlideOutButtonVisible As Boolean
        Public Property SlideOutActiveButtonSize As Size
        Public Property SlideOutButtonSize As Size
        Public Property SlideOutButtonStyle As ElementStyle
        Public Property AnimationTime As Integer
        Public Property IsOpen As Boolean
            Get
                Return _IsOpen
            End Get
            Set(ByVal value As Boolean)
                If value = _IsOpen Then Return
                _IsOpen = value
                If value Then
                    If Not _OpenBounds.IsEmpty Then Bounds = _OpenBounds
                    Visible = True
                    BringToFront()
                Else
                    _OpenBounds = Bounds
                    Visible = False
                End If
            End Set
        End Property
        Public Property OpenBounds As Rectangle
            Get
                Return If(_IsOpen, Bounds, _OpenBounds)
            End Get
            Set(ByVal value As Rectangle)
                _OpenBounds = value
                If _IsOpen Then Bounds = value
            End Set
        End Property
    End Class

    Public Class PageSliderPage
        Inherits Panel
    End Class

    ''' <summary>Shows one of its pages at a time.</summary>
    Public Class PageSlider
        Inherits Control
        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        End Sub
        Private _Index As Integer = -1
        Public Event SelectedPageChanged As EventHandler
        Public Property AnimationTime As Integer
        Public Property IndicatorVisible As Boolean
        Public Property NextPageVisibleMargin As Integer
        Public Property ScrollBarVisibility As eScrollBarVisibility
        Private Function Pages() As List(Of PageSliderPage)
            Dim l As New List(Of PageSliderPage)
            For Each c As Control In Controls
                If TypeOf c Is PageSliderPage Then l.Add(DirectCast(c, PageSliderPage))
            Next
            Return l
        End Function
        Public ReadOnly Property PageCount As Integer
            Get
                Return Pages().Count
            End Get
        End Property
        Public Property SelectedPageIndex As Integer
            Get
                Return _Index
            End Get
            Set(ByVal value As Integer)
                Dim p As List(Of PageSliderPage) = Pages()
                If value < 0 OrElse value >= p.Count Then Return
                Dim changed As Boolean = value <> _Index
                _Index = value
                ShowPage()
                If changed Then RaiseEvent SelectedPageChanged(Me, EventArgs.Empty)
            End Set
        End Property
        Public Property SelectedPage As PageSliderPage
            Get
                Dim p As List(Of PageSliderPage) = Pages()
                If _Index < 0 OrElse _Index >= p.Count Then Return Nothing
                Return p(_Index)
            End Get
            Set(ByVal value As PageSliderPage)
                SelectedPageIndex = Pages().IndexOf(value)
            End Set
        End Property
        Private Sub ShowPage()
            Dim p As List(Of PageSliderPage) = Pages()
            For i As Integer = 0 To p.Count - 1
                p(i).Dock = DockStyle.Fill
                p(i).Visible = i = _Index
            Next
        End Sub
        Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            If TypeOf e.Control Is PageSliderPage AndAlso _Index < 0 Then _Index = 0
            ShowPage()
        End Sub
    End Class
End Namespace
