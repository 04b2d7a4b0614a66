' Prepares and checks the data-entry form for a company and its branch: it fills default values,
' folders and a default invoice series, applies edition limits, colors path fields by whether they
' exist, validates required fields, and handles the file and folder pickers. The Load handler sets
' the order of work. It first applies free-edition restrictions and fills the combos. It runs
' DatosDeInicio only for a new company (_empresaID = 0), then calls LlenarDatos, adds a default
' Z000 series, and finally runs delimitaVersiones and ObtenerSeries. The methods share state
' through the form's controls and through the fields _empresaID, _esPrimeraVez, strRFC and
' manifiestoConfirmado.
Imports MetroBill.clsValidadores
Imports System.IO


Namespace MetroBill
Partial Public Class EmpresaNuevaControl
    Inherits System.Windows.Forms.UserControl

#Region "METODOS PRIVADOS"

#Region "M. GENERALES"

    ''' <summary>
    ''' Each of the three paths is handled on its own: an empty argument means use the matching
    ''' folder under the application's startup path, which is created if it does not exist yet. A
    ''' non-empty argument is copied to the text box as it is, with no existence check. In VB,
    ''' Nothing compares equal to "", so a Nothing argument also gets the default folder, but a
    ''' string of only spaces does not.
    ''' </summary>
    Private Sub asignar_carpeta_defatul(ByVal dirXML As String, ByVal dirPDF As String, ByVal dirPagos As String)

        'si dir xml vacío crea carpeta predeterminada
        If dirXML = "" Then
            If Not Directory.Exists(Application.StartupPath & "\documentos\xml") Then
                Directory.CreateDirectory(Application.StartupPath & "\documentos\xml")
            End If
            txtCarpetaXML.Text = Application.StartupPath & "\documentos\xml"
        Else
            txtCarpetaXML.Text = dirXML
        End If

        'si directorio de pdf vacío crea carpeta predeterminada
        If dirPDF = "" Then
            If Not Directory.Exists(Application.StartupPath & "\documentos\pdf") Then
                Directory.CreateDirectory(Application.StartupPath & "\documentos\pdf")
            End If
            txtCarpetaPDF.Text = Application.StartupPath & "\documentos\pdf"
        Else
            txtCarpetaPDF.Text = dirPDF
        End If

        'si carpeta de pagos vacía crea carpeta predeterminada
        If dirPagos = "" Then
            If Not Directory.Exists(Application.StartupPath & "\documentos\pagos") Then
                Directory.CreateDirectory(Application.StartupPath & "\documentos\pagos")
            End If
            txtCarpetaPagos.Text = Application.StartupPath & "\documentos\pagos"
        Else
            txtCarpetaPagos.Text = dirPagos
        End If

    End Sub

    ''' <summary>
    ''' Adds one series row to the DataTable bound to dgvSeries, using the current branch text as
    ''' its sucursal and fixed values for tipo (0) and vigente (True). The grid must be bound to a
    ''' DataTable: the cast on the next line is outside the Try, so any other DataSource raises to
    ''' the caller. Errors while filling or adding the row are only shown in a message box, and the
    ''' row is then not added.
    ''' </summary>
    Private Sub AgregarSerie(ByVal serie As String, ByVal inicioFolio As Integer, ByVal finFolio As Integer, ByVal ultimoFolio As Integer)
        Dim row As DataRow = CType(dgvSeries.DataSource, DataTable).NewRow()
        Try

            row("sucursal") = txtSucursal.Text
            row("serie") = serie
            row("inicioFolio") = inicioFolio
            row("finFolio") = finFolio
            row("ultimoFolio") = ultimoFolio
            row("tipo") = 0
            row("vigente") = True


            CType(dgvSeries.DataSource, DataTable).Rows.Add(row)
            ' The branch column is hidden after every add, because every row holds the same branch
            ' value.
            dgvSeries.Columns("Sucursal").Visible = False

        Catch ex As Exception
            MessageBoxes.Show("Error interno:" & ControlChars.NewLine & ex.Message, _
            "Error al cargar las series.", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        row = Nothing
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Adds the default Z000 series (folios 1 to 10000, last used 0) only when the grid has no data
    ''' rows. The row count that means "empty" depends on the edition. With AllowUserToAddRows True,
    ''' the grid shows one blank placeholder row, so an empty grid reports RowCount = 1. In the free
    ''' edition adding is turned off, so an empty grid reports 0.
    ''' </summary>
    Private Sub ObtenerSeries()

        Dim seAgrego As Boolean = False

        Select Case My.Settings.TipoVersion
            Case 1 ' versiones gratuitas
                'no puede modificar, ni borrar, solo series z'S
                dgvSeries.AllowUserToAddRows = False

                'Deshabilita el borrado de las filas del grid
                dgvSeries.AllowUserToDeleteRows = False
                ' In the free edition the user cannot add or delete rows, and the folio range,
                ' last folio and vigente columns are locked, so only the series name stays
                ' editable.
                dgvSeries.Columns("ColumnInicio").ReadOnly = True
                dgvSeries.Columns("ColumnFin").ReadOnly = True
                dgvSeries.Columns("ColumnUltimo").ReadOnly = True
                dgvSeries.Columns("ColumnVigente").ReadOnly = True


                If dgvSeries.RowCount = 0 Then
                    seAgrego = True
                End If

            Case Else 'versiones basica, profesional
                If dgvSeries.RowCount = 1 Then
                    seAgrego = True
                End If

        End Select

        ' Load has already added Z000 if the grid had a single row. After that add the count is no
        ' longer 1, or it drops from 2 to 1 once the free edition removes the placeholder row.
        ' Either way no second Z000 is added here.
        If seAgrego Then
            AgregarSerie("Z000", 1, 10000, 0)
        End If
        seAgrego = Nothing
        GC.Collect()

    End Sub

    ''' <summary>
    ''' Fills only the fields that are still empty, so values already loaded for an existing record
    ''' are kept. Load calls it only for a new company.
    ''' </summary>
    Private Sub DatosDeInicio()
        Dim objFun As New clsFunciones

        'sugiere ID de sucursal
        If txtSucursal.Text = "" Then
            ' The suggested branch number is whatever generar_codigo returns, converted to text.
            Dim clsEmp As New clsEmpresas
            txtSucursal.Text = clsEmp.generar_codigo.ToString()
            clsEmp.Dispose()
            GC.Collect()
        End If


        ' AgregarRegimen runs only when the regime grid is empty, so calling this method again
        ' does not add duplicate regimes.
        If dgvRegimen.RowCount = 0 Then
            AgregarRegimen()
        End If


        'lugar de expedición
        If txtPais.Text = "" Then
            txtPais.Text = "México"
        End If

        If txtArchivoLogo.Text = "" Then
            txtArchivoLogo.Text = Application.StartupPath & "\imagenes\evlafen.jpg"
        End If

        'establecer rutas predeterminadas
        If txtCarpetaXML.Text = "" Then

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

        objFun.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Sets each path field to colorValido or colorInvalido depending on whether the file or folder
    ''' exists right now. The certificate, key and folder paths are trimmed before the check, but
    ''' the logo path is checked as typed.
    ''' </summary>
    Private Sub IndicadorDeColores()
        Dim objFunc As New clsFunciones

        If System.IO.File.Exists(Trim(txtArchivoCertificado.Text)) Then
            txtArchivoCertificado.BackColor = colorValido
        Else
            txtArchivoCertificado.BackColor = colorInvalido
        End If

        If System.IO.File.Exists(Trim(txtArchivoLlavePrivada.Text)) Then
            txtArchivoLlavePrivada.BackColor = colorValido
        Else
            txtArchivoLlavePrivada.BackColor = colorInvalido
        End If

        If IO.Directory.Exists(Trim(txtCarpetaXML.Text)) Then
            txtCarpetaXML.BackColor = colorValido
        Else
            txtCarpetaXML.BackColor = colorInvalido
        End If

        If IO.Directory.Exists(Trim(txtCarpetaPagos.Text)) Then
            txtCarpetaPagos.BackColor = colorValido
        Else
            txtCarpetaPagos.BackColor = colorInvalido
        End If

        ' A missing logo is marked invalid only when chbLogo is checked. Otherwise the logo field
        ' keeps whatever background color it already had.
        If System.IO.File.Exists(txtArchivoLogo.Text) Then
            txtArchivoLogo.BackColor = colorValido
        Else
            If chbLogo.Checked Then txtArchivoLogo.BackColor = colorInvalido
        End If

        If IO.Directory.Exists(Trim(txtCarpetaPDF.Text)) Then
            txtCarpetaPDF.BackColor = colorValido
        Else
            txtCarpetaPDF.BackColor = colorInvalido
        End If

        objFunc.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Loads the regimes linked to the branch number in txtSucursal and appends them to the unbound
    ''' regime grid. If the text is not a valid Long, TryParse leaves sucursalID at 0, and the query
    ''' then looks for branch 0.
    ''' </summary>
    Private Sub LlenarRegimen()
        Dim bd As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))
        Dim dt As DataTable
        Dim sucursalID As Long
        Long.TryParse(txtSucursal.Text.Trim, sucursalID)
        ' Each regime is shown as "clave-descripcion". For example, clave 601 with description
        ' General gives "601-General", and that text is also the key used by the duplicate check
        ' below.
        dt = bd.consultar_tabla("SELECT reg_ID AS idRegimen, reg_clave + '-' + reg_descripcion AS Regimen FROM rel_empresa_regimen, cat_RegimenFiscal WHERE rel_empresaID = " & sucursalID.ToString() & " AND rel_regimenID = reg_ID")

        ' The connector reports failure through mensaje_de_error rather than an exception, so any
        ' non-empty text means the rows are not used.
        If bd.mensaje_de_error <> "" Then
            MessageBoxes.Show("Hubo un error al ejecutar la consulta" & ControlChars.NewLine & "Contacte a soporte técnico" & ControlChars.NewLine & _
            bd.mensaje_de_error, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            'añadir las filas al grid
            Dim y As Integer
            For y = 0 To (dt.Rows.Count - 1)
                ' Rows whose display text is already in the grid are skipped, so regimes added
                ' earlier by the user or by AgregarRegimen are not repeated.
                If Not regimenExiste(dt.Rows(y).Item("Regimen").ToString) Then
                    dgvRegimen.Rows.Add()

                    With dgvRegimen.Rows(dgvRegimen.RowCount - 1)
                        .Cells("idRegimen").Value = dt.Rows(y).Item("idRegimen").ToString
                        .Cells("REGIMEN").Value = dt.Rows(y).Item("Regimen").ToString
                    End With
                End If
            Next
        End If

        bd.Dispose()
        dt.Dispose()

        GC.Collect()

    End Sub

    ''' <summary>
    ''' Edition 1 hides the branches tab. Editions 2 and 3 fill cbxSucursales for the current
    ''' _empresaID and show the tab. Any other TipoVersion value leaves the tab's visibility as it
    ''' was.
    ''' </summary>
    Private Sub delimitaVersiones()
        Select Case My.Settings.TipoVersion
            Case 1 'versiones gratuitas
                tabSucursales.Visible = False

            Case 2 'versiones básica

                Using clsS As New clsSucursales
                    clsS.colocar_sucursales(cbxSucursales, _empresaID)
                End Using


                tabSucursales.Visible = True

            Case 3 'versiones profesional y ambas

                Using clsS As New clsSucursales
                    clsS.colocar_sucursales(cbxSucursales, _empresaID)
                End Using

                tabSucursales.Visible = True

        End Select

    End Sub

#End Region

#Region "FUNCIONES DE VALIDACIÓN"

    ''' <summary>
    ''' Checks the required fields in a fixed order and stops at the first failure, returning False.
    ''' With mostrarErrores True it also shows a warning and moves focus to the field at fault; with
    ''' False it is a silent check. The order decides which single message the user sees when
    ''' several fields are empty.
    ''' </summary>
    Private Function CamposValidos(ByVal mostrarErrores As Boolean) As Boolean

        If txtSucursal.Text.Trim = "" Then
            If mostrarErrores = True Then
                MessageBoxes.Show("No ha colocado un número de sucursal", "sin sucursal", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.tabDatosGenerales.Select()
                txtSucursal.Focus()
            End If

            Return False

        ElseIf My.Settings.TipoDesarrollo >= 4 AndAlso strRFC = "" Then

            If mostrarErrores = True Then
                MessageBoxes.Show("Debe introducir un RFC válido", "RFC incorrecto", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.tabDatosGenerales.Select()
                txtRFC.Focus()
                txtRFC.Select(txtRFC.Text.Length, 0)
            End If

            Return False

        ElseIf txtRazonSocial.Text.Trim = "" Then

            If mostrarErrores = True Then
                MessageBoxes.Show("No ha colocado el nombre o razón social", "Sin razón social", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.tabDatosGenerales.Select()
                txtRazonSocial.Focus()
            End If

            Return False

        ElseIf txtCalle.Text = "" Then
            If mostrarErrores Then
                MessageBoxes.Show("La calle del domicilio fiscal es requerido", "Campo requerido", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.tabDomicilioFiscal.Select()
                txtCalle.Focus()
            End If
            Return False
        ElseIf cbxMunicipio.Text.Trim = "" Then
            If mostrarErrores Then
                MessageBoxes.Show("El municipio/delegación del domicilio fiscal es requerido", "Campo requerido", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.tabDomicilioFiscal.Select()
                cbxMunicipio.Focus()
            End If
            Return False
        ElseIf cbxEstado.Text.Trim = "" Then
            If mostrarErrores Then
                MessageBoxes.Show("El estado del domicilio fiscal es requerido", "Campo requerido", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.tabDomicilioFiscal.Select()
                cbxEstado.Focus()
            End If
            Return False
        ElseIf txtCP.Text = "" Then
            If mostrarErrores Then
                MessageBoxes.Show("El código postal del domicilio fiscal es requerido", "Campo requerido", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.tabDomicilioFiscal.Select()
                txtCP.Focus()
            End If
            Return False
        ElseIf txtCP.Text.Length <> 5 Then
            If mostrarErrores Then
                MessageBoxes.Show("El código postal debe tener 5 digitos", "Código postal incorrecto", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.tabDomicilioFiscal.Select()
                txtCP.Focus()
            End If
            Return False

        ElseIf dgvRegimen.RowCount = 0 Then
            If mostrarErrores Then
                MessageBoxes.Show("No ha seleccionado ningún régimen fiscal", "Sin régimen", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.tabDatosGenerales.Select()
                cbxRegimen.Focus()
            End If
            Return False
        Else
            ' On the first successful validation while the RFC is editable, the web query result
            ' is stored in manifiestoConfirmado and the RFC is locked. Later successful calls skip
            ' the query because ReadOnly is then True.
            If Not txtRFC.ReadOnly Then
                Using clsEmp As New clsEmpresas
                    manifiestoConfirmado = clsEmp.ConulstaWebManifiestoFirmado(txtRFC.Text)
                End Using


                txtRFC.ReadOnly = True
            End If
            Return True

        End If

    End Function


    ''' <summary>
    ''' Searches the REGIMEN column for an exact, case-sensitive text match. If no row matches, the
    ''' function ends without a Return and VB gives the Boolean default False. Every row scanned
    ''' needs a value in REGIMEN, because ToString is called on it.
    ''' </summary>
    Private Function regimenExiste(ByVal strRegimen As String) As Boolean
        For x As Integer = 0 To dgvRegimen.RowCount - 1
            If dgvRegimen.Rows(x).Cells("REGIMEN").Value.ToString = strRegimen Then
                Return True
            End If
        Next
    End Function

#End Region

#Region "CONTROLES EXTERNOS"

    ''' <summary>
    ''' Runs once when the control loads. For a new company it marks the first-time state and fills
    ''' defaults before LlenarDatos runs. The series and edition setup comes last, so it sees the
    ''' grid as LlenarDatos left it.
    ''' </summary>
    Private Sub EmpresaNuevaControl_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Dim objEmpresa As New clsEmpresas

        ' The free edition turns off the logo, phone, web page, slogan and pagaré fields and fills
        ' each one with strMensVersionGratuita.
        If My.Settings.TipoVersion = 1 Then
            chbLogo.Enabled = False
            txtArchivoLogo.Enabled = False
            btnLogo.Enabled = False
            txtArchivoLogo.Text = strMensVersionGratuita

            txtTelefono.Enabled = False
            txtTelefono.Text = strMensVersionGratuita

            txtPagina.Enabled = False
            txtPagina.Text = strMensVersionGratuita

            txtSlogan.Enabled = False
            txtSlogan.Text = strMensVersionGratuita

            txtPagare.Enabled = False
            txtPagare.Text = strMensVersionGratuita

        End If

        'LLENA LOS CONTROLES QUE LO REQUIERAN
        'REGIMEN FISCAL
        objEmpresa.colocar_regimenes(cbxRegimen)

        'LLENA LOS CONTROLES QUE LO REQUIERAN CON EL TIPO DE COMPROBANTE
        ' clsEmpresas
        objEmpresa.colocar_tipoComprobantes(Tipo)

        'Determinar si la forma es de empresa por primera vez
        'Por ID de empresa
        If _empresaID = 0 Then
            _esPrimeraVez = True
            'los mestros desarrolladores pueden cambiar el rfc de nacional a estrangero

            DatosDeInicio()

            ' For a new company the RFC can be typed only when TipoDesarrollo is 4 or more. For an
            ' existing company ReadOnly is left as it already was.
            If My.Settings.TipoDesarrollo >= 4 Then
                txtRFC.ReadOnly = False
            Else
                txtRFC.ReadOnly = True
            End If


        End If

        'Botón de verificar
        If My.Settings.TipoDesarrollo >= 4 Then
            btnVerificarRFC.Visible = True
        Else
            btnVerificarRFC.Visible = False
        End If


        'LLENAR DATOS EN LOS CONTROLES
        LlenarDatos()

        ' If the grid has only its blank placeholder row after LlenarDatos, the default Z000
        ' series is added here, before ObtenerSeries applies the edition rules.
        If dgvSeries.Rows.Count = 1 Then

            AgregarSerie("Z000", 1, 10000, 0)

        End If


        delimitaVersiones()
        ObtenerSeries()

        objEmpresa.Dispose()
        GC.Collect()
    End Sub

#Region "VISUAL COMPONENTS CLICK EVENTS"


    ''' <summary>
    ''' After a certificate is chosen, VerificarCertifcado(False) runs before the comparison, so
    ''' txtRFCCertidicado holds the RFC it produced.
    ''' </summary>
    Private Sub btnECertificado_Click(sender As System.Object, e As System.EventArgs) Handles btnECertificado.Click
        Dim fg As New OpenFileDialog
        fg.Title = "Buscar Llave Publica, Certificado *.cer"
        fg.DefaultExt = ".cer"
        fg.Filter = "Archivo CER (*.cer)|*.cer"
        fg.FilterIndex = 1
        fg.FileName = ""

        If fg.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtArchivoCertificado.Text = fg.FileName
            VerificarCertifcado(False)
            ' VB reads this line as ((cert = rfc) = True) Or (rfc = ""). The warning shows only
            ' when the user has typed an RFC that differs from the certificate's. For example, RFC
            ' "" or matching text shows nothing, but "AAA010101AAA" against "BBB010101BBB" warns.
            ' The chosen path stays in the text box either way.
            If txtRFCCertidicado.Text = txtRFC.Text = True Or txtRFC.Text = "" Then 'No está validando la bandera de verificación
            Else

                MessageBoxes.Show("El certificado no coincide con su RFC introducido." & ControlChars.NewLine & _
                "Por favor introduzca un certificado correcto." & ControlChars.NewLine & _
                "Archivo de certificado inválido.", "ADVERTENCIA", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If

        End If

        fg.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' CheckFileExists makes the dialog accept only a file that exists, so the field is marked
    ''' valid at once without calling IndicadorDeColores.
    ''' </summary>
    Private Sub btnELlave_Click(sender As System.Object, e As System.EventArgs) Handles btnELlave.Click
        Dim fg As New OpenFileDialog
        fg.Filter = "Archivos Llave|*.key"
        fg.CheckFileExists = True
        fg.FileName = "Llave"

        If fg.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtArchivoLlavePrivada.Text = fg.FileName
            txtArchivoLlavePrivada.BackColor = colorValido
        End If

        fg.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' The dialog filter lists four extensions, but the check below also accepts .jpeg, .tiff and
    ''' .swf if the user types such a name. The extension is lowercased, so ".PNG" is accepted.
    ''' </summary>
    Private Sub btnLogo_Click(sender As System.Object, e As System.EventArgs) Handles btnLogo.Click
        Dim fg As New OpenFileDialog
        fg.Filter = "Imagen Logo|*.jpg; *.bmp; *.gif; *.png;"
        fg.CheckFileExists = True
        fg.FileName = "Logo"

        If fg.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim imginfo As String = System.IO.Path.GetExtension(fg.FileName).ToLower()

            If imginfo.ToLower = ".jpg" Or imginfo.ToLower = ".bmp" Or _
               imginfo.ToLower = ".gif" Or imginfo.ToLower = ".png" Or _
               imginfo.ToLower = ".jpeg" Or imginfo.ToLower = ".tiff" Or _
               imginfo.ToLower = ".swf" Then

                Dim infoFile = New IO.FileInfo(fg.FileName)
                ' The limit is 7 × 1024 × 1024 = 7,340,032 bytes. Because the test is >=, a file
                ' of exactly that size is rejected and a file one byte smaller is accepted.
                Dim sizeFile As Long = 7 * 1024 * 1024

                If (infoFile.Length >= sizeFile) Then
                    MessageBoxes.Show("El tamaño de la imagen supera al máximo recomendable de 7 Mb." & ControlChars.NewLine & _
                    "Por favor introduzca una archivo de imagen más pequeño.", "Archivo de imágen demasiado grande", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    ' Only an accepted image updates the path, the color and the preview. After a
                    ' rejection, the previous logo stays in place.
                    txtArchivoLogo.BackColor = colorValido
                    txtArchivoLogo.Text = fg.FileName
                    pibLogo.ImageLocation = fg.FileName
                End If
            Else
                MessageBoxes.Show("El archivo " & System.IO.Path.GetFileName(fg.FileName) & " no es un archivo de tipo imagén válido para su logotipo." & ControlChars.NewLine & _
                "Por favor introduzca un archivo de imagen válido.", "Archivo de imágen inválido", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If

        fg.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Works the same way as btnLogo_Click, but it fills the branch logo path and preview instead
    ''' of the company logo.
    ''' </summary>
    Private Sub btnLogoSuc_Click(sender As System.Object, e As System.EventArgs) Handles btnLogoSuc.Click
        Dim fg As New OpenFileDialog
        fg.Filter = "Imagen Logo|*.jpg; *.bmp; *.gif; *.png;"
        fg.CheckFileExists = True
        fg.FileName = "Logo"

        If fg.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim imginfo As String = System.IO.Path.GetExtension(fg.FileName).ToLower()

            If imginfo.ToLower = ".jpg" Or imginfo.ToLower = ".bmp" Or _
               imginfo.ToLower = ".gif" Or imginfo.ToLower = ".png" Or _
               imginfo.ToLower = ".jpeg" Or imginfo.ToLower = ".tiff" Or _
               imginfo.ToLower = ".swf" Then

                Dim infoFile = New IO.FileInfo(fg.FileName)
                Dim sizeFile As Long = 7 * 1024 * 1024

                If (infoFile.Length >= sizeFile) Then
                    MessageBoxes.Show("El tamaño de la imagen supera al máximo recomendable de 7 Mb." & ControlChars.NewLine & _
                    "Por favor introduzca una archivo de imagen más pequeño.", "Archivo de imágen demasiado grande", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    txtRutaLogoSuc.BackColor = colorValido
                    txtRutaLogoSuc.Text = fg.FileName
                    pibLogoSuc.ImageLocation = fg.FileName
                End If
            Else
                MessageBoxes.Show("El archivo " & System.IO.Path.GetFileName(fg.FileName) & " no es un archivo de tipo imagén válido para su logotipo." & ControlChars.NewLine & _
                "Por favor introduzca un archivo de imagen válido.", "Archivo de imágen inválido", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If

        fg.Dispose()
        GC.Collect()
    End Sub


    ''' <summary>
    ''' The chosen folder is marked valid without checking that it exists, and cancelling leaves the
    ''' current path and color unchanged.
    ''' </summary>
    Private Sub btnEPDF_Click(sender As System.Object, e As System.EventArgs) Handles btnEPDF.Click
        Dim fldr As New FolderBrowserDialog


        If fldr.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtCarpetaPDF.Text = fldr.SelectedPath
            txtCarpetaPDF.BackColor = colorValido
        End If

        fldr.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Works the same way as the PDF picker, for the XML output folder.
    ''' </summary>
    Private Sub btnEXML_Click(sender As System.Object, e As System.EventArgs) Handles btnEXML.Click
        Dim fldr As New FolderBrowserDialog


        If fldr.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtCarpetaXML.Text = fldr.SelectedPath
            txtCarpetaXML.BackColor = colorValido
        End If

        fldr.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Works the same way as the other folder pickers, for the payments folder.
    ''' </summary>
    Private Sub btnECarpetaPagos_Click(sender As System.Object, e As System.EventArgs) Handles btnLogo.DragLeave, btnEPagos.Click
        Dim fldr As New FolderBrowserDialog


        If fldr.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtCarpetaPagos.Text = fldr.SelectedPath
            txtCarpetaPagos.BackColor = colorValido
        End If

        fldr.Dispose()
        GC.Collect()
    End Sub

#End Region

#End Region

#End Region

End Class
End Namespace
