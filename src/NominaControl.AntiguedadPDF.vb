' Handles editing and display events for the payroll control's grids, computes a seniority
' duration string from two dates, opens the resource-origin and separation dialogs, and exports a
' PDF from an XML document through the Timbrado web service. The three grid handlers repeat one
' pattern: after an amount cell is edited, its content is rewritten as currency text. The
' seniority handler reads the period end date and the employment-start text box, and writes a
' duration string of the form P…Y…M…D or P…W into lblAntiguedad. PDF export reports failure by
' returning False and leaving the message in clsConfiguracion._MensajeError.
Imports TimbradoRV
Imports System.IO
Imports System.Xml.XPath
Imports GeneraPDF

Partial Public Class NominaControl
    Inherits System.Windows.Forms.UserControl

    Enum Funciones
        Percepciones
        Deducciones
        Incapacidades
        Horas_Extras
    End Enum

#Region "Eventos"
    ''' <summary>
    ''' Amount cells are normalized to currency text with My.Settings.NumDecimales decimals, and any
    ''' input that fails the number check is replaced with a formatted zero. Other columns and the
    ''' new-row placeholder are left untouched.
    ''' </summary>
    Private Sub dgvDeducciones_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDeducciones.CellEndEdit
        If Not dgvDeducciones.Rows(e.RowIndex).IsNewRow Then 'Si no es el renglon nuevo
            If e.ColumnIndex = dgvDeducciones.Columns("importeDed").Index Then 'Si la columna es la de Importe
                If valida_formato_numero(Me.dgvDeducciones.Rows(e.RowIndex).Cells(e.ColumnIndex).FormattedValue.ToString, False, False, False, 0) = True Then  'Se cumple la condicion si es un numero
                    Me.dgvDeducciones.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = FormatCurrency(CDbl(Me.dgvDeducciones.Rows(e.RowIndex).Cells(e.ColumnIndex).Value), My.Settings.NumDecimales)
                Else
                    Me.dgvDeducciones.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = FormatCurrency(0, My.Settings.NumDecimales)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Follows the same normalization as the deductions grid, applied to the incapacity discount
    ''' column.
    ''' </summary>
    Private Sub dgvIncapacidades_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvIncapacidades.CellEndEdit
        If Not dgvIncapacidades.Rows(e.RowIndex).IsNewRow Then 'Si no es el renglon nuevo
            If e.ColumnIndex = dgvIncapacidades.Columns("descuentoIncapacidad").Index Then 'Si la columna es la de Importe
                If valida_formato_numero(Me.dgvIncapacidades.Rows(e.RowIndex).Cells(e.ColumnIndex).FormattedValue.ToString, False, False, False, 0) = True Then  'Se cumple la condicion si es un numero
                    Me.dgvIncapacidades.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = FormatCurrency(CDbl(Me.dgvIncapacidades.Rows(e.RowIndex).Cells(e.ColumnIndex).Value), My.Settings.NumDecimales)
                Else
                    Me.dgvIncapacidades.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = FormatCurrency(0, My.Settings.NumDecimales)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Follows the same normalization as the deductions grid, applied to the overtime amount
    ''' column.
    ''' </summary>
    Private Sub dgvHorasExtra_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvHorasExtra.CellEndEdit
        If Not dgvHorasExtra.Rows(e.RowIndex).IsNewRow Then 'Si no es el renglon nuevo
            If e.ColumnIndex = dgvHorasExtra.Columns("importeHoras").Index Then 'Si la columna es la de Importe
                If valida_formato_numero(Me.dgvHorasExtra.Rows(e.RowIndex).Cells(e.ColumnIndex).FormattedValue.ToString, False, False, False, 0) = True Then  'Se cumple la condicion si es un numero
                    Me.dgvHorasExtra.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = FormatCurrency(CDbl(Me.dgvHorasExtra.Rows(e.RowIndex).Cells(e.ColumnIndex).Value), My.Settings.NumDecimales)
                Else
                    Me.dgvHorasExtra.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = FormatCurrency(0, My.Settings.NumDecimales)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Index 0 clears the label, index 1 produces years, months and days, and any higher index
    ''' produces whole weeks. If the start date text does not parse, the label keeps its previous
    ''' text.
    ''' </summary>
    Private Sub cbxAntiguedad_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxAntiguedad.SelectedIndexChanged
        If Me.cbxAntiguedad.SelectedIndex > 0 Then

            Dim fechaInicial As Date
            Dim fechaFinal As Date
            Dim anos As Integer
            Dim meses As Integer
            Dim dias As Integer

            fechaFinal = Me.dtpFechaFin.Value.Date
            fechaFinal = fechaFinal.AddDays(1) 'Se suma un dia a la fecha para que sea inclusiva

            If fechaFinal.Year < 1900 Then
                Exit Sub
            End If

            If Date.TryParse(Me.txtFechaRelacionLaboral.Text, fechaInicial) Then

                ' Example: start 2020-11-20 and end 2021-02-09, so fechaFinal is 2021-02-10. anos
                ' starts at 1, but 2021-11-20 is past the end, so it drops to 0. meses is -9 + 12
                ' = 3, but 2021-02-20 is past the end, so it drops to 2. The remaining span from
                ' 2021-01-20 to 2021-02-10 gives 21 days, and the label reads "P2M21D".
                If Me.cbxAntiguedad.SelectedIndex = 1 Then 'Años, meses y dias
                    anos = fechaFinal.Year - fechaInicial.Year
                    If fechaInicial.AddYears(anos) > fechaFinal Then
                        anos -= 1
                    End If
                    fechaInicial = fechaInicial.AddYears(anos)

                    meses = fechaFinal.Month - fechaInicial.Month
                    If (meses < 0) Then
                        meses += 12
                    End If

                    If fechaInicial.AddMonths(meses) > fechaFinal Then
                        meses -= 1
                    End If

                    fechaInicial = fechaInicial.AddMonths(meses)
                    Dim resta As TimeSpan = fechaFinal - fechaInicial

                    dias = resta.Days

                    ' Zero years and zero months are omitted, but days are always written, so a
                    ' same-month span still yields something like "P0D".
                    Me.lblAntiguedad.Text = "P"
                    If anos > 0 Then
                        lblAntiguedad.Text += anos.ToString + "Y"
                    End If

                    If meses > 0 Then
                        lblAntiguedad.Text += meses.ToString + "M"
                    End If

                    lblAntiguedad.Text += dias.ToString + "D"
                Else
                    'Se convertiran los dias a semanas
                    Dim resta As TimeSpan = fechaFinal - fechaInicial

                    dias = resta.Days

                    ' Only completed weeks are counted: 6 days gives 0 weeks, 9 days gives 1 and
                    ' 10 days gives 1.
                    Dim semanas As Integer = dias \ 7

                    Me.lblAntiguedad.Text = "P" + semanas.ToString + "W"

                End If

            End If

        Else
            Me.lblAntiguedad.Text = ""
        End If
    End Sub
