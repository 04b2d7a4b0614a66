' Builds and shows a preview PDF of the payroll CFDI. The handler checks the entered data, has
' Configurar_CFDI fill an RVCFDI.GeneraCFDI, and loads the selected company's details into a
' GeneraPDF report. It then writes the CFDI XML to tmp.xml in the startup folder, renders tmp.pdf
' through exportarPDFSW and opens it in a separate process. The progress bar pbFactura tracks each
' stage and is cleared on every exit.
Imports System.IO

Partial Public Class NominaControl
    Inherits System.Windows.Forms.UserControl

    Private Sub btnVistaPreeliminar_Click(sender As Object, e As EventArgs) Handles btnVistaPreeliminar.Click
        If btnVistaPreeliminar.Enabled = True Then
            Dim reporte As GeneraPDF.GeneraPDF
            Dim cfdi As RVCFDI.GeneraCFDI
            ' The success path adds 1 to Value four times (validating, configuring, generating,
            ' loading), so it ends exactly at this Maximum of 4; every exit resets Value to 0 so
            ' the next click starts over.
            pbFactura.Maximum = 4
            pbFactura.Value += 1
            pbFactura.Text = "Validando"
            If esInformacionCompleta() = True Then
                ' A non-new first row means the grid holds at least one real entry rather than
                ' only the blank entry row.
                If dgvPercepciones.Rows(0).IsNewRow = False Then
                    Dim EvlaFen As clsEvlaFen
                    Dim empresa As clsEmpresas

                    'codigos nuevo
                    reporte = New GeneraPDF.GeneraPDF
                    cfdi = New RVCFDI.GeneraCFDI
                    ' Decimales is set only for values from 0 to 6; any other setting leaves the
                    ' generator's own value untouched.
                    If My.Settings.NumDecimales <= 6 And My.Settings.NumDecimales >= 0 Then
                        cfdi.Decimales = My.Settings.NumDecimales
                    End If

                    'configuramos la factura electronica
                    EvlaFen = New clsEvlaFen
                    empresa = New clsEmpresas
                    pbFactura.Value += 1
                    pbFactura.Text = "Configurando"
                    If Configurar_CFDI(cfdi, EvlaFen) = False Then
                        ' Schema validation messages are joined with no separator; when there are
                        ' none, the generator's single MensajeError is shown instead. Both
                        ' branches dispose the report and reset the bar before leaving.
                        If cfdi.Esquema.Errores.Mensajes.Count > 0 Then
                            Dim mensajes As String = ""
                            For Each m As String In cfdi.Esquema.Errores.Mensajes
                                mensajes += m
                            Next
                            MessageBoxes.Show(mensajes, "Error al configurar el CFDI", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            reporte.Dispose()
                            pbFactura.Value = 0
                            pbFactura.Text = ""
                            pbFactura.Refresh()
                            Exit Sub
                        Else
                            MessageBoxes.Show(cfdi.MensajeError, "Error al configurar el CFDI", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            reporte.Dispose()
                            pbFactura.Value = 0
                            pbFactura.Text = ""
                            pbFactura.Refresh()
                            Exit Sub
                        End If
                    Else

                        Dim EmpresaNomina As New clsEmpresas
                        ' The company whose data goes on the PDF comes from the combo box's
                        ' selected value, converted to an integer.
                        EmpresaNomina.obtener_datos(CInt(cbxEmpresa.SelectedValue.ToString))
                        Dim codigoLeyenda As Integer = 7
                        ' The legend code is passed to leyenda_cfdi as text.
                        Dim lee As String = EvlaFen.leyenda_cfdi(codigoLeyenda.ToString)

                        reporte.agregar_informacionAdicional(txtObservacion.Text, EmpresaNomina.nombrecomercial, EmpresaNomina.curp, EmpresaNomina.eslogan, EmpresaNomina.telefono, EmpresaNomina.correo,
                                                      _frmCliente.txtTelefono.Text, txtCorreo.Text,
                                                      _frmPago.cbxBanco.Text, lee, EmpresaNomina.sitioweb, "", EmpresaNomina.leyendapagare, 0, False)
                        reporte._Logo_PDF = EmpresaNomina.archivologo
                        reporte._Pagina_web_PDF = EmpresaNomina.sitioweb
                        pbFactura.Value += 1
                        pbFactura.Text = "Generando vista previa"

                        pbFactura.Value += 1
                        ' The XML is written to disk and then read back by Leer_XML, so the same
                        ' tmp.xml path must be used here, in the read and in the deletions below.
                        reporte.guardar_archivo_xml(cfdi.Xml, Application.StartupPath & "\tmp.xml")
                        reporte.Leer_XML(Application.StartupPath & "\tmp.xml")
                        pbFactura.Text = "Cargando vista previa"
                        ' The PDF is rendered from the in-memory XML string into tmp.pdf, which is
                        ' the file the next step opens.
                        exportarPDFSW(EmpresaNomina, False, cfdi.Xml, Application.StartupPath & "\tmp.pdf")

                        Try
                            Dim p1 As New ProcessStartInfo()
                            p1.FileName = Application.StartupPath & "\tmp.pdf"
                            p1.WindowStyle = ProcessWindowStyle.Maximized
                            ' The Using block only releases the Process object; the viewer keeps
                            ' running independently.
                            Using pdf As Process = Process.Start(p1)
                            End Using
                        Catch ex As Exception
                            MessageBoxes.Show("No se pudo abrir el archivo: " & ex.Message & ".", "Error al visualizar PDF", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try
                        File.Delete(Application.StartupPath & "\tmp.xml")
                        GC.Collect()
                        ' The report is disposed on the success path too, matching the error exits
                        ' above.
                        reporte.Dispose()
                        File.Delete(Application.StartupPath & "\tmp.xml")
                    End If
                Else
                    MessageBoxes.Show("No ha ingresado productos", "Sin productos", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
            ' Reached on every path that does not exit early, including incomplete data and an
            ' empty grid.
            pbFactura.Value = 0
            pbFactura.Text = ""
            pbFactura.Refresh()
        End If
    End Sub
End Class
