' Drives the company setup wizard inside a slide panel: on load it fills the company combo,
' decides whether this is a first run and which page to open, and the page-changing handler then
' routes Next and Back between welcome, terms, licence, general data and storage pages. Several
' handlers share the estaLlenando/_estaLlenando flag, set while combos are filled in code so that
' selection-change handlers skip their reload work. Certificate, key, logo, folder and licence
' buttons each open a dialog, write the chosen path into a text box and mark it with colorValido
' when accepted. Licence presence is judged by a Licencia.lic file in the application folder or by
' TipoDesarrollo being 4 or more.
Imports System.ComponentModel
Imports DevComponents
Imports System.Windows.Forms.VisualStyles.VisualStyleElement


Imports System.Data.OleDb
Imports System.Data.Sql
Imports clsConectorBD.clsConectorBD

Imports System.Linq
Imports System.Data.SqlClient
Imports Ionic.Zip
Imports System.IO
Imports System.Xml.XPath
Imports System.Web
Imports System.Security.Permissions

Imports System.Runtime.Serialization.Formatters.Binary
Imports MetroBill

Namespace MetroBill
Partial Public Class TutorialControl
    Inherits DevComponents.DotNetBar.Controls.SlidePanel

    Private Sub TutorialControl_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' The manifest page starts hidden; the end of this method may still select it directly
        ' when the manifest is unconfirmed on a later run.
        pageManifiesto.Visible = False
        If File.Exists(rutaManifiesto) Then
            wbManifiesto.Url = New Uri(rutaManifiesto)
        End If

        Dim objBD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim objEmpresa As New clsEmpresas
        ' The flag stays set until after ObtenerSeries, so that SelectedIndexChanged events raised
        ' while cbxEmpresa is filled do not trigger cbxEmpresa_SelectedIndexChanged's reload and
        ' company switch.
        estaLlenando = True
        Try
            objEmpresa.colocar_empresas(cbxEmpresa)
            objEmpresa.colocar_tipoComprobantes(Tipo)
            ' If filling the combos throws, the error is only logged and loading goes on;
            ' _codigoSucursal then keeps whatever value it had, and the zero branch below still
            ' runs.
            _codigoSucursal = CInt(cbxEmpresa.SelectedValue)
            cargarResaltadores()
        Catch ex As Exception
            MessageBoxes.Log("Error al cargar las empresas en wizard", ex.Message)
        End Try

        ' TipoVersion equal to 1 locks the logo, phone, web site and slogan fields and writes
        ' strMensVersionGratuita into them.
        Dim versionGratis = My.Settings.TipoVersion = 1

        If versionGratis Then
            chbLogo.Enabled = False
            txtLogoArchivo.Enabled = False
            btnLogoArchivo.Enabled = False
            txtCertificado.Text = strMensVersionGratuita

            txtTelefono.Enabled = False
            txtTelefono.Text = strMensVersionGratuita

            txtSitioWeb.Enabled = False
            txtSitioWeb.Text = strMensVersionGratuita

            txtLemaPublicitario.Enabled = False
            txtLemaPublicitario.Text = strMensVersionGratuita

        End If

        ' The same variable is reused with a different meaning: TipoDesarrollo of 4 or more shows
        ' the RFC entry and verify button and hides the licence page and the note.
        versionGratis = My.Settings.TipoDesarrollo >= 4

        If versionGratis Then
            btnRFCVerificar.Visible = True
            txtRFC.Visible = True
            lblRFC.Visible = True
            lblNota.Visible = False
            pageLicencia.Visible = False
        End If

        lblCargarLicencia.Text = "Si ya cuenta con una licencia de " _
                                & My.Settings.NombreProducto _
                                & " seleccione el archivo de licencia para cargarlo"


        ' With no selected branch code, data is still loaded when cat_empresas holds exactly one
        ' row, using that single branch; with zero or several rows nothing is loaded.
        If Not _codigoSucursal = 0 Then
            LlenarDatos()
        Else
            Dim conteo = CInt(objBD.ejecutar_escalar("SELECT COUNT(*) FROM cat_empresas"))
            If conteo = 1 Then
                _codigoSucursal = objEmpresa.obtener_codigo_sucursal_unica()
                LlenarDatos()
            End If
        End If

        ' Conditions are only checked when LlenarDatos has put a branch name into txtSucursal.
        If txtSucursal.Text <> "" Then
            objEmpresa.cumple_condiciones(cbxEmpresa.SelectedValue.ToString, False)
        End If

        ' A non-empty error message from cumple_condiciones together with an empty regimen grid is
        ' treated as a first run. Setup data is initialised, RFC becomes editable, the terms page
        ' is loaded if the file exists, and _esPrimeraVez is set, which the page-changing handler
        ' uses to force the terms page.
        If objEmpresa.mensajeDeError <> "" Then
            If (dgvRegimen.Rows.Count = 0) Then
                DatosDeInicio()
                txtRFC.ReadOnly = False
                If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\legal\Terminos_y_Condiciones.htm") Then
                    wbrTerminos.Url = New Uri(My.Application.Info.DirectoryPath & "\legal\Terminos_y_Condiciones.htm")
                End If
                _esPrimeraVez = True
            Else
                chbTerminos.Checked = True
                pageDatosGenerales.BackButtonVisible = DevComponents.DotNetBar.eWizardButtonState.True
                Wizard1.NavigateNext()
            End If

        Else
            ' No error from the condition check: same skip ahead as above, with Back enabled on
            ' the general data page.
            Wizard1.NavigateNext()
            pageDatosGenerales.BackButtonVisible = DevComponents.DotNetBar.eWizardButtonState.True
            chbTerminos.Checked = True
        End If

        ' ObtenerSeries runs while the filling flag is still set, so any combo events it raises
        ' are ignored as well.
        ObtenerSeries()
        estaLlenando = False

        objBD.Dispose()
        objEmpresa.Dispose()
        GC.Collect()

        ' On any run that is not the first, an unconfirmed manifest takes the user straight to the
        ' manifest page, overriding the navigation done above.
        If (Not manifiestoConfirmado) And (Not _esPrimeraVez) Then
            Wizard1.SelectedPage = pageManifiesto
        End If

    End Sub

    ''' <summary>
    ''' Asks for confirmation, then deletes the grid's current row; an empty grid does nothing.
    ''' </summary>
    Private Sub btnQuitarRegimen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim objRow As DataGridViewRow
        If dgvRegimen.RowCount > 0 Then
            If MessageBoxes.Show("¿Desea quitar este régimen fiscal?", "Confirme acción", _
                      MessageBoxButtons.OKCancel, MessageBoxIcon.Error) _
                    = DialogResult.OK Then
                objRow = dgvRegimen.CurrentRow
                dgvRegimen.Rows.RemoveAt(objRow.Index)
                objRow = Nothing
            End If
        End If
    End Sub


    ''' <summary>
    ''' After choosing a .cer file, VerificarCertifcado(False) runs. A warning follows only when
    ''' txtRFCCertificado differs from a non-empty txtRFC. An empty RFC box, or matching values,
    ''' shows no warning. The chosen path stays in the box either way.
    ''' </summary>
    Private Sub btnECertificado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCertificado.Click
        Dim ofdExaminar As OpenFileDialog = New OpenFileDialog
        ofdExaminar.Title = "Buscar Llave Publica, Certificado *.cer"
        ofdExaminar.DefaultExt = ".cer"
        ofdExaminar.Filter = "Archivo CER (*.cer)|*.cer"
        ofdExaminar.FilterIndex = 1
        ofdExaminar.FileName = ""
        ofdExaminar.RestoreDirectory = True

        If ofdExaminar.ShowDialog = DialogResult.OK Then
            txtCertificado.Text = ofdExaminar.FileName
            VerificarCertifcado(False)
            If txtRFCCertificado.Text = txtRFC.Text Or txtRFC.Text = "" Then
            Else
                MessageBoxes.Show("El certificado no coincide con su RFC introducido." & vbNewLine & _
                       "Por favor introduzca un certificado correcto." & vbNewLine & _
                       "Archivo de certificado inválido.",
                       "ADVERTENCIA", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If
        ofdExaminar.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Only records the chosen FIEL certificate path; any checks come from the TextChanged handler
    ''' below.
    ''' </summary>
    Private Sub btnECertificadoFIEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCertificadoFIEL.Click
        Dim ofdExaminar As OpenFileDialog = New OpenFileDialog
        ofdExaminar.Title = "Buscar archivo de Certificado *.cer"
        ofdExaminar.DefaultExt = ".cer"
        ofdExaminar.Filter = "Archivo CER (*.cer)|*.cer"
        ofdExaminar.FilterIndex = 1
        ofdExaminar.FileName = ""
        ofdExaminar.RestoreDirectory = True

        If ofdExaminar.ShowDialog = DialogResult.OK Then
            txtCertificadoFIEL.Text = ofdExaminar.FileName
        End If
        ofdExaminar.Dispose()
        GC.Collect()
    End Sub
    ''' <summary>
    ''' The dialog requires an existing file, and the box turns colorValido as soon as a file is
    ''' picked, before any password check.
    ''' </summary>
    Private Sub btnEKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLlavePrivada.Click
        Dim ofdExaminar As OpenFileDialog = New OpenFileDialog
        ofdExaminar.Title = "Buscar archivo de Llave privada *.key"
        ofdExaminar.Filter = "Archivos Llave|*.key"
        ofdExaminar.CheckFileExists = True
        ofdExaminar.FileName = "Llave"

        If ofdExaminar.ShowDialog = DialogResult.OK Then
            txtLlavePrivada.Text = ofdExaminar.FileName
            txtLlavePrivada.BackColor = colorValido
        End If
        ofdExaminar.Dispose()
        GC.Collect()
    End Sub

    Private Sub btnEKeyFIEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLlavePrivadaFIEL.Click
        Dim ofdExaminar As OpenFileDialog = New OpenFileDialog
        ofdExaminar.Filter = "Archivos Llave|*.key"
        ofdExaminar.CheckFileExists = True
        ofdExaminar.FileName = "Llave"

        If ofdExaminar.ShowDialog = DialogResult.OK Then
            txtLlavePrivadaFIEL.Text = ofdExaminar.FileName
            txtLlavePrivadaFIEL.BackColor = colorValido
        End If
        ofdExaminar.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' The extension is lowercased before comparison, so "Logo.PNG" yields ".png" and is accepted.
    ''' The size limit is 1024*7*1024 = 7,340,032 bytes and uses &gt;=, so a file of exactly that
    ''' size is rejected. A rejected file leaves the previous path and colour unchanged.
    ''' </summary>
    Private Sub btnELogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogoArchivo.Click
        Dim ofdExaminar As OpenFileDialog = New OpenFileDialog
        ofdExaminar.Filter = "Imagen Logo|*.jpg; *.bmp; *.gif; *.png; *.jpeg; *.tiff; *.swf;"
        ofdExaminar.CheckFileExists = True
        ofdExaminar.FileName = "Logo"
        Dim extensionImagen As String
        Dim fiTamañoImagen As System.IO.FileInfo
        Dim numTamaño As Long

        If ofdExaminar.ShowDialog = DialogResult.OK Then
            extensionImagen = IO.Path.GetExtension(ofdExaminar.FileName).ToLower

            If extensionImagen.ToLower = ".jpg" Or _
               extensionImagen.ToLower = ".bmp" Or _
               extensionImagen.ToLower = ".gif" Or _
               extensionImagen.ToLower = ".png" Or _
               extensionImagen.ToLower = ".jpeg" Or _
               extensionImagen.ToLower = ".tiff" Or _
               extensionImagen.ToLower = ".swf" Then
                fiTamañoImagen = New System.IO.FileInfo(ofdExaminar.FileName)

                numTamaño = 1024 * 7 * 1024

                If fiTamañoImagen.Length >= numTamaño Then
                    MessageBoxes.Show("El tamaño de la imagen supera al máximo recomendable de 7 Mb." & vbNewLine &
                    "Por favor introduzca una archivo de imagen más pequeño.", "Archivo de imágen demasiado grande",
                    MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    txtLogoArchivo.BackColor = colorValido
                    txtLogoArchivo.Text = ofdExaminar.FileName
                End If
            Else
                MessageBoxes.Show("El archivo " & System.IO.Path.GetFileName(ofdExaminar.FileName) &
                        " no es un archivo de tipo imagén válido para su logotipo." & vbNewLine &
                        "Por favor introduzca un archivo de imagen válido.", "Archivo de imágen inválido",
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
        ofdExaminar.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' The three folder buttons share one folder dialog; each writes the chosen path into its own
    ''' box and marks it valid.
    ''' </summary>
    Private Sub btnEPDF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCarpetaPDF.Click
        If ofbCarpeta.ShowDialog = DialogResult.OK Then
            txtCarpetaPDF.Text = ofbCarpeta.SelectedPath
            txtCarpetaPDF.BackColor = colorValido
        End If
        ofbCarpeta.Dispose()
        GC.Collect()
    End Sub

    Private Sub btnECarpeta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCarpetaXML.Click
        If ofbCarpeta.ShowDialog = DialogResult.OK Then
            txtCarpetaXML.Text = ofbCarpeta.SelectedPath
            txtCarpetaXML.BackColor = colorValido
        End If
        ofbCarpeta.Dispose()
        GC.Collect()
    End Sub


    Private Sub btnECarpetaPagos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCarpetaPagos.Click
        If ofbCarpeta.ShowDialog = DialogResult.OK Then
            txtCarpetaPagos.Text = ofbCarpeta.SelectedPath
            txtCarpetaPagos.BackColor = colorValido
        End If
        ofbCarpeta.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Busca la ubicación a través del código postal insertado
    ''' </summary>
    ''' <param name="sender">El generador del evento</param>
    ''' <param name="e">Los argumentos del evento</param>
    Private Sub BuscarCodigoPostal(ByVal sender As Object, ByVal e As EventArgs) Handles txtCP.Validated

        buscar_codigo_postal()

    End Sub

    ''' <summary>
    ''' Looks up the location for the typed postal code; only when the lookup reports no error are
    ''' country, state, locality, municipality and colonia list written. A failed lookup leaves
    ''' every field as it was.
    ''' </summary>
    Private Sub buscar_codigo_postal()
        Dim objBusquedaDomicilio As New clsBusquedaDomicilio
        objBusquedaDomicilio.obtener_ubicacion(txtCP.Text)
        If objBusquedaDomicilio.mensajeDeError = "" Then
            txtPais.Text = "México"
            ' Setting cbxEstado.Text can raise its SelectedIndexChanged; the flag makes that
            ' handler skip LlenarMunicipio, which would otherwise reload the municipality list
            ' while the looked-up values are being written.
            _estaLlenando = True
            cbxEstado.Text = objBusquedaDomicilio.entidadFederativa
            cbxLocalidad.Text = objBusquedaDomicilio.localidad
            cbxMunicipio.Text = objBusquedaDomicilio.municipio
            objBusquedaDomicilio.LlenarColoniaPorCodigo(txtCP.Text, cbxColonia)
            _estaLlenando = False
        End If
        objBusquedaDomicilio.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' The state list is loaded lazily on first focus and only while it is empty, so later focus
    ''' events do not reload it.
    ''' </summary>
    Private Sub EstadoComboBox_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles cbxEstado.GotFocus
        If cbxEstado.Items.Count = 0 Then
            Dim objBusquedaDomicilio As New clsBusquedaDomicilio
            _estaLlenando = True
            objBusquedaDomicilio.LlenarEstado(cbxEstado)
            _estaLlenando = False
            objBusquedaDomicilio.Dispose()
            GC.Collect()
        End If
    End Sub
    ''' <summary>
    ''' Reloads municipalities for the chosen state only on a user selection; code-driven changes
    ''' made while the flag is set are skipped.
    ''' </summary>
    Private Sub EstadoComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbxEstado.SelectedIndexChanged
        If cbxEstado.SelectedIndex > -1 And Not _estaLlenando Then
            Dim objBusquedaDomicilio As New clsBusquedaDomicilio
            _estaLlenando = True
            objBusquedaDomicilio.LlenarMunicipio(cbxEstado.Text, cbxMunicipio)
            _estaLlenando = False
            objBusquedaDomicilio.Dispose()
            GC.Collect()
        End If
    End Sub

    ''' <summary>
    ''' The blocks run in order and later ones can overwrite e.NewPage. Example: Next on the welcome
    ''' page sets the licence or general data page in the first block, then the third block replaces
    ''' it with the terms page when _esPrimeraVez is true. A later run with Licencia.lic present
    ''' goes to general data; without it and with TipoDesarrollo below 4 it goes to the licence
    ''' page.
    ''' </summary>
    Private Sub Wizard1_WizardPageChanging(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.WizardCancelPageChangeEventArgs) Handles Wizard1.WizardPageChanging
        Dim hayLicencia As Boolean
        If (e.OldPage Is pageTerminos AndAlso e.PageChangeSource = DevComponents.DotNetBar.eWizardPageChangeSource.NextButton) _
        Or (e.OldPage Is pageBienvenida AndAlso e.PageChangeSource = DevComponents.DotNetBar.eWizardPageChangeSource.NextButton) Then
            hayLicencia = IO.File.Exists(My.Application.Info.DirectoryPath & "\Licencia.lic") _
                                                 Or My.Settings.TipoDesarrollo >= 4
            If hayLicencia Then
                e.NewPage = pageDatosGenerales
            Else
                e.NewPage = pageLicencia
            End If
        End If
        ' Back from general data returns to terms when a licence is present, otherwise to the
        ' licence page.
        If e.OldPage Is pageDatosGenerales AndAlso e.PageChangeSource = DevComponents.DotNetBar.eWizardPageChangeSource.BackButton Then
            hayLicencia = IO.File.Exists(My.Application.Info.DirectoryPath & "\Licencia.lic") _
                     Or My.Settings.TipoDesarrollo >= 4
            If hayLicencia Then
                e.NewPage = pageTerminos
                pageTerminos.BackButtonEnabled = DevComponents.DotNetBar.eWizardButtonState.True
            Else
                e.NewPage = pageLicencia
            End If
        End If
        If e.OldPage Is pageBienvenida AndAlso e.PageChangeSource = DevComponents.DotNetBar.eWizardPageChangeSource.NextButton Then
            If _esPrimeraVez Then
                e.NewPage = pageTerminos
                pageTerminos.BackButtonVisible = DevComponents.DotNetBar.eWizardButtonState.True
                chbTerminos.Checked = False
            Else
                hayLicencia = IO.File.Exists(My.Application.Info.DirectoryPath & "\Licencia.lic") _
                                                 Or My.Settings.TipoDesarrollo >= 4
                If hayLicencia Then
                    e.NewPage = pageDatosGenerales
                Else
                    e.NewPage = pageLicencia
                End If
            End If
        End If

        ' colorValido on the licence box is set only after btnLicArchivo's copy succeeded. Yes
        ' restarts the application; No loads the licence in place through CargarLicencia. Without
        ' a valid file a warning is shown, but e.Cancel is never set, so the page change still
        ' happens.
        If e.OldPage Is pageLicencia AndAlso e.PageChangeSource = DevComponents.DotNetBar.eWizardPageChangeSource.NextButton Then
            If txtLicArchivo.BackColor = colorValido Then
                Dim confirmado = MessageBoxes.Show("Para que los cambios de la licencia se efectuen debe reiniciar la aplicación." & vbNewLine &
                                   "¿Desea reiniciar la aplicación ahora?",
                                   "Confirme acción",
                                   MessageBoxButtons.YesNo, MessageBoxIcon.Information) =
                    DialogResult.Yes
                If confirmado Then
                    Application.Restart()
                Else
                    CargarLicencia(txtLicArchivo.Text)
                End If
            Else
                MessageBoxes.Show("Sin una licencia válida no estarán disponibles todas las funciones del programa", "Licencia no cargada",
                                  MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If

        ' With the manifest confirmed, the series page offers Next and leaves Finish on Auto.
        ' Otherwise Finish is enabled and Next is left on Auto.
        If e.OldPage Is pageAlmacenamiento AndAlso e.PageChangeSource = DevComponents.DotNetBar.eWizardPageChangeSource.NextButton Then
            If manifiestoConfirmado Then
                pageSerie.FinishButtonEnabled = DevComponents.DotNetBar.eWizardButtonState.Auto
                pageSerie.NextButtonVisible = DevComponents.DotNetBar.eWizardButtonState.True
            Else
                pageSerie.FinishButtonEnabled = DevComponents.DotNetBar.eWizardButtonState.True
                pageSerie.NextButtonVisible = DevComponents.DotNetBar.eWizardButtonState.Auto
            End If
        End If
    End Sub

    ''' <summary>
    ''' Next on the terms page stays disabled until the box is checked; Auto hands the state back to
    ''' the wizard.
    ''' </summary>
    Private Sub chbTerminos_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chbTerminos.CheckedChanged
        If chbTerminos.Checked = True Then
            pageTerminos.NextButtonEnabled = DevComponents.DotNetBar.eWizardButtonState.Auto
        Else
            pageTerminos.NextButtonEnabled = DevComponents.DotNetBar.eWizardButtonState.False
        End If
    End Sub


    ''' <summary>
    ''' Index 0 takes the first emp_ID from cat_empresas regardless of the item's value. Other items
    ''' must parse as Long before their id enters the query text; otherwise empId becomes empty and
    ''' the Double.TryParse below rejects it, so nothing changes.
    ''' </summary>
    Private Sub cbxEmpresa_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxEmpresa.SelectedIndexChanged
        Dim objBD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim empId As String
        If cbxEmpresa.SelectedIndex > -1 Then
            If cbxEmpresa.SelectedIndex = 0 Then
                empId = objBD.ejecutar_escalar("SELECT TOP 1 emp_ID FROM cat_empresas")
            Else
                Dim idEmpresa As Long
                If Long.TryParse(cbxEmpresa.SelectedValue.ToString, idEmpresa) Then
                    empId = objBD.ejecutar_escalar("SELECT emp_ID FROM cat_empresas WHERE emp_ID=" & idEmpresa.ToString)
                Else
                    empId = ""
                End If
            End If
            Dim resultado As String = Convert.ToString(empId)
            Dim numero As Double = 511

            If Double.TryParse(resultado, numero) Then
                ' While the load sequence is filling combos, the flag makes this handler do
                ' nothing beyond the lookup.
                If Not estaLlenando Then
                    codigoSucursal = empId
                    dgvRegimen.Rows.Clear()
                    LlenarDatos()
                    Dim objEmpresa As New clsEmpresas
                    Try
                        ' Below TipoDesarrollo 4 the company is switched only when ListaRFC exists
                        ' and has rows. From 4 up it is always switched. The Finally block
                        ' disposes clsEmpresas even if the switch throws.
                        If My.Settings.TipoDesarrollo < 4 Then
                            If Not My.Settings.ListaRFC Is Nothing Then
                                Dim esConRFC As Boolean
                                esConRFC = My.Settings.ListaRFC.Rows.Count > 0
                                If esConRFC Then
                                    objEmpresa.cargar_otra_empresa(CInt(cbxEmpresa.SelectedValue), False)
                                    Me.ParentForm.Refresh()
                                End If
                            End If
                        Else
                            objEmpresa.cargar_otra_empresa(CInt(cbxEmpresa.SelectedValue), False)
                            Me.ParentForm.Refresh()
                        End If
                    Finally
                        If Not objEmpresa Is Nothing Then objEmpresa.Dispose()
                    End Try

                End If
            End If
        End If
        objBD.Dispose()
    End Sub

    ''' <summary>
    ''' Any change to certificate, key, password or confirmation re-runs validar_contraseña_llave,
    ''' so each typed character triggers a fresh check.
    ''' </summary>
    Private Sub txtArchivoCertificado_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        txtCertificado.TextChanged, _
        txtLlavePrivada.TextChanged, _
        txtContrasena.TextChanged, _
        txtContrasenaConfirmar.TextChanged
        validar_contraseña_llave()
    End Sub

    ''' <summary>
    ''' The FIEL fields have their own check; the FIEL handler has no confirmation box.
    ''' </summary>
    Private Sub txtArchivoCertificadoFIEL_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        txtCertificadoFIEL.TextChanged, _
        txtLlavePrivadaFIEL.TextChanged, _
        txtContrasenaFIEL.TextChanged
        validar_contraseña_llaveFIEL()
    End Sub

    ''' <summary>
    ''' The chosen file is copied over any existing Licencia.lic in the application folder. Only a
    ''' successful copy sets colorValido, which the page-changing handler reads when leaving the
    ''' licence page. A failed copy sets colorInvalido and shows the exception message.
    ''' </summary>
    Private Sub btnLicCargar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLicArchivo.Click
        Dim ofdExaminar As OpenFileDialog = New OpenFileDialog
        ofdExaminar.Filter = "Archivo de licencia|*.lic;"
        ofdExaminar.CheckFileExists = True
        ofdExaminar.FileName = "Licencia.lic"
        ofdExaminar.InitialDirectory = My.Application.Info.DirectoryPath
        If ofdExaminar.ShowDialog = DialogResult.OK Then
            Dim RutaOrigen, RutaDestino As String
            RutaOrigen = ofdExaminar.FileName
            RutaDestino = My.Application.Info.DirectoryPath & "\Licencia.lic"
            Try
                System.IO.File.Copy(RutaOrigen, RutaDestino, True)
                txtLicArchivo.BackColor = colorValido
                txtLicArchivo.Text = RutaDestino
            Catch ex As Exception
                txtLicArchivo.BackColor = colorInvalido
                MessageBoxes.Show("Ocurrió un error al copiar el archivo de licencia" & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        End If
        ofdExaminar.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' All fields for creating a licence, and its button, are enabled or disabled together with the
    ''' option.
    ''' </summary>
    Private Sub rdbLicCrear_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbLicCrear.CheckedChanged
        If rdbLicCrear.Checked = True Then
            txtLicCorreo.Enabled = True
            txtLicNombre.Enabled = True
            txtLicRazonSocial.Enabled = True
            txtLicRFC.Enabled = True
            txtLicTelefono.Enabled = True
            btnLicCrear.Enabled = True
        Else
            txtLicCorreo.Enabled = False
            txtLicNombre.Enabled = False
            txtLicRazonSocial.Enabled = False
            txtLicRFC.Enabled = False
            txtLicTelefono.Enabled = False
            btnLicCrear.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The file box and browse button follow the load option only.
    ''' </summary>
    Private Sub rdbLicCargar_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbLicCargar.CheckedChanged
        If rdbLicCargar.Checked = True Then
            txtLicArchivo.Enabled = True
            btnLicArchivo.Enabled = True
        Else
            txtLicArchivo.Enabled = False
            btnLicArchivo.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The RFC box works only when recovering a licence is chosen; its button follows the RFC typed.
    ''' </summary>
    Private Sub rdbRecuperarLic_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbRecuperarLic.CheckedChanged
        If rdbRecuperarLic.Checked = True Then
            txtRFCRecuperarLic.Enabled = True
            ' The trimmed RFC must have at least 12 characters: "ABC010101AB1" enables the button,
            ' while an 11-character value leaves it disabled.
            btnRecuperarLic.Enabled = txtRFCRecuperarLic.Text.Trim.Length >= 12
        Else
            txtRFCRecuperarLic.Enabled = False
            btnRecuperarLic.Enabled = False
        End If
    End Sub

End Class
End Namespace
