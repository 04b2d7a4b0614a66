' Handles the results and status side of the database import control: it picks the source Access
' file, colours the path box and shows the import log. Rows added to the log grid are numbered,
' selected and scrolled into view as they arrive. reinicializarControles and detenerControles
' switch the progress indicators on and off. mostrarResultados copies the log into a DataTable and
' passes it, with the connection strings, timings and per-table original/imported counts, to a
' modal results window.
Imports System.IO

Namespace MetroBill
Partial Public Class ImportacionBDControl
    Inherits System.Windows.Forms.UserControl

    '----------------------------------------------------------------------------------------------------------------
    'Definición de variables generales

    'Definición de variables generales
    '----------------------------------------------------------------------------------------------------------------

    '----------------------------------------------------------------------------------------------------------------
    'Variables para los colores de las casillas (TEXTBOX)

    Private Sub mostrarResultados()
        ' Builds a detached copy of the log grid so the results window gets plain data rather than
        ' the grid itself.
        Dim datos As New DataTable

        ' Each column is added under its display caption and then renamed to a short key, so
        ' column 0 is "no", 1 "proceso", 2 "estatus" and 3 "fecha".
        datos.Columns.Add("No.").ColumnName = "no"
        datos.Columns.Add("Proceso").ColumnName = "proceso"
        datos.Columns.Add("Estatus").ColumnName = "estatus"
        datos.Columns.Add("Fecha - Hora").ColumnName = "fecha"

        ' An empty log produces a table with columns and no rows, and the window is still shown.
        For x As Integer = 0 To log.Rows.Count - 1
            datos.Rows.Add()
            ' Numbering here is zero-based, so the first log row shows 0.
            datos.Rows(x)(0) = x.ToString

            ' Grid cells with no value are skipped, which leaves that DataTable field as DBNull
            ' rather than an empty string.
            If Not IsNothing(log.Item("proceso", x).Value) Then datos.Rows(x)(1) = log.Item("proceso", x).Value.ToString

            If Not IsNothing(log.Item("estatus", x).Value) Then datos.Rows(x)(2) = log.Item("estatus", x).Value.ToString

            If Not IsNothing(log.Item("fecha", x).Value) Then datos.Rows(x)(3) = log.Item("fecha", x).Value.ToString
        Next

        Dim visorResultados As New frmImportacionResultados

        ' The counts are passed as original/imported pairs in a fixed order, one pair per table,
        ' and that order must match the parameter list of
        ' frmImportacionResultados.mostrarResultados.
        visorResultados.mostrarResultados(datos, NuevaRuta, RutaAnterior, tiempo_inicio.ToString, tiempo_final.ToString, tiempo_total.ToString, _
                                          _totalOriginal_TIPOPROD, _totalImportados_TIPOPROD, _
                                          _totalOriginal_REGIMENES, _totalImportados_REGIMENES, _
                                          _totalOriginal_OF_EMPRESA, _totalImportados_OF_EMPRESA, _
                                          _totalOriginal_OF_SMTP, _totalImportados_OF_SMTP, _
                                          _totalOriginal_OF_SERIE, _totalImportados_OF_SERIE, _
                                          _totalOriginal_OF_REGIMEN_EMPRESA, _totalImportados_OF_REGIMEN_EMPRESA, _
                                          _totalOriginal_OF_TIPOCOMPROBANTE, _totalImportados_OF_TIPOCOMPROBANTE, _
                                          _totalOriginal_OF_TIPOUSUARIO, _totalImportados_OF_TIPOUSUARIO, _
                                          _totalOriginal_OF_USUARIO, _totalImportados_OF_USUARIO, _
                                          _totalOriginal_PRODUCTOS, _totalImportados_PRODUCTOS, _
                                          _totalOriginal_CLIENTES, _totalImportados_CLIENTES, _
                                          _totalOriginal_OF_FOLIO, _totalImportados_OF_FOLIO)
        ' ShowDialog blocks until the window closes, so the form is disposed only after the user
        ' has finished with it.
        visorResultados.ShowDialog()
        visorResultados.Dispose()
    End Sub

    ''' <summary>
    ''' Prepares the UI for an import run: it empties the log, hides every per-table label and shows
    ''' the operation labels and picture box. detenerControles undoes the indicator part.
    ''' </summary>
    Private Sub reinicializarControles()
        log.Rows.Clear()
        LabelXTipoProductos.Visible = False
        LabelXRegimenes.Visible = False
        LabelXEmpresas.Visible = False
        LabelXSMTP.Visible = False
        LabelXSeries.Visible = False
        LabelXRegimenesEmpresa.Visible = False
        LabelXTipoUsuarios.Visible = False
        LabelXUsuarios.Visible = False
        LabelX12Productos.Visible = False
        LabelX15Clientes.Visible = False
        LabelX16Folios.Visible = False
        LabelX12Operacion.Visible = True
        LabelX13OperacionTotal.Visible = True
        PictureBox1.Visible = True
    End Sub

    Private Sub detenerControles()
        PictureBox1.Visible = False
        LabelX12Operacion.Visible = False
        LabelX13OperacionTotal.Visible = False
        ' Both progress bars go back to 0 so the next run starts from empty.
        ProgressBarX1.Value = 0
        ProgressBarX2.Value = 0
    End Sub

    Private Sub log_RowsAdded(ByVal sender As Object, ByVal e As DataGridViewRowsAddedEventArgs) Handles log.RowsAdded
        ' Writes the current row count into the second cell of the newest row; after the third row
        ' is added, that cell holds 3.
        log.Rows(log.Rows.Count - 1).Cells(1).Value = log.Rows.Count
        log.Rows(log.Rows.Count - 1).Selected = True
        log.FirstDisplayedScrollingRowIndex = log.Rows.Count - 1
        log.Update()

        ' DoEvents lets the grid repaint and scroll while the import is still running on the UI
        ' thread.
        Application.DoEvents()
    End Sub

    Private Sub ImportacionBDControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub


    Private Sub btnAbrirBaseDatos_Click(sender As Object, e As EventArgs) Handles btnAbrirBaseDatos.Click
        Dim dialog As New OpenFileDialog
        Dim BD As clsConectorBD.clsConectorBD ' Conexion a Base de datos para verificar la contraseña de la misma

        dialog.Title = "Buscar Base de datos *.mdb"
        dialog.DefaultExt = ".mdb"
        dialog.Filter = "Microsoft Access Database (*.mdb)|*.mdb"
        dialog.FilterIndex = 1
        dialog.FileName = ""
        dialog.InitialDirectory = My.Application.Info.DirectoryPath()

        If (dialog.ShowDialog() = DialogResult.OK) Then


            'Probar la conexion para visualizar que contraseña funciona para la conexion
            RutaAnterior = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dialog.FileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>;"

            BD = New clsConectorBD.clsConectorBD(RutaAnterior, My.Settings.TipoConexion)
            BD.consultar_tabla("Select * from OF_EMPRESA")

            If BD.mensaje_de_error = "" Then
                txtBaseDatos.BackColor = colorValido

                RutaAnterior = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dialog.FileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>;"
                txtBaseDatos.Text = dialog.FileName

                ' _baseEcco records which password opened the file: False for the primary and True
                ' when the alternate string is used.
                _baseEcco = False
            Else
                ' When the test query fails, the alternate password string is stored without a
                ' second test, and the box is still marked valid.
                txtBaseDatos.BackColor = colorValido

                RutaAnterior = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dialog.FileName & ";Jet OLEDB:Database Password=<DB_PASSWORD_ALT>;"
                txtBaseDatos.Text = dialog.FileName

                _baseEcco = True
            End If

        End If

        GC.Collect()
    End Sub

    Public Sub IndicadorColores()
        ' The path is trimmed before the existence check, so surrounding spaces do not make a
        ' present file look missing.
        If IO.File.Exists(Trim(txtBaseDatos.Text)) Then
            txtBaseDatos.BackColor = colorValido
        Else
            txtBaseDatos.BackColor = colorInvalido
        End If
    End Sub

    ''' <summary>
    ''' Each tick recolours the path box from file existence, replacing whatever colour the
    ''' open-file handler set.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        IndicadorColores()
    End Sub

    Private Sub botonVerResultados_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles botonVerResultados.Click
        mostrarResultados()
    End Sub

    Private Sub ImportControl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
End Class
End Namespace
