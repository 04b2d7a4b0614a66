Imports System.IO
Imports System.Xml.Linq
Imports Xunit

' The support ticket (SoporteControl) and the set-up wizard's manifest and licence pages
' (TutorialControl), driven through their own controls against the stand-in servers.
Public Class AsistenteTests
    ''' <summary>
    ''' Fixed company ID for the row the manifest test inserts, so that its Finally block deletes
    ''' exactly the rows keyed on that ID.
    ''' </summary>
    Private Const Empresa As Integer = 9203

    ''' <summary>
    ''' Both this class and PantallasTests look up a control by name through the same helper.
    ''' </summary>
    Private Shared Function Campo(ByVal panel As Control, ByVal nombre As String) As Control
        Return PantallasTests.Campo(panel, nombre)
    End Function

    ''' <summary>Shows one of the wizard's pages, as its Next button does.</summary>
    Private Shared Sub Pagina(ByVal asistente As Control, ByVal nombre As String)
        ' The wizard is held as Object, so SelectedPage is reached by late binding instead of
        ' through the wizard's own type.
        Dim wizard As Object = Campo(asistente, "Wizard1")
        wizard.SelectedPage = Campo(asistente, nombre)
        ' DoEvents lets the page change and any handlers it starts finish before the caller reads
        ' or fills the new page's fields.
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub Ticket_de_soporte_llega_al_receptor_con_su_adjunto()
        Preparar()
        ' The attachment is written to the temp folder and deleted once the control is closed; its
        ' content is checked later in Base64.
        Dim adjunto As String = Path.Combine(Path.GetTempPath(), "adjunto-ticket.txt")
        File.WriteAllText(adjunto, "registro de prueba")
        Dim correo As String = Path.Combine(Servidores.Datos, "correo")
        ' The mail folder may already hold messages from earlier runs, so the test counts them
        ' first and expects exactly one more.
        Dim antes As Integer = Directory.GetFiles(correo).Length
        Using d As New Dialogos
            Dim soporte As New MetroBill.SoporteControl
            Using PantallasTests.Mostrar(soporte)
                Assert.False(soporte.Enviar())
                Assert.Contains("El nombre no puede estar vacío", d.Todo)
                Campo(soporte, "txtNombre").Text = "USUARIO DE PRUEBA"
                Campo(soporte, "txtCorreo").Text = "usuario@prueba.mx"
                Campo(soporte, "txtCuerpo").Text = "No puedo timbrar."
                ' The attachment is given through the label: Tag holds the full path and Text only
                ' the file name. The message check below expects both the name and the content to
                ' be in the mail.
                Dim etiqueta As Control = Campo(soporte, "lblArchivo")
                etiqueta.Tag = adjunto
                etiqueta.Text = Path.GetFileName(adjunto)
                Assert.True(soporte.Enviar(), d.Todo)
            End Using
        End Using
        File.Delete(adjunto)
        Dim mensajes As String() = Directory.GetFiles(correo)
        Assert.Equal(antes + 1, mensajes.Length)
        ' GetFiles returns files in no set order, so the file with the latest write time is taken
        ' as the new message.
        Dim texto As String = File.ReadAllText(mensajes.OrderBy(Function(m) File.GetLastWriteTime(m)).Last())
        Assert.Contains("Solicitud de Soporte", texto)
        Assert.Contains("adjunto-ticket.txt", texto)
        ' The attachment's content is expected as Base64 of its UTF-8 bytes, so the same encoding
        ' is built here to search for.
        Assert.Contains(Convert.ToBase64String(Text.Encoding.UTF8.GetBytes("registro de prueba")), texto)
    End Sub

    <Fact>
    Public Sub Asistente_firma_el_manifiesto_y_marca_la_empresa_solo_si_el_servicio_lo_acepto()
        Preparar()
        Dim csd As CsdPrueba = CsdPrueba.Principal
        ' A company with its CSD, whose certificate gives the wizard its RFC.
        Ejecutar("INSERT IGNORE INTO cat_empresas (emp_ID, emp_nombre, emp_archivocertificado, emp_manifiestoFirmado) VALUES (@p0, 'EMPRESA DEL ASISTENTE', @p1, 0)", Empresa, csd.RutaCer)
        ' Each call opens a new connector and reads the flag from the database, so the checks see
        ' what Guardar committed, not what the control holds.
        Dim firmado As Func(Of Boolean) = Function() CBool(Conector().ejecutar_escalar("SELECT emp_manifiestoFirmado FROM cat_empresas WHERE emp_ID = " & Empresa))
        Try
            Using d As New Dialogos
                Dim asistente As New MetroBill.TutorialControl
                Using PantallasTests.Mostrar(asistente)
                    ' Selecting the inserted company is what lets the manifest page find the
                    ' certificate and show the RFC checked below.
                    CType(Campo(asistente, "cbxEmpresa"), ComboBox).SelectedValue = Empresa
                    Campo(asistente, "txtRazonSocial").Text = "EMPRESA DEL ASISTENTE"
                    Campo(asistente, "txtNombreComercial").Text = "ASISTENTE"
                    Campo(asistente, "txtCorreoElectronico").Text = "asistente@prueba.mx"
                    Campo(asistente, "txtCalle").Text = "Principal"
                    Campo(asistente, "cbxMunicipio").Text = "Monterrey"
                    Campo(asistente, "cbxEstado").Text = "Nuevo León"
                    Campo(asistente, "txtCP").Text = "64000"
                    Campo(asistente, "txtLlavePrivada").Text = csd.RutaKey
                    Campo(asistente, "txtContrasena").Text = CsdPrueba.Clave
                    ' The password and its confirmation are given the same value so that the
                    ' page's check on the two passes.
                    Campo(asistente, "txtContrasenaConfirmar").Text = CsdPrueba.Clave
                    Pagina(asistente, "pageManifiesto")
                    Assert.Equal(CsdPrueba.Rfc, Campo(asistente, "txtRFC").Text)
                    ' The signed manifest is expected in the data folder under manifiestos, named
                    ' after the certificate's RFC.
                    Dim guardado As String = Path.Combine(Servidores.Datos, "manifiestos", CsdPrueba.Rfc & ".txt")
                    Campo(asistente, "txtCertificadoFIEL").Text = csd.RutaCer
                    Campo(asistente, "txtLlavePrivadaFIEL").Text = csd.RutaKey
                    Dim firmar As Button = CType(Campo(asistente, "btnFirmar"), Button)

                    ' A wrong FIEL password signs nothing, and saving marks nothing.
                    Campo(asistente, "txtContrasenaFIEL").Text = "equivocada"
                    ' With the wrong password the button is disabled. PerformClick raises no Click
                    ' on a disabled button, so the next click must leave no file behind.
                    Assert.False(firmar.Enabled)
                    firmar.PerformClick()
                    Assert.True(asistente.Guardar(), d.Todo)
                    Assert.False(File.Exists(guardado))
                    Assert.False(firmado())

                    Campo(asistente, "txtContrasenaFIEL").Text = CsdPrueba.Clave
                    ' If the button stays disabled, the failure shows the text of the FIEL
                    ' password label.
                    Assert.True(firmar.Enabled, Campo(asistente, "lbxContrasenaFIEL").Text)
                    firmar.PerformClick()
                    Assert.True(File.Exists(guardado), d.Todo)
                    ' The saved file holds Base64 text of the UTF-8 XML. It is decoded in that
                    ' order and then parsed.
                    Dim xml As XDocument = XDocument.Parse(Text.Encoding.UTF8.GetString(Convert.FromBase64String(File.ReadAllText(guardado))))
                    ' Detalle is matched by local name, whatever its namespace. Single fails
                    ' unless exactly one such element exists.
                    Assert.Contains("Aquí va el texto del manifiesto", xml.Root.Descendants().Single(Function(x) x.Name.LocalName = "Detalle").@detalleManifiesto)
                    Assert.NotEqual("", xml.Root.@sello)
                    ' The same Guardar that marked nothing before now sets the flag, because the
                    ' manifest file exists.
                    Assert.True(asistente.Guardar(), d.Todo)
                    Assert.True(firmado())
                End Using
            End Using
        Finally
            ' Rows that refer to the company are deleted before the company row itself.
            Ejecutar("DELETE FROM cat_series WHERE ser_empresaID = @p0", Empresa)
            Ejecutar("DELETE FROM rel_empresa_regimen WHERE rel_empresaID = @p0", Empresa)
            Ejecutar("DELETE FROM cat_empresas WHERE emp_ID = @p0", Empresa)
        End Try
    End Sub

    <Fact>
    Public Sub Asistente_recupera_la_licencia_por_RFC_y_el_servidor_la_rechaza()
        Preparar()
        Using d As New Dialogos
            Dim asistente As New MetroBill.TutorialControl
            Using PantallasTests.Mostrar(asistente)
                Pagina(asistente, "pageLicencia")
                Dim caja As Control = Campo(asistente, "txtRFCRecuperarLic")
                Dim boton As Button = CType(Campo(asistente, "btnRecuperarLic"), Button)
                ' The RFC box stays disabled until the recover-licence option is chosen.
                Assert.False(caja.Enabled)
                CType(Campo(asistente, "rdbRecuperarLic"), RadioButton).Checked = True
                Assert.True(caja.Enabled)
                ' This value keeps the button disabled while CsdPrueba.Rfc enables it, so the
                ' box's text decides the button's state.
                caja.Text = "AAA010101"
                Assert.False(boton.Enabled)
                caja.Text = CsdPrueba.Rfc
                Assert.True(boton.Enabled)
                boton.PerformClick()
                ' The server's refusal reaches the user as a dialog naming the RFC that was sent.
                Assert.Contains("Licencia no encontrada para " & CsdPrueba.Rfc, d.Todo)
            End Using
        End Using
    End Sub

    ' The terms page: Next stays off while the terms are not accepted, and Back goes back to the
    ' welcome page.
    <Fact>
    Public Sub Asistente_no_sigue_sin_aceptar_los_terminos_y_regresa_a_la_bienvenida()
        Preparar()
        Using d As New Dialogos
            Dim asistente As New MetroBill.TutorialControl
            Using PantallasTests.Mostrar(asistente)
                Dim wizard As Object = Campo(asistente, "Wizard1")
                ' Finds a navigation button by its caption among the children of the wizard's
                ' child controls. Single fails if no button or more than one button has that text.
                Dim boton As Func(Of String, Button) = Function(texto) CType(wizard, Control).Controls.Cast(Of Control)().SelectMany(Function(c) c.Controls.Cast(Of Control)()).OfType(Of Button)().Single(Function(b) b.Text = texto)
                ' The box is unchecked before the page is shown, so the terms page opens with the
                ' terms not accepted.
                CType(Campo(asistente, "chbTerminos"), CheckBox).Checked = False
                Pagina(asistente, "pageTerminos")
                Assert.False(boton("Siguiente >").Enabled)
                boton("< Regresar").PerformClick()
                ' Assert.Same requires the welcome page object itself to be the selected page, not
                ' just a page like it.
                Assert.Same(Campo(asistente, "pageBienvenida"), wizard.SelectedPage)
            End Using
        End Using
    End Sub
End Class
