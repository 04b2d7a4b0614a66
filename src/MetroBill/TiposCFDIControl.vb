' Lets the user edit, per voucher classification, which Crystal Reports template file and legend
' text are used, and preview the result. On load, rows of the cat_clasificacion table are read
' into a DataTable that is shared through one BindingSource, so the legend combo picks the current
' row while the template combo and legend text box edit that row's columns. Guardar writes the
' edited table back through the same connector type. New templates are copied into the reportes
' folder next to the executable, and the preview renders a built-in sample CFDI XML through
' GeneraPDF into the embedded report viewer.
Imports System.Drawing
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Windows.Forms
Imports GeneraPDF
Imports GeneraPDF.GeneraPDF

Namespace MetroBill
Partial Public Class TiposCFDIControl
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Shared by Load and Guardar: Load fills dt and binds the controls through bs, and Guardar
    ''' commits bs edits and writes dt back, so both must keep referring to the same instances.
    ''' </summary>
    Private bs As New BindingSource
    Private dt As New DataTable


    ''' <summary>
    ''' Backing field for Commands; only the setter below should change it, so that
    ''' OnCommandsChanged runs.
    ''' </summary>
    Private _Commands As MetroBillCommands

    ''' <summary>
    ''' Gets and sets the <see cref="MetroBillCommands"/> used to save, delete, cancel, etc.
    ''' </summary>
    Public Property Commands() As MetroBillCommands
        Get
            Return _Commands
        End Get
        Set(ByVal value As MetroBillCommands)
            ' This is a reference comparison, so assigning the same instance again does not
            ' re-wire the buttons.
            If value IsNot _Commands Then
                Dim tmp As MetroBillCommands
                tmp = _Commands
                _Commands = value
                OnCommandsChanged(tmp, value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A method that derived classes can override to handle <see cref="Commands" /> property changes.
    ''' </summary>
    ''' <param name="oldValue"></param>
    ''' <param name="newValue"></param>
    Protected Overridable Sub OnCommandsChanged(ByVal oldValue As MetroBillCommands, _
                                                ByVal newValue As MetroBillCommands)
        ' Both buttons take their commands from newValue.LeyendasCommands; a Nothing value unbinds
        ' them rather than leaving commands from the previous instance attached.
        If newValue IsNot Nothing Then
            saveButton.Command = newValue.LeyendasCommands.[Save]
            cancelButton.Command = newValue.LeyendasCommands.Cancel
        Else
            saveButton.Command = Nothing
            cancelButton.Command = Nothing
        End If
    End Sub


    Public Sub New()

        ' This call is required by the designer.
        Try
            InitializeComponent()
        Catch ex As Exception
            ' If the designer setup fails, the user sees the message, and the control then runs
            ' the cancel button's command.
            MessageBoxes.Show(
                "Posiblemente necesite instalar SAP Crystal Reports en su equipo." & vbCrLf & ex.Message,
                "Error al cargar el formulario",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error)
            Me.cancelButton.Command.Execute()
        End Try

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub TiposCFDIControl_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' The connection string and connection type both come from application settings, and the
        ' stored type number is cast to the connector's enum.
        Dim conector As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion,
                                                        CType(My.Settings.TipoConexion,
                                                              clsConectorBD.clsConectorBD.tipo_de_conexion))
        Using tipos As New clsTipoComprobante
            ' Fills cbxLeyenda through clsTipoComprobante before the BindingSource becomes its
            ' DataSource a few lines below.
            tipos.colocar_tipos_comprobante(Me.cbxLeyenda)
        End Using
        dt = conector.consultar_tabla("SELECT * FROM cat_clasificacion")
        bs.DataSource = Me.dt
        ' Binding the legend combo to bs makes its selection move the current row, and the two
        ' bindings below follow that row.
        Me.cbxLeyenda.DataSource = Me.bs
        colocarPlantillasCombo()
        ' Binding Text to clas_plantilla and clas_mensaje means that choosing or typing a template
        ' name, or editing the legend, changes the current row of dt, not the database; nothing is
        ' stored until Guardar runs.
        Me.cbxPlantilla.DataBindings.Add("text", Me.bs, "clas_plantilla")
        Me.txtLeyenda.DataBindings.Add("text", bs, "clas_mensaje")
        ' The rows are already in dt, so the connector is released here, and Guardar creates its
        ' own connector.
        conector.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Rebuilds the template list from every .rpt file in the reportes folder next to the
    ''' executable. Each row stores the file name for display and the file itself as the value.
    ''' </summary>
    Private Sub colocarPlantillasCombo()
        Dim dtPlantillas As New DataTable
        dtPlantillas.Columns.Add("nombre")
        dtPlantillas.Columns.Add("ruta")
        Try
            ' If the folder is missing or unreadable, the exception is swallowed and the combo
            ' keeps its previous items.
            Dim directory As New IO.DirectoryInfo(IO.Path.GetDirectoryName(Application.ExecutablePath) & "\reportes")
            For Each archivo As IO.FileInfo In directory.GetFiles("*.rpt")
                dtPlantillas.Rows.Add(IO.Path.GetFileName(archivo.ToString()), archivo)
            Next
            Me.cbxPlantilla.DataSource = dtPlantillas
            Me.cbxPlantilla.DisplayMember = "nombre"
            Me.cbxPlantilla.ValueMember = "ruta"
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Commits pending edits and saves dt to cat_clasificacion. It shows a message either way and
    ''' returns True only when the connector reports no error text.
    ''' </summary>
    Public Function Guardar() As Boolean
        Dim tipocomprob As New clsTipoComprobante
        Dim conector As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion,
                                                        CType(My.Settings.TipoConexion,
                                                              clsConectorBD.clsConectorBD.tipo_de_conexion))
        ' Validate followed by EndEdit pushes any value still being typed in a bound control into
        ' dt. Without this step the last edit would not be included in the update.
        Me.Validate()
        Me.bs.EndEdit()
        conector.acutalizar_tabla(Me.dt, "cat_clasificacion")
        ' Success is judged only by the connector's error message being empty; no exception is
        ' expected from the update call.
        If conector.mensaje_de_error <> "" Then
            MessageBoxes.Show("No se pudo actualizar la información", "Error al actualizar", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Guardar = False
        Else
            MessageBoxes.Show("Se actualizó la información de forma correta", "Éxito", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Guardar = True
        End If
        conector.Dispose()
        GC.Collect()
        Return Guardar
    End Function

    ''' <summary>
    ''' Installs a user-chosen .rpt into the reportes folder and selects it. If a file with that
    ''' name already exists, the user chooses: Yes keeps the installed copy, No copies under a new
    ''' name, and Cancel copies nothing.
    ''' </summary>
    Private Sub btnRutaRpt_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRutaRpt.Click
        Dim openfileRep As New OpenFileDialog
        openfileRep.RestoreDirectory = True
        openfileRep.Filter = "Archivos tipo plantilla RPT|*.rpt"
        openfileRep.CheckFileExists = True
        openfileRep.FileName = ""
        If openfileRep.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim NuevoReport As String = My.Application.Info.DirectoryPath & "\reportes\" &
                IO.Path.GetFileName(openfileRep.FileName)
            Dim nombre As String = ""
            ' This checks the same path as NuevoReport.
            If IO.File.Exists(My.Application.Info.DirectoryPath & "\reportes\" & IO.Path.GetFileName(openfileRep.FileName)) Then
                Dim opc As DialogResult = MessageBoxes.Show(
                    "Ya tiene instalada una plantilla con este nombre." & vbCrLf &
                    "¿Desea utilizar este plantilla instalada?",
                    "Plantilla existente",
                    MessageBoxButtons.YesNoCancel,
                    MessageBoxIcon.Question)
                ' The base name without extension is the starting point for the renaming loop
                ' below.
                nombre = IO.Path.GetFileNameWithoutExtension(NuevoReport)
                If opc = Windows.Forms.DialogResult.No Then
                    Try
                        ' "(1)" is appended again on every collision. For example, with
                        ' factura.rpt already present the loop tries factura(1).rpt, and if that
                        ' also exists it tries factura(1)(1).rpt, stopping at the first free name.
                        While IO.File.Exists(IO.Path.GetDirectoryName(NuevoReport) & "\" & nombre & ".rpt")
                            nombre &= "(1)"
                        End While
                        Me.cbxPlantilla.Text = nombre & ".rpt"
                        nombre = IO.Path.GetDirectoryName(NuevoReport) & "\" & nombre & ".rpt"
                        System.IO.File.Copy(openfileRep.FileName, nombre, True)
                        ' Tag keeps the path of the source file the user picked, and the green
                        ' background marks the combo as holding a newly chosen template.
                        Me.cbxPlantilla.Tag = openfileRep.FileName
                        Me.cbxPlantilla.BackColor = System.Drawing.Color.LightGreen
                    Catch ex As Exception
                        MessageBoxes.Show("Error al cargar plantilla nueva.", "Error al copiar", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
                If opc = Windows.Forms.DialogResult.Yes Then
                    Me.cbxPlantilla.Text = System.IO.Path.GetFileName(openfileRep.FileName)
                    Me.cbxPlantilla.Tag = openfileRep.FileName
                    Me.cbxPlantilla.BackColor = System.Drawing.Color.LightGreen
                End If
            Else
                Try
                    ' No file with that name exists in this branch, so the copy simply installs
                    ' it. The overwrite flag only matters if a file appears between the check and
                    ' the copy.
                    System.IO.File.Copy(openfileRep.FileName, NuevoReport, True)
                    Me.cbxPlantilla.Text = System.IO.Path.GetFileName(openfileRep.FileName)
                    Me.cbxPlantilla.Tag = openfileRep.FileName
                    Me.cbxPlantilla.BackColor = System.Drawing.Color.LightGreen
                Catch ex As Exception
                    MessageBoxes.Show("Error al cargar plantilla nueva.", "Error al copiar", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
            ' Re-reads the folder so the newly copied file becomes one of the combo's items, then
            ' shows the picked file's name in the combo.
            colocarPlantillasCombo()
            Me.cbxPlantilla.Text = System.IO.Path.GetFileName(openfileRep.FileName)
        End If
        openfileRep.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Renders a preview of the selected template using sample data. Returns an empty string on
    ''' success, or a message describing why no preview was produced.
    ''' </summary>
    Private Function mostrarMiniatura() As String
        Dim reporte As ReportDocument
        Try
            reporte = New ReportDocument()
        Catch ex As Exception
            MessageBoxes.Show("Su equipo no tiene instalado SAP Crystal Reports", "Error al cargar el reporte", MessageBoxButtons.AbortRetryIgnore, MessageBoxIcon.Error)
        End Try
        Dim generador As New GeneraPDF.GeneraPDF
        ' The setting is passed to the generator only when it lies between 0 and 6 inclusive;
        ' otherwise the generator keeps its own value.
        If My.Settings.NumDecimales <= 6 And 0 <= My.Settings.NumDecimales Then
            generador._Numero_Decimales = My.Settings.NumDecimales
        End If

        ' A fixed, complete sample CFDI 3.2 document that includes a stamp complement. It is used
        ' only as preview data, so the preview does not depend on any real invoice.
        Dim estructuraNOREL As String = "<?xml version=""1.0"" encoding=""UTF-8""?><cfdi:Comprobante xmlns:cfdi=""http://www.sat.gob.mx/cfd/3"" xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xsi:schemaLocation=""http://www.sat.gob.mx/cfd/3 http://www.sat.gob.mx/sitio_internet/cfd/3/cfdv32.xsd"" version=""3.2"" serie=""SERIE"" folio=""000001"" fecha=""2014-07-14T15:13:16"" sello=""Eg/daPTTi3S5CDT9u2hYWgG6XScMd49IKEU0GeHZkjBpoZD3qidNkt+Y+2HDcustUMn58ZwyDt5sLztaiAX6Se7+REhyPZw30RYdLGtwtT0r39N12Pdyyzra2BD+gPZiA1bKldGWC2CLCpwFZjDKpXsfWz/qWMrcdiMm1DI9OMY="" formaDePago=""Pago en una sola exhibición"" noCertificado=""20001000000200000293"" certificado=""MIIE2jCCA8KgAwIBAgIUMjAwMDEwMDAwMDAyMDAwMDAyOTMwDQYJKoZIhvcNAQEFBQAwggFcMRowGAYDVQQDDBFBLkMuIDIgZGUgcHJ1ZWJhczEvMC0GA1UECgwmU2VydmljaW8gZGUgQWRtaW5pc3RyYWNpw7NuIFRyaWJ1dGFyaWExODA2BgNVBAsML0FkbWluaXN0cmFjacOzbiBkZSBTZWd1cmlkYWQgZGUgbGEgSW5mb3JtYWNpw7NuMSkwJwYJKoZIhvcNAQkBFhphc2lzbmV0QHBydWViYXMuc2F0LmdvYi5teDEmMCQGA1UECQwdQXYuIEhpZGFsZ28gNzcsIENvbC4gR3VlcnJlcm8xDjAMBgNVBBEMBTA2MzAwMQswCQYDVQQGEwJNWDEZMBcGA1UECAwQRGlzdHJpdG8gRmVkZXJhbDESMBAGA1UEBwwJQ295b2Fjw6FuMTQwMgYJKoZIhvcNAQkCDCVSZXNwb25zYWJsZTogQXJhY2VsaSBHYW5kYXJhIEJhdXRpc3RhMB4XDTEyMTAyNjE5MjI0M1oXDTE2MTAyNjE5MjI0M1owggFTMUkwRwYDVQQDE0BBU09DSUFDSU9OIERFIEFHUklDVUxUT1JFUyBERUwgRElTVFJJVE8gREUgUklFR08gMDA0IERPTiBNQVJUSU4gMWEwXwYDVQQpE1hBU09DSUFDSU9OIERFIEFHUklDVUxUT1JFUyBERUwgRElTVFJJVE8gREUgUklFR08gMDA0IERPTiBNQVJUSU4gQ09BSFVJTEEgWSBOVUVWTyBMRU9OIEFDMUkwRwYDVQQKE0BBU09DSUFDSU9OIERFIEFHUklDVUxUT1JFUyBERUwgRElTVFJJVE8gREUgUklFR08gMDA0IERPTiBNQVJUSU4gMSUwIwYDVQQtExxBQUQ5OTA4MTRCUDcgLyBIRUdUNzYxMDAzNFMyMR4wHAYDVQQFExUgLyBIRUdUNzYxMDAzTURGUk5OMDkxETAPBgNVBAsTCFNlcnZpZG9yMIGfMA0GCSqGSIb3DQEBAQUAA4GNADCBiQKBgQDlrI9loozd+UcW7YHtqJimQjzX9wHIUcc1KZyBBB8/5fZsgZ/smWS4Sd6HnPs9GSTtnTmM4bEgx28N3ulUshaaBEtZo3tsjwkBV/yVQ3SRyMDkqBA2NEjbcum+e/MdCMHiPI1eSGHEpdESt55a0S6N24PW732Xm3ZbGgOp1tht1wIDAQABox0wGzAMBgNVHRMBAf8EAjAAMAsGA1UdDwQEAwIGwDANBgkqhkiG9w0BAQUFAAOCAQEAuoPXe+BBIrmJn+IGeI+m97OlP3RC4Ct3amjGmZICbvhI9BTBLCL/PzQjjWBwU0MG8uK6e/gcB9f+klPiXhQTeI1YKzFtWrzctpNEJYo0KXMgvDiputKphQ324dP0nzkKUfXlRIzScJJCSgRw9ZifKWN0D9qTdkNkjk83ToPgwnldg5lzU62woXo4AKbcuabAYOVoC7owM5bfNuWJe566UzD6i5PFY15jYMzi1+ICriDItCv3S+JdqyrBrX3RloZhdyXqs2Htxfw4b1OcYboPCu4+9qM3OV02wyGKlGQMhfrXNwYyj8huxS1pHghEROM2Zs0paZUOy+6ajM+Xh0LX2w=="" subTotal=""1000.000000"" descuento=""0.000000"" TipoCambio=""1"" Moneda=""Peso"" total=""1160.000000"" tipoDeComprobante=""ingreso"" metodoDePago=""No identificado"" LugarExpedicion=""Acapulco de Juárez, Guerrero""><cfdi:Emisor rfc=""AAD990814BP7"" nombre=""RAZÓN SOCIAL DE LA EMPRESA""><cfdi:DomicilioFiscal calle=""CALLE DEL DOMICILIO FISCAL"" noExterior=""123"" noInterior=""1"" colonia=""23 de Noviembre"" localidad=""Acapulco de Juárez"" referencia=""REFERENCIA"" municipio=""Acapulco de Juárez"" estado=""Guerrero"" pais=""México"" codigoPostal=""39850""/><cfdi:RegimenFiscal Regimen=""Regimen de los dobles espacios""/></cfdi:Emisor><cfdi:Receptor rfc=""AAA010101AAA"" nombre=""111111""><cfdi:Domicilio calle=""1"" pais=""México""/></cfdi:Receptor><cfdi:Conceptos><cfdi:Concepto cantidad=""1.000000"" unidad=""No aplica"" noIdentificacion=""GENERICO"" descripcion=""PRODUCTO GENÉRICO"" valorUnitario=""1000.000000"" importe=""1000.000000""/></cfdi:Conceptos><cfdi:Impuestos totalImpuestosTrasladados=""160.000000"" totalImpuestosRetenidos=""0.000000""><cfdi:Retenciones><cfdi:Retencion impuesto=""IVA"" importe=""0.000000""/></cfdi:Retenciones><cfdi:Traslados><cfdi:Traslado impuesto=""IVA"" tasa=""16.000000"" importe=""160.000000""/><cfdi:Traslado impuesto=""IEPS"" tasa=""0.000000"" importe=""0.000000""/></cfdi:Traslados></cfdi:Impuestos><cfdi:Complemento><tfd:TimbreFiscalDigital xmlns:tfd=""http://www.sat.gob.mx/TimbreFiscalDigital"" xsi:schemaLocation=""http://www.sat.gob.mx/TimbreFiscalDigital http://www.sat.gob.mx/TimbreFiscalDigital/TimbreFiscalDigital.xsd"" version=""1.0"" UUID=""c2a96940-f416-4040-84d4-044debce414f"" FechaTimbrado=""2014-07-14T22:14:15"" selloCFD=""Eg/daPTTi3S5CDT9u2hYWgG6XScMd49IKEU0GeHZkjBpoZD3qidNkt+Y+2HDcustUMn58ZwyDt5sLztaiAX6Se7+REhyPZw30RYdLGtwtT0r39N12Pdyyzra2BD+gPZiA1bKldGWC2CLCpwFZjDKpXsfWz/qWMrcdiMm1DI9OMY="" noCertificadoSAT=""20001000000100005761"" selloSAT=""POoUJb2TFCFtTY4ostbuLIWfHow4lZ5BbwvqSN+HIm/9vAoSBo8bADw95ItYQunc7bnB7tcRkTCkCBZe59PDu3Gn6EJaLtHAHVFkVdZM2a3MYljcTUoP4ndhfa+XD2E9qrO9OZ6dgdLbZDtlf1FJJmH5tU4eEAisw4GlRJV0RqE=""/></cfdi:Complemento></cfdi:Comprobante>"
        Dim rutaReporte As String = ""
        ' The template path is built from the combo's current text, so the preview uses whatever
        ' name is shown, even one that has not been saved yet.
        rutaReporte = My.Application.Info.DirectoryPath & "\reportes\" & cbxPlantilla.Text

        If IO.File.Exists(rutaReporte) Then
            Try
                ' The sample is written to miniatura.xml only when that file is missing; later
                ' previews read the existing file as it is.
                If Not System.IO.File.Exists(My.Application.Info.DirectoryPath & "\miniatura.xml") Then
                    generador.guardar_archivo_xml(estructuraNOREL, My.Application.Info.DirectoryPath & "\miniatura.xml")
                End If

                generador.Leer_XML(My.Application.Info.DirectoryPath & "\miniatura.xml")
                If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\logo.png") Then
                    generador._Logo_PDF = My.Application.Info.DirectoryPath & "\imagenes\logo.png"
                End If
                ' Fills the additional-information fields with placeholder values, except for the
                ' current legend text and the selected legend entry. These two are taken from the
                ' controls, so unsaved edits appear in the preview.
                generador.agregar_informacionAdicional("ESTO ES UNA OBSERVACION DE SU COMPROBANTE", "7441234567", "correodelaempresa@dominio.com", "7449876543", "correodelcliente@dominio.com", "BANCO DE PAGO", Me.txtLeyenda.Text, "www.paginadelaempresa.com.mx", cbxLeyenda.Text, "", False)
                reporte.Load(rutaReporte)
                ' The report's data comes from the dataset that GeneraPDF builds from
                ' miniatura.xml.
                reporte.SetDataSource(generador.configuraDatasetMaestro(My.Application.Info.DirectoryPath & "\miniatura.xml"))
                generador.Dispose()
                ' The decimal-places setting is passed only to templates that declare a
                ' NumDecimales parameter, and the loop stops at the first match.
                For Each ParamObj As CrystalDecisions.Shared.ParameterField In reporte.ParameterFields
                    If ParamObj.Name = "NumDecimales" Then
                        reporte.SetParameterValue("NumDecimales", My.Settings.NumDecimales)
                        Exit For
                    End If
                Next

                ' Once the report is attached, the viewer's navigation, parameter panel,
                ' scrollbars and status bar are turned off so that it looks like a static
                ' thumbnail.
                crvVistaPrevia.ReportSource = reporte
                crvVistaPrevia.Zoom(2)
                crvVistaPrevia.ShowPageNavigateButtons = False
                crvVistaPrevia.ShowParameterPanelButton = False
                crvVistaPrevia.VerticalScroll.Visible = False
                crvVistaPrevia.HorizontalScroll.Visible = False
                crvVistaPrevia.DisplayStatusBar = False
                HideTabs()
                crvVistaPrevia.Show()
                Return ""
            Catch ex As Exception
                Return "Error al cargar la vista previa. " & ex.Message
            End Try
        Else
            Return "No se pudo encontrar el archivo de plantilla " & rutaReporte
        End If
    End Function

    ''' <summary>
    ''' Hides the tab strip inside the viewer's PageView so that only the rendered page shows. Any
    ''' failure is ignored and the viewer is left as it was.
    ''' </summary>
    Private Sub HideTabs()
        Try
            Dim tabs As New TabControl
            ' Looks for a PageView among the viewer's direct children, then for a TabControl
            ' inside it; the last one found is kept.
            For Each c As Object In Me.crvVistaPrevia.Controls
                If c.GetType Is GetType(PageView) Then
                    With DirectCast(c, PageView)
                        .HorizontalScroll.Visible = False
                        .VerticalScroll.Visible = False
                        For Each c2 As Object In c.Controls
                            If c2.GetType Is GetType(TabControl) Then
                                tabs = DirectCast(c2, TabControl)
                            End If
                        Next
                    End With
                End If
            Next

            ' If no TabControl was found, tabs is still the detached placeholder. Its Parent is
            ' Nothing, so the width line throws and the Catch ends the method without changing the
            ' viewer.
            With tabs
                ' A fixed tab size with a height of 1 collapses the headers. The offsets and extra
                ' size push the borders outside the parent: with a parent 600 wide, the control
                ' runs from x = -4 to x = 604.
                .ItemSize = New Size(0, 1)
                .SizeMode = TabSizeMode.Fixed
                .Dock = DockStyle.None
                .Left = -4
                .Top = -5
                .Width = .Parent.Width + 8
                .Height = .Parent.Height + 9
                .Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top
                .Appearance = TabAppearance.Buttons
            End With
            With tabs.TabPages(0)
                ' Colours the first page's background so that the strip around the rendered page
                ' matches the rest of the control.
                .BackColor = System.Drawing.Color.FromArgb(255, 148, 154, 173)
            End With
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnGenerarVistaPrevia_Click(ByVal sender As Object,
                                            ByVal e As EventArgs) _
        Handles btnGenerarVistaPrevia.Click
        ' An empty string means the preview was shown. Any other text is the reason it failed and
        ' is shown as a warning.
        Dim err As String = mostrarMiniatura()
        If err <> "" Then
            MessageBoxes.Show(err, "Vista previa no disponible", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' Left empty: a selection change already moves the BindingSource's current row, and the
    ''' template and legend fields follow through their bindings.
    ''' </summary>
    Private Sub cbxLeyenda_SelectedIndexChanged(ByVal sender As Object,
                                                ByVal e As EventArgs) _
        Handles cbxLeyenda.SelectedIndexChanged
    End Sub
End Class
End Namespace
