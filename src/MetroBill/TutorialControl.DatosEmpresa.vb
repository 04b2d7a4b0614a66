Imports System.IO
Imports DevComponents.DotNetBar

Namespace MetroBill
''' <summary>
''' The wizard's company work, done as EmpresaNuevaControl does it under the same names: load the
''' company (_codigoSucursal, 0 for a new one), suggest defaults, check the CSD and FIEL files and
''' save. The licence is loaded through clsLicencia as LicenseControl does.
''' </summary>
Partial Public Class TutorialControl

    ''' <summary>
    ''' Highlights the wizard's input fields while they have the focus.
    ''' </summary>
    Private Sub cargarResaltadores()
        ' Each control in this array gets the highlighter's focus colour; a field left out of the
        ' array is never highlighted, so new inputs on the wizard pages need adding here.
        For Each campo As Control In New Control() {txtRFC, txtSucursal, txtRazonSocial, txtNombreComercial, txtCURP,
                                                      txtRegistroPatronal, txtTelefono, txtSitioWeb, txtCorreoElectronico,
                                                      txtLemaPublicitario, txtPagare, txtCalle, txtNoExt, txtNoInt, txtCP,
                                                      txtPais, txtReferencia, cbxEstado, cbxMunicipio, cbxLocalidad, cbxColonia,
                                                      txtCertificado, txtLlavePrivada, txtContrasena, txtContrasenaConfirmar,
                                                      txtCertificadoFIEL, txtLlavePrivadaFIEL, txtContrasenaFIEL,
                                                      txtCarpetaXML, txtCarpetaPDF, txtCarpetaPagos, txtLogoArchivo}
            hlResaltador.SetHighlightOnFocus(campo, True)
        Next
    End Sub

    ''' <summary>
    ''' Fills the pages from the company _codigoSucursal; for a new company (0) only its empty
    ''' series list is loaded.
    ''' </summary>
    Private Sub LlenarDatos()
        ' The company is read even for code 0, because its series list is bound to the grid below
        ' either way; its other properties are copied to the fields only when _codigoSucursal is
        ' not 0.
        Dim empresa As New clsEmpresas
        empresa.obtener_datos(_codigoSucursal)

        ' With AutoGenerateColumns off, the grid shows only its designer columns, and the
        ' DataTable stays the store that ObtenerSeries, txtSucursal_TextChanged and Guardar work
        ' on.
        dgvSeries.AutoGenerateColumns = False
        dgvSeries.DataSource = empresa.obtener_series(_codigoSucursal)

        If _codigoSucursal <> 0 Then
            ' When ListaRFC is missing, txtRFC is left as it was. An empty list falls back to
            ' RFCEmisor. Otherwise the row whose "sucursal" matches the code supplies the RFC; for
            ' code 3, the row with sucursal "3" is used, and if several rows match, the last one
            ' wins.
            If My.Settings.ListaRFC Is Nothing = False Then
                If My.Settings.ListaRFC.Rows.Count > 0 Then
                    For Each rf As Data.DataRow In My.Settings.ListaRFC.Rows
                        If _codigoSucursal.ToString = rf("sucursal").ToString Then
                            Me.txtRFC.Text = rf("rfc").ToString
                        End If
                    Next
                Else
                    Me.txtRFC.Text = My.Settings.RFCEmisor
                End If
            End If

            If empresa.mensajeDeError = "" Then
                With empresa
                    ' While _estaLlenando is True, validar_contraseña_llave skips its password and
                    ' key checks, so any validation reached while the fields are set one by one
                    ' never tests a half-filled key and password pair.
                    _estaLlenando = True

                    Me.txtSucursal.Text = .ID
                    ' From TipoDesarrollo 4 up, the stored RFC replaces the one taken from the
                    ' settings, and the field becomes editable only when nothing is stored.
                    If My.Settings.TipoDesarrollo >= 4 Then
                        Me.txtRFC.Text = .RFC
                        If .RFC = "" Then
                            Me.txtRFC.ReadOnly = False
                        End If
                    End If

                    Me.txtRazonSocial.Text = .nombre
                    Me.txtCURP.Text = .curp
                    Me.txtNombreComercial.Text = .nombrecomercial
                    Me.txtRegistroPatronal.Text = .registropatronal
                    ' The free edition (TipoVersion 1) leaves the phone, web site, slogan,
                    ' promissory note and logo fields as they were.
                    If My.Settings.TipoVersion <> 1 Then
                        Me.txtTelefono.Text = .telefono
                        Me.txtSitioWeb.Text = .sitioweb
                        Me.txtLemaPublicitario.Text = .eslogan
                        Me.txtPagare.Text = .leyendapagare
                        Me.txtLogoArchivo.Text = .archivologo
                        ' The logo box is ticked whenever a path is stored, but the picture is
                        ' loaded only when that file exists.
                        chbLogo.Checked = Me.txtLogoArchivo.Text <> ""
                        If File.Exists(.archivologo) Then
                            Me.pbxLogo.ImageLocation = .archivologo
                        End If
                    End If
                    Me.txtCorreoElectronico.Text = .correo

                    Me.txtCalle.Text = .calle
                    Me.txtNoExt.Text = .noexterior
                    Me.txtNoInt.Text = .nointerior
                    Me.cbxColonia.Text = .colonia
                    Me.cbxLocalidad.Text = .localidad
                    Me.txtReferencia.Text = .referencia
                    Me.txtPais.Text = .pais
                    Me.cbxEstado.Text = .estado
                    Me.cbxMunicipio.Text = .municipio
                    Me.txtCP.Text = .codigopostal

                    Me.txtCertificado.Text = .archivocertificado
                    ' This runs silently (False), before the key and password are filled in. It
                    ' fills the certificate details and, if txtRFC is still empty, copies the
                    ' certificate's RFC into it.
                    VerificarCertifcado(False)
                    Me.txtLlavePrivada.Text = .archivollave
                    Me.txtContrasena.Text = .clavellave
                    Me.txtContrasenaConfirmar.Text = .clavellave
                    Me.txtCarpetaXML.Text = .carpetaxml
                    Me.txtCarpetaPDF.Text = .carpetapdf
                    Me.txtCarpetaPagos.Text = .carpetapagos
                    ' A company already saved has its manifest confirmed, as in EmpresaNuevaControl.
                    manifiestoConfirmado = True
                    ' The flag is cleared before the call, so the full password, key and pair
                    ' check runs once, with every CSD field already in place.
                    _estaLlenando = False
                    validar_contraseña_llave()

                    ' Regimes are added by id, and regimenExiste skips any id the grid already
                    ' holds, so loading twice does not duplicate rows.
                    Dim regimenes As DataTable = .obtener_regimenes(_codigoSucursal, True)
                    If regimenes IsNot Nothing Then
                        For Each regimen As DataRow In regimenes.Rows
                            If Not regimenExiste(regimen("idRegimen").ToString) Then
                                dgvRegimen.Rows.Add()
                                With dgvRegimen.Rows(dgvRegimen.RowCount - 1)
                                    .Cells("idRegimen").Value = regimen("idRegimen").ToString
                                    .Cells("REGIMEN").Value = regimen("Regimen").ToString
                                End With
                            End If
                        Next
                    End If
                End With
            Else
                _estaLlenando = False
                MessageBoxes.Show("Hubo un error al obtener los datos" & vbCrLf & empresa.mensajeDeError,
                                  "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
        ' The data object is disposed here rather than in a Using block. A collection is then
        ' forced, as Guardar also does.
        empresa.Dispose()
        GC.Collect()
    End Sub

    ' Compares the id: the stored list shows a regime without its key, frmRegimenes as "clave-descripcion".
    Private Function regimenExiste(ByVal idRegimen As String) As Boolean
        ' This is a linear scan of the grid's idRegimen cells, comparing text. With rows "601" and
        ' "612", the call regimenExiste("612") returns True.
        For x As Integer = 0 To dgvRegimen.RowCount - 1
            If dgvRegimen.Rows(x).Cells("idRegimen").Value.ToString = idRegimen Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Fills only the fields still empty: a new branch code, the country and the default logo and
    ''' folders (created under the startup path when missing).
    ''' </summary>
    Private Sub DatosDeInicio()
        ' Only empty fields are filled, so calling this after LlenarDatos keeps every loaded
        ' value. A new company gets its code from generar_codigo.
        If txtSucursal.Text = "" Then
            Using clsEmp As New clsEmpresas
                txtSucursal.Text = clsEmp.generar_codigo.ToString()
            End Using
        End If

        If txtPais.Text = "" Then
            txtPais.Text = "México"
        End If

        If txtLogoArchivo.Text = "" Then
            ' The default logo path is set even if the file is absent; txtLogoArchivo_TextChanged
            ' then colours the field by whether the file exists.
            txtLogoArchivo.Text = Application.StartupPath & "\imagenes\evlafen.jpg"
        End If

        If txtCarpetaXML.Text = "" Then
            ' Each default folder is created before its path is shown, so the path saved by
            ' Guardar points to an existing folder.
            If Not Directory.Exists(Application.StartupPath & "\documentos\xml") Then
                Directory.CreateDirectory(Application.StartupPath & "\documentos\xml")
            End If
            txtCarpetaXML.Text = Application.StartupPath & "\documentos\xml"
        End If

        If txtCarpetaPDF.Text = "" Then
            If Not Directory.Exists(Application.StartupPath & "\documentos\pdf") Then
                Directory.CreateDirectory(Application.StartupPath & "\documentos\pdf")
            End If
            txtCarpetaPDF.Text = Application.StartupPath & "\documentos\pdf"
        End If

        If txtCarpetaPagos.Text = "" Then
            If Not Directory.Exists(Application.StartupPath & "\documentos\pagos") Then
                Directory.CreateDirectory(Application.StartupPath & "\documentos\pagos")
            End If
            txtCarpetaPagos.Text = Application.StartupPath & "\documentos\pagos"
        End If
    End Sub

    ''' <summary>
    ''' The free edition (TipoVersion 1) keeps only the Z000 series and can't edit it; the others
    ''' get Z000 when they have none.
    ''' </summary>
    Private Sub ObtenerSeries()
        Dim seAgrego As Boolean = False

        ' In the free edition the grid is locked: no adding, no deleting and no editing of the
        ' folio and validity columns. The Z000 series is added only when the grid has no rows.
        Select Case My.Settings.TipoVersion
            Case 1
                dgvSeries.AllowUserToAddRows = False
                dgvSeries.AllowUserToDeleteRows = False
                dgvSeries.Columns("ColumnInicio").ReadOnly = True
                dgvSeries.Columns("ColumnFin").ReadOnly = True
                dgvSeries.Columns("ColumnUltimo").ReadOnly = True
                dgvSeries.Columns("ColumnVigente").ReadOnly = True
                If dgvSeries.RowCount = 0 Then
                    seAgrego = True
                End If
            Case Else
                ' Here AllowUserToAddRows can still be on, and its placeholder new row counts in
                ' RowCount, so 1 means no real series. A grid showing one saved series plus the
                ' placeholder has RowCount 2 and gets nothing added.
                If dgvSeries.RowCount <= 1 Then
                    seAgrego = True
                End If
        End Select

        ' The Z000 row goes into the bound DataTable, and the grid shows it through the binding.
        ' It covers folios 1 to 10000 with ultimoFolio 0 and takes the branch code from
        ' txtSucursal at this moment.
        If seAgrego AndAlso TypeOf dgvSeries.DataSource Is DataTable Then
            Dim row As DataRow = CType(dgvSeries.DataSource, DataTable).NewRow()
            row("sucursal") = txtSucursal.Text
            row("serie") = "Z000"
            row("inicioFolio") = 1
            row("finFolio") = 10000
            row("ultimoFolio") = 0
            row("tipo") = 0
            row("vigente") = True
            CType(dgvSeries.DataSource, DataTable).Rows.Add(row)
        End If
    End Sub

    ''' <summary>
    ''' Reads the CSD certificate and shows its number, validity, RFC and type. An unreadable
    ''' certificate turns the field red (and says so when Alerta is True); a FIEL is reported,
    ''' since it can't seal CFDI.
    ''' </summary>
    Private Sub VerificarCertifcado(ByVal Alerta As Boolean)
        ' An empty path leaves the certificate fields exactly as they were.
        If Me.txtCertificado.Text = "" Then Exit Sub

        Using cDig As New clsEvlaFen
            Dim rowX As DataRow = cDig.LeerCertificado(Me.txtCertificado.Text)
            ' An empty VDesde (valid-from) value is taken to mean the file could not be read. In
            ' that case no certificate details are changed, and only the colour turns red.
            If rowX("VDesde").ToString.Trim = "" Then
                If Alerta = True Then
                    MessageBoxes.Show("no se puede leer certificado, intente nuevamente.", "Error", MessageBoxButtons.OK)
                End If
                Me.txtCertificado.BackColor = colorInvalido
            Else
                Dim rfcCer As String = Trim(rowX("RFC").ToString)
                Dim tipoCer As String = rowX("Tipo").ToString
                ' A FIEL certificate is still coloured valid and displayed; only the message,
                ' shown when Alerta is True, warns that it can't seal.
                If tipoCer = "FIEL" And Alerta Then
                    MessageBoxes.Show("Ya no es posible emitir CFDI con FIEL desde su sistema." & vbCrLf &
                                      "Seleccione su certificado de sello digital (CSD).",
                                      "Certificado tipo FIEL encontrado", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                Me.txtCertificado.BackColor = colorValido
                Me.txtNoCertificado.Text = Trim(rowX("Numero").ToString)
                Me.txtDesde.Text = Trim(rowX("VDesde").ToString)
                Me.txtHasta.Text = Trim(rowX("VHasta").ToString)
                Me.txtRFCCertificado.Text = rfcCer
                Me.lblTipoSello.Text = tipoCer
                ' An empty RFC is filled from the certificate and unlocked so the user can correct
                ' it. An RFC that is already present is never overwritten.
                If Me.txtRFC.Text = "" Then
                    Me.txtRFC.Text = rfcCer
                    Me.txtRFC.ReadOnly = False
                End If
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Loads the licence file chosen on the licence page without a restart. Returns the loader's
    ''' error text ("" when it loaded).
    ''' </summary>
    Private Function CargarLicencia(ByVal rutaLicencia As String) As String
        Using licencia As New clsLicencia
            ' On failure the field turns red and the error is shown here. The same text is
            ' returned, so the caller only needs to check for "".
            licencia.cargar_licencia(rutaLicencia, False)
            If licencia.mensajeDeError <> "" Then
                txtLicArchivo.BackColor = colorInvalido
                MessageBoxes.Show(licencia.mensajeDeError, "Error al cargar la licencia", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            Return licencia.mensajeDeError
        End Using
    End Function

    ''' <summary>
    ''' Checks the CSD: both passwords filled and equal, the key opening with them, then the
    ''' certificate and key as a pair. The result shows in lblResultadoAsociacion and the file
    ''' fields turn green or red as their files exist.
    ''' </summary>
    Private Sub validar_contraseña_llave()
        If Not _estaLlenando Then
            ' The checks run in this order: both passwords present, both equal, key opens with the
            ' password, then certificate and key as a pair. The pair check runs only when both
            ' paths are filled, so a missing certificate leaves "Contraseña correcta" showing.
            ' Empty passwords clear the label.
            If txtContrasena.Text <> "" And txtContrasenaConfirmar.Text <> "" Then
                If txtContrasena.Text = txtContrasenaConfirmar.Text Then
                    Using result As New clsEvlaFen
                        If result.validar_llave(txtLlavePrivada.Text, txtContrasena.Text) Then
                            lblResultadoAsociacion.ForeColor = Color.Green
                            lblResultadoAsociacion.Text = "Contraseña correcta"
                            If txtCertificado.Text <> "" And txtLlavePrivada.Text <> "" Then
                                If result.validar_certificado_y_llave(txtCertificado.Text, txtLlavePrivada.Text, txtContrasena.Text) Then
                                    lblResultadoAsociacion.ForeColor = Color.Green
                                    lblResultadoAsociacion.Text = "Certificado y llave correctos"
                                Else
                                    lblResultadoAsociacion.ForeColor = Color.Red
                                    lblResultadoAsociacion.Text = "Asociación incorrecta de certificados"
                                End If
                            End If
                        Else
                            lblResultadoAsociacion.ForeColor = Color.Red
                            lblResultadoAsociacion.Text = "Contraseña incorrecta"
                        End If
                    End Using
                Else
                    lblResultadoAsociacion.ForeColor = Color.Red
                    lblResultadoAsociacion.Text = "Las contraseñas no coinciden"
                End If
            Else
                lblResultadoAsociacion.ForeColor = Color.Red
                lblResultadoAsociacion.Text = ""
            End If
        End If
        ' The file colours are set even while _estaLlenando is True, so a loaded company shows at
        ' once whether its CSD files still exist.
        txtCertificado.BackColor = If(File.Exists(txtCertificado.Text.Trim), colorValido, colorInvalido)
        txtLlavePrivada.BackColor = If(File.Exists(txtLlavePrivada.Text.Trim), colorValido, colorInvalido)
    End Sub

    ''' <summary>
    ''' Checks the FIEL (used to sign the manifest): the key must open with its password and match
    ''' the certificate. The fields turn green or red and lbxContrasenaFIEL says the result.
    ''' </summary>
    Private Sub validar_contraseña_llaveFIEL()
        ' Both FIEL paths are coloured by file existence before any check, so they show red or
        ' green even when no password has been typed.
        txtCertificadoFIEL.BackColor = If(File.Exists(txtCertificadoFIEL.Text.Trim), colorValido, colorInvalido)
        txtLlavePrivadaFIEL.BackColor = If(File.Exists(txtLlavePrivadaFIEL.Text.Trim), colorValido, colorInvalido)
        If txtContrasenaFIEL.Text <> "" And txtLlavePrivadaFIEL.Text <> "" Then
            Using result As New clsEvlaFen
                If result.validar_llave(txtLlavePrivadaFIEL.Text, txtContrasenaFIEL.Text) Then
                    txtContrasenaFIEL.BackColor = colorValido
                    lbxContrasenaFIEL.ForeColor = Color.Green
                    lbxContrasenaFIEL.Text = "Contraseña correcta"
                    ' The pair is checked only when a certificate path is given. Its success text
                    ' keeps the green colour set above and must match exactly the text
                    ' lbxContrasenaFIEL_TextChanged compares before it enables btnFirmar.
                    If txtCertificadoFIEL.Text <> "" AndAlso Not result.validar_certificado_y_llave(txtCertificadoFIEL.Text, txtLlavePrivadaFIEL.Text, txtContrasenaFIEL.Text) Then
                        txtCertificadoFIEL.BackColor = colorInvalido
                        lbxContrasenaFIEL.ForeColor = Color.Red
                        lbxContrasenaFIEL.Text = "Asociación incorrecta de certificados"
                    ElseIf txtCertificadoFIEL.Text <> "" Then
                        lbxContrasenaFIEL.Text = "Certificado y llave correctos"
                    End If
                Else
                    txtContrasenaFIEL.BackColor = colorInvalido
                    lbxContrasenaFIEL.ForeColor = Color.Red
                    lbxContrasenaFIEL.Text = "Contraseña incorrecta"
                End If
            End Using
        Else
            ' Clearing the text also disables btnFirmar through lbxContrasenaFIEL_TextChanged.
            lbxContrasenaFIEL.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Saves the company, its CSD (copied to the csd folder), regimes and series, as
    ''' EmpresaNuevaControl.Guardar does. Returns True only when everything was saved.
    ''' </summary>
    Public Function Guardar() As Boolean
        Dim resultadoEnvio As Boolean = False

        ' Every check (matching passwords, opening key, required fields) comes before anything is
        ' written to disk, so a refused save leaves no copied files and no database changes.
        If txtContrasena.Text <> txtContrasenaConfirmar.Text Then
            MessageBoxes.Show("No coniciden las contraseñas", "Sin Coincidencia", MessageBoxButtons.OK)
            Return False
        End If

        Using comprobante As New clsEvlaFen
            If Not comprobante.validar_llave(Me.txtLlavePrivada.Text, Me.txtContrasena.Text) Then
                MessageBoxes.Show("Archivo llave no válido ó password incorrecto", "Error en llave privada", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
        End Using

        If Not CamposValidos() Then Return False

        Try
            ' Both CSD files are copied into the csd folder under the startup path, overwriting
            ' any earlier copy. A file already at its destination, for example one saved earlier,
            ' is skipped. A failed copy is reported, but the save still continues below.
            If Not Directory.Exists(Application.StartupPath & "\csd") Then
                Directory.CreateDirectory(Application.StartupPath & "\csd")
            End If
            For Each archivo As TextBox In New TextBox() {txtCertificado, txtLlavePrivada}
                Dim destino As String = Application.StartupPath & "\csd\" & Path.GetFileName(archivo.Text)
                If archivo.Text <> destino Then
                    File.Copy(archivo.Text, destino, True)
                End If
            Next
        Catch ex As Exception
            MessageBoxes.Show("Error interno al copiar sus archivos de certificado." & vbCrLf & ex.Message, "Error interno", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' The paths are pointed at the csd folder; for example, "D:\sat\a.cer" becomes StartupPath
        ' & "\csd\a.cer". The flag makes any validation reached through these text changes skip
        ' its key checks.
        _estaLlenando = True
        Me.txtCertificado.Text = Application.StartupPath & "\csd\" & Path.GetFileName(Me.txtCertificado.Text)
        Me.txtLlavePrivada.Text = Application.StartupPath & "\csd\" & Path.GetFileName(Me.txtLlavePrivada.Text)
        _estaLlenando = False

        Using empresa As New clsEmpresas
            ' The regimes are handed to the same clsEmpresas object before insertar_empresa or
            ' actualizar_datos runs on it.
            For i As Integer = 0 To dgvRegimen.RowCount - 1
                empresa.agregar_regimen(dgvRegimen.Rows(i).Cells("idRegimen").Value)
            Next

            ' An unticked logo box saves an empty logo path, whatever txtLogoArchivo holds.
            Dim arcLogo As String = If(chbLogo.Checked, Me.txtLogoArchivo.Text, "")
            ' Code 0 means a new company and is passed as is to insertar_empresa; any other code
            ' updates that company.
            If _codigoSucursal = 0 Then
                empresa.insertar_empresa(_codigoSucursal, Me.txtRazonSocial.Text, Me.txtCURP.Text,
                                         Me.txtNombreComercial.Text, Me.txtTelefono.Text,
                                         Me.txtSitioWeb.Text, Me.txtCorreoElectronico.Text,
                                         Me.txtLemaPublicitario.Text, Me.txtCalle.Text,
                                         Me.txtNoExt.Text, Me.txtNoInt.Text,
                                         Me.cbxColonia.Text, Me.cbxLocalidad.Text,
                                         Me.txtReferencia.Text, Me.cbxMunicipio.Text,
                                         Me.cbxEstado.Text, Me.txtPais.Text,
                                         Me.txtCP.Text, Me.txtCertificado.Text,
                                         Me.txtLlavePrivada.Text, Me.txtContrasena.Text,
                                         Me.txtCarpetaXML.Text, Me.txtCarpetaPDF.Text, Me.txtCarpetaPagos.Text, arcLogo, txtPagare.Text, txtRegistroPatronal.Text, txtRFC.Text, strUsuario, strContrasena)
            Else
                empresa.actualizar_datos(Me.txtRazonSocial.Text, Me.txtCURP.Text,
                                         Me.txtNombreComercial.Text, Me.txtTelefono.Text,
                                         Me.txtSitioWeb.Text, Me.txtCorreoElectronico.Text,
                                         Me.txtLemaPublicitario.Text, Me.txtCalle.Text,
                                         Me.txtNoExt.Text, Me.txtNoInt.Text,
                                         Me.cbxColonia.Text, Me.cbxLocalidad.Text,
                                         Me.txtReferencia.Text, Me.cbxMunicipio.Text,
                                         Me.cbxEstado.Text, Me.txtPais.Text,
                                         Me.txtCP.Text, Me.txtCertificado.Text,
                                         Me.txtLlavePrivada.Text, Me.txtContrasena.Text,
                                         Me.txtCarpetaXML.Text, Me.txtCarpetaPDF.Text, Me.txtCarpetaPagos.Text, arcLogo, txtPagare.Text, txtRegistroPatronal.Text, _codigoSucursal, txtRFC.Text, strUsuario, strContrasena)
            End If

            ' Series are saved only after the company is saved without error. They are keyed by
            ' txtSucursal.Text, which txtSucursal_TextChanged has copied into every row.
            If empresa.mensajeDeError = "" AndAlso TypeOf dgvSeries.DataSource Is DataTable Then
                empresa.guardar_series(Me.txtSucursal.Text, CType(dgvSeries.DataSource, DataTable))
            End If

            ' The error is checked after both the company and series steps, so a failure in either
            ' one keeps the result False.
            If empresa.mensajeDeError <> "" Then
                MessageBoxes.Show("No se pudo guardar la información" & vbCrLf & empresa.mensajeDeError,
                                  "Error al actualizar", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                empresa.actualizar_cuentas_empresas()
                ' The manifest is recorded only if EnviarManifiesto succeeded earlier in this
                ' session; manifiestoConfirmado alone does not trigger it.
                If manifiestoEnviado Then empresa.firmarManifiestoEmpresa(_codigoSucursal, True)
                resultadoEnvio = True
                MessageBoxes.Show("Se ha guardado la información de forma correcta", "Éxito", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End Using

        GC.Collect()
        Return resultadoEnvio
    End Function

    ''' <summary>
    ''' The company screen's required fields; the first one missing is reported and its page shown.
    ''' </summary>
    Private Function CamposValidos() As Boolean
        ' Fields are checked in page order, and only the first gap is reported. For example, CP
        ' "4500" has length 4, so its message shows and pageUbicacionFiscal opens, unless an
        ' earlier field is already missing.
        Dim faltante As String = ""
        Dim pagina As WizardPage = pageDatosGenerales
        If txtSucursal.Text.Trim = "" Then
            faltante = "No ha colocado un número de sucursal"
        ElseIf txtRazonSocial.Text.Trim = "" Then
            faltante = "No ha colocado el nombre o razón social"
        ElseIf txtCalle.Text = "" Then
            faltante = "La calle del domicilio fiscal es requerido" : pagina = pageUbicacionFiscal
        ElseIf cbxMunicipio.Text.Trim = "" Then
            faltante = "El municipio/delegación del domicilio fiscal es requerido" : pagina = pageUbicacionFiscal
        ElseIf cbxEstado.Text.Trim = "" Then
            faltante = "El estado del domicilio fiscal es requerido" : pagina = pageUbicacionFiscal
        ElseIf txtCP.Text.Length <> 5 Then
            faltante = "El código postal debe tener 5 digitos" : pagina = pageUbicacionFiscal
        End If
        If faltante = "" Then Return True
        MessageBoxes.Show(faltante, "Campo requerido", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Wizard1.SelectedPage = pagina
        Return False
    End Function

End Class
End Namespace
