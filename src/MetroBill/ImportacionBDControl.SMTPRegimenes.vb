' Copies three tables from the database at RutaAnterior into the one at NuevaRuta, each opened
' through clsConectorBD with the connection type stored in settings. Every routine reads the whole
' source table, sets ProgressBarX1.Maximum to row count plus one, adds a header row to the log
' grid, then adds one log row per source row and fills it with either success or error text. Log
' cells share one layout: cell 0 the icon from listaImagenes (0 success, 1 error), cell 2 the
' text, cell 3 a flag (0 success, 1 error) and cell 4 a timestamp. SQL is built by concatenation,
' doubling single quotes in text values and writing numbers unquoted. The _totalOriginal_* and
' _totalImportados_* counters record rows read and rows that succeeded.
Namespace MetroBill
Partial Public Class ImportacionBDControl
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Upserts each OF_SMTP row into cat_smtp, matching source sucursal to target smtp_empresaID,
    ''' so one configuration per company ends up in the target.
    ''' </summary>
    Public Sub importarSMTP()
        Dim baseAnterior As New clsConectorBD.clsConectorBD(Me.RutaAnterior, DirectCast(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))
        Dim bd As New clsConectorBD.clsConectorBD(Me.NuevaRuta, DirectCast(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))
        Dim dt As DataTable = baseAnterior.consultar_tabla("SELECT * FROM OF_SMTP")
        ' The target table is read once, before the loop, so rows inserted during this run are not
        ' seen by later matches; two source rows with the same new sucursal both take the INSERT
        ' path.
        Dim dtDestino As DataTable = bd.consultar_tabla("SELECT * FROM cat_smtp")
        Me._totalOriginal_OF_SMTP = dt.Rows.Count
        Dim total As Integer
        ' The extra one beyond the row count leaves room past the last row: with 5 rows the
        ' maximum is 6 and the final success shows "Operación 5 de 6".
        total = dt.Rows.Count + 1
        Me.ProgressBarX1.Maximum = total
        ' Header row for this table; it always gets the success icon and flag 0, whether or not
        ' any row later fails.
        Me.log.Rows.Add()
        Me.log.Rows(Me.log.Rows.Count - 1).Cells(2).Value = "Importando SMTP"
        Me.log.Rows(Me.log.Rows.Count - 1).Cells(0).Value = Me.listaImagenes.Images(0)
        Me.log.Rows(Me.log.Rows.Count - 1).Cells(3).Value = 0
        ' Timestamp is the date followed by hour, minute, second and millisecond zero-padded and
        ' joined by colons, e.g. "…13:05:09:042".
        Me.log.Rows(Me.log.Rows.Count - 1).Cells(4).Value = Date.Now.Date & " " & Date.Now.Hour.ToString("00") & ":" & Date.Now.Minute.ToString("00") & ":" & Date.Now.Second.ToString("00") & ":" & Date.Now.Millisecond.ToString("000")
        Dim h As Integer = 0
        For h = 0 To dt.Rows.Count - 1
            Dim smtptexto As String
            Dim smtpInsert As String
            ' The row is added before the Try so both the success and the Catch branches can write
            ' into the last grid row.
            Me.log.Rows.Add()
            Try
                Dim existe As Boolean = False
                Dim i As Integer = 0
                ' Linear scan comparing both keys as strings; the first match stops it.
                For i = 0 To dtDestino.Rows.Count - 1
                    If dt.Rows(h).Item("sucursal").ToString = dtDestino.Rows(i).Item("smtp_empresaID").ToString Then
                        existe = True
                        Exit For
                    End If
                Next
                If existe = True Then
                    smtptexto = "UPDATE cat_smtp SET "
                    ' Doubling quotes keeps text inside the literal: a subject of O'Brien is
                    ' written as 'O''Brien'.
                    smtptexto &= "smtp_asunto = '" & dt.Rows(h).Item("asunto").ToString.Replace("'", "''") & "', "
                    smtptexto &= "smtp_cuerpo = '" & dt.Rows(h).Item("cuerpo").ToString.Replace("'", "''") & "', "
                    smtptexto &= "smtp_Host = '" & dt.Rows(h).Item("smtpHost").ToString.Replace("'", "''") & "', "
                    ' The port is inserted unquoted, so a null port (DBNull gives an empty string)
                    ' produces "smtp_puerto = , " and the statement fails into the error path.
                    smtptexto &= "smtp_puerto = " & dt.Rows(h).Item("smtpPuerto").ToString & ", "
                    smtptexto &= "smtp_cuenta = '" & dt.Rows(h).Item("smtpCorreo").ToString.Replace("'", "''") & "', "
                    smtptexto &= "smtp_clave = '" & dt.Rows(h).Item("smtpContrasena").ToString.Replace("'", "''") & "', "
                    smtptexto &= "smtp_correodesde = '" & dt.Rows(h).Item("correoDesde").ToString.Replace("'", "''") & "', "
                    ' CInt of a Boolean True gives -1 in Visual Basic, False gives 0; a null value
                    ' throws InvalidCastException before anything is executed.
                    smtptexto &= "smtp_ssl = " & CInt(dt.Rows(h).Item("ssl")) & " "
                    smtptexto &= "WHERE smtp_empresaID = " & dt.Rows(h).Item("sucursal").ToString & ";"
                    bd.ejecuta_sentencia(smtptexto)
                    ' A non-empty error message shows a message box and sends the row to the
                    ' Catch, where it is logged as an error and not counted.
                    If bd.mensaje_de_error <> "" Then
                        MessageBoxes.Show(bd.mensaje_de_error)
                        Throw New Exception(bd.mensaje_de_error)
                    End If
                Else
                    ' Positional INSERT with nine values, so cat_smtp's column order must be
                    ' empresa ID, subject, body, host, port, account, password, sender address,
                    ' SSL.
                    smtpInsert = "INSERT INTO cat_smtp VALUES ("
                    smtpInsert &= dt.Rows(h).Item("sucursal").ToString & ", "
                    smtpInsert &= "'" & dt.Rows(h).Item("asunto").ToString.Replace("'", "''") & "', "
                    smtpInsert &= "'" & dt.Rows(h).Item("cuerpo").ToString.Replace("'", "''") & "', "
                    smtpInsert &= "'" & dt.Rows(h).Item("smtpHost").ToString.Replace("'", "''") & "', "
                    smtpInsert &= dt.Rows(h).Item("smtpPuerto").ToString & ", "
                    smtpInsert &= "'" & dt.Rows(h).Item("smtpCorreo").ToString.Replace("'", "''") & "', "
                    smtpInsert &= "'" & dt.Rows(h).Item("smtpContrasena").ToString.Replace("'", "''") & "', "
                    smtpInsert &= "'" & dt.Rows(h).Item("correoDesde").ToString.Replace("'", "''") & "', "
                    smtpInsert &= CInt(dt.Rows(h).Item("ssl")) & ");"
                    bd.ejecuta_sentencia(smtpInsert)
                    If bd.mensaje_de_error <> "" Then
                        MessageBoxes.Show(bd.mensaje_de_error)
                        Throw New Exception(bd.mensaje_de_error)
                    End If
                End If

                Me.LabelX12Operacion.Text = "Operación " & (h + 1) & " de " & total.ToString
                Me.ProgressBarX1.Value += 1
                ' The log shows host, port, SSL and account but not the password column.
                Me.log.Rows(Me.log.Rows.Count - 1).Cells(2).Value = "Importando SMTP '" & _
                "Host: " & dt.Rows(h).Item("smtpHost").ToString & _
                ", Puerto: " & dt.Rows(h).Item("smtpPuerto").ToString & _
                ", SSL: " & dt.Rows(h).Item("ssl").ToString & _
                ", Cuenta: " & dt.Rows(h).Item("smtpCorreo").ToString & _
                "'"
                Me.log.Rows(Me.log.Rows.Count - 1).Cells(0).Value = Me.listaImagenes.Images(0)
                Me.log.Rows(Me.log.Rows.Count - 1).Cells(3).Value = 0
                Me.log.Rows(Me.log.Rows.Count - 1).Cells(4).Value = Date.Now.Date & " " & Date.Now.Hour.ToString("00") & ":" & Date.Now.Minute.ToString("00") & ":" & Date.Now.Second.ToString("00") & ":" & Date.Now.Millisecond.ToString("000")
                ' Counted only after the statement ran without an error message, so the difference
                ' from _totalOriginal_OF_SMTP is the number of failed rows.
                Me._totalImportados_OF_SMTP += 1
            Catch ex As Exception
                ' bd.mensaje_de_error is appended as is; when the exception came from a conversion
                ' rather than the database, it holds whatever the connector last reported.
                Me.log.Rows(Me.log.Rows.Count - 1).Cells(2).Value = "Error al importar SMTP '" & _
                "Host: " & dt.Rows(h).Item("smtpHost").ToString & _
                ", Puerto: " & dt.Rows(h).Item("smtpPuerto").ToString & _
                ", SSL: " & dt.Rows(h).Item("ssl").ToString & _
                ", Cuenta: " & dt.Rows(h).Item("smtpCorreo").ToString & _
                "'. " & bd.mensaje_de_error
                Me.log.Rows(Me.log.Rows.Count - 1).Cells(0).Value = Me.listaImagenes.Images(1)
                Me.log.Rows(Me.log.Rows.Count - 1).Cells(3).Value = 1
                Me.log.Rows(Me.log.Rows.Count - 1).Cells(4).Value = Date.Now.Date & " " & Date.Now.Hour.ToString("00") & ":" & Date.Now.Minute.ToString("00") & ":" & Date.Now.Second.ToString("00") & ":" & Date.Now.Millisecond.ToString("000")
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Inserts every OF_REGIMEN_EMPRESA row as a (company, regime) pair into rel_empresa_regimen
    ''' without checking the target first, so running it twice either duplicates pairs or fails per
    ''' row, depending on that table's constraints.
    ''' </summary>
    Public Sub importarRegimen_Empresa()
        Dim baseAnterior As New clsConectorBD.clsConectorBD(Me.RutaAnterior, DirectCast(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))
        Dim bd As New clsConectorBD.clsConectorBD(Me.NuevaRuta, DirectCast(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))
        Dim dt As DataTable = baseAnterior.consultar_tabla("SELECT * FROM OF_REGIMEN_EMPRESA")
        Me._totalOriginal_OF_REGIMEN_EMPRESA = dt.Rows.Count
        Dim total As Integer
        total = dt.Rows.Count + 1
        Me.ProgressBarX1.Maximum = total
        Me.log.Rows.Add()
        Me.log.Rows(Me.log.Rows.Count - 1).Cells(2).Value = "Importando Régimenes de empresas"
        Me.log.Rows(Me.log.Rows.Count - 1).Cells(0).Value = Me.listaImagenes.Images(0)
        Me.log.Rows(Me.log.Rows.Count - 1).Cells(3).Value = 0
        Me.log.Rows(Me.log.Rows.Count - 1).Cells(4).Value = Date.Now.Date & " " & Date.Now.Hour.ToString("00") & ":" & Date.Now.Minute.ToString("00") & ":" & Date.Now.Second.ToString("00") & ":" & Date.Now.Millisecond.ToString("000")
        Dim h As Integer = 0
        For h = 0 To dt.Rows.Count - 1
            Dim sentencia As String
            Me.log.Rows.Add()
            Try
                sentencia = "INSERT INTO rel_empresa_regimen VALUES ("
                ' Both values go through CInt, so a null or non-numeric sucursal or idRegimen
                ' throws here and the row is logged as an error without any statement being sent.
                sentencia &= CInt(dt.Rows(h).Item("sucursal")) & ", "
                sentencia &= CInt(dt.Rows(h).Item("idRegimen")) & ");"
                bd.ejecuta_sentencia(sentencia)
                If bd.mensaje_de_error <> "" Then
                    MessageBoxes.Show(bd.mensaje_de_error)
                    Throw New Exception(bd.mensaje_de_error)
                End If
                Me.LabelX12Operacion.Text = "Operación " & (h + 1) & " de " & total.ToString
                Me.ProgressBarX1.Value += 1
                ' Success text lists the company and the regime ID.
                Me.log.Rows(Me.log.Rows.Count - 1).Cells(2).Value = "Importando Régimen de empresa: " & dt.Rows(h).Item("sucursal").ToString & ", " & dt.Rows(h).Item("idRegimen").ToString
                Me.log.Rows(Me.log.Rows.Count - 1).Cells(0).Value = Me.listaImagenes.Images(0)
                Me.log.Rows(Me.log.Rows.Count - 1).Cells(3).Value = 0
                Me.log.Rows(Me.log.Rows.Count - 1).Cells(4).Value = Date.Now.Date & " " & Date.Now.Hour.ToString("00") & ":" & Date.Now.Minute.ToString("00") & ":" & Date.Now.Second.ToString("00") & ":" & Date.Now.Millisecond.ToString("000")
                Me._totalImportados_OF_REGIMEN_EMPRESA += 1
            Catch ex As Exception
                ' Error text names only the company, not the regime that failed.
                Me.log.Rows(Me.log.Rows.Count - 1).Cells(2).Value = "Error al importar Régimen de empresa: " & dt.Rows(h).Item("sucursal").ToString & ". " & bd.mensaje_de_error
                Me.log.Rows(Me.log.Rows.Count - 1).Cells(0).Value = Me.listaImagenes.Images(1)
                Me.log.Rows(Me.log.Rows.Count - 1).Cells(3).Value = 1
                Me.log.Rows(Me.log.Rows.Count - 1).Cells(4).Value = Date.Now.Date & " " & Date.Now.Hour.ToString("00") & ":" & Date.Now.Minute.ToString("00") & ":" & Date.Now.Second.ToString("00") & ":" & Date.Now.Millisecond.ToString("000")
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Upserts OF_TIPOUSUARIO rows into cat_perfiles, matching source idTipo to target per_ID, with
    ''' the same single pre-read of the target as importarSMTP.
    ''' </summary>
    Public Sub importarTipoUsuario()
        Dim baseAnterior As New clsConectorBD.clsConectorBD(Me.RutaAnterior, DirectCast(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))
        Dim bd As New clsConectorBD.clsConectorBD(Me.NuevaRuta, DirectCast(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))
        Dim dt As DataTable = baseAnterior.consultar_tabla("SELECT * FROM OF_TIPOUSUARIO")
        ' Read once before the loop; duplicates of a new idTipo in the source both try to INSERT.
        Dim dtDestino As DataTable = bd.consultar_tabla("SELECT * FROM cat_perfiles")
        Me._totalOriginal_OF_TIPOUSUARIO = dt.Rows.Count
        Dim total As Integer
        total = dt.Rows.Count + 1
        Me.ProgressBarX1.Maximum = total
        Me.log.Rows.Add()
        Me.log.Rows(Me.log.Rows.Count - 1).Cells(2).Value = "Importando Tipos de usuarios"
        Me.log.Rows(Me.log.Rows.Count - 1).Cells(0).Value = Me.listaImagenes.Images(0)
        Me.log.Rows(Me.log.Rows.Count - 1).Cells(3).Value = 0
        Me.log.Rows(Me.log.Rows.Count - 1).Cells(4).Value = Date.Now.Date & " " & Date.Now.Hour.ToString("00") & ":" & Date.Now.Minute.ToString("00") & ":" & Date.Now.Second.ToString("00") & ":" & Date.Now.Millisecond.ToString("000")
        Dim h As Integer = 0
        For h = 0 To dt.Rows.Count - 1
            Dim sentenciaUpdate As String
            Dim sentenciaInsert As String
            Me.log.Rows.Add()
            Try
                Dim existe As Boolean = False
                Dim i As Integer = 0
                For i = 0 To dtDestino.Rows.Count - 1
                    ' Keys are compared as strings, so both columns must render identically for a
                    ' match.
                    If dt.Rows(h).Item("idTipo").ToString = dtDestino.Rows(i).Item("per_ID").ToString Then
                        existe = True
                        Exit For
                    End If
                Next
                If existe Then
                    sentenciaUpdate = "UPDATE cat_perfiles SET "
                    sentenciaUpdate &= "per_descripcion = '" & dt.Rows(h).Item("descripcion").ToString.Replace("'", "''") & "', "
                    sentenciaUpdate &= "per_permisos = '" & dt.Rows(h).Item("permisos").ToString.Replace("'", "''") & "', "
                    ' Status is forced to 1 on both paths, so an existing profile is reactivated
                    ' by the import regardless of its previous status.
                    sentenciaUpdate &= "per_estatus = 1 "
                    ' idTipo is written unquoted, so it must be numeric or the statement fails
                    ' into the Catch.
                    sentenciaUpdate &= "WHERE per_ID = " & dt.Rows(h).Item("idTipo").ToString & ";"
                    bd.ejecuta_sentencia(sentenciaUpdate)
                    If bd.mensaje_de_error <> "" Then
                        MessageBoxes.Show(bd.mensaje_de_error)
                        Throw New Exception(bd.mensaje_de_error)
                    End If
                Else
                    ' Positional INSERT of four values: ID, description, permissions, and the
                    ' fixed status 1.
                    sentenciaInsert = "INSERT INTO cat_perfiles VALUES ("
                    sentenciaInsert &= dt.Rows(h).Item("idTipo").ToString & ", "
                    sentenciaInsert &= "'" & dt.Rows(h).Item("descripcion").ToString.Replace("'", "''") & "', "
                    sentenciaInsert &= "'" & dt.Rows(h).Item("permisos").ToString.Replace("'", "''") & "', "
                    sentenciaInsert &= "1);"
                    bd.ejecuta_sentencia(sentenciaInsert)
                    If bd.mensaje_de_error <> "" Then
                        MessageBoxes.Show(bd.mensaje_de_error)
                        Throw New Exception(bd.mensaje_de_error)
                    End If
                End If
                Me.LabelX12Operacion.Text = "Operación " & (h + 1) & " de " & total.ToString
                Me.ProgressBarX1.Value += 1
                ' The log identifies the profile by its description rather than its ID.
                Me.log.Rows(Me.log.Rows.Count - 1).Cells(2).Value = "Importando Tipo de usuario: " & dt.Rows(h).Item("descripcion").ToString
                Me.log.Rows(Me.log.Rows.Count - 1).Cells(0).Value = Me.listaImagenes.Images(0)
                Me.log.Rows(Me.log.Rows.Count - 1).Cells(3).Value = 0
                Me.log.Rows(Me.log.Rows.Count - 1).Cells(4).Value = Date.Now.Date & " " & Date.Now.Hour.ToString("00") & ":" & Date.Now.Minute.ToString("00") & ":" & Date.Now.Second.ToString("00") & ":" & Date.Now.Millisecond.ToString("000")
                ' Incremented only on the success path, mirroring the other two routines.
                Me._totalImportados_OF_TIPOUSUARIO += 1
            Catch ex As Exception
                ' Same error layout as the other routines: icon 1, flag 1, and the connector's
                ' last message appended.
                Me.log.Rows(Me.log.Rows.Count - 1).Cells(2).Value = "Error al importar el tipo de usuario: " & dt.Rows(h).Item("descripcion").ToString & ". " & bd.mensaje_de_error
                Me.log.Rows(Me.log.Rows.Count - 1).Cells(0).Value = Me.listaImagenes.Images(1)
                Me.log.Rows(Me.log.Rows.Count - 1).Cells(3).Value = 1
                Me.log.Rows(Me.log.Rows.Count - 1).Cells(4).Value = Date.Now.Date & " " & Date.Now.Hour.ToString("00") & ":" & Date.Now.Minute.ToString("00") & ":" & Date.Now.Second.ToString("00") & ":" & Date.Now.Millisecond.ToString("000")
            End Try
        Next
    End Sub

End Class
End Namespace
