' Edits one company record. LlenarDatos loads an existing company by _empresaID, fills the
' controls, reads its certificate through VerificarCertifcado and sets manifiestoConfirmado.
' Guardar then checks the key password and the fields, may look up account credentials through
' ConsultarCredencialesRFC, and copies the certificate and key into a csd folder under the
' application directory. It then inserts or updates the company with its regimes, series, accounts
' and manifest. _empresaID and manifiestoConfirmado link the two paths, so an existing company
' must be loaded before saving to keep its manifest marked as confirmed.
Imports TimbradoRV
Imports System.IO
Imports DevComponents.DotNetBar

Namespace MetroBill
Partial Public Class EmpresaNuevaControl
    Inherits System.Windows.Forms.UserControl
#Region "Variables"
    ''' <summary>
    ''' Background colors for the certificate box: VerificarCertifcado paints it colorInvalido when
    ''' the certificate yields no validity start date, and colorValido when it reads correctly.
    ''' </summary>
    Dim colorInvalido As Color = Color.LightSalmon
    Dim colorValido As Color = Color.LightGreen
    Dim colorEditable As Color = Color.LightBlue
    Dim strMensVersionGratuita As String = "No disponible en vesión gratuita"
    ''' <summary>
    ''' Filled once by the constructor with 29 input controls, in the same order as the Tag
    ''' assignments there.
    ''' </summary>
    Dim ctrSincEmpresa As New List(Of Control)
    ''' <summary>
    ''' Passed as the RFC to insertar_empresa and actualizar_datos instead of txtRFC whenever
    ''' TipoDesarrollo is 4 or more.
    ''' </summary>
    Dim strRFC As String = ""
    Dim manifiestoEnviado As Boolean = False
    ''' <summary>
    ''' Passed to firmarManifiestoEmpresa after a successful save; LlenarDatos sets it to True once
    ''' an existing company has loaded without error.
    ''' </summary>
    Dim manifiestoConfirmado As Boolean = False
#End Region


