' Copies companies and numbering series from the database at RutaAnterior into the one at
' NuevaRuta, opening a new connector to each database every time an import runs. importarEmpresas
' reads OF_EMPRESA and cat_empresas, then for each source row runs an UPDATE when its sucursal
' already appears as an emp_ID and an INSERT otherwise. importarSeries sends every OF_SERIE row to
' cat_series as an INSERT, filling defaults for blank folio fields. Both build SQL text by
' concatenation, doubling single quotes in text values and passing numeric values through
' enteroSQL. Each source row gets one log grid row, filled by the Try on success or by the Catch
' on failure, and only successes advance ProgressBarX1 and the _totalImportados counters.
Namespace MetroBill
Partial Public Class ImportacionBDControl
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Parses the value's text as a Long under the invariant culture and writes it back the same
    ''' way, so only plain integers reach the SQL. For example " 42" becomes "42"
    ''' (NumberStyles.Integer allows surrounding whitespace and a sign) and "-7" stays "-7". "4.5",
    ''' "1,000" and the empty text of a DBNull throw FormatException, which the callers' Catch
    ''' blocks turn into an error row in the log.
    ''' </summary>
    Private Function enteroSQL(ByVal valor As Object) As String
        Return Long.Parse(valor.ToString, Globalization.NumberStyles.Integer, Globalization.CultureInfo.InvariantCulture).ToString(Globalization.CultureInfo.InvariantCulture)
    End Function


    Sub importarEmpresas()
        Dim datosOriginales As DataTable
        Dim datosImportados As DataTable
        Dim consultaOriginales As clsConectorBD.clsConectorBD
        Dim consultaImportados As clsConectorBD.clsConectorBD

        consultaOriginales = New clsConectorBD.clsConectorBD(RutaAnterior, My.Settings.TipoConexion)
        consultaImportados = New clsConectorBD.clsConectorBD(NuevaRuta, My.Settings.TipoConexion)
        ' Both tables are read once, before the loop. Rows inserted during this run are not added
        ' to datosImportados, so a sucursal that repeats in the source still takes the INSERT path
        ' the second time.
        datosOriginales = consultaOriginales.consultar_tabla("SELECT * FROM OF_EMPRESA")
        datosImportados = consultaImportados.consultar_tabla("SELECT * FROM cat_empresas")

        ' Holds the source row count for this run, so it can be compared with
        ' _totalImportados_OF_EMPRESA, which only counts rows that succeed.
        _totalOriginal_OF_EMPRESA = datosOriginales.Rows.Count
        ' One more than the row count. With 3 companies, Maximum is 4 and the label reads
        ' "Operación 1 de 4" through "Operación 3 de 4".
        Dim progressMaximo As Integer = datosOriginales.Rows.Count + 1
        ProgressBarX1.Maximum = progressMaximo

        ' Header row for this phase. Cell 0 takes the image, cell 2 the text, cell 3 the status (0
        ' ok, 1 error) and cell 4 the time stamp.
        log.Rows.Add()
        log.Rows(log.Rows.Count - 1).Cells(2).Value = "Importando Empresas"
        log.Rows(log.Rows.Count - 1).Cells(0).Value = listaImagenes.Images(0)
        log.Rows(log.Rows.Count - 1).Cells(3).Value = 0
        ' Zero-padded parts give a time such as 9:05:03.007 as "09:05:03:007", with milliseconds
        ' joined by a colon.
        log.Rows(log.Rows.Count - 1).Cells(4).Value = DateTime.Now.Date & " " & DateTime.Now.Hour.ToString("00") & ":" & DateTime.Now.Minute.ToString("00") & ":" & DateTime.Now.Second.ToString("00") & ":" & DateTime.Now.Millisecond.ToString("000")
        For i As Integer = 0 To datosOriginales.Rows.Count - 1
            ' The row is added before the Try, so the success path and the Catch both fill this
            ' same last row.
            log.Rows.Add()
            Try
                Dim existe As Boolean = False
                ' Linear search that compares the text forms of the values. A source "5" matches
                ' emp_ID "5", but "05" would not. Each company costs one pass over cat_empresas.
                For k As Integer = 0 To datosImportados.Rows.Count - 1
                    If datosOriginales.Rows(i)("sucursal").ToString = datosImportados.Rows(k)("emp_ID").ToString Then
                        existe = True
                        Exit For
                    End If
                Next
                If existe Then
                    ' Overwrites every mapped column of the existing company. emp_carpetapagos and
                    ' emp_registropatronal are set to empty text, not copied from the source.
                    Dim sentencia As String = "UPDATE cat_empresas SET "

                    sentencia &= "emp_nombre = '" & datosOriginales.Rows(i)("nombre").ToString.Replace("'", "''") & "', "
                    sentencia &= "emp_curp = '" & datosOriginales.Rows(i)("curp").ToString.Replace("'", "''") & "', "
                    sentencia &= "emp_nombrecomercial = '" & datosOriginales.Rows(i)("nombreCorto").ToString.Replace("'", "''") & "', "
                    sentencia &= "emp_telefono = '" & datosOriginales.Rows(i)("telefono").ToString.Replace("'", "''") & "', "
                    sentencia &= "emp_sitioweb = '" & datosOriginales.Rows(i)("paginaDeInternet").ToString.Replace("'", "''") & "', "
                    sentencia &= "emp_correo = '" & datosOriginales.Rows(i)("correoElectronico").ToString.Replace("'", "''") & "', "
                    sentencia &= "emp_eslogan = '" & datosOriginales.Rows(i)("slogan").ToString.Replace("'", "''") & "', "
                    sentencia &= "emp_calle = '" & datosOriginales.Rows(i)("calle").ToString.Replace("'", "''") & "', "
                    sentencia &= "emp_noexterior = '" & datosOriginales.Rows(i)("noExterior").ToString.Replace("'", "''") & "', "
                    sentencia &= "emp_nointerior = '" & datosOriginales.Rows(i)("noInterior").ToString.Replace("'", "''") & "', "
                    sentencia &= "emp_colonia = '" & datosOriginales.Rows(i)("colonia").ToString.Replace("'", "''") & "', "
                    sentencia &= "emp_localidad = '" & datosOriginales.Rows(i)("localidad").ToString.Replace("'", "''") & "', "
                    sentencia &= "emp_referencia = '" & datosOriginales.Rows(i)("referencia").ToString.Replace("'", "''") & "', "
                    sentencia &= "emp_municipio = '" & datosOriginales.Rows(i)("municipio").ToString.Replace("'", "''") & "', "
                    sentencia &= "emp_estado = '" & datosOriginales.Rows(i)("estado").ToString.Replace("'", "''") & "', "
                    sentencia &= "emp_pais = '" & datosOriginales.Rows(i)("pais").ToString.Replace("'", "''") & "', "
                    sentencia &= "emp_codigopostal = '" & datosOriginales.Rows(i)("codigoPostal").ToString.Replace("'", "''") & "', "
                    sentencia &= "emp_archivocertificado = '" & datosOriginales.Rows(i)("archivoCertificado").ToString.Replace("'", "''") & "', "
                    sentencia &= "emp_archivollave = '" & datosOriginales.Rows(i)("archivoKey").ToString.Replace("'", "''") & "', "
                    sentencia &= "emp_clavellave = '" & datosOriginales.Rows(i)("contrasena").ToString.Replace("'", "''") & "', "
                    sentencia &= "emp_carpetaxml = '" & datosOriginales.Rows(i)("carpetaXML").ToString.Replace("'", "''") & "', "
                    sentencia &= "emp_carpetapdf = '" & datosOriginales.Rows(i)("carpetaPDF").ToString.Replace("'", "''") & "', "
                    sentencia &= "emp_carpetapagos = '', "
                    sentencia &= "emp_archivologo = '" & datosOriginales.Rows(i)("rutaLogo").ToString.Replace("'", "''") & "', "
                    sentencia &= "emp_leyendapagare = '" & datosOriginales.Rows(i)("Pagare").ToString.Replace("'", "''") & "', "
                    sentencia &= "emp_registropatronal = '' "
                    ' enteroSQL runs while the statement is being built. A non-integer sucursal
                    ' therefore throws before anything is executed, and that row is logged as an
                    ' error.
                    sentencia &= "WHERE emp_ID = " & enteroSQL(datosOriginales.Rows(i)("sucursal")) & ";"

                    consultaImportados.ejecuta_sentencia(sentencia)
                    ' A failure reported through mensaje_de_error shows a message box and then
                    ' leaves the Try, so the row is logged with status 1 and not counted as
                    ' imported.
                    If Not consultaImportados.mensaje_de_error = "" Then MessageBoxes.Show(consultaImportados.mensaje_de_error) : Throw New Exception(consultaImportados.mensaje_de_error)
                Else
                    ' Lists 25 columns, matched in order by the 25 values below: the integer
                    ' sucursal first, then 24 quoted texts. emp_carpetapagos and
                    ' emp_registropatronal are left out of the insert.
                    Dim sentencia As String = "INSERT INTO cat_empresas (emp_ID, emp_nombre, emp_curp, emp_nombrecomercial, emp_telefono, emp_sitioweb, emp_correo, emp_eslogan, emp_calle, emp_noexterior, emp_nointerior, emp_colonia, emp_localidad, emp_referencia, emp_municipio, emp_estado, emp_pais, emp_codigopostal, emp_archivocertificado, emp_archivollave, emp_clavellave, emp_carpetaxml, emp_carpetapdf, emp_archivologo, emp_leyendapagare) VALUES ("

                    sentencia &= enteroSQL(datosOriginales.Rows(i)("sucursal")) & ", "
                    sentencia &= "'" & datosOriginales.Rows(i)("nombre").ToString.Replace("'", "''") & "', "
                    sentencia &= "'" & datosOriginales.Rows(i)("curp").ToString.Replace("'", "''") & "', "
                    sentencia &= "'" & datosOriginales.Rows(i)("nombreCorto").ToString.Replace("'", "''") & "', "
                    sentencia &= "'" & datosOriginales.Rows(i)("telefono").ToString.Replace("'", "''") & "', "
                    sentencia &= "'" & datosOriginales.Rows(i)("paginaDeInternet").ToString.Replace("'", "''") & "', "
                    sentencia &= "'" & datosOriginales.Rows(i)("correoElectronico").ToString.Replace("'", "''") & "', "
                    sentencia &= "'" & datosOriginales.Rows(i)("slogan").ToString.Replace("'", "''") & "', "
                    sentencia &= "'" & datosOriginales.Rows(i)("calle").ToString.Replace("'", "''") & "', "
                    sentencia &= "'" & datosOriginales.Rows(i)("noExterior").ToString.Replace("'", "''") & "', "
                    sentencia &= "'" & datosOriginales.Rows(i)("noInterior").ToString.Replace("'", "''") & "', "
                    sentencia &= "'" & datosOriginales.Rows(i)("colonia").ToString.Replace("'", "''") & "', "
                    sentencia &= "'" & datosOriginales.Rows(i)("localidad").ToString.Replace("'", "''") & "', "
                    sentencia &= "'" & datosOriginales.Rows(i)("referencia").ToString.Replace("'", "''") & "', "
                    sentencia &= "'" & datosOriginales.Rows(i)("municipio").ToString.Replace("'", "''") & "', "
                    sentencia &= "'" & datosOriginales.Rows(i)("estado").ToString.Replace("'", "''") & "', "
                    sentencia &= "'" & datosOriginales.Rows(i)("pais").ToString.Replace("'", "''") & "', "
                    sentencia &= "'" & datosOriginales.Rows(i)("codigoPostal").ToString.Replace("'", "''") & "', "
                    sentencia &= "'" & datosOriginales.Rows(i)("archivoCertificado").ToString.Replace("'", "''") & "', "
                    sentencia &= "'" & datosOriginales.Rows(i)("archivoKey").ToString.Replace("'", "''") & "', "
                    sentencia &= "'" & datosOriginales.Rows(i)("contrasena").ToString.Replace("'", "''") & "', "
                    sentencia &= "'" & datosOriginales.Rows(i)("carpetaXML").ToString.Replace("'", "''") & "', "
                    sentencia &= "'" & datosOriginales.Rows(i)("carpetaPDF").ToString.Replace("'", "''") & "', "
                    sentencia &= "'" & datosOriginales.Rows(i)("rutaLogo").ToString.Replace("'", "''") & "', "
                    sentencia &= "'" & datosOriginales.Rows(i)("Pagare").ToString.Replace("'", "''") & "'); "

                    consultaImportados.ejecuta_sentencia(sentencia)
                    If Not consultaImportados.mensaje_de_error = "" Then MessageBoxes.Show(consultaImportados.mensaje_de_error) : Throw New Exception(consultaImportados.mensaje_de_error)
                End If

                ' i + 1 is the number of the company being processed, shown against
                ' progressMaximo, which includes the extra step.
                LabelX12Operacion.Text = "Operación " & (i + 1) & " de " & progressMaximo.ToString()

                ' The bar only moves for rows that succeed. Failed rows leave it short of Maximum.
                Me.ProgressBarX1.Value += 1
                ' Replaces the placeholder row with the company's nombreSucursal, an ok image and
                ' status 0.
                log.Rows(log.Rows.Count - 1).Cells(2).Value = "Importando Empresa: " & datosOriginales.Rows(i)("nombreSucursal").ToString
                log.Rows(log.Rows.Count - 1).Cells(0).Value = listaImagenes.Images(0)
                log.Rows(log.Rows.Count - 1).Cells(3).Value = 0
                log.Rows(log.Rows.Count - 1).Cells(4).Value = DateTime.Now.Date & " " & DateTime.Now.Hour.ToString("00") & ":" & DateTime.Now.Minute.ToString("00") & ":" & DateTime.Now.Second.ToString("00") & ":" & DateTime.Now.Millisecond.ToString("000")

                ' This counter is incremented but never reset by this method.
                _totalImportados_OF_EMPRESA += 1
            Catch
                ' Appends whatever mensaje_de_error holds at this moment. For an exception from
                ' enteroSQL or a missing column, the caught exception's own message is not shown.
                log.Rows(log.Rows.Count - 1).Cells(2).Value = "Error al importar la empresa: " & datosOriginales.Rows(i)("nombreSucursal").ToString & ". " & consultaImportados.mensaje_de_error
                log.Rows(log.Rows.Count - 1).Cells(0).Value = listaImagenes.Images(1)
                log.Rows(log.Rows.Count - 1).Cells(3).Value = 1
                log.Rows(log.Rows.Count - 1).Cells(4).Value = DateTime.Now.Date & " " & DateTime.Now.Hour.ToString("00") & ":" & DateTime.Now.Minute.ToString("00") & ":" & DateTime.Now.Second.ToString("00") & ":" & DateTime.Now.Millisecond.ToString("000")
            End Try
        Next
    End Sub

    Sub importarSeries()
        Dim datosOriginales As DataTable
        Dim consultaOriginales As clsConectorBD.clsConectorBD
        Dim consultaImportados As clsConectorBD.clsConectorBD

        consultaOriginales = New clsConectorBD.clsConectorBD(RutaAnterior, My.Settings.TipoConexion)
        consultaImportados = New clsConectorBD.clsConectorBD(NuevaRuta, My.Settings.TipoConexion)
        ' Unlike the company import, nothing is read from the destination, so no check is made for
        ' existing series.
        datosOriginales = consultaOriginales.consultar_tabla("SELECT * FROM OF_SERIE")
        ' Source series count, for comparison with _totalImportados_OF_SERIE.
        _totalOriginal_OF_SERIE = datosOriginales.Rows.Count
        Dim progressMaximo As Integer = datosOriginales.Rows.Count + 1
        ProgressBarX1.Maximum = progressMaximo

        log.Rows.Add()
        log.Rows(log.Rows.Count - 1).Cells(2).Value = "Importando Series"
        log.Rows(log.Rows.Count - 1).Cells(0).Value = listaImagenes.Images(0)
        log.Rows(log.Rows.Count - 1).Cells(3).Value = 0
        log.Rows(log.Rows.Count - 1).Cells(4).Value = DateTime.Now.Date & " " & DateTime.Now.Hour.ToString("00") & ":" & DateTime.Now.Minute.ToString("00") & ":" & DateTime.Now.Second.ToString("00") & ":" & DateTime.Now.Millisecond.ToString("000")
        For i As Integer = 0 To datosOriginales.Rows.Count - 1
            log.Rows.Add()
            Try
                ' Has no column list, so the seven values must follow the column order of
                ' cat_series: idSerie, sucursal, serie text, start folio, end folio, current folio
                ' and the vigente flag.
                Dim sentencia As String = "INSERT INTO cat_series VALUES ("
                Dim inicioFolio As String
                Dim serie As String

                ' A blank inicioFolio, which includes DBNull because its text is empty, becomes 1.
                Dim folioInicio As String = datosOriginales.Rows(i)("inicioFolio").ToString
                If folioInicio = "" Then
                    inicioFolio = "1"
                Else
                    inicioFolio = datosOriginales.Rows(i)("inicioFolio").ToString
                End If

                ' The variable named serie holds the end folio. A blank finFolio becomes 10000.
                Dim folioFin As String = datosOriginales.Rows(i)("finFolio").ToString
                If folioFin = "" Then
                    serie = "10000"
                Else
                    serie = datosOriginales.Rows(i)("finFolio").ToString
                End If

                ' A blank ultimoFolio becomes 0, the current-folio value before any folio has been
                ' issued.
                Dim folioActual As String = datosOriginales.Rows(i)("ultimoFolio").ToString
                Dim fatoActual As String
                If folioActual = "" Then
                    fatoActual = "0"
                Else
                    fatoActual = datosOriginales.Rows(i)("ultimoFolio").ToString
                End If

                sentencia &= enteroSQL(datosOriginales.Rows(i)("idSerie")) & ", "
                ' This is the same sucursal value that importarEmpresas stores as emp_ID, so each
                ' series refers to its company by that number.
                sentencia &= enteroSQL(datosOriginales.Rows(i)("sucursal")) & ", "
                sentencia &= "'" & datosOriginales.Rows(i)("serie").ToString.Replace("'", "''") & "', "
                ' The defaults and source texts pass through enteroSQL here. A folio such as
                ' "12.0" fails the row, while " 12" is accepted as 12.
                sentencia &= enteroSQL(inicioFolio) & ", "
                sentencia &= enteroSQL(serie) & ", "
                sentencia &= enteroSQL(fatoActual) & ", "
                Dim vigenteTMP As Integer = 0
                ' Boolean.ToString yields "True", so a true flag becomes 1. The comparison is
                ' case-sensitive, so any other text, including "1" or "true", becomes 0.
                If datosOriginales.Rows(i)("vigente").ToString = "True" Then
                    vigenteTMP = 1
                Else
                    vigenteTMP = 0
                End If
                sentencia &= vigenteTMP.ToString() & ");"

                ' Each source series gets exactly one INSERT. Running the import again sends the
                ' same ids again, and the result of that is left to the destination database.
                consultaImportados.ejecuta_sentencia(sentencia)

                ' As with companies, a reported error here ends up as an error row and does not
                ' increment _totalImportados_OF_SERIE.
                If Not consultaImportados.mensaje_de_error = "" Then MessageBoxes.Show(consultaImportados.mensaje_de_error) : Throw New Exception(consultaImportados.mensaje_de_error)

                LabelX12Operacion.Text = "Operación " & (i + 1) & " de " & progressMaximo.ToString()

                ' As with companies, only successful rows advance the bar, so its final value is
                ' the number of series imported.
                Me.ProgressBarX1.Value += 1
                ' Overwrites the placeholder row with the series text, an ok image and status 0.
                log.Rows(log.Rows.Count - 1).Cells(2).Value = "Importando serie: " & datosOriginales.Rows(i)("serie").ToString
                log.Rows(log.Rows.Count - 1).Cells(0).Value = listaImagenes.Images(0)
                log.Rows(log.Rows.Count - 1).Cells(3).Value = 0
                log.Rows(log.Rows.Count - 1).Cells(4).Value = DateTime.Now.Date & " " & DateTime.Now.Hour.ToString("00") & ":" & DateTime.Now.Minute.ToString("00") & ":" & DateTime.Now.Second.ToString("00") & ":" & DateTime.Now.Millisecond.ToString("000")
                ' This counter is incremented but never reset by this method.
                _totalImportados_OF_SERIE += 1
            Catch
                ' Error row for this series, naming it by its serie text. As in the company
                ' import, only the connector's current message is appended, not the caught
                ' exception's.
                log.Rows(log.Rows.Count - 1).Cells(2).Value = "Error al importar la serie: " & datosOriginales.Rows(i)("serie").ToString & ". " & consultaImportados.mensaje_de_error
                log.Rows(log.Rows.Count - 1).Cells(0).Value = listaImagenes.Images(1)
                log.Rows(log.Rows.Count - 1).Cells(3).Value = 1
                log.Rows(log.Rows.Count - 1).Cells(4).Value = DateTime.Now.Date & " " & DateTime.Now.Hour.ToString("00") & ":" & DateTime.Now.Minute.ToString("00") & ":" & DateTime.Now.Second.ToString("00") & ":" & DateTime.Now.Millisecond.ToString("000")
            End Try
        Next
    End Sub

End Class
End Namespace
