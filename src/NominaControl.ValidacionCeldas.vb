' Checks edits to the perceptions, deductions and other-payments grids of the payroll control
' before they are committed. A typed key, or a description picked from the combo column, is looked
' up in the catalog DataTable bound to that grid's combo column, and the matching key and code are
' copied into the sibling cells of the same row. The shared _estaLlenando flag is raised around
' those writes, and the handler does nothing while the flag is set. _IncapacidadesDeduc blocks
' incapacity entries on one side: a value of 2 rejects perception code 014, and a value of 1
' rejects deduction code 006. Rejected or unmatched input cancels the edit and shows a five-second
' orange toast.
Imports TimbradoRV
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports System.Data
Imports RVCFDI.F4
Imports RV_Factura_Electronica.FuncionesGlobales
Imports RV_Factura_Electronica.Nomina
Imports GeneraPDF
Imports System.Math
Imports System.Data.OleDb

Partial Public Class NominaControl
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' One handler serves all three grids. It branches first on the grid's Name and then on the
    ''' column being left, so only the key column and the concept combo column of each grid are
    ''' checked. Edits to any other column pass through untouched.
    ''' </summary>
    Private Sub dgvFactura_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles dgvPercepciones.CellValidating, dgvDeducciones.CellValidating, dgvOtrosPagos.CellValidating
        ' The whole handler is skipped while _estaLlenando is True. Cell values written with the
        ' flag raised, here or by other code of the control, are therefore never checked against
        ' the catalogs.
        If Not _estaLlenando Then
            Dim dgv As New DataGridViewX
            dgv = CType(sender, DataGridViewX)
            ' These strings must equal the designer names of the grids. If a grid is renamed, no
            ' Case matches and its edits are accepted without any lookup.
            Select Case dgv.Name
                Case "dgvPercepciones"
                    Select Case e.ColumnIndex
                        ' The Case value is computed on each event from the column's current
                        ' Index. A missing column makes the lookup Nothing and raises an error
                        ' before any check runs.
                        Case CType(dgv.Columns("clavePercepcion"), DataGridViewTextBoxColumn).Index
                            ' EditedFormattedValue is read because the typed text is not yet
                            ' committed to Value during CellValidating. An empty cell is accepted
                            ' with no lookup and leaves the sibling cells as they were.
                            If dgv.CurrentCell.EditedFormattedValue.ToString <> "" Then
                                Try
                                    ' The catalog is the DataSource of the conceptoPercepcion
                                    ' combo column. Single quotes are doubled so the text stays
                                    ' inside the filter literal: O'Neil becomes rep_clave =
                                    ' 'O''Neil'. When several rows match, only pRow(0) is used.
                                    Dim pRow As DataRow() = DirectCast(Me.conceptoPercepcion.DataSource, DataTable).Select("rep_clave = '" & dgv.CurrentCell.EditedFormattedValue.ToString.Replace("'", "''") & "'")
                                    If pRow.Count > 0 Then
                                        ' Code 014 is the incapacity perception. It is refused
                                        ' while _IncapacidadesDeduc is 2, and the key stays in the
                                        ' cell with the edit cancelled. Because VB's And does not
                                        ' short-circuit, both sides are evaluated every time.
                                        If pRow(0).Item("rep_codigo").ToString = "014" And _IncapacidadesDeduc = 2 Then
                                            e.Cancel = True
                                            ToastNotification.Show(Me, "Incapacidades agregadas." & vbCrLf & "Ya existen incapacidades con deducciones.",
                                                       My.Resources.advertencia32, 5 * 1000,
                                                        eToastGlowColor.Orange, eToastPosition.BottomCenter)
                                        Else

                                            ' The flag is raised before the combo and code cells
                                            ' are written, so any validation those writes trigger
                                            ' returns at once. It is lowered afterwards so the
                                            ' user's next edit is checked again.
                                            _estaLlenando = True
                                            ' The combo cell is given the rep_clave, not the
                                            ' description. The combo column therefore holds the
                                            ' key as its value, and the code column receives
                                            ' rep_codigo.
                                            dgv.Item("conceptoPercepcion", e.RowIndex).Value = pRow(0).Item("rep_clave").ToString
                                            dgv.Item("codigoPercepcion", e.RowIndex).Value = pRow(0).Item("rep_codigo").ToString
                                            _estaLlenando = False
                                            e.Cancel = False
                                        End If

                                    Else
                                        ' A key with no catalog row keeps the user in the cell
                                        ' until a valid key is typed or the cell is emptied.
                                        e.Cancel = True
                                        ToastNotification.Show(Me, "Clave no encontrada." & vbCrLf & "No existe una percepción con esta clave.",
                                                       My.Resources.advertencia32, 5 * 1000,
                                                        eToastGlowColor.Orange, eToastPosition.BottomCenter)
                                    End If
                                Catch
                                    ' Any exception counts as an invalid key, with the edit
                                    ' cancelled and a toast shown. This covers a DataSource that
                                    ' is not a DataTable and a filter that cannot be parsed.
                                    e.Cancel = True
                                    ToastNotification.Show(Me, "Clave no encontrada." & vbCrLf & "Por favor introduzca una clave válida en el concepto de la percepción.",
                                                   My.Resources.advertencia32, 5 * 1000,
                                                    eToastGlowColor.Orange, eToastPosition.BottomCenter)
                                End Try

                            End If
                        ' In the combo column the edited value is the text shown to the user, so
                        ' the lookup matches rep_descripcion rather than the key.
                        Case CType(dgv.Columns("conceptoPercepcion"), DataGridViewComboBoxColumn).Index
                            If dgv.CurrentCell.EditedFormattedValue.ToString <> "" Then
                                Try
                                    ' The description must equal the whole text. Letter case
                                    ' follows the DataTable's CaseSensitive setting, which is
                                    ' False unless changed.
                                    Dim pRow As DataRow() = DirectCast(Me.conceptoPercepcion.DataSource, DataTable).Select("rep_descripcion = '" & dgv.CurrentCell.EditedFormattedValue.ToString.Replace("'", "''") & "'")
                                    If pRow.Count > 0 Then
                                        ' The incapacity rule is applied the same way as in the
                                        ' key column, so choosing code 014 by description is
                                        ' refused under the same condition.
                                        If pRow(0).Item("rep_codigo").ToString = "014" And _IncapacidadesDeduc = 2 Then
                                            e.Cancel = True
                                            ToastNotification.Show(Me, "Incapacidades agregadas." & vbCrLf & "Ya existen incapacidades con deducciones.",
                                                           My.Resources.advertencia32, 5 * 1000,
                                                            eToastGlowColor.Orange, eToastPosition.BottomCenter)
                                        Else

                                            ' Both the key cell and the combo cell being edited
                                            ' are set to rep_clave, which keeps the two columns
                                            ' pointing at the same catalog row.
                                            _estaLlenando = True
                                            dgv.Item("clavePercepcion", e.RowIndex).Value = pRow(0).Item("rep_clave").ToString
                                            dgv.Item("conceptoPercepcion", e.RowIndex).Value = pRow(0).Item("rep_clave").ToString
                                            ' Here the flag is lowered before codigoPercepcion is
                                            ' written, unlike the key-column path. The code write
                                            ' therefore happens with _estaLlenando False.
                                            _estaLlenando = False
                                            dgv.Item("codigoPercepcion", e.RowIndex).Value = pRow(0).Item("rep_codigo").ToString
                                            e.Cancel = False
                                        End If

                                    Else
                                        e.Cancel = True
                                        ToastNotification.Show(Me, "Concepto no encontrado." & vbCrLf & "No existe una percepción con está descripción.",
                                                       My.Resources.advertencia32, 5 * 1000,
                                                        eToastGlowColor.Orange, eToastPosition.BottomCenter)
                                    End If
                                Catch
                                    e.Cancel = True
                                    ToastNotification.Show(Me, "Clave no encontrada." & vbCrLf & "Por favor introduzca una clave válida en el concepto de la percepción.",
                                                   My.Resources.advertencia32, 5 * 1000,
                                                    eToastGlowColor.Orange, eToastPosition.BottomCenter)
                                End Try
                            End If
                    End Select
                ' The other-payments grid has no incapacity rule, and both of its lookups use the
                ' otp_ fields of the conceptoOtrosPagos column's DataSource.
                Case "dgvOtrosPagos"
                    Select Case e.ColumnIndex
                        Case CType(dgv.Columns("claveOtrosPagos"), DataGridViewTextBoxColumn).Index
                            If dgv.CurrentCell.EditedFormattedValue.ToString <> "" Then
                                Try
                                    ' The key column is matched against otp_codigo, so for other
                                    ' payments the key typed by the user is the code itself. The
                                    ' same value fills the combo and code cells.
                                    Dim pRow As DataRow() = DirectCast(Me.conceptoOtrosPagos.DataSource, DataTable).Select("otp_codigo = '" & dgv.CurrentCell.EditedFormattedValue.ToString.Replace("'", "''") & "'")
                                    If pRow.Count > 0 Then
                                        _estaLlenando = True
                                        dgv.Item("conceptoOtrosPagos", e.RowIndex).Value = pRow(0).Item("otp_codigo").ToString
                                        dgv.Item("codigoOtrosPagos", e.RowIndex).Value = pRow(0).Item("otp_codigo").ToString
                                        ' Code 002 shows the caused-subsidy label and text box.
                                        ' This handler only ever makes them visible and never
                                        ' hides them, so they stay shown even if the row later
                                        ' gets another code.
                                        If pRow(0).Item("otp_codigo").ToString = "002" Then
                                            lblSubsidioCausado.Visible = True
                                            txtSubsidioCausado.Visible = True
                                        End If
                                        ' The flag is lowered only after the code cell and the
                                        ' subsidy controls are updated. The description path below
                                        ' lowers it before writing the code.
                                        _estaLlenando = False
                                        e.Cancel = False
                                    Else
                                        e.Cancel = True
                                        ToastNotification.Show(Me, "Clave no encontrada." & vbCrLf & "No existe una percepción con esta clave.",
                                                       My.Resources.advertencia32, 5 * 1000,
                                                        eToastGlowColor.Orange, eToastPosition.BottomCenter)
                                    End If
                                Catch
                                    e.Cancel = True
                                    ToastNotification.Show(Me, "Clave no encontrada." & vbCrLf & "Por favor introduzca una clave válida en el concepto de la percepción.",
                                                   My.Resources.advertencia32, 5 * 1000,
                                                    eToastGlowColor.Orange, eToastPosition.BottomCenter)
                                End Try
                            End If
                        ' A description picked in the combo is turned back into otp_codigo for all
                        ' three cells: key, combo and code.
                        Case CType(dgv.Columns("conceptoOtrosPagos"), DataGridViewComboBoxColumn).Index
                            If dgv.CurrentCell.EditedFormattedValue.ToString <> "" Then
                                Try
                                    ' Quotes are escaped here too, so a description containing an
                                    ' apostrophe still forms a valid filter.
                                    Dim pRow As DataRow() = DirectCast(Me.conceptoOtrosPagos.DataSource, DataTable).Select("otp_descripcion = '" & dgv.CurrentCell.EditedFormattedValue.ToString.Replace("'", "''") & "'")
                                    If pRow.Count > 0 Then
                                        _estaLlenando = True
                                        dgv.Item("claveOtrosPagos", e.RowIndex).Value = pRow(0).Item("otp_codigo").ToString
                                        dgv.Item("conceptoOtrosPagos", e.RowIndex).Value = pRow(0).Item("otp_codigo").ToString
                                        _estaLlenando = False
                                        ' The code cell is written after the flag is cleared, as
                                        ' in the perception description path.
                                        dgv.Item("codigoOtrosPagos", e.RowIndex).Value = pRow(0).Item("otp_codigo").ToString
                                        ' The subsidy controls are revealed for code 002 whether
                                        ' it was reached by key or by description.
                                        If pRow(0).Item("otp_codigo").ToString = "002" Then
                                            lblSubsidioCausado.Visible = True
                                            txtSubsidioCausado.Visible = True
                                        End If
                                        e.Cancel = False
                                    Else
                                        e.Cancel = True
                                        ToastNotification.Show(Me, "Concepto no encontrado." & vbCrLf & "No existe una percepción con está descripción.",
                                                       My.Resources.advertencia32, 5 * 1000,
                                                        eToastGlowColor.Orange, eToastPosition.BottomCenter)
                                    End If
                                Catch
                                    e.Cancel = True
                                    ToastNotification.Show(Me, "Clave no encontrada." & vbCrLf & "Por favor introduzca una clave válida en el concepto de la percepción.",
                                                   My.Resources.advertencia32, 5 * 1000,
                                                    eToastGlowColor.Orange, eToastPosition.BottomCenter)
                                End Try
                            End If
                    End Select
                ' Deductions use the red_ fields of the conceptoDeduccion column's DataSource and
                ' apply the reverse incapacity rule to the one in perceptions.
                Case "dgvDeducciones"
                    Select Case e.ColumnIndex
                        Case CType(dgv.Columns("claveDeduccion"), DataGridViewTextBoxColumn).Index
                            If dgv.CurrentCell.EditedFormattedValue.ToString <> "" Then
                                Try
                                    ' Quotes are escaped and the typed key is matched against
                                    ' red_clave, using only the first matching row.
                                    Dim pRow As DataRow() = DirectCast(Me.conceptoDeduccion.DataSource, DataTable).Select("red_clave = '" & dgv.CurrentCell.EditedFormattedValue.ToString.Replace("'", "''") & "'")
                                    If pRow.Count > 0 Then
                                        ' Code 006 is the incapacity deduction. It is refused
                                        ' while _IncapacidadesDeduc is 1, so incapacities can't be
                                        ' entered as deductions once the value marks them as
                                        ' perceptions.
                                        If pRow(0).Item("red_codigo").ToString = "006" And _IncapacidadesDeduc = 1 Then
                                            e.Cancel = True
                                            ToastNotification.Show(Me, "Incapacidades agregadas." & vbCrLf & "Ya existen incapacidades con percepciones.",
                                                   My.Resources.advertencia32, 5 * 1000,
                                                    eToastGlowColor.Orange, eToastPosition.BottomCenter)
                                        Else

                                            ' The combo cell receives red_clave and the code cell
                                            ' red_codigo, with the flag raised so these writes are
                                            ' not validated.
                                            _estaLlenando = True
                                            dgv.Item("conceptoDeduccion", e.RowIndex).Value = pRow(0).Item("red_clave").ToString
                                            dgv.Item("codigoDeduccion", e.RowIndex).Value = pRow(0).Item("red_codigo").ToString
                                            _estaLlenando = False
                                            e.Cancel = False
                                        End If

                                    Else
                                        e.Cancel = True
                                        ToastNotification.Show(Me, "Clave no encontrada." & vbCrLf & "No existe una deducción con esta clave.",
                                                       My.Resources.advertencia32, 5 * 1000,
                                                        eToastGlowColor.Orange, eToastPosition.BottomCenter)
                                    End If
                                Catch ex As Exception
                                    ' Any failure in the lookup is handled as an invalid deduction
                                    ' key: the edit is cancelled and the user is asked for a valid
                                    ' key.
                                    e.Cancel = True
                                    ToastNotification.Show(Me, "Clave no encontrada." & vbCrLf & "Por favor introduzca una clave válida en el concepto de la deducción.",
                                                   My.Resources.advertencia32, 5 * 1000,
                                                    eToastGlowColor.Orange, eToastPosition.BottomCenter)
                                End Try
                            End If
                        ' The deduction combo column is matched by red_descripcion and then mapped
                        ' back to red_clave for the key and combo cells.
                        Case CType(dgv.Columns("conceptoDeduccion"), DataGridViewComboBoxColumn).Index
                            If dgv.CurrentCell.EditedFormattedValue.ToString <> "" Then
                                Try
                                    Dim pRow As DataRow() = DirectCast(Me.conceptoDeduccion.DataSource, DataTable).Select("red_descripcion = '" & dgv.CurrentCell.EditedFormattedValue.ToString.Replace("'", "''") & "'")
                                    If pRow.Count > 0 Then
                                        ' The 006 rule is repeated here so it can't be bypassed by
                                        ' choosing the concept by description instead of typing
                                        ' its key.
                                        If pRow(0).Item("red_codigo").ToString = "006" And _IncapacidadesDeduc = 1 Then
                                            e.Cancel = True
                                            ToastNotification.Show(Me, "Incapacidades agregadas." & vbCrLf & "Ya existen incapacidades con percepciones.",
                                                   My.Resources.advertencia32, 5 * 1000,
                                                    eToastGlowColor.Orange, eToastPosition.BottomCenter)
                                        Else

                                            _estaLlenando = True
                                            dgv.Item("claveDeduccion", e.RowIndex).Value = pRow(0).Item("red_clave").ToString
                                            dgv.Item("conceptoDeduccion", e.RowIndex).Value = pRow(0).Item("red_clave").ToString
                                            ' The flag is lowered before codigoDeduccion is
                                            ' written, matching the perception and other-payments
                                            ' description paths.
                                            _estaLlenando = False
                                            dgv.Item("codigoDeduccion", e.RowIndex).Value = pRow(0).Item("red_codigo").ToString
                                            e.Cancel = False
                                        End If

                                    Else
                                        ' An unmatched description cancels the edit, but the toast
                                        ' shown is the one for an unknown key.
                                        e.Cancel = True
                                        ToastNotification.Show(Me, "Clave no encontrada." & vbCrLf & "No existe una deducción con esta clave.",
                                                       My.Resources.advertencia32, 5 * 1000,
                                                        eToastGlowColor.Orange, eToastPosition.BottomCenter)
                                    End If
                                Catch ex As Exception
                                    e.Cancel = True
                                    ToastNotification.Show(Me, "Clave no encontrada." & vbCrLf & "Por favor introduzca una clave válida en el concepto de la deducción.",
                                                   My.Resources.advertencia32, 5 * 1000,
                                                    eToastGlowColor.Orange, eToastPosition.BottomCenter)
                                End Try
                            End If
                    End Select
                Case "dgvHorasExtra"

                Case "dgvIncapacidades"

            End Select
        End If
    End Sub

End Class
