' Loads an employee into the payroll control. An employee comes either from a search dialog or
' from a lookup by employee number. cargarEmpleado fills this control and the shared _frmCliente
' and _frmPago forms from the client and employee records. It can then refill the payment grids
' from the employee's latest stored payroll XML through cargar_ultima_nomina_empleado, which ends
' by calling CalculoTotales. delimitaVersiones separately locks or unlocks controls according to
' the TipoVersion setting, and _estaLlenando is raised while grid cells are written
' programmatically.
Imports System.Xml
Imports System.ComponentModel
Imports System.Data.SqlClient

Partial Public Class NominaControl
    Inherits System.Windows.Forms.UserControl

#Region "Variables y Parametros"

#End Region

#Region "Controles"

#End Region

#Region "Eventos"

#End Region

#Region "Metodos"

    ''' <summary>
    ''' Version 1 locks email, series, company and branch, and forces auto-email and printing off.
    ''' Versions 2 and 3 behave identically: they unlock those fields but leave the auto-email and
    ''' print checkboxes untouched. Every value other than 1 disables the tooltip.
    ''' </summary>
    Private Sub delimitaVersiones()
        Select Case My.Settings.TipoVersion
            Case 1
                txtCorreo.ReadOnly = True
                cbxSerie.Enabled = False
                cbxEmpresa.Enabled = False
                chbSucursal.Enabled = False
                chbAutoEmail.Enabled = False
                chbAutoEmail.Checked = False

                chbImprimir.Enabled = False
                chbImprimir.Checked = False
                cbxImpresora.Enabled = False
            Case 2
                txtCorreo.ReadOnly = False
                cbxSerie.Enabled = True
                cbxEmpresa.Enabled = True
                chbSucursal.Enabled = True
                SuperTooltip1.Enabled = False
            Case 3
                txtCorreo.ReadOnly = False
                cbxSerie.Enabled = True
                cbxEmpresa.Enabled = True
                chbSucursal.Enabled = True
                SuperTooltip1.Enabled = False
            Case Else
                SuperTooltip1.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Evento CheckedChanged del chbImprimir
    ''' </summary>
    Private Sub chbImprimir_CheckedChanged(sender As Object, e As System.EventArgs) Handles chbImprimir.CheckedChanged
        ' The printer combo always mirrors the checkbox, so unchecking it in delimitaVersiones
        ' also disables the combo through this handler.
        If chbImprimir.Checked Then
            cbxImpresora.Enabled = True
        Else
            cbxImpresora.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Opens the employee search for the selected company. OK loads the chosen row's client, while
    ''' Abort opens the client form instead. Any other result, such as Cancel, loads nothing.
    ''' </summary>
    Private Sub MostrarEmpleado()
        Dim fg As New frmEmpleadoBusqueda
        ' cbxEmpresa must have a selected value, or the ToString call throws.
        fg.EmpresaID = cbxEmpresa.SelectedValue.ToString
        Select Case fg.ShowDialog
            Case DialogResult.OK
                ' The search grid must have a current row when the dialog returns OK.
                cargarEmpleado(fg.dgvBusqueda.CurrentRow.Cells("CLIENTEID").Value.ToString)
            Case DialogResult.Abort
                _frmCliente.ShowDialog()
        End Select
        fg.Dispose()
        GC.Collect()

        ' This runs after every dialog outcome and overwrites the RFC written by cargarEmpleado
        ' with the client form's RFC text.
        With _frmCliente
            txtRFCempelado.Text = .txtRFC.Text
        End With
    End Sub

    ''' <summary>
    ''' The ID arrives as a string and is converted with CInt for the employee lookup, so a
    ''' non-numeric ID throws there after the client part has already been applied.
    ''' </summary>
    Private Sub cargarEmpleado(ByVal intCienteID As String)
        Dim objCliente As New clsCliente
        objCliente.obtener_datos(intCienteID)
        _frmCliente.ColocarCliente(objCliente)

        ' Payment condition, method and account on the payment form default to the client's stored
        ' values.
        _frmPago.cbxCondicionesdePago.SelectedValue = objCliente.condicionPagoID
        _frmPago.cbxMetodoDePago.SelectedValue = objCliente.MetodoDePago
        _frmPago.txtNumCtaPago.Text = objCliente.NumCtaPago

        'GUARDAR INFORMACION DEL EMPLEADO
        lbxInfEmpleado.Text = "Información del empleado: " & objCliente.razonSocial
        txtCorreo.Text = objCliente.correo
        txtCURP.Text = objCliente.CURP
        txtRFCempelado.Text = objCliente.RFC

        '-------------------------------------------------------------------------------
        Dim objEmpleado As New clsEmpleados
        objEmpleado.obtener_datos(CInt(intCienteID))
        With objEmpleado
            txtNumEmpleado.Text = .numero
            cbxTipoContrato.Text = .obtener_tipocontrato(.tipoContratoID)
            txtNumSeguridadSocial.Text = .numeross
            cbxDepartamento.Text = .obtener_departamento(.departamentoID)
            txtCLABE.Text = .clabe
            .obtener_banco(.banco, cbxBanco)
            cbxPuesto.Text = .obtener_puesto(.puestoID)
            cbxTipoJornada.Text = .obtener_jornada(.tipoJornadaID)
            cbxPeriodicidadPago.Text = .obtener_periodicidad(.periodicidadPagoID)
            ' Must run after the periodicity text is set on the previous line, because the period
            ' length is read from that combo. For example, a 15-day period starting on the 1st
            ' ends on the 15th (start + 15 − 1).
            dtpFechaFin.Text = dtpFechaInicio.Value.AddDays(CInt(ObtenerClaveCombo(cbxPeriodicidadPago, "dias")) - 1).ToString("yyyy-MM-dd")
            txtSalarioBase.Text = .salarioBase
            cbxRiesgoPuesto.Text = .riesgoPuesto
            txtSalarioDiario.Text = .salarioDiario
            txtFechaRelacionLaboral.Text = .fechaContrato.ToString("yyyy-MM-dd")
            .obtener_regimenempleado(.tipoRegimen, cbxTipoRegimen)
            cbxSindicalizado.Text = .sindicalizado
            cbxEntidadFed.SelectedValue = .entidadFederativa

            Using conexion As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
                Dim xml As String

                ' Fetches the newest stored document, by highest cfdi_ID, with classification 7
                ' for this client.
                xml = conexion.ejecutar_escalar("SELECT TOP 1 cfdi_archivoxml FROM top_cfd WHERE cfdi_clienteID =" & .clienteID & " AND cfdi_clasificacionID = 7 ORDER BY cfdi_ID DESC")

                ' Only a non-empty XML containing ":Nomina" qualifies, which matches both the
                ' "nomina:" and "nomina12:" prefixes.
                If xml <> "" And xml IsNot Nothing AndAlso xml.Contains(":Nomina") Then
                    If MessageBoxes.Show("Se ha generado anteriormente un recibo de nómina a este empleado" & vbCrLf & _
                                         "¿Desea cargar su información de pago de su último recibo de nómina?", "El sistema encontró recibos de nómina de este empleado", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        ' Rows from the XML are appended to the grids; nothing here clears rows
                        ' already present.
                        cargar_ultima_nomina_empleado(xml)

                    End If
                End If

            End Using

        End With

    End Sub

    ''' <summary>
    ''' Resolves an employee number to a client ID by joining clients and employees. Single quotes
    ''' are doubled before being embedded in the SQL, and only a non-empty result triggers a load.
    ''' </summary>
    Private Sub CargarEmpleadoPorNumero()
        If txtNumEmpleado.Text <> "" Then
            Using conexion As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
                Dim resultado As String
                Dim sql As String
                sql = "SELECT cli_ID FROM cat_clientes, cat_empleados WHERE empl_clienteID = cli_ID AND empl_numero = '" & txtNumEmpleado.Text.Replace("'", "''") & "'"
                resultado = conexion.ejecutar_escalar(sql)


                If resultado <> "" Then
                    cargarEmpleado(resultado)
                End If

            End Using
        End If
    End Sub

    Private Sub cargar_ultima_nomina_empleado(xml As String)

        Dim xmlFactura As New XmlDocument
        Dim xmlRoot As XmlNode

        Dim Version As String = "3.2"
        Dim precepciones As XmlNode, pdeducciones As XmlNode, pincapacidades As XmlNode, phepetx As XmlNode
        Dim nom As String = "nomina:"
        Dim xmlComplemento As XmlNode
        Dim NSManager As XmlNamespaceManager

        ' With no resolver, external resources referenced by the document are not fetched during
        ' LoadXml.
        xmlFactura.XmlResolver = Nothing
        xmlFactura.LoadXml(xml)

        If xmlFactura.DocumentElement IsNot Nothing Then
            xmlRoot = xmlFactura.DocumentElement

            'tomar la version de la factura
            If xmlRoot.Attributes("Version") IsNot Nothing Then
                Version = xmlRoot.Attributes("Version").Value
            End If

            'añadir los prefijos de los namespaces a un namespace manager global
            NSManager = New XmlNamespaceManager(xmlFactura.NameTable)
            ' Registers the root's own prefix so that "cfdi:Complemento" resolves. This works only
            ' when the root element uses the cfdi prefix.
            NSManager.AddNamespace(xmlRoot.Prefix, xmlRoot.NamespaceURI)

            'buscar el nodo Complemento
            If xmlRoot.SelectSingleNode("cfdi:Complemento", NSManager) IsNot Nothing Then

                ' A plain text search picks which Nomina element to use. Its prefix, stored in
                ' nom, decides every element and attribute name read below.
                If xmlRoot.OuterXml.Contains("nomina:Nomina") Then
                    xmlComplemento = xmlFactura.GetElementsByTagName("nomina:Nomina")(0)
                Else
                    xmlComplemento = xmlFactura.GetElementsByTagName("nomina12:Nomina")(0)
                End If
                NSManager.AddNamespace(xmlComplemento.Prefix, xmlComplemento.NamespaceURI)

                nom = xmlComplemento.Prefix & ":"

            End If

        End If
        'cargar cabecero
        dtpFechaPago.Value = CDate(xmlComplemento.Attributes("FechaPago").Value)
        dtpFechaInicio.Value = CDate(xmlComplemento.Attributes("FechaInicialPago").Value)
        dtpFechaFin.Value = CDate(xmlComplemento.Attributes("FechaFinalPago").Value)

        'Cargar percepciones
        precepciones = xmlComplemento.SelectSingleNode(nom & "Percepciones", NSManager)
        If precepciones IsNot Nothing Then
            For Each NodoPercepcion As XmlNode In precepciones.SelectNodes(nom & "Percepcion", NSManager)
                ' Writing to Count − 2 targets the newly added row only when the grid keeps its
                ' blank new-row line at the end.
                dgvPercepciones.Rows.Add()
                ' The flag is true only while this row's cells are written; Rows.Add itself runs
                ' with it false.
                _estaLlenando = True
                dgvPercepciones.Rows.Item(dgvPercepciones.Rows.Count - 2).Cells("clavePercepcion").Value = NodoPercepcion.Attributes("Clave").Value
                dgvPercepciones.Rows.Item(dgvPercepciones.Rows.Count - 2).Cells("codigoPercepcion").Value = NodoPercepcion.Attributes("TipoPercepcion").Value
                ' Concept and type columns receive the same raw Clave and TipoPercepcion values as
                ' the key and code columns.
                dgvPercepciones.Rows.Item(dgvPercepciones.Rows.Count - 2).Cells("conceptoPercepcion").Value = NodoPercepcion.Attributes("Clave").Value
                dgvPercepciones.Rows.Item(dgvPercepciones.Rows.Count - 2).Cells("tipoPercepcion").Value = NodoPercepcion.Attributes("TipoPercepcion").Value
                dgvPercepciones.Rows.Item(dgvPercepciones.Rows.Count - 2).Cells("importeGravadoPer").Value = NodoPercepcion.Attributes("ImporteGravado").Value
                dgvPercepciones.Rows.Item(dgvPercepciones.Rows.Count - 2).Cells("importeExentoPer").Value = NodoPercepcion.Attributes("ImporteExento").Value
                _estaLlenando = False
            Next
        End If

        'Cargar deducciones
        pdeducciones = xmlComplemento.SelectSingleNode(nom & "Deducciones", NSManager)
        If pdeducciones IsNot Nothing Then
            For Each NodoDeduccion As XmlNode In pdeducciones.SelectNodes(nom & "Deduccion", NSManager)
                dgvDeducciones.Rows.Add()
                _estaLlenando = True
                dgvDeducciones.Rows.Item(dgvDeducciones.Rows.Count - 2).Cells("claveDeduccion").Value = NodoDeduccion.Attributes("Clave").Value
                dgvDeducciones.Rows.Item(dgvDeducciones.Rows.Count - 2).Cells("codigoDeduccion").Value = NodoDeduccion.Attributes("TipoDeduccion").Value
                dgvDeducciones.Rows.Item(dgvDeducciones.Rows.Count - 2).Cells("conceptoDeduccion").Value = NodoDeduccion.Attributes("Clave").Value
                dgvDeducciones.Rows.Item(dgvDeducciones.Rows.Count - 2).Cells("tipoDeduccion").Value = NodoDeduccion.Attributes("TipoDeduccion").Value
                ' Under the older "nomina:" prefix, the deduction amount is the sum of taxed and
                ' exempt parts (for example 100 + 50 gives 150). Under "nomina12:", the single
                ' Importe attribute is used.
                If nom = "nomina:" Then
                    dgvDeducciones.Rows.Item(dgvDeducciones.Rows.Count - 2).Cells("importeDed").Value = CDbl(NodoDeduccion.Attributes("ImporteGravado").Value) + CDbl(NodoDeduccion.Attributes("ImporteExento").Value)
                Else
                    dgvDeducciones.Rows.Item(dgvDeducciones.Rows.Count - 2).Cells("importeDed").Value = NodoDeduccion.Attributes("Importe").Value
                End If

                _estaLlenando = False
            Next
        End If

        'Cargar Incapacidades
        pincapacidades = xmlComplemento.SelectSingleNode(nom & "Incapacidades", NSManager)
        If pincapacidades IsNot Nothing Then
            For Each NodoIncapacidad As XmlNode In pincapacidades.SelectNodes(nom & "Incapacidad", NSManager)
                ' The incapacities tab is enabled only when at least one Incapacidad node exists.
                stiIncapacidades.Enabled = True
                dgvIncapacidades.Rows.Add()
                ' The two schemas differ in attribute casing, and the discount comes from
                ' descuento in one and ImporteMonetario in the other.
                If nom = "nomina:" Then
                    ' This grid is addressed at Count − 1, so the added row is assumed to be the
                    ' last one.
                    dgvIncapacidades.Rows.Item(dgvIncapacidades.Rows.Count - 1).Cells("diasIncapacidad").Value = NodoIncapacidad.Attributes("diasIncapacidad").Value
                    dgvIncapacidades.Rows.Item(dgvIncapacidades.Rows.Count - 1).Cells("tipoIncapacidad").Value = NodoIncapacidad.Attributes("tipoIncapacidad").Value
                    dgvIncapacidades.Rows.Item(dgvIncapacidades.Rows.Count - 1).Cells("descuentoIncapacidad").Value = NodoIncapacidad.Attributes("descuento").Value
                Else
                    dgvIncapacidades.Rows.Item(dgvIncapacidades.Rows.Count - 1).Cells("diasIncapacidad").Value = NodoIncapacidad.Attributes("DiasIncapacidad").Value
                    dgvIncapacidades.Rows.Item(dgvIncapacidades.Rows.Count - 1).Cells("tipoIncapacidad").Value = NodoIncapacidad.Attributes("TipoIncapacidad").Value
                    dgvIncapacidades.Rows.Item(dgvIncapacidades.Rows.Count - 1).Cells("descuentoIncapacidad").Value = NodoIncapacidad.Attributes("ImporteMonetario").Value
                End If
            Next
        End If

        'Cargar Horas Extras
        phepetx = xmlComplemento.SelectSingleNode(nom & "HorasExtras", NSManager)
        If phepetx IsNot Nothing Then
            For Each NodoHepet As XmlNode In phepetx.SelectNodes(nom & "HorasExtra", NSManager)
                ' The overtime tab is enabled only when at least one HorasExtra node exists; its
                ' rows are also addressed at Count − 1.
                stiHorasExtra.Enabled = True
                dgvHorasExtra.Rows.Add()
                dgvHorasExtra.Rows.Item(dgvHorasExtra.Rows.Count - 1).Cells("diasHoras").Value = NodoHepet.Attributes("Dias").Value
                dgvHorasExtra.Rows.Item(dgvHorasExtra.Rows.Count - 1).Cells("tipoHoras").Value = NodoHepet.Attributes("TipoHoras").Value
                dgvHorasExtra.Rows.Item(dgvHorasExtra.Rows.Count - 1).Cells("horasExtra").Value = NodoHepet.Attributes("HorasExtra").Value
                dgvHorasExtra.Rows.Item(dgvHorasExtra.Rows.Count - 1).Cells("importeHoras").Value = NodoHepet.Attributes("ImportePagado").Value
            Next
        End If

        ' Totals are recomputed once, after all four grids have been filled.
        CalculoTotales()
    End Sub

    ''' <summary>
    ''' Cuts out the first TimbreFiscalDigital element from its opening tag through the first
    ''' "/&gt;" after it. Replace then removes every identical copy of that text. For example, a tag
    ''' at index 10 with "/&gt;" at 50 gives an end of 52 and a 42-character cut. The element is
    ''' assumed to be self-closing; without a following "/&gt;" the computed length is negative and
    ''' Substring throws.
    ''' </summary>
    Private Function QuitarTimbre(ByVal Xml As String) As String
        'removemos el timbre fiscal digital
        Dim indice As Integer = Xml.IndexOf("<tfd:TimbreFiscalDigital")
        If indice > -1 Then
            Dim indicefin As Integer = Xml.IndexOf("/>", indice) + 2
            Dim timbre = Xml.Substring(indice, (indicefin - indice))
            Xml = Xml.Replace(timbre, "")
            Return Xml
        End If
        Return Xml

    End Function
#End Region

End Class
