' Generates, stamps and sends out a payroll CFDI from the values entered in the control, and moves
' a four-step progress bar through validating, configuring, stamping and output. Generar checks
' the input, builds an RVCFDI.GeneraCFDI and a clsEvlaFen, passes both to Configurar_CFDI, and
' then stamps with timbrar_comprobante. After a successful stamp it can print, export a PDF and
' send an email. Each of these reports its own failure and does not stop the steps after it. If
' configuration or stamping fails, it calls borrar_comprobante_seguro with the selected company,
' series and folio.
Imports System.Xml
Imports RVCFDI
Imports ContabilidadElectronica
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography
Imports Ionic.Zip
Imports MySql.Data.MySqlClient
Imports Ticket_Termico1
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Security

Partial Public Class NominaControl
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Returns True only after a successful stamp, and False on configuration or stamping errors.
    ''' The paths for incomplete information or an empty grid end without a Return, so Visual Basic
    ''' gives back the default False for them.
    ''' </summary>
    Public Function Generar() As Boolean
        ' When the preview button is disabled nothing runs, and the progress bar is not touched.
        If btnVistaPreeliminar.Enabled Then
            ' Muestra barra de progreso
            pbFactura.Maximum = 4
            ' A Maximum of 4 matches the four increments: validation, configuration, stamping and
            ' the step after a successful stamp. The bar counts up from its current Value, so each
            ' exit path resets it to 0 so the next run starts from 1.
            pbFactura.Value += 1
            pbFactura.Text = "Validando"

            ' Valida que el comprobante tenga toda la información necesaria
            If esInformacionCompleta() Then
                ' If the first row is the grid's new-row placeholder, no perceptions were entered,
                ' and the comprobante is rejected.
                If Not dgvPercepciones.Rows(0).IsNewRow Then

                    ' Instancia un nuevo evlafen
                    Dim oGeneraCFDI As New RVCFDI.GeneraCFDI
                    ' The setting is copied only when it is from 0 to 6. For example, 8 is ignored
                    ' and the generator keeps its own number of decimals.
                    If My.Settings.NumDecimales <= 6 And My.Settings.NumDecimales >= 0 Then oGeneraCFDI.Decimales = My.Settings.NumDecimales

                    Dim oEvlaFen As New clsEvlaFen
                    Dim oEmpresa As New clsEmpresas
                    ' Configura el evlafen
                    pbFactura.Value += 1
                    pbFactura.Text = "Configurando"
                    ' Configurar_CFDI fills both objects. When it returns False, the error shown
                    ' is chosen further down, in the Else branch.
                    If Configurar_CFDI(oGeneraCFDI, oEvlaFen) Then
                        ' CInt of the string form of SelectedValue throws if the selected company
                        ' value is not numeric.
                        oEmpresa.obtener_datos(CInt(cbxEmpresa.SelectedValue.ToString))
                        ' Valida el CFDI
                        If oGeneraCFDI.MensajeError = "" Then
                            If oGeneraCFDI.MensajeError = "" Then
                                ' Timbra el comprobante
                                pbFactura.Value += 1
                                pbFactura.Text = "Timbrando"
                                ' Stamps the configured generator for the selected company and the
                                ' emitter RFC in the settings. Success is judged only by
                                ' MensajeDeError being empty afterward.
                                oEvlaFen.timbrar_comprobante(oGeneraCFDI, CInt(cbxEmpresa.SelectedValue), My.Settings.RFCEmisor, True, True)
                                If oEvlaFen.MensajeDeError = "" Then
                                    pbFactura.Value += 1

                                    ' Imprimir
                                    If chbImprimir.Checked Then
                                        pbFactura.Text = "Imprimiendo"
                                        pbFactura.Refresh()
                                        ' A print failure only shows a warning; the PDF export,
                                        ' the email and the True result still follow.
                                        If oEvlaFen.imprimir(CInt(cbxEmpresa.SelectedValue), cbxSerie.Text, txtFolio.Text, cbxImpresora.Text, False) = False Then
                                            MessageBoxes.Show("Ocurrió un error al imprimir el comprobante." + vbNewLine + oEvlaFen.MensajeDeError, "Error al imprimir", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                        End If
                                    End If

                                    ' Exporta PDF
                                    If chbGenerarPDF.Checked = True Then
                                        pbFactura.Text = "Generando PDF"
                                        pbFactura.Refresh()
                                        ' A PDF failure is reported like a print failure and does
                                        ' not block the email.
                                        If oEvlaFen.exportar_pdf(CInt(cbxEmpresa.SelectedValue), cbxSerie.Text, txtFolio.Text, "", True) = False Then
                                            MessageBoxes.Show("Ocurrió un error al generar el PDF." + vbNewLine + oEvlaFen.MensajeDeError, "Error al generar PDF", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                        End If
                                    End If

                                    ' Envía por correo
                                    If chbAutoEmail.Checked Then
                                        pbFactura.Text = "Enviando por correo"
                                        pbFactura.Refresh()
                                        ' The call's return value is not used; its outcome is
                                        ' judged by checking MensajeDeError afterward.
                                        oEvlaFen.enviar_comprobante(CInt(cbxEmpresa.SelectedValue), My.Settings.RFCEmisor, cbxSerie.Text, txtFolio.Text, dtpFecha.Value, txtCorreo.Text, _frmCliente.ID.ToString)
                                        If Not oEvlaFen.MensajeDeError = "" Then
                                            MessageBoxes.Show("Ocurrió un error al enviar por correo electrónico el comprobante" + vbNewLine + oEvlaFen.MensajeDeError, "Error al enviar por correo", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                        End If
                                    End If

                                    ' Resetea el control para capturar otro comprobante
                                    pbFactura.Value = 0
                                    pbFactura.Text = ""
                                    pbFactura.Refresh()

                                    ' Reached once the optional print, PDF and email steps have
                                    ' run, whether or not they worked.
                                    MessageBoxes.Show("CFDI generado correctamente", "Éxito", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Return True
                                Else
                                    ' Muestra el mensaje de error al timbrar
                                    MessageBoxes.Show("Ocurrió un error al timbrar el comprobante." + vbNewLine + oEvlaFen.MensajeDeError, "Error al generar comprobante", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    ' Called with the same company, series and folio used for
                                    ' stamping; here the company is passed as a string instead of
                                    ' through CInt.
                                    oEvlaFen.borrar_comprobante_seguro(cbxEmpresa.SelectedValue.ToString, cbxSerie.Text, txtFolio.Text)

                                    ' Resetea el control para el siguiente comprobante
                                    pbFactura.Value = 0
                                    pbFactura.Text = ""
                                    pbFactura.Refresh()
                                    Return False
                                End If
                            Else
                                ' Muestra el mensaje de error al generar el XML
                                MessageBoxes.Show(oGeneraCFDI.MensajeError, "Error al generar XML", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                oEvlaFen.borrar_comprobante_seguro(cbxEmpresa.SelectedValue.ToString, cbxSerie.Text, txtFolio.Text)

                                ' Resetea el control para el siguiente comprobante
                                pbFactura.Value = 0
                                pbFactura.Text = ""
                                pbFactura.Refresh()
                                Return False
                            End If
                        Else
                            ' Muestra el mensaje de error
                            MessageBoxes.Show(oGeneraCFDI.MensajeError, "Error al configurar XML", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            oEvlaFen.borrar_comprobante_seguro(cbxEmpresa.SelectedValue.ToString, cbxSerie.Text, txtFolio.Text)

                            ' Resetea el control para el siguiente comprobante
                            pbFactura.Value = 0
                            pbFactura.Text = ""
                            pbFactura.Refresh()
                            Return False
                        End If
                    Else
                        ' Muestra el mensaje de error
                        If oGeneraCFDI.MensajeError = "" And oGeneraCFDI.Esquema.Errores.Mensajes.Count > 0 Then
                            MessageBoxes.Show(oGeneraCFDI.Esquema.Errores.Mensajes(0), "Mensaje de error", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            MessageBoxes.Show(oGeneraCFDI.MensajeError, "Mensaje de error", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If

                        oEvlaFen.borrar_comprobante_seguro(cbxEmpresa.SelectedValue.ToString, cbxSerie.Text, txtFolio.Text)

                        ' Resetea el control para el siguiente comprobante
                        pbFactura.Value = 0
                        pbFactura.Text = ""
                        pbFactura.Refresh()
                        Return False
                    End If

                Else
                    ' Muestra el error
                    MessageBoxes.Show("No ha ingresado productos", "Sin productos", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
            ' Resetea el control para el siguiente comprobante
            pbFactura.Value = 0
            ' Reached only by the paths that have no Return, incomplete information or no
            ' perceptions; it clears the validating step from the bar.
            pbFactura.Text = ""
            pbFactura.Refresh()
        End If
    End Function

End Class
