' Copies three catalog tables from an older database into a newer one: product types, receipt
' types (written as classifications) and fiscal regimes. Each method opens a source connector on
' RutaAnterior and a target connector on NuevaRuta, both with the connection type from settings,
' and loads whole tables into DataTables. For each source row it looks up the ID in the loaded
' target table, then builds an UPDATE or an INSERT by string concatenation. Progress goes to
' ProgressBarX1, LabelX12Operacion and the log grid, whose cell 0 holds the icon, 2 the text, 3 a
' 0/1 error flag and 4 a timestamp. The _totalOriginal_* and _totalImportados_* counters are only
' assigned or incremented here.
Imports clsConectorBD
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Namespace MetroBill
Partial Public Class ImportacionBDControl
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Imports TIPOPROD into cat_tipoproductos, matching IdTipo against tpp_ID; a row that fails is
    ''' logged and skipped, so one bad record never stops the loop.
    ''' </summary>
    Public Sub importarTipoProducto()

        Dim con, conNueva As clsConectorBD.clsConectorBD
        con = New clsConectorBD.clsConectorBD(Me.RutaAnterior, DirectCast(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))
        conNueva = New clsConectorBD.clsConectorBD(Me.NuevaRuta, DirectCast(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))

        Dim dtBaseAnterior As DataTable
        Dim dtBaseNueva As DataTable

        ' Both tables are read once before the loop, so the existence check uses this snapshot; a
        ' duplicate IdTipo in the source takes the INSERT path both times, because rows inserted
        ' during the run are not in dtBaseNueva.
        dtBaseAnterior = con.consultar_tabla("SELECT * FROM TIPOPROD")
        dtBaseNueva = conNueva.consultar_tabla("SELECT * FROM cat_tipoproductos")
        _totalOriginal_TIPOPROD = dtBaseAnterior.Rows.Count

        ' One more than the row count: with 5 source rows the maximum is 6, and the last
        ' successful row shows "Operación 5 de 6"; ProgressBarX1.Value is not reset here, so it
        ' continues from whatever it held.
        Dim t As Integer = dtBaseAnterior.Rows.Count + 1
        ProgressBarX1.Maximum = t
        ' Header row for the step. The timestamp is the date text followed by
        ' hours:minutes:seconds:milliseconds, for example "... 14:07:09:045".
        log.Rows.Add()
        log.Rows(log.Rows.Count - 1).Cells(2).Value = "Importando Tipos de productos"
        log.Rows(log.Rows.Count - 1).Cells(0).Value = listaImagenes.Images(0)
        log.Rows(log.Rows.Count - 1).Cells(3).Value = 0
        log.Rows(log.Rows.Count - 1).Cells(4).Value = DateTime.Now.Date & " " & DateTime.Now.Hour.ToString("00") & ":" & DateTime.Now.Minute.ToString("00") & ":" & DateTime.Now.Second.ToString("00") & ":" & DateTime.Now.Millisecond.ToString("000")
        For i = 0 To dtBaseAnterior.Rows.Count - 1
            ' The row is added before the Try so that the success path and the Catch both fill in
            ' the same last row of the grid.
            log.Rows.Add()            'Creando fila nueva
            Try
                Dim exite As Boolean = False
                ' Linear scan compared as strings, so each source row costs one pass over the
                ' target table; an ID of 7 matches a tpp_ID of 7.
                For j = 0 To dtBaseNueva.Rows.Count - 1
                    If dtBaseAnterior.Rows(i).Item("IdTipo").ToString() = dtBaseNueva.Rows(j).Item("tpp_ID").ToString() Then
                        exite = True
                        Exit For
                    End If
                Next

                If exite Then
                    Dim cadena As String = "UPDATE cat_tipoproductos SET "
                    ' Single quotes are doubled so text such as O'Neil becomes O''Neil inside the
                    ' SQL literal; a DBNull description becomes an empty string.
                    cadena &= "tpp_descripcion = '" & dtBaseAnterior.Rows(i).Item("Descripcion").ToString().Replace("'", "''") & "', "
                    If Not IsDBNull(dtBaseAnterior.Rows(i).Item("tasaIVA")) Then
                        ' The rate goes into the SQL through Convert.ToString with the invariant
                        ' culture, so the decimal separator is always a period whatever the
                        ' current culture.
                        cadena &= "tpp_tasaiva = " & Convert.ToString(dtBaseAnterior.Rows(i).Item("tasaIVA"), System.Globalization.CultureInfo.InvariantCulture) & ", "
                    Else
                        ' A null source rate is written as 0 rather than NULL, in both the UPDATE
                        ' and the INSERT.
                        cadena &= "tpp_tasaiva = 0, "
                    End If
                    If Not IsDBNull(dtBaseAnterior.Rows(i).Item("tasaIEPS")) Then
                        cadena &= "tpp_tasaieps = " & Convert.ToString(dtBaseAnterior.Rows(i).Item("tasaIEPS"), System.Globalization.CultureInfo.InvariantCulture) & ", "
                    Else
                        cadena &= "tpp_tasaieps = 0, "
                    End If
                    ' The retained IVA rate is set to 0 on both paths, so an update overwrites any
                    ' existing value in that column.
                    cadena &= "tpp_tasaivaret = 0 "
                    ' The ID is concatenated without quotes, so it must be numeric for the
                    ' statement to be valid.
                    cadena &= "WHERE tpp_ID = " & dtBaseAnterior.Rows(i).Item("IdTipo").ToString() & ";"

                    ' An error reported only through mensaje_de_error shows a message box and
                    ' the record is then sent to the Catch, so it is logged as an error and not
                    ' counted as imported.
                    conNueva.ejecuta_sentencia(cadena)
                    If conNueva.mensaje_de_error <> "" Then
                        MessageBoxes.Show(conNueva.mensaje_de_error)
                    End If
                Else
                    ' No column list, so the values must follow the table's column order: ID,
                    ' description, IVA rate, IEPS rate, retained IVA rate.
                    Dim query As String = "INSERT INTO cat_tipoproductos VALUES("
                    query &= dtBaseAnterior.Rows(i).Item("IdTipo").ToString() & ", "
                    query &= "'" & dtBaseAnterior.Rows(i).Item("Descripcion").ToString().Replace("'", "''") & "', "
                    If Not IsDBNull(dtBaseAnterior.Rows(i).Item("tasaIVA")) Then
                        query &= Convert.ToString(dtBaseAnterior.Rows(i).Item("tasaIVA"), System.Globalization.CultureInfo.InvariantCulture) & ", "
                    Else
                        query &= "0, "
                    End If
                    If Not IsDBNull(dtBaseAnterior.Rows(i).Item("tasaIEPS")) Then
                        query &= Convert.ToString(dtBaseAnterior.Rows(i).Item("tasaIEPS"), System.Globalization.CultureInfo.InvariantCulture) & ", "
                    Else
                        query &= "0, "
                    End If

                    query &= "0);"
                    conNueva.ejecuta_sentencia(query)
                    If conNueva.mensaje_de_error <> "" Then
                        MessageBoxes.Show(conNueva.mensaje_de_error)
                    End If
                End If
                ' Shared check after both branches. It turns a connector error into an exception
                ' so the Catch logs the row instead of counting it.
                If conNueva.mensaje_de_error <> "" Then Throw New Exception(conNueva.mensaje_de_error)

                LabelX12Operacion.Text = "Operación " & (i + 1) & " de " & t.ToString
                ProgressBarX1.Value += 1
                log.Rows(log.Rows.Count - 1).Cells(2).Value = "Importando Tipo de producto: " & dtBaseAnterior.Rows(i).Item("Descripcion").ToString()
                log.Rows(log.Rows.Count - 1).Cells(0).Value = listaImagenes.Images(0)
                log.Rows(log.Rows.Count - 1).Cells(3).Value = 0
                log.Rows(log.Rows.Count - 1).Cells(4).Value = DateTime.Now.Date & " " & DateTime.Now.Hour.ToString("00") & ":" & DateTime.Now.Minute.ToString("00") & ":" & DateTime.Now.Second.ToString("00") & ":" & DateTime.Now.Millisecond.ToString("000")
                ' Counts only rows that reached this point; 10 source rows with 2 failures leave
                ' the original total at 10 and the imported total at 8.
                _totalImportados_TIPOPROD += 1
            Catch ex As Exception
                'En caso de que surgiera un error mandamos los mensajes y continuamos con el siguiente registro
                log.Rows(log.Rows.Count - 1).Cells(2).Value = "Error al importar el Tipo de producto: " & dtBaseAnterior.Rows(i).Item("Descripcion").ToString() & ". " & conNueva.mensaje_de_error
                ' Image 1 and flag 1 mark the row as an error. The text ends with
                ' mensaje_de_error, which is empty when the exception came from elsewhere, such as
                ' a conversion.
                log.Rows(log.Rows.Count - 1).Cells(0).Value = listaImagenes.Images(1)
                log.Rows(log.Rows.Count - 1).Cells(3).Value = 1
                log.Rows(log.Rows.Count - 1).Cells(4).Value = DateTime.Now.Date & " " & DateTime.Now.Hour.ToString("00") & ":" & DateTime.Now.Minute.ToString("00") & ":" & DateTime.Now.Second.ToString("00") & ":" & DateTime.Now.Millisecond.ToString("000")
                Continue For
            End Try
        Next
    End Sub
    ''' <summary>
    ''' Imports OF_TIPOCOMPROBANTE into cat_clasificacion. Existence is checked against clas_ID, and
    ''' the receipt type column is resolved by description through cat_tipocomprobante.
    ''' </summary>
    Public Sub importarTipoComprobante()

        Dim con, conNueva As clsConectorBD.clsConectorBD
        con = New clsConectorBD.clsConectorBD(Me.RutaAnterior, DirectCast(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))
        conNueva = New clsConectorBD.clsConectorBD(Me.NuevaRuta, DirectCast(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))

        Dim dtBaseAnterior, dtTipoComp, dtClas As DataTable
        dtBaseAnterior = con.consultar_tabla("SELECT * FROM OF_TIPOCOMPROBANTE")
        ' Used only to translate the source's tipoDeComprobante text into a type ID in the UPDATE
        ' and the INSERT.
        dtTipoComp = conNueva.consultar_tabla("SELECT * FROM cat_tipocomprobante")
        dtClas = conNueva.consultar_tabla("SELECT * FROM cat_clasificacion")
        _totalOriginal_OF_TIPOCOMPROBANTE = dtBaseAnterior.Rows.Count

        Dim t As Integer = dtBaseAnterior.Rows.Count + 1
        ProgressBarX1.Maximum = t
        log.Rows.Add()
        log.Rows(log.Rows.Count - 1).Cells(2).Value = "Importando Tipos de comprobantes"
        log.Rows(log.Rows.Count - 1).Cells(0).Value = listaImagenes.Images(0)
        log.Rows(log.Rows.Count - 1).Cells(3).Value = 0
        log.Rows(log.Rows.Count - 1).Cells(4).Value = DateTime.Now.Date & " " & DateTime.Now.Hour.ToString("00") & ":" & DateTime.Now.Minute.ToString("00") & ":" & DateTime.Now.Second.ToString("00") & ":" & DateTime.Now.Millisecond.ToString("000")
        For i = 0 To dtBaseAnterior.Rows.Count - 1
            log.Rows.Add()            'Creando fila nueva
            Try
                Dim existe As Boolean = False
                For j = 0 To dtClas.Rows.Count - 1
                    ' The source idTipoComprobante is compared with clas_ID, not with a
                    ' cat_tipocomprobante ID.
                    If dtBaseAnterior.Rows(i).Item("idTipoComprobante").ToString() = dtClas.Rows(j).Item("clas_ID").ToString() Then
                        existe = True
                        Exit For
                    End If
                Next
                If existe Then
                    'Actualización
                    'Actualiza la clasificación
                    Dim cadena As String = "UPDATE cat_clasificacion SET "
                    cadena &= "clas_descripcion = '" & dtBaseAnterior.Rows(i).Item("descripcionComprobante").ToString().Replace("'", "''") & "', "
                    ' DataTable.Select also uses single-quoted literals, so quotes are doubled
                    ' here too. It takes the first match's first column as the ID. If no
                    ' description matches, indexing (0) throws, and the row is logged as an error
                    ' with an empty connector message.
                    cadena &= "clas_tipocomprobanteID = " & dtTipoComp.Select("tpc_descripcion='" & dtBaseAnterior.Rows(i).Item("tipoDeComprobante").ToString().Replace("'", "''") & "'")(0).ItemArray(0).ToString() & ", "
                    cadena &= "clas_mensaje = '" & dtBaseAnterior.Rows(i).Item("Mensaje").ToString().Replace("'", "''") & "', "
                    ' The template is cleared on update and inserted empty, so any existing
                    ' clas_plantilla value is replaced.
                    cadena &= "clas_plantilla = '' "
                    cadena &= "WHERE clas_ID = " & dtBaseAnterior.Rows(i).Item("idTipoComprobante").ToString() & ";"

                    conNueva.ejecuta_sentencia(cadena)
                    If conNueva.mensaje_de_error <> "" Then
                        MessageBoxes.Show(conNueva.mensaje_de_error)
                    End If
                Else
                    'Inserción
                    Dim query As String = "INSERT INTO cat_clasificacion VALUES ("
                    ' Positional INSERT: ID, description, type ID from the lookup, message, empty
                    ' template.
                    query &= dtBaseAnterior.Rows(i).Item("idTipoComprobante").ToString() & ", "
                    query &= "'" & dtBaseAnterior.Rows(i).Item("descripcionComprobante").ToString().Replace("'", "''") & "', "
                    query &= dtTipoComp.Select("tpc_descripcion='" & dtBaseAnterior.Rows(i).Item("tipoDeComprobante").ToString().Replace("'", "''") & "'")(0).ItemArray(0).ToString() & ", "
                    query &= "'" & dtBaseAnterior.Rows(i).Item("Mensaje").ToString().Replace("'", "''") & "', "
                    query &= "''); "
                    conNueva.ejecuta_sentencia(query)
                    If conNueva.mensaje_de_error <> "" Then
                        MessageBoxes.Show(conNueva.mensaje_de_error)
                    End If
                End If
                ' Raises the connector's error message so the Catch logs it and the counter is not
                ' incremented.
                If conNueva.mensaje_de_error <> "" Then Throw New Exception(conNueva.mensaje_de_error)
                LabelX12Operacion.Text = "Operación " & (i + 1) & " de " & t.ToString
                ProgressBarX1.Value += 1
                log.Rows(log.Rows.Count - 1).Cells(2).Value = "Importando Tipo de comprobante: " & dtBaseAnterior.Rows(i).Item("descripcionComprobante").ToString()
                log.Rows(log.Rows.Count - 1).Cells(0).Value = listaImagenes.Images(0)
                log.Rows(log.Rows.Count - 1).Cells(3).Value = 0
                log.Rows(log.Rows.Count - 1).Cells(4).Value = DateTime.Now.Date & " " & DateTime.Now.Hour.ToString("00") & ":" & DateTime.Now.Minute.ToString("00") & ":" & DateTime.Now.Second.ToString("00") & ":" & DateTime.Now.Millisecond.ToString("000")
                ' Incremented only on success, so the difference from
                ' _totalOriginal_OF_TIPOCOMPROBANTE is the number of rows that failed.
                _totalImportados_OF_TIPOCOMPROBANTE += 1
            Catch ex As Exception
                'En caso de que surgiera un error mandamos los mensajes y continuamos con el siguiente registro
                log.Rows(log.Rows.Count - 1).Cells(2).Value = "Error al importar el tipo de comprobante: " & dtBaseAnterior.Rows(i).Item("descripcionComprobante").ToString() & ". " & conNueva.mensaje_de_error
                ' Error rows use image 1 and flag 1, the same marking the other two imports use.
                log.Rows(log.Rows.Count - 1).Cells(0).Value = listaImagenes.Images(1)
                log.Rows(log.Rows.Count - 1).Cells(3).Value = 1
                log.Rows(log.Rows.Count - 1).Cells(4).Value = DateTime.Now.Date & " " & DateTime.Now.Hour.ToString("00") & ":" & DateTime.Now.Minute.ToString("00") & ":" & DateTime.Now.Second.ToString("00") & ":" & DateTime.Now.Millisecond.ToString("000")
                Continue For
            End Try
        Next
    End Sub
    ''' <summary>
    ''' Imports REGIMENES into cat_RegimenFiscal, matching REG_ID against reg_ID, with the same
    ''' update-or-insert, logging and counting pattern.
    ''' </summary>
    Public Sub importarRegimenes()

        Dim con, conNueva As clsConectorBD.clsConectorBD
        con = New clsConectorBD.clsConectorBD(Me.RutaAnterior, DirectCast(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))
        conNueva = New clsConectorBD.clsConectorBD(Me.NuevaRuta, DirectCast(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))

        Dim dtBaseAnterior As DataTable
        Dim dtBaseNueva As DataTable

        dtBaseAnterior = con.consultar_tabla("SELECT * FROM REGIMENES")
        dtBaseNueva = conNueva.consultar_tabla("SELECT * FROM cat_RegimenFiscal")
        _totalOriginal_REGIMENES = dtBaseAnterior.Rows.Count

        Dim t As Integer = dtBaseAnterior.Rows.Count + 1
        ProgressBarX1.Maximum = t
        log.Rows.Add()
        log.Rows(log.Rows.Count - 1).Cells(2).Value = "Importando Regímenes fiscales"
        log.Rows(log.Rows.Count - 1).Cells(0).Value = listaImagenes.Images(0)
        log.Rows(log.Rows.Count - 1).Cells(3).Value = 0
        log.Rows(log.Rows.Count - 1).Cells(4).Value = DateTime.Now.Date & " " & DateTime.Now.Hour.ToString("00") & ":" & DateTime.Now.Minute.ToString("00") & ":" & DateTime.Now.Second.ToString("00") & ":" & DateTime.Now.Millisecond.ToString("000")
        For i = 0 To dtBaseAnterior.Rows.Count - 1
            log.Rows.Add()            'Creando fila nueva
            Try
                Dim exite As Boolean = False
                For j = 0 To dtBaseNueva.Rows.Count - 1
                    ' String comparison of both IDs; the column names differ only in case.
                    If dtBaseAnterior.Rows(i).Item("REG_ID").ToString() = dtBaseNueva.Rows(j).Item("reg_ID").ToString() Then
                        exite = True
                        Exit For
                    End If
                Next

                If exite Then
                    Dim cadena As String = "UPDATE cat_RegimenFiscal SET "
                    cadena &= "reg_descripcion = '" & dtBaseAnterior.Rows(i).Item("REG_DESCRIPCION").ToString().Replace("'", "''") & "', "
                    ' CInt requires a value: a DBNull status throws and the row is logged as an
                    ' error. If the column is Boolean, True becomes -1 and False becomes 0.
                    cadena &= "reg_estatus = " & CInt(dtBaseAnterior.Rows(i).Item("REG_ESTATUS")) & " "
                    cadena &= "WHERE reg_ID = " & dtBaseAnterior.Rows(i).Item("REG_ID").ToString() & ";"

                    conNueva.ejecuta_sentencia(cadena)
                    If conNueva.mensaje_de_error <> "" Then
                        MessageBoxes.Show(conNueva.mensaje_de_error)
                    End If
                Else
                    Dim query As String = "INSERT INTO cat_RegimenFiscal VALUES ("
                    query &= dtBaseAnterior.Rows(i).Item("REG_ID").ToString() & ", "
                    query &= "'" & dtBaseAnterior.Rows(i).Item("REG_DESCRIPCION").ToString().Replace("'", "''") & "', "
                    ' Positional INSERT of three values: ID, description and status.
                    query &= CInt(dtBaseAnterior.Rows(i).Item("REG_ESTATUS")) & ");"
                    conNueva.ejecuta_sentencia(query)
                    If conNueva.mensaje_de_error <> "" Then
                        MessageBoxes.Show(conNueva.mensaje_de_error)
                    End If
                End If
                ' Turns any connector error from either branch into an exception for the Catch
                ' below.
                If conNueva.mensaje_de_error <> "" Then Throw New Exception(conNueva.mensaje_de_error)
                LabelX12Operacion.Text = "Operación " & (i + 1) & " de " & t.ToString
                ProgressBarX1.Value += 1
                log.Rows(log.Rows.Count - 1).Cells(2).Value = "Importando Régimen fiscal: " & dtBaseAnterior.Rows(i).Item("REG_DESCRIPCION").ToString()
                log.Rows(log.Rows.Count - 1).Cells(0).Value = listaImagenes.Images(0)
                log.Rows(log.Rows.Count - 1).Cells(3).Value = 0
                log.Rows(log.Rows.Count - 1).Cells(4).Value = DateTime.Now.Date & " " & DateTime.Now.Hour.ToString("00") & ":" & DateTime.Now.Minute.ToString("00") & ":" & DateTime.Now.Second.ToString("00") & ":" & DateTime.Now.Millisecond.ToString("000")
                ' Counted only after a statement with no connector error and a successful progress
                ' update.
                _totalImportados_REGIMENES += 1
            Catch ex As Exception
                'En caso de que surgiera un error mandamos los mensajes y continuamos con el siguiente registro
                log.Rows(log.Rows.Count - 1).Cells(2).Value = "Error al importar Régimen fiscal: " & dtBaseAnterior.Rows(i).Item("REG_DESCRIPCION").ToString() & ". " & conNueva.mensaje_de_error
                ' Error icon and flag 1. The record's description is still shown so the failed
                ' regime can be identified in the log.
                log.Rows(log.Rows.Count - 1).Cells(0).Value = listaImagenes.Images(1)
                log.Rows(log.Rows.Count - 1).Cells(3).Value = 1
                log.Rows(log.Rows.Count - 1).Cells(4).Value = DateTime.Now.Date & " " & DateTime.Now.Hour.ToString("00") & ":" & DateTime.Now.Minute.ToString("00") & ":" & DateTime.Now.Second.ToString("00") & ":" & DateTime.Now.Millisecond.ToString("000")
                Continue For
            End Try
        Next
    End Sub
End Class
End Namespace