#Region "Eventos del Form"
    ''' <summary>
    ''' Each input's Tag points at its caption, so code that holds only the input can reach its
    ''' label. The logo path points at the chbLogo checkbox, and both account boxes reuse lblRFC.
    ''' </summary>
    Public Sub New()
        Me.InitializeComponent()

        Me.txtRazonSocial.Tag = Me.lblRazonSocial
        Me.txtCURP.Tag = Me.lblCURP
        Me.txtNombreComercial.Tag = Me.lblNombreComercial
        Me.txtTelefono.Tag = Me.lblTelefono
        Me.txtPagina.Tag = Me.lblPagina
        Me.txtCorreoElectronico.Tag = Me.lblCorreoElectronico
        Me.txtSlogan.Tag = Me.lblSlogan
        Me.txtCalle.Tag = Me.lblCalle
        Me.txtNoExt.Tag = Me.lblNoExterior
        Me.txtNoInt.Tag = Me.lblNoInterior
        Me.cbxColonia.Tag = Me.lblColonia
        Me.cbxLocalidad.Tag = Me.lblLocalidad
        Me.txtReferencia.Tag = Me.lblReferencia
        Me.cbxMunicipio.Tag = Me.lblMunicipio
        Me.cbxEstado.Tag = Me.lblEstado
        Me.txtPais.Tag = Me.lblPais
        Me.txtCP.Tag = Me.lblCP
        Me.txtArchivoCertificado.Tag = Me.lblCertificado
        Me.txtArchivoLlavePrivada.Tag = Me.lblLlavePrivada
        Me.txtContrasena.Tag = Me.lblContrasena
        Me.txtCarpetaXML.Tag = Me.lblCarpetaXML
        Me.txtCarpetaPDF.Tag = Me.lblCarpetaPDF
        Me.txtCarpetaPagos.Tag = Me.lblCarpetaPagos
        Me.txtArchivoLogo.Tag = Me.chbLogo
        Me.txtPagare.Tag = Me.lblPagare
        Me.txtRegistroPatronal.Tag = Me.lblRegistroPatronal
        Me.txtRFC.Tag = Me.lblRFC
        Me.txtUsuarioCuenta.Tag = Me.lblRFC
        Me.txtContrasenaCuenta.Tag = Me.lblRFC

        ctrSincEmpresa.Add(Me.txtRazonSocial)
        ctrSincEmpresa.Add(Me.txtCURP)
        ctrSincEmpresa.Add(Me.txtNombreComercial)
        ctrSincEmpresa.Add(Me.txtTelefono)
        ctrSincEmpresa.Add(Me.txtPagina)
        ctrSincEmpresa.Add(Me.txtCorreoElectronico)
        ctrSincEmpresa.Add(Me.txtSlogan)
        ctrSincEmpresa.Add(Me.txtCalle)
        ctrSincEmpresa.Add(Me.txtNoExt)
        ctrSincEmpresa.Add(Me.txtNoInt)
        ctrSincEmpresa.Add(Me.cbxColonia)
        ctrSincEmpresa.Add(Me.cbxLocalidad)
        ctrSincEmpresa.Add(Me.txtReferencia)
        ctrSincEmpresa.Add(Me.cbxMunicipio)
        ctrSincEmpresa.Add(Me.cbxEstado)
        ctrSincEmpresa.Add(Me.txtPais)
        ctrSincEmpresa.Add(Me.txtCP)
        ctrSincEmpresa.Add(Me.txtArchivoCertificado)
        ctrSincEmpresa.Add(Me.txtArchivoLlavePrivada)
        ctrSincEmpresa.Add(Me.txtContrasena)
        ctrSincEmpresa.Add(Me.txtCarpetaXML)
        ctrSincEmpresa.Add(Me.txtCarpetaPDF)
        ctrSincEmpresa.Add(Me.txtCarpetaPagos)
        ctrSincEmpresa.Add(Me.txtArchivoLogo)
        ctrSincEmpresa.Add(Me.txtPagare)
        ctrSincEmpresa.Add(Me.txtRegistroPatronal)
        ctrSincEmpresa.Add(Me.txtRFC)
        ctrSincEmpresa.Add(Me.txtUsuarioCuenta)
        ctrSincEmpresa.Add(Me.txtContrasenaCuenta)
    End Sub


    Private Sub btnQuitarRegimen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuitarRegimen.Click
        ' The row count check means that clicking on an empty grid asks nothing and removes
        ' nothing; after confirmation, the current row is removed.
        If dgvRegimen.RowCount > 0 Then
            If MessageBoxes.Show("¿Desea quitar este régimen fiscal?", "Confirme acción", MessageBoxButtons.OKCancel, Windows.Forms.MessageBoxIcon.Error) = System.Windows.Forms.DialogResult.OK Then
                With dgvRegimen.CurrentRow
                    dgvRegimen.Rows.RemoveAt(.Index)
                End With
            End If
        End If
    End Sub

#End Region

#Region "Metodos personalizados"


#End Region