#End Region

#Region "Métodos Origenes de Recursos"
    Private Sub btnOrigenRecurso_Click(sender As Object, e As EventArgs) Handles btnOrigenRecurso.Click
        ' CDbl throws if lblTotal does not hold numeric text. When the total is positive, it is
        ' copied into the dialog's own label before the dialog opens modally.
        If CDbl(Me.lblTotal.Text) > 0 Then
            _OrigenRecurso.lblTotal.Text = Me.lblTotal.Text
            _OrigenRecurso.ShowDialog()
        Else
            Exit Sub
        End If
    End Sub
#End Region

#Region "Creacion del PDF"
    Private Function exportarPDFSW(claseEmpresa As clsEmpresas, estatus As Boolean, strXML As String, rutaPDF As String) As Boolean
        Dim sw As New Timbrado.Service1

        Dim resupdf As New Timbrado.StructPDF

        Dim by() As Byte = Nothing

        ' If the logo file does not exist, by stays Nothing and is passed to the service that way.
        If System.IO.File.Exists(claseEmpresa.archivologo) Then
            by = System.IO.File.ReadAllBytes(claseEmpresa.archivologo)
        End If

        ' The XML is encoded as UTF-8 bytes and then as Base64 before it is sent. The flag passed
        ' is the inverse of estatus.
        resupdf = sw.GeneraPdfCfdi(by, claseEmpresa.telefono, claseEmpresa.correo, Not estatus, 13, "", False, Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(strXML)))
        ' An Estado of 0 is treated as success, and the returned bytes are written to rutaPDF,
        ' replacing any existing file there. A write exception or a non-zero Estado both store a
        ' message in clsConfiguracion._MensajeError and return False.
        If resupdf.Estado = 0 Then
            Try
                File.WriteAllBytes(rutaPDF, resupdf.Archivo)
                Return True
            Catch ex As Exception
                clsConfiguracion._MensajeError = ex.Message
                Return False
            End Try
        Else
            clsConfiguracion._MensajeError = resupdf.Descripcion
            Return False
        End If
    End Function
#End Region

#Region "Deshabilitado"
    Private Sub MostrarPago(sender As Object, e As EventArgs) Handles btnPago.Click

    End Sub
#End Region

#Region "Eliminado"
    ''' <summary>
    ''' Opens the separation form as a modal dialog and makes no other changes here.
    ''' </summary>
    Private Sub btnSeparacion_Click(sender As Object, e As EventArgs) Handles btnSeparacion.Click
        _frmSeparacion.ShowDialog()
    End Sub
#End Region

End Class
