' Builds a start screen of tiles: a page slider holds the category pages, and each page's title
' and description come from two parallel arrays indexed by the selected page. The constructor
' collects the tiles into _Tiles, and both the search box and the hover descriptions work from
' that list. Assigning Commands binds each tile to a command from the MetroBillCommands object, or
' clears them all, and then calls establecer_permisos. That method first sets a license-level
' baseline of enabled tiles and then narrows it with the current user's profile permissions.
' OnResize places the slider, the five category buttons, the description label and the two arrow
' images around the control's center.
Imports DevComponents.DotNetBar.Metro
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports System.Text.RegularExpressions
Namespace MetroBill
Partial Public Class InicioControl

    ''' <summary>
    ''' Filled once in the constructor. Search filters this list and the hover handlers read each
    ''' tile's Tag from it, so a hovered tile whose Tag is Nothing would make ToString throw.
    ''' </summary>
    Public _Tiles As New List(Of MetroTileItem)
    ''' <summary>
    ''' Seven slots for page indices 0 to 6, read through SelectedPageIndex. An index beyond 6 would
    ''' throw IndexOutOfRangeException in every handler that reads these arrays.
    ''' </summary>
    Private arrDescripcion(6) As String
    ''' <summary>
    ''' Titles are kept index-aligned with arrDescripcion, so the title and the description always
    ''' describe the same page.
    ''' </summary>
    Private arrTitulos(6) As String
    Private _estaLlenando As Boolean = True
    ''' <summary>
    ''' establecer_permisos overwrites this with the number of PageSliderPage children whose Visible
    ''' is True. The 7 only holds until that method first runs.
    ''' </summary>
    Private _paginasVisibles As Integer = 7 'Para la cantidad de páginas que se ven al mismo tiempo en el app
    ''' <summary>
    ''' InitializeComponent must run first because the tile scan, the label setup and the license
    ''' tile styling all touch designer-created controls. The license tile's command is set later in
    ''' OnCommandsChanged with the same TipoDesarrollo test used here.
    ''' </summary>
    Public Sub New()
        Me.InitializeComponent()
        _estaLlenando = False

        Dim styleButtons As ElementStyle
        Dim typ As Type = GetType(MetroAppForm)

        'Ponemos las descripciones de cada categoria
        arrDescripcion(0) = "En esta sección encontrarás todas las operaciones para la facturación y administración de tus folios, asi como reportes y registro de elementos."
        arrDescripcion(1) = "En esta sección encontrarás las configuraciones necesarias para personalizar tu evlafen."
        arrDescripcion(2) = "En esta sección encontrarás todas las operaciones para poder facturar tu nómina en CFDI y además administrar todos los catálogos que se utilizan."
        arrDescripcion(5) = "En esta sección encontrarás todas las operaciones para poder generar tu contabilidad electrónica."
        arrDescripcion(6) = "En esta sección podrá ingresar, validar y gestionar la facturación hecha a su empresa."
        arrDescripcion(3) = "En esta sección encontrarás pequeñas utilerías que facilitarán el uso de la aplicación y/o que brindan mayor seguridad a la misma."
        ' The product name setting is spliced into this description once, at construction, so a
        ' later change to the setting does not reach the text.
        arrDescripcion(4) = "En esta sección encontrarás la ayuda necesaria para configurar " & My.Settings.NombreProducto & " con tu información."

        'Ponemos los títulos de cada categoria
        arrTitulos(0) = "Acciones"
        arrTitulos(1) = "Configuración"
        arrTitulos(2) = "Nómina"
        arrTitulos(5) = "Contabilidad"
        arrTitulos(6) = "Validaciones"
        arrTitulos(3) = "Utilerías"
        arrTitulos(4) = "Tutorial"

        pagFacturacion.RunSampleCommand = runCommand
        pagConfiguracion.RunSampleCommand = runCommand
        pagNomina.RunSampleCommand = runCommand
        pagUtilerias.RunSampleCommand = runCommand
        pagInicio.RunSampleCommand = runCommand

        ' Intialize tile objects

        For Each c As Control In pageSlider1.Controls
            ' Only PageSliderPage children are scanned. GetTilePanel returns the first ItemPanel
            ' inside the page, so if a page has more than one panel, only the first contributes
            ' tiles.
            Dim page As PageSliderPage = TryCast(c, PageSliderPage)
            If (page IsNot Nothing) Then
                Dim panel As ItemPanel = GetTilePanel(page)
                If (panel IsNot Nothing) Then
                    For Each item As BaseItem In panel.Items
                        ' Only tiles sitting directly inside a top-level ItemContainer are
                        ' collected. A tile placed straight in the panel, or inside a nested
                        ' container, never appears in search results or hover descriptions.
                        Dim parentContainer As ItemContainer = TryCast(item, ItemContainer)
                        If (parentContainer IsNot Nothing) Then
                            For Each child As BaseItem In parentContainer.SubItems
                                Dim mtile As MetroTileItem = TryCast(child, MetroTileItem)
                                If (mtile IsNot Nothing) Then
                                    _Tiles.Add(mtile)
                                End If
                            Next
                        End If
                    Next
                End If
            End If
        Next
        ' The video tile stays visible only when NombreProducto holds exactly one of these two
        ' names; any other value hides it.
        If My.Settings.NombreProducto <> "PRILALIN Factura Electrónica" And _
            My.Settings.NombreProducto <> "DORRILIA Escritorio" Then
            pagInicio.TileVideo.Visible = False
        Else
            pagInicio.TileVideo.Visible = True
        End If

        ' A TipoDesarrollo of 4 or more turns the license tile into an add-company tile. Its text,
        ' image, color and Tag (the text shown as its hover description) switch together, and
        ' OnCommandsChanged repeats the same test to pick the matching command.
        If My.Settings.TipoDesarrollo >= 4 Then
            pagFacturacion.TileLicense.Text = "<font size=""+4"">Agregar<br/>empresa</font>"
            pagFacturacion.TileLicense.Image = My.Resources.Empresa
            pagFacturacion.TileLicense.TileColor = eMetroTileColor.Skyblue
            pagFacturacion.TileLicense.Tag = "En este módulo podrá agregar y configurar nuevas empresas para emitir facturas en su sistema."
        Else
            pagFacturacion.TileLicense.Text = "<font size=""+4"">Agregar<br/>licencia</font>"
            pagFacturacion.TileLicense.Image = My.Resources.TableReportt
            pagFacturacion.TileLicense.TileColor = eMetroTileColor.Orange
            pagFacturacion.TileLicense.Tag = "En este módulo podrá cargar o cambiar la licencia en su sistema. Las licencias le permiten introducir empresas y privilegios especiales."
        End If

        styleButtons = New ElementStyle()
        styleButtons.BackColor = System.Drawing.Color.DeepSkyBlue
        styleButtons.BackgroundImage = My.Resources.regresar
        styleButtons.BackgroundImagePosition = eStyleBackgroundImage.Stretch
        Me.SlideOutButtonStyle = styleButtons
        ' Fills the title and description for the page the designer left selected, because the
        ' page-change handlers only run on later changes.
        pageTitleLabel.Text = arrTitulos(pageSlider1.SelectedPageIndex)
        lblDescripcion.Text = arrDescripcion(pageSlider1.SelectedPageIndex)

        ' Focus highlighting is turned on for the search box and the five category buttons.
        ' pageSlider1_SelectedPageChanged_1 moves focus to the button of the shown page, so the
        ' highlight follows the slider.
        Highlighter1.SetHighlightOnFocus(textSearch, True)
        Highlighter1.SetHighlightOnFocus(btnFacturacion, True)
        Highlighter1.SetHighlightOnFocus(btnConfiguracion, True)
        Highlighter1.SetHighlightOnFocus(btnNomina, True)
        Highlighter1.SetHighlightOnFocus(btnUtilerias, True)
        Highlighter1.SetHighlightOnFocus(btnInicio, True)


        btnAdministracion.Pulse(0)

    End Sub
    ''' <summary>
    ''' The argument goes straight to Visible: True shows the category buttons and the slider, and
    ''' False hides them so the search results can take their place.
    ''' </summary>
    Public Sub ocultarParaBusqueda(ByVal ocultar As Boolean)
        btnFacturacion.Visible = ocultar
        btnConfiguracion.Visible = ocultar
        btnNomina.Visible = ocultar
        btnUtilerias.Visible = ocultar
        btnInicio.Visible = ocultar
        pageSlider1.Visible = ocultar
        ' Sizes the results panel to three tile widths plus 18 pixels; for example, tiles 100 wide
        ' give 318. It reads _Tiles(0), so it throws ArgumentOutOfRangeException if the
        ' constructor collected no tile.
        searchResults.Width = 18 + _Tiles(0).Size.Width * 3


    End Sub
    ''' <summary>
    ''' Everything is laid out relative to the slider. The slider is centered horizontally and
    ''' centered vertically in the height left after labelX1 and a 16-pixel margin. For example,
    ''' Height 700, labelX1 40 and slider 500 give Y = (700-40-16-500)/2+40 = 112.
    ''' </summary>
    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        Dim x As Integer
        Dim paso As Integer
        ' Each category button gets one fifth of the slider width. The division yields a Double
        ' that is rounded into the Integer. A width of 900 gives 180, placing the five buttons at
        ' slider X plus 20, 200, 380, 560 and 740, all 10 pixels below the slider.
        paso = pageSlider1.Width / 5
        pageSlider1.Location = New Point((Me.Width - pageSlider1.Width) / 2, (Me.Height - labelX1.Height - 16 - pageSlider1.Height) / 2 + labelX1.Height)

        x = pageSlider1.Location.X + 20
        btnFacturacion.Location = New Point(x, pageSlider1.Location.Y + pageSlider1.Height + 10)

        x += paso
        btnConfiguracion.Location = New Point(x, pageSlider1.Location.Y + pageSlider1.Height + 10)

        x += paso
        btnNomina.Location = New Point(x, pageSlider1.Location.Y + pageSlider1.Height + 10)

        x += paso
        btnUtilerias.Location = New Point(x, pageSlider1.Location.Y + pageSlider1.Height + 10)

        x += paso
        btnInicio.Location = New Point(x, pageSlider1.Location.Y + pageSlider1.Height + 10)

        ' Keeps btnAdministracion 250 pixels in from the right edge, at its current vertical
        ' position.
        btnAdministracion.Location = New Point(Me.Size.Width - 250, btnAdministracion.Location.Y)

        ' The description sits 5 pixels above the slider, shifted 30 pixels to its left. The
        ' search results overlay the slider 10 pixels in from its left and top edges.
        lblDescripcion.Location = New Point(pageSlider1.Location.X - 30, pageSlider1.Location.Y - lblDescripcion.Height - 5)
        searchResults.Location = New Point(pageSlider1.Location.X + 30 - 20, pageSlider1.Location.Y + 10)

        ' Each arrow is centered vertically on the slider. The back arrow sits flush against the
        ' slider's left edge and the forward arrow 8 pixels past its right edge.
        pbAtras.Location = New Point(pageSlider1.Location.X - pbAtras.Width, pageSlider1.Location.Y + CInt(pageSlider1.Height / 2) - CInt(pbAtras.Height / 2))
        pbAdelante.Location = New Point(pageSlider1.Location.X + pageSlider1.Width + 8, pageSlider1.Location.Y + CInt(pageSlider1.Height / 2) - CInt(pbAdelante.Height / 2))
        ' The base call comes last, so the children are already positioned when the Resize event
        ' is raised.
        MyBase.OnResize(e)
    End Sub

    ''' <summary>
    ''' The setter compares by reference. Assigning the same instance again does nothing, so the
    ''' rebinding and the permission pass run only when the object really changes.
    ''' </summary>
    Private _Commands As MetroBillCommands
    Public Property Commands() As MetroBillCommands
        Get
            Return _Commands
        End Get
        Set(ByVal value As MetroBillCommands)
            If (value Is _Commands) Then Return
            Dim oldValue As MetroBillCommands = _Commands
            _Commands = value
            OnCommandsChanged(oldValue, value)
        End Set
    End Property

    ''' <summary>
    ''' Binds each tile to the New command of its command group, or clears all of them when newValue
    ''' is Nothing. Several tiles share a group: MetroTileItem1 uses TypeProductCommands,
    ''' MetroTileItem2 and MetroTileItem3 use MethodPaymentCommands, and MetroTileItem4 uses
    ''' PayConditionsCommands.
    ''' </summary>
    Protected Overridable Sub OnCommandsChanged(ByVal oldValue As MetroBillCommands, ByVal newValue As MetroBillCommands)
        If (newValue IsNot Nothing) Then
            Me.btnAdministracion.Command = newValue.ToggleStartControl
            Me.pagFacturacion.TileNewClient.Command = newValue.ClientCommands.New
            Me.pagFacturacion.TileNewInvoice.Command = newValue.InvoiceCommands.New
            Me.pagFacturacion.TileNewSupplier.Command = newValue.ProveedoresCommands.New
            Me.pagFacturacion.TileNewProduct.Command = newValue.ProductCommands.New
            Me.pagFacturacion.TileCartaPorte.Command = newValue.CartaPorteCommands.New
            Me.pagFacturacion.TileCorte.Command = newValue.CorteCommands.New
            Me.pagFacturacion.TileNewInvoice33.Command = newValue.NewInvoive33Commands.New
            ' Must agree with the constructor's TipoDesarrollo test, which has already styled the
            ' tile as add-company or add-license.
            If My.Settings.TipoDesarrollo >= 4 Then
                Me.pagFacturacion.TileLicense.Command = newValue.EnterpriseCommands.New
            Else
                Me.pagFacturacion.TileLicense.Command = newValue.LicenseCommands.New
            End If
            Me.pagFacturacion.TileConstructors.Command = newValue.ConstructoresCommands.New
            Me.pagConfiguracion.TileConfigureSMTP.Command = newValue.SMTPCommands.New
            Me.pagConfiguracion.TileMetodosDePago.Command = newValue.MethodPaymentCommands.New
            Me.pagConfiguracion.TileTextCFDI.Command = newValue.LeyendasCommands.New
            Me.pagConfiguracion.TileRegimes.Command = newValue.RegimesCommands.New
            Me.pagConfiguracion.TileTypeProduct.Command = newValue.TypeProductCommands.New
            Me.pagConfiguracion.TilePayConditions.Command = newValue.PayConditionsCommands.New
            Me.pagConfiguracion.TileImpuestosLocales.Command = newValue.ImpuestosLocalesCommands.New
            Me.pagConfiguracion.TileVendodores.Command = newValue.VendedoresCommands.New
            Me.pagConfiguracion.TileUnidadesMedida.Command = newValue.UnidadesMedidaCommands.New
            Me.pagConfiguracion.MetroTileItem1.Command = newValue.TypeProductCommands.New
            Me.pagConfiguracion.MetroTileItem2.Command = newValue.MethodPaymentCommands.New
            Me.pagConfiguracion.MetroTileItem3.Command = newValue.MethodPaymentCommands.New
            Me.pagConfiguracion.MetroTileItem4.Command = newValue.PayConditionsCommands.New

            Me.pagNomina.TileNewNom.Command = newValue.GenerarNominaCommands.New
            Me.pagNomina.TileDeducciones.Command = newValue.DeduccionesCommands.New
            Me.pagNomina.TilePuestos.Command = newValue.PuestosCommands.New
            Me.pagNomina.TilePercepciones.Command = newValue.PercepcionesCommands.New
            Me.pagNomina.TileRegimenEmp.Command = newValue.RegimenEmpleadoCommands.New
            Me.pagNomina.TileEmployee.Command = newValue.EmpleadosCommands.New
            Me.pagNomina.TileOtrospagos.Command = newValue.OtrospagosCommands.New
            Me.pagNomina.TileDepartamentos.Command = newValue.DepartamentosCommands.New
            Me.pagNomina.TileIncapacidades.Command = newValue.IncapacidadesCommands.New
            Me.pagNomina.TileTipoJornadas.Command = newValue.JornadasCommands.New
            Me.pagNomina.TilePeriodicidad.Command = newValue.PeriodicidadCommands.New

            Me.pagUtilerias.TileContabilidad.Command = newValue.ContabilidadCommands.New
            Me.pagUtilerias.TileChangeUser.Command = newValue.LoginCommands.New
            Me.pagUtilerias.TileProfiles.Command = newValue.ProfilesCommands.New
            Me.pagUtilerias.TileManageUsers.Command = newValue.UsersCommands.New
            Me.pagUtilerias.TileImportBD.Command = newValue.ImportBDCommands.New
            Me.pagUtilerias.TileImportacionXmls.Command = newValue.ImportacionXmlsCommands.New
            Me.pagUtilerias.TilePermissions.Command = newValue.PermissionsCommands.New
            Me.pagUtilerias.TileScript.Command = newValue.ScriptCommands.New
            Me.pagUtilerias.TileSales.Command = newValue.POSCommands.New
            Me.pagUtilerias.TilePrinter.Command = newValue.PrintersCommands.New

            Me.pagInicio.TileInicialSettings.Command = newValue.WizardCommands.New
            Me.pagInicio.TileManual.Command = newValue.ManualCommands.New
            Me.pagInicio.TileVideo.Command = newValue.VideoCommands.New
            Me.pagInicio.TileSupportTicket.Command = newValue.SupportTicketCommands.New
        Else
            Me.btnAdministracion.Command = Nothing
            Me.pagFacturacion.TileNewClient.Command = Nothing
            Me.pagFacturacion.TileNewInvoice.Command = Nothing
            Me.pagFacturacion.TileNewSupplier.Command = Nothing
            Me.pagFacturacion.TileNewProduct.Command = Nothing
            Me.pagFacturacion.TileCartaPorte.Command = Nothing
            Me.pagFacturacion.TileCorte.Command = Nothing
            Me.pagFacturacion.TileNewInvoice33.Command = Nothing
            Me.pagFacturacion.TileLicense.Command = Nothing
            Me.pagFacturacion.TileConstructors.Command = Nothing
            Me.pagConfiguracion.TileConfigureSMTP.Command = Nothing
            Me.pagConfiguracion.TileMetodosDePago.Command = Nothing
            Me.pagConfiguracion.TileTextCFDI.Command = Nothing
            Me.pagConfiguracion.TileRegimes.Command = Nothing
            Me.pagConfiguracion.TileTypeProduct.Command = Nothing
            Me.pagConfiguracion.TilePayConditions.Command = Nothing
            Me.pagConfiguracion.TileImpuestosLocales.Command = Nothing
            Me.pagConfiguracion.TileVendodores.Command = Nothing
            Me.pagConfiguracion.TileUnidadesMedida.Command = Nothing
            Me.pagConfiguracion.MetroTileItem1.Command = Nothing
            Me.pagConfiguracion.MetroTileItem2.Command = Nothing
            Me.pagConfiguracion.MetroTileItem3.Command = Nothing
            Me.pagConfiguracion.MetroTileItem4.Command = Nothing

            Me.pagNomina.TileNewNom.Command = Nothing
            Me.pagNomina.TileDeducciones.Command = Nothing
            Me.pagNomina.TilePuestos.Command = Nothing
            Me.pagNomina.TileDepartamentos.Command = Nothing
            Me.pagNomina.TileRegimenEmp.Command = Nothing
            Me.pagNomina.TileEmployee.Command = Nothing
            Me.pagNomina.TileOtrospagos.Command = Nothing
            Me.pagNomina.TilePercepciones.Command = Nothing
            Me.pagNomina.TileIncapacidades.Command = Nothing
            Me.pagNomina.TileTipoJornadas.Command = Nothing
            Me.pagNomina.TilePeriodicidad.Command = Nothing

            Me.pagUtilerias.TileChangeUser.Command = Nothing
            Me.pagUtilerias.TileProfiles.Command = Nothing
            Me.pagUtilerias.TileManageUsers.Command = Nothing
            Me.pagUtilerias.TilePermissions.Command = Nothing
            Me.pagUtilerias.TileScript.Command = Nothing
            Me.pagUtilerias.TileContabilidad.Command = Nothing
            Me.pagUtilerias.TileSales.Command = Nothing
            Me.pagUtilerias.TileImportBD.Command = Nothing
            Me.pagUtilerias.TileImportacionXmls.Command = Nothing
            Me.pagUtilerias.TilePrinter.Command = Nothing

            Me.pagInicio.TileInicialSettings.Command = Nothing
            Me.pagInicio.TileManual.Command = Nothing

            Me.pagInicio.TileVideo.Command = Nothing
            Me.pagInicio.TileSupportTicket.Command = Nothing
        End If
        ' Runs after both branches, so even clearing Commands recomputes the Enabled state of
        ' every tile from the license and the profile.
        establecer_permisos()
    End Sub
    ''' <summary>
    ''' Baseline for TipoVersion 1. After InHabilitar it re-enables only invoicing, clients,
    ''' products, regimes and initial settings. For this version the per-user narrowing is skipped,
    ''' so this is the final state.
    ''' </summary>
    Private Sub Basico()
        InHabilitar()
        Me.pagFacturacion.TileNewInvoice.Enabled = True
        Me.pagFacturacion.TileNewInvoice33.Enabled = True
        Me.pagFacturacion.TileNewClient.Enabled = True
        Me.pagFacturacion.TileNewProduct.Enabled = True
        Me.pagConfiguracion.TileRegimes.Enabled = True
        Me.pagInicio.TileInicialSettings.Enabled = True
        Me.pagInicio.TileInicialSettings.Enabled = True
    End Sub
    ''' <summary>
    ''' Baseline for TipoVersion 2. It re-enables most invoicing, configuration and utility tiles
    ''' but sets TileImportacionXmls to False, and the later profile pass can only keep or remove
    ''' what is enabled here.
    ''' </summary>
    Private Sub Estandar()
        InHabilitar()
        Me.pagFacturacion.TileNewInvoice.Enabled = True
        Me.pagFacturacion.TileNewInvoice33.Enabled = True
        Me.pagFacturacion.TileNewClient.Enabled = True
        Me.pagFacturacion.TileNewProduct.Enabled = True
        Me.pagFacturacion.TileCorte.Enabled = True
        Me.pagFacturacion.TileConstructors.Enabled = True
        Me.pagFacturacion.TileCartaPorte.Enabled = True
        Me.pagConfiguracion.TileConfigureSMTP.Enabled = True
        Me.pagConfiguracion.TileTextCFDI.Enabled = True
        Me.pagConfiguracion.TileTypeProduct.Enabled = True
        Me.pagConfiguracion.TilePayConditions.Enabled = True
        Me.pagConfiguracion.TileVendodores.Enabled = True
        Me.pagConfiguracion.TileUnidadesMedida.Enabled = True
        Me.pagConfiguracion.TileRegimes.Enabled = True
        Me.pagConfiguracion.TileMetodosDePago.Enabled = True
        Me.pagConfiguracion.TileImpuestosLocales.Enabled = True
        Me.pagUtilerias.TileProfiles.Enabled = True
        Me.pagUtilerias.TileScript.Enabled = True
        Me.pagUtilerias.TileImportBD.Enabled = True
        Me.pagUtilerias.TileImportacionXmls.Enabled = False
        Me.pagUtilerias.TileContabilidad.Enabled = True
        Me.pagUtilerias.TileChangeUser.Enabled = True
        Me.pagUtilerias.TileManageUsers.Enabled = True
        Me.pagInicio.TileInicialSettings.Enabled = True
        Me.pagInicio.TileManual.Enabled = True
        Me.pagInicio.TileVideo.Enabled = True
    End Sub
    ''' <summary>
    ''' Baseline that, after InHabilitar, enables the license, cut, SMTP and regimes tiles together
    ''' with every payroll page tile.
    ''' </summary>
    Private Sub Nomina()
        InHabilitar()
        Me.pagFacturacion.TileLicense.Enabled = True
        Me.pagFacturacion.TileCorte.Enabled = True
        Me.pagConfiguracion.TileConfigureSMTP.Enabled = True
        Me.pagConfiguracion.TileRegimes.Enabled = True
        Me.pagNomina.TileNewNom.Enabled = True
        Me.pagNomina.TileEmployee.Enabled = True
        Me.pagNomina.TileIncapacidades.Enabled = True
        Me.pagNomina.TileDepartamentos.Enabled = True
        Me.pagNomina.TileOtrospagos.Enabled = True
        Me.pagNomina.TileDeducciones.Enabled = True
        Me.pagNomina.TilePercepciones.Enabled = True
        Me.pagNomina.TilePuestos.Enabled = True
        Me.pagNomina.TileRegimenEmp.Enabled = True
        Me.pagNomina.TileTipoJornadas.Enabled = True
        Me.pagNomina.TilePeriodicidad.Enabled = True


    End Sub
    ''' <summary>
    ''' Disables the invoicing, configuration and utility tiles that license levels govern. Tiles it
    ''' does not touch keep their previous Enabled state: the payroll and start page tiles,
    ''' TileLicense, TilePermissions, TileScript and MetroTileItem2 to 4.
    ''' </summary>
    Private Sub InHabilitar()
        Me.pagFacturacion.TileNewClient.Enabled = False
        Me.pagFacturacion.TileNewInvoice.Enabled = False
        Me.pagFacturacion.TileNewSupplier.Enabled = False
        Me.pagFacturacion.TileNewProduct.Enabled = False
        Me.pagFacturacion.TileConstructors.Enabled = False
        Me.pagFacturacion.TileCartaPorte.Enabled = False
        Me.pagFacturacion.TileCorte.Enabled = False
        Me.pagFacturacion.TileNewInvoice33.Enabled = False

        Me.pagConfiguracion.TileConfigureSMTP.Enabled = False
        Me.pagConfiguracion.TileTextCFDI.Enabled = False
        Me.pagConfiguracion.TileRegimes.Enabled = False
        Me.pagConfiguracion.TileTypeProduct.Enabled = False
        Me.pagConfiguracion.TilePayConditions.Enabled = False
        Me.pagConfiguracion.TileMetodosDePago.Enabled = False
        Me.pagConfiguracion.MetroTileItem1.Enabled = False
        Me.pagConfiguracion.TileImpuestosLocales.Enabled = False
        Me.pagConfiguracion.TileVendodores.Enabled = False
        Me.pagConfiguracion.TileUnidadesMedida.Enabled = False

        Me.pagUtilerias.TileProfiles.Enabled = False
        Me.pagUtilerias.TileManageUsers.Enabled = False
        Me.pagUtilerias.TileChangeUser.Enabled = False
        Me.pagUtilerias.TileSales.Enabled = False
        Me.pagUtilerias.TileImportBD.Enabled = False
        Me.pagUtilerias.TileImportacionXmls.Enabled = False
        Me.pagUtilerias.TileProfiles.Enabled = False
        Me.pagUtilerias.TilePrinter.Enabled = False
        Me.pagUtilerias.TileContabilidad.Enabled = False

    End Sub
    ''' <summary>
    ''' Two passes in a fixed order: a license baseline chosen by TipoVersion, then profile
    ''' narrowing. TipoVersion 3, or any other value, sets no baseline, so the tiles keep whatever
    ''' state they already had. Afterwards the visible pages are counted.
    ''' </summary>
    Public Sub establecer_permisos()
        'Determinamos el tipo de licencia que se tiene

        Select Case My.Settings.TipoVersion
            Case 1
                Basico()
            Case 2
                Estandar()
            Case 3
        End Select
        ' Must follow the baseline, because it ANDs each permission with the current Enabled
        ' value. Run first, the baseline would re-enable tiles the profile forbids.
        establecer_permisos_usuarios()
        Dim paginasVisibles As Integer = 0
        For Each c As Control In pageSlider1.Controls
            If TypeOf (c) Is PageSliderPage Then
                If c.Visible Then
                    paginasVisibles += 1
                End If
            End If
        Next
        _paginasVisibles = paginasVisibles
        ' Forces a full garbage collection at the end of every permission pass.
        GC.Collect()
    End Sub
    Private Sub establecer_permisos_usuarios()
        Dim rtn As Boolean = True
        Dim cls As clsUsuario
        Dim s As String

        If My.Settings.TipoVersion <> 1 Then
            cls = New clsUsuario
            s = cls.obtener_permisos(My.Settings.UsuarioPerfilID.ToString())
            If s <> "TODOS" Then
                If s.Contains("CFDICreacion") Or s.Contains("CFDIs") Then
                    ' rtn is always True, so "Enabled And rtn" keeps the baseline value. A granted
                    ' permission never enables a tile the license turned off, while a missing one
                    ' turns it off. For example, s = "CliCreacion;Ventas" keeps TileNewClient as
                    ' it was but disables TileNewInvoice and TileNewProduct.
                    pagFacturacion.TileNewInvoice.Enabled = pagFacturacion.TileNewInvoice.Enabled And rtn
                Else
                    pagFacturacion.TileNewInvoice.Enabled = False
                End If

                If s.Contains("EmpCreacion") Or s.Contains("Empresas") Then
                    pagFacturacion.TileLicense.Enabled = pagFacturacion.TileLicense.Enabled And rtn
                Else
                    pagFacturacion.TileLicense.Enabled = False
                End If

                If s.Contains("CliCreacion") Or s.Contains("Clientes") Then
                    pagFacturacion.TileNewClient.Enabled = pagFacturacion.TileNewClient.Enabled And rtn
                Else
                    pagFacturacion.TileNewClient.Enabled = False
                End If

                If s.Contains("ProdCreacion") Or s.Contains("Productos") Then
                    pagFacturacion.TileNewProduct.Enabled = pagFacturacion.TileNewProduct.Enabled And rtn
                Else
                    pagFacturacion.TileNewProduct.Enabled = False
                End If

                ' Because the test is a substring test, any permission name containing "Corte"
                ' also keeps the cut tile.
                If s.Contains("Corte") Or s.Contains("CorDiario") Or s.Contains("CorPersonalizado") Then
                    pagFacturacion.TileCorte.Enabled = pagFacturacion.TileCorte.Enabled And rtn
                Else
                    pagFacturacion.TileCorte.Enabled = False
                End If

                If s.Contains("Proveedores") Then
                    pagFacturacion.TileNewSupplier.Enabled = pagFacturacion.TileNewSupplier.Enabled And rtn
                Else
                    pagFacturacion.TileNewSupplier.Enabled = False
                End If

                If s.Contains("Validador") Then
                    pagFacturacion.TileNewInvoice33.Enabled = pagFacturacion.TileNewInvoice33.Enabled And rtn
                Else
                    pagFacturacion.TileNewInvoice33.Enabled = False
                End If
                If s.Contains("CartaPorte") Then
                    pagFacturacion.TileCartaPorte.Enabled = pagFacturacion.TileCartaPorte.Enabled And rtn
                Else
                    pagFacturacion.TileCartaPorte.Enabled = False
                End If
                If s.Contains("Constructores") Then
                    pagFacturacion.TileConstructors.Enabled = pagFacturacion.TileConstructors.Enabled And rtn
                Else
                    pagFacturacion.TileConstructors.Enabled = False
                End If

                '************************ Configuración
                If s.Contains("CFDIModificacion") Or s.Contains("CFDIs") Then
                    ' One switch, CFDIModificacion or CFDIs, gates these eight configuration tiles
                    ' together. TileRegimes is not checked here and keeps its baseline value.
                    pagConfiguracion.TileConfigureSMTP.Enabled = pagConfiguracion.TileConfigureSMTP.Enabled And rtn
                    pagConfiguracion.TileImpuestosLocales.Enabled = pagConfiguracion.TileImpuestosLocales.Enabled And rtn
                    pagConfiguracion.TileMetodosDePago.Enabled = pagConfiguracion.TileMetodosDePago.Enabled And rtn
                    pagConfiguracion.TilePayConditions.Enabled = pagConfiguracion.TilePayConditions.Enabled And rtn
                    pagConfiguracion.TileTextCFDI.Enabled = pagConfiguracion.TileTextCFDI.Enabled And rtn
                    pagConfiguracion.TileTypeProduct.Enabled = pagConfiguracion.TileTypeProduct.Enabled And rtn
                    pagConfiguracion.TileUnidadesMedida.Enabled = pagConfiguracion.TileUnidadesMedida.Enabled And rtn
                    pagConfiguracion.TileVendodores.Enabled = pagConfiguracion.TileVendodores.Enabled And rtn
                Else
                    pagConfiguracion.TileConfigureSMTP.Enabled = False
                    pagConfiguracion.TileImpuestosLocales.Enabled = False
                    pagConfiguracion.TileMetodosDePago.Enabled = False
                    pagConfiguracion.TilePayConditions.Enabled = False
                    pagConfiguracion.TileTextCFDI.Enabled = False
                    pagConfiguracion.TileTypeProduct.Enabled = False
                    pagConfiguracion.TileUnidadesMedida.Enabled = False
                    pagConfiguracion.TileVendodores.Enabled = False
                End If

                '************************ Fin Configuración

                '************************ Nomina
                If s.Contains("Nomina") Then
                Else
                    ' When s contains "Nomina", the empty branch above leaves every payroll tile
                    ' untouched. Otherwise the creation permissions gate new payroll and
                    ' employees, and the modification permissions gate the catalog tiles below.
                    If s.Contains("NomCreacion") Or s.Contains("Nomimna") Then
                        Me.pagNomina.TileNewNom.Enabled = Me.pagNomina.TileNewNom.Enabled And rtn
                        Me.pagNomina.TileEmployee.Enabled = Me.pagNomina.TileEmployee.Enabled And rtn
                    Else
                        Me.pagNomina.TileNewNom.Enabled = False
                        Me.pagNomina.TileEmployee.Enabled = False
                    End If

                    If s.Contains("NomModificacion") Or s.Contains("Nomimna") Then
                        Me.pagNomina.TileOtrospagos.Enabled = rtn And Me.pagNomina.TileOtrospagos.Enabled
                        Me.pagNomina.TileDeducciones.Enabled = rtn And Me.pagNomina.TileDeducciones.Enabled
                        Me.pagNomina.TileDepartamentos.Enabled = rtn And Me.pagNomina.TileDepartamentos.Enabled
                        Me.pagNomina.TileIncapacidades.Enabled = rtn And Me.pagNomina.TileIncapacidades.Enabled
                        Me.pagNomina.TilePercepciones.Enabled = rtn And Me.pagNomina.TilePercepciones.Enabled
                        Me.pagNomina.TilePeriodicidad.Enabled = rtn And Me.pagNomina.TilePeriodicidad.Enabled
                        Me.pagNomina.TilePuestos.Enabled = rtn And Me.pagNomina.TilePuestos.Enabled
                        Me.pagNomina.TileRegimenEmp.Enabled = rtn And Me.pagNomina.TileRegimenEmp.Enabled
                        Me.pagNomina.TileTipoJornadas.Enabled = rtn And Me.pagNomina.TileTipoJornadas.Enabled
                    Else
                        Me.pagNomina.TileOtrospagos.Enabled = False
                        Me.pagNomina.TileDeducciones.Enabled = False
                        Me.pagNomina.TileDepartamentos.Enabled = False
                        Me.pagNomina.TileIncapacidades.Enabled = False
                        Me.pagNomina.TilePercepciones.Enabled = False
                        Me.pagNomina.TilePeriodicidad.Enabled = False
                        Me.pagNomina.TilePuestos.Enabled = False
                        Me.pagNomina.TileRegimenEmp.Enabled = False
                        Me.pagNomina.TileTipoJornadas.Enabled = False
                    End If
                End If

                '************************ Fin Nomina

                If s.Contains("UtilImportar") Or s.Contains("Utilerias") Then
                    ' This check also passes for a profile holding only UtilImportarXMLs, since
                    ' that name contains UtilImportar.
                    pagUtilerias.TileImportBD.Enabled = rtn And pagUtilerias.TileImportBD.Enabled
                Else
                    pagUtilerias.TileImportBD.Enabled = False
                End If

                If s.Contains("UtilImportarXMLs") Or s.Contains("Utilerias") Then
                    pagUtilerias.TileImportacionXmls.Enabled = rtn And pagUtilerias.TileImportacionXmls.Enabled
                Else
                    pagUtilerias.TileImportacionXmls.Enabled = False
                End If

                If s.Contains("UtilPermisos") Or s.Contains("Utilerias") Then
                    pagUtilerias.TilePermissions.Enabled = rtn And pagUtilerias.TilePermissions.Enabled
                Else
                    pagUtilerias.TilePermissions.Enabled = False
                End If

                If s.Contains("UtilPerfiles") Or s.Contains("Utilerias") Then
                    pagUtilerias.TileProfiles.Enabled = rtn And pagUtilerias.TileProfiles.Enabled
                Else
                    pagUtilerias.TileProfiles.Enabled = False
                End If

                If s.Contains("UtilUsuarios") Or s.Contains("Utilerias") Then
                    pagUtilerias.TileManageUsers.Enabled = rtn And pagUtilerias.TileManageUsers.Enabled
                    pagUtilerias.TileChangeUser.Enabled = rtn And pagUtilerias.TileChangeUser.Enabled
                Else
                    pagUtilerias.TileManageUsers.Enabled = False
                    pagUtilerias.TileChangeUser.Enabled = False
                End If

                If s.Contains("EmpModificacion") Or s.Contains("Empresas") Then
                    ' The initial-settings tile is gated by the company permissions, not by a
                    ' utility permission.
                    pagInicio.TileInicialSettings.Enabled = pagInicio.TileInicialSettings.Enabled And rtn
                Else
                    pagInicio.TileInicialSettings.Enabled = False
                End If
                ' Overrides the UtilUsuarios check above: every profile that reaches this line
                ' ends with the change-user tile enabled.
                pagUtilerias.TileChangeUser.Enabled = True
            Else
            End If
            ' Dispose is called only on this branch, because cls is created only when TipoVersion
            ' is not 1.
            cls.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Depth-first search in Controls order. Each child is tested before its own children are
    ''' searched, so the first ItemPanel met wins; the result is Nothing when the whole subtree has
    ''' none.
    ''' </summary>
    Private Function GetTilePanel(ByVal page As Control) As ItemPanel
        For Each c As Control In page.Controls
            If TypeOf (c) Is ItemPanel Then
                Return DirectCast(c, ItemPanel)
            End If

            ' Recursive call
            If (c.Controls.Count > 0) Then
                Dim p As ItemPanel = GetTilePanel(c)
                If (p IsNot Nothing) Then Return p
            End If
        Next
        Return Nothing
    End Function

    Protected Sub OnShown(ByVal e As System.EventArgs)
        Me.searchResults.BackgroundStyle.Border = eStyleBorderType.None
        ToastNotification.ToastMargin = New DevComponents.DotNetBar.Padding(20)
        Call OnShown(e)
    End Sub

    ''' <summary>
    ''' Opens a file that sits next to the running assembly. The assembly path is cut after its last
    ''' backslash, so "C:\App\MetroBill.exe" gives "C:\App\", and the command parameter, say
    ''' "manual.pdf", is appended before Process.Start opens "C:\App\manual.pdf". A sender that is
    ''' not an ICommandSource, or that has no parameter, does nothing.
    ''' </summary>
    Private Sub runCommand_Executed(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim cs As ICommandSource = TryCast(sender, ICommandSource)
        If (cs IsNot Nothing AndAlso cs.CommandParameter IsNot Nothing) Then
            Dim path As String
            path = Me.GetType().Assembly.Location.Substring(0, Me.GetType().Assembly.Location.LastIndexOf("\"c) + 1)

            System.Diagnostics.Process.Start((path.ToString() & cs.CommandParameter.ToString()))
        End If
    End Sub


    ''' <summary>
    ''' Keeps the title, the description and _CurrentPage in step with the slider's selected index.
    ''' </summary>
    Private Sub pageSlider1_SelectedPageChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim page As PageSliderPage = pageSlider1.SelectedPage
        Me.pageTitleLabel.Text = arrTitulos(pageSlider1.SelectedPageIndex)
        Me.lblDescripcion.Text = arrDescripcion(pageSlider1.SelectedPageIndex)
        _CurrentPage = pageSlider1.SelectedPageIndex
    End Sub
    ''' <summary>
    ''' Last selected page index as recorded by pageSlider1_SelectedPageChanged; it starts at 0.
    ''' </summary>
    Private _CurrentPage As Integer = 0

    ''' <summary>
    ''' Every text change rebuilds the results from scratch. Clearing the box hides the results and
    ''' brings the buttons and slider back.
    ''' </summary>
    Private Sub textSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles textSearch.TextChanged
        If String.IsNullOrEmpty(textSearch.Text) Then
            searchResults.Visible = False
            ocultarParaBusqueda(True)
            Return
        End If

        searchResults.Visible = True
        searchResults.BringToFront()
        ocultarParaBusqueda(False)
        searchResults.Items.Clear()
        ' Backslashes are removed before the text is used as a regex pattern, so "\d" becomes "d".
        ' Other regex characters such as "." or "*" still act as pattern syntax.
        _SearchTerm = textSearch.Text.Replace("\", "")
        Dim foundItems As List(Of MetroTileItem)
        ' Match is Shared and reads _SearchTerm, so the term must be stored before FindAll runs.
        foundItems = _Tiles.FindAll(AddressOf Match)
        For Each item As MetroTileItem In foundItems
            ' Copies are added so the original tiles stay on their pages; clearing the results
            ' removes only the copies.
            searchResults.Items.Add(item.Copy())
        Next
        searchResults.RecalcLayout()
    End Sub
    ''' <summary>
    ''' Runs the initial-settings command directly. Commands must already hold a non-null value,
    ''' because OnCommandsChanged is the only place that binds this tile, and an unbound tile makes
    ''' the call throw NullReferenceException.
    ''' </summary>
    Public Sub pantalla_de_inicio()
        pagInicio.TileInicialSettings.Command.Execute()
    End Sub
    ''' <summary>
    ''' Shared by every instance; holds the latest search text for the Shared Match function.
    ''' </summary>
    Private Shared _SearchTerm As String = ""
    ''' <summary>
    ''' Tests the pattern case-insensitively against both Text and TitleText. Text includes markup,
    ''' so "font" matches the license tile, whose text is wrapped in a font tag. An invalid pattern
    ''' such as "(" throws an ArgumentException, which is caught, so that term matches nothing and
    ''' the results stay empty.
    ''' </summary>
    Private Shared Function Match(ByVal item As MetroTileItem) As Boolean
        Try
            Return Regex.IsMatch(item.Text, _SearchTerm, RegexOptions.IgnoreCase) _
                Or Regex.IsMatch(item.TitleText, _SearchTerm, RegexOptions.IgnoreCase)
        Catch ex As Exception
            ' Don't care
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Setting the index can raise SelectedPageChanged, which moves the focus. The labels are also
    ''' refreshed here from the new index.
    ''' </summary>
    Private Sub btnFacturacion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFacturacion.Click
        pageSlider1.SelectedPageIndex = 0
        Me.pageTitleLabel.Text = arrTitulos(pageSlider1.SelectedPageIndex)
        Me.lblDescripcion.Text = arrDescripcion(pageSlider1.SelectedPageIndex)
    End Sub

    Private Sub btnConfiguracion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnConfiguracion.Click
        pageSlider1.SelectedPageIndex = 1
        Me.pageTitleLabel.Text = arrTitulos(pageSlider1.SelectedPageIndex)
        Me.lblDescripcion.Text = arrDescripcion(pageSlider1.SelectedPageIndex)
    End Sub

    Private Sub btnNomina_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNomina.Click
        pageSlider1.SelectedPageIndex = 2
        Me.pageTitleLabel.Text = arrTitulos(pageSlider1.SelectedPageIndex)
        Me.lblDescripcion.Text = arrDescripcion(pageSlider1.SelectedPageIndex)
    End Sub

    Private Sub btnUtilerias_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUtilerias.Click
        pageSlider1.SelectedPageIndex = 3
        Me.pageTitleLabel.Text = arrTitulos(pageSlider1.SelectedPageIndex)
        Me.lblDescripcion.Text = arrDescripcion(pageSlider1.SelectedPageIndex)
    End Sub

    Private Sub btnInicio_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInicio.Click
        pageSlider1.SelectedPageIndex = 4
        Me.pageTitleLabel.Text = arrTitulos(pageSlider1.SelectedPageIndex)
        Me.lblDescripcion.Text = arrDescripcion(pageSlider1.SelectedPageIndex)
    End Sub


    Private Sub StartControl_FontChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FontChanged
    End Sub

    ''' <summary>
    ''' Shows the Tag of whichever collected tile reports the mouse over it. If several do, the last
    ''' one in _Tiles wins.
    ''' </summary>
    Private Sub searchResults_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles searchResults.MouseHover
        For Each index As MetroTileItem In _Tiles
            If index.IsMouseOver Then
                Me.lblDescripcion.Text = index.Tag.ToString()
            End If
        Next

    End Sub

    ''' <summary>
    ''' Tiles are scanned only when the cursor is to the right of and below the slider's top-left
    ''' corner. There is no right or bottom bound.
    ''' </summary>
    Private Sub StartControl_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove

        If e.X >= pageSlider1.Location.X And e.Y >= pageSlider1.Location.Y Then
            For Each index As MetroTileItem In _Tiles
                If index.IsMouseOver Then
                    Me.lblDescripcion.Text = index.Tag.ToString()
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' When the hover settles on the control itself, the description goes back to the current
    ''' page's text.
    ''' </summary>
    Private Sub StartControl_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseHover

        Me.lblDescripcion.Text = arrDescripcion(pageSlider1.SelectedPageIndex)
    End Sub


    ''' <summary>
    ''' Swaps in the pressed image while the button is held; MouseUp restores the normal image.
    ''' </summary>
    Private Sub pbAtras_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbAtras.MouseDown
        pbAtras.Image = My.Resources.arrow2press
    End Sub

    Private Sub pbAtras_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbAtras.MouseUp
        pbAtras.Image = My.Resources.arrow2
    End Sub

    Private Sub pbAdelante_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbAdelante.MouseDown
        pbAdelante.Image = My.Resources.arrow1press
    End Sub

    Private Sub pbAdelante_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbAdelante.MouseUp
        pbAdelante.Image = My.Resources.arrow1
    End Sub

    ''' <summary>
    ''' Steps back one page and stays put on page 0.
    ''' </summary>
    Private Sub pbAtras_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbAtras.Click
        Dim indice As Integer

        indice = pageSlider1.SelectedPageIndex
        If indice > 0 Then
            pageSlider1.SelectedPageIndex = indice - 1
        End If

    End Sub

    ''' <summary>
    ''' Steps forward one page and stops at PageCount - 1.
    ''' </summary>
    Private Sub pbAdelante_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbAdelante.Click
        Dim indice As Integer

        indice = pageSlider1.SelectedPageIndex
        If indice < pageSlider1.PageCount - 1 Then
            pageSlider1.SelectedPageIndex = indice + 1
        End If
    End Sub

    ''' <summary>
    ''' Hides the back arrow on index 0 and the forward arrow on index 4, and focuses the matching
    ''' category button so the Highlighter marks it. Indices 5 and 6 match no case, which leaves the
    ''' arrows and the focus as they were.
    ''' </summary>
    Private Sub pageSlider1_SelectedPageChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles pageSlider1.SelectedPageChanged
        Select Case pageSlider1.SelectedPageIndex
            Case Is = 0
                pbAtras.Visible = False
                pbAdelante.Visible = True
                btnFacturacion.Focus()

            Case Is = 1
                pbAtras.Visible = True
                pbAdelante.Visible = True
                btnConfiguracion.Focus()
            Case Is = 2
                pbAtras.Visible = True
                pbAdelante.Visible = True
                btnNomina.Focus()
            Case Is = 3
                pbAtras.Visible = True
                pbAdelante.Visible = True
                btnUtilerias.Focus()
            Case Is = 4
                pbAtras.Visible = True
                pbAdelante.Visible = False
                btnInicio.Focus()
        End Select
    End Sub
End Class
End Namespace
