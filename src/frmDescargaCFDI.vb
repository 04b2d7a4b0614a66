' A Windows Forms screen that collects an RFC, a key and a download folder, then asks a
' DescargaMasivaXML object to retrieve XML files for a date range within one calendar month. The
' log grid is bound to that object's TablaLog. A timer polls its ProcesoTerminado flag and stops
' itself once the flag is true. Cell formatting turns each log row's numeric event ID into one of
' five status icons.
Imports DevComponents.DotNetBar

Public Class frmDescargaCFDI

    ''' <summary>
    ''' Replaced with a fresh instance on every accepted download, so the timer and grid always
    ''' refer to the latest run.
    ''' </summary>
    Private objDescargaXML As New DescargaMasivaXML.DescargaMasivaXML

    ''' <summary>
    ''' Loaded once here so every cell-formatting call reuses the same Image objects.
    ''' </summary>
    Private ReadOnly imgRecibido As Image = My.Resources.Aceptar
    Private ReadOnly imgValidando As Image = My.Resources.Advertencia
    Private ReadOnly imgCancelado As Image = My.Resources.Cancelar
    Private ReadOnly imgBuscando As Image = My.Resources.time1
    Private ReadOnly imgDescargado As Image = My.Resources.download

    ''' <summary>
    ''' Valida los controles
    ''' </summary>
    Private Function esValido() As Boolean

        ' Checks run in order and stop at the first empty field, so at most one message appears
        ' per attempt.
        If txtRFC.Text = "" Then
            MessageBoxEx.Show("El RFC no puede estar vacio", "Faltan datos", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        If txtClaveSIEC.Text = "" Then
            MessageBoxEx.Show("La clave no puede estar vacia", "Faltan datos", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        If txtRutaDescarga.Text = "" Then
            MessageBoxEx.Show("Debe seleccionar una ruta de descarga", "Faltan datos", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        Return True

    End Function

    Private Sub btnDescargar_Click(sender As System.Object, e As System.EventArgs) Handles btnDescargar.Click
        Dim IDs As DataTable

        If Not esValido() Then Return

        ' Only month and year are compared. For example, 1 March to 31 March passes, while 31
        ' March to 1 April shows the error below.
        If dtpInicial.Value.Month = dtpFinal.Value.Month AndAlso dtpInicial.Value.Year = dtpFinal.Value.Year Then
            objDescargaXML = New DescargaMasivaXML.DescargaMasivaXML

            ' A one-column UUID table with a single empty row is passed to RecuperarXML as its ID
            ' list.
            IDs = New DataTable
            IDs.Columns.Add("UUID")
            IDs.Rows.Add()

            Application.DoEvents()

            ' Bound before RecuperarXML runs, so the grid shows the new object's log table rather
            ' than the previous one.
            dgvLog.DataSource = objDescargaXML.TablaLog

            objDescargaXML.RecuperarXML(txtRFC.Text, txtClaveSIEC.Text, True, dtpInicial.Value, dtpFinal.Value, IDs, txtRutaDescarga.Text, True)

            ' Enabled only after RecuperarXML returns; the timer does nothing but watch for
            ' completion.
            tmrEstatus.Enabled = True
        Else
            MessageBoxEx.Show("Solo puede descargar XML del mismo mes", "Intervalo no válido", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If


    End Sub

    Private Sub btnSalir_Click(sender As System.Object, e As System.EventArgs) Handles btnSalir.Click
        Me.Dispose()

        GC.Collect()

    End Sub

    Private Sub tmrEstatus_Tick(sender As System.Object, e As System.EventArgs) Handles tmrEstatus.Tick
        ' Once ProcesoTerminado is true the timer turns itself off and no further action follows.
        If objDescargaXML.ProcesoTerminado Then
            tmrEstatus.Enabled = False
        End If
    End Sub

    Private Sub btnRutaDescarga_Click(sender As System.Object, e As System.EventArgs) Handles btnRutaDescarga.Click
        Dim FolderBrowser As New FolderBrowserDialog

        ' The path changes only on OK; cancelling keeps the previous text.
        If FolderBrowser.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Me.txtRutaDescarga.Text = FolderBrowser.SelectedPath
        End If

        FolderBrowser.Dispose()

        GC.Collect()

    End Sub

    Private Sub dgvLog_CellFormatting(sender As System.Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvLog.CellFormatting
        ' Only cells in the colImagen column are formatted, and their value comes from the same
        ' row's colID.
        If e.ColumnIndex = dgvLog.Rows(e.RowIndex).Cells("colImagen").ColumnIndex Then

            ' An ID that matches none of the five EventoXML cases leaves the cell value unchanged.
            Select Case CInt(dgvLog.Rows(e.RowIndex).Cells("colID").Value)
                Case EventoXML.Recibido
                    e.Value = imgRecibido
                Case EventoXML.Validando
                    e.Value = imgValidando
                Case EventoXML.Cancelado
                    e.Value = imgCancelado
                Case EventoXML.Buscando
                    e.Value = imgBuscando
                Case EventoXML.Descargado
                    e.Value = imgDescargado
            End Select

        End If
    End Sub

End Class