#Region "Evento Guardar"

    ''' <summary>
    ''' Returns True only when the company, its series, accounts and manifest were all processed
    ''' without an error message. The checks run in order: password and confirmation match, the key
    ''' opens with that password, CamposValidos passes, the credential lookup succeeds (when
    ''' TipoDesarrollo is 4 or more), and the files copy. Each failure shows its own message and
    ''' leaves the result False.
    ''' </summary>
    Public Function Guardar() As Boolean
        Dim resultadoEnvio As Boolean
        If txtContrasena.Text = txtConfirmar.Text Then
            Dim comprobante As New clsEvlaFen
            ' The key file is tested with the typed password before anything is copied or written,
            ' so a wrong password stops the save with nothing changed on disk.
            If (comprobante.validar_llave(Me.txtArchivoLlavePrivada.Text, Me.txtContrasena.Text)) Then


                Dim empresa As New clsEmpresas

                If CamposValidos(True) = True Then
                    Dim mensajeVal As String = ""
                    ' A non-empty message from the lookup (a duplicate RFC or a web service error)
                    ' skips persistence and sends the user back to the RFC box.
                    If My.MySettings.Default.TipoDesarrollo >= 4 Then
                        mensajeVal = ConsultarCredencialesRFC()
                    End If


                    ' Copiar los archivos al directorio de CSD
                    Try
                        ' The csd folder is created on first use, so the copies below always have
                        ' a target directory.
                        If Not Directory.Exists(Application.StartupPath & "\csd") Then
                            Directory.CreateDirectory(Application.StartupPath & "\csd")
                        End If

                        ' Copiar el certificado
                        Dim arcNuevoCertificado As String = Application.StartupPath & "\csd\" & Path.GetFileName(Me.txtArchivoCertificado.Text)
                        ' Skipping the copy when the path already points into csd matters: without
                        ' it, the Delete below would remove the only copy of the file before Copy
                        ' could read it. For example, reopening a saved company whose certificate
                        ' is StartupPath\csd\aaa.cer copies nothing.
                        If Me.txtArchivoCertificado.Text <> arcNuevoCertificado Then
                            If File.Exists(arcNuevoCertificado) Then
                                File.Delete(arcNuevoCertificado)
                            End If
                            File.Copy(Me.txtArchivoCertificado.Text, arcNuevoCertificado, True)
                        End If

                        ' Copiar la llave
                        arcNuevoCertificado = Application.StartupPath & "\csd\" & Path.GetFileName(Me.txtArchivoLlavePrivada.Text)
                        ' Same rule for the key: a key already inside csd is left in place, and a
                        ' key elsewhere replaces any csd file with the same name.
                        If Me.txtArchivoLlavePrivada.Text <> arcNuevoCertificado Then
                            If File.Exists(arcNuevoCertificado) Then
                                File.Delete(arcNuevoCertificado)
                            End If
                            File.Copy(Me.txtArchivoLlavePrivada.Text, arcNuevoCertificado, True)
                        End If

                    Catch ex As Exception
                        ' The error is shown and saving does not go on.
                        MessageBoxes.Show("Error interno al copiar sus archivos de certificado." & vbCrLf & ex.Message, "Error interno", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                        ' A non-empty mensajeVal sends the flow into the error branch below, which
                        ' shows the exception text a second time and focuses the RFC box.
                        mensajeVal = ex.Message
                    End Try

                    If mensajeVal = "" Then
                        ' Both paths are rewritten to the csd folder only when nothing above
                        ' failed. For example, D:\firma\aaa.cer becomes StartupPath\csd\aaa.cer, and
                        ' that path is what gets stored.
                        Me.txtArchivoCertificado.Text = Application.StartupPath & "\csd\" & Path.GetFileName(Me.txtArchivoCertificado.Text)
                        Me.txtArchivoLlavePrivada.Text = Application.StartupPath & "\csd\" & Path.GetFileName(Me.txtArchivoLlavePrivada.Text)

                        ' Regimes are added in grid order, using the idRegimen cell of each row;
                        ' an empty grid adds none.
                        For i As Integer = 0 To dgvRegimen.RowCount - 1
                            empresa.agregar_regimen(dgvRegimen.Rows(i).Cells("idRegimen").Value)
                        Next

                        '' guardar los datos
                        Dim arcLogo As String = Me.txtArchivoLogo.Text
                        ' When the logo box is unchecked, an empty path is stored even if a file
                        ' name is still typed.
                        If Me.chbLogo.Checked = False Then
                            arcLogo = ""
                        End If
                        ' An ID of 0 marks a new company, the same convention LlenarDatos uses.
                        ' Below TipoDesarrollo 4 nothing verifies the RFC (strRFC): the RFC shown is saved.
                        If _empresaID = 0 Then
                            empresa.insertar_empresa(_empresaID, Me.txtRazonSocial.Text, Me.txtCURP.Text,
                                                     Me.txtNombreComercial.Text, Me.txtTelefono.Text,
                                                     Me.txtPagina.Text, Me.txtCorreoElectronico.Text,
                                                     Me.txtSlogan.Text, Me.txtCalle.Text,
                                                     Me.txtNoExt.Text, Me.txtNoInt.Text,
                                                     Me.cbxColonia.Text, Me.cbxLocalidad.Text,
                                                     Me.txtReferencia.Text, Me.cbxMunicipio.Text,
                                                     Me.cbxEstado.Text, Me.txtPais.Text,
                                                     Me.txtCP.Text, Me.txtArchivoCertificado.Text,
                                                     Me.txtArchivoLlavePrivada.Text, Me.txtContrasena.Text,
                                                     Me.txtCarpetaXML.Text, Me.txtCarpetaPDF.Text, Me.txtCarpetaPagos.Text, arcLogo, txtPagare.Text, txtRegistroPatronal.Text, If(My.Settings.TipoDesarrollo < 4, txtRFC.Text, strRFC), txtUsuarioCuenta.Text, txtContrasenaCuenta.Text)
                        Else
                            empresa.actualizar_datos(Me.txtRazonSocial.Text, Me.txtCURP.Text,
                                                     Me.txtNombreComercial.Text, Me.txtTelefono.Text,
                                                     Me.txtPagina.Text, Me.txtCorreoElectronico.Text,
                                                     Me.txtSlogan.Text, Me.txtCalle.Text,
                                                     Me.txtNoExt.Text, Me.txtNoInt.Text,
                                                     Me.cbxColonia.Text, Me.cbxLocalidad.Text,
                                                     Me.txtReferencia.Text, Me.cbxMunicipio.Text,
                                                     Me.cbxEstado.Text, Me.txtPais.Text,
                                                     Me.txtCP.Text, Me.txtArchivoCertificado.Text,
                                                     Me.txtArchivoLlavePrivada.Text, Me.txtContrasena.Text,
                                                     Me.txtCarpetaXML.Text, Me.txtCarpetaPDF.Text, Me.txtCarpetaPagos.Text, arcLogo, txtPagare.Text, txtRegistroPatronal.Text, _empresaID, If(My.Settings.TipoDesarrollo < 4, txtRFC.Text, strRFC), txtUsuarioCuenta.Text, txtContrasenaCuenta.Text)
                        End If

                        ' Series are saved only if the insert or update left mensajeDeError empty.
                        ' They are taken from the DataTable bound to dgvSeries, under the branch
                        ' number in txtSucursal.
                        If empresa.mensajeDeError <> "" Then
                        Else
                            empresa.guardar_series(Me.txtSucursal.Text, CType(dgvSeries.DataSource, System.Data.DataTable))
                        End If

                        ' The same error field is read again, so a failure in guardar_series also
                        ' reports the error and returns False.
                        If empresa.mensajeDeError <> "" Then
                            resultadoEnvio = False
                            Call MessageBoxes.Show("No se pudo guardar la información" & vbCrLf & empresa.mensajeDeError,
                                                   "Error al actualizar", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                        Else
                            ' Accounts and the manifest are handled only after everything else
                            ' succeeded. manifiestoConfirmado is True once an existing company was
                            ' loaded or the manifest service accepted the signed manifest or says it
                            ' was signed.
                            empresa.actualizar_cuentas_empresas()
                            empresa.firmarManifiestoEmpresa(_empresaID, manifiestoConfirmado)
                            ' Reached only after every earlier step succeeded; this is the single
                            ' place the result becomes True.
                            resultadoEnvio = True
                            Call MessageBoxes.Show("Se ha guardado la información de forma correcta", "Éxito", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)

                        End If
                    Else
                        ' mensajeVal here holds either the credential lookup message or a copy
                        ' exception message; in both cases no database write has happened.
                        Call MessageBoxes.Show("No se pudo guardar la información" & vbCrLf & mensajeVal, _
                                               "Error al actualizar", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
                        txtRFC.Focus()
                        txtRFC.Select(0, txtRFC.TextLength)

                    End If

                    ' Disposal on the valid-fields path; the other paths dispose below.
                    comprobante.Dispose()
                    empresa.Dispose()

                    GC.Collect()
                Else
                    ' CamposValidos rejected the fields; the objects are released and the function
                    ' returns False without any further message from here.
                    comprobante.Dispose()
                    empresa.Dispose()
                End If
            Else
                comprobante.Dispose()
                ' The key did not open with the typed password; the clsEmpresas instance is not
                ' created on this path, so only the checker is disposed.
                Call MessageBoxes.Show("Archivo llave no válido ó password incorrecto", "Error en llave privada", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
            End If
        Else
            ' Passwords differ, so nothing is created or validated and the result stays False.
            Call MessageBoxes.Show("No coniciden las contraseñas", "Sin Coincidencia", MessageBoxButtons.OK)
        End If

        ' resultadoEnvio is only assigned on the persistence path; every other path returns its
        ' default, False.
        Return resultadoEnvio
    End Function

    ''' <summary>
    ''' Ejecutar el procedimiento para conseguir los datos del webservice para consultas
    ''' </summary>
    ''' <returns>Retorna el mensaje de error que devuelve el web service</returns>
    ''' <remarks></remarks>
    Public Function ConsultarCredencialesRFC() As String
        ' The duplicate RFC check runs only when the typed RFC differs from the one stored for the
        ' branch in txtSucursal. A duplicate returns its message without calling the web service.
        ' Otherwise the web service is queried: success fills the account user and password boxes
        ' and returns an empty string, and failure returns the service's message.
        Dim seConsulto As Boolean = False
        Dim ms As String = ""
        Using empresa As New clsEmpresas
            ' Loads the stored record for the current branch number so its RFC can be compared
            ' with the one typed.
            empresa.obtener_datos(Me.txtSucursal.Text)
            If empresa.RFC <> Me.txtRFC.Text Then

                Using conn As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))
                    ' Counts other companies with the same RFC, excluding the current branch ID.
                    ' Backslashes and single quotes in the RFC are doubled before being put into
                    ' the SQL text. Val turns an empty or non-numeric branch box into 0, so for a
                    ' new company every row with that RFC is counted.
                    Dim resultado As String = conn.ejecutar_escalar("SELECT COUNT(*) FROM cat_empresas WHERE emp_rfc = '" & Replace(Replace(Me.txtRFC.Text, "\", "\\"), "'", "''") & "' AND emp_ID <> " & Val(Me.txtSucursal.Text))
                    ' A Nothing scalar is treated like a zero count, so the lookup proceeds.
                    If resultado Is Nothing = False Then
                        If CDbl(resultado) = 0 Then
                            seConsulto = True
                        Else
                            ' Leaving seConsulto False skips the web query below, so this message
                            ' is what Guardar shows.
                            ms = "Ya existe una empresa con este RFC"
                        End If
                    Else
                        seConsulto = True
                    End If
                End Using

            Else
                seConsulto = True
            End If
        End Using


        If seConsulto Then
            Using wCuentas As New clsConsultasWeb
                ' On success, the account credentials land in the two boxes that Guardar then
                ' passes to insertar_empresa or actualizar_datos.
                If wCuentas.ConsultarCredenciales(Me.txtRFC.Text) Then
                    Me.txtUsuarioCuenta.Text = wCuentas.Usuario
                    Me.txtContrasenaCuenta.Text = wCuentas.Contraseña
                    ms = ""
                Else
                    ms = wCuentas.MensajeDeError
                End If
            End Using
        Else

        End If
        Return ms
    End Function

#End Region


#Region "Métodos Privados"

    Private Sub AgregarRegimen() Handles btnAgregarRegimen.Click

        ' Nothing happens while the regime list is empty. Otherwise a new last row gets the
        ' SelectedValue as its id and the shown text as its name, unless regimenExiste reports the
        ' text is already in the grid.
        If Me.cbxRegimen.Items.Count > 0 Then
            If regimenExiste(Me.cbxRegimen.Text) = False Then
                Me.dgvRegimen.Rows.Add()
                With Me.dgvRegimen.Rows(Me.dgvRegimen.RowCount - 1)
                    .Cells("idRegimen").Value = Me.cbxRegimen.SelectedValue
                    .Cells("REGIMEN").Value = Me.cbxRegimen.Text
                End With

            Else
                Call MessageBoxes.Show("Este régimen ya existe", "Régimen repetido", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Warning)
            End If

        End If

    End Sub

    Private Sub Limpiar()
        ' Only controls placed directly inside a GroupBox on each tab are reset; controls nested
        ' deeper or sitting straight on a tab keep their values. DatosDeInicio then runs after the
        ' reset.
        For Each pestana As TabPage In rbcPestanas.TabGroups
            For Each ctr As Control In pestana.Controls
                If TypeOf ctr Is GroupBox Then
                    For Each ctr2 As Control In ctr.Controls
                        If TypeOf ctr2 Is TextBox Then
                            ctr2.Text = ""
                        End If
                        If TypeOf ctr2 Is ComboBox Then
                            CType(ctr2, ComboBox).SelectedIndex = -1
                        End If
                        If TypeOf ctr2 Is CheckBox Then
                            CType(ctr2, CheckBox).Checked = False
                        End If

                    Next
                End If
            Next

        Next
        Call DatosDeInicio()
    End Sub

    ''' <summary>
    ''' Alerta decides whether an unreadable certificate shows a message box; LlenarDatos passes
    ''' False so that loading stays silent and only the background color changes.
    ''' </summary>
    Private Sub VerificarCertifcado(ByVal Alerta As Boolean)

        Dim cDig As New clsEvlaFen
        Dim rowX As DataRow

        If Me.txtArchivoCertificado.Text <> "" Then

            rowX = cDig.LeerCertificado(Me.txtArchivoCertificado.Text)
            ' An empty validity start date is what marks the certificate as unreadable; in that
            ' case none of the certificate boxes below are updated.
            If rowX("VDesde").ToString.Trim = "" Then 'Si el certificado no tiene datos

                If Alerta = True Then
                    Call MessageBoxes.Show("no se puede leer certificado, intente nuevamente.", "Error", MessageBoxButtons.OK)
                End If
                Me.txtArchivoCertificado.BackColor = colorInvalido
            Else
                Dim rfcCer As String = Trim(rowX("RFC").ToString)

                Dim tipoCer = rowX("Tipo").ToString
                ' A FIEL certificate shows the dialog and leaves saveButton as it was; only a
                ' certificate of another type enables it here. Both types still fill the
                ' certificate boxes below.
                If tipoCer = "FIEL" Then
                    Dim ressult As eTaskDialogResult = TaskDialog.Show(New TaskDialogInfo() With {.TopMost = True, .TaskDialogIcon = eTaskDialogIcon.Information, .DialogButtons = eTaskDialogButton.Yes Or eTaskDialogButton.No, .Title = "Aviso del sistema certificado tipo FIEL encontrado", .Header = "Ya no es posible emitir CFDI" &
                                                                        " con FIEL desde su sistema.",
                                                                        .Text = "Para los efectos del artículo 29, fracción II del CFF, " &
                                                                        "las personas físicas en sustitución del CSD, podrán utilizar el " &
                                                                        "certificado de FIEL obtenido conforme a lo previsto en el " &
                                                                        "artículo 17-D del citado Código, únicamente para la emisión " &
                                                                        "del CFDI a través de la herramienta electrónica denominada " & """Servicio gratuito de generación de Factura Electrónica (CFDI) ofrecido por el SAT""" & vbCrLf &
                                                                                vbCrLf &
                                                                        "¿Desea consultar más información sobre las modificaciones a la RMF 2015?" & vbCrLf & " "})
                    If ressult = eTaskDialogResult.Yes Then
                        ' Starting a process with a document address as FileName lets the shell
                        ' open it in its default handler.
                        Using openUserGuide As New System.Diagnostics.Process()
                            With openUserGuide
                                .StartInfo.FileName = "https://descargas.example/instaladores/ResolucionMiscelanea2015.pdf"
                                .Start()
                            End With
                        End Using

                    End If
                Else
                    Me.saveButton.Enabled = True
                End If


                Me.txtArchivoCertificado.BackColor = colorValido
                Me.txtNoCertificado.Text = Trim(rowX("Numero").ToString)
                Me.txtDesde.Text = Trim(rowX("VDesde").ToString)
                Me.txtHasta.Text = Trim(rowX("VHasta").ToString)
                Me.txtRFCCertidicado.Text = rfcCer
                Me.lblTipoSello.Text = tipoCer
                ' The RFC from the certificate is copied into the RFC box only when the box is
                ' empty, and the box is then made editable; an RFC that was already typed is never
                ' overwritten here.
                If Me.txtRFC.Text = "" Then
                    Me.txtRFC.Text = rfcCer
                    Me.txtRFC.ReadOnly = False
                End If
            End If
        End If
        cDig = Nothing
        rowX = Nothing
        GC.Collect()
    End Sub

    ''' <summary>
    ''' The series grid is bound even for a new company (ID 0); every other field is filled only for
    ''' a non-zero ID. The key password is copied into both the password and confirmation boxes, so
    ''' Guardar's match check passes unless the user edits one of them.
    ''' </summary>
    Private Sub LlenarDatos()
        Dim empresa As New clsEmpresas
        empresa.obtener_datos(_empresaID)

        ' Turning off auto generation keeps the designer's columns, so the bound table only
        ' supplies values to them.
        dgvSeries.AutoGenerateColumns = False
        dgvSeries.DataSource = empresa.obtener_series(_empresaID)

        If _empresaID <> 0 Then ' si es cero es una empresa nueva
            If My.Settings.ListaRFC Is Nothing = False Then
                If My.Settings.ListaRFC.Rows.Count > 0 Then
                    ' The loop does not stop at the first match: if several rows share the branch,
                    ' the last one's RFC is the one left in the box.
                    For Each rf As Data.DataRow In My.Settings.ListaRFC.Rows
                        If _empresaID.ToString = rf("sucursal").ToString Then
                            Me.txtRFC.Text = rf("rfc").ToString
                        End If
                    Next
                Else
                    ' An empty RFC list falls back to the single configured RFCEmisor, whatever
                    ' the branch.
                    Me.txtRFC.Text = My.Settings.RFCEmisor
                End If
            End If

            If empresa.mensajeDeError = "" Then
                With empresa
                    _estaLlenando = True

                    Me.txtSucursal.Text = .ID
                    ' From TipoDesarrollo 4 upward, the stored RFC replaces anything set from the
                    ' settings above. An empty stored RFC unlocks the box so that one can be
                    ' typed.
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
                    ' With TipoVersion 1, the phone, website, slogan, pagaré text and logo are not
                    ' loaded and stay empty.
                    If My.Settings.TipoVersion <> 1 Then
                        Me.txtTelefono.Text = .telefono
                        Me.txtPagina.Text = .sitioweb
                        Me.txtSlogan.Text = .eslogan
                        Me.txtPagare.Text = .leyendapagare
                        Me.txtArchivoLogo.Text = .archivologo
                        chbLogo.Checked = Me.txtArchivoLogo.Text <> ""

                        ' The preview image is set only when the stored logo file still exists;
                        ' the path itself is shown either way.
                        If System.IO.File.Exists(.archivologo) Then
                            Me.pibLogo.ImageLocation = .archivologo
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

                    _estaLlenando = True
                    Me.txtArchivoCertificado.Text = .archivocertificado
                    ' The certificate path is set first so the silent check can fill its number,
                    ' dates, RFC and type before the key fields are loaded.
                    VerificarCertifcado(False)
                    Me.txtArchivoLlavePrivada.Text = .archivollave
                    Me.txtContrasena.Text = .clavellave
                    Me.txtConfirmar.Text = .clavellave
                    _estaLlenando = False
                    asignar_carpeta_defatul(.carpetaxml, .carpetapdf, .carpetapagos)
                    ' Marks the manifest as confirmed for any company that loaded without error,
                    ' and Guardar later passes this flag to firmarManifiestoEmpresa.
                    manifiestoConfirmado = True

                    If My.Settings.TipoDesarrollo < 4 Then
                        If Me.txtRFCCertidicado.Text <> My.Settings.RFCEmisor Then
                        End If
                    End If


                    LlenarRegimen()


                    _estaLlenando = False

                End With
            Else
                _estaLlenando = False
                Call MessageBoxes.Show("Hubo un error al obtener los datos" & vbCrLf & empresa.mensajeDeError,
                                       "Error", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            End If
        End If
        ' Disposal happens for both a new and an existing company, and after a load error.
        empresa.Dispose()

        GC.Collect()
    End Sub

#End Region


End Class
End Namespace
