' Collects a ticket amount and a grid of code/amount rows in a dialog, shows a running currency
' total of the grid amounts, and on acceptance builds a pipe-delimited string exposed through
' _cadenaOriginal. The grid and ticket-box handlers refresh dblimporteTotal and dblimporteBoleto
' as the user edits. btnAceptar_Click calls obtenerRenglon to gather the rows into strrenglon and
' set bndlisto. Only when bndlisto is True does it call obtenerCadena, set DialogResult.OK and
' close. strCadenaOriginal stays Nothing until obtenerCadena runs, so callers read it after an OK
' result.
Imports RVCFDI
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar

Public Class frmAerolineas
    Private dblimporteTotal As Double
    Private strCadenaOriginal As String
    ''' <summary>
    ''' Returns the string assembled by obtenerCadena, for example "1.0|150.50|A1|20|B2|5" for a
    ''' ticket of 150.5 and rows (A1, 20) and (B2, 5) in a culture that uses a period as decimal
    ''' separator.
    ''' </summary>
    Public ReadOnly Property _cadenaOriginal() As String
        Get
            Return strCadenaOriginal
        End Get
    End Property

    ''' <summary>
    ''' Lets digits, control keys such as Backspace, and punctuation through, and swallows every
    ''' other key. Punctuation admits the decimal separator and other marks alike; the Leave handler
    ''' then parses whatever text remains.
    ''' </summary>
    Private Sub txtImporteBoleto_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporteBoleto.KeyPress
        If Char.IsDigit(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsPunctuation(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
        End If

    End Sub

    Private Sub dgvaerolineas_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvAerolineas.CellValidating
        With Me.dgvAerolineas.Rows(e.RowIndex)
            Select Case e.ColumnIndex

                Case .Cells!importe.ColumnIndex
                    ' Cancelling keeps the user in an importe cell while its text fails
                    ' Validaciones, so committed amounts are numeric text.
                    e.Cancel = Not Validaciones(e.FormattedValue.ToString())
            End Select
        End With
    End Sub

    Private Sub dgvaerolineas_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles dgvAerolineas.RowsRemoved

        ' A RowCount of 1 or less is treated as an empty grid, so the total is reset to 0 without
        ' summing.
        If dgvAerolineas.RowCount > 1 Then

            Dim dblimportecantidades As Double = CDbl(0)
            For index As Integer = 0 To dgvAerolineas.RowCount - 1
                With dgvAerolineas.Rows(index)
                    If Not .IsNewRow Then
                        ' Sums each committed row's Value and skips the new-row placeholder.
                        dblimportecantidades += CDbl(.Cells!importe.Value)
                    End If
                End With
            Next
            dblimporteTotal = dblimportecantidades

            ' "{0:c}" formats the total as currency in the current culture.
            Me.lbxImporte.Text = String.Format("{0:c}", dblimporteTotal)

        Else
            dblimporteTotal = 0
            Me.lbxImporte.Text = String.Format("{0:c}", dblimporteTotal)
        End If
    End Sub

    Private Sub dgvaerolineas_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAerolineas.CellClick
        If e.RowIndex >= 0 Then
            With Me.dgvAerolineas.Rows(e.RowIndex)
                Select Case e.ColumnIndex
                    Case .Cells!eliminar.ColumnIndex

                        ' EliminarRows checks the row count again, refuses the new-row placeholder
                        ' and asks for confirmation. A removal fires RowsRemoved, which refreshes
                        ' the total.
                        If Me.dgvAerolineas.RowCount > 1 Then
                            EliminarRows()
                        End If
                End Select
            End With
        End If
    End Sub

    Private Sub dgvaerolineas_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAerolineas.CellEnter

        ' Recomputes the total every time a cell gains focus, summing the displayed FormattedValue
        ' of each non-placeholder row.
        Dim dblimportecantidades As Double = CDbl(0)
        For index As Integer = 0 To dgvAerolineas.RowCount - 1
            With dgvAerolineas.Rows(index)
                If Not .IsNewRow Then
                    dblimportecantidades += CDbl(.Cells!importe.FormattedValue)
                End If
            End With
        Next
        dblimporteTotal = dblimportecantidades

        Me.lbxImporte.Text = String.Format("{0:c}", dblimporteTotal)

    End Sub

    Private Sub dgvAerolineas_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvAerolineas.DataError

    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Dim answer As DialogResult = MessageBoxes.Show("¿Desea Salir de esta opción?", "Mensaje del Sistema", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If answer = DialogResult.Yes Then
            Me.Close()
        Else
            ' Resetting DialogResult to None keeps a modal form open when the user answers No.
            Me.DialogResult = DialogResult.None
        End If


    End Sub

    Private dblimporteBoleto As Double
    Private Sub txtimporteboleto_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtImporteBoleto.Leave

        If Me.txtImporteBoleto.Text <> "" Then
            ' NumberStyles.Any with the current culture lets the currency text written back below
            ' parse again on a later Leave. A failed parse leaves dblimporteBoleto at 0. For
            ' example, 1234.5 becomes $1,234.50 in an en-US culture.
            Double.TryParse(Me.txtImporteBoleto.Text, Globalization.NumberStyles.Any, Globalization.CultureInfo.CurrentCulture, dblimporteBoleto)
        Else
            dblimporteBoleto = 0
        End If

        If Me.txtImporteBoleto.Text <> "" Then
            Double.TryParse(Me.txtImporteBoleto.Text, Globalization.NumberStyles.Any, Globalization.CultureInfo.CurrentCulture, dblimporteBoleto)
        Else
            dblimporteBoleto = 0
        End If
        Me.lbxImporteboleto.Text = String.Format("{0:c}", dblimporteBoleto)
        Me.txtImporteBoleto.Text = String.Format("{0:c}", dblimporteBoleto)

    End Sub

    Dim strcodigos As String
    Dim strrenglon As String
    Private bndlisto As Boolean = False
    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        ' obtenerRenglon must run first because it sets bndlisto and strrenglon, which the check
        ' and obtenerCadena depend on.
        obtenerRenglon()
        If bndlisto = True Then
            obtenerCadena()
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            MessageBoxes.Show("Faltan Parametros necesarios", "Error", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Me.DialogResult = System.Windows.Forms.DialogResult.None
        End If


    End Sub

    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
    End Sub

    '***** al cargar
    Private Sub frmAerolineas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me.dgvAerolineas
            .AllowUserToResizeRows = False
            .AllowUserToResizeColumns = False
        End With
        btnAceptar.Pulse()
        strrenglon = ""
    End Sub
    Sub EliminarRows()
        If Me.dgvAerolineas.RowCount > 1 Then
            ' The clicked cell's row is the current row. The grid does not allow removing its
            ' uncommitted new row.
            If Not Me.dgvAerolineas.CurrentRow.IsNewRow Then
                Dim answer As DialogResult = MessageBoxes.Show("Desea eliminar este concepto", "Confirmar acción", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                If answer = Windows.Forms.DialogResult.Yes Then
                    Me.dgvAerolineas.Rows.RemoveAt(Me.dgvAerolineas.CurrentRow.Index)

                End If
            End If
        End If
    End Sub

    Private Sub obtenerRenglon()
        strrenglon = ""
        If Me.dgvAerolineas.Rows.Count > 1 Then
            ' Walks every row but the last one, which is taken to be the new-row placeholder,
            ' appending "|codigo|importe" for each row. Rows (A1, 20) and (B2, 5) give
            ' "|A1|20|B2|5". A row with either cell Nothing stops the loop with bndlisto False. An
            ' empty codigo also shows an error and stops the loop.
            For index As Integer = 0 To Me.dgvAerolineas.Rows.Count - 2
                If Me.dgvAerolineas.Rows(index).Cells("codigo").Value IsNot Nothing AndAlso Me.dgvAerolineas.Rows(index).Cells("importe").Value IsNot Nothing Then
                    If Me.dgvAerolineas.Rows(index).Cells("codigo").Value.ToString() <> "" Then
                        strrenglon = strrenglon + "|" + Me.dgvAerolineas.Rows(index).Cells("codigo").Value.ToString + "|" + Me.dgvAerolineas.Rows(index).Cells("importe").Value.ToString
                        bndlisto = True
                    Else
                        MessageBoxes.Show("Error codigo no puede estar Vacio", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        bndlisto = False
                        Exit For
                    End If
                Else
                    bndlisto = False
                    Exit For
                End If
            Next
        Else
            ' A grid holding only the placeholder is accepted with an empty strrenglon.
            bndlisto = True
        End If

    End Sub
    Private Sub obtenerCadena()
        ' Prefixes the constant "1.0" and the ticket amount with two decimals, so 150.5 yields
        ' "1.0|150.50" followed by the row text.
        strCadenaOriginal = "1.0" + "|" + Me.dblimporteBoleto.ToString("0.00") + strrenglon

    End Sub
    Private Function Validaciones(ByVal tecla As String) As Boolean
        ' IsNumeric accepts text convertible to a number, so "12.5" passes while "" and "abc"
        ' fail.
        If IsNumeric(tecla) Then
            Return True
        End If

        Return False
    End Function

End Class
